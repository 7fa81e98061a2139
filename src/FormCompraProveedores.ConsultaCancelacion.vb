Imports DevComponents.DotNetBar.SuperGrid
Imports System.Windows.Forms.ListView
Imports System.Math
Imports DevComponents.DotNetBar
Imports MySql.Data.MySqlClient
Imports System.Data.DataSet
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors
Imports Newtonsoft
Imports Newtonsoft.Json
Partial Public Class FormCompraProveedores
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the two string columns to UnidadPiezasTable only when ID_UNIDAD is absent, so repeated
    ''' calls leave the schema unchanged; any exception is passed to cnx.Log and never reaches the
    ''' caller.
    ''' </summary>
    Private Sub CrearDataTableUnidadPiezas()
        Try
            If UnidadPiezasTable.Columns.Contains("ID_UNIDAD") = True Then
            Else
                With UnidadPiezasTable
                    .Columns.Add("ID_UNIDAD", Type.GetType("System.String"))
                    .Columns.Add("UNIDAD", Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearDataTableUnidadPiezas()")
        End Try
    End Sub

    ''' <summary>
    ''' The three helpers run in this order on every keystroke, and SoloUnPunto is given the current
    ''' box text so it can see whether a point is already present.
    ''' </summary>
    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.SoloUnPunto(txtCantidad.Text, e)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub ComboTipoPago_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboTipoPago.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtPiezas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiezas.KeyPress
        funciones.SoloUnPunto(txtPiezas.Text, e)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtRango_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRango.KeyPress
        funciones.SoloUnPunto(txtRango.Text, e)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Unlike the quantity, piece and range boxes, TAB is called here only once the amount box
    ''' already holds text.
    ''' </summary>
    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        funciones.SoloUnPunto(txtImporte.Text, e)
        If txtImporte.Text.Length > 0 Then
            funciones.TAB(e)
        End If
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' The name filter always runs, but TAB is skipped while the code box is still empty.
    ''' </summary>
    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        funciones.nom_KeyPress(sender, (e))
        If txtCodigo.Text.Length > 0 Then
            funciones.TAB(e)
        End If
    End Sub

    ''' <summary>
    ''' With no unit selected but a quantity typed, the key press opens the unit search instead of
    ''' moving on; with no quantity, TAB is called. The KeyPressEventArgs is passed as the click's
    ''' EventArgs, which it derives from.
    ''' </summary>
    Private Sub comboUnidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles comboUnidad.KeyPress
        If comboUnidad.SelectedIndex > -1 Then
            funciones.TAB(e)
        Else
            If txtCantidad.Text.Length > 0 Then
                btnBuscarUnidad_Click(sender, e)
            Else
                funciones.TAB(e)
            End If
        End If
    End Sub

    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub ComboIVA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboIVA.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtDescuento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescuento.KeyPress
        funciones.SoloUnPunto(txtDescuento.Text, e)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtFolioFacturaProveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFolioFacturaProveedor.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Mirrors comboUnidad_KeyPress for the piece unit: a piece count with no piece unit opens the
    ''' piece-unit search, otherwise TAB is called.
    ''' </summary>
    Private Sub ComboUnidadPieza_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboUnidadPieza.KeyPress
        If ComboUnidadPieza.SelectedIndex > -1 Then
            funciones.TAB(e)
        Else
            If txtPiezas.Text.Length > 0 Then
                btnBuscarUnidadPiezas_Click(sender, e)
            Else
                funciones.TAB(e)
            End If
        End If
    End Sub

    Private Sub ComboProveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Escape and Enter only close the folio list. F1 also closes it, opens the purchase search and
    ''' then loads the chosen purchase.
    ''' </summary>
    Private Sub txtID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyDown
        Try
            With mClassFolio

                If e.KeyCode = Keys.Escape Then
                    .closeList()
                End If

                If e.KeyCode = Keys.Enter Then
                    .closeList()
                End If

                If e.KeyCode = Keys.F1 Then
                    .closeList()
                    ' The search lists only purchases with status = 1 and is handed lblIDCompra
                    ' and txtID; MostrarCompra reads both right after, so it shows whatever the
                    ' search left in them.
                    ClassBusquedas.MuestraProveedor(cnx.DataTable("select id_compra, folio,factura, total, fechaalta from compra where status=1 ;"), lblIDCompra, Me.txtID, 0, 1, Me, 5)
                    MostrarCompra()

                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_KeyDown")
        End Try

    End Sub

    ''' <summary>
    ''' Clears the grid, sets the folio, branch and purchase id on Compra, and lets CargarCompra
    ''' fill DataGridCompra and CompraTable. On success the header values are copied into the
    ''' controls and the toolbar switches to reprint, cancel and modify; on failure a message is
    ''' shown and the form is reset with Limpiar.
    ''' </summary>
    Sub MostrarCompra()
        Try
            LimpiarGRid()
            With Compra
                .sFOLIO = Me.txtID.Text
                ' A non-empty IDSuc takes precedence over the area combo, e.g. IDSuc "3" gives
                ' iID_SUCURSAL 3 whatever ComboArea shows.
                If Trim(IDSuc.Length) > 0 Then
                    .iID_SUCURSAL = CInt(IDSuc)
                Else
                    .iID_SUCURSAL = ComboArea.SelectedValue
                End If
                .iID_COMPRA = lblIDCompra.Text
                If .CargarCompra(Me.DataGridCompra, Compra.CompraTable) = True Then
                    ComboArea.Enabled = False
                    TSNuevaCompra.Visible = False
                    TSReImpresion.Visible = True
                    TSEliminar.Visible = True
                    TSModificar.Visible = True
                    TSInsertar.Visible = False
                    desbloquearControles(True)
                    lblIDCompra.Text = .iID_COMPRA
                    txtFecha.Text = .daFECHACOMPRA
                    txtTotalCompra.Text = .dTotal
                    lblIDProveedor.Text = .iID_PROVEEDOR
                    txtSubtotalCompra.Text = .dSUBTOTAL
                    txtDescuentoCompra.Text = .dDESCUENTO
                    txtIVACompra.Text = .dIVA
                    txtObservaciones.Text = .sOBSERVACIONES
                    ComboTipoPago.SelectedValue = .iID_TIPOPAGOCOMPRA
                    txtFolioFacturaProveedor.Text = .sFACTURA
                    ' The flag is raised before txtProveedor is filled so txtProveedor_TextChanged
                    ' skips its supplier search for this programmatic change; that handler lowers
                    ' the flag again.
                    proveedor = True
                    txtProveedor.Text = .sNOMBREPROVEEDOR
                    DateTimeAlta.Value = CDate(.daFECHACOMPRA)
                    ' Status 0 shows CANCELADA and hides TSEliminar, so a cancelled purchase
                    ' cannot be cancelled again. Otherwise FACTURADO picks the text, and setting
                    ' CheckFactura raises CheckFactura_CheckedChanged only when the check state
                    ' actually changes; when it does, that handler writes its own status text.
                    If .iSTATUS = 0 Then
                        txtStatus.Text = "CANCELADA"
                        TSEliminar.Visible = False


                    Else
                        If .iFACTURADO = 1 Then
                            txtStatus.Text = "FACTURADA"
                            CheckFactura.Checked = True
                        Else
                            txtStatus.Text = "PENDIENTE"
                            CheckFactura.Checked = False
                        End If
                    End If
                    ' These grid columns become editable so DataGridCompra_CellEndEdit can
                    ' recalculate totals and unit price from them.
                    Me.CANTIDAD.ReadOnly = False
                    Me.PIEZAS.ReadOnly = False
                    Me.RANGO.ReadOnly = False

                    ' The folio box is locked once a purchase is loaded, so the folio cannot be
                    ' changed while it is shown.
                    Me.txtID.Enabled = False
                Else

                    ShowMessage.ShowMsg("El numero de factura no existe", ShowMsgImage.Info)
                    Limpiar()
                End If
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarCompra")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarCompra")
        End Try
    End Sub

    ''' <summary>
    ''' The supplier invoice folio can be typed only while the box is checked; Facturar refuses to
    ''' authorize without that folio.
    ''' </summary>
    Private Sub CheckFactura_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckFactura.CheckedChanged
        Try
            If CheckFactura.Checked Then
                txtStatus.Text = "FACTURADA"
                txtFolioFacturaProveedor.Enabled = True
            Else
                txtStatus.Text = "PENDIENTE DE FACTURA"
                txtFolioFacturaProveedor.Enabled = False
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CheckFactura_CheckedChanged()")
        End Try
    End Sub


    ''' <summary>
    ''' Clears FOLIOCOMPRA and disposes the article search helper, setting it to Nothing so a later
    ''' null check sees it as gone, then hides the amount validation panel.
    ''' </summary>
    Private Sub FormCompraProveedores_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FOLIOCOMPRA = Nothing
        If Not mClassArticulo Is Nothing Then
            mClassArticulo.Dispose()
            mClassArticulo = Nothing
        End If
        Me.pnlValidarImporte.Visible = False
    End Sub


    ''' <summary>
    ''' Switches the form to authorization mode: insertion is hidden, TSExcel (whose click runs
    ''' Facturar) is shown, and the editable fields are locked.
    ''' </summary>
    Private Sub MostrarAutorizar()
        TSInsertar.Visible = False
        TSExcel.Visible = True
        DesbloquearComponentes(False)
        Desbloquear(False)
    End Sub

    ''' <summary>
    ''' One flag enables or disables the code, supplier and payment-type inputs and their search
    ''' buttons together.
    ''' </summary>
    Private Sub DesbloquearComponentes(ByVal Desbloquear As Boolean)
        txtCodigo.Enabled = Desbloquear
        btnBuscar.Enabled = Desbloquear
        txtProveedor.Enabled = Desbloquear
        ComboTipoPago.Enabled = Desbloquear
        btnBuscarProveedor.Enabled = Desbloquear
        btnBuscar.Enabled = Desbloquear
    End Sub

    ''' <summary>
    ''' Delete removes the current line through Eliminar. If lines remain, the branch totals are
    ''' recomputed for the branch stored in the current row's id_sucursalventa cell; the returned
    ''' subtotal is not used here.
    ''' </summary>
    Private Sub DataGridCompra_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridCompra.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                If (DataGridCompra.Rows.Count > 0) Then
                    Eliminar()
                    If (DataGridCompra.Rows.Count > 0) Then
                        CalcularTotalesVenta(CInt(DataGridCompra.Rows(DataGridCompra.CurrentRow.Index).Cells("id_sucursalventa").Value))
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_KeyDown")
        End Try
    End Sub

    ''' <summary>
    ''' Escape goes through CerrarForma, so the unsaved-changes question is asked before closing.
    ''' </summary>
    Private Sub FormCompraProveedores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            CerrarForma()
        End If
        'DESHABILITAR APAGADO DE COMPUTADOR
        If (e.KeyCode = Keys.F4) And (e.Modifiers = Keys.Alt) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' With lines in the grid, answering Yes to "save changes?" cancels the close so the user can
    ''' save first; No hides the validation panel, unlocks the controls and closes. An empty grid
    ''' closes directly.
    ''' </summary>
    Sub CerrarForma()
        If Me.DataGridCompra.RowCount > 0 Then
            If ShowMessage.ShowMsg("¿Desea guardar los cambios antes de salir?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Exit Sub
            Else
                Me.pnlValidarImporte.Visible = False
                desbloquearControles(True)
                Me.Close()
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaving the range box runs the same two recalculations in the same order as leaving the
    ''' quantity or piece box.
    ''' </summary>
    Private Sub txtRango_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRango.Leave

        CalcularTotalUnidad()
        CalcularImporteUnitario()

    End Sub

    ''' <summary>
    ''' Unless the proveedor flag is raised, each text change with content runs a LIKE search over
    ''' active suppliers with insumo = 1, fills the list and shows it. Emptying the box clears the
    ''' supplier id and the folio box instead.
    ''' </summary>
    Private Sub txtProveedor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProveedor.TextChanged
        Try
            If Not proveedor Then
                With mClassProveedor

                    If Me.txtProveedor.Text.Length > 0 Then
                        ' Backslashes and single quotes are doubled before the text goes inside
                        ' the quoted pattern, e.g. O'Hara becomes O''Hara and the pattern
                        ' '%O''Hara%'.
                        .LlenarGrid(cnx.DataTable(" select id_proveedor as clave,nombre,/*rfc,*/homoclave,email from proveedor  where status=1 and insumo = 1 and  nombre like '%" & Replace(Replace(txtProveedor.Text, "\", "\\"), "'", "''") & "%' order by id_proveedor;"))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .showList()

                    Else
                        lblIDProveedor.Text = ""
                        txtID.Text = ""
                    End If

                End With

            End If
            ' Lowered after every change, so a raised flag suppresses exactly one search.
            proveedor = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Typing while focus is in the supplier result grid edits txtProveedor: letters and digits are
    ''' appended, Backspace drops the last character and Space adds a space, e.g. "ab" then
    ''' Backspace gives "a". Each edit raises TextChanged and reruns the search.
    ''' </summary>
    Private Sub DataGridBusquedaProveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaProveedor.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtProveedor.Text = txtProveedor.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtProveedor.Text.Length > 0 Then
                    txtProveedor.Text = Mid(txtProveedor.Text, 1, Len(txtProveedor.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtProveedor.Text += " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaProveedor_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' The name filter always runs; TAB is called only when the supplier box already holds text.
    ''' </summary>
    Private Sub txtProveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProveedor.KeyPress
        funciones.nom_KeyPress(sender, (e))

        If txtProveedor.Text.Length > 0 Then
            funciones.TAB(e)
        End If
    End Sub

    ''' <summary>
    ''' Builds the range and piece captions from the selected units. For example, range unit KG,
    ''' piece unit CAJA and unit PAQUETE give "KG X  CAJA" and "CAJA X PAQUETE"; with neither combo
    ''' selected, the range caption is the range unit alone.
    ''' </summary>
    Private Sub ModificarTitulos()
        If comboUnidad.SelectedIndex > -1 Then
            If ComboUnidadPieza.SelectedIndex > -1 Then
                lblRango.Text = txtUnidadRango.Text & " X  " & ComboUnidadPieza.Text
                lblPiezas.Text = ComboUnidadPieza.Text & " X " & comboUnidad.Text
            Else
                lblRango.Text = txtUnidadRango.Text & " X  " & comboUnidad.Text
                lblPiezas.Text = ""
            End If
        Else
            If ComboUnidadPieza.SelectedIndex > -1 Then
                lblRango.Text = txtUnidadRango.Text & " X  " & ComboUnidadPieza.Text
                lblPiezas.Text = ComboUnidadPieza.Text
            Else
                lblRango.Text = txtUnidadRango.Text
                lblPiezas.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both unit combos rebuild the captions on every selection change.
    ''' </summary>
    Private Sub comboUnidad_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboUnidad.SelectedIndexChanged
        ModificarTitulos()
    End Sub

    Private Sub ComboUnidadPieza_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboUnidadPieza.SelectedIndexChanged
        ModificarTitulos()
    End Sub

    ''' <summary>
    ''' Cancellation starts only when the inventory check returns True; it then opens the motive
    ''' dialog in cancel mode.
    ''' </summary>
    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
        If Not inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then Exit Sub
        MostrarMotivo(True)
    End Sub

    ''' <summary>
    ''' Fills the motive dialog's combos with event types whose clave equals this form's name plus
    ''' all motives, sets the mode and title, and shows the dialog modally. Afterwards a True
    ''' Sucesos value runs Cancelar or ModificarCompra according to CancelarModificar; anything else
    ''' does nothing.
    ''' </summary>
    Private Sub MostrarMotivo(ByVal _Cancelar As Boolean)
        Try
            FormMotivoSucesos.llenadoCombos("Select id_tiposuceso as ID, descripcion From tipo_suceso Where clave = '" & Me.Name & "'", "Select id_motivo as ID, motivo as descripcion From sucesos_motivos ")
            CancelarModificar = _Cancelar
            If CancelarModificar = True Then
                FormMotivoSucesos.Titulo = "Motivo de la cancelación de la Compra"
            Else
                FormMotivoSucesos.Titulo = "Motivo de la modificación de la Compra"
            End If
            FormMotivoSucesos.ShowDialog()
            If Sucesos = True Then
                If CancelarModificar = True Then
                    Cancelar()
                Else
                    ModificarCompra()
                End If
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarMotivo")
            ShowMessage.ShowMsg("Error al cargar la información", ShowMsgImage.Alert)
        End Try

    End Sub

    ''' <summary>
    ''' Checks the purchase date against the last weekly cut date and the user type, then cancels
    ''' the header, each detail line, the linked contrarecibo and the internal sales, and records
    ''' the event. Nothing is written unless the final confirmation is answered Yes.
    ''' </summary>
    Private Sub Cancelar()
        Dim dt As New DataTable
        Dim Dia As String = ""
        Dim liDIA1 As String = ""
        Dim liDIA As String = ""
        Dim rCOMPRA As MySqlDataReader
        Dim lfechaCompra As String = ""
        Dim variable As String = ""
        Try
            ' Dia is the configured cut weekday, read as text and spliced into the date query
            ' below.
            Dia = cnx.DevolverCAMPO(Me.Name, "select DIACORTE from configuraciones;")
            lfechaCompra = Me.txtFecha.Text
            liDIA = cnx.DevolverCAMPO(Me.Name, "SELECT DATE(NOW());")

            'Consultamos el día de corte
            Select Case Dia
                ' Maps cut day d in 0..6 to 7 − d, e.g. "2" gives 5; any other value leaves
                ' variable empty.
                Case "0"
                    variable = 7
                Case "1"
                    variable = 6
                Case "2"
                    variable = 5
                Case "3"
                    variable = 4
                Case "4"
                    variable = 3
                Case "5"
                    variable = 2
                Case "6"
                    variable = 1
            End Select
            ' Moves back from today by DAYOFWEEK(today) − Dia days. If that date is today or
            ' later, it moves back a full extra week instead. With Dia "2" on a Wednesday
            ' (DAYOFWEEK 4), that is 2 days back, to Monday. On a Monday (DAYOFWEEK 2) the offset
            ' is 0, so it moves back 2 + 5 = 7 days to the previous Monday.
            liDIA1 = cnx.DevolverCAMPO(Me.Name, "select  if (DATEDIFF(date(date_sub(curdate(), interval dayofweek(curdate()) -" & Dia & " day)),date(curdate()) ) >= 0  ,date_sub(curdate(), interval dayofweek(curdate()) +" + variable + " day)  ,date_sub(curdate(), interval dayofweek(curdate()) -" & Dia & " day)  ); ")

            ' For user type 5, a purchase dated on or before the cut date needs an extra
            ' confirmation, and No stops here. Other users may go on with a purchase dated today,
            ' are stopped for any date on or before the cut date, and may go on for later dates.
            ' These are text comparisons, so they follow date order only while both texts share
            ' the year-month-day layout.
            If cnx.TipoUsuario = 5 Then 'LA USAMOS 5 PORQUE ES EL ADMINISTRADOR DE PLANTA
                If lfechaCompra <= liDIA1 Then
                    If ShowMessage.ShowMsg("¿Esta seguro que desea cancelar la compra?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                    Else
                        Exit Sub
                    End If
                End If
            ElseIf lfechaCompra = liDIA Then
            ElseIf lfechaCompra <= liDIA1 Then
                funciones.Mensaje("No se puede cancelar una compra que está en periodos pasados", 1)
                Exit Sub
            End If



            ' dt holds the detail and article id pairs collected before the per-line
            ' cancellations.
            If dt.Columns.Contains("iID_COMPRADETALLE") = True Then
                dt.Rows.Clear()
            Else
                With dt
                    .Columns.Add("iID_COMPRADETALLE", Type.GetType("System.String"))
                    .Columns.Add("iID_ARTICULO", Type.GetType("System.String"))
                End With
            End If
            ' This confirmation applies to every user; all writes below happen only on Yes.
            If ShowMessage.ShowMsg("¿Esta seguro que desea cancelar la compra?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                With Compra
                    .iID_COMPRA = lblIDCompra.Text
                    .iID_SUCURSAL = ComboArea.SelectedValue
                    ' The header is cancelled first with the trimmed motive id. The detail ids for
                    ' the same purchase and branch are then read into dt, and the reader is closed
                    ' and disconnected before the loop, so no Compra call runs while the reader is
                    ' open.
                    .CancelarCompra(Trim(IDSucesosMotivo))

                    rCOMPRA = cnx.consulta(" select id_compradetalle,id_articulo from compradetalle where  id_compra = " & lblIDCompra.Text & " and id_sucursal = " & ComboArea.SelectedValue & "  ;")
                    While rCOMPRA.Read = True
                        dt.Rows.Add(rCOMPRA.GetValue(0), rCOMPRA.GetValue(1))
                    End While
                    rCOMPRA.Close()
                    cnx.Desconectar()

                    ' Each pair is set on Compra before CancelaDetalleCompra, so Compra keeps the
                    ' last line's ids after the loop.
                    For Each _rows In dt.Rows
                        .iID_COMPRADETALLE = _rows.item("iID_COMPRADETALLE")
                        .iID_ARTICULO = _rows.item("iID_ARTICULO")
                        .CancelaDetalleCompra()
                    Next
                    '-----------------------------------------------para que se cancele el pedido y la compra a los que se les hizo COntrarecibo en el surtido------------------------------
                    .cancelarContraReciboCompra(Trim(lblIDCompra.Text), ComboArea.SelectedValue)

                End With

                '''para cancelar la ventainterna que existe
                cancelarVentaInterna()

                rCOMPRA.Close()
                cnx.Desconectar()

                Dim IDSuceso As Integer
                ' The criterion id of the selected event type is stored with the motive and a
                ' description naming the folio and supplier in the event record.
                IDSuceso = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion From tipo_suceso where id_tiposuceso = " & SucesosID & "")

                cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "Cancelar Compra", IDSuceso, IDSucesosMotivo, "CANCELACION DE COMPRA CON FOLIO: " + lblIDCompra.Text + " DEL PROVEEDOR: " + Me.txtProveedor.Text, IDUsuario, IDUsuarioSucursal)
                ShowMessage.ShowMsg("Se ha cancelado exitosamente.", ShowMsgImage.Info)
                ' The form is reset only after a successful cancellation; on an exception the
                ' loaded data stays on screen with one alert.
                Limpiar()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Cancelar")
            ShowMessage.ShowMsg("Error al cancelar la compra, verifique el estado de la compra", ShowMsgImage.Alert)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Cancelar")
            ShowMessage.ShowMsg("Error al cancelar la compra, verifique el estado de la compra", ShowMsgImage.Alert)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the internal sales tied to this purchase and branch. Those already supplied (surtido
    ''' "1") are left as they are and listed for the user. Every other one gets status 0, an update
    ''' timestamp and the updating branch on its header and all joined detail rows.
    ''' </summary>
    Private Sub cancelarVentaInterna()
        Dim strSql As String
        Dim dt As New DataTable("a")
        strSql = ""
        strSql = "SELECT surtido,id_ventainterna,s.nombre,s2.nombre FROM ventainterna v " & _
              "INNER JOIN sucursal s ON s.id_sucursal = v.id_sucursal " & _
            "INNER JOIN sucursal s2 ON s2.id_sucursal = v.id_sucursalventa " & _
            "WHERE id_compra = '" & Me.lblIDCompra.Text & "' AND id_comprasucursal = '" & Me.ComboArea.SelectedValue & "'"
        dt = cnx.DataTable(strSql)
        'OJO ESTO ES PARA SACAR LAS VENTAS QUE SE PUDIERON CANCELAR() LOCAL NO FORANEO
        Dim NoCancelados As String = ""
        ' Columns 0–3 are surtido, the sale id and the origin and destination branch names, so a
        ' skipped sale is listed as "FOLIO : 12 HECHA DE  A HACIA B".
        For Each dr As DataRow In dt.Rows
            If dr(0) = "1" Then
                NoCancelados = NoCancelados & "FOLIO : " & dr(1) & " HECHA DE  " & dr(2) & " HACIA " & dr(3) & "" & vbCrLf
            Else
                ' The update is limited to this purchase and this internal sale id; the join
                ' condition also requires matching branch ids between header and detail.
                strSql = "UPDATE ventainterna v INNER JOIN ventainternadetalle vd ON vd.id_ventainterna = v.id_ventainterna AND v.id_sucursal = vd.id_sucursal " & _
                    "SET v.status = 0,v.actualizacion = NOW(),v.id_sucursalactualiza='" & IDSucursal & "', vd.status = 0,vd.actualizacion = NOW(),vd.id_sucursalactualiza = '" & IDSucursal & "'" & _
                    " WHERE v.id_compra = '" & Me.lblIDCompra.Text & "' AND v.id_ventainterna = '" & dr(1) & "'"
                cnx.manipuladorDatos(strSql, False)
            End If
        Next
        ' The message appears only when at least one sale was skipped.
        If Not NoCancelados = "" Then
            ShowMessage.ShowMsg("LA SIGUIENTES VENTAS NO SE HAN PODIDO CANCELAR DEBIDO A QUE YA SE SURTIERON" & vbCrLf & NoCancelados)
        End If
    End Sub
End Class
