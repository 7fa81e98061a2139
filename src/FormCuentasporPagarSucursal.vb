' Builds a per-branch report of purchases from one supplier, or from all of them, over a date
' range, shows it in gridCompras, lets the quantity cells be edited, and saves the grand total as
' a payable record. Shown fills the supplier combo, and TSGenerar obtains the query text from
' inventario, loads the grid and sums TOTALEFECTIVO into txtTotal. Editing a cell ends in
' calcularTotal, which recomputes the row totals and the grand total. Changing the supplier or
' closing a date picker calls limpiar, so a total from an earlier query cannot be saved. TSGuardar
' inserts txtTotal into cuentaporpagar.
Imports MySql.Data.MySqlClient

Public Class FormCuentasporPagarSucursal
    ''' <summary>
    ''' Shared helper used for every query, data load, audit entry and error log in this form.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim inventario As New ClassInventario
    ''' <summary>
    ''' Resets the form after a filter change or a save. Setting txtTotal to "0" also stops
    ''' TSGuardar, which refuses totals of 0 or less, until TSGenerar is run again.
    ''' </summary>
    Private Sub limpiar()
        gridCompras.DataSource = Nothing
        txtTotal.Text = "0"
        txtDetalle.Text = ""
    End Sub
    ''' <summary>
    ''' Works in two passes over the grid. The first pass sums the branch quantity columns into
    ''' TOTAL, and the second multiplies COSTO by TOTAL into TOTALEFECTIVO and adds the results. Any
    ''' exception, such as a non-numeric cell, is logged and leaves the grid partly recalculated.
    ''' </summary>
    Private Sub calcularTotal()
        Try
            Dim vtotal As Double = 0
            Dim columna As Integer
            Dim subTotal As Double = 0
            columna = 0
            ' An empty txtTotal is set to 0 first, so the box is never left blank when the grid
            ' has no rows.
            If Trim(txtTotal.Text).Length = 0 Then
                txtTotal.Text = 0
            End If
            If gridCompras.RowCount > 0 Then
                For Each rows As DataGridViewRow In gridCompras.Rows
                    ' Branch columns start at index 5, after the id, supplier, article and COSTO
                    ' columns, and end two before the last column. This leaves out TOTAL and
                    ' TOTALEFECTIVO, matching the layout built in mostrarRegistros.
                    columna = 5
                    subTotal = 0
                    ' The loop counter i only counts the passes, and columna advances in step with
                    ' it. With 10 columns, indices 5, 6 and 7 are summed.
                    For i As Integer = columna To gridCompras.Columns.Count - 3
                        ' A null branch cell counts as zero. For example, quantities 3, null and 2
                        ' give a TOTAL of 5.
                        If Not gridCompras(columna, rows.Index).Value Is DBNull.Value Then
                            subTotal += gridCompras(columna, rows.Index).Value
                        Else
                            subTotal += 0
                        End If
                        columna += 1
                    Next
                    gridCompras.Item("TOTAL", rows.Index).Value = subTotal
                Next
                For Each rows As DataGridViewRow In gridCompras.Rows
                    ' With COSTO 12.5 and TOTAL 5, TOTALEFECTIVO becomes 62.5. txtTotal is
                    ' rewritten on every row, so after the loop it holds the sum over all rows.
                    gridCompras.Item("TOTALEFECTIVO", rows.Index).Value = gridCompras.Item("COSTO", rows.Index).Value * gridCompras.Item("TOTAL", rows.Index).Value
                    vtotal += gridCompras.Item("TOTALEFECTIVO", rows.Index).Value
                    txtTotal.Text = vtotal
                Next
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "calculoProveedor")
        End Try
    End Sub
    ''' <summary>
    ''' Builds and returns SQL text with one computed column per active selling branch, plus TOTAL
    ''' and TOTALEFECTIVO. It does not run the query. If anything fails before the final assignment,
    ''' the error is logged and an empty string is returned.
    ''' </summary>
    Private Function mostrarRegistros(ByVal fechaInicio As String, ByVal fechaFin As String, ByVal idProveedor As String) As String
        Dim tableSucursales As New DataTable("SucursalTable")
        Dim select_fechas As String = ""
        Dim select_query As String = ""
        Dim select_sumas As String = ""
        Dim expr_sum As String = ""
        Try
            gridCompras.DataSource = ""
            If Not tableSucursales.Columns.Contains("ID_SUCURSAL") Then
                With tableSucursales
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                    .Columns.Add("CLAVE", Type.GetType("System.String"))
                End With
            Else
                tableSucursales.Rows.Clear()
            End If
            Dim dr As MySqlDataReader
            ' Branches are read in their orden sequence, so the generated columns appear in that
            ' order. The reader is closed and the connection released before the loop below builds
            ' the SQL.
            dr = cnx.consulta("select id_sucursal,clave from sucursal where status = 1 and venta=1 order by orden;")
            If dr.HasRows Then
                Do While dr.Read
                    tableSucursales.Rows.Add(dr.GetValue(0), dr.GetValue(1))
                Loop
            End If
            dr.Close()
            cnx.Desconectar()
            For Each r As DataRow In tableSucursales.Rows
                ' Each branch becomes a MySQL user variable named after its CLAVE. The variable
                ' holds the summed cantidadtotal of active purchase details for the supplier and
                ' article within the date range, and it is also returned as a column under that
                ' same name.
                select_fechas = select_fechas & ", @" & r.Item(1) & ":= " & " (select sum(cd.cantidadtotal) as cantidad " & " from compra c " & " inner join compradetalle cd on (cd.id_compra=c.id_compra and cd.id_comprasucursal=c.id_sucursal) " & " where c.status = 1 And cd.status = 1 And c.ID_PROVEEDOR = p.id_proveedor And cd.id_articulo = a.id_articulo " & " and date(c.fechaalta) between '" & fechaInicio & "' and '" & fechaFin & "' and c.id_sucursal='" & r.Item(0) & "') as " & r.Item(1)
                ' The first branch gets no operator. From the second branch on, " + " joins the
                ' terms, giving for branches A and B: if(@A is null, 0, @A) + if(@B is null, 0,
                ' @B).
                If select_sumas.Length > 0 Then expr_sum = "  + "  'SUMA DE CELDAS
                select_sumas = select_sumas & expr_sum & " if(@" & r.Item(1) & " is null, 0,  @" & r.Item(1) & ")"
            Next
            If select_sumas.Length > 0 Then
                ' The sum expression is repeated three times. A fractional sum is truncated to two
                ' decimals and returned as text, and a whole sum is truncated to an integer.
                ' @total keeps this value for TOTALEFECTIVO.
                select_sumas = ", @total := if(mod(" & select_sumas & ",1) > 0, concat(truncate(" & select_sumas & ",2),''),truncate(" & select_sumas & ",0))  as TOTAL "
            End If
            ' TOTALEFECTIVO multiplies the @total from the same row by the article cost. Only the
            ' single supplier in idProveedor is selected.
            select_query = "select p.id_proveedor,a.id_articulo,trim(p.nombre) as PROVEEDOR,a.nombre  AS ARTICULO, a.COSTO " & select_fechas & select_sumas & " , @total * a.costo as TOTALEFECTIVO" & " from proveedor p " & " inner join articuloproveedor ap on (ap.ID_PROVEEDOR = p.id_proveedor) " & " inner join articulo a on (a.id_articulo=ap.id_articulo) " & " where proveedorsucursal=1 and p.status=1 and p.id_proveedor='" & idProveedor & "' /*order by trim(p.nombre)*/;"
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "mostrarRegistros(" & fechaInicio & "," & fechaFin & ")")
        End Try
        Return select_query
    End Function
    
    
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    Private Sub FormCuentasporPagarSucursal_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            ' The registration date can be set back at most seven days from fechaHora and starts
            ' at fechaHora.
            fecha3.MinDate = DateAdd(DateInterval.Day, -7, fechaHora)
            fecha3.Value = fechaHora
            cnx.LlenarCombo("select 'MOSTRAR TODOS' as nombre, 0 as id_proveedor union select p.nombre,p.id_proveedor from proveedor p inner join articuloproveedor ap on ap.id_proveedor=p.id_proveedor where ap.status=1 and p.status=1 and p.proveedorsucursal=1 and p.insumo=1 group by p.id_proveedor order by trim(nombre);", cmbProveedor, "nombre", "id_proveedor")
            cmbProveedor.SelectedValue = 0

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormCuentasporPagarSucursal_Shown")
        End Try
    End Sub
    Private Sub cmbProveedor_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProveedor.SelectionChangeCommitted
        limpiar()
    End Sub
    Private Sub fecha1_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fecha1.CloseUp
        limpiar()
    End Sub
    Private Sub fecha2_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fecha2.CloseUp
        limpiar()
    End Sub
    Private Sub gridCompras_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles gridCompras.CurrentCellDirtyStateChanged
        Try
            If Me.gridCompras.IsCurrentCellDirty Then
                ' Commits the pending edit as soon as the cell becomes dirty, so the cell holds
                ' the typed value without waiting for focus to leave.
                Me.gridCompras.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "gridCompras_CurrentCellDirtyStateChanged")
        Catch ex2 As Exception
            cnx.Log(ex2.Message, Me.Name, "gridCompras_CurrentCellDirtyStateChanged")
        End Try
    End Sub
    Dim WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Keeps the editing control in the WithEvents field so that cellTextBox_KeyPress filters its
    ''' keys. For a non-text editor, TryCast gives Nothing and no KeyPress is handled. The cell
    ''' being edited is drawn bold at 10 points on a beige background.
    ''' </summary>
    Private Sub gridCompras_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles gridCompras.EditingControlShowing
        Try
            Me.cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim style1 = e.CellStyle
            With style1
                .Font = New Font(style1.Font.FontFamily, 10.0, FontStyle.Bold)
                .BackColor = Color.Beige

            End With

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridCompras_EditingControlShowing")
        End Try

    End Sub
    ''' <summary>
    ''' Filters keys only in columns whose index is above 3, that is COSTO and the quantity columns.
    ''' Digits and control keys pass, one decimal point is allowed, and every other character is
    ''' swallowed.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim col As Integer
        col = gridCompras.CurrentCell.ColumnIndex
        Dim box As TextBox = TryCast(sender, TextBox)
        Try
            If col > 3 Then
                If box Is Nothing Then
                    e.Handled = True
                    Return
                End If
                Dim validChar As Boolean = False
                Dim isDecimalSeparator As Boolean = False
                Dim pointSymbol As String = Nothing
                Dim strInputChar As String = e.KeyChar
                Select Case strInputChar
                    Case "."
                        pointSymbol = "."
                        'If point entered in first position send the 0 too'
                        If box.TextLength = 0 Then
                            ' The keystrokes sent here come back through this handler. "0" passes
                            ' as a digit, and "." then finds text of length 1 and is accepted, so
                            ' the cell reads "0.".
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" & pointSymbol & "}")
                            e.Handled = True
                            Return
                        End If
                        validChar = True
                        isDecimalSeparator = True

                    Case Else
                        Dim isDigit As Boolean = Char.IsDigit(e.KeyChar)
                        Dim isControl As Boolean = Char.IsControl(e.KeyChar)
                        If isDigit Or isControl Then
                            validChar = True
                        Else
                            e.Handled = True
                            Return
                        End If
                End Select

                If validChar Then
                    'If the entire selected text is being replaced and user didn’t enter DecimalSeparatorproceed'
                    If box.SelectionLength = box.TextLength Then
                        box.Text = String.Empty
                    End If

                    If isDecimalSeparator Then
                        'If user pressed decimal point and no decimal point is in current value, then deal with it'
                        If box.Text.Length <= 0 And pointSymbol = "." Then
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" & pointSymbol & "}")

                            e.Handled = True
                            Return
                        ElseIf box.Text.IndexOf(pointSymbol) >= 0 Then
                            e.Handled = True
                            Return
                        End If
                    End If

                End If
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub

    Private Sub gridCompras_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles gridCompras.CellEndEdit
        ' Recalculates every row and the grand total after any cell edit.
        calcularTotal()
    End Sub

    Private Sub txtTotal_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotal.KeyPress
        funciones.SoloUnPunto(Trim(txtTotal.Text), e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim id_tipopagocompra As String = ""
        Dim id_tipocompra As String = ""
        Try
            ' Saving is refused for "all suppliers" (id 0) and for a total of 0 or less. A
            ' non-numeric txtTotal makes CDec throw, and the error is only logged.
            If cmbProveedor.SelectedValue = 0 Then ShowMessage.ShowMsg("No se puede guardar una cuenta por pagar para todos los proveedores, Debe consultar y guardar cada uno de ellos.", ShowMsgImage.Alert) : Exit Sub
            If CDec(txtTotal.Text) <= 0 Then ShowMessage.ShowMsg("El importe del proveedor no puede ser menor o igual a 0.", ShowMsgImage.Alert) : Exit Sub

            ' At any branch other than 1, these six supplier ids are refused and the user is told
            ' to save them at the administrative office.
            If IDSucursal <> 1 And (cmbProveedor.SelectedValue = 226 Or cmbProveedor.SelectedValue = 110 Or cmbProveedor.SelectedValue = 152 Or cmbProveedor.SelectedValue = 120 Or cmbProveedor.SelectedValue = 15 Or cmbProveedor.SelectedValue = 163) Then
                ShowMessage.ShowMsg("Las cuentas por pagar del proveedor " & cmbProveedor.Text & " deben guardarse en Oficina Administrativa.", ShowMsgImage.Alert)
                Exit Sub
            End If
            ' Takes the first active credit payment type (contado=0) and the first active supplier
            ' purchase type. Both are written into the new record.
            id_tipopagocompra = cnx.DevolverCAMPO(Me.Name, "select ID_TIPOPAGOCOMPRA from tipopagocompra where contado=0 and status=1 limit 0,1;")
            id_tipocompra = cnx.DevolverCAMPO(Me.Name, "select id_tipocompra from tipocompra where proveedor=1 and status=1 limit 0,1;")
            If ShowMessage.ShowMsg("Verifique que los siguientes datos sean correctos: " & vbCrLf & vbCrLf & "Cuenta por pagar a : " & vbCrLf & "* Proveedor: " & cmbProveedor.Text & ", " & vbCrLf & "* Importe $ " & txtTotal.Text & vbCrLf & vbCrLf & "* Fecha de Registro: " & fecha3.Value.Date, "¿Desea Continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1, "Confirmación de Cuenta por pagar a Proveedor de Sucursal") = DialogResult.Yes Then
                ' Runs only after the user confirms. The same txtTotal value goes into both
                ' importe and total, the record gets status 3 with fechaalta taken from fecha3,
                ' and each text value is escaped with MySqlHelper.EscapeString.
                cnx.manipuladorDatos("insert into cuentaporpagar set id_sucursal='" & MySqlHelper.EscapeString(CStr(IDSucursal)) & "', " & " importe='" & MySqlHelper.EscapeString(Trim(txtTotal.Text)) & "', total='" & MySqlHelper.EscapeString(Trim(txtTotal.Text)) & "', " & " id_tipopagocompra='" & MySqlHelper.EscapeString(CStr(id_tipopagocompra)) & "', id_proveedor='" & MySqlHelper.EscapeString(CStr(cmbProveedor.SelectedValue)) & "', " & " id_tipocompra='" & MySqlHelper.EscapeString(CStr(id_tipocompra)) & "', fechaalta='" & funciones.ConvertirFechaHoraaMysql(fecha3.Value) & "', " & " id_usuarioautoriza='" & MySqlHelper.EscapeString(CStr(IDUsuario)) & "', " & " id_usuarioautorizasucursal='" & MySqlHelper.EscapeString(CStr(IDUsuarioSucursal)) & "', " & " fechaautoriza=now(), status=3, " & " detalle='" & MySqlHelper.EscapeString(Trim(txtDetalle.Text)) & "'; ", False)
                ShowMessage.ShowMsg("Se guardó la información correctamente", ShowMsgImage.Info)
                limpiar()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub

    Private Sub FormCuentasporPagarSucursal_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim tecla As Keys = e.KeyCode
        Select Case tecla
            Case Keys.F1
                ' F1 runs the query only when TSGenerar is visible and enabled, so pressing it
                ' while a query is running does nothing.
                If TSGenerar.Visible And TSGenerar.Enabled Then TSGenerar.PerformClick()
            Case Keys.Escape
                TSSalir.PerformClick()
        End Select
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If gridCompras.RowCount > 0 Then
            ' Export runs only when the grid has rows.
            funciones.GuardarExcel(ProgressBarAreas, gridCompras, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub gridCompras_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridCompras.CellDoubleClick
        Try
            ' Row index -1 is the header row, and double-clicking it does nothing.
            If e.RowIndex = -1 Then Exit Sub
            If gridCompras.RowCount > 0 Then

                ' Column 0 is hidden by TSGenerar but is still read here as the branch id. The
                ' dialog's fields are set and its search runs before ShowDialog, so the dialog
                ' opens already filled in.
                FormComprasSucursal.idSuc = CInt(gridCompras.Rows(e.RowIndex).Cells(0).Value)
                FormComprasSucursal.idPro = CInt(cmbProveedor.SelectedValue)

                FormComprasSucursal.fecha1.Value = fecha1.Value
                FormComprasSucursal.fecha2.Value = fecha2.Value

                If cmbProveedor.SelectedValue = 0 Then
                    ' All suppliers are checked in the detail form when this form's combo is on id
                    ' 0.
                    FormComprasSucursal.checkProveedores.Checked = True
                Else
                    FormComprasSucursal.checkProveedores.Checked = False
                End If

                FormComprasSucursal.checkSucursales.Checked = False
                FormComprasSucursal.btnBuscar_Click(sender, e)
                FormComprasSucursal.gridCompras.Focus()
                FormComprasSucursal.retornar = True
                FormComprasSucursal.ShowDialog()

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridCompras_CellDoubleClick")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the same detail form for all branches and all suppliers over the current date range,
    ''' with retornar set to False.
    ''' </summary>
    Private Sub TSDetalles_Click(sender As Object, e As EventArgs) Handles TSDetalles.Click
        Try
            FormComprasSucursal.idSuc = 0
            FormComprasSucursal.idPro = 0
            FormComprasSucursal.checkSucursales.Checked = True
            FormComprasSucursal.checkProveedores.Checked = True
            FormComprasSucursal.fecha1.Value = fecha1.Value
            FormComprasSucursal.fecha2.Value = fecha2.Value
            FormComprasSucursal.btnBuscar_Click(sender, e)
            FormComprasSucursal.gridCompras.Focus()
            FormComprasSucursal.retornar = False
            FormComprasSucursal.ShowDialog()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridCompras_CellDoubleClick")
        End Try
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Dim cont As Integer = 1
        Dim total As Double = 0.0
        Dim proveedor As String = ""
        Dim cadena As String = ""
        Try
            ' The button stays disabled while the query runs, which blocks repeated F1 or clicks.
            ' It is enabled again on an empty query, on success and on an error.
            TSGenerar.Enabled = False
            If cmbProveedor.SelectedValue = 0 Then
                proveedor = " TODOS LOS PROVEEDORES "
                ' The last argument tells inventario whether the query covers all suppliers.
                cadena = inventario.ConsultaComprasSucursales(funciones.ConvertirFechaaMysql(fecha1.Value), funciones.ConvertirFechaaMysql(fecha2.Value), cmbProveedor.SelectedValue, True)
                If Trim(cadena).Length > 0 Then gridCompras.DataSource = cnx.DataTable(cadena) Else TSGenerar.Enabled = True : Exit Sub
            Else
                proveedor = cmbProveedor.Text
                cadena = inventario.ConsultaComprasSucursales(funciones.ConvertirFechaaMysql(fecha1.Value), funciones.ConvertirFechaaMysql(fecha2.Value), cmbProveedor.SelectedValue, False)
                If Trim(cadena).Length > 0 Then gridCompras.DataSource = cnx.DataTable(cadena) Else TSGenerar.Enabled = True : Exit Sub
            End If
            ' An audit entry records the supplier label and the date range of every successful
            ' load.
            cnx.auditoriaSystem(Me.Name, "ADMINISTRATIVO", "MOSTRAR COMPRAS DE " & proveedor & " DEL " & funciones.ConvertirFechaaMysql(fecha1.Value) & " A " & funciones.ConvertirFechaaMysql(fecha2.Value))
            With gridCompras
                If .RowCount > 0 Then
                    ' Column 0 is hidden and frozen, and column 1 stays frozen, so they stay in
                    ' place during horizontal scrolling.
                    .Columns(0).Visible = False
                    .Columns(0).Frozen = True
                    .Columns(1).Frozen = True
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    While cont <= .Columns.Count - 1
                        ' From column 2 onward, cells are right-aligned and alternate by index:
                        ' even columns are light blue and odd columns light goldenrod. For
                        ' example, column 2 is blue and column 3 is yellow.
                        If cont > 1 Then
                            .Columns(cont).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            If cont Mod 2 = 0 Then
                                .Columns(cont).DefaultCellStyle.BackColor = Color.LightBlue
                            Else
                                .Columns(cont).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                            End If
                        End If
                        cont = cont + 1
                    End While
                End If
            End With
            total = 0.0
            For Each r As DataGridViewRow In gridCompras.Rows
                ' The grand total comes from the TOTALEFECTIVO values returned by the query, and
                ' txtTotal ends with their sum.
                total += gridCompras.Item("TOTALEFECTIVO", r.Index).Value
                txtTotal.Text = total
            Next
            TSGenerar.Enabled = True
            gridCompras.Focus()
        Catch ex As Exception
            ' The query text is added to the log so that a failed load can be reproduced.
            cnx.Log(ex.Message & " " & cadena, Me.Name, "TSGenerar_Click")
            TSGenerar.Enabled = True
        End Try
    End Sub
    Private Sub FormCuentasporPagarSucursal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim img As New DataTable

        ' Every active image row is converted, and the last one wins. imglogo is not declared in
        ' this class, so with no rows the picture shows whatever it already held.
        img = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each x As Object In img.Rows
            imglogo = funciones.Bytes_Imagen(x(0))
        Next
        PictureBox2.Image = imglogo
    End Sub

    Private Sub cmbProveedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbProveedor.SelectedIndexChanged

    End Sub
End Class
