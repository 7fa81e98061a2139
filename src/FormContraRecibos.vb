' Builds contra-receipts (contrarecibos) for a supplier's pending payables, then reloads,
' reprints, cancels or pays them. In insert mode the user picks a supplier, MostrarFacturas lists
' that supplier's unpaid payables not yet on a receipt, and ticking rows drives TotalCantidad.
' Saving writes a header, then one detail per ticked row, through the shared Compra object, whose
' fields the form sets before every call. Loading a folio through MostrarContraRecibos switches to
' modification mode (ActivarModificacion), which enables cancel, reprint and Pagar. Pagar marks
' unpaid rows as paid and records treasury exits inside one transaction on cnx.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Public Class FormContraRecibos
    ''' <summary>
    ''' Shared helper behind every query, combo fill, log entry and transaction in this form.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Compra carries the receipt state between calls: the form writes its fields (supplier, total,
    ''' ids) before calling its Alta, Baja, Cargar and Actualiza methods. It also owns
    ''' ContraReciboTable, the empty table the grid is reset to, and the running dSUBTOTAL.
    ''' </summary>
    Dim funciones As New ClassFunciones, Compra As New ClassCompra(), perfil As New ClassPerfiles
    Dim Parametros As New CrystalDecisions.Shared.ParameterFields
    ''' <summary>
    ''' Drop-down search wrapper tying txtProveedor to DataGridBusquedaProveedor; its list is filled
    ''' and shown from txtProveedor_TextChanged.
    ''' </summary>
    Private WithEvents mClassProveedor As BusquedaGrid
    ''' <summary>
    ''' When True, the next txtProveedor TextChanged skips the supplier search. MostrarContraRecibos
    ''' sets it before writing the supplier name, and the handler resets it after every change, so
    ''' it silences exactly one change.
    ''' </summary>
    Private BoolProveedor As Boolean
#Region "Panel superior"
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Runs before Shown. CrearDataTableContraRecibo must run here because Limpiar, called from
    ''' Shown, binds the grid to Compra.ContraReciboTable through limpiargrid.
    ''' </summary>
    Private Sub FormContraRecibos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '----------------------- IMAGEN LOGO REPORTE -------------------
        Dim dtImg As New DataTable
        dtImg = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        Dim dr As Object
        ' If several images have status 1, the last row wins. With none, imglogo keeps its
        ' previous value.
        For Each dr In dtImg.Rows
            imglogo = funciones.Bytes_Imagen(dr(0))
        Next

        Me.PictureBox2.Image = imglogo
        '---------------------------------------------------------------------------------------------------------------

        cnx.LlenarCombo("select * from tesoreriacuenta where status=1 and principal<>2;", ComboCuenta, "descripcion", "id_tesoreriacuenta")

        'Llenamos combo razon social
        cnx.LlenarCombo("select * from sucursalfactura where status=1;", ComboFacturacion, "razonsocial", "id_sucursalfactura")

        'Busqueda proveedor
        mClassProveedor = New BusquedaGrid
        With mClassProveedor
            .Iniciar(Me.txtProveedor, Me.DataGridBusquedaProveedor)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 4
        End With

        ' Starts in insert mode: only the Insert button is visible and the grid is editable.
        ActivarAlta()

        Compra.CrearDataTableContraRecibo()
    End Sub

#Region "PanelIzquierdo"

    ''' <summary>
    ''' Reloads the pending-invoice grid for the supplier in lblIDProveedor, then resets the
    ''' buttons, dates and folio. The date window is added only while CheckBusqueda is ticked;
    ''' otherwise every pending row of the supplier is listed.
    ''' </summary>
    Public Sub MostrarFacturas()
        Try
            limpiargrid()
            Dim fechaInicio As String
            Dim fechaFin As String
            Dim WHEREfechas As String = ""
            If CheckBusqueda.Checked Then
                fechaInicio = funciones.ConvertirFechaaMysql(DateIngresoInicio.Text)
                fechaFin = funciones.ConvertirFechaaMysql(DateIngresoFin.Text)

                ' The end date is pushed forward one day so invoices stamped any time on the last
                ' chosen day still match. For example, picking days 1 to 5 gives day 1 00:00 up to,
                ' but not including, day 6 00:00.
                WHEREfechas = " and c.fechaalta >= date('" & fechaInicio & "') and c.fechaalta < date_add(date('" & fechaFin & "'), interval 1 day)"
            End If
            Dim idProv As Integer
            ' With no supplier chosen, the label is empty and the query asks for supplier 0
            ' instead of failing on CInt("").
            If lblIDProveedor.Text.Length > 0 Then
                idProv = CInt(lblIDProveedor.Text)
            Else
                idProv = 0
            End If
            ' Each payable comes from either a purchase (compra) or an expense (compragasto) of
            ' the same branch, so the ifnull calls take the purchase value first and fall back to
            ' the expense. Factura falls back once more to the payable's own column. For example,
            ' a payable linked only to expense 15 with folio A-9 shows ID_COMPRA 15 and folio A-9.
            ' Only active, unpaid rows of this supplier with contrarecibo = 0 are listed.
            DataGridFacturas.DataSource = cnx.DataTable(" select ifnull(c.id_compra,g.ID_compraGASTO) as ID_COMPRA,cp.fechaalta,cp.total, " &
                                                        "  ifnull(c.folio,g.FOLIO) as folio, " &
                                                         " ifnull(c.factura, ifnull(g.FACTURA,cp.factura)) as factura, " &
                                                        "  id_cuentaporpagar,cp.id_sucursal as ID_CUENTAPORPAGARSUCURSAL " &
                                                        "  from cuentaporpagar cp " &
                                                        " left join compra c on (c.id_compra = cp.id_compra and c.id_sucursal = cp.ID_SUCURSAL) " &
                                                        " left join compragasto g on (g.id_compragasto = cp.id_compragasto and g.id_sucursal = cp.ID_SUCURSAL) " &
                                                        " inner join proveedor p on (cp.id_proveedor = p.id_proveedor) " &
                                                        " where cp.pagado = 0 and cp.status=1 " &
                                                      " and cp.id_proveedor = " & idProv & " and cp.contrarecibo = 0 " & WHEREfechas & ";")
            ActivarAlta()
            DiasContrarecibo()
            MostrarId()

            With DataGridFacturas
                ' The branch id stays in the grid but hidden, because AltaContraRecibo and Pagar
                ' read it per row.
                .Columns("ID_CUENTAPORPAGARSUCURSAL").Visible = False
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarFacturas")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarFacturas")
        End Try
    End Sub
    ''' <summary>
    ''' Both dates come from the database server clock, not the local PC, as dd/mm/yyyy text.
    ''' txtFechaPago is today plus NumericDias days. For example, on the 28th of a 30-day month with
    ''' 7 days it shows the 5th of the next month. AltaContraRecibo later parses that text with
    ''' CDate.
    ''' </summary>
    Public Sub DiasContrarecibo()
        txtFecha.Text = cnx.DevolverCAMPO(Me.Name, "select DATE_FORMAT(NOW(), '%d/%m/%Y');")

        Dim dias As Integer = NumericDias.Value
        txtFechaPago.Text = cnx.DevolverCAMPO(Me.Name, "select DATE_FORMAT(DATE_ADD(NOW(),INTERVAL " & dias & "  DAY), '%d/%m/%Y');")
    End Sub

    ''' <summary>
    ''' Returns the form to a blank insert state. Unticking CheckBusqueda reruns MostrarFacturas
    ''' through its CheckedChanged handler, but only if it was ticked. Emptying txtProveedor goes
    ''' through TextChanged, which clears the label, grid and folio again.
    ''' </summary>
    Private Sub Limpiar()
        CheckBusqueda.Checked = False
        txtProveedor.Text = ""
        lblIDProveedor.Text = ""
        lblIDContraRecibo.Text = ""
        limpiargrid()
        txtTotal.Text = 0
        ActivarAlta()

        gbBusqueda.Enabled = True
        ' Payment controls stay disabled until an existing receipt is loaded through
        ' btnBuscarContraRecibo_Click.
        groupPagos.Enabled = False
    End Sub
    ''' <summary>
    ''' Rebinds the grid to Compra's shared ContraReciboTable and empties its rows. The grid keeps
    ''' that table's columns but shows no invoices. The same table object is reused, so every call
    ''' also discards rows left in it by earlier binds.
    ''' </summary>
    Private Sub limpiargrid()
        Try
            'limpiamos el dgv
            DataGridFacturas.DataSource = Compra.ContraReciboTable
            Dim dt As DataTable = CType(DataGridFacturas.DataSource, DataTable)
            dt.Rows.Clear()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiargrid()")
        End Try
    End Sub
    ''' <summary>
    ''' Every change of the supplier text reruns a LIKE search over active suppliers' razonsocial,
    ''' escaped with MySqlHelper.EscapeString, ordered by id, and opens the list. Erasing the text
    ''' instead resets the supplier id, the grid and the folio.
    ''' </summary>
    Private Sub txtProveedor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProveedor.TextChanged
        Try
            If Not BoolProveedor Then
                With mClassProveedor
                    If txtProveedor.Text.Length > 0 Then
                        .LlenarGrid(cnx.DataTable(" select id_proveedor as clave,razonsocial as nombre,rfc,homoclave,email from proveedor " &
                                                 " where status=1 and  razonsocial like '%" & MySqlHelper.EscapeString(txtProveedor.Text) & "%' order by id_proveedor;"))
                        .showList()
                    Else
                        'limpiar controles
                        lblIDProveedor.Text = ""
                        limpiargrid()
                        MostrarId()
                    End If
                End With
            End If
            ' Cleared after every change so that only the single programmatic change flagged by
            ' MostrarContraRecibos is skipped.
            BoolProveedor = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed while focus sits in the drop-down grid are copied into txtProveedor, whose
    ''' TextChanged reruns the search. Letters, digits and space append, Backspace drops the last
    ''' character, and any other key is ignored.
    ''' </summary>
    Private Sub DataGridBusquedaProveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaProveedor.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                Me.txtProveedor.Text = txtProveedor.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                'chk para borrar un caracter
                If txtProveedor.Text.Length > 0 Then
                    'Si hay un caracter entonces borra
                    txtProveedor.Text = Mid(txtProveedor.Text, 1, Len(txtProveedor.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtProveedor.Text = txtProveedor.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaProveedor_KeyPress")
        End Try
    End Sub

    Private Sub DateIngresoInicio_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateIngresoInicio.ValueChanged
    End Sub

    Private Sub DateIngresoFin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateIngresoFin.ValueChanged
    End Sub
    ''' <summary>
    ''' Header clicks (row -1) are ignored. A change in the CONTRARECIBO tick column paints the
    ''' current row cyan when ticked or white when unticked, then recomputes the total. It fires on
    ''' each click because the CurrentCellDirtyStateChanged handler commits the edit at once.
    ''' </summary>
    Private Sub DataGridFacturas_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridFacturas.CellValueChanged
        Try
            If e.RowIndex = -1 Then Exit Sub
            Dim ChkCell As DataGridViewCheckBoxCell
            Dim row As DataGridViewRow
            If DataGridFacturas.Columns(e.ColumnIndex).Name = "CONTRARECIBO" Then
                'obtiene la fila en donde se ha chequeado
                row = DataGridFacturas.Rows(e.RowIndex)

                'Obtienes el checkbox de la fila
                ChkCell = TryCast(row.Cells("CONTRARECIBO"), DataGridViewCheckBoxCell)
                If ChkCell.Value Then
                    DataGridFacturas.CurrentRow.DefaultCellStyle.BackColor = Color.DarkCyan
                    TotalCantidad()
                Else
                    DataGridFacturas.CurrentRow.DefaultCellStyle.BackColor = Color.White
                    TotalCantidad()
                End If

            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridFacturas_CellValueChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridFacturas_CellValueChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the total from scratch on every call. It zeroes Compra.dSUBTOTAL, passes the MONTO
    ''' of each ticked row to CalculaSumaContraRecibo, and shows the result with the format
    ''' ##,##0.00. For example, a dSUBTOTAL of 1500.5 appears as 1,500.50.
    ''' </summary>
    Private Sub TotalCantidad()
        Try
            Dim Selecteditem As Integer = 0, bol As Boolean
            Dim row As DataGridViewRow
            Dim ChkCell As DataGridViewCheckBoxCell
            With Compra
                .dSUBTOTAL = 0
                For Each row In DataGridFacturas.Rows
                    ChkCell = TryCast(row.Cells("CONTRARECIBO"), DataGridViewCheckBoxCell)
                    ' Convert.ToBoolean turns a never-set (Nothing) checkbox value into False, so
                    ' untouched rows are skipped.
                    bol = Convert.ToBoolean(ChkCell.Value)
                    If bol Then
                        Selecteditem = Selecteditem + Selecteditem + 1
                        .CalculaSumaContraRecibo(row.Cells("MONTO").Value)
                    End If
                Next
                txtTotal.Text = Format(.dSUBTOTAL, "##,##0.00")
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "TotalCantidad")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TotalCantidad")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Saves the new receipt, then hides the payment group.
    ''' </summary>
    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        AltaContraRecibo()
        groupPagos.Visible = False
    End Sub
    ''' <summary>
    ''' Saves a new receipt. It validates, asks for confirmation, fills the header fields on Compra
    ''' and writes the header, then writes one detail per ticked row. Finally it prints, reloads the
    ''' pending list and resets the total.
    ''' </summary>
    Private Sub AltaContraRecibo()
        Try
            If lblIDProveedor.Text.Length > 0 And (txtTotal.Text.Length > 0 Or CDec(txtTotal.Text) > 0) Then
                If funciones.MensajeRespuesta("¿Desea guardar el ContraRecibo?") = MsgBoxResult.Ok Then
                    Dim res As Integer
                    With Compra
                        ' The header total and supplier id are taken from the text boxes by
                        ' implicit conversion. The pay date is parsed from txtFechaPago's
                        ' dd/mm/yyyy text, so CDate depends on the machine's date format.
                        .iID_PROVEEDOR = lblIDProveedor.Text
                        .dTotal = txtTotal.Text
                        .iID_RazonSocial = CInt(ComboFacturacion.SelectedValue)
                        .FechaFin = CDate(txtFechaPago.Text)
                        .DiasAumenta = NumericDias.Value

                        ' A zero total means nothing is ticked. The text is compared numerically,
                        ' so 0.00 counts as zero. The check runs before anything is written to the
                        ' database.
                        If txtTotal.Text.Trim = 0 Then
                            ShowMessage.ShowMsg("No se ha seleccionado ninguna factura. Favor de Verificar")
                            Exit Sub
                        End If

                        ' res is the new receipt's folio. Any value of 0 or less is treated as a
                        ' failed save, and no details are written.
                        res = .AltaContraRecibo()
                        If res > 0 Then
                            Dim ChkCell As DataGridViewCheckBoxCell

                            ' The loop reuses the same Compra fields for every detail and
                            ' overwrites dTotal with each row's MONTO. That is why the header had
                            ' to be saved first, with the full total.
                            For Each row As DataGridViewRow In DataGridFacturas.Rows
                                ChkCell = TryCast(row.Cells("CONTRARECIBO"), DataGridViewCheckBoxCell)
                                If Convert.ToBoolean(ChkCell.Value) Then
                                    ' A missing invoice number is stored as an empty string
                                    ' instead of DBNull.
                                    If row.Cells("FACTURA").Value Is DBNull.Value = False Then
                                        .sFACTURA = row.Cells("FACTURA").Value
                                    Else
                                        .sFACTURA = ""
                                    End If

                                    .dTotal = row.Cells("MONTO").Value
                                    .iID_CUENTAPORPAGAR = row.Cells("ID_CUENTAPORPAGAR").Value 'cuentaporpagar
                                    .iID_CUENTAPORPAGARSUCURSAL = row.Cells("ID_CUENTAPORPAGARSUCURSAL").Value 'cuentaporpagarsucursal

                                    .AltaContraReciboDetalles()
                                End If
                            Next

                            ' reimpresion is left False here, so this first print sends two
                            ' copies. MostrarFacturas then reloads the same supplier and date
                            ' filter. TotalCantidad runs afterwards to reset the total from the
                            ' reloaded, unticked grid.
                            ImprimirTicket(res)
                            MostrarFacturas()
                            MostrarId()
                            TotalCantidad()
                        Else
                            ShowMessage.ShowMsg("SURGIÓ UN ERROR AL TRATAR DE GUARDAR CONTRARECIBO. FOLIO: " & res, ShowMsgImage.Critical)
                        End If
                    End With

                End If
            Else
                funciones.Mensaje("Elija Proveedor y al menos 1 factura para dar de alta el ContraRecibo", 1)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AltaContraRecibo")
            ShowMessage.ShowMsg("SURGIÓ UN ERROR AL TRATAR DE GUARDAR CONTRARECIBO. Favor de Verificar.", ShowMsgImage.Critical)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AltaContraRecibo")
            ShowMessage.ShowMsg("SURGIÓ UN ERROR AL TRATAR DE GUARDAR CONTRARECIBO. Favor de Verificar.", ShowMsgImage.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Commits a checkbox edit as soon as it becomes dirty, so CellValueChanged, and with it the
    ''' total, updates on the click itself instead of when the cell loses focus.
    ''' </summary>
    Private Sub DataGridFacturas_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridFacturas.CurrentCellDirtyStateChanged
        Try
            If Me.DataGridFacturas.IsCurrentCellDirty Then DataGridFacturas.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridFacturas_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridFacturas_CurrentCellDirtyStateChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Turning the date filter on or off clears select-all and reloads the list with or without the
    ''' date window.
    ''' </summary>
    Private Sub CheckBusqueda_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBusqueda.CheckedChanged
        CheckTodos.Checked = False
        'desactivamos los checks del grid
        MostrarFacturas()
    End Sub

    Private Sub txtProveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProveedor.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Runs after Load. It applies the window permissions first, then shows the folio and clears
    ''' the form. Setting 7 days raises NumericDias_ValueChanged only when the value actually
    ''' changes, and that refreshes both dates.
    ''' </summary>
    Private Sub FormContraRecibos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        perfil.PermisosVentana(Me)
        MostrarId()
        Limpiar()

        NumericDias.Value = 7
    End Sub
    ''' <summary>
    ''' Enter with a folio typed loads that receipt. F1 opens a picker of active receipts, newest
    ''' first, that is given txtID and lblIDContraRecibo as targets, then loads whatever folio txtID
    ''' holds.
    ''' </summary>
    Private Sub txtID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyDown
        Try
            If txtID.Text.Length > 0 And e.KeyCode = Keys.Enter Then
                MostrarContraRecibos()
            ElseIf e.KeyCode = Keys.F1 Then
                ClassBusquedas.MuestraProveedor(cnx.DataTable("select c.id_contrarecibo as folio, nombre,total,c.fechaalta,c.fechapago from contrarecibo c " &
                                                              " inner join proveedor p on (c.id_proveedor  = p.id_proveedor)" &
                                                              " where c.status=1 order by c.id_contrarecibo desc;"),
                                                lblIDContraRecibo, txtID, 0, 0, Me, 5)
                MostrarContraRecibos()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the receipt whose folio is in txtID. CInt fails on an empty or non-numeric box, and
    ''' that exception goes to the caller's handler. On success the header values are copied back
    ''' from Compra and the form enters modification mode with the search box locked. On failure it
    ''' tells a cancelled folio apart from a missing one and clears the form.
    ''' </summary>
    Private Sub MostrarContraRecibos()
        With Compra
            .iID_CONTRARECIBO = CInt(txtID.Text)

            If .CargarContraRecibo(DataGridFacturas) Then
                txtTotal.Text = .dTotal
                ' Set just before txtProveedor changes, so writing the supplier's name does not
                ' start a new search.
                BoolProveedor = True
                lblIDProveedor.Text = .iID_PROVEEDOR
                txtFecha.Text = .FechaInicio
                ' Unlike the fields around it, this value is copied from the form into Compra, not
                ' read back from the loaded receipt.
                .DiasAumenta = NumericDias.Value
                ComboFacturacion.SelectedValue = .iID_RazonSocial
                txtProveedor.Text = .sNOMBREPROVEEDOR
                ActivarModificacion()
                gbBusqueda.Enabled = False
            Else  'no existe
                If .ExisteContraReciboCancelado() Then
                    ActivarAlta()
                    ShowMessage.ShowMsg("El folio que quiere buscar fue cancelado.", ShowMsgImage.Alert)
                    Limpiar()
                Else
                    ActivarAlta()
                    ShowMessage.ShowMsg("No existe el folio.", ShowMsgImage.Alert)
                    Limpiar()
                End If
            End If
        End With
        With DataGridFacturas
            ' Hidden again after the receipt's rows are loaded, since the grid content was just
            ' replaced.
            .Columns("ID_CUENTAPORPAGARSUCURSAL").Visible = False
        End With
    End Sub
    ''' <summary>
    ''' If the folio box is locked, it is unlocked and emptied so a folio can be typed for lookup.
    ''' Otherwise the folio is refreshed and the form cleared. Either way the payment group is
    ''' disabled and select-all unticked.
    ''' </summary>
    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        Try
            If txtID.Enabled = False Then
                txtID.Text = ""
                txtID.Enabled = True
                Limpiar()
                txtID.Focus()
            Else
                MostrarId()
                Limpiar()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")
        End Try
        groupPagos.Enabled = False
        CheckTodos.Checked = False
    End Sub

    Private Sub MostrarId()
        Try
            ' The folio box shows whatever cnx.ultimo_id returns for table contrarecibo, with the
            ' second argument passed as written.
            txtID.Text = cnx.ultimo_id("contrarecibo", "lannenexadministrativo")
            txtProveedor.Focus()

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarId()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarId()")
        End Try
    End Sub

    Private Sub ActivarAlta()
        Try
            'hacemos visibles o invisibles los botones correctos
            TSInsertar.Visible = True
            TSEliminar.Visible = False
            TSExcel.Visible = False
            TSPagar.Visible = False
            DataGridFacturas.Enabled = True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ActivarAlta")
        End Try
    End Sub
    ''' <summary>
    ''' Modification mode: Insert is hidden, reprint, cancel and pay are shown, and the grid is
    ''' disabled so a saved receipt's rows cannot be ticked by hand.
    ''' </summary>
    Private Sub ActivarModificacion()
        Try
            'hacemos visibles o invisibles los botones correctos
            TSInsertar.Visible = False
            TSExcel.Visible = True
            TSEliminar.Visible = True
            TSPagar.Visible = True
            DataGridFacturas.Enabled = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ActivarModificacion")
        End Try
    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        ModificaContraRecibo()
    End Sub

    ''' <summary>
    ''' Rewrites only the header (supplier, total text, razon social) of the folio in txtID. No
    ''' confirmation is asked, and the detail rows are not touched.
    ''' </summary>
    Private Sub ModificaContraRecibo()
        Try
            With Compra
                .iID_PROVEEDOR = CInt(lblIDProveedor.Text)
                .dTotal = txtTotal.Text
                .iID_RazonSocial = CInt(ComboFacturacion.SelectedValue)

                .iID_CONTRARECIBO = CInt(txtID.Text)
                .ActualizaContraRecibo()
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ModificaContraRecibo")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ModificaContraRecibo")
        End Try
    End Sub

    ''' <summary>
    ''' Enter recomputes both dates at once, alongside the ValueChanged handler below.
    ''' </summary>
    Private Sub NumericDias_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumericDias.KeyDown
        If e.KeyCode = Keys.Enter Then
            DiasContrarecibo()
        End If
    End Sub

    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    Private Sub NumericDias_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericDias.ValueChanged
        DiasContrarecibo()
    End Sub
    ''' <summary>
    ''' Ticks or unticks every row to match CheckTodos, then forces CheckTodos on. If it was off,
    ''' that raises CheckTodos_CheckedChanged, which ticks every row again. As called after loading
    ''' a receipt, the net effect is every row ticked, which Pagar's initial check of the grid
    ''' relies on.
    ''' </summary>
    Sub SeleccionarTodos()
        Try
            Dim ChkCell As DataGridViewCheckBoxCell

            If CheckTodos.Checked = True Then
                For Each row As DataGridViewRow In DataGridFacturas.Rows
                    ChkCell = TryCast(row.Cells("CONTRARECIBO"), DataGridViewCheckBoxCell)
                    ' Setting a cell value in code still raises CellValueChanged, so the total is
                    ' recomputed even though the grid is disabled.
                    ChkCell.Value = True
                    row.DefaultCellStyle.BackColor = Color.DarkCyan
                Next
            Else
                For Each row As DataGridViewRow In DataGridFacturas.Rows
                    ChkCell = TryCast(row.Cells("CONTRARECIBO"), DataGridViewCheckBoxCell)
                    ChkCell.Value = False
                    row.DefaultCellStyle.BackColor = Color.White
                Next
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CheckTodos_CheckedChanged")
        End Try

        CheckTodos.Checked = True

    End Sub
    ''' <summary>
    ''' Ticks and paints every row when select-all is on, and clears them when it is off. Each
    ''' change raises CellValueChanged, so txtTotal follows the ticks.
    ''' </summary>
    Private Sub CheckTodos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckTodos.CheckedChanged
        Try
            Dim ChkCell As DataGridViewCheckBoxCell

            If CheckTodos.Checked = True Then
                For Each row As DataGridViewRow In DataGridFacturas.Rows
                    ChkCell = TryCast(row.Cells("CONTRARECIBO"), DataGridViewCheckBoxCell)
                    ChkCell.Value = True
                    row.DefaultCellStyle.BackColor = Color.DarkCyan
                Next
            Else
                For Each row As DataGridViewRow In DataGridFacturas.Rows
                    ChkCell = TryCast(row.Cells("CONTRARECIBO"), DataGridViewCheckBoxCell)
                    ChkCell.Value = False
                    row.DefaultCellStyle.BackColor = Color.White
                Next
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CheckTodos_CheckedChanged")
        End Try
    End Sub
    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
        CancelarContraRecibo()
    End Sub

    ''' <summary>
    ''' After confirmation, it cancels the header of the folio in txtID for the supplier in
    ''' lblIDProveedor. Then it calls BajaContraReciboDetalles once for every grid row, ticked or
    ''' not, each with that row's ID_CUENTAPORPAGAR, and finally clears the form.
    ''' </summary>
    Private Sub CancelarContraRecibo()
        Try
            If funciones.MensajeRespuesta("¿Desea dar de baja el contrarecibo?") = MsgBoxResult.Ok Then
                Dim row As DataGridViewRow
                With Compra
                    .iID_CONTRARECIBO = CInt(txtID.Text)
                    .iID_PROVEEDOR = CInt(lblIDProveedor.Text)
                    .BajaContraRecibo()

                    For Each row In DataGridFacturas.Rows
                        .iID_CUENTAPORPAGAR = row.Cells("ID_CUENTAPORPAGAR").Value

                        .BajaContraReciboDetalles()
                    Next
                End With

                'limpiar las cosas
                Limpiar()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "CancelarContraRecibo")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CancelarContraRecibo")
        End Try
    End Sub

    ''' <summary>
    ''' Reprints the loaded receipt with reimpresion True, so ImprimirTicket sends a single copy.
    ''' </summary>
    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        ImprimirTicket(CInt(txtID.Text), True)
    End Sub

    ''' <summary>
    ''' Fills four tables of the typed dataset for one folio: the header with formatted dates and
    ''' user name, the billing razon social, the supplier name, and the detail lines with each
    ''' payable's date. It binds them to the report and the viewer on FormReporte, then prints to
    ''' the chosen printer. It returns True on success, and False after logging any exception.
    ''' </summary>
    Private Function ImprimirTicket(ByVal ID_Contrarecibo As Integer, Optional ByVal reimpresion As Boolean = False) As Boolean
        Dim ds As New DataSetTicketContrarecibo

        Dim impresora As String = ""
        Dim oRpt As CrystalReportContraRec = Nothing

        Try
            ' The left join keeps the header even when its user row is missing; usuario then comes
            ' back null.
            cnx.DataAdapter(" select c.id_contrarecibo,c.id_proveedor,c.total,date_format(c.fechaalta, '%d/%m/%Y') as fechaalta,date_format(c.fechapago, '%d/%m/%Y') as fechapago," &
                                                " c.id_sucursalfactura, concat(u.nombre, ' ', u.apellido ) as usuario  " &
                                                " from contrarecibo c" &
                                                " left join usuario u on (c.id_usuario = u.id_usuario and c.id_usuariosucursal = u.id_sucursal) " &
                                                " where c.id_contrarecibo = " & ID_Contrarecibo & "; ").Fill(ds, "CONTRARECIBO")
            cnx.DataAdapter(" select c.id_sucursalfactura,razonsocial from sucursalfactura s inner join contrarecibo  c on (s.id_sucursalfactura = c.id_sucursalfactura) where id_contrarecibo = " & ID_Contrarecibo & " ").Fill(ds, "SUCURSALFACTURA")
            cnx.DataAdapter(" select c.id_proveedor, razonsocial as nombre from proveedor p inner join contrarecibo c on " &
                            " (p.id_proveedor = c.id_proveedor ) where id_contrarecibo = " & ID_Contrarecibo & " ").Fill(ds, "PROVEEDOR")
            ' Detail dates use a two-digit year (%y), while the header dates above use four digits
            ' (%Y).
            cnx.DataAdapter(" select cd.id_contrarecibodetalles,cd.id_contrarecibo,cd.factura,cd.total,cd.id_cuentaporpagar, date_format(cp.fechaalta, '%d/%m/%y') as fecha " &
                            " from contrarecibodetalles cd " &
                            " inner join cuentaporpagar cp on (cp.id_cuentaporpagar = cd.id_cuentaporpagar) " &
                            " where cd.id_contrarecibo =  " & ID_Contrarecibo & " ").Fill(ds, "CONTRARECIBODETALLES")

            oRpt = New CrystalReportContraRec

            oRpt.Refresh()
            oRpt.SetDataSource(ds)

            FormReporte.CrystalReportViewer1.ReportSource = oRpt

            ' A blank or whitespace-only printer name skips printing, and the function still
            ' returns True.
            impresora = funciones.selecImpresora(Nothing)

            If Trim(impresora).Length > 0 Then
                oRpt.PrintOptions.PrinterName = impresora
                oRpt.PrintToPrinter(1, False, 0, 0)

                ' The first print after saving sends two copies, one per PrintToPrinter call; a
                ' reprint sends one.
                If Not reimpresion Then
                    oRpt.PrintToPrinter(1, False, 0, 0)
                End If
            End If

            oRpt.Dispose()
            oRpt.Close()

            Return True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ImprimirTicket(" & ID_Contrarecibo & ")")
            If oRpt IsNot Nothing Then
                oRpt.Close()
                oRpt.Dispose()
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Clears the grid, opens a picker of active suppliers (razonsocial, or nombre when it is null)
    ''' targeting lblIDProveedor and txtProveedor, then loads that supplier's pending invoices.
    ''' </summary>
    Private Sub btnBuscarProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarProveedor.Click
        Try
            limpiargrid()
            ClassBusquedas.MuestraProveedor(cnx.DataTable("select id_proveedor as NUM, ifnull(razonsocial,nombre) as RAZONSOCIAL, NOMBRE, HOMOCLAVE, RFC, email from proveedor where status = 1  ;"),
                                            lblIDProveedor, txtProveedor, 0, 1, Me, 5)
            MostrarFacturas()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarProveedor_Click")
        End Try
    End Sub

    Private Sub txtProveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProveedor.KeyDown
        Try
            With mClassProveedor
                ' Escape and Enter only close the drop-down list. F1 closes it and opens the full
                ' supplier picker instead.
                If e.KeyCode = Keys.Escape Then
                    .closeList()
                ElseIf e.KeyCode = Keys.Enter Then
                    .closeList()
                ElseIf e.KeyCode = Keys.F1 Then
                    .closeList()
                    btnBuscarProveedor_Click(sender, e)
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_KeyDown")
        End Try
    End Sub

    ''' <summary>
    ''' Picks an active receipt from a list joined with its supplier and billing razon social, and
    ''' loads it. The payment group is then enabled and every row ticked through SeleccionarTodos,
    ''' so the receipt is ready for Pagar.
    ''' </summary>
    Private Sub btnBuscarContraRecibo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarContraRecibo.Click
        Try
            limpiargrid()
            ClassBusquedas.MuestraProveedor(cnx.DataTable("select c.id_contrarecibo as folio, p.razonsocial as 'nombre',s.RAZONSOCIAL as 'factura',total,c.fechaalta,c.fechapago " &
                                                        " from contrarecibo c " &
                                                        " inner join proveedor p on (c.id_proveedor  = p.id_proveedor) " &
                                                        " inner join sucursalfactura s on (c.ID_SUCURSALFACTURA = s.id_sucursalfactura) " &
                                                        " where c.status=1 order by c.id_contrarecibo desc;"),
                                            lblIDContraRecibo, txtID, 0, 0, Me, 5)
            MostrarContraRecibos()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarContraRecibo_Click()")
        End Try
        groupPagos.Enabled = True
        SeleccionarTodos()
    End Sub

    Private Sub btnBuscaxFecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscaxFecha.Click
        ' The button only matters with the date filter on; without it the list already ignores
        ' dates.
        If CheckBusqueda.Checked = True Then
            MostrarFacturas()
        End If
    End Sub

#Region "Pagar"
    ''' <summary>
    ''' Pays the loaded receipt. Checks run in order: some row ticked, user confirms, an account is
    ''' chosen, no treasury cut blocks today, and the first row is not already paid. Only then are
    ''' the writes done, inside one transaction.
    ''' </summary>
    Private Sub Pagar()
        Dim WHERE As String = ""

        Dim row As DataGridViewRow
        Dim fechaPago As String = ""
        Dim idCuentaTMov As String = "", idTpoMovTesoreria As String = ""

        Dim idFact As Integer
        Dim sucFact As Integer

        Try
            If funciones.validarDataGridCheck(DataGridFacturas, 0) = 1 Then
                If funciones.MensajeRespuesta("Se guardaran como PAGADAS las Facturas de este Contrarecibo. ¿Estan correctos los datos?") = MsgBoxResult.Ok Then
                    ' WHERE is not a filter: it is a SET fragment spliced into the UPDATE below.
                    ' fechaPago is the SQL expression now(), inserted literally, so each statement
                    ' takes the server time when it runs.
                    WHERE = " fechapago = now() "

                    fechaPago = " now() "
                    ' The empty branch means a chosen account lets the method continue; no
                    ' selection stops it.
                    If ComboCuenta.SelectedIndex > -1 Then

                    Else
                        funciones.Mensaje("Favor de seleccionar la cuenta con la que pagará.", 1)
                        Exit Sub
                    End If

                    ' If no movement type has clave SAL, this returns empty. Payables are still
                    ' marked paid, but the treasury insert below is skipped.
                    idTpoMovTesoreria = cnx.DevolverCAMPO(Me.Name, "select id_tesoreriatipomovimiento from tesoreriatipomovimiento where clave = 'SAL';")
                    ' Blocks payment when a cut of this account dated today or later has saldo
                    ' rows. For example, if a cut was recorded earlier today, the payment is
                    ' refused until that cut is cancelled.
                    If cnx.devolverRegistro(Me.Name, "select * from tesoreriacorte tc inner join tesoreriasaldo ts on (tc.id_tesoreriacorte = ts.corte) where date(tc.fechaalta)>=date(" & fechaPago & ") and id_tesoreriacuenta=" & ComboCuenta.SelectedValue & "") Then
                        funciones.Mensaje("Ya existe corte en la fecha que quiere guardar el Pago. (Si realmente desea guardar con esta fecha CANCELE el CORTE y despues guarde el movimiento).", 1)
                        Exit Sub
                    End If

                    ' Only the first row's pagado value is checked, as a marker for the whole
                    ' receipt. This needs the grid to hold at least one row.
                    If DataGridFacturas.Rows(0).Cells("pagado").Value = 1 Then
                        ShowMessage.ShowMsg("Las facturas del contrarecibo seleccionado ya se encuentran pagadas")
                        Exit Sub
                    End If

                    cnx.ConectarTransaccion()
                    cnx.iniciarTransaccion()
                    For Each row In DataGridFacturas.Rows
                        ' Rows are picked by their PAGADO value, not by their tick, so every
                        ' unpaid row of the loaded receipt is paid.
                        If row.Cells("PAGADO").Value = 0 Then
                            idFact = row.Cells("ID_CUENTAPORPAGAR").Value
                            sucFact = row.Cells("ID_CUENTAPORPAGARSUCURSAL").Value

                            ' Each row gets its own UPDATE, expense-date UPDATE and treasury
                            ' INSERT, all in one transaction with the other rows, so an exception
                            ' partway through leaves no row marked as paid.
                            cnx.manipuladorDatosConTransaccion(" update cuentaporpagar set " &
                            " pagado = 1, " &
                            " id_usuariopaga = " & IDUsuario & ", " &
                             " id_usuariopagasucursal = " & IDUsuarioSucursal & " , " &
                            WHERE &
                            " where  id_cuentaporpagar = " & idFact & "  and id_sucursal='" & sucFact & "';", False)

                            'actualizamos la fecha pago de la cuentaporpagargasto
                            cnx.manipuladorDatosConTransaccion("update cuentaporpagar cxp inner join compragasto c on (c.id_compragasto=cxp.id_compragasto and c.id_sucursal=cxp.id_compragastosucursal) set " &
                                                "c.fechapago=" & fechaPago & ",c.id_usuarioactualiza='" & IDUsuario & "',c.id_usuarioactualizasucursal='" &
                                                IDUsuarioSucursal & "' where cxp.ID_CUENTAPORPAGAR='" & idFact & "' and cxp.ID_SUCURSAL='" & sucFact & "';", False)

                            If idTpoMovTesoreria.Length > 0 Then
                                'registra el movimiento de Salida en Tesoreria
                                cnx.manipuladorDatosConTransaccion(" insert into tesoreriamovimientocuenta set " &
                                                    " id_sucursal = " & IDSucursal & ", " &
                                                    " id_tesoreriatipomovimiento = " & idTpoMovTesoreria & ", " &
                                                    " ID_USUARIO = " & IDUsuario & ", " &
                                                    " ID_USUARIOSUCURSAL = " & IDUsuarioSucursal & ", " &
                                                     " ID_TESORERIACUENTAMOVIMIENTO = " & ComboCuenta.SelectedValue & ", " &
                                                    " IMPORTE = " & row.Cells("MONTO").Value & ", " &
                                                    " ID_CUENTAPORPAGAR = " & idFact & ", " &
                                                    " FECHAALTA = " & fechaPago & ", " &
                                                    " OBSERVACION = 'CUENTA POR PAGAR', " &
                                                    " FECHAREAL = NOW(), " &
                                                    " STATUS = 1 " &
                                                " ; ", False)
                            End If

                        End If

                    Next
                    ' Commit and disconnect happen only after every row has been written. The
                    ' success message after them is skipped when the method leaves early.
                    cnx.finalizarTransaccion()
                    cnx.DesconectarTransaccion()
                Else
                    Exit Sub
                End If
            Else
                ShowMessage.ShowMsg("Seleccionar al menos 1 cuenta para pagar.", ShowMsgImage.Alert)
                Exit Sub
            End If

            ShowMessage.ShowMsg("Información guardada correctamente")
            ' After a successful payment the grid is emptied and select-all unticked, so the same
            ' rows cannot be paid twice from this screen.
            funciones.limpiarGrid(DataGridFacturas)
            CheckTodos.Checked = False
        Catch ex As MySqlException
            ' A MySqlException anywhere in the loop rolls back every statement of this run before
            ' the connection is closed.
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "Pagar")
            ShowMessage.ShowMsg("No se pudo guardar el pago, no se pagó ninguna factura.", ShowMsgImage.Alert)
        End Try
    End Sub

    Private Sub TSPagar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSPagar.Click
        Pagar()
    End Sub


#End Region
End Class
