''' <summary>
''' Windows Forms screen that keeps transfer-inventory quantities per branch. Branches come from the
''' sucursal table, filtered to those that are neither sales nor administrative and are active.
''' Stock rows come from articuloinventariotransferencia joined to the articulo_no_inventario
''' catalog. The grid works as a staging area: each row carries a "modificado" flag (0 loaded and
''' untouched, 1 new, 2 changed). Adding stock, deleting or reactivating rows only edits that flag,
''' the status text and the quantity. TSInsertar then turns flagged rows into INSERT or UPDATE
''' statements and reloads the grid from the database, dropping anything not saved.
''' </summary>
Public Class FormAltaInventarioTransferencia
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim WithEvents mClassArticulo As BusquedaGrid ' busqueda por clases
    Public BusquedaArt As Boolean = False
    Dim dt As New DataTable

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormAltaInventarioTranspaso_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The combo must be filled before llenarGrid runs, because llenarGrid reads
        ' cmbArea.SelectedValue to pick the branch.
        cnx.LlenarCombo("SELECT nombre,id_sucursal FROM sucursal WHERE venta = 0 AND administrativo = 0 AND status = 1;", cmbArea, "nombre", "id_sucursal")
        ' Wires the incremental article search to txtArticulo and its drop-down grid;
        ' txtArticulo_TextChanged feeds it data on each keystroke.
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(Me.txtArticulo, Me.DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 73 ' numeo de busquedagrid deve ser unico si cambia algo se debe acutalizar en la calse 
        End With
        llenarGrid()
    End Sub

    ''' <summary>
    ''' Appends the selected branch's stock rows to the grid with modificado = 0, so saving skips
    ''' them until they are edited. It does not clear existing rows, so callers that reload go
    ''' through limpiar(True), which clears first.
    ''' </summary>
    Private Sub llenarGrid()
        Try
            Dim filtro As String = ""
            ' With no real branch selected (value 0) nothing is queried and the grid is left as it
            ' is.
            If cmbArea.SelectedValue = 0 Then
                Exit Sub
            End If
            Dim sql As String
            sql = " SELECT i.id_articulo, i.id_sucursal, a.nombre, existencia, IF(i.status =1, 'ACTIVO','INACTIVO') AS status FROM articuloinventariotransferencia i INNER JOIN articulo_no_inventario a ON a.id_articulo = i.id_articulo WHERE i.id_sucursal = '" & ValorSql(cmbArea.SelectedValue) & "'" & filtro
            Dim lector As MySql.Data.MySqlClient.MySqlDataReader
            lector = cnx.consulta(sql)
            While lector.Read
                ' Column order is id_articulo, id_sucursal, nombre, cantidad, status, modificado;
                ' the trailing 0 marks the row as unchanged.
                gridInventario.Rows.Add(lector.GetValue(0), lector.GetValue(1), lector.GetValue(2), lector.GetValue(3), lector.GetValue(4), 0)
            End While
            colores()
            lector.Close()
            ' Reader and connection are only released on success; an exception jumps straight to
            ' the log.
            cnx.Desconectar()
            ' INACTIVO rows are painted red again here after colores has run.
            For Each row As DataGridViewRow In gridInventario.Rows
                If row.Cells("status").Value = "INACTIVO" Then
                    row.DefaultCellStyle.BackColor = Color.IndianRed
                    row.DefaultCellStyle.ForeColor = Color.White
                End If
            Next
            With gridInventario
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            gridInventario.ClearSelection()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenarGrid")
        End Try


    End Sub

    ''' <summary>
    ''' Hands the full, unfiltered active catalog to the shared search dialog, which writes the
    ''' chosen id into lblIdArticulo and the name into txtArticulo.
    ''' </summary>
    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim Controls() As Control = {Me.lblIdArticulo, Me.txtArticulo} ' cajas de texto donde se pondran
        Dim Columnas() As Integer = {0, 1, 2} ' columnas que llenara
        Dim SQL As String
        SQL = "SELECT id_articulo,nombre FROM articulo_no_inventario WHERE status = 1;" ' consulta que realizara el like 

        ClassBusquedas.Busqueda(DataTableArticulos, Controls, Columnas, Me, False)
    End Sub


    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        agregarArticulo()
    End Sub

    ''' <summary>
    ''' Adds the quantity in txtCantidad to the grid row for the selected article, or stages a new
    ''' row when the article is not yet listed for this branch. Nothing is written to the database
    ''' here.
    ''' </summary>
    Private Sub agregarArticulo()
        Try
            If lblIdArticulo.Text = "" Then
                ShowMessage.ShowMsg("PORFAVOR SELECCIONE UNA ARTICULO PARA AGREGAR")
                Exit Sub
            End If
            If txtCantidad.Text = "" Then
                ShowMessage.ShowMsg("PORFAVOR ESCRIBA LA CANTIDAD DE ARTICULOS QUE SE AGREGARAN")
                txtCantidad.Focus()
                Exit Sub
            End If
            ' Matches on id only, so each article appears at most once per branch in the grid.
            For row As Integer = 0 To gridInventario.Rows.Count - 1
                If gridInventario.Rows(row).Cells("id_articulo").Value = lblIdArticulo.Text Then
                    If gridInventario.Rows(row).Cells("status").Value = "INACTIVO" Then
                        ' Answering No leaves the row inactive and adds nothing.
                        If ShowMessage.ShowMsg("ATENCION", "EL ARTICULO SE ENCUENTRA COMO INACTIVO ¿DESEA ACTIVARLO PARA REALIZAR LOS CAMBIOS?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        Else
                            gridInventario.Rows(row).Cells("modificado").Value = 2
                            gridInventario.Rows(row).Cells("status").Value = "ACTIVO"
                            colores()
                        End If
                    End If
                    ' The cell holds the full stock, not a delta. Example: a row loaded with 5,
                    ' plus 3 typed, becomes 8, and saving writes existencia = 8.
                    gridInventario.Rows(row).Cells("cantidad").Value = CDec(gridInventario.Rows(row).Cells("cantidad").Value) + CDec(txtCantidad.Text)
                    ' A row still flagged 1 stays an INSERT; only rows loaded from the database
                    ' (0) become updates (2).
                    If gridInventario.Rows(row).Cells("modificado").Value <> 1 Then
                        gridInventario.Rows(row).Cells("modificado").Value = 2
                    End If


                    limpiar()
                    Exit Sub
                End If
            Next row
            ' New rows get status "SIN GUARDAR" and flag 1, so TSInsertar inserts them and the
            ' Delete key can drop them outright.
            gridInventario.Rows.Add(lblIdArticulo.Text, cmbArea.SelectedValue, txtArticulo.Text, txtCantidad.Text, "SIN GUARDAR", 1)
            With gridInventario
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            End With
            colores()
            limpiar()
            txtArticulo.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "agregarArticulo")
        End Try

    End Sub

    ''' <summary>
    ''' BusquedaArt lets outside code suppress the search for one text change; it is reset after
    ''' every change, so only that single change is skipped.
    ''' </summary>
    Private Sub txtArticulo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArticulo.TextChanged
        Try
            If BusquedaArt = False Then
                With mClassArticulo
                    If txtArticulo.Text.Length > 0 Then
                        ' agrega elementos al grdi con lo que se teclea
                        .LlenarGrid(DataTableArticulos(True))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .m_DataGridView.Focus()
                        .showList()
                    Else
                    End If
                End With
            End If
            BusquedaArt = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtArticulo_TextChanged")
        End Try


    End Sub

    ''' <summary>
    ''' Returns the active catalog (id, name), narrowed with a LIKE on the name when Filtrar is
    ''' true. Example: typing "TOR" adds AND a.nombre LIKE '%TOR%'. On a MySQL error it logs the
    ''' query and returns an empty table with no columns. Other exception types are not caught here.
    ''' </summary>
    Private Function DataTableArticulos(Optional ByVal Filtrar As Boolean = False) As DataTable
        Dim dtt As DataTable, dt As New DataTable
        Dim sql As String = ""
        Dim filtro As String
        Try
            If Filtrar Then
                filtro = " AND a.nombre LIKE '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtArticulo.Text) & "%'" ' agrega simbolos para el like 
            Else
                filtro = ""
            End If

            sql = "SELECT a.id_articulo,a.nombre FROM articulo_no_inventario a WHERE a.status = 1" & filtro & ";"

            dtt = cnx.DataTable(sql)
            Return dtt
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos " & sql)
            Return dt
        End Try
    End Function

    ''' <summary>
    ''' Keys typed while the result grid has focus are replayed into txtArticulo, which fires
    ''' TextChanged again and refreshes the results. This lets the user keep typing without
    ''' returning to the text box.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try

            If Char.IsLetter(e.KeyChar) = True Or Char.IsNumber(e.KeyChar) = True Then
                txtArticulo.Text = txtArticulo.Text + CStr(e.KeyChar) ' esto es para cuano se tecle	
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtArticulo.Text.Length > 0 Then
                    txtArticulo.Text = Mid(txtArticulo.Text, 1, Len(txtArticulo.Text) - 1) 'Si existe texto se aplica el Mid y se quitar la última letra
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtArticulo.Text = txtArticulo.Text + " " 'Si es espacio se concatena
            End If
            ' Enter confirms the search and moves focus to the quantity box.
            If e.KeyChar = ChrW(Keys.Enter) Then
                txtCantidad.Focus()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try


    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' Restricts the quantity box to the characters allowed by funciones.SoloNumeros, so the
        ' CDec conversion in agregarArticulo gets numeric text.
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtCantidad_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCantidad.KeyDown
        ' Enter only adds when both an article and a quantity are present; otherwise the key does
        ' nothing.
        If e.KeyCode = Keys.Enter And txtCantidad.Text <> "" And lblIdArticulo.Text <> "" Then
            btnAgregar.PerformClick()
        End If
    End Sub

    Private Sub btnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpiar.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' Clears the entry fields. When limpiarGrid is true, it also empties the grid and reloads the
    ''' branch from the database, discarding every staged change.
    ''' </summary>
    Private Sub limpiar(Optional ByVal limpiarGrid As Boolean = False)
        txtArticulo.Text = ""
        txtCantidad.Text = ""
        txtFiltroArticulo.Text = ""
        lblIdArticulo.Text = ""
        If limpiarGrid Then
            gridInventario.Rows.Clear()
            llenarGrid()
        End If
    End Sub

    ''' <summary>
    ''' Walks every grid row and issues one statement per flagged row. Rows with flag 0 are skipped.
    ''' Each statement runs separately, with no transaction in this code. The grid is then reloaded,
    ''' so saved rows come back with flag 0 and their stored status.
    ''' </summary>
    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        Try
            If gridInventario.Rows.Count > 0 Then

                Dim sql As String = ""
                For Each row As DataGridViewRow In gridInventario.Rows
                    Select Case row.Cells("modificado").Value
                        ' New rows take the branch from the combo, not from the row's id_sucursal
                        ' cell.
                        Case 1 ' INSERTAR NUEVO 
                            sql = " INSERT INTO articuloinventariotransferencia SET id_sucursal = '" & ValorSql(cmbArea.SelectedValue) & "', id_articulo = '" & ValorSql(row.Cells("id_articulo").Value) & "'" & " ,existencia = '" & ValorSql(row.Cells("cantidad").Value) & "'" & " ,fechaalta = NOW();"
                            cnx.manipuladorDatos(sql, False)
                        Case 2 ' ACTUALIZAR
                            Dim activo As String = ", status = 1"
                            ' The status written comes from the grid text: INACTIVO writes 0, and
                            ' any other value, including ACTIVO, writes 1.
                            If row.Cells("status").Value = "INACTIVO" Then
                                activo = ", status = 0"
                            End If
                            sql = " UPDATE articuloinventariotransferencia SET existencia = '" & ValorSql(row.Cells("cantidad").Value) & "'" & activo & "  ,actualizacion = NOW() WHERE id_articulo = '" & ValorSql(row.Cells("id_articulo").Value) & "'" & " AND id_sucursal = '" & ValorSql(row.Cells("id_sucursal").Value) & "'"
                            cnx.manipuladorDatos(sql, False)

                    End Select
                Next
            End If
            ' The confirmation and the reload also happen when the grid is empty.
            ShowMessage.ShowMsg("CAMBIOS REALIZADOS", ShowMsgImage.Info)
            limpiar(True)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSInsertar_Click")
        End Try

    End Sub

    Private Sub FormAltaInventarioTranspaso_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub cmbArea_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbArea.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Fires only on a user's choice, not on programmatic changes. Switching branch reloads the
    ''' grid and drops unsaved edits.
    ''' </summary>
    Private Sub cmbArea_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbArea.SelectionChangeCommitted
        limpiar(True)
    End Sub

    Private Sub txtFiltroArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtFiltroArticulo.TextChanged
        ' Only reloads when the grid has no rows; otherwise the filter text has no effect on the
        ' grid.
        If gridInventario.Rows.Count = 0 Then
            llenarGrid()
        End If
    End Sub

    ''' <summary>
    ''' Delete toggles the current row instead of removing it. ACTIVO becomes INACTIVO and INACTIVO
    ''' becomes ACTIVO, each flagged 2 for an UPDATE. Only unsaved "SIN GUARDAR" rows are actually
    ''' removed, since they have no database row yet.
    ''' </summary>
    Private Sub gridInventario_KeyDown(sender As Object, e As KeyEventArgs) Handles gridInventario.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                Dim valor As Object
                valor = gridInventario.Item("status", gridInventario.CurrentRow.Index).Value
                If valor = "ACTIVO" Then
                    If ShowMessage.ShowMsg("ELIMINAR ARTICULO", "¿DESEA ELIMINAR ESTE ARTICULO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                    ' Flag 2 on a brand-new row is not reachable here, because new rows carry "SIN
                    ' GUARDAR" and are handled in the last branch.
                    gridInventario.Item("modificado", gridInventario.CurrentRow.Index).Value = 2
                    gridInventario.Item("status", gridInventario.CurrentRow.Index).Value = "INACTIVO"
                ElseIf valor = "INACTIVO" Then
                    If ShowMessage.ShowMsg("ACTIVAR ARTICULO", "¿DESEA ACTIVAR ESTE ARTICULO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                    gridInventario.Item("modificado", gridInventario.CurrentRow.Index).Value = 2
                    gridInventario.Item("status", gridInventario.CurrentRow.Index).Value = "ACTIVO"
                ElseIf valor = "SIN GUARDAR" Then
                    If ShowMessage.ShowMsg("ELIMINAR ARTICULO", "¿DESEA ELIMINAR ESTE ARTICULO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                    gridInventario.Rows.RemoveAt(gridInventario.CurrentRow.Index)
                End If
            End If
            colores()
            gridInventario.ClearSelection()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridInventario_KeyDown")
        End Try
    End Sub

    ''' <summary>
    ''' Repaints rows by status with alternating shades for active rows. Example: index 0 gives
    ''' (0+1) Mod 2 = 1, odd, so LightBlue. Index 1 gives 2 Mod 2 = 0, even, so
    ''' LightGoldenrodYellow. INACTIVO and SIN GUARDAR use the same colours on both parities.
    ''' </summary>
    Private Sub colores()

        Try
            With Me.gridInventario
                If .RowCount > 0 Then
                    For Each row As DataGridViewRow In gridInventario.Rows
                        If (row.Index + 1) Mod 2 <> 0 Then ' IMPAR 
                            Dim valor As Object
                            valor = row.Cells("status").Value
                            If valor = "ACTIVO" Then
                                row.DefaultCellStyle.BackColor = Color.LightBlue
                                row.DefaultCellStyle.ForeColor = Color.Black

                            ElseIf valor = "INACTIVO" Then
                                row.DefaultCellStyle.BackColor = Color.IndianRed
                                row.DefaultCellStyle.ForeColor = Color.White
                            ElseIf valor = "SIN GUARDAR" Then
                                row.DefaultCellStyle.BackColor = Color.GreenYellow
                                row.DefaultCellStyle.ForeColor = Color.Black

                            End If
                        Else

                            Dim valorr As Object
                            valorr = row.Cells("status").Value
                            If valorr = "ACTIVO" Then
                                row.DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                                row.DefaultCellStyle.ForeColor = Color.Black
                            ElseIf valorr = "INACTIVO" Then
                                row.DefaultCellStyle.BackColor = Color.IndianRed
                                row.DefaultCellStyle.ForeColor = Color.White
                            ElseIf valorr = "SIN GUARDAR" Then
                                row.DefaultCellStyle.BackColor = Color.GreenYellow
                                row.DefaultCellStyle.ForeColor = Color.Black

                            End If
                        End If
                    Next
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "colores")
        End Try
    End Sub

    Private Sub btnAgregarAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregarAgregar.Click
        ' Adds a catalog article with its name upper-cased and escaped. The name box is not
        ' checked for empty text before inserting. The new article shows up in searches only if
        ' the table's default status makes it active.
        Dim sql As String = "INSERT INTO articulo_no_inventario SET nombre = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtArticuloAgregar.Text.ToUpper) & "',fechaalta = NOW()"
        cnx.manipuladorDatos(sql, False)
        txtArticuloAgregar.Text = ""
    End Sub

    Private Sub btnArticuloNuevo_Click(sender As Object, e As EventArgs) Handles btnArticuloNuevo.Click
        pnlArticulo.Visible = True
        funciones.Centrar(pnlArticulo)
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        pnlArticulo.Visible = False
    End Sub

    Private Sub FormAltaInventarioTransferencia_Load(sender As Object, e As EventArgs) Handles Me.Load
        With dt
            ' Builds an in-memory table whose six string columns follow the same order as the grid
            ' columns.
            .Columns.Add("ID_ARTICULO", Type.GetType("System.String")) ' indicamos nombre y tipo para la columna 1
            .Columns.Add("ID_SUCURSAL", Type.GetType("System.String")) ' columna 2
            .Columns.Add("ARTICULO", Type.GetType("System.String")) ' columna 3
            .Columns.Add("EXISTENCIA", Type.GetType("System.String")) ' columna 4
            .Columns.Add("STATUS", Type.GetType("System.String"))
            .Columns.Add("MODIFICADO", Type.GetType("System.String"))
        End With
    End Sub

    Private Sub txtArticulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtArticulo.KeyPress
        funciones.SoloLetras(e)
    End Sub

    ''' <summary>
    ''' Turns any cell or combo value into text and escapes it with MySqlHelper.EscapeString, so it
    ''' can sit inside the single-quoted literals these queries build.
    ''' </summary>
    Private Function ValorSql(ByVal valor As Object) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(valor))
    End Function
End Class
