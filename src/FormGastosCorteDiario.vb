Imports MySql.Data.MySqlClient
Public Class FormGastosCorteDiario
    'CLASES.
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Helper whose methods are called for keystroke filtering (TAB, SoloNumeros, SoloUnPunto),
    ''' MySQL date formatting and bulk enabling or clearing of controls through RecorrerControles.
    ''' </summary>
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' One instance is reused for the whole life of the form. It holds the line-item DataTable, the
    ''' running totals and the header and detail fields that AltaCompraServicio fills before each
    ''' insert.
    ''' </summary>
    Dim Compra As New ClassCompra
    Dim perfil As New ClassPerfiles 'Permite darle los permisos a la ventana.

    Public folio As Boolean
    Public proveedor As Boolean
    ''' <summary>
    ''' When True, the next txtServicio.TextChanged skips the search query; the handler then sets it
    ''' back to False, so only one text change is suppressed.
    ''' </summary>
    Public GastoArt As Boolean = False
    Public Facturar As Boolean = False 'PERMITE SABER SI SE QUIERE FACTURAR LA COMPRA EN EL PROCESO.

    Private WithEvents mClassProveedor As BusquedaGrid
    Private WithEvents mClassGasto As BusquedaGrid
    ''' <summary>
    ''' Declared WithEvents so that assigning the grid's current editing control here hooks
    ''' cellTextBox_KeyPress to it. Assigning Nothing unhooks it.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Wires the expense search list to txtServicio and DataGridBusquedaGasto, then prepares the
    ''' purchase data table once, before the form is shown.
    ''' </summary>
    Private Sub FormGastosCorteDiario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            mClassGasto = New BusquedaGrid
            With mClassGasto
                .Iniciar(txtServicio, DataGridBusquedaGasto)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 55
            End With

            ' Runs once per form instance. The Compra object keeps the table afterwards.
            Compra.CrearDataTableCompraServicios()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "FormGastosCorteDiario_Load")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormGastosCorteDiario_Load")
        End Try
    End Sub

    Private Sub FormGastosCorteDiario_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Permissions are applied in Shown rather than Load, so every control already exists when
        ' the profile enables or hides it.
        perfil.PermisosVentana(Me)
        LlenarGastoEmpresa()
        ' Only payment types with both status = 1 and contado = 1 are offered.
        cnx.LlenarCombo("select * from tipopagocompra where status = 1 and contado=1;", ComboTipoPago, "tipo", "id_tipopagocompra")
        cnx.LlenarCombo("select * from tesoreriacuenta where status=1 and principal=2", ComboCuenta, "descripcion", "id_tesoreriacuenta")
        ' The date picker is capped at the day before fechaHora, so a gasto can only be dated on a
        ' past day. MaxDate is set before Value so the assigned value is already inside the
        ' allowed range.
        DateTimeAlta.MaxDate = fechaHora.AddDays(-1)
        DateTimeAlta.Value = fechaHora.AddDays(-1)
        ' Nuevo also reloads txtID with the highest existing id_compragastosucursal.
        Nuevo()

    End Sub

    Public Sub LlenarGastoEmpresa()
        ' The selection is cleared right after filling, so AgregarServicio's "choose empresa"
        ' check fires until the user picks one explicitly.
        cnx.LlenarCombo("select * from gastoempresa where status = 1;", ComboEmpresa, "empresa", "id_gastoempresa")
        ComboEmpresa.SelectedIndex = -1
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Escape, Enter and F1 all just close the suggestion list. The selection itself is handled
    ''' inside BusquedaGrid.
    ''' </summary>
    Private Sub txtServicio_KeyDown(sender As Object, e As KeyEventArgs) Handles txtServicio.KeyDown
        Try
            With mClassGasto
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
    ''' Each change to the search text queries gasto joined with gastotipo using LIKE '%text%'.
    ''' Backslashes and single quotes are doubled so the typed text stays inside the SQL literal;
    ''' for example O'Neil becomes O''Neil.
    ''' </summary>
    Private Sub txtServicio_TextChanged(sender As Object, e As EventArgs) Handles txtServicio.TextChanged
        Try
            If GastoArt = False Then
                With mClassGasto
                    If txtServicio.Text.Length > 0 Then
                        .LlenarGrid(cnx.DataTable("select  g.id_gasto as id, g.gasto, gastotipo  from gasto g inner join gastotipo gt on (g.id_gastotipo = gt.id_gastotipo)  where g.gasto like '%" + txtServicio.Text.Replace("\", "\\").Replace("'", "''") + "%'    order by g.gasto asc;"))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .showList()
                        Activar(True)
                    Else
                        lblIDservicio.Text = ""
                        txtImporte.Text = ""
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

    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs)
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtServicio.Text = txtServicio.Text & e.KeyChar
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
    Private Sub txtProveedor_KeyDown(sender As Object, e As KeyEventArgs)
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
    ''' Only txtImporte follows this flag. The amount can be typed only after a search has produced
    ''' results.
    ''' </summary>
    Public Sub Activar(ByVal Activar As Boolean)
        Try
            txtImporte.Enabled = Activar

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Activar()")
        End Try
    End Sub
    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Filters the amount box: at most one decimal point (checked against the current text), Enter
    ''' handled by TAB, and the numeric-only rule.
    ''' </summary>
    Private Sub txtImporte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte.KeyPress
        funciones.SoloUnPunto(txtImporte.Text, e)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtProveedor_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtFolioFacturaProveedor_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtServicio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtServicio.KeyPress
        funciones.TAB(e)

    End Sub

    Private Sub ComboTipoPago_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboTipoPago.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub ComboSucursal_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub
    Private Sub ComboIVA_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Try
            Nuevo()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")
        End Try

    End Sub


    ''' <summary>
    ''' Refuses to add a line unless a caja exists for the chosen date and that caja has not been
    ''' cut. The same two-query check is repeated in AltaCompraServicio before saving.
    ''' </summary>
    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        Dim fecha As String = ""
        Try
            ' The check uses the picker's date formatted for MySQL, and DATE() drops the time, so
            ' any caja opened on that day matches.
            fecha = funciones.ConvertirFechaHoraaMysql(DateTimeAlta.Value)

            'Verificar caja.

            If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)=DATE('" + fecha + "') and status=1;") = True Then 'Encontro caja.
                ' A caja is found but it is already marked corte = 1, so the day is closed to new
                ' movements.
                If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)=DATE('" + fecha + "') and status=1 and corte=1;") = True Then
                    ShowMessage.ShowMsg("YA SE HA REALIZADO EL CORTE DEL DÍA " & fecha & ", " & vbCrLf & "NO PUEDE REGISTRAR MAS MOVIMIENTOS.", ShowMsgImage.Alert, "GASTOS DE CORTE DIARIO")
                    Exit Sub
                End If
            Else
                ShowMessage.ShowMsg("NO SE HA INICIADO CAJA, NO PUEDE REGISTRAR GASTOS DEL DÍA " & fecha, ShowMsgImage.Alert, "GASTOS DE CORTE DIARIO")
                Exit Sub
            End If

            ' Only after the row is really added are the gasto fields reset, totals recalculated
            ' and the empresa selection cleared for the next line.
            If AgregarServicio() Then
                funciones.RecorrerControles(GroupGasto, False)
                txtServicio.Focus()
                CalcularTotales()
                ComboEmpresa.SelectedIndex = -1
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnAgregar_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes the grand total from every grid row. The Compra totals are zeroed first because
    ''' Compra.CalcularTotales is called once per row and the sums are read only after the loop;
    ''' stale values from a previous call would otherwise be added in.
    ''' </summary>
    Private Sub CalcularTotales()
        Try
            Compra.dSUBTOTAL = 0
            Compra.dDESCUENTO = 0
            Compra.dIVA = 0
            For Each oFila In DataGridServicio.Rows
                Compra.CalcularTotales(oFila.Cells("IMPORTE").Value, oFila.Cells("IVA").Value, oFila.Cells("ID_TIPODESCUENTO").Value, oFila.Cells("DESCUENTO").Value)
            Next
            ' Total = subtotal + IVA − descuento, formatted with thousands separators and two
            ' decimals. For example, subtotal 1234.5, IVA 0 and descuento 0 gives "1,234.50".
            txtTotalCompra.Text = Format(((Compra.dSUBTOTAL + Compra.dIVA) - Compra.dDESCUENTO), "##,##0.00")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalcularTotales()")
        End Try
    End Sub
    ''' <summary>
    ''' Validates the gasto group and the empresa choice, then appends one row to DataGridServicio.
    ''' It returns True only when the row was added, and False on any failure, which is also logged.
    ''' </summary>
    Private Function AgregarServicio() As Boolean
        Dim FechaAlta As String = ""
        Try
            FechaAlta = funciones.ConvertirFechaaMysql(DateTimeAlta.Text)
            ' RecorrerControles with True runs before validar is read on the next line, so this
            ' call must stay first.
            funciones.RecorrerControles(GroupGasto, True)
            ' validar is cleared here after being read, so a failed validation does not block the
            ' next attempt.
            If validar = True Then
                validar = False
                Return False
            End If
            If ComboEmpresa.SelectedIndex < 0 Then
                ShowMessage.ShowMsg("FAVOR DE ELEGIR EMPRESA", ShowMsgImage.Alert, "GASTOS DE CORTE DIARIO")
                ComboEmpresa.Focus()
                Return False
            End If
            With DataGridServicio.Rows
                ' Column order: index 0 gets 1, index 1 the gasto id, index 2 the gasto text,
                ' index 7 the typed importe, index 11 the empresa id and index 12 its name.
                ' Indexes 8, 9 and 10 start at 0 and are the flags that Eliminar and the cell-edit
                ' handler later test or set.
                .Add(1, lblIDservicio.Text, txtServicio.Text, 0, 0, 0, 0, txtImporte.Text, 0, 0, 0, ComboEmpresa.SelectedValue, ComboEmpresa.Text)

            End With
            Return True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarServicio")
            Return False
        End Try
    End Function

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        AltaCompraServicio()
    End Sub
    ''' <summary>
    ''' Saves the whole grid. It checks the caja, asks for confirmation, inserts one
    ''' compragastosucursal header, confirms that the header exists, inserts one detail per row,
    ''' subtracts the sum of the amounts from the chosen account's open balance, records an event
    ''' and then resets the form.
    ''' </summary>
    Private Sub AltaCompraServicio()
        Dim fechaAlta As String = ""
        Dim FechaCompra As String = ""
        Dim FolioAlta As Integer
        Dim facturado As String = ""
        Dim impo As Double
        Dim mensaje As String = ""
        Dim concepto As String = ""

        Try
            ' Both dates come from the same picker value, so the header and every detail share the
            ' chosen past day.
            fechaAlta = funciones.ConvertirFechaHoraaMysql(DateTimeAlta.Value)
            FechaCompra = funciones.ConvertirFechaHoraaMysql(DateTimeAlta.Value)

            'verificar caja.

            If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)=DATE('" + fechaAlta + "') and status=1;") = True Then 'Encontro caja.
                If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)=DATE('" + fechaAlta + "') and status=1 and corte=1;") = True Then
                    ShowMessage.ShowMsg("YA SE HA REALIZADO EL CORTE DEL DÍA " & fechaAlta & ", " & vbCrLf & "NO PUEDE REGISTRAR MAS MOVIMIENTOS.", ShowMsgImage.Alert, "GASTOS DE CORTE DIARIO")
                    Exit Sub

                End If
            Else
                ShowMessage.ShowMsg("NO SE HA INICIADO CAJA, NO PUEDE REGISTRAR GASTOS DEL DÍA " & fechaAlta, ShowMsgImage.Alert, "GASTOS DE CORTE DIARIO")
                Exit Sub
            End If



            ' Answering No ends the method silently and nothing is saved.
            If ShowMessage.ShowMsg("¿DESEA DAR DE ALTA LA FACTURA DEL SERVICIO?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' A payment account is required because its tesoreriasaldo is debited after the
                ' details are inserted.
                If ComboCuenta.SelectedIndex > -1 Then
                Else
                    ShowMessage.ShowMsg("FAVOR DE SELECCIONAR LA CUENTA CON LA QUE PAGARÁ.", ShowMsgImage.Alert, "GASTOS DE CORTE DIARIO")
                    Exit Sub
                End If
                concepto = cnx.DevolverCAMPO(Me.Name, "select id_tesoreriatipomovimiento from tesoreriatipomovimiento where clave = 'SAL';")

                If DataGridServicio.RowCount > 0 Then
                    With Compra

                        'FACTURAR
                        If lblIDProveedor.Text.Length > 0 Then
                            facturado = cnx.DevolverCAMPO(Me.Name, "select factura from proveedor where id_proveedor = " & lblIDProveedor.Text & "")
                            If facturado.Length = 0 Then
                                facturado = 0
                            End If
                        Else
                            facturado = 1
                        End If

                        ' The flag is inverted: facturado 1 gives iFACTURADO 0. An empty factura
                        ' value becomes "0" and so gives iFACTURADO 1.
                        If facturado = 1 Then
                            .iFACTURADO = 0
                        Else
                            .iFACTURADO = 1
                        End If

                        ' The payment type is checked only at this point, after the account check
                        ' and the factura lookup but before anything is inserted.
                        If ComboTipoPago.SelectedIndex < 0 Then
                            ShowMessage.ShowMsg("Favor de seleccionar el tipo de pago.", ShowMsgImage.Alert, "GASTOS DE CORTE DIARIO")
                            Exit Sub
                        End If

                        ' Every header field is cleared before assignment because the same Compra
                        ' instance is reused across saves, and a field skipped below would
                        ' otherwise keep the previous save's value.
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

                        'Datos independientemente si se factura o no.
                        .sFOLIO = txtID.Text
                        .sFACTURA = ""
                        .iID_SUCURSAL = IDSucursal
                        .dTotal = txtTotalCompra.Text
                        ' The header is stored with zero subtotal, descuento and IVA. Only dTotal,
                        ' taken from the formatted total box, carries the amount.
                        .dSUBTOTAL = 0
                        .dDESCUENTO = 0
                        .dIVA = 0
                        .sOBSERVACIONES = txtObservaciones.Text
                        .iID_TIPOPAGOCOMPRA = ComboTipoPago.SelectedValue
                        ' The returned number is the folio used for the existence check and in the
                        ' error event.
                        FolioAlta = .AltaCompraGastoSucursal(fechaAlta)

                        ' Details are inserted only when a header with that folio exists for the
                        ' current sucursal. Otherwise the user sees an error, the failure is
                        ' recorded and the grid is kept.
                        If cnx.devolverRegistro(Me.Name, "select * from compragastosucursal where id_compragastosucursal = " + CStr(FolioAlta) & " and id_sucursal=" & IDSucursal & "  ") Then
                            'Se da de alta el folio de la factura, proseguimos a insertar los detalles.
                            For Each oFila In DataGridServicio.Rows
                                ' The Compra detail fields are overwritten row by row and each row
                                ' is inserted immediately, so only the current row's values are
                                ' sent with each call.
                                .iID_GastoEmpresa = oFila.cells("ID_EMPRESA").value
                                .iID_GASTO = oFila.cells("ID_GASTO").value
                                .dCANTIDADENTRADA = oFila.cells("CANTIDAD").value
                                .iID_IVA = oFila.cells("ID_IVA").value
                                .dIVA = oFila.cells("IVA").value
                                .dDESCUENTO = oFila.cells("DESCUENTO").value
                                .iID_TIPODESCUENTO = oFila.cells("ID_TIPODESCUENTO").value
                                .dIMPORTE = oFila.cells("IMPORTE").value
                                ' impo adds up the row amounts. For example, rows of 150.50 and
                                ' 49.50 give impo = 200, and the balance update below subtracts
                                ' 200.
                                impo = impo + CDbl(.dIMPORTE)
                                .AltaCompraGastoSucursalDetalle(fechaAlta)
                            Next
                            ' Only the selected account's balance rows with corte = 0 and status =
                            ' 1 are reduced.
                            cnx.manipuladorDatos("Update tesoreriasaldo set importe = importe - " & impo & " " & _
                                                "Where id_tesoreriacuenta = " & ComboCuenta.SelectedValue & " and corte = 0 and status = 1", False)

                            If DataGridServicio.Rows.Count > 0 Then
                                For Each row As DataGridViewRow In DataGridServicio.Rows
                                    ' Builds the event text from each row's GASTO column, for
                                    ' example "LUZ, AGUA, ".
                                    mensaje += row.Cells("GASTO").Value & ", "
                                Next
                            End If
                            ' TrimEnd strips the trailing ", " so the example becomes "LUZ, AGUA".
                            ' It also strips commas or spaces at the end of the last gasto name.
                            mensaje = mensaje.TrimEnd(" "c, ","c)
                            cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "ALTA GASTO DE CORTE DIARIO", 1, 1, "GASTO " + mensaje, IDUsuario, IDUsuarioSucursal)

                            Nuevo()
                            ' impo is a local, and AltaCompraServicio must be called again for any
                            ' new save, so each save starts from 0.
                            impo = 0
                        Else
                            ShowMessage.ShowMsg("Hubo un error al dar de alta los detalles del gasto", ShowMsgImage.Critical, "GASTOS DE CORTE DIARIO")
                            cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "ALTA GASTO DE CORTE DIARIO", 1, 1, "ERROR AL DAR DE ALTA LOS DEL DETALLES DEL GASTO CON FOLIO: " & FolioAlta, IDUsuario, IDUsuarioSucursal)

                        End If
                    End With
                Else
                    ShowMessage.ShowMsg("Debe agregar al menos 1 gasto para poder guardar", ShowMsgImage.Critical, "GASTOS DE CORTE DIARIO")
                    txtServicio.Focus()
                End If
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AltaCompraServicio")
        Catch ex As Exception
            'AQUI SE MANDA LOS SUCESOS.
            cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "ALTA GASTO DE CORTE DIARIO", 1, 1, "ERROR AL DAR DE ALTA EL GASTO ERROR: " & ex.Message, IDUsuario, IDUsuarioSucursal)
            cnx.Log(ex.Message, Me.Name, "AltaCompraServicio")
        End Try

    End Sub

    ''' <summary>
    ''' Toggles txtID between enabled and disabled, clearing the form in both branches. txtID ends
    ''' up showing the highest existing id_compragastosucursal, or whatever DevolverCAMPO returns
    ''' when the table is empty.
    ''' </summary>
    Private Sub Nuevo()
        If txtID.Enabled = True Then
            folio = True
            txtID.Enabled = False
            Limpiar()
        Else
            txtID.Enabled = True
            ' AccessibleName is set to 0 around Limpiar and back to 1 afterwards, so during the
            ' clear txtID carries 0.
            txtID.AccessibleName = 0
            Limpiar()
            txtID.AccessibleName = 1
            txtID.Focus()
        End If
        txtID.Text = cnx.DevolverCAMPO(Me.Name, "Select id_compragastosucursal From compragastosucursal order by id_compragastosucursal desc limit 1")
    End Sub

    ''' <summary>
    ''' Returns the form to its initial state: all controls cleared, grid rows removed, hidden ids
    ''' emptied, the amount disabled and the date set back to yesterday.
    ''' </summary>
    Private Sub Limpiar()
        Dim fecha As String
        Try
            ' The string is formatted for MySQL and then assigned back to DateTimeAlta.Value,
            ' which converts it to a date again. This matches the MaxDate of yesterday set in
            ' Shown.
            fecha = Date.Now.AddDays(-1)
            fecha = funciones.ConvertirFechaaMysql(fecha)
            funciones.RecorrerControles(Me, False)
            ' Only the visible grid rows are removed here. The Compra totals are zeroed by the
            ' next CalcularTotales call.
            DataGridServicio.Rows.Clear()
            lblIDservicio.Text = ""
            lblIDProveedor.Text = ""
            Activar(False)
            lblIDSuc.Text = ""
            TSInsertar.Visible = True
            ComboEmpresa.SelectedIndex = -1
            DateTimeAlta.Value = fecha
            txtServicio.Focus()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        End Try

    End Sub


    ''' <summary>
    ''' Works on the current row. If column 8 holds 1, the row is kept, its column 10 is set to 1
    ''' and it is painted red. Otherwise the row is removed after confirmation. In both cases the
    ''' totals are recalculated.
    ''' </summary>
    Private Sub Eliminar()
        Try
            ' Rows added by AgregarServicio carry 0 at index 8, so they always take the
            ' confirm-and-remove branch.
            If DataGridServicio.Item(8, DataGridServicio.CurrentRow.Index).Value = 1 Then
                DataGridServicio.Item(10, DataGridServicio.CurrentRow.Index).Value = 1
                DataGridServicio.CurrentRow.DefaultCellStyle.BackColor = System.Drawing.Color.Red 'PARA LAS FILAS CANCELADAS PINTARLAS DE ROJO
                CalcularTotales()
            Else
                If ShowMessage.ShowMsg("¿Desea eliminar este articulo de la compra?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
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
            ' Delete is the only key that removes or cancels a line. Other keys keep their default
            ' grid behavior.
            If e.KeyCode = Keys.Delete Then
                Eliminar()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_KeyDown")
        End Try
    End Sub

    ''' <summary>
    ''' With the default value False, calling Bloquear() disables the payment type, empresa, gasto
    ''' search, search button and add button together; passing True enables them again.
    ''' </summary>
    Private Sub Bloquear(Optional Bloquear As Boolean = False)
        ComboTipoPago.Enabled = Bloquear
        ComboEmpresa.Enabled = Bloquear
        txtServicio.Enabled = Bloquear
        btnBuscarServicio.Enabled = Bloquear
        btnAgregar.Enabled = Bloquear
    End Sub


    ''' <summary>
    ''' The dialog opens modally. Gastos created there appear in the next search because every
    ''' search queries the gasto table again.
    ''' </summary>
    Private Sub btnAltaGasto_Click(sender As Object, e As EventArgs) Handles btnAltaGasto.Click
        FormAltaGastos.ShowDialog()
    End Sub

    Private Sub btnAltaEmpresa_Click(sender As Object, e As EventArgs)
        FormAltaEmpresa.Gasto = True
        FormAltaEmpresa.ShowDialog()
    End Sub

    ''' <summary>
    ''' Keystroke filter for the amount column (index 7) of the line grid. Only digits, control keys
    ''' and a single "." pass. A "." typed into an empty box is replaced by "0." sent through
    ''' SendKeys.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim columnIndex As Integer = DataGridServicio.CurrentCell.ColumnIndex()
        Dim tb As TextBox = TryCast(sender, TextBox)
        Dim sDecimalSeparator As String
        Dim bDecimalSeparator As Boolean
        Dim bValid As Boolean

        Try
            If columnIndex = 7 Then
                ' DataGridViewTextBoxEditingControl derives from TextBox, so this branch applies
                ' only when the editor is of another type, and every key is then rejected.
                If tb Is Nothing Then
                    e.Handled = True
                    Exit Sub
                End If

                'Revisamos si el Separador Decimal es una Coma o un Punto
                sDecimalSeparator = Nothing
                Select Case e.KeyChar
                    Case "."

                        'Revisamos si es "."
                        sDecimalSeparator = "."
                        If tb.TextLength = 0 Then
                            ' SendKeys sends "0" and then "." to the focused editor, and both pass
                            ' through this handler again. The "0" is accepted as a digit, and the
                            ' "." is then accepted because the text is no longer empty.
                            SendKeys.Send("{0}")

                            SendKeys.Send("{" + sDecimalSeparator + "}")

                            e.Handled = True
                            Exit Sub
                        End If
                        bDecimalSeparator = True
                        bValid = True

                    Case Else
                        'Verifica si es Valor y no es una de las Teclas de Control con Equivalente Ascii.
                        bValid = (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))

                        If bValid Then
                            bValid = True
                        Else
                            e.Handled = True
                            Exit Sub
                        End If
                End Select

                'Borramos los datos si estan Seleccionados toda la CAJA.
                If bValid And tb.SelectionLength = tb.TextLength Then
                    tb.Text = String.Empty
                End If

                'Verificamos, si un Separador Decimal es aceptado, revisamos 
                'que no sea positionado al principio, y que no exista ya en este Valor.
                If bDecimalSeparator Then
                    ' This covers "." typed over a fully selected value. With "12" selected, the
                    ' text was just cleared, so "0." is sent instead of a bare ".".
                    If tb.Text.Length <= 0 And sDecimalSeparator = "." Then
                        SendKeys.Send("{0}")

                        SendKeys.Send("{" + sDecimalSeparator + "}")

                        e.Handled = True
                        Exit Sub
                    End If

                    'verifica si el Separador Decimal ya existe en este Valor.
                    If tb.Text.IndexOf(sDecimalSeparator) >= 0 Then
                        e.Handled = True
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try

    End Sub


    Private Sub DataGridServicio_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs)
        Try
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)

            Dim style As DataGridViewCellStyle = e.CellStyle
            With style
                .Font = New Font(style.Font.FontFamily,
                10, FontStyle.Bold)
                .BackColor = Color.Beige 'CAMBIAR COLOR BLANCO DE FILA ACTUAL
            End With

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridPedidos_EditingControlShowing")
        End Try

    End Sub



    Private Sub DataGridServicio_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
        Dim columnIndex As Integer
        columnIndex = DataGridServicio.CurrentCell.ColumnIndex()

        If columnIndex = 7 Then
            Call CalcularTotales()
            DataGridServicio.Item(9, DataGridServicio.CurrentRow.Index).Value = 1
        End If
    End Sub

    Private Sub DataGridServicio_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs)
        If DataGridServicio.IsCurrentCellDirty Then 'Error solucionado.
            DataGridServicio.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub txtObservaciones_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtObservaciones.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub

    Private Sub ComboEmpresa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboEmpresa.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Letters, digits, Backspace and Space typed while the results grid has focus are copied into
    ''' txtServicio. Each change raises TextChanged, which runs the search again, so the user can
    ''' keep typing without returning to the box.
    ''' </summary>
    Private Sub DataGridBusquedaGasto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaGasto.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtServicio.Text = txtServicio.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtServicio.Text.Length > 0 Then
                    ' Mid with length minus one drops the last character, for example "AGUA"
                    ' becomes "AGU". The length check above prevents a negative length.
                    txtServicio.Text = Mid(txtServicio.Text, 1, Len(txtServicio.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtServicio.Text = txtServicio.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaGasto_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' After the amount column (index 7) is edited, the total is recalculated from every row, and
    ''' column 9 of that row is set to 1.
    ''' </summary>
    Private Sub DataGridServicio_CellEndEdit_1(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridServicio.CellEndEdit
        Dim columnIndex As Integer
        columnIndex = DataGridServicio.CurrentCell.ColumnIndex()

        If columnIndex = 7 Then
            Call CalcularTotales()
            DataGridServicio.Item(9, DataGridServicio.CurrentRow.Index).Value = 1
        End If
    End Sub

    ''' <summary>
    ''' Commits each edit as soon as the cell becomes dirty, so the value is already in the cell
    ''' when CellEndEdit recalculates totals.
    ''' </summary>
    Private Sub DataGridServicio_CurrentCellDirtyStateChanged_1(sender As Object, e As EventArgs) Handles DataGridServicio.CurrentCellDirtyStateChanged
        If DataGridServicio.IsCurrentCellDirty Then 'Error solucionado.
            DataGridServicio.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Stores the editor in the WithEvents field, which attaches cellTextBox_KeyPress. For non-text
    ''' editors TryCast yields Nothing, which detaches it. The cell being edited is also shown in
    ''' bold 10-point text on beige.
    ''' </summary>
    Private Sub DataGridServicio_EditingControlShowing_1(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridServicio.EditingControlShowing
        Try
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)

            Dim style As DataGridViewCellStyle = e.CellStyle
            With style
                .Font = New Font(style.Font.FontFamily,
                10, FontStyle.Bold)
                .BackColor = Color.Beige 'CAMBIAR COLOR BLANCO DE FILA ACTUAL
            End With

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridServicio_EditingControlShowing_1")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the full, unfiltered gasto list. Columns 0 (id) and 1 (gasto) are passed as the ones
    ''' written into lblIDservicio and txtServicio.
    ''' </summary>
    Private Sub btnBuscarServicio_Click(sender As Object, e As EventArgs) Handles btnBuscarServicio.Click
        ClassBusquedas.MuestraProveedor(cnx.DataTable("select  g.id_gasto as id, g.gasto, gastotipo  from gasto g inner join gastotipo gt on (g.id_gastotipo = gt.id_gastotipo)  order by g.gasto asc;"), lblIDservicio, txtServicio, 0, 1, Me, 5)
    End Sub

    ''' <summary>
    ''' The dialog opens modally. New empresas show up only after LlenarGastoEmpresa refills the
    ''' combo.
    ''' </summary>
    Private Sub btnAltaEmpresa_Click_1(sender As Object, e As EventArgs) Handles btnAltaEmpresa.Click
        FormAltaEmpresa.ShowDialog()
    End Sub
End Class
