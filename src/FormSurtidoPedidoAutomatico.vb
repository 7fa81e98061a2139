''' <summary>
''' Lists each active selling branch (venta = 1, status = 1) with one check column per weekday.
''' Existe decides whether saving updates existing rows or inserts new ones; while updating, a
''' branch that has no row yet gets one inserted.
''' </summary>
Public Class FormSurtidoPedidoAutomatico
    ''' <summary>
    ''' Connection helper shared by every handler. Shown reads through it, the save path writes
    ''' through it, and the catch blocks log through it.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Set to True only inside Shown, and only on the branch where saved rows were found.
    ''' TSGuardar_Click reads it to choose between the update-then-insert path and the insert-only
    ''' path.
    ''' </summary>
    Dim Existe As Boolean = False

    Private Sub FormSurtidoPedidoAutomatico_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Shown also runs again when chkTodo is unticked. Clearing first keeps that reload
            ' from appending a second copy of every branch.
            dgvSurtido.Rows.Clear()
            Dim sqlVerificar As String = "select s.id_sucursal,s.nombre from surtido_pedidoautomatico sp inner join sucursal s on sp.id_sucursal = s.id_sucursal where s.venta = 1 and status = 1;"
            ' When any saved row exists for an active selling branch, the saved days are loaded,
            ' and a branch without a saved row shows all days at 0. Otherwise every branch starts
            ' with all days at 0.
            If cnx.devolverRegistro(Me.Name, sqlVerificar) Then
                ' The left join keeps branches that have no saved row, and ifnull turns their
                ' missing days into 0. The column order is id, name, then Monday through Sunday,
                ' and it must match the grid's column order because rows are added by position.
                Dim sqlCargarInfo As String = "select s.id_sucursal,s.nombre,ifnull(lunes,0),ifnull(martes,0), ifnull(miercoles,0),ifnull(jueves,0),ifnull(viernes,0),ifnull(sabado,0),ifnull(domingo,0) from sucursal s left join surtido_pedidoautomatico sp on sp.id_sucursal = s.id_sucursal where s.venta = 1 and status = 1;"
                Dim data As DataTable = cnx.DataTable(sqlCargarInfo)
                For Each row As DataRow In data.Rows
                    ' Values go in by position, so cells 0 to 8 receive the id, the name and the
                    ' seven day flags exactly as the query selects them.
                    dgvSurtido.Rows.Add(row(0), row(1), row(2), row(3), row(4), row(5), row(6), row(7), row(8))
                Next
                Existe = True
            Else
                Dim sql As String = "Select id_sucursal,nombre from sucursal where venta = 1 and status = 1"
                Dim dt As DataTable = cnx.DataTable(sql)
                If dt.Rows.Count > 0 Then
                    For Each row As DataRow In dt.Rows
                        dgvSurtido.Rows.Add(row(0), row(1), 0, 0, 0, 0, 0, 0, 0)
                    Next
                End If
            End If

            ' Column 1 (the name) is made read-only in every row. Rows are shaded alternately, so
            ' rows 0, 2 and 4 are light blue and rows 1, 3 and 5 are light yellow.
            For i As Integer = 0 To dgvSurtido.Rows.Count - 1
                dgvSurtido.Rows(i).Cells(1).ReadOnly = True
                If i Mod 2 = 0 Then
                    dgvSurtido.Rows(i).DefaultCellStyle.BackColor = Color.LightBlue
                Else
                    dgvSurtido.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
                End If
            Next

        Catch ex As Exception
            ' A failure is only logged, so the grid may be left empty or partly filled with no
            ' message to the user.
            cnx.Log(ex.Message, Me.Name, "FormSurtidoPedidoAutomatico_Shown")
        End Try
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Try
            ' These seven flags are reassigned on every row before use, so no value carries over
            ' from the previous branch.
            Dim Lunes, Martes, Miercoles, Jueves, Viernes, Sabado, Domingo As Integer
            Dim sqlQuery As String

            If Existe = True Then

                For i As Integer = 0 To dgvSurtido.Rows.Count - 1

                    ' Each day cell is reduced to 1 or 0. A cell holding 1 or True gives 1, and
                    ' any other value gives 0, so a cell at 0 or a cell the user unticked is saved
                    ' as 0.
                    If dgvSurtido.Rows(i).Cells("Lunes").Value = 1 Or dgvSurtido.Rows(i).Cells("Lunes").Value = True Then
                        Lunes = 1
                    Else
                        Lunes = 0
                    End If

                    If dgvSurtido.Rows(i).Cells("Martes").Value = 1 Or dgvSurtido.Rows(i).Cells("Martes").Value = True Then
                        Martes = 1
                    Else
                        Martes = 0
                    End If

                    If dgvSurtido.Rows(i).Cells("Miercoles").Value = 1 Or dgvSurtido.Rows(i).Cells("Miercoles").Value = True Then
                        Miercoles = 1
                    Else
                        Miercoles = 0
                    End If

                    If dgvSurtido.Rows(i).Cells("Jueves").Value = 1 Or dgvSurtido.Rows(i).Cells("Jueves").Value = True Then
                        Jueves = 1
                    Else
                        Jueves = 0
                    End If

                    If dgvSurtido.Rows(i).Cells("Viernes").Value = 1 Or dgvSurtido.Rows(i).Cells("Viernes").Value = True Then
                        Viernes = 1
                    Else
                        Viernes = 0
                    End If

                    If dgvSurtido.Rows(i).Cells("Sabado").Value = 1 Or dgvSurtido.Rows(i).Cells("Sabado").Value = True Then
                        Sabado = 1
                    Else
                        Sabado = 0
                    End If

                    If dgvSurtido.Rows(i).Cells("Domingo").Value = 1 Or dgvSurtido.Rows(i).Cells("Domingo").Value = True Then
                        Domingo = 1
                    Else
                        Domingo = 0
                    End If

                    ' The hidden id in column 0 is both set and used to pick the row to change. A
                    ' branch the update finds no row for gets its row inserted.
                    sqlQuery = "Update surtido_pedidoautomatico Set id_sucursal = " & dgvSurtido.Rows(i).Cells(0).Value & ",lunes = " & Lunes & ",Martes = " & Martes & ",Miercoles = " & Miercoles & ",Jueves = " & Jueves & ",Viernes = " & Viernes & ",Sabado = " & Sabado & ",Domingo = " & Domingo & " Where id_sucursal = " & dgvSurtido.Rows(i).Cells(0).Value
                    ' manipuladorDatos returns a count that is compared with 0. Zero means the
                    ' update touched no row, so the branch is inserted. The ?p0 to ?p7
                    ' placeholders are bound in order to the id and the seven flags, Monday first.
                    If cnx.manipuladorDatos(sqlQuery, False) = 0 Then
                        cnx.manipuladorParametros("Insert Into surtido_pedidoautomatico Set id_sucursal = ?p0,lunes = ?p1,Martes = ?p2,Miercoles = ?p3,Jueves = ?p4,Viernes = ?p5,Sabado = ?p6,Domingo = ?p7", dgvSurtido.Rows(i).Cells(0).Value, Lunes, Martes, Miercoles, Jueves, Viernes, Sabado, Domingo)
                    End If
                Next
            Else
                ' Reached when Shown found no saved rows at load time, so each listed branch is
                ' written as a new row.
                For i As Integer = 0 To dgvSurtido.Rows.Count - 1

                    ' Both 1 and True mean ticked. New rows start at 0, and CellContentClick and
                    ' chkTodo write 1.
                    If dgvSurtido.Rows(i).Cells("Lunes").Value = 1 Or dgvSurtido.Rows(i).Cells("Lunes").Value = True Then
                        Lunes = 1
                    Else
                        Lunes = 0
                    End If

                    If dgvSurtido.Rows(i).Cells("Martes").Value = 1 Or dgvSurtido.Rows(i).Cells("Martes").Value = True Then
                        Martes = 1
                    Else
                        Martes = 0
                    End If

                    If dgvSurtido.Rows(i).Cells("Miercoles").Value = 1 Or dgvSurtido.Rows(i).Cells("Miercoles").Value = True Then
                        Miercoles = 1
                    Else
                        Miercoles = 0
                    End If

                    If dgvSurtido.Rows(i).Cells("Jueves").Value = 1 Or dgvSurtido.Rows(i).Cells("Jueves").Value = True Then
                        Jueves = 1
                    Else
                        Jueves = 0
                    End If

                    If dgvSurtido.Rows(i).Cells("Viernes").Value = 1 Or dgvSurtido.Rows(i).Cells("Viernes").Value = True Then
                        Viernes = 1
                    Else
                        Viernes = 0
                    End If

                    If dgvSurtido.Rows(i).Cells("Sabado").Value = 1 Or dgvSurtido.Rows(i).Cells("Sabado").Value = True Then
                        Sabado = 1
                    Else
                        Sabado = 0
                    End If

                    If dgvSurtido.Rows(i).Cells("Domingo").Value = 1 Or dgvSurtido.Rows(i).Cells("Domingo").Value = True Then
                        Domingo = 1
                    Else
                        Domingo = 0
                    End If

                    ' Builds one insert per branch from the id in cell 0 and the seven 0/1 flags.
                    sqlQuery = "Insert Into surtido_pedidoautomatico Set id_sucursal = " & dgvSurtido.Rows(i).Cells(0).Value & ",lunes = " & Lunes & ",Martes = " & Martes & ",Miercoles = " & Miercoles & ",Jueves = " & Jueves & ",Viernes = " & Viernes & ",Sabado = " & Sabado & ",Domingo = " & Domingo
                    cnx.manipuladorDatos(sqlQuery, False)
                Next
            End If
            ' The message and the close run only after every row has been written. An exception in
            ' the loop skips both, logs the error and leaves the form open, while rows already
            ' written stay saved.
            ShowMessage.ShowMsg("Información Guardada Correctamente", ShowMsgImage.Info)
            Me.Close()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try


    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ticking sets every day of every branch to 1. Unticking discards all unsaved changes, because
    ''' it reloads from the database by rerunning Shown.
    ''' </summary>
    Private Sub chkTodo_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodo.CheckedChanged

        If chkTodo.Checked = True Then

            ' With no rows loaded, ticking the box changes nothing.
            If dgvSurtido.Rows.Count > 0 Then
                For i As Integer = 0 To dgvSurtido.Rows.Count - 1
                    dgvSurtido.Rows(i).Cells("Lunes").Value = 1
                    dgvSurtido.Rows(i).Cells("Martes").Value = 1
                    dgvSurtido.Rows(i).Cells("Miercoles").Value = 1
                    dgvSurtido.Rows(i).Cells("Jueves").Value = 1
                    dgvSurtido.Rows(i).Cells("Viernes").Value = 1
                    dgvSurtido.Rows(i).Cells("Sabado").Value = 1
                    dgvSurtido.Rows(i).Cells("Domingo").Value = 1
                Next
            End If

        Else
            ' Rerunning Shown clears the grid and queries again, so the grid returns to whatever
            ' is saved. With no saved rows, every day returns to 0.
            FormSurtidoPedidoAutomatico_Shown(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Each click on cell content flips that cell between 0 and 1. This is what gives a day cell
    ''' the 1 that the save path later reads.
    ''' </summary>
    Private Sub dgvSurtido_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSurtido.CellContentClick
        Dim Columna As Integer = e.ColumnIndex
        Dim Fila As Integer = e.RowIndex

        ' Column 1 (the name) is skipped. Fila is -1 for a click on the header row, so that click
        ' is skipped too.
        If Columna <> 1 AndAlso Fila >= 0 Then
            ' A cell at 1 or True becomes 0, and anything else becomes 1. For example, a cell at 0
            ' becomes 1 on the first click and 0 again on the second.
            If dgvSurtido.Rows(Fila).Cells(Columna).Value = 1 Or dgvSurtido.Rows(Fila).Cells(Columna).Value = True Then
                dgvSurtido.Rows(Fila).Cells(Columna).Value = 0
            Else
                dgvSurtido.Rows(Fila).Cells(Columna).Value = 1
            End If
        End If


    End Sub
End Class
