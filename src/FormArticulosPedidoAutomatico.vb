Imports MySql.Data
Imports MySql.Data.Types
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Object
Imports DevComponents.DotNetBar

Public Class FormArticulosPedidoAutomatico

    Private cnx As New ClassConexion
    Private WithEvents mClassArticulo As BusquedaGrid
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    Public BusquedaArt As Boolean
    Private funciones As New ClassFunciones
    Private _Ran As String
    Private _Uni As String

    ''' <summary>
    ''' Runs once the form is visible. The three combos are filled first because CargarInfo builds
    ''' its query from their SelectedValue. After that, the article search is wired, the grid
    ''' columns are locked, and the saved rows are loaded.
    ''' </summary>
    Private Sub FormArticulosPedidoAutomatico_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try

            cnx.LlenarCombo("Select id_sucursal, nombre From sucursal where status = 1 and venta = 1", ComboSucursal, "nombre", "id_sucursal")
            ' The area combo is limited to two fixed branch ids. Its value becomes
            ' id_sucursalpedido in queries and saves, and it is the inventory branch searched for
            ' articles.
            cnx.LlenarCombo("Select id_sucursal, nombre from sucursal where id_sucursal in(16,17)", ComboArea, "nombre", "id_sucursal")
            ' The day list is built from a literal UNION, with ID 1 for LUNES through 7 for
            ' DOMINGO. That ID is what is stored and filtered as diapedido.
            cnx.LlenarCombo("SELECT 1 AS ID, 'LUNES' AS DIA " & _
                           "UNION " & _
                           "SELECT 2 AS ID, 'MARTES' AS DIA " & _
                           "UNION " & _
                           "SELECT 3 AS ID, 'MIERCOLES' AS DIA " & _
                           "UNION " & _
                           "SELECT 4 AS ID, 'JUEVES' AS DIA " & _
                           "UNION " & _
                           "SELECT 5 AS ID, 'VIERNES' AS DIA " & _
                           "UNION " & _
                           "SELECT 6 AS ID, 'SABADO' AS DIA " & _
                           "UNION " & _
                           "SELECT 7 AS ID, 'DOMINGO' AS DIA", ComboDia, "DIA", "ID")

            ' Ties the search helper to txtArticulo as the input and DataGridBusquedaArticulo as
            ' the result list. txtArticulo_TextChanged later feeds it rows through LlenarGrid.
            mClassArticulo = New BusquedaGrid
            With mClassArticulo
                .Iniciar(txtArticulo, DataGridBusquedaArticulo)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 81
            End With

            ' Every column except CANTIDAD is made read-only, so quantity is the only value the
            ' user edits in the grid. cellTextBox_KeyPress and dgvDatos_CellEndEdit act on column
            ' index 3, so that index has to be CANTIDAD.
            For A As Integer = 0 To dgvDatos.Columns.Count - 1
                If Not dgvDatos.Columns(A).ReadOnly And dgvDatos.Columns(A).Name <> "CANTIDAD" Then
                    dgvDatos.Columns(A).ReadOnly = True
                End If
            Next
            CargarInfo()


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "tFormArticulosPedidoAutomatico_Shown")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds dgvDatos from the active pedidoautomatico_manual rows for the selected branch, day
    ''' and area. The grid is cleared first so repeated calls do not duplicate rows. Column order
    ''' is: 0 record id, 1 article id, 2 name, 3 cantidad, 4 unit, 5 rango, 6 total, 7 delete flag.
    ''' The total is cantidad / rango, so cantidad 60 with rango 12 shows 5. Because articulorango
    ''' is a LEFT JOIN, an article without a range row gets a null rango and a null total.
    ''' </summary>
    Private Sub CargarInfo()
        Try
            dgvDatos.Rows.Clear()
            Dim Consulta As String = "SELECT id_pedidoautomatico_manual,pa.id_articulo,nombre,cantidad,unidad, rango,(cantidad / rango) AS total, 0 as Eliminar " + _
                "FROM pedidoautomatico_manual pa " + _
                "INNER JOIN articulo a ON pa.id_articulo = a.id_articulo " + _
                "LEFT JOIN articulorango r ON r.id_articulo = pa.id_articulo " + _
                "INNER JOIN unidad u ON a.id_unidad = u.id_unidad AND pa.id_sucursal = " & ComboSucursal.SelectedValue & " " & _
                "AND pa.diapedido = " & ComboDia.SelectedValue & " and id_sucursalpedido = " & ComboArea.SelectedValue & " WHERE " & _
                "pa.status = 1;"
            Dim Dt As DataTable = cnx.DataTable(Consulta)
            ' An empty result leaves the grid empty, because it was already cleared above.
            If Dt.Rows.Count > 0 Then
                For Each Dr As DataRow In Dt.Rows
                    dgvDatos.Rows.Add(Dr(0), Dr(1), Dr(2), Dr(3), Dr(4), Dr(5), Dr(6), Dr(7))
                Next
            End If
            funciones.AlternarColoresGrid(dgvDatos)

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CargarInfo")
        End Try
    End Sub

    ''' <summary>
    ''' Letters, digits, backspace and space typed while the result list has focus are copied into
    ''' txtArticulo. Each copy fires txtArticulo_TextChanged, which re-runs the filtered search, so
    ''' the user keeps narrowing the list without leaving it.
    ''' </summary>
    Private Sub DataGridBusquedaArticulo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaArticulo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticulo.Text = txtArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                ' The length check stops Mid from being given a length of -1 on empty text.
                If txtArticulo.Text.Length <> 0 Then
                    txtArticulo.Text = Mid(txtArticulo.Text, 1, Len(txtArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtArticulo.Text = txtArticulo.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub txtArticulo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtArticulo.TextChanged
        Try

            ' Article candidates come from the inventory of the selected area, so searching is
            ' refused until an area is chosen. Wiping the text re-enters this handler with empty
            ' text, which does nothing because of the check below.
            If ComboArea.SelectedIndex = -1 Then
                If txtArticulo.Text <> "" Then
                    ShowMessage.ShowMsg("Seleccione un Área. Por favor.", ShowMsgImage.Alert)
                    txtArticulo.Text = ""
                    ComboArea.Focus()
                End If
            Else
                ' When BusquedaArt is True, this one change is ignored and the list is not
                ' reopened.
                If Not BusquedaArt Then
                    With mClassArticulo
                        If txtArticulo.Text.Length > 0 Then
                            ' Searches by name through DataTableArticulos(True), then hands focus
                            ' to the result list so keys typed there are forwarded by
                            ' DataGridBusquedaArticulo_KeyPress.
                            .LlenarGrid(DataTableArticulos(True))
                            .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                            .m_DataGridView.Focus()
                            .showList()
                        Else
                            ' Emptying the search text drops the selected article id and passes
                            ' GroupBox1 with False to RecorrerControles.
                            lbl_IDArticulo.Text = ""
                            funciones.RecorrerControles(GroupBox1, False)
                        End If
                    End With
                End If
            End If
            ' Reset on every change, so a True value skips at most one change.
            BusquedaArt = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtArticulo_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the unit and the range for the article in lbl_IDArticulo into _Uni and _Ran, which
    ''' btnAgregar_Click then uses. The range is looked up in order: first the active
    ''' articulorangosucursal row for the selected area, then the active articulorango row (a null
    ''' rango reads as 1), and finally 1 when neither row exists.
    ''' </summary>
    Sub BuscarArticulo()
        Try
            ' With no article id, the previous _Uni and _Ran are kept.
            If lbl_IDArticulo.Text = "" Then Return

            _Uni = cnx.DevolverCAMPO(Me.Name, " select unidad from articulo a inner join unidad u on   (a.id_unidad = u.id_unidad) where id_articulo = " & lbl_IDArticulo.Text & ";")
            _Ran = cnx.DevolverCAMPO(Me.Name, " select rango from articulorangosucursal " _
            & " where id_articulo=" & lbl_IDArticulo.Text & " " _
            & " and id_sucursal=" & ComboArea.SelectedValue & " and status=1;")

            If _Ran.Length = 0 Then
                _Ran = cnx.DevolverCAMPO(Me.Name, "select ifnull(rango,1) from articulorango where id_articulo=" & lbl_IDArticulo.Text & " and status=1;")
                If _Ran.Length > 0 Then
                    _Ran = _Ran
                Else
                    ' The integer 1 is stored into the String field as "1".
                    _Ran = 1
                End If
            Else
                _Ran = _Ran
            End If


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "BuscarArticulo")
        End Try
    End Sub
    ''' <summary>
    ''' Returns purchasable (compra = 1), active inventory articles of the selected area, newest id
    ''' first. Filtrar adds a name match on txtArticulo. On failure the query is logged and the
    ''' empty table created above is returned, so callers always get a table.
    ''' </summary>
    Private Function DataTableArticulos(Optional ByVal Filtrar As Boolean = False) As DataTable
        Dim Dt As New DataTable
        Dim Consulta As String = ""
        Try
            Dim textoFiltrar As String
            If Filtrar Then
                ' Backslashes are doubled before quotes, so the quote doubling is not affected by
                ' the escaping. For example, a name typed as O'Neil becomes O''Neil inside the
                ' LIKE pattern.
                textoFiltrar = " and a.nombre like '%" & txtArticulo.Text.Replace("\", "\\").Replace("'", "''") & "%'"
            Else
                textoFiltrar = ""
            End If

            Consulta = "SELECT i.id_articulo, a.nombre,a.clave " + _
                "FROM inventario i " + _
                "INNER JOIN articulo a ON (i.id_articulo=a.id_articulo) " + _
                "WHERE i.id_sucursal='" & ComboArea.SelectedValue & "' AND i.status=1 " & textoFiltrar & " AND i.compra = 1 ORDER BY i.id_articulo DESC"
            Dt = cnx.DataTable(Consulta)
            Return Dt
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos.. CONSULTA: " + Consulta)
            Return Dt
        End Try
    End Function
    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Appends an unsaved row with an empty record id, which TSGuardar_Click later turns into an
    ''' INSERT. Rows are only added to the grid here; nothing is written until save.
    ''' </summary>
    Private Sub btnAgregar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregar.Click

        If lbl_IDArticulo.Text <> "" Then
            Try
                ' Only the exact texts "" and "0" are rejected here; txtCantidad_KeyPress limits
                ' typing through SoloNumeros.
                If txtCantidad.Text = "" Or txtCantidad.Text = "0" Then
                    ShowMessage.ShowMsg("El campo cantidad es requerido. Favor de Verificar")
                    txtCantidad.Focus()
                    Exit Sub
                End If

                ' The typed amount is multiplied by the range to give cantidad, and the typed
                ' amount itself becomes the total. For example, 5 with a range of 12 stores 60 and
                ' shows 5, which matches CargarInfo's cantidad / rango. If _Ran is empty, the
                ' multiplication throws and the exception is logged.
                dgvDatos.Rows.Add("", lbl_IDArticulo.Text, txtArticulo.Text, txtCantidad.Text * _Ran, _Uni, _
                                  _Ran, txtCantidad.Text, 0)
                Limpiar()
            Catch ex As Exception
                cnx.Log(ex.Message, Me.Name, "btnAgregar_Click")
            End Try
        Else
            ShowMessage.ShowMsg("Es necesario ingresar el articulo. Favor de Verificar.", ShowMsgImage.Alert)
        End If
    End Sub
    ''' <summary>
    ''' Resets the fields used for the next addition. Clearing txtArticulo fires
    ''' txtArticulo_TextChanged, which, with an area selected, also runs the empty-text branch.
    ''' </summary>
    Private Sub Limpiar()
        _Uni = ""
        _Ran = ""
        txtCantidad.Text = ""
        txtArticulo.Text = ""
        lbl_IDArticulo.Text = ""
        dgvDatos.ClearSelection()
        txtArticulo.Focus()
    End Sub
    'Tecla suprimir
    Private Sub dgvDatos_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvDatos.KeyDown
        ' Delete toggles the ELIMINAR flag of the current row between 0 and 1 and paints the row
        ' red while it is marked. The flag only takes effect on save.
        If e.KeyCode = Keys.Delete AndAlso dgvDatos.CurrentRow IsNot Nothing Then
            If dgvDatos.Rows(dgvDatos.CurrentRow.Index).Cells("ELIMINAR").Value = 0 Then
                dgvDatos.CurrentRow.DefaultCellStyle.BackColor = System.Drawing.Color.Red
                dgvDatos.Rows(dgvDatos.CurrentRow.Index).Cells("ELIMINAR").Value = 1
            Else
                dgvDatos.CurrentRow.DefaultCellStyle.BackColor = Control.DefaultBackColor
                dgvDatos.Rows(dgvDatos.CurrentRow.Index).Cells("ELIMINAR").Value = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes every grid row in order: rows with an empty id are inserted and the others updated,
    ''' each with the current branch, area and day. Each statement runs separately, so a failure
    ''' part-way leaves earlier rows written. The catch block then reloads the grid from the
    ''' database.
    ''' </summary>
    Private Sub TSGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSGuardar.Click
        Try
            If dgvDatos.Rows.Count > 0 Then
                Dim Consulta As String
                Dim Estatus As Integer
                For i As Integer = 0 To dgvDatos.Rows.Count - 1
                    ' A new row that is marked for deletion is skipped and never written. In VB an
                    ' empty string compares equal to Nothing, so the "" ids added by
                    ' btnAgregar_Click match here.
                    If dgvDatos.Rows(i).Cells(0).Value = Nothing AndAlso dgvDatos.Rows(i).Cells(7).Value = 1 Then Continue For
                    If dgvDatos.Rows(i).Cells(0).Value = Nothing Then
                        Consulta = "Insert Into pedidoautomatico_manual(id_sucursal, id_articulo, cantidad, " _
                                & "id_sucursalpedido, status, diapedido) Values (" & ComboSucursal.SelectedValue & ", " & dgvDatos.Rows(i).Cells(1).Value & ", " _
                                & ValorCantidad(dgvDatos.Rows(i).Cells(3).Value) & ", " & ComboArea.SelectedValue & ", 1, " _
                                & ComboDia.SelectedValue & ");"
                        cnx.Desconectar()
                    Else
                        ' Marked saved rows are not deleted; they get status 0, and CargarInfo,
                        ' which reads only status = 1, no longer shows them.
                        If dgvDatos.Rows(i).Cells(7).Value = 1 Then
                            Estatus = 0
                        Else
                            Estatus = 1
                        End If
                        ' The update also rewrites area and day from the combos. The WHERE clause
                        ' matches both the record id and the selected branch.
                        Consulta = "Update pedidoautomatico_manual Set id_sucursal = " & ComboSucursal.SelectedValue & ", " _
                                 & "id_articulo = " & dgvDatos.Rows(i).Cells(1).Value & ", " _
                                 & "cantidad = " & ValorCantidad(dgvDatos.Rows(i).Cells(3).Value) & ", " _
                                 & "id_sucursalpedido = " & ComboArea.SelectedValue & ", " _
                                 & "diapedido = " & ComboDia.SelectedValue & ", " _
                                 & "status = " & Estatus & " Where id_pedidoautomatico_manual = " _
                                 & dgvDatos.Rows(i).Cells(0).Value & " And id_sucursal = " & ComboSucursal.SelectedValue
                    End If
                    cnx.manipuladorDatos(Consulta, False)
                    cnx.Desconectar()
                Next
                ShowMessage.ShowMsg("Información Guardada Correctamente", ShowMsgImage.Confirm)
                ' Reloading replaces the empty ids of newly inserted rows with their database ids,
                ' so saving again updates them instead of inserting duplicates.
                CargarInfo()
                Limpiar()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
            CargarInfo()
            ShowMessage.ShowMsg("Surgio un error al intentar guardar la información", ShowMsgImage.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Formats with the invariant culture so the SQL literal always uses a point, for example 12.5.
    ''' Under a culture that formats it as 12,5, the comma would split the column list.
    ''' </summary>
    Private Function ValorCantidad(ByVal valor As Object) As String
        Return Convert.ToDecimal(valor).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Changing the branch, day or area reloads the grid. CargarInfo clears the rows first, so
    ''' unsaved additions and marks are discarded.
    ''' </summary>
    Private Sub ComboSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        CargarInfo()
    End Sub

    Private Sub ComboDia_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboDia.SelectionChangeCommitted
        CargarInfo()
    End Sub
    Private Sub ComboArea_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboArea.SelectionChangeCommitted
        CargarInfo()
    End Sub
    Private Sub TSSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSSalir.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Filters keys while a cell in column 3 is being edited: digits, control keys and at most one
    ''' point are allowed, and anything else is swallowed. A point typed into empty text is replaced
    ''' by SendKeys "0" then ".", which re-enter this handler, giving "0.".
    ''' </summary>
    Private Sub cellTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim Col As Integer = dgvDatos.CurrentCell.ColumnIndex
        Dim tb As TextBox = TryCast(sender, TextBox)
        Try
            If Col = 3 Then
                If tb Is Nothing Then
                    e.Handled = True
                    Exit Sub
                End If
                Dim decimalKeyChar As String = Nothing
                Dim allowDecimal As Boolean, handled As Boolean
                Select Case e.KeyChar
                    Case "."c
                        decimalKeyChar = "."
                        If tb.TextLength = 0 Then
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" & decimalKeyChar & "}")
                            e.Handled = True
                            Exit Sub
                        End If
                        allowDecimal = True
                        handled = True
                    Case Else
                        If Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then
                            handled = True
                        Else
                            e.Handled = True
                            Exit Sub
                        End If
                End Select
                ' When the whole text is selected, it is cleared first so the key replaces it.
                ' Typing "." over a fully selected "12" therefore takes the empty-text path below
                ' and yields "0.".
                If handled And tb.SelectionLength = tb.TextLength Then
                    tb.Text = String.Empty
                End If
                If allowDecimal Then
                    If tb.Text.Length <= 0 And decimalKeyChar = "." Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" & decimalKeyChar & "}")
                        e.Handled = True
                        Exit Sub
                    End If
                    ' A second point is rejected.
                    If tb.Text.IndexOf(decimalKeyChar) >= 0 Then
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
    ''' After quantity is edited, recomputes total as cantidad / rango, for example 60 / 12 = 5. A
    ''' non-numeric value or a zero range leaves the old total in place.
    ''' </summary>
    Private Sub dgvDatos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatos.CellEndEdit
        Dim Col As Integer = dgvDatos.CurrentCell.ColumnIndex
        If Col = 3 Then
            Dim i As Integer = dgvDatos.CurrentRow.Index
            If IsNumeric(dgvDatos.Item(3, i).Value) AndAlso IsNumeric(dgvDatos.Item(5, i).Value) AndAlso Convert.ToDouble(dgvDatos.Item(5, i).Value) <> 0 Then
                dgvDatos.Item(6, i).Value = (dgvDatos.Item(3, i).Value / dgvDatos.Item(5, i).Value)
            End If

        End If
    End Sub
    Private Sub dgvDatos_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvDatos.EditingControlShowing
        Try
            ' Captures the editor so cellTextBox_KeyPress receives its keys. TryCast gives Nothing
            ' for an editor that is not a text box.
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim cellstyle As DataGridViewCellStyle = e.CellStyle
            With cellstyle
                .Font = New Font(cellstyle.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridSurtirPedido_EditingControlShowing")
        End Try
    End Sub
End Class
