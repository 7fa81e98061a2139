' Builds a per-branch bread order for three upcoming days and shows it in the form's grid. The
' weekday of the picked date chooses those three days. A query averages four weeks of past
' movements of one article per branch and day. On Wednesday or Friday, the previous day's physical
' inventory is then subtracted. Totals are rounded, converted to bags of six, and the FOOD TRUCK
' row is merged into BICENTENARIO before binding.
Imports System.Drawing.Printing
Imports System.Data.OleDb

Partial Public Class FormReportePedidoPan
    Inherits System.Windows.Forms.Form

    Private Sub panColchon3()
        Try

            Dim total As String = "0"

            Dim dias(2) As String
            Dim numDias(2) As Integer
            Dim fecha As String = funciones.ConvertirFechaaMysql(dtpFecha.Value)
            ' DayOfWeek.ToString yields the English enum name, which the Select Case below
            ' compares against.
            Dim ultima As String = (dtpFecha.Value.DayOfWeek).ToString

            Dim filtrar As DataRow()

            Dim resta As DataRow
            Dim query As String

            Dim lastRowIndex As Integer
            ' numDias follow MySQL DAYOFWEEK numbering (1 = Sunday). Any day other than Saturday,
            ' Wednesday or Friday returns before the wait splash starts.
            Select Case ultima
                Case "Saturday"
                    numDias = {2, 3, 4}
                    dias = {"LUNES", "MARTES", "MIERCOLES"}
                    lastRowIndex = 4
                Case "Wednesday"
                    numDias = {4, 5, 6}
                    dias = {"MIERCOLES", "JUEVES", "VIERNES"}
                    lastRowIndex = 2
                Case "Friday"
                    numDias = {6, 7, 1}
                    dias = {"VIERNES", "SABADO", "DOMINGO"}
                    lastRowIndex = 2
                Case Else
                    ShowMessage.ShowMsg("No se puede realizar pedido el dia seleccionado.")
                    Return
            End Select

            formulario = Me
            Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()

            ' The window runs from 28 days before the date to 7 days before plus lastRowIndex. For
            ' a Saturday it ends on the previous Wednesday, covering four of each chosen weekday.
            ' CEIL of the sum over 4 is a weekly average rounded up, e.g. 42/4 = 10.5 becomes 11.
            query = "SELECT
s.nombre AS SUCURSAL,
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & numDias(0) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & dias(0) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & numDias(1) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & dias(1) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & numDias(2) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & dias(2) & "
FROM inventariomovimiento i
INNER JOIN inventariomovimientodetalle id ON i.id_inventariomovimiento = id.id_inventariomovimiento
AND i.id_sucursal = id.id_inventariomovimientosucursal
INNER JOIN sucursal s ON i.id_sucursal = s.id_sucursal
WHERE i.status = 1 And id.status = 1 And s.status = 1
AND i.id_tipomovimientoinventario = 15
AND id.id_articulo = 217
AND DATE(i.fechaalta) BETWEEN (DATE_SUB('" & fecha & "', INTERVAL 28 DAY)) AND (DATE_ADD(DATE_SUB('" & fecha & "', INTERVAL 7 DAY), INTERVAL " & lastRowIndex & " DAY))
GROUP BY i.id_Sucursal"

            informacion = cnx.DataTable(query)
            ' The new columns land at indexes 4 and 5, after SUCURSAL and the three day columns
            ' that later code reads by position.
            informacion.Columns.Add("TOTAL PEDIDO PAN", GetType(Double))
            informacion.Columns.Add("TOTAL PEDIDO BOLSAS", GetType(String))

            If ultima <> "Saturday" Then
                ' The zero-valued half of the union gives every active selling branch except id 26
                ' a row, so branches without a count sum to 0.
                query = "SELECT ID, SUCURSAL, SUM(INVENTARIO) AS INVENTARIO FROM
(SELECT
s.id_sucursal AS ID,
s.nombre AS SUCURSAL,
0 AS INVENTARIO
FROM sucursal s
WHERE s.status = 1 AND s.venta = 1 AND s.id_sucursal <> 26
UNION ALL
SELECT
s.id_sucursal AS ID,
s.nombre AS SUCURSAL,
ROUND(i.fisico) AS INVENTARIO
FROM inventariofisico i
INNER JOIN sucursal s ON i.id_sucursal = s.id_sucursal
WHERE i.status = 1 AND s.status = 1 AND s.venta = 1
AND s.id_sucursal <> 26
AND i.id_articulo = 217
AND DATE(i.fechaalta) = DATE_SUB('" & fecha & "', INTERVAL 1 DAY)) AS INVENTARIO GROUP BY SUCURSAL ORDER BY ID"
                inventario = cnx.DataTable(query)
                ' Dropping ID leaves SUCURSAL at 0 and INVENTARIO at 1, which the filtrar(0)(1)
                ' lookups rely on.
                inventario.Columns.RemoveAt(0)

                ' Equal row counts are taken as the previous day's inventory being present;
                ' otherwise the splash is removed and the order refused.
                If informacion.Rows.Count = inventario.Rows.Count Then
                    For Each resta In informacion.Rows
                        filtrar = inventario.Select("SUCURSAL = '" & resta(0) & "'")
                        If filtrar.Length > 0 Then
                            ' Column 1 becomes the leftover after the first day: inventory minus
                            ' that day's average.
                            resta(1) = filtrar(0)(1) - resta(1)

                            ' E.g. inventory 10, first day 6, next days 5 and 7 leaves 4 over. If
                            ' RedondeoPan(12) returns 12, the order is 12 * 1.5 - 4 = 14.
                            resta(4) = RedondeoPan(resta(2) + resta(3)) * 1.5
                            resta(4) = resta(4) - resta(1)

                        End If
                    Next

                Else
                    funciones.quitarSplashEspera()
                    ShowMessage.ShowMsg("Falta inventario del dia " & funciones.ConvertirFechaaMysql(dtpFecha.Value.AddDays(-1)) & ".")
                    Return

                End If

            Else
                ' On Saturday no inventory is used; the order is the plain sum of the three
                ' averages.
                For Each resta In informacion.Rows
                    resta(4) = resta(1) + resta(2) + resta(3)
                Next

            End If


            ' Positive orders pass through RedondeoPan; zero or negative ones are only rounded to
            ' whole numbers.
            For Each row As DataRow In informacion.Rows
                If row(4) > 0 Then
                    row(4) = RedondeoPan(row(4))
                Else
                    row(4) = Math.Round(row(4))
                End If
                Dim y As Integer = Convert.ToInt32(row(4))
            Next
            ' Bags are the order over six, e.g. 14 / 6 ≈ 2.33. Non-positive orders get text
            ' instead, which the String column allows.
            For Each row As DataRow In informacion.Rows
                If row(4) > 0 Then
                    row(5) = row(4) / 6
                Else
                    row(5) = "No se necesita pan"
                End If
            Next
            ' A previous-day count of zero or less overrides the bag figure with "Sin inventario".
            If ultima <> "Saturday" Then
                For Each row As DataRow In informacion.Rows
                    filtrar = inventario.Select("SUCURSAL = '" & row(0) & "'")

                    If filtrar.Length > 0 Then
                        If filtrar(0)(1) <= 0 Then
                            row(5) = "Sin inventario"
                        End If

                    End If
                Next
            End If
            ' Removing index 1 three times drops the day columns, leaving SUCURSAL, pan at 1 and
            ' bags at 2.
            informacion.Columns.RemoveAt(1)
            informacion.Columns.RemoveAt(1)
            informacion.Columns.RemoveAt(1)

            ' total keeps the FOOD TRUCK bag value as text ("0", its number, or "Sin inventario"),
            ' staying "0" if that row is absent.
            For Each row As DataRow In informacion.Rows
                If row(0) = "FOOD TRUCK" Then
                    If row(2) = "No se necesita pan" Then
                        total = "0"
                    ElseIf row(2) <> "Sin inventario" Then
                        total = row(2)
                    Else
                        total = "Sin inventario"
                    End If
                End If
            Next
            ' BICENTENARIO absorbs the FOOD TRUCK bags and pan is recomputed as bags times six,
            ' e.g. 3 + 2 = 5 bags gives 30.
            For Each row As DataRow In informacion.Rows
                If row(0) = "BICENTENARIO" Then
                    row(0) = "BICENTENARIO/FOOD TRUCK"
                    If row(2) <> "Sin inventario" Then
                        If total <> "Sin inventario" Then
                            ' "No se necesita pan" is reset to "0" first so the food truck's
                            ' amount can be added to it.
                            If row(2) = "No se necesita pan" AndAlso CInt(total) > 0 Then
                                row(2) = "0"
                            End If
                            If row(2) <> "No se necesita pan" Then
                                row(2) += CInt(total)
                                row(1) = row(2) * 6
                            End If
                        Else
                            row(0) += " *FT sin inventario"
                        End If
                    Else
                        ' With only BICENTENARIO lacking inventory, the food truck's figure alone
                        ' becomes the order and the name notes it.
                        If total <> "Sin inventario" Then
                            row(0) += " *BC sin inventario"
                            row(2) = CInt(total)
                            row(1) = row(2) * 6
                        Else
                            row(2) = "Sin inventario"
                        End If
                    End If
                End If


                If row(0) = "FOOD TRUCK" Then
                    ' The row is removed only after its value was copied above; AcceptChanges then
                    ' commits this deletion and the edits before binding.
                    row.Delete()
                End If
            Next
            informacion.AcceptChanges()
            dgvPedido.DataSource = informacion
            With dgvPedido
                .RowHeadersVisible = False
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                ' Name and pan columns are locked; the bag column stays editable.
                .Columns(0).ReadOnly = True
                .Columns(1).ReadOnly = True
                .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            funciones.AlternarColoresGrid(dgvPedido)

        Catch ex As Exception
            ' Errors are logged, the grid is cleared and a message is shown.
            dgvPedido.DataSource = Nothing
            ' The error is logged with the form name and "Buscar" as context.
            cnx.Log(ex.Message, Name, "Buscar")
            ShowMessage.ShowMsg("No se pudo generar el pedido: " & ex.Message)
        End Try

        ' Reached after success or a caught error, so the splash started above is cleared in both
        ' cases.
        funciones.quitarSplashEspera()

    End Sub

End Class
