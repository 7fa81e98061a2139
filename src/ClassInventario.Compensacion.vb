' Loads a compensation inventory for one branch and date range into a DataGridView, then formats
' it. The method runs a stored procedure and reads its temporary result table in one batch. It
' appends a TOTALES row and colours date-headed columns by sign. It then freezes, hides and aligns
' columns by fixed position and turns off sorting. On any exception it logs, clears the grid and
' shows the message.
Imports WindowsApplication1.ClassConexion
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Partial Public Class ClassInventario

    Sub ConsultaInventarioNuevo(ByVal grid As DataGridView, ByVal fechainicio As String, ByVal fechaFin As String, ByVal sucursal As Integer, Optional ByVal condicion As String = "")
        Dim tabla As New DataTable("Compensacion")
        Dim fechainicioletra As Date
        Dim fechaFinletra As Date
        Dim sql As String = ""
        Dim i As String = ""
        Dim columna As Integer = 5
        Dim n As Integer
        Dim totalG As Double = 0
        Dim aux As Integer = 0


        Try
            n = sucursal
            ' If the start date is after the end date nothing runs and the grid keeps what it
            ' showed; an unparsable date throws, is logged, clears the grid and is shown to the user.
            If Convert.ToDateTime(fechainicio) <= Convert.ToDateTime(fechaFin) Then
                fechainicioletra = Convert.ToDateTime(fechainicio)
                fechaFinletra = Convert.ToDateTime(fechaFin)
                ' The batch needs PACInvCompensacion to fill TMPGRID; the SELECT returns it to
                ' cnx.DataTable and the DROP then removes it.
                tabla = cnx.DataTable("CALL PACInvCompensacion('" & funciones.ConvertirFechaaMysql(fechainicioletra) & "','" & funciones.ConvertirFechaaMysql(fechaFinletra) & "'," & sucursal & ");  SELECT * FROM TMPGRID;  DROP TABLE IF EXISTS `TMPGRID`;")
                If tabla.Rows.Count > 0 Then
                    ' The TOTALES row is added only when results exist, and only NOMBRE is set, so
                    ' its other cells stay empty and are skipped by the colouring loop below.
                    tabla.Rows.Add()
                    tabla.Rows(tabla.Rows.Count - 1).Item("NOMBRE") = "TOTALES"
                End If
                grid.DataSource = tabla

                For Each cadafila As DataGridViewTextBoxColumn In grid.Columns
                    ' Only columns whose header text parses as a date are treated as per-day
                    ' amounts.
                    If IsDate(cadafila.HeaderText) Then
                        For Each filas As DataGridViewRow In grid.Rows
                            If Not filas.Cells(cadafila.Index).Value Is DBNull.Value And Not filas.Cells(cadafila.Index).Value Is Nothing Then
                                filas.Cells(cadafila.Index).Style.ForeColor = Color.Black
                                ' Nonzero values get white text on a coloured background, and zero
                                ' keeps black text on the default background. For example, -3
                                ' shows white on OrangeRed and 5 shows white on Green.
                                If filas.Cells(cadafila.Index).Value <> 0 Then


                                    filas.Cells(cadafila.Index).Style.ForeColor = Color.White
                                End If
                                If filas.Cells(cadafila.Index).Value < 0 Then
                                    filas.Cells(cadafila.Index).Style.BackColor = Color.OrangeRed
                                End If

                                If filas.Cells(cadafila.Index).Value > 0 Then
                                    filas.Cells(cadafila.Index).Style.BackColor = Color.Green
                                End If
                            End If
                        Next
                    End If
                Next

                With grid
                    If .RowCount > 0 Then
                        ' Columns are addressed by position, so the result must have at least five
                        ' columns: 0 is hidden and frozen, 1 and 2 are frozen, and 4 is hidden.
                        .Columns(0).Visible = False
                        .Columns(0).Frozen = True
                        .Columns(1).Frozen = True
                        .Columns(2).Frozen = True
                        .Columns(2).MinimumWidth = 250
                        .Columns(4).Visible = False
                        .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                        .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                        While columna <= .Columns.Count - 2
                            .Columns(columna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            columna = columna + 1
                        End While

                        ' n, which held the branch, is reused as the counter; blocking sorting on
                        ' every column keeps the TOTALES row last.
                        n = 0
                        While n <= .Columns.Count - 1
                            .Columns(n).SortMode = DataGridViewColumnSortMode.NotSortable

                            n = n + 1
                        End While

                    End If
                End With
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassInventario", "ConsultaInventarioNuevo()")
            grid.DataSource = Nothing
            MessageBox.Show(ex.Message, "ConsultaInventarioNuevo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
