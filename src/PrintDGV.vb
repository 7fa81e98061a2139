Imports System.Drawing.Printing
''' <summary>
''' Prints a grid on the default printer: its column headers, then each row, one line each, the columns side by side
''' at the widths they have on screen, over as many pages as it takes.
''' </summary>
Public Module PrintDGV

    Public Sub PRINT_DATAGRIDVIEW(ByVal grid As DataGridView)
        Dim documento As New PrintDocument
        Dim fila As Integer = -1
        AddHandler documento.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                            Dim fuente As New Font("Arial", 8)
                                            Dim y As Single = e.MarginBounds.Top
                                            Do While fila < grid.Rows.Count AndAlso y + fuente.Height <= e.MarginBounds.Bottom
                                                Dim x As Single = e.MarginBounds.Left
                                                For Each columna As DataGridViewColumn In grid.Columns
                                                    If columna.Visible Then
                                                        Dim texto As String = If(fila < 0, columna.HeaderText, Convert.ToString(grid.Rows(fila).Cells(columna.Index).FormattedValue))
                                                        e.Graphics.DrawString(texto, fuente, Brushes.Black, New RectangleF(x, y, columna.Width, fuente.Height))
                                                        x += columna.Width
                                                    End If
                                                Next
                                                y += fuente.Height
                                                fila += 1
                                            Loop
                                            e.HasMorePages = fila < grid.Rows.Count
                                        End Sub
        documento.Print()
    End Sub

End Module
