''' <summary>
''' Windows form for recording expense purchases (gastos) from a creditor: it lists them in a grid,
''' computes totals, and saves, cancels, edits or invoices them through one shared ClassCompra
''' instance. The creditor and gasto boxes run incremental searches into BusquedaGrid popups.
''' AgregarServicio turns the entry fields into grid rows, and CalcularTotales sums those rows back
''' into the subtotal, discount, IVA and total boxes. AltaCompraServicio copies those boxes and rows
''' into Compra's fields and calls its save methods in a fixed order: header, detail rows, provider
''' folio, account payable, then payment or advance. When Facturar is set before the form is shown,
''' an existing record is loaded with editing locked, and the remaining action writes its invoice
''' number through FacturarGasto.
''' </summary>
Public Class FormCompraGastosProveedor
    ''' <summary>
    ''' Database helper used for every query, combo fill and error log in this form; each Log call
    ''' gets the message, the form name and a label for the routine that failed.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Single ClassCompra instance whose fields act as shared state: the entry, save, edit, cancel
    ''' and load methods all read or overwrite its properties, so a value left by one call stays
    ''' there until another call assigns it.
    ''' </summary>
    Dim Compra As New ClassCompra
    ''' <summary>
    ''' Used once, in the Shown handler, to apply window permissions before any data is loaded.
    ''' </summary>
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' Set to True by btnNuevo_Click when it locks the folio box.
    ''' </summary>
    Public folio As Boolean
    ''' <summary>
    ''' One-shot flag: when True, the next txtProveedor text change skips the search, and the
    ''' handler then sets it back to False. MostrarCompraGasto raises it before writing the creditor
    ''' name.
    ''' </summary>
    Public proveedor As Boolean
    ''' <summary>
    ''' One-shot flag for txtServicio, used the same way: True skips one search, and the TextChanged
    ''' handler resets it.
    ''' </summary>
    Public ServicioArt As Boolean = False
    ''' <summary>
    ''' Set by a caller before the form is shown, to open an existing gasto for invoicing. The Shown
    ''' handler reads it and then sets it back to False, and MostrarAcreedor leaves the creditor
    ''' fields alone while it is True.
    ''' </summary>
    Public Facturar As Boolean

    ''' <summary>
    ''' Popup search grids bound in Load to the creditor and gasto text boxes; the TextChanged
    ''' handlers fill and show them, and the KeyDown handlers close them.
    ''' </summary>
    Dim WithEvents mClassProveedor As BusquedaGrid
    Dim WithEvents mClassArticulo As BusquedaGrid

    ''' <summary>
    ''' Editing control of the grid cell being edited, reassigned in EditingControlShowing; because
    ''' it is WithEvents, each reassignment moves the KeyPress handler to the new control.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl

    Private Sub FormCompraGastosProveedor_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            'COMBO PROVEEDOR Y ARTÍCULO
            mClassProveedor = New BusquedaGrid
            ' Both searches use a list height of 400 and column 1 as the default column; the Forma
            ' values are passed to BusquedaGrid as given.
            With (mClassProveedor)
                .Iniciar(txtProveedor, DataGridBusquedaProveedor)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 48
            End With


            mClassArticulo = New BusquedaGrid
            With (mClassArticulo)
                .Iniciar(txtServicio, DataGridBusquedaCodigo)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 49
            End With

            ' Compra's purchase-detail table is created once here, on load, before any row can be
            ' added or saved.
            Compra.CrearDataTableCompraServicios()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "FormCompraServicios_Load")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormCompraServicios_Load")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the combos, sets the alta date limit and then chooses between invoicing mode and
    ''' new-entry mode. Permissions are applied before anything else.
    ''' </summary>
    Private Sub FormCompraGastosProveedor_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)

        ' The empresa, payment type, IVA and discount type combos are filled only with rows where
        ' status = 1, and payment types are sorted by contado descending. MostrarAcreedor runs
        ' after them while Facturar still holds the caller's value, so in invoicing mode it does
        ' not clear the creditor.
        LlenarGastoEmpresa()

        'llenar combo tipo de pago
        cnx.LlenarCombo("select * from tipopagocompra where status = 1 order by contado desc;", ComboTipoPago, "tipo", "id_tipopagocompra")
        'llenar combo iva
        cnx.LlenarCombo("select * from iva where status=1;", ComboIVA, "iva", "id_iva")
        'llenar combo descuento
        cnx.LlenarCombo("select * from tipodescuento where status=1;", ComboTipoDescuento, "simbolo", "id_tipodescuento")
        'mostrar acreedor
        MostrarAcreedor()

        ' The upper limit for the alta date comes from the database server's now(), not from the
        ' local clock, and the picker starts at that limit.
        DateTimeAlta.MaxDate = cnx.DevolverCAMPO(Me.Name, "select now();")
        DateTimeAlta.Value = DateTimeAlta.MaxDate

        ' Invoicing mode loads the record, hides insert, save and delete, and shows TSExcel, which
        ' calls FacturarGasto. It also passes False to Bloquear, which disables searching and
        ' adding. Otherwise Bloquear(True) enables those controls and Limpiar starts a blank
        ' entry.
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
        ' Reset after MostrarCompraGasto and Limpiar have run, because both call MostrarAcreedor,
        ' which reads this flag. A later showing then opens in entry mode unless the caller sets
        ' the flag again.
        Facturar = False

        ' The alta date starts unchecked, so the picker is disabled and AltaCompraServicio sends
        ' an empty Fecha.
        CheckFechaAlta.Checked = False
        checkAlta()
    End Sub

    ''' <summary>
    ''' Public, so it can be called from outside this form to refill the empresa combo with rows
    ''' where status = 1.
    ''' </summary>
    Public Sub LlenarGastoEmpresa()
        'mostrar empresas
        cnx.LlenarCombo("select * from gastoempresa where status = 1;", ComboSucursal, "empresa", "id_gastoempresa")

    End Sub

    Private Sub TSSalir_Click(sender As Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Incremental creditor search. Each change queries active providers with insumo = 0 whose
    ''' nombre contains the typed text, escaped with MySqlHelper.EscapeString, and shows them in the
    ''' popup ordered by id. Clearing the box empties the creditor id and the folio and calls
    ''' Limpiar, which discards the whole entry, grid rows included.
    ''' </summary>
    Private Sub txtProveedor_TextChanged(sender As Object, e As System.EventArgs) Handles txtProveedor.TextChanged
        Try
            If Not proveedor Then
                With (mClassProveedor)
                    If txtProveedor.Text.Length > 0 Then
                        .LlenarGrid(cnx.DataTable(" select id_proveedor as clave,razonsocial, nombre from proveedor  where status=1 and insumo = 0 and  nombre like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtProveedor.Text) & "%' order by id_proveedor;"))
                        .showList()
                    Else
                        lblIDProveedor.Text = ""
                        txtID.Text = ""
                        Limpiar()
                    End If
                End With
            End If
            ' Reset on every call, so the skip requested through proveedor lasts for exactly one
            ' text change.
            proveedor = False
        Catch exSQL As MySql.Data.MySqlClient.MySqlException
            cnx.Log(exSQL.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Escape, Enter and F1 each close the gasto popup; other keys pass through to the box
    ''' unchanged.
    ''' </summary>
    Private Sub txtServicio_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtServicio.KeyDown
        Try
            With (mClassArticulo)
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
    ''' Incremental gasto search joined to gastotipo. It matches gasto names that contain the text
    ''' and sorts by name, with no status filter, unlike btnBuscarServicio. Clearing the box empties
    ''' the gasto id, amount and discount, and Activar(False) disables those fields.
    ''' </summary>
    Private Sub txtServicio_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtServicio.TextChanged
        Try
            If Not ServicioArt Then
                With (mClassArticulo)
                    If txtServicio.Text.Length > 0 Then
                        .LlenarGrid(cnx.DataTable("select  g.id_gasto as id, g.gasto, gastotipo  from gasto g" & _
                                                  " inner join gastotipo gt on (g.id_gastotipo = gt.id_gastotipo)" & _
                                                  "  where g.gasto like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtServicio.Text) & "%'" & _
                                                  "    order by g.gasto asc;"))
                        ' Columns are resized to fit their content each time the list is refilled.
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .showList()
                    Else
                        lblIDservicio.Text = ""
                        txtImporte.Text = ""
                        txtDescuento.Text = ""
                        Activar(False)
                    End If
                End With
            End If
            ServicioArt = False
        Catch exSQL As MySql.Data.MySqlClient.MySqlException
            cnx.Log(exSQL.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps typing working while focus is on the results grid. Letters, digits and spaces are
    ''' appended to txtProveedor, and Backspace drops its last character; each change fires
    ''' TextChanged and a new search. Example: text "ab" plus Backspace becomes "a".
    ''' </summary>
    Private Sub DataGridBusquedaProveedor_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaProveedor.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtProveedor.Text = txtProveedor.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtProveedor.Text.Length > 0 Then
                    txtProveedor.Text = Mid(txtProveedor.Text, 1, Len(txtProveedor.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtProveedor.Text = txtProveedor.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaProveedor_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Same forwarding as the creditor grid handler, but into txtServicio, so the gasto search
    ''' reruns on each key.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtServicio.Text = txtServicio.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtServicio.Text.Length > 0 Then
                    txtServicio.Text = Mid(txtServicio.Text, 1, Len(txtServicio.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtServicio.Text = txtServicio.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Same key handling as txtServicio_KeyDown, applied to the creditor popup.
    ''' </summary>
    Private Sub txtProveedor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtProveedor.KeyDown
        Try
            With (mClassProveedor)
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
    ''' Enables or disables the amount and discount boxes together. In both cases the discount text
    ''' is reset to zero, so a discount typed before a new gasto is picked is dropped.
    ''' </summary>
    Sub Activar(Activar As Boolean)
        Try
            txtDescuento.Enabled = Activar
            txtImporte.Enabled = Activar
            txtDescuento.Text = 0.0
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Activar()")
        End Try
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Amount box filter: SoloUnPunto is checked against the current text before TAB and
    ''' SoloNumeros run on the same key.
    ''' </summary>
    Private Sub txtImporte_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        funciones.SoloUnPunto(txtImporte.Text, e)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtProveedor_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtProveedor.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtFolioFacturaProveedor_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFolioFacturaProveedor.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtServicio_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtServicio.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub ComboTipoPago_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboTipoPago.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub ComboSucursal_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboSucursal.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub ComboIVA_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboIVA.KeyPress
        funciones.TAB(e)
    End Sub
    ''' <summary>
    ''' Toggles the folio box. If it is enabled, the click locks it, sets folio and clears the form.
    ''' If it is disabled, the click unlocks it and runs Limpiar with AccessibleName 0 on txtID and
    ''' txtProveedor, restores 1 afterwards and focuses txtID. Only MySqlException is caught here.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As Object, e As System.EventArgs) Handles btnNuevo.Click
        Try
            If txtID.Enabled Then
                folio = True
                txtID.Enabled = False
                Limpiar()
                MostrarAcreedor()
            Else
                MostrarAcreedor()
                txtID.Enabled = True
                txtProveedor.AccessibleName = 0
                txtID.AccessibleName = 0
                Limpiar()
                txtID.AccessibleName = 1
                txtProveedor.AccessibleName = 1
                txtID.Focus()
            End If
        Catch exSQL As MySql.Data.MySqlClient.MySqlException
            cnx.Log(exSQL.Message, Me.Name, "btnNuevo_Click")
        End Try
    End Sub


    ''' <summary>
    ''' Adds one grid row from the entry fields. On success the group's controls go to
    ''' RecorrerControles with False, totals are recomputed, and empresa, IVA, discount and discount
    ''' type return to their defaults. On failure focus returns to the gasto box and the fields keep
    ''' their values.
    ''' </summary>
    Private Sub btnAgregar_Click(sender As System.Object, e As System.EventArgs) Handles btnAgregar.Click
        Try
            'verificar que los datos se encuentren con valores correctos
            If AgregarServicio() Then
                funciones.RecorrerControles(GroupGasto, False)
                txtServicio.Focus()
                CalcularTotales()

                ' Empresa goes back to no selection, while IVA and discount type go back to their
                ' first item, so the next row must pick an empresa again.
                ComboSucursal.SelectedIndex = -1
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

    ''' <summary>
    ''' Rebuilds the totals from scratch over every grid row, so it can be called after any add,
    ''' delete or amount edit. The three Compra fields zeroed here are passed through
    ''' Compra.CalcularTotales once per counted row and then read back for display.
    ''' </summary>
    Private Sub CalcularTotales()
        Try
            'Inicializando los montos
            Compra.dSUBTOTAL = 0.0
            Compra.dDESCUENTO = 0.0
            Compra.dIVA = 0.0

            'Recorrer cada uno para ir sumando los montos respectivos a cada monto
            For Each row In DataGridServicio.Rows
                ' A 1 in column 10 marks a row flagged by Eliminar; such rows stay in the grid but
                ' add nothing to the totals.
                If row.Cells(10).Value <> 1 Then
                    Compra.CalcularTotales(row.Cells("IMPORTE").Value, row.Cells("IVA").Value, row.Cells("ID_TIPODESCUENTO").Value, row.Cells("DESCUENTO").Value)
                End If
            Next
            'display los montos en los controles
            txtSubtotalCompra.Text = Format(Compra.dSUBTOTAL, "##,##0.00")
            txtDescuentoCompra.Text = Format(Compra.dDESCUENTO, "##,##0.00")
            txtIVACompra.Text = Format(Compra.dIVA, "##,##0.00")
            ' Total is subtotal plus IVA minus discount, formatted with thousands separators and
            ' two decimals. Example: subtotal 1000, IVA 160 and discount 25 give "1,135.00".
            txtTotalCompra.Text = Format(((Compra.dSUBTOTAL + Compra.dIVA) - Compra.dDESCUENTO), "##,##0.00")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalcularTotales()")
        End Try
    End Sub

    ''' <summary>
    ''' Validates the entry fields and appends one row to DataGridServicio, returning True only when
    ''' the row was added. An empty discount becomes 0, and a lone "." becomes 0, before any
    ''' arithmetic. IVA must be chosen, validar must still be False after RecorrerControles, and an
    ''' empresa must be chosen; each failure returns False with focus on the field concerned.
    ''' Exceptions, for example an amount CDec cannot convert, are logged and also return False.
    ''' </summary>
    Private Function AgregarServicio() As Boolean
        Dim Total As Decimal = 0
        Try
            If Trim(txtDescuento.Text).Length = 0 Then
                txtDescuento.Text = 0
            ElseIf Trim(txtDescuento.Text) = "." Then
                txtDescuento.Text = CStr(0.0)
            End If


            If ComboIVA.SelectedIndex < 0 Then
                MsgBox("Selecciona el porcentaje de iva por favor.", MsgBoxStyle.Information)
                ComboIVA.Focus()
                Return False
            Else

                ' Computes the discount amount stored in the row. With the "%" type it is a
                ' percentage of the amount: importe 250 and discount 10 give 250 × 10 / 100 = 25.
                ' Any other type uses the typed discount as a fixed amount, here 10. When the
                ' selected type's value is 0, the stored discount stays 0 whatever was typed.
                If ComboTipoDescuento.SelectedValue <> 0 Then
                    If ComboTipoDescuento.Text = "%" Then
                        Total = (CDec(txtImporte.Text) * CDec(txtDescuento.Text)) / 100
                    Else
                        Total = CDec(txtDescuento.Text)
                    End If
                End If

                funciones.RecorrerControles(GroupGasto, True)

                ' validar is reset before returning, so the next attempt starts without this
                ' attempt's result.
                If validar = True Then
                    validar = False
                    Return False
                Else
                    If ComboSucursal.SelectedIndex < 0 Then
                        funciones.Mensaje("Favor de elegir una empresa", 1)
                        ComboSucursal.Focus()
                        Return False
                    Else
                        ' Values go in column order: quantity 1, gasto id, name, IVA text, IVA id,
                        ' discount type id, computed discount, amount (index 7, the column the
                        ' cell edit handlers watch), three zeros in columns 8 to 10, empresa id
                        ' and empresa name. Eliminar and CalcularTotales read columns 8 and 10,
                        ' and CellEndEdit sets column 9.
                        DataGridServicio.Rows.Add(1, lblIDservicio.Text, txtServicio.Text, ComboIVA.Text, ComboIVA.SelectedValue, _
                                         ComboTipoDescuento.SelectedValue, Total, txtImporte.Text, 0, 0, 0, ComboSucursal.SelectedValue, ComboSucursal.Text)
                        Return True
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarServicio")
            Return False
        End Try
    End Function

    Private Sub TSInsertar_Click(sender As Object, e As System.EventArgs) Handles TSInsertar.Click
        AltaCompraServicio()
    End Sub

    ''' <summary>
    ''' Saves the whole entry as a new compragasto. After validation and a Yes, it fills Compra's
    ''' header fields from the form and saves the header. It then confirms the header row exists,
    ''' saves one detail per grid row, updates the provider folio, creates the account payable, and
    ''' then pays it or records the advance. Compra's fields are shared, so the header must be saved
    ''' before the row loop overwrites dIVA, dDESCUENTO and iID_GastoEmpresa.
    ''' </summary>
    Private Sub AltaCompraServicio()
        Dim Fecha As String = ""
        Dim gastos As Integer = 0
        Dim Proveedor As String = ""
        Dim daFechaPago As String
        Try

            ' The creditor id and at least one row are checked before anything else.
            If Trim(lblIDProveedor.Text).Length = 0 Then
                ShowMessage.ShowMsg("ES NECESARIO SELECCIONAR EL ACREEDOR.", ShowMsgImage.Alert)
                txtProveedor.Focus()
            ElseIf DataGridServicio.RowCount <= 0 Then
                ShowMessage.ShowMsg("DEBE AGREGAR AL MENOS 1 GASTO", ShowMsgImage.Alert)
                txtServicio.Focus()
            Else

                ' With the invoice box checked, an invoice number is required, and it must not
                ' already exist for this provider on a compragasto with STATUS=1. Either failure
                ' stops the save and focuses the invoice field.
                If CheckFactura.Checked Then
                    If Trim(txtFolioFacturaProveedor.Text).Length <= 0 Then
                        ShowMessage.ShowMsg("ESPECIFIQUE EL FOLIO DE LA FACTURA POR FAVOR.", ShowMsgImage.Alert)
                        txtFolioFacturaProveedor.Focus()
                        Exit Sub
                    End If
                    If (cnx.devolverRegistro(Me.Name, "select factura from compragasto where factura='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtFolioFacturaProveedor.Text)) & "' and id_proveedor='" & Trim(lblIDProveedor.Text) & "' AND STATUS=1 LIMIT 1;")) Then
                        ShowMessage.ShowMsg("EL NÚMERO DE FACTURA YA SE HA INGRESADO ANTERIORMENTE.")
                        txtFolioFacturaProveedor.Focus()
                        Exit Sub
                    End If
                End If


                If ShowMessage.ShowMsg("REVISE QUE LA INFORMACIÓN SEA CORRECTA", "¿DESEA DAR DE ALTA LA FACTURA DEL SERVICIO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    'Llenando la fecha con mysql compatible
                    Dim daFechaCompra As DateTime = Convert.ToDateTime(DatePago.Text)
                    ' The payment date is sent as yyyy-MM-dd text. The alta date goes through
                    ' ConvertirFechaaMysql only when its checkbox is ticked; otherwise Fecha stays
                    ' an empty string and is passed that way to every Alta call below.
                    daFechaPago = String.Format("{0:yyyy-MM-dd}", daFechaCompra)
                    If CheckFechaAlta.Checked Then
                        Fecha = funciones.ConvertirFechaaMysql(DateTimeAlta.Text)
                    Else
                        Fecha = ""
                    End If


                    If DataGridServicio.RowCount > 0 Then

                        With (Compra)
                            If lblIDProveedor.Text.Length > 0 Then
                                ' Proveedor holds the provider's factura column as text, or 0 when
                                ' that column is empty; the iFACTURADO choice below compares it
                                ' with 1.
                                Proveedor = cnx.DevolverCAMPO(Me.Name, "select factura from proveedor where id_proveedor = " & lblIDProveedor.Text & "")
                                If (Proveedor.Length = 0) Then
                                    Proveedor = 0
                                End If
                            Else
                                Proveedor = 1
                            End If

                            ' iFACTURADO cases: if the invoice box is checked and a number is
                            ' written, it is 1. If the box is unchecked, it is 0 when the
                            ' provider's factura is 1 and 1 otherwise, so an empty or 0 factura
                            ' still gives 1.
                            If CheckFactura.Checked Then
                                If Trim(CStr(txtFolioFacturaProveedor.Text.Length)) > 0 Then
                                    .iFACTURADO = 1
                                Else
                                    If Proveedor = 1 Then
                                        funciones.Mensaje("Favor de escribir el numero de factura, si no la tiene quite la selección de 'Trae Factura/Recibo'.'", 1)
                                        Exit Sub
                                    Else
                                        .iFACTURADO = 1
                                    End If
                                End If
                            Else
                                If Proveedor = 1 Then
                                    .iFACTURADO = 0
                                Else
                                    .iFACTURADO = 1
                                End If
                            End If

                            ' The creditor id is taken from the label, but the name box must also
                            ' be non-empty or the save stops here.
                            If txtProveedor.Text.Length > 0 Then
                                .iID_PROVEEDOR = lblIDProveedor.Text
                            Else
                                funciones.Mensaje("Favor de elegir el acreedor, de lo contrario quite la seleccion de Acreedor. ", 1)
                                Exit Sub
                            End If

                            ' Payment type is checked only at this point, after the confirmation
                            ' dialog has already been answered.
                            If ComboTipoPago.SelectedIndex < 0 Then
                                funciones.Mensaje("Favor de seleccionar el Tipo de Pago", 1)
                                Exit Sub
                            End If


                            ' Header fields are cleared and then assigned from the form. The
                            ' totals come from the formatted text of the total boxes, not from a
                            ' new pass over the grid.
                            .sFOLIO = Nothing
                            .sFACTURA = Nothing
                            .iID_GastoEmpresa = Nothing
                            .iID_SUCURSAL = Nothing
                            .dTotal = Nothing
                            .dSUBTOTAL = Nothing
                            .dDESCUENTO = Nothing
                            .dIVA = Nothing
                            .sOBSERVACIONES = Nothing
                            .iID_TIPOPAGOCOMPRA = Nothing
                            .daFECHACOMPRA = Nothing
                            .sFOLIO = txtID.Text
                            .sFACTURA = txtFolioFacturaProveedor.Text
                            .iID_GastoEmpresa = ComboSucursal.SelectedValue
                            .iID_SUCURSAL = IDSucursal
                            .dTotal = txtTotalCompra.Text
                            .dSUBTOTAL = txtSubtotalCompra.Text
                            .dDESCUENTO = txtDescuentoCompra.Text
                            .dIVA = txtIVACompra.Text
                            .sOBSERVACIONES = txtObservaciones.Text
                            .iID_TIPOPAGOCOMPRA = ComboTipoPago.SelectedValue
                            .daFECHACOMPRA = daFechaPago
                            ' The invoice picture chosen through btnImagen is converted to bytes
                            ' and saved with the header.
                            .Imag = funciones.Imagen_Bytes(PictureFactura.Image)
                            ' AltaCompraGasto returns the new header id. The select below checks
                            ' that a row with that id and the current IDSucursal exists before any
                            ' detail is written; if not, only an error message is shown.
                            Dim IdCompra As Integer = .AltaCompraGasto(Fecha)
                            If cnx.devolverRegistro(Me.Name, "select ID_COMPRAGASTO from compragasto where id_compragasto = " & IdCompra & " and id_sucursal='" & IDSucursal & "' LIMIT 1 ") Then
                                ' One detail per grid row. Each pass overwrites the shared Compra
                                ' fields from that row's cells before calling
                                ' AltaCompraGastoDetalle with the same Fecha.
                                For Each row In DataGridServicio.Rows
                                    .iID_GASTO = row.cells("ID_GASTO").value
                                    .dCANTIDADENTRADA = row.cells("CANTIDAD").value
                                    .iID_IVA = row.cells("ID_IVA").value
                                    ' Each row's IVA is recomputed from its amount and IVA text:
                                    ' amount 500 with IVA "16" gives 500 × 16 / 100 = 80. CInt
                                    ' turns the IVA text into a whole number first, so any
                                    ' decimals in the rate are rounded off.
                                    .dIVA = CDec(row.Cells("IMPORTE").Value) * (CInt(row.Cells("IVA").Value) / 100)
                                    .dDESCUENTO = row.cells("DESCUENTO").value
                                    .iID_TIPODESCUENTO = row.cells("ID_TIPODESCUENTO").value
                                    .dIMPORTE = row.cells("IMPORTE").value
                                    .iID_GastoEmpresa = row.cells("ID_EMPRESA").value
                                    .AltaCompraGastoDetalle(Fecha)
                                Next
                                ' The provider folio is updated only for a positive header id, and
                                ' iID_COMPRA is set afterwards for the account payable calls.
                                If IdCompra > 0 Then
                                    .ActualizarFolioProveedor()
                                End If
                                .iID_COMPRA = IdCompra

                                Dim tipocompra As String
                                ' The tipocompra row with gasto = 1 is looked up on each save; if
                                ' none exists, iTIPOCOMPRA keeps whatever value it already held.
                                tipocompra = cnx.DevolverCAMPO(Me.Name, "select id_tipocompra from tipocompra where gasto = 1; ")
                                If tipocompra.Length > 0 Then
                                    .iTIPOCOMPRA = tipocompra

                                End If
                                ' AltaCuentaPorPagar returns the account id, with 0 meaning it was
                                ' not saved. When DevolverPagoEfectivo reports a cash payment,
                                ' PagaCuentaPorPagar pays the account at once. Otherwise a
                                ' positive advance in txtAnticipo is posted with
                                ' AbonoCuentaPorPagar, and an advance of 0 posts nothing.
                                gastos = .AltaCuentaPorPagar(False, Fecha, 1)
                                If gastos = 0 Then
                                    ShowMessage.ShowMsg("NO SE GUARDÓ CORRECTAMENTE LA CUENTA POR PAGAR.", ShowMsgImage.Critical)
                                Else
                                    If .DevolverPagoEfectivo Then
                                        .iID_CUENTAPORPAGAR = gastos
                                        .PagaCuentaPorPagar(Fecha)
                                    Else
                                        If Trim(CStr(txtAnticipo.Text.Length)) > 0 Then
                                            If txtAnticipo.Text > 0 Then
                                                .dAnticipo = txtAnticipo.Text
                                                .AbonoCuentaPorPagar(gastos, Fecha)
                                            End If
                                        End If
                                    End If
                                End If
                                ' The final message depends only on the header id, and the form is
                                ' cleared only when that id is positive.
                                If IdCompra > 0 Then
                                    Limpiar()
                                    ShowMessage.ShowMsg("INFORMACIÓN GUARDADA CON ÉXITO.", ShowMsgImage.Info)
                                Else
                                    ShowMessage.ShowMsg("HUBO UN ERROR AL DAR DE ALTA EL GASTO", ShowMsgImage.Critical)
                                End If
                            Else
                                'entra aquí cuando por razones sin identificar no se de hizo el alta de la compra
                                ShowMessage.ShowMsg("HUBO UN ERROR AL DAR DE ALTA EL GASTO", ShowMsgImage.Critical)
                            End If
                        End With
                    Else
                        ShowMessage.ShowMsg("DEBE AGREGAR AL MENOS 1 GASTO", ShowMsgImage.Alert)
                        txtServicio.Focus()
                    End If
                End If
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "AltaCompraServicio")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AltaCompraServicio")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the provider picker over active providers with insumo = 0, with lblIDProveedor and
    ''' txtProveedor as targets for columns 0 and 1. GenerarHomoclave then builds the folio for the
    ''' picked provider, and focus moves to the invoice field.
    ''' </summary>
    Private Sub btnBuscarProveedor_Click(sender As Object, e As System.EventArgs) Handles btnBuscarProveedor.Click
        Try
            'Muestra lista de proveedores 
            ClassBusquedas.MuestraProveedor(cnx.DataTable("select id_proveedor as num, razonsocial, nombre from proveedor" & _
                                                          " where status = 1  and insumo = 0 ;"), lblIDProveedor, txtProveedor, 0, 1, Me, 5)
            GenerarHomoclave()
            txtFolioFacturaProveedor.Focus()
        Catch exSQL As MySql.Data.MySqlClient.MySqlException
            cnx.Log(exSQL.Message, Me.Name, "btnBuscarProveedor_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarProveedor_Click")
        End Try
    End Sub

    Private Sub btnBuscarServicio_Click(sender As Object, e As System.EventArgs) Handles btnBuscarServicio.Click
        Try
            ' The gasto picker opens only when a creditor id is set. It lists gastos with status =
            ' 1, then enables the amount and discount boxes, which also resets the discount to
            ' zero.
            If lblIDProveedor.Text.Length > 0 Then
                'Muestra lista  gasto
                ClassBusquedas.MuestraProveedor(cnx.DataTable("select  g.id_gasto as id, g.gasto, gastotipo  from gasto g" & _
                                                              " inner join gastotipo gt on (g.id_gastotipo = gt.id_gastotipo)" & _
                                                              "  where g.status=1 " & _
                                                              " order by g.gasto asc;"), lblIDservicio, txtServicio, 0, 1, Me, 5)
                'activa controles
                Activar(True)
            End If
        Catch exSQL As MySql.Data.MySqlClient.MySqlException
            cnx.Log(exSQL.Message, Me.Name, "btnBuscarServicio_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarServicio_Click")
        End Try
    End Sub

    ''' <summary>
    ''' CheckStateChanged also fires when code sets Checked, as Limpiar, MostrarCompraGasto and
    ''' FacturarGasto do, so each of those runs CheckFolio.
    ''' </summary>
    Private Sub CheckFactura_CheckStateChanged(sender As Object, e As System.EventArgs) Handles CheckFactura.CheckStateChanged
        CheckFolio()
    End Sub

    ''' <summary>
    ''' Ticking the invoice box enables and focuses the invoice field; unticking disables it. Both
    ''' clear it, so a folio that GenerarHomoclave copied there is lost when the box changes.
    ''' </summary>
    Private Sub CheckFolio()
        Try
            If CheckFactura.Checked Then
                txtFolioFacturaProveedor.Enabled = True
                txtFolioFacturaProveedor.Text = ""
                txtFolioFacturaProveedor.Focus()
            Else
                txtFolioFacturaProveedor.Enabled = False
                txtFolioFacturaProveedor.Text = ""
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CheckFactura_CheckStateChanged")
        End Try
    End Sub

    ''' <summary>
    ''' The discount box uses the same filter chain as the amount box, so it takes one decimal point
    ''' at most.
    ''' </summary>
    Private Sub txtDescuento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescuento.KeyPress
        funciones.SoloUnPunto(txtDescuento.Text, e)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub ComboTipoDescuento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboTipoDescuento.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtDescuento_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDescuento.KeyDown
    End Sub

    ''' <summary>
    ''' Builds the folio for the chosen provider through Compra.GenerarHomoclave and locks txtID.
    ''' When UtilizaFactura is False, the folio also becomes the invoice number; otherwise the
    ''' invoice field is cleared for typing. Without a creditor id it does nothing.
    ''' </summary>
    Public Sub GenerarHomoclave()
        Try
            With Compra
                If lblIDProveedor.Text.Length > 0 Then
                    .iID_PROVEEDOR = lblIDProveedor.Text
                    txtID.Text = .GenerarHomoclave()
                    txtID.Enabled = False
                    'Llena la factura del proveedor con homoclave
                    If Not .UtilizaFactura Then
                        txtFolioFacturaProveedor.Text = txtID.Text
                    Else
                        txtFolioFacturaProveedor.Text = ""
                    End If
                End If
            End With
        Catch exSQL As MySql.Data.MySqlClient.MySqlException
            cnx.Log(exSQL.Message, Me.Name, "ComboProveedor_SelectionChangeCommitted")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to an empty new-entry state, with only the insert button visible. Grid
    ''' rows, ids, folio, creditor, payment type, empresa, picture and alta date are all reset.
    ''' CheckFolio and checkAlta are called explicitly because setting an already unchecked box
    ''' fires no change event, and the dependent fields must be updated anyway.
    ''' </summary>
    Private Sub Limpiar()
        Try
            funciones.RecorrerControles(Me, False)
            DataGridServicio.Rows.Clear()
            lblIDservicio.Text = ""
            lblIDProveedor.Text = ""
            Activar(False)
            lblIDSuc.Text = ""
            TSGuardar.Visible = False
            TSEliminar.Visible = False
            TSInsertar.Visible = True
            TSExcel.Visible = False
            txtProveedor.Text = ""
            txtID.Text = ""

            ComboTipoPago.SelectedIndex = -1
            CheckFactura.Checked = False
            MostrarAcreedor()
            CheckFolio()
            ComboSucursal.SelectedIndex = -1
            ' Focus goes to the creditor box, or to the gasto box when the creditor box is
            ' disabled.
            If txtProveedor.Enabled Then
                txtProveedor.Focus()
            Else
                txtServicio.Focus()
            End If
            PictureFactura.Image = Nothing
            CheckFechaAlta.Checked = False
            checkAlta()
        Catch exSQL As MySql.Data.MySqlClient.MySqlException
            cnx.Log(exSQL.Message, Me.Name, "Limpiar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        End Try
    End Sub

    Private Sub txtID_TextChanged(sender As Object, e As System.EventArgs) Handles txtID.TextChanged
        Try
        Catch exSQL As MySql.Data.MySqlClient.MySqlException
            cnx.Log(exSQL.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    Private Sub txtID_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyDown
        Try
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_KeyDown")
        End Try
    End Sub

    ''' <summary>
    ''' Forwards typing from the folio results grid into txtID like the other grid handlers, but
    ''' also accepts the character with code 45.
    ''' </summary>
    Private Sub DataGridBusquedaFolio_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaFolio.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Or e.KeyChar = Convert.ToChar(45) Then
                txtID.Text = txtID.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtID.Text.Length > 0 Then
                    txtID.Text = Mid(txtID.Text, 1, Len(txtID.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtID.Text = txtID.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaFolio_KeyPress")
        End Try
    End Sub

    'ELIMINAR DEL DATAGRID
    Private Sub Eliminar()
        Try
            ' A row with 1 in column 8 is not removed: column 10 is set to 1 and the row turns
            ' red, so CalcularTotales leaves it out while it stays visible. Rows added by
            ' AgregarServicio carry 0 in column 8 and are removed outright after confirmation.
            If DataGridServicio(8, DataGridServicio.CurrentRow.Index).Value = 1 Then
                DataGridServicio(10, DataGridServicio.CurrentRow.Index).Value = 1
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
    ''' <summary>
    ''' The Delete key on the grid sends the current row to Eliminar.
    ''' </summary>
    Private Sub DataGridServicio_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridServicio.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                Eliminar()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_KeyDown")
        End Try
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As System.EventArgs) Handles TSEliminar.Click
        Cancelar()
    End Sub
    ''' <summary>
    ''' After confirmation, cancels the loaded header with CancelarCompraGasto. It then reads that
    ''' header's compragastodetalle rows by id and sucursal and calls CancelarCompraGastoDetalle
    ''' once per row, with iID_CompraGastoDetalle and iID_GASTO set. The form is cleared only if no
    ''' exception escaped.
    ''' </summary>
    Private Sub Cancelar()
        Try
            If funciones.MensajeRespuesta("¿Esta seguro que desea cancelar la compra?") = MsgBoxResult.Ok Then
                With Compra
                    .iID_COMPRA = txtIDGasto.Text
                    .iID_SUCURSAL = lblIDSuc.Text
                    .CancelarCompraGasto()
                    Dim dataread As MySql.Data.MySqlClient.MySqlDataReader
                    dataread = cnx.consulta("select id_compragastodetalle,id_gasto from compragastodetalle" & _
                     " where  id_compragasto = " & txtIDGasto.Text & " and id_sucursal = " & lblIDSuc.Text & " ;")
                    Try
                        Do While dataread.Read
                            .iID_CompraGastoDetalle = dataread.GetValue(0)
                            .iID_GASTO = dataread.GetValue(1)
                            .CancelarCompraGastoDetalle()
                        Loop
                    Finally
                        ' Closing the reader and disconnecting sit in Finally, so they happen even
                        ' if a detail cancel throws.
                        dataread.Close()
                        cnx.Desconectar()
                    End Try
                End With
                Limpiar()
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Cancelar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Cancelar")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the gasto identified by txtIDGasto and lblIDSuc into the grid through
    ''' Compra.MostrarCompraGASTO, then copies the header values Compra holds into the form. It ends
    ''' in view mode: insert hidden, delete shown, folio locked.
    ''' </summary>
    Public Sub MostrarCompraGasto()

        With Compra
            .iID_CompraGasto = Trim(txtIDGasto.Text)
            .iID_SUCURSAL = Trim(lblIDSuc.Text)
            .MostrarCompraGASTO(DataGridServicio)
            'MOSTRAR ACREEDOR SI LO TUVO
            If .iID_PROVEEDOR > 0 Then
                ' The proveedor flag is raised before the name is written, so
                ' txtProveedor_TextChanged does not open a search for it.
                lblIDProveedor.Text = .iID_PROVEEDOR
                proveedor = True
                txtProveedor.Text = .sNOMBREPROVEEDOR
            End If

            ' Checking the invoice box fires CheckFolio, which clears the field, so the stored
            ' number must be written after the box is set.
            If .sFACTURA.Length > 0 Then
                CheckFactura.Checked = True
                txtFolioFacturaProveedor.Text = .sFACTURA
            Else
                CheckFactura.Checked = False
            End If
            ' With no stored payment date, the picker shows the current time.
            DatePago.Value = If(.dFechaPago Is Nothing, Now, CDate(.dFechaPago))
            txtTotalCompra.Text = .dTotal
            txtSubtotalCompra.Text = .dSUBTOTAL
            txtDescuentoCompra.Text = .dDESCUENTO
            txtIVACompra.Text = .dIVA
            ComboTipoPago.SelectedValue = .iID_TIPOPAGOCOMPRA

            ComboSucursal.SelectedValue = .iID_SUCURSAL
            TSInsertar.Visible = False
            TSEliminar.Visible = True
            txtID.Enabled = False
        End With

    End Sub

    Private Sub DatePago_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DatePago.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As System.EventArgs) Handles TSExcel.Click
        FacturarGasto()
    End Sub

    ''' <summary>
    ''' Writes the invoice number onto the loaded compragasto, sets facturado = 1 and stamps
    ''' actualizacion with now(). It then clears the form, calls FormFacturarGastos.MostrarGasto and
    ''' closes. With no number written, it shows a message, ticks the invoice box and focuses the
    ''' field instead.
    ''' </summary>
    Private Sub FacturarGasto()
        Try
            If Trim(CStr(txtFolioFacturaProveedor.Text.Length)) > 0 Then
                If funciones.MensajeRespuesta("¿Desea guardar el num de la factura?") = MsgBoxResult.Ok Then
                    If txtFolioFacturaProveedor.Text.Length > 0 Then

                        cnx.manipuladorDatos(" update compragasto set " & _
                                             " factura = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtFolioFacturaProveedor.Text)) & "', " & _
                                             " facturado = 1, " & _
                                             " actualizacion = now() " & _
                                             " where id_compragasto = " & Trim(txtIDGasto.Text) & " " & _
                                             " and id_sucursal = " & Trim(lblIDSuc.Text) & " " & _
                                             " ;", False)
                        Limpiar()
                        FormFacturarGastos.MostrarGasto()
                        Me.Close()
                    End If
                End If
            Else
                funciones.Mensaje("Favor de escribir el numero de factura", 1)
                ' Ticking the box runs CheckFolio, which enables the invoice field so a number can
                ' be typed.
                CheckFactura.Checked = True
                txtFolioFacturaProveedor.Focus()
            End If
        Catch exSQL As MySql.Data.MySqlClient.MySqlException
            cnx.Log(exSQL.Message, Me.Name, "FacturarGasto")
        End Try
    End Sub

    Private Sub CheckAcreedor_CheckedChanged(sender As Object, e As System.EventArgs)
        MostrarAcreedor()
    End Sub

    ''' <summary>
    ''' Re-enables the creditor search and clears the creditor name and folio, except while Facturar
    ''' is True, when the loaded values must stay.
    ''' </summary>
    Private Sub MostrarAcreedor()
        If Not Facturar Then

            txtProveedor.Enabled = True
            txtID.Text = ""
            btnBuscarProveedor.Enabled = True
            txtProveedor.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Lists saved gastos to reopen: active compragasto rows that have a provider and an account
    ''' payable, newest alta first, with the empresas of their detail rows joined into one column.
    ''' The picker fills txtIDGasto, lblIDSuc and txtID from columns 0, 1 and 2.
    ''' </summary>
    Private Sub btnBuscarFolio_Click(sender As Object, e As System.EventArgs) Handles btnBuscarFolio.Click
        Try
            'Muestra lista de  compras
            ClassBusquedas.MuestraEntradaInventario(cnx.DataTable("  select cg.id_compragasto ,cg.id_sucursal,cg.id_compragasto as folio ,cg.factura,cg.fechaalta, " & _
                                                                  " (select group_concat(empresa) from compragastodetalle cg2 " & _
                                                                  " inner join gastoempresa ge2 on  (ge2.id_gastoempresa = cg2.id_gastoempresa) " & _
                                                                  " where cg2.id_compragasto =  cg.id_compragasto )  as empresa ,  " & _
                                                                  " ifnull(p.nombre,'SIN PROVEEDOR') as PROVEEDOR,cg.subtotal,cg.descuento,cg.iva,cg.total,tipo " & _
                                                                  " from compragasto cg " & _
                                                                  " left join proveedor p on (cg.id_proveedor = p.id_proveedor)  " & _
                                                                  " inner join tipopagocompra tc on (cg.ID_TIPOPAGOCOMPRA = tc.ID_TIPOPAGOCOMPRA) " & _
                                                                  " inner join cuentaporpagar cp on (cp.id_compragasto = cg.id_compragasto and cp.ID_SUCURSAL = cg.id_sucursal) " & _
                                                                  " where  cg.status=1 and p.id_proveedor is not null order by cg.fechaalta desc;"), _
                                                                   txtIDGasto, lblIDSuc, txtID, 0, 1, 2, Me, 5)

            ' A non-empty gasto id from the picker is loaded into the form right away.
            If Trim(CStr(txtIDGasto.Text.Length)) > 0 And Trim(CStr(txtIDGasto.Text.Length)) > 0 Then
                MostrarCompraGasto()
            End If
        Catch exSQL As MySql.Data.MySqlClient.MySqlException
            cnx.Log(exSQL.Message, Me.Name, "btnBuscarProveedor_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarProveedor_Click")
        End Try
    End Sub

    ''' <summary>
    ''' True enables, and False disables, the search buttons, the creditor and gasto boxes, the
    ''' payment and empresa combos and the add button; the default is False.
    ''' </summary>
    Private Sub Bloquear(Optional Bloquear As Boolean = False)
        btnBuscarFolio.Enabled = Bloquear
        btnBuscarProveedor.Enabled = Bloquear
        txtProveedor.Enabled = Bloquear
        ComboTipoPago.Enabled = Bloquear
        ComboSucursal.Enabled = Bloquear
        txtServicio.Enabled = Bloquear
        btnBuscarServicio.Enabled = Bloquear
        btnAgregar.Enabled = Bloquear
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As System.EventArgs) Handles TSGuardar.Click
        Modificar()
    End Sub

    Private Sub btnAltaGasto_Click(sender As Object, e As System.EventArgs) Handles btnAltaGasto.Click
        FormAltaGastos.ShowDialog()
    End Sub

    Private Sub btnAltaEmpresa_Click(sender As Object, e As System.EventArgs) Handles btnAltaEmpresa.Click
        FormAltaEmpresa.Gasto = True
        FormAltaEmpresa.ShowDialog()
    End Sub

    ''' <summary>
    ''' Updates the loaded gasto's header through ModificaCompraGasto, with the same checks as
    ''' AltaCompraServicio. When the invoice box is unchecked, iFACTURADO is 0 here regardless of
    ''' the provider's factura setting.
    ''' </summary>
    Private Sub Modificar()
        Dim Fecha As String
        Dim daFechaPago As Date
        Dim daFechaPagoMysql As String
        If Trim(lblIDProveedor.Text).Length = 0 Then
            ShowMessage.ShowMsg("ES NECESARIO SELECCIONAR EL ACREEDOR.", ShowMsgImage.Alert)
            txtProveedor.Focus()
        ElseIf DataGridServicio.RowCount <= 0 Then
            ShowMessage.ShowMsg("DEBE AGREGAR AL MENOS 1 GASTO", ShowMsgImage.Alert)
            txtServicio.Focus()
        Else
            'verificaciones antes de modificar


            If CheckFactura.Checked Then
                If Trim(txtFolioFacturaProveedor.Text).Length <= 0 Then
                    ShowMessage.ShowMsg("ESPECIFIQUE EL FOLIO DE LA FACTURA POR FAVOR.", ShowMsgImage.Alert)
                    txtFolioFacturaProveedor.Focus()
                    Exit Sub
                End If
                ' The not (...) clause lets the record keep its own invoice number while still
                ' rejecting a number used by another active compragasto of the same provider.
                If (cnx.devolverRegistro(Me.Name, "select factura from compragasto where factura='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtFolioFacturaProveedor.Text)) & "' and id_proveedor='" & Trim(lblIDProveedor.Text) & "' AND STATUS=1 and not (id_compragasto = '" & Trim(txtIDGasto.Text) & "' and id_sucursal='" & Trim(lblIDSuc.Text) & "') LIMIT 1;")) Then
                    ShowMessage.ShowMsg("EL NÚMERO DE FACTURA YA SE HA INGRESADO ANTERIORMENTE.")
                    txtFolioFacturaProveedor.Focus()
                    Exit Sub
                End If
            End If


            If ShowMessage.ShowMsg("REVISE QUE LA INFORMACIÓN SEA CORRECTA", "¿REALMENTE DESEA MODIFICAR ESTE GASTO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then


                'guarda servicios compras
                With Compra

                    'Llenando la fecha con mysql compatible
                    daFechaPago = Convert.ToDateTime(DatePago.Text)
                    ' The payment date is formatted as yyyy-MM-dd, as in AltaCompraServicio.
                    daFechaPagoMysql = String.Format("{0:yyyy-MM-dd}", daFechaPago)


                    If CheckFactura.Checked Then
                        If Trim(CStr(txtFolioFacturaProveedor.Text.Length)) > 0 Then
                            .iFACTURADO = 1
                        Else
                            ShowMessage.ShowMsg("FAVOR DE ESCRIBIR EL NÚMERO DE FACTURA, " & vbCrLf & "SI NO LA TIENE QUITE LA SELECCIÓN " & vbCrLf & "DE 'TRAE FACTURA/RECIBO'.'", ShowMsgImage.Alert)
                            Exit Sub
                        End If
                    Else
                        .iFACTURADO = 0
                    End If

                    If txtProveedor.Text.Length > 0 Then
                        .iID_PROVEEDOR = lblIDProveedor.Text
                    Else

                        ShowMessage.ShowMsg("FAVOR DE ELEGIR EL ACREEDOR.", ShowMsgImage.Alert)
                        Exit Sub

                    End If

                    ' iID_GASTO and iID_SUCURSAL take the loaded header's id and sucursal for
                    ' ModificaCompraGasto.
                    .iID_GASTO = Trim(txtIDGasto.Text)
                    .iID_SUCURSAL = Trim(lblIDSuc.Text)
                    .sFOLIO = txtID.Text
                    .sFACTURA = txtFolioFacturaProveedor.Text
                    .iID_GastoEmpresa = ComboSucursal.SelectedValue
                    .dTotal = txtTotalCompra.Text
                    .dSUBTOTAL = txtSubtotalCompra.Text
                    .dDESCUENTO = txtDescuentoCompra.Text
                    .dIVA = txtIVACompra.Text
                    .sOBSERVACIONES = txtObservaciones.Text
                    .iID_TIPOPAGOCOMPRA = ComboTipoPago.SelectedValue
                    .daFECHACOMPRA = daFechaPagoMysql
                    .ModificaCompraGasto()

                    For Each row In DataGridServicio.Rows
                    Next

                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Numeric filter for amount cells (column 7): digits, control keys and one decimal point get
    ''' through, and any other key is swallowed. A point typed into an empty cell is replaced with
    ''' "0." sent through SendKeys, and the original key is dropped.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim col As Integer = DataGridServicio.CurrentCell.ColumnIndex
        Dim tb As TextBox = TryCast(sender, TextBox)
        Dim dp As String
        Dim dpFound As Boolean, digitFound As Boolean, kInput As Boolean
        Dim vInput As Boolean
        Try
            If col = 7 Then
                ' When the editor is not a TextBox, tb is Nothing and every key in column 7 is
                ' swallowed.
                If tb Is Nothing Then
                    e.Handled = True
                    Exit Sub
                End If
                dp = Nothing
                Select Case e.KeyChar
                    Case "."c
                        dp = "."
                        If tb.TextLength = 0 Then
                            System.Windows.Forms.SendKeys.Send("{0}")
                            System.Windows.Forms.SendKeys.Send("{" & dp & "}")
                            e.Handled = True
                            Exit Sub
                        End If
                        dpFound = True
                        digitFound = True
                    Case Else
                        kInput = Char.IsDigit(e.KeyChar)
                        vInput = Char.IsControl(e.KeyChar)
                        Select Case (kInput Or vInput)
                            Case True
                                digitFound = True
                            Case False
                                e.Handled = True
                                Exit Sub
                        End Select
                End Select
                ' When the whole text is selected, or the cell is empty, the text is cleared first
                ' so the typed key replaces it. Control keys such as Backspace also set
                ' digitFound, so they clear a fully selected cell too.
                If (digitFound) And (Not (tb.SelectionLength <> tb.TextLength)) Then
                    tb.Text = String.Empty
                End If
                If dpFound Then
                    ' After such clearing, a point again becomes "0.". Example: "12.5" fully
                    ' selected plus "." gives "0.".
                    If (tb.Text.Length <= 0) And (dp = ".") Then
                        System.Windows.Forms.SendKeys.Send("{0}")
                        System.Windows.Forms.SendKeys.Send("{" & dp & "}")
                        e.Handled = True
                        Exit Sub
                    End If
                    ' A second point is refused: with "12.5" and nothing selected, "." is
                    ' swallowed.
                    If (tb.Text.IndexOf(dp) >= 0) Then
                        e.Handled = True
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub


    ''' <summary>
    ''' Captures the editing TextBox for cellTextBox_KeyPress (Nothing for other editor types) and
    ''' shows the editor in bold 10-point text on beige.
    ''' </summary>
    Private Sub DataGridServicio_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridServicio.EditingControlShowing
        Try
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim style As DataGridViewCellStyle = e.CellStyle
            With style
                .Font = New Font(style.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridPedidos_EditingControlShowing")
        End Try
    End Sub

    ''' <summary>
    ''' Only column 7 reacts: totals are recomputed and the row's column 9 is set to 1 after an
    ''' amount edit.
    ''' </summary>
    Private Sub DataGridServicio_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridServicio.CellEndEdit
        Dim columna As Integer = DataGridServicio.CurrentCell.ColumnIndex
        Select Case columna
            Case 7
                CalcularTotales()
                DataGridServicio(9, DataGridServicio.CurrentRow.Index).Value = 1
        End Select
    End Sub


    ''' <summary>
    ''' Commits each edit as soon as the cell turns dirty, so the new value is already in the cell
    ''' when other handlers read it.
    ''' </summary>
    Private Sub DataGridServicio_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles DataGridServicio.CurrentCellDirtyStateChanged
        If DataGridServicio.IsCurrentCellDirty Then
            DataGridServicio.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub


    Private Sub CheckFechaAlta_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckFechaAlta.CheckedChanged
        checkAlta()
    End Sub

    ''' <summary>
    ''' The alta date picker is enabled only while its checkbox is ticked.
    ''' </summary>
    Private Sub checkAlta()
        If CheckFechaAlta.Checked Then
            DateTimeAlta.Enabled = True
        Else
            DateTimeAlta.Enabled = False
        End If
    End Sub

    Private Sub txtObservaciones_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtObservaciones.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub

    Private Sub btnImagen_Click(sender As System.Object, e As System.EventArgs) Handles btnImagen.Click
        funciones.abrir_imagen(PictureFactura)
    End Sub

    ''' <summary>
    ''' Same filters as the amount box, with TAB applied before SoloUnPunto here.
    ''' </summary>
    Private Sub txtAnticipo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnticipo.KeyPress

        funciones.TAB(e)
        funciones.SoloUnPunto(txtAnticipo.Text, e)
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' An empty advance becomes "0.00" when focus leaves, so AltaCompraServicio has a number to
    ''' compare with 0.
    ''' </summary>
    Private Sub txtAnticipo_Leave(sender As Object, e As System.EventArgs) Handles txtAnticipo.Leave
        If Me.txtAnticipo.TextLength = 0 Then
            Me.txtAnticipo.Text = "0.00"
        End If
    End Sub
End Class
