' Captures expense purchases. The user may pick a creditor through incremental search and adds
' expense lines with IVA, discount and company to DataGridServicio, while the shared Compra object
' works out the totals. Saving writes a header, then one detail per grid row, then an account
' payable, which is paid at once when Compra.DevolverPagoEfectivo is True. A gasto found by folio
' search can be shown and cancelled. When the caller sets Facturar, the gasto opens with editing
' disabled so that only an invoice number can be stored. The form fills Compra's fields before
' each call, and the proveedor and GastoArt flags let code set the search boxes without opening
' their lists.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing


Public Class FormCompraGastos

#Region "VARIABLES"

    ''' <summary>
    ''' Database helper used for every query, combo fill and error log in the form. Handlers catch
    ''' exceptions and pass the message, with the handler name, to cnx.Log instead of rethrowing.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Single Compra instance shared by all operations. Totals, header, details, account payable,
    ''' display and cancellation all go through its fields, so each caller sets the fields it needs
    ''' right before calling the matching method.
    ''' </summary>
    Dim Compra As New ClassCompra
    Dim perfil As New ClassPerfiles

    Public folio As Boolean
    ''' <summary>
    ''' When True, the next txtProveedor text change skips the search list, and the handler then
    ''' resets it to False. MostrarCompraGasto sets it before writing the creditor name.
    ''' </summary>
    Public proveedor As Boolean
    ''' <summary>
    ''' Same one-shot role as proveedor, for txtServicio: when True, the next text change does not
    ''' search, and the handler resets it.
    ''' </summary>
    Public GastoArt As Boolean = False
    ''' <summary>
    ''' Set by the caller before the form is shown, to open an existing gasto for invoicing. The
    ''' Shown handler reads it and then resets it, and MostrarAcreedor does nothing while it is
    ''' True.
    ''' </summary>
    Public Facturar As Boolean

    ''' <summary>
    ''' Search helpers that tie a text box to a dropdown grid. They are created in the Load handler,
    ''' so the handlers that use them rely on Load having run.
    ''' </summary>
    Dim WithEvents mClassProveedor As BusquedaGrid
    Dim WithEvents mClassArticulo As BusquedaGrid
    ''' <summary>
    ''' Holds the grid's current text editing control, assigned in EditingControlShowing, so that
    ''' its KeyPress reaches cellTextBox_KeyPress. Reassigning it detaches the previous control.
    ''' </summary>
    Dim WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    '__________________________________________________________________________________
#End Region

    Private Sub FormCompraServicios_Load(ByVal sender As System.Object, e As EventArgs) Handles Me.Load
        Try
            ' The highest selectable date comes from the database server clock rather than the
            ' local one. Shown later resets it to the server's current date.
            DateTimeAlta.MaxDate = cnx.DevolverCAMPO(Me.Name, "select now();")
            '______ PROVEEDOR
            mClassProveedor = New BusquedaGrid()
            With mClassProveedor
                ' Binds the creditor text box to its dropdown grid. Typing in txtProveedor fills
                ' and shows this grid through txtProveedor_TextChanged.
                .Iniciar(txtProveedor, DataGridBusquedaProveedor)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 5
            End With
            '______________ DATA GRID PRODUCTOS
            mClassArticulo = New BusquedaGrid()
            With mClassArticulo
                ' Same setup for expense lookup: txtServicio drives DataGridBusquedaCodigo, with
                ' column 1 as the default.
                .Iniciar(txtServicio, DataGridBusquedaCodigo)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 6
            End With

            ' Prepares Compra for line handling once per form load, before any line can be added.
            Compra.CrearDataTableCompraServicios()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "FormCompraServicios_Load")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormCompraServicios_Load")
        End Try
    End Sub

    Private Sub FormCompraServicios_Shown(ByVal sender As System.Object, e As EventArgs) Handles MyBase.Shown
        ' Permissions are applied first. The combos are filled again on every showing, so catalog
        ' rows added in other windows appear the next time the form is shown.
        perfil.PermisosVentana(Me)
        LlenarGastoEmpresa()
        '_________________ COMBO TIPO PAGO
        cnx.LlenarCombo("select * from tipopagocompra where status = 1 order by contado desc;", ComboTipoPago, "tipo", "id_tipopagocompra")
        '__________IVA
        cnx.LlenarCombo("select * from iva where status=1;", ComboIVA, "iva", "id_iva")
        '_________ TIPO DESCUENTO
        cnx.LlenarCombo("select * from tipodescuento where status=1;", ComboTipoDescuento, "simbolo", "id_tipodescuento")
        ' Runs while Facturar still holds the caller's value, so in invoicing mode the folio in
        ' txtID is not replaced.
        MostrarAcreedor()
        DateTimeAlta.MaxDate = cnx.DevolverCAMPO(Me.Name, "select curdate();")
        ' Invoicing mode loads the gasto whose id the caller put in txtIDGasto and lblIDSuc. Only
        ' the Excel tool button, which calls FacturarGasto, stays visible, and the editing
        ' controls are disabled. Otherwise the form opens blank for a new entry.
        If Facturar Then
            MostrarCompraGasto()
            TSInsertar.Visible = False
            TSGuardar.Visible = False
            TSEliminar.Visible = False
            TSExcel.Visible = True
            btnAgregar.Enabled = False
            Bloquear(False)
        Else
            Bloquear(True)
            Limpiar()
        End If
        ' Reset so that the next showing defaults to entry mode unless the caller sets the flag
        ' again.
        Facturar = False

        ' The custom registration date starts unchecked, so saves use the server date unless the
        ' user checks the box.
        CheckFechaAlta.Checked = False
        checkAlta()
    End Sub

    Sub LlenarGastoEmpresa()
        ' Lists only active companies and leaves none selected, so AgregarServicio forces a
        ' company choice for each line.
        cnx.LlenarCombo("select * from gastoempresa where status = 1;", ComboEmpresa, "empresa", "id_gastoempresa")
        ComboEmpresa.SelectedIndex = -1
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, e As EventArgs) Handles TSSalir.Click
        Close()
    End Sub

    Private Sub txtProveedor_TextChanged(ByVal sender As System.Object, e As EventArgs) Handles txtProveedor.TextChanged
        Try
            ' Skips the search when the text was written by code with proveedor set.
            If Not proveedor Then
                With mClassProveedor
                    If txtProveedor.Text.Length > 0 Then
                        ' The typed text is escaped and matched anywhere in the name of active
                        ' creditors with insumo = 0. The results go into the dropdown grid, which
                        ' is then shown.
                        .LlenarGrid(cnx.DataTable(" select id_proveedor as clave,nombre,rfc,homoclave,email from proveedor  where status=1 and insumo = 0 and  nombre like '%" & MySqlHelper.EscapeString(txtProveedor.Text) & "%' order by id_proveedor;"))
                        .showList()
                    Else
                        ' Erasing the creditor name drops the chosen creditor and its folio and
                        ' clears the whole form, including lines already added.
                        lblIDProveedor.Text = ""
                        txtID.Text = ""
                        Limpiar()
                    End If
                End With
            End If
            ' Reset on every change, so the suppression applies to one change only.
            proveedor = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    Private Sub txtServicio_KeyDown(ByVal sender As System.Object, e As KeyEventArgs) Handles txtServicio.KeyDown
        Try
            With mClassArticulo
                ' Escape, Enter and F1 all just close the expense list; picking the row itself is
                ' left to the search helper.
                If e.KeyCode = Keys.Escape Then
                    .closeList()
                ElseIf e.KeyCode = Keys.Enter Then
                    .closeList()
                ElseIf e.KeyCode = Keys.F1 Then
                    .closeList()
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_KeyDown")
        End Try
    End Sub

    Private Sub txtServicio_TextChanged(ByVal sender As System.Object, e As EventArgs) Handles txtServicio.TextChanged
        Try
            If Not GastoArt Then
                With mClassArticulo
                    If txtServicio.Text.Length > 0 Then
                        ' Active expenses whose name contains the escaped text, joined to their
                        ' type and sorted by name.
                        .LlenarGrid(cnx.DataTable("select  g.id_gasto as id, g.gasto, gastotipo  from gasto g inner join gastotipo gt on (g.id_gastotipo = gt.id_gastotipo) " & _
                                                  " where g.gasto like '%" & MySqlHelper.EscapeString(txtServicio.Text) & "%' " & _
                                                  " and g.status=1  " & _
                                                  " order by g.gasto asc;"))
                        ' Columns are sized to their content so the name and type are fully
                        ' readable in the list.
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .showList()
                    Else
                        ' With an empty expense box, the chosen expense, amount and discount are
                        ' cleared, and their inputs stay disabled until another expense is picked.
                        lblIDservicio.Text = ""
                        txtImporte.Text = ""
                        txtDescuento.Text = ""
                        Activar(False)
                    End If
                End With
            End If
            GastoArt = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    Private Sub DataGridBusquedaProveedor_KeyPress(ByVal sender As System.Object, e As KeyPressEventArgs) Handles DataGridBusquedaProveedor.KeyPress
        Try
            ' While focus is in the dropdown grid, letters, digits, backspace and space are
            ' forwarded to txtProveedor so the user can keep refining the search. Each change
            ' re-runs the query through txtProveedor_TextChanged.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtProveedor.Text = txtProveedor.Text + e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtProveedor.Text.Length > 0 Then
                    ' Mid with length Len - 1 keeps all but the last character, so 'ABC' becomes
                    ' 'AB'. The length check avoids asking for a negative length.
                    txtProveedor.Text = Mid(txtProveedor.Text, 1, Len(txtProveedor.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtProveedor.Text = txtProveedor.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaProveedor_KeyPress")
        End Try
    End Sub

    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            ' Same forwarding for the expense list, into txtServicio.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtServicio.Text = txtServicio.Text + e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtServicio.Text.Length > 0 Then
                    txtServicio.Text = Mid(txtServicio.Text, 1, Len(txtServicio.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtServicio.Text = txtServicio.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub txtProveedor_KeyDown(ByVal sender As System.Object, e As KeyEventArgs) Handles txtProveedor.KeyDown
        Try
            With mClassProveedor
                If e.KeyCode = Keys.Escape Then
                    .closeList()
                ElseIf e.KeyCode = Keys.Enter Then
                    .closeList()
                ElseIf e.KeyCode = Keys.F1 Then
                    .closeList()
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_KeyDown")
        End Try
    End Sub

    ''' <summary>
    ''' Enables or disables the amount and discount boxes together. In both cases the discount is
    ''' reset to 0, so picking or clearing an expense discards a typed discount.
    ''' </summary>
    Sub Activar(ByVal Activar As Boolean)
        Try
            txtDescuento.Enabled = Activar
            txtImporte.Enabled = Activar
            txtDescuento.Text = 0.0
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Activar()")
        End Try
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub


    Private Sub txtImporte_KeyPress(ByVal sender As Object, e As KeyPressEventArgs) Handles txtImporte.KeyPress
        ' The amount accepts digits and a single decimal point through the funciones helpers.
        funciones.SoloUnPunto(txtImporte.Text, e)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtProveedor_KeyPress(ByVal sender As System.Object, e As KeyPressEventArgs) Handles txtProveedor.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtFolioFacturaProveedor_KeyPress(ByVal sender As System.Object, e As KeyPressEventArgs) Handles txtFolioFacturaProveedor.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtServicio_KeyPress(ByVal sender As System.Object, e As KeyPressEventArgs) Handles txtServicio.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub ComboTipoPago_KeyPress(ByVal sender As System.Object, e As KeyPressEventArgs) Handles ComboTipoPago.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub ComboSucursal_KeyPress(ByVal sender As System.Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub ComboIVA_KeyPress(ByVal sender As System.Object, e As KeyPressEventArgs) Handles ComboIVA.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, e As EventArgs) Handles btnNuevo.Click
        Try
            ' Toggles folio entry. If txtID is editable, it is locked and the form is cleared.
            ' Otherwise the form is cleared and txtID is unlocked and focused for typing.
            If txtID.Enabled Then
                folio = True
                txtID.Enabled = False
                Limpiar()
                MostrarAcreedor()
            Else
                MostrarAcreedor()
                txtID.Enabled = True
                ' AccessibleName is 0 on these two boxes while Limpiar walks the controls, and is
                ' put back to 1 afterwards; keep this pair around the Limpiar call.
                txtProveedor.AccessibleName = 0
                txtID.AccessibleName = 0
                Limpiar()
                txtID.AccessibleName = 1
                txtProveedor.AccessibleName = 1
                txtID.Focus()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")
        End Try
    End Sub

    Private Sub btnAgregar_Click(ByVal sender As System.Object, e As EventArgs) Handles btnAgregar.Click
        Try
            If AgregarServicio() Then
                ' After a line is added, the GroupGasto inputs are reset and the totals are
                ' recomputed from the grid. The combos go back to their defaults, with no company,
                ' so the next line needs its own.
                funciones.RecorrerControles(GroupGasto, False)
                txtServicio.Focus()
                CalcularTotales()
                ComboEmpresa.SelectedIndex = -1
                ComboIVA.SelectedIndex = 0
                txtDescuento.Text = 0
                ComboTipoDescuento.SelectedIndex = 0
            Else
                txtServicio.Focus()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnAgregar_Click")
        End Try
    End Sub
    Private Sub CalcularTotales()
        Try
            ' Compra's running totals are zeroed before the rows are fed in one by one. Rows
            ' flagged ELIMINADO (column 10) are left out.
            Compra.dSUBTOTAL = 0.0
            Compra.dDESCUENTO = 0.0
            Compra.dIVA = 0.0

            For Each row As Object In DataGridServicio.Rows
                If row.Cells(10).Value <> 1 Then
                    ' Row values go in as stored in the grid, with IVA as the combo text.
                    ' Compra.CalcularTotales works on the three fields read back below.
                    Compra.CalcularTotales(row.Cells("IMPORTE").Value, row.Cells("IVA").Value, row.Cells("ID_TIPODESCUENTO").Value, row.Cells("DESCUENTO").Value)
                End If
            Next

            txtSubtotalCompra.Text = Format(Compra.dSUBTOTAL, "##,##0.00")
            txtDescuentoCompra.Text = Format(Compra.dDESCUENTO, "##,##0.00")
            txtIVACompra.Text = Format(Compra.dIVA, "##,##0.00")

            ' Total is subtotal plus IVA minus discount: 200 + 32 - 20 = 212, shown as 212.00. The
            ' ##,##0.00 pattern adds thousands separators, so 1234.5 shows as 1,234.50.
            txtTotalCompra.Text = Format(Compra.dSUBTOTAL + Compra.dIVA - Compra.dDESCUENTO, "##,##0.00")

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalcularTotales()")
        End Try
    End Sub
    ''' <summary>
    ''' Checks the line inputs and appends one row to DataGridServicio. It returns False when a
    ''' check fails, after showing a message where there is one, and the caller keeps the inputs for
    ''' correction.
    ''' </summary>
    Private Function AgregarServicio() As Boolean
        Dim Fecha As String = ""
        Dim nImporte As Decimal = 0.0

        Try

            If CheckFechaAlta.Checked = False Then
                Fecha = cnx.DevolverCAMPO(Me.Name, "select date(now());")
            Else
                Fecha = funciones.ConvertirFechaaMysql(DateTimeAlta.Text)

            End If

            ' An empty discount or a lone point becomes 0, so the CDec calls below do not fail on
            ' it.
            If Trim(txtDescuento.Text).Length = 0 Then
                txtDescuento.Text = 0
            ElseIf Trim(txtDescuento.Text) = "." Then
                txtDescuento.Text = 0.0
            End If

            If ComboIVA.SelectedIndex < 0 Then
                MsgBox("Selecciona el porcentaje de iva por favor.", MsgBoxStyle.Information)
                ComboIVA.Focus()
                Return False
            End If

            ' Discount amount per line. With a type value of 0 there is none. With '%' it is a
            ' percentage of the amount, so amount 200 and discount 10 give 20. Any other type uses
            ' the typed value as a fixed amount.
            If ComboTipoDescuento.SelectedValue <> 0 Then
                If ComboTipoDescuento.Text = "%" Then
                    nImporte = CDec(txtImporte.Text) * CDec(txtDescuento.Text) / 100
                Else
                    nImporte = CDec(txtDescuento.Text)
                End If
            End If

            funciones.RecorrerControles(GroupGasto, True)

            ' If validar is True after the GroupGasto walk, the flag is cleared and the line is
            ' rejected, so the next add attempt starts with it False.
            If validar = True Then
                validar = False
                Return False
            End If


            ' Each line must carry a company; its id and name fill the last two columns.
            If ComboEmpresa.SelectedIndex < 0 Then
                funciones.Mensaje("Favor de elegir una empresa", 1)
                ComboEmpresa.Focus()
                Return False
            End If

            ' Values fill the columns by position. The typed amount lands in column 7, the column
            ' filtered by cellTextBox_KeyPress and watched by CellEndEdit. Columns 8, 9 and 10
            ' start at 0; they are the flags read by Eliminar, set by CellEndEdit and skipped by
            ' CalcularTotales.
            DataGridServicio.Rows.Add(1, lblIDservicio.Text, txtServicio.Text, ComboIVA.Text, ComboIVA.SelectedValue, _
                                       ComboTipoDescuento.SelectedValue, nImporte, txtImporte.Text, 0, 0, 0, _
                                      ComboEmpresa.SelectedValue, ComboEmpresa.Text)

            Return True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarServicio")
            Return False
        End Try

    End Function

    Private Sub TSInsertar_Click(ByVal sender As System.Object, e As EventArgs) Handles TSInsertar.Click
        AltaCompraServicio()
    End Sub

    ''' <summary>
    ''' Saves a new gasto. It confirms, checks creditor, invoice and payment type, writes the header
    ''' and then each grid row as a detail. It then updates the creditor folio and registers the
    ''' account payable. Any Exit Sub before the header is written leaves the form as it is.
    ''' </summary>
    Private Sub AltaCompraServicio()

        Dim Fecha As String = ""
        Dim FechaAlta As String = ""
        Dim IDTipoMovimientoSalida As String = ""
        Dim TieneFactura As String = ""
        Dim Folio_afectado As Integer
        Dim IDCompraGasto As String
        Dim IDCuentaPorPagar As Integer
        Try
            ' Nothing happens unless the confirmation returns OK.
            If funciones.MensajeRespuesta("¿Desea dar de alta la factura del servicio?") = MsgBoxResult.Ok Then
                ' With the custom date unchecked, Fecha is empty and is passed that way to every
                ' Alta and payment call below.
                If CheckFechaAlta.Checked = True Then
                    Fecha = funciones.ConvertirFechaaMysql(DateTimeAlta.Text)
                    FechaAlta = "'" + funciones.ConvertirFechaaMysql(DateTimeAlta.Text) + "'"
                Else
                    Fecha = ""
                    FechaAlta = " now() "
                End If
                IDTipoMovimientoSalida = cnx.DevolverCAMPO(Me.Name, "select id_tesoreriatipomovimiento from tesoreriatipomovimiento where clave = 'SAL';")

                If DataGridServicio.RowCount > 0 Then
                    With Compra
                        ' TieneFactura comes from the creditor's factura column, with an empty
                        ' value treated as 0. Without a creditor it is 1.
                        If lblIDProveedor.Text.Length > 0 Then
                            TieneFactura = cnx.DevolverCAMPO(Me.Name, "select factura from proveedor where id_proveedor = " & lblIDProveedor.Text & "")
                            If TieneFactura.Length = 0 Then
                                TieneFactura = 0
                            End If
                        Else
                            TieneFactura = 1
                        End If

                        ' Facturado rule. Checked with a folio gives 1. Checked without a folio
                        ' aborts when TieneFactura is 1 and gives 1 otherwise. Unchecked gives 0
                        ' when TieneFactura is 1 and 1 otherwise. So no creditor with the box
                        ' unchecked gives 0, and a creditor with factura 0 gives 1 in every case.
                        If CheckFactura.Checked Then
                            If Trim(txtFolioFacturaProveedor.Text).Length > 0 Then
                                .iFACTURADO = 1
                            Else
                                If TieneFactura = 1 Then
                                    funciones.Mensaje("Favor de escribir el numero de factura, si no la tiene quite la selección de 'Trae Factura/Recibo'.'", 1)
                                    Exit Sub
                                Else
                                    .iFACTURADO = 1
                                End If
                            End If
                        Else
                            If TieneFactura = 1 Then
                                .iFACTURADO = 0
                            Else
                                .iFACTURADO = 1
                            End If
                        End If

                        ' With Acreedor checked, a creditor name is required and its id comes from
                        ' lblIDProveedor. Otherwise the header is saved with creditor 0.
                        If CheckAcreedor.Checked Then
                            If txtProveedor.Text.Length > 0 Then
                                .iID_PROVEEDOR = CInt(lblIDProveedor.Text)
                            Else
                                funciones.Mensaje("Favor de elegir el acreedor, de lo contrario quite la seleccion de Acreedor. ", 1)
                                Exit Sub
                            End If
                        Else
                            .iID_PROVEEDOR = 0
                        End If
                        If ComboTipoPago.SelectedIndex < 0 Then
                            funciones.Mensaje("Favor de seleccionar el tipo de pago.", 1)
                            Exit Sub
                        End If

                        ' Header fields are cleared before being filled. iID_GastoEmpresa and
                        ' daFECHACOMPRA are not set again here, so they do not keep values from an
                        ' earlier operation on the shared Compra.
                        .sFOLIO = Nothing
                        .sFACTURA = Nothing
                        .iID_GastoEmpresa = 0
                        .iID_SUCURSAL = 0
                        .dTotal = Nothing
                        .dSUBTOTAL = Nothing
                        .dDESCUENTO = Nothing
                        .dIVA = Nothing
                        .sOBSERVACIONES = Nothing
                        .iID_TIPOPAGOCOMPRA = 0
                        .daFECHACOMPRA = Nothing

                        .sFOLIO = txtID.Text
                        .sFACTURA = txtFolioFacturaProveedor.Text
                        .iID_SUCURSAL = ModuloVariablesGlobales.IDSucursal
                        ' Totals are taken from the text boxes filled by CalcularTotales, not
                        ' recomputed here.
                        .dTotal = CDec(txtTotalCompra.Text)
                        .dSUBTOTAL = CDec(txtSubtotalCompra.Text)
                        .dDESCUENTO = CDec(txtDescuentoCompra.Text)
                        .dIVA = CDec(txtIVACompra.Text)
                        .sOBSERVACIONES = txtObservaciones.Text
                        .iID_TIPOPAGOCOMPRA = ComboTipoPago.SelectedValue
                        ' The invoice picture is converted to bytes and stored with the header.
                        .Imag = funciones.Imagen_Bytes(PictureFactura.Image)
                        ' AltaCompraGasto returns the new header id. The query below confirms that
                        ' a header with that id exists for the current branch before any detail is
                        ' written.
                        Folio_afectado = .AltaCompraGasto(Fecha)
                        If cnx.devolverRegistro(Me.Name, "select * from compragasto where id_compragasto = " & Folio_afectado & " and id_sucursal=" & ModuloVariablesGlobales.IDSucursal & "  ") Then
                            For Each row As Object In DataGridServicio.Rows
                                ' Each row's values overwrite Compra's fields before its detail is
                                ' saved. dIVA and dDESCUENTO now hold per-line values, which is
                                ' why the header totals were saved first.
                                .iID_GastoEmpresa = row.cells("ID_EMPRESA").value
                                .iID_GASTO = row.cells("ID_GASTO").value
                                .dCANTIDADENTRADA = row.cells("CANTIDAD").value
                                .iID_IVA = row.cells("ID_IVA").value
                                ' Line IVA is the amount times the rate over 100, so 200 with IVA
                                ' '16' gives 32.
                                .dIVA = CDec(row.Cells("IMPORTE").Value) * (CInt(row.Cells("IVA").Value) / 100)
                                .dDESCUENTO = row.cells("DESCUENTO").value
                                .iID_TIPODESCUENTO = row.cells("ID_TIPODESCUENTO").value
                                .dIMPORTE = row.cells("IMPORTE").value

                                .AltaCompraGastoDetalle(Fecha)

                            Next

                            ' ActualizarFolioProveedor runs after all details, and only for a
                            ' positive header id.
                            If Folio_afectado > 0 Then
                                .ActualizarFolioProveedor()
                            End If

                            .iID_COMPRA = Folio_afectado
                            ' The purchase type is the tipocompra row flagged gasto = 1. If none
                            ' is found, iTIPOCOMPRA keeps its current value.
                            IDCompraGasto = cnx.DevolverCAMPO(Me.Name, "select id_tipocompra from tipocompra where gasto = 1; ")
                            If IDCompraGasto.Length > 0 Then
                                .iTIPOCOMPRA = IDCompraGasto
                            End If

                            ' AltaCuentaPorPagar returns the new payable id, with 0 meaning it was
                            ' not stored. Payment is attempted only with a non-zero id and when
                            ' DevolverPagoEfectivo is True.
                            IDCuentaPorPagar = .AltaCuentaPorPagar(False, Fecha, 1)

                            If IDCuentaPorPagar = 0 Then
                                funciones.Mensaje("No se guardo correctamente la cuenta por pagar.", 2)
                            Else
                                If .DevolverPagoEfectivo Then
                                    ' pagamos la cuenta por pagar se alta el pago y sus detalles en la tabla pagocuentaporpagar y pagocuentaporpagardetalle
                                    .iID_CUENTAPORPAGAR = IDCuentaPorPagar
                                    .PagaCuentaPorPagar(Fecha)
                                End If

                            End If

                            ' The form is cleared only for a positive header id, so a failed save
                            ' keeps the lines for another try.
                            If Folio_afectado > 0 Then
                                Limpiar()

                            Else
                                funciones.Mensaje("Hubo un error al dar de alta el gasto", 1)
                            End If

                        Else
                            funciones.Mensaje("Hubo un error al dar de alta el gasto", 1)
                        End If
                    End With
                Else
                    ' Nothing is written when the grid is empty.
                    funciones.Mensaje("Debe agregar al menos 1 gasto para poder guardar", 1)
                    txtServicio.Focus()
                End If

            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AltaCompraServicio")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AltaCompraServicio")
        End Try

    End Sub

    Private Sub btnBuscarProveedor_Click(ByVal sender As System.Object, e As EventArgs) Handles btnBuscarProveedor.Click
        Try
            ' Lists active creditors with insumo = 0. The chosen id and name go to lblIDProveedor
            ' and txtProveedor, and GenerarHomoclave then derives the folio from that id.
            ClassBusquedas.MuestraProveedor(cnx.DataTable("select id_proveedor as num,  nombre, homoclave, rfc, email from proveedor where status = 1  and insumo = 0 ;"), lblIDProveedor, txtProveedor, 0, 1, Me, 5)
            GenerarHomoclave()
            txtFolioFacturaProveedor.Focus()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBuscarProveedor_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarProveedor_Click")
        End Try
    End Sub

    Private Sub btnBuscarServicio_Click(ByVal sender As System.Object, e As EventArgs) Handles btnBuscarServicio.Click
        Try
            ' ClassBusquedas.MuestraProveedor is reused with the expense query to fill
            ' lblIDservicio and txtServicio. The amount and discount inputs are enabled
            ' afterwards.
            ClassBusquedas.MuestraProveedor(cnx.DataTable("select  g.id_gasto as id, g.gasto, gastotipo  from gasto g inner join gastotipo gt on (g.id_gastotipo = gt.id_gastotipo) " & _
                                                          " where g.status=1  order by g.gasto asc;"), lblIDservicio, txtServicio, 0, 1, Me, 5)
            Activar(True)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBuscarServicio_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarServicio_Click")
        End Try
    End Sub

    Private Sub CheckFactura_CheckStateChanged(ByVal sender As System.Object, e As EventArgs) Handles CheckFactura.CheckStateChanged
        CheckFolio()
    End Sub
    ''' <summary>
    ''' Both branches clear the invoice number, and checking the box also enables it. Code that sets
    ''' CheckFactura and then a folio must do it in that order, as MostrarCompraGasto does.
    ''' </summary>
    Private Sub CheckFolio()
        Try
            If CheckFactura.Checked Then
                txtFolioFacturaProveedor.Enabled = True
                txtFolioFacturaProveedor.Text = ""
            Else
                txtFolioFacturaProveedor.Enabled = False
                txtFolioFacturaProveedor.Text = ""
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CheckFactura_CheckStateChanged")
        End Try
    End Sub


    Private Sub txtDescuento_KeyPress(ByVal sender As Object, e As KeyPressEventArgs) Handles txtDescuento.KeyPress
        funciones.SoloUnPunto(txtDescuento.Text, e)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub
    Private Sub ComboTipoDescuento_KeyPress(ByVal sender As System.Object, e As KeyPressEventArgs) Handles ComboTipoDescuento.KeyPress
        funciones.TAB(e)
    End Sub


    Private Sub txtDescuento_KeyDown(ByVal sender As Object, e As KeyEventArgs) Handles txtDescuento.KeyDown

    End Sub

    ''' <summary>
    ''' Needs a creditor id in lblIDProveedor and does nothing without one. Compra.GenerarHomoclave
    ''' supplies the folio shown in txtID, which is then locked. When UtilizaFactura is False, the
    ''' folio is copied to the invoice field; otherwise that field is left empty for typing.
    ''' </summary>
    Sub GenerarHomoclave()
        Try
            With Compra
                If lblIDProveedor.Text.Length > 0 Then
                    .iID_PROVEEDOR = lblIDProveedor.Text
                    txtID.Text = .GenerarHomoclave
                    txtID.Enabled = False
                    If Not .UtilizaFactura Then
                        txtFolioFacturaProveedor.Text = txtID.Text
                    Else
                        txtFolioFacturaProveedor.Text = ""
                    End If
                End If
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ComboProveedor_SelectionChangeCommitted")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to a blank new entry: controls via RecorrerControles, grid, ids, check
    ''' boxes, combos and picture. Unchecking Acreedor and calling MostrarAcreedor puts the next
    ''' folio in txtID outside invoicing mode. CheckFolio empties and disables the invoice field.
    ''' </summary>
    Private Sub Limpiar()
        Try
            funciones.RecorrerControles(Me, False)
            DataGridServicio.Rows.Clear()
            lblIDservicio.Text = ""
            lblIDProveedor.Text = ""
            Activar(False)
            lblIDSuc.Text = ""
            ' Tool buttons return to entry mode, with Insertar the only one of these four visible.
            TSGuardar.Visible = False
            TSEliminar.Visible = False
            TSInsertar.Visible = True
            TSExcel.Visible = False
            txtProveedor.Text = ""
            txtID.Text = ""
            CheckFactura.Checked = False
            CheckAcreedor.Checked = False
            MostrarAcreedor()
            CheckFolio()
            ComboEmpresa.SelectedIndex = -1
            ComboTipoPago.SelectedValue = -1
            ComboCuenta.SelectedIndex = -1

            ' Focus goes to the creditor box when it is enabled, otherwise straight to the expense
            ' box.
            If txtProveedor.Enabled Then
                txtProveedor.Focus()
            Else
                txtServicio.Focus()
            End If
            PictureFactura.Image = Nothing

            CheckFechaAlta.Checked = False
            checkAlta()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        End Try
    End Sub

#Region "folio"

    Private Sub txtID_TextChanged(ByVal sender As System.Object, e As EventArgs) Handles txtID.TextChanged
        Try

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub


    Private Sub txtID_KeyDown(ByVal sender As System.Object, e As KeyEventArgs) Handles txtID.KeyDown
        Try

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_KeyDown")
        End Try
    End Sub

    Private Sub DataGridBusquedaFolio_KeyPress(ByVal sender As System.Object, e As KeyPressEventArgs) Handles DataGridBusquedaFolio.KeyPress
        Try
            ' Same forwarding into txtID as the other dropdown grids, with one more character code
            ' accepted besides letters and digits.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Or e.KeyChar = Convert.ToChar(45) Then
                txtID.Text = txtID.Text + e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtID.Text.Length > 0 Then
                    txtID.Text = Mid(txtID.Text, 1, Len(txtID.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtID.Text = txtID.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaFolio_KeyPress")
        End Try
    End Sub

#End Region

#Region "Cancelar"

    ''' <summary>
    ''' Works on the current row. Rows with column 8 set to 1 are only marked, with column 10 = 1
    ''' and a red background, so CalcularTotales skips them. Other rows are removed after
    ''' confirmation. Totals are recomputed in both cases.
    ''' </summary>
    Private Sub Eliminar()
        Try
            If DataGridServicio.Item(8, DataGridServicio.CurrentRow.Index).Value = 1 Then
                DataGridServicio.Item(10, DataGridServicio.CurrentRow.Index).Value = 1
                DataGridServicio.CurrentRow.DefaultCellStyle.BackColor = Color.Red
                CalcularTotales()
            Else
                If funciones.MensajeRespuesta("¿Desea eliminar este articulo de la compra?") = MsgBoxResult.Ok Then
                    DataGridServicio.Rows.RemoveAt(DataGridServicio.CurrentRow.Index)
                    CalcularTotales()
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Eliminar")
        End Try
    End Sub
    Private Sub DataGridServicio_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridServicio.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                Eliminar()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_KeyDown")
        End Try
    End Sub
    Private Sub TSEliminar_Click(ByVal sender As System.Object, e As EventArgs) Handles TSEliminar.Click
        Cancelar()
    End Sub

    ''' <summary>
    ''' Cancels the loaded gasto identified by txtIDGasto and lblIDSuc: the header first, then each
    ''' of its details read from compragastodetalle, and finally clears the form.
    ''' </summary>
    Private Sub Cancelar()
        Try
            Dim reader As MySqlDataReader
            If funciones.MensajeRespuesta("¿Esta seguro que desea cancelar la compra?") = MsgBoxResult.Ok Then
                'aqui mandamos a llamar el metodo de cancelar compra.
                With Compra
                    .iID_COMPRA = CInt(txtIDGasto.Text)
                    .iID_SUCURSAL = CInt(lblIDSuc.Text)
                    .CancelarCompraGasto()
                    reader = cnx.consulta("select id_compragastodetalle,id_gasto from compragastodetalle where  id_compragasto = " & txtIDGasto.Text & " and id_sucursal = " & lblIDSuc.Text & " ;")
                    ' The reader is closed and the connection dropped in Finally even when a
                    ' detail cancellation throws, and the outer Catch then logs the error.
                    Try
                        While reader.Read
                            ' Compra's detail id and gasto id are set for each row right before
                            ' CancelarCompraGastoDetalle.
                            .iID_CompraGastoDetalle = CInt(reader.GetValue(0))
                            .iID_GASTO = CInt(reader.GetValue(1))
                            .CancelarCompraGastoDetalle()
                        End While
                    Finally
                        reader.Close()
                        cnx.Desconectar()
                    End Try

                End With

                Limpiar()
            End If

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Cancelar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Cancelar")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the gasto in txtIDGasto and lblIDSuc into the grid through Compra.MostrarCompraGASTO.
    ''' Compra's fields after that call supply the creditor, invoice, payment date, totals and
    ''' payment type. The tool buttons then switch to cancel mode.
    ''' </summary>
    Public Sub MostrarCompraGasto()
        With Compra
            .iID_CompraGasto = Trim(txtIDGasto.Text)
            .iID_SUCURSAL = Trim(lblIDSuc.Text)
            .MostrarCompraGASTO(DataGridServicio)

            ' A creditor id above 0 checks Acreedor. proveedor is set before the name is written,
            ' so txtProveedor_TextChanged does not open the search list.
            If .iID_PROVEEDOR > 0 Then
                CheckAcreedor.Checked = True

                lblIDProveedor.Text = .iID_PROVEEDOR
                proveedor = True
                txtProveedor.Text = .sNOMBREPROVEEDOR
            Else
                CheckAcreedor.Checked = False
            End If

            If .sFACTURA.Length > 0 Then
                ' Checking CheckFactura clears the invoice field through CheckFolio, so the number
                ' is written after the check.
                CheckFactura.Checked = True
                txtFolioFacturaProveedor.Text = .sFACTURA
            Else
                CheckFactura.Checked = False
            End If

            ' With no stored payment date, the picker shows the current local time.
            DatePago.Value = If(.dFechaPago Is Nothing, Now, CDate(.dFechaPago))
            txtTotalCompra.Text = .dTotal
            txtSubtotalCompra.Text = .dSUBTOTAL
            txtDescuentoCompra.Text = .dDESCUENTO
            txtIVACompra.Text = .dIVA
            ComboTipoPago.SelectedValue = .iID_TIPOPAGOCOMPRA

            TSInsertar.Visible = False
            TSEliminar.Visible = True
            txtID.Enabled = False
        End With
    End Sub

    Private Sub DatePago_KeyPress(ByVal sender As System.Object, e As KeyPressEventArgs) Handles DatePago.KeyPress
        funciones.TAB(e)
    End Sub

#End Region

    Private Sub TSExcel_Click(ByVal sender As System.Object, e As EventArgs) Handles TSExcel.Click
        FacturarGasto()
    End Sub

    ''' <summary>
    ''' Stores the typed invoice number on the loaded gasto, with facturado = 1 and the current
    ''' server time. It then clears this form, refreshes the list in FormFacturarGastos and closes.
    ''' Without a number, it asks for one and checks Trae Factura to enable the field.
    ''' </summary>
    Private Sub FacturarGasto()
        Try

            If Trim(txtFolioFacturaProveedor.Text).Length > 0 Then

                If funciones.MensajeRespuesta("¿Desea guardar el num de la factura?") = MsgBoxResult.Ok Then
                    If txtFolioFacturaProveedor.Text.Length > 0 Then
                        ' The number is escaped, and the row is matched by both id and branch.
                        cnx.manipuladorDatos(" update compragasto set " & _
                                             " factura = '" & MySqlHelper.EscapeString(Trim(txtFolioFacturaProveedor.Text)) & "', " & _
                                             " facturado = 1, " & _
                                             " actualizacion = now() " & _
                                             " where id_compragasto = " & Trim(txtIDGasto.Text) & _
                                             "  and id_sucursal = " & Trim(lblIDSuc.Text) & "  ;", False)

                        Limpiar()
                        FormFacturarGastos.MostrarGasto()
                        Me.Close()

                    End If
                End If
            Else
                funciones.Mensaje("Favor de escribir el numero de factura", 1)
                CheckFactura.Checked = True
                txtFolioFacturaProveedor.Focus()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "FacturarGasto")
        End Try
    End Sub

    Private Sub CheckAcreedor_CheckedChanged(ByVal sender As System.Object, e As EventArgs) Handles CheckAcreedor.CheckedChanged
        MostrarAcreedor()
    End Sub

    ''' <summary>
    ''' Outside invoicing mode, checking Acreedor enables creditor entry and empties the folio,
    ''' which GenerarHomoclave fills once a creditor is picked. Unchecking clears the creditor and
    ''' puts the value cnx.ultimo_id returns for compragasto in txtID.
    ''' </summary>
    Private Sub MostrarAcreedor()
        If Not Facturar Then
            If CheckAcreedor.Checked Then
                txtProveedor.Enabled = True
                txtID.Text = ""
                btnBuscarProveedor.Enabled = True
            Else
                txtProveedor.Enabled = False
                txtProveedor.Text = ""
                folio = True
                btnBuscarProveedor.Enabled = False
                txtID.Text = cnx.ultimo_id("compragasto", "lannenexadministrativo")
            End If
        End If

    End Sub

    Private Sub btnBuscarFolio_Click(ByVal sender As Object, e As EventArgs) Handles btnBuscarFolio.Click
        Try
            ' Lists active gastos with no creditor that have an account payable in the same
            ' branch, newest first, with the companies of their details joined into one text. The
            ' choice fills txtIDGasto, lblIDSuc and txtID from the first three columns.
            ClassBusquedas.MuestraEntradaInventario(cnx.DataTable("  select cg.id_compragasto ,cg.id_sucursal,cg.id_compragasto as folio ,cg.fechaalta, " & _
                                                                  " (select group_concat(empresa) from compragastodetalle cg2 " & _
                                                                  " inner join gastoempresa ge2 on  (ge2.id_gastoempresa = cg2.id_gastoempresa) " & _
                                                                  " where cg2.id_compragasto =  cg.id_compragasto )  as empresa ,  " & _
                                                                  " ifnull(p.nombre,'SIN PROVEEDOR') as PROVEEDOR,cg.subtotal,cg.descuento,cg.iva,cg.total,tipo " & _
                                                                  " from compragasto cg " & _
                                                                  " left join proveedor p on (cg.id_proveedor = p.id_proveedor)  " & _
                                                                  " inner join tipopagocompra tc on (cg.ID_TIPOPAGOCOMPRA = tc.ID_TIPOPAGOCOMPRA) " & _
                                                                  " inner join cuentaporpagar cp on (cp.id_compragasto = cg.id_compragasto and cp.ID_SUCURSAL = cg.id_sucursal) " & _
                                                                  " where  cg.status=1 and p.id_proveedor is null " & _
                                                                  " order by cg.fechaalta desc;"), txtIDGasto, lblIDSuc, txtID, 0, 1, 2, Me, 5)
            ' A gasto is loaded only when an id was chosen.
            If CDbl(Trim(txtIDGasto.Text.Length)) > 0 And CDbl(Trim(txtIDGasto.Text.Length)) > 0 Then
                MostrarCompraGasto()
            End If

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBuscarProveedor_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarProveedor_Click")
        End Try
    End Sub

    ''' <summary>
    ''' True enables the folio search, creditor, payment type, company and line-entry controls, and
    ''' False disables them. Invoicing mode passes False.
    ''' </summary>
    Private Sub Bloquear(Optional ByVal Bloquear As Boolean = False)
        btnBuscarFolio.Enabled = Bloquear
        CheckAcreedor.Enabled = Bloquear
        btnBuscarProveedor.Enabled = Bloquear
        txtProveedor.Enabled = Bloquear
        ComboTipoPago.Enabled = Bloquear
        ComboEmpresa.Enabled = Bloquear
        txtServicio.Enabled = Bloquear
        btnBuscarServicio.Enabled = Bloquear
        btnAgregar.Enabled = Bloquear
    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, e As EventArgs) Handles TSGuardar.Click
        Modificar()
    End Sub

    Private Sub btnAltaGasto_Click(ByVal sender As Object, e As EventArgs) Handles btnAltaGasto.Click
        FormAltaGastos.ShowDialog()
    End Sub

    Private Sub btnAltaEmpresa_Click(ByVal sender As Object, e As EventArgs) Handles btnAltaEmpresa.Click
        FormAltaEmpresa.Gasto = True
        ' The company combo is not refilled when this dialog closes; LlenarGastoEmpresa runs on
        ' Shown.
        FormAltaEmpresa.ShowDialog()
    End Sub

    ''' <summary>
    ''' Updates the loaded gasto's header from the form. The date in DatePago becomes daFECHACOMPRA,
    ''' formatted as yyyy-MM-dd.
    ''' </summary>
    Private Sub Modificar()
        Dim Fecha As Date
        Dim FechaAlta As String
        If funciones.MensajeRespuesta("¿Realmente desea modificar este Gasto?") = MsgBoxResult.Ok Then
            With Compra
                Fecha = Convert.ToDateTime(DatePago.Text)
                FechaAlta = String.Format("{0:yyyy-MM-dd}", Fecha)

                ' Unlike saving a new gasto, the creditor's factura setting is not consulted.
                ' Checked needs a folio and gives 1; unchecked gives 0.
                If CheckFactura.Checked Then
                    If Trim(txtFolioFacturaProveedor.Text).Length > 0 Then
                        .iFACTURADO = 1
                    Else
                        funciones.Mensaje("Favor de escribir el numero de factura, si no la tiene quite la selección de 'Trae Factura/Recibo'.'", 1)
                        Exit Sub
                    End If

                Else
                    .iFACTURADO = 0
                End If

                ' With Acreedor unchecked, iID_PROVEEDOR is not set here, so it keeps whatever
                ' Compra already holds.
                If CheckAcreedor.Checked Then
                    If txtProveedor.Text.Length > 0 Then
                        .iID_PROVEEDOR = CInt(lblIDProveedor.Text)
                    Else
                        funciones.Mensaje("Favor de elegir el acreedor, de lo contrario quite la seleccion de Acreedor. ", 1)
                        Exit Sub
                    End If
                End If
                .iID_GASTO = txtIDGasto.Text
                .iID_SUCURSAL = lblIDSuc.Text
                .sFOLIO = txtID.Text
                .sFACTURA = txtFolioFacturaProveedor.Text
                .dTotal = CDec(txtTotalCompra.Text)
                .dSUBTOTAL = CDec(txtSubtotalCompra.Text)
                .dDESCUENTO = CDec(txtDescuentoCompra.Text)
                .dIVA = CDec(txtIVACompra.Text)
                .sOBSERVACIONES = txtObservaciones.Text
                .iID_TIPOPAGOCOMPRA = ComboTipoPago.SelectedValue
                .daFECHACOMPRA = FechaAlta
                .ModificaCompraGasto()

                For Each row As Object In DataGridServicio.Rows
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Filters keys typed into grid cells, for column 7 only. Digits and control keys pass, other
    ''' characters are dropped, and a single decimal point is allowed.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim i As Integer = DataGridServicio.CurrentCell.ColumnIndex
        Dim txtRenglon As TextBox = TryCast(sender, TextBox)
        Dim maskChar As String
        Dim separadorDecimal As Boolean
        Dim permitido As Boolean
        Try

            If i = 7 Then
                'la columna 7 (IMPORTE) es la unica que se puede escribir y acepta decimales
                If txtRenglon Is Nothing Then
                    e.Handled = True
                    Return
                End If

                maskChar = Nothing
                'Seccion DECIMAL
                If e.KeyChar = "."c Then

                    maskChar = "."

                    'Si el texto esta Vacio, mantiene el punto en la posicion cero(0).
                    If txtRenglon.TextLength = 0 Then
                        ' A point typed into an empty cell is replaced by sending '0' and '.', so
                        ' the cell reads '0.' and the original key is dropped.
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" & maskChar & "}")
                        e.Handled = True
                        Return
                    Else
                        'Permitido el separador decimal.
                        separadorDecimal = True
                        permitido = True
                    End If
                Else
                    'Seccion Entera
                    'Permitido Caracteres Unicode: digitos '0' al '9'
                    'Permitido Caracteres Unicode: las teclas de control
                    Dim maskOk As Boolean = Char.IsDigit(e.KeyChar)
                    Dim maskControl As Boolean = Char.IsControl(e.KeyChar)
                    If maskOk OrElse maskControl Then
                        'Caracter permitido
                        permitido = True
                    Else
                        e.Handled = True
                        Return
                    End If
                End If
                ' When all the text is selected, it is cleared first so the key replaces it. A
                ' point typed at that moment reaches the empty-text case below and also yields
                ' '0.'.
                If permitido And txtRenglon.SelectionLength = txtRenglon.TextLength Then
                    'Si el texto seleccionado es igual a todo el texto
                    'esto es para cuando se seleccionan todos los caracteres.
                    txtRenglon.Text = String.Empty
                End If
                'SEPARADOR DECIMAL
                If separadorDecimal Then
                    'Si el texto es Vacio y el separador decimal(maskChar) esta en la posicion Cero(0)
                    If txtRenglon.Text.Length <= 0 And maskChar = "." Then
                        'si el caracter tecleado es punto "."
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" & maskChar & "}")
                        e.Handled = True
                        Return
                    End If

                    ' A second point is rejected, so '.' typed into '12.5' is ignored.
                    If txtRenglon.Text.IndexOf(maskChar) >= 0 Then
                        'impide escribir mas de un punto(.). El Punto Decimal solo es permitido una vez
                        e.Handled = True
                        Return
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub

    Private Sub DataGridServicio_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridServicio.EditingControlShowing
        Try
            'Change the Font and turn BackColor asap once in edit mode
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim cellStyle As DataGridViewCellStyle = e.CellStyle
            With cellStyle
                ' The edited cell shows bold 10 pt on beige while in edit mode.
                .Font = New Font(cellStyle.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridPedidos_EditingControlShowing")
        End Try
    End Sub

    Private Sub DataGridServicio_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridServicio.CellEndEdit
        Dim i As Integer = DataGridServicio.CurrentCell.ColumnIndex
        ' Ending an edit in the amount column recomputes the totals and sets column 9 of that row
        ' to 1.
        If i = 7 Then
            CalcularTotales()
            DataGridServicio.Item(9, DataGridServicio.CurrentRow.Index).Value = 1
        End If
    End Sub

    Private Sub DataGridServicio_CurrentCellDirtyStateChanged(ByVal sender As System.Object, e As EventArgs) Handles DataGridServicio.CurrentCellDirtyStateChanged
        ' Pending edits are committed as soon as the cell becomes dirty, so the grid value is
        ' current when other handlers read it.
        If DataGridServicio.IsCurrentCellDirty() Then
            DataGridServicio.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub CheckFechaAlta_CheckedChanged(ByVal sender As System.Object, e As EventArgs) Handles CheckFechaAlta.CheckedChanged
        checkAlta()
    End Sub

    ''' <summary>
    ''' The custom registration date picker is usable only while CheckFechaAlta is checked.
    ''' AgregarServicio and AltaCompraServicio read its date only in that case.
    ''' </summary>
    Private Sub checkAlta()
        If CheckFechaAlta.Checked Then
            DateTimeAlta.Enabled = True
        Else
            DateTimeAlta.Enabled = False
        End If
    End Sub

    Private Sub txtObservaciones_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtObservaciones.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub

    Private Sub btnImagen_Click(sender As Object, e As EventArgs) Handles btnImagen.Click
        ' Loads an invoice image into PictureFactura, which AltaCompraServicio stores as bytes.
        funciones.abrir_imagen(PictureFactura)
    End Sub

    Private Sub ComboEmpresa_KeyPress(ByVal sender As System.Object, e As KeyPressEventArgs) Handles ComboEmpresa.KeyPress
        funciones.TAB(e)
    End Sub

End Class
