' Loads the active inventory articles for one branch into a grid with their minimum and maximum
' ranges and a selection checkbox, and saves the user's changes. Edits and checkbox clicks mark a
' row through its Modificado cell. The save button then checks each marked row, writes it to
' minimoarticulo and reloads the grid. Typing in the search box reloads the grid on every change.
' The grid and the single cnx connection are shared by all handlers, and each query ends with
' Desconectar.
Imports MySql.Data.MySqlClient

Public Class FormMinimosInventarios
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub FormMinimosInventarios_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        llenarRegristros()
    End Sub
    ''' <summary>
    ''' With busqueda True, the article name filter comes from txtArticulo and is escaped before it
    ''' is added to the SQL. Clearing the rows first means repeated calls replace the grid instead
    ''' of appending to it.
    ''' </summary>
    Private Sub llenarRegristros(Optional busqueda As Boolean = False)
        Dim dr As MySqlDataReader
        Dim strsql As String
        Dim filter As String = ""

        If busqueda Then
            filter = " AND a.nombre LIKE '%" & MySqlHelper.EscapeString(txtArticulo.Text) & "%'"
        End If

        gridArticulos.Rows.Clear()

        ' The LEFT JOIN keeps articles that have no minimoarticulo row yet. They come back with
        ' seleccion defaulting to 1 and null ranges. The seven selected columns are copied by
        ' position into grid columns 0 to 6, so their order must match the grid.
        strsql = "SELECT CAST(IFNULL(m.seleccion, 1) AS UNSIGNED) AS seleccione,a.id_articulo,a.nombre,u.unidad ,ar.rango,m.rangominimo,m.rangomaximo " &
                 "FROM inventario i " &
                 "LEFT JOIN minimoarticulo m ON m.id_articulo = i.id_articulo " &
                 "INNER JOIN articulo a ON a.id_articulo = i.id_articulo " &
                 "INNER JOIN unidad u ON u.id_unidad = a.id_unidad INNER JOIN articulorango ar ON ar.id_articulo = a.id_articulo " &
                 "WHERE i.id_sucursal = 16 AND i.status = 1" &
                 filter

        dr = cnx.consulta(strsql)

        While dr.Read
            gridArticulos.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6))
        End While

        gridArticulos.ClearSelection()
        ' The reader is closed before Desconectar so the connection is not dropped while the
        ' reader is still open.
        dr.Close()

        cnx.Desconectar()
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()

    End Sub

    Private Sub gridArticulos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles gridArticulos.CellEndEdit
        Dim column As Integer = gridArticulos.CurrentCell.ColumnIndex
        Dim columnName As String = gridArticulos.Columns(gridArticulos.CurrentCell.ColumnIndex).Name

        If columnName = "RangoMinimo" Or columnName = "RangoMaximo" Then

            Dim RangoMinimo As DataGridViewCell = gridArticulos.Rows(e.RowIndex).Cells("rangominimo")
            Dim RangoMaximo As DataGridViewCell = gridArticulos.Rows(e.RowIndex).Cells("rangomaximo")
            ' A row is unflagged (0) only when both range cells are non-DBNull and compare equal
            ' to Nothing, which is true for an empty string. A DBNull in either cell flags the row
            ' (1), and so does a non-empty minimum. When the minimum is empty and the maximum
            ' holds a value, the flag keeps its previous value.
            If RangoMinimo.Value IsNot DBNull.Value Then
                If RangoMinimo.Value = Nothing Then
                    If RangoMaximo.Value IsNot DBNull.Value Then
                        If RangoMaximo.Value = Nothing Then
                            Dim Modificado As DataGridViewCell = gridArticulos.Rows(e.RowIndex).Cells("Modificado")
                            Modificado.Value = 0
                        End If
                    Else
                        Dim Modificado As DataGridViewCell = gridArticulos.Rows(e.RowIndex).Cells("Modificado")
                        Modificado.Value = 1

                    End If
                Else

                    Dim Modificado As DataGridViewCell = gridArticulos.Rows(e.RowIndex).Cells("Modificado")
                    Modificado.Value = 1

                End If
            Else
                Dim Modificado As DataGridViewCell = gridArticulos.Rows(e.RowIndex).Cells("Modificado")
                Modificado.Value = 1

            End If

        End If
    End Sub

    ''' <summary>
    ''' Column 0 is the seleccion checkbox. The grid toggles it and the click flags the row so the
    ''' save loop picks it up.
    ''' </summary>
    Private Sub gridArticulos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridArticulos.CellClick
        If e.RowIndex >= 0 AndAlso gridArticulos.CurrentCell.ColumnIndex = 0 Then
            Dim Modificado As DataGridViewCell = gridArticulos.Rows(e.RowIndex).Cells("Modificado")
            Modificado.Value = 1

        End If
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim success As Boolean = True
        Dim i As Integer

        For i = 0 To gridArticulos.Rows.Count - 1

            ' A Modificado cell that was never set holds Nothing, and Nothing = 0 is True in VB,
            ' so untouched rows are skipped.
            If gridArticulos.Rows(i).Cells("modificado").Value = 0 Then
                Continue For
            End If

            ' The first marked row with a blank minimum, a blank maximum, or a minimum above its
            ' maximum stops the whole loop with a message. For example, minimum 5 and maximum 3
            ' triggers the range message. Rows saved before that point stay saved, and the grid is
            ' not reloaded.
            If gridArticulos.Rows(i).Cells("rangominimo").Value.ToString() <> "" Then

                If gridArticulos.Rows(i).Cells("rangomaximo").Value.ToString() <> "" Then


                    If CDec(gridArticulos.Rows(i).Cells("rangominimo").Value) > CDec(gridArticulos.Rows(i).Cells("rangomaximo").Value) Then
                        ShowMessage.ShowMsg("EL RANGO MAXIMO NO PUEDE SER MENOR QUE EL RANGO MINIMO.")

                        Return

                    End If

                    ' The call comes before AndAlso success, so every valid row is still written
                    ' after an earlier row fails, and success stays False once any write fails.
                    success = guardarArticulo(gridArticulos.Rows(i).Cells("seleccion").Value, gridArticulos.Rows(i).Cells("id_articulo").Value, gridArticulos.Rows(i).Cells("rangominimo").Value, gridArticulos.Rows(i).Cells("rangomaximo").Value) AndAlso success

                Else
                    ShowMessage.ShowMsg("SE DEBE ESCRIBIR EL MAXIMO DEL ARTICULO")
                    Return

                End If
            Else
                ShowMessage.ShowMsg("SE DEBE ESCRIBIR EL MINIMO DEL ARTICULO")
                Return

            End If

        Next


        If success = False Then
            ShowMessage.ShowMsg("HA OCURRIDO UN PROBLEMA AL MOMENTO DE GUARDAR LA INFORMACION. PORFAVOR CONTACTE AL DEPARTAMENTO DE SISTEMAS. GRACIAS")
            Return
        Else

            ' Reloading rebuilds every row, which leaves all Modificado cells unset again for the
            ' next save.
            llenarRegristros()

        End If


    End Sub
    ''' <summary>
    ''' Tries an UPDATE first. When manipuladorDatos returns 0, it falls back to a parameterized
    ''' INSERT. Any exception is logged with the form name and this method's name, and the method
    ''' returns False instead of throwing.
    ''' </summary>
    Private Function guardarArticulo(ByVal seleccion As Boolean, ByVal idArticulo As String, ByVal minimo As String, ByVal maximo As String) As Boolean


        Try
            ' CInt(True) is -1 in VB, so Math.Abs stores 1 for checked and 0 for unchecked. An
            ' article with no minimoarticulo row gets one from the insert below.
            Dim updateSelected As String = "UPDATE minimoarticulo SET seleccion = '" & Math.Abs(CInt(seleccion)) & "',rangominimo = '" & MySqlHelper.EscapeString(minimo) & "', rangomaximo = '" & MySqlHelper.EscapeString(maximo) & "' WHERE id_articulo = '" & MySqlHelper.EscapeString(idArticulo) & "'"
            If cnx.manipuladorDatos(updateSelected, False) = 0 Then
                cnx.manipuladorParametros("INSERT INTO minimoarticulo SET id_articulo = ?p0, seleccion = ?p1, rangominimo = ?p2, rangomaximo = ?p3", idArticulo, Math.Abs(CInt(seleccion)), minimo, maximo)
            End If
            guardarArticulo = True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "guardarArticulo")
            guardarArticulo = False
        End Try
    End Function
    ''' <summary>
    ''' Detaching the handler keeps the EndEdit call below from re-entering it. Committing straight
    ''' away lets the checkbox value be read before focus leaves the cell.
    ''' </summary>
    Private Sub DataGridView1SelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridArticulos.CurrentCellDirtyStateChanged
        ' Disconnecting this event handler.
        RemoveHandler gridArticulos.CurrentCellDirtyStateChanged, New System.EventHandler(AddressOf DataGridView1SelectAll_CurrentCellDirtyStateChanged)

        'Checking whether the current cell is a checkbox cell or not.
        If TypeOf gridArticulos.CurrentCell Is DataGridViewCheckBoxCell Then
            'Commits the current cell value.
            'Otherwise the value change will not be visible till you navigate away from the particular cell.

            gridArticulos.EndEdit()

            'Reading the value of the current dirty cell(i.e, the checkbox that been clicked.)
            Dim CheckBoxValue As Boolean = CBool(gridArticulos.CurrentCell.Value)

        End If

        'Connecting the event handler again.
        AddHandler gridArticulos.CurrentCellDirtyStateChanged, New System.EventHandler(AddressOf DataGridView1SelectAll_CurrentCellDirtyStateChanged)
    End Sub
    
    Private Sub gridArticulos_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles gridArticulos.CellEnter

    End Sub

    ''' <summary>
    ''' Each keystroke queries the database again and clears the grid, so unsaved range edits are
    ''' lost.
    ''' </summary>
    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        llenarRegristros(True)
    End Sub

    Private Sub gridArticulos_KeyDown(sender As Object, e As KeyEventArgs) Handles gridArticulos.KeyDown
        Dim columnName As String = gridArticulos.Columns(gridArticulos.CurrentCell.ColumnIndex).Name

        If columnName = "RangoMinimo" Or columnName = "RangoMaximo" Then

            ' Delete writes an empty string, which leaves the cell blank and makes the save loop
            ' reject that row until a value is typed.
            If e.KeyCode = Keys.Delete Then
                gridArticulos.Rows(gridArticulos.CurrentCell.RowIndex).Cells(gridArticulos.CurrentCell.ColumnIndex).Value = ""
            End If


        End If
    End Sub

    Private Sub gridArticulos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles gridArticulos.KeyPress

        ' Runs for every key typed in any grid cell, not only in the range columns.
        funciones.SoloNumeros(e)

    End Sub
End Class
