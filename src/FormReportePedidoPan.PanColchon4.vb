' Builds a bread order table for each branch from four-week sales averages of article 217 and
' shows it in dgvPedido. The selected date picks three target weekdays and how far the sales
' window reaches. For Wednesday and Friday orders, the previous day's physical stock is
' subtracted. For Saturday orders, the three averages are simply added. Pieces are turned into
' bags of six, the FOOD TRUCK row is merged into BICENTENARIO, and a wait splash is shown from
' before the first query until the end.
Imports MySql.Data.MySqlClient
Partial Public Class FormReportePedidoPan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the SQL text for both queries in PanColchon4, so each query overwrites the previous
    ''' text before cnx.DataTable runs it.
    ''' </summary>
    Dim sql As String

    Private Sub PanColchon4()
        Try
            Dim fecha As String = ""
            Dim dia As String = ""

            Dim InventarioRow As DataRow()


            ' The numbers follow MySQL DAYOFWEEK, where 1 is Sunday and 7 is Saturday.
            Dim DiasArray() As Integer = {}
            Dim DiasNomrbeArray() As String = {}
            ' Number of days added to the window end, which sits seven days before the selected
            ' date, so the window holds exactly four of each target weekday.
            Dim DiasPromedio As Integer = 0
            Dim numerocolumnas As String = "0"

            fecha = funciones.ConvertirFechaaMysql(dtpFecha.Value)
            dia = dtpFecha.Value.DayOfWeek.ToString

            ' Any other weekday returns here, before the form is disabled or the splash worker
            ' starts.
            Select Case dia

                Case "Saturday"
                    Dim DiasArray2() As Integer = {2, 3, 4}
                    DiasArray = DiasArray2
                    Dim DiasNomrbeArray2() As String = {"LUNES", "MARTES", "MIERCOLES"}
                    DiasNomrbeArray = DiasNomrbeArray2
                    DiasPromedio = 4

                Case "Wednesday"
                    Dim DiasArray2() As Integer = {4, 5, 6}
                    DiasArray = DiasArray2
                    Dim DiasNomrbeArray2() As String = {"MIERCOLES", "JUEVES", "VIERNES"}
                    DiasNomrbeArray = DiasNomrbeArray2
                    DiasPromedio = 2

                Case "Friday"
                    Dim DiasArray2() As Integer = {6, 7, 1}
                    DiasArray = DiasArray2
                    Dim DiasNomrbeArray2() As String = {"VIERNES", "SABADO", "DOMINGO"}
                    DiasNomrbeArray = DiasNomrbeArray2
                    DiasPromedio = 2

                Case Else
                    ShowMessage.ShowMsg("No se puede realizar pedido el día seleccionado.")
                    Exit Sub

            End Select


            formulario = Me
            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()

            ' Each day column is the total quantity for that weekday in the window, divided by 4
            ' and rounded up. For a Wednesday order the window runs from 28 to 5 days back,
            ' covering four Wednesdays, four Thursdays and four Fridays. Branches with no matching
            ' movements get no row.
            sql = "SELECT
s.nombre AS SUCURSAL,
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & DiasArray(0) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & DiasNomrbeArray(0) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & DiasArray(1) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & DiasNomrbeArray(1) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & DiasArray(2) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & DiasNomrbeArray(2) & "
FROM inventariomovimiento i
INNER JOIN inventariomovimientodetalle id ON i.id_inventariomovimiento = id.id_inventariomovimiento
AND i.id_sucursal = id.id_inventariomovimientosucursal
INNER JOIN sucursal s ON i.id_sucursal = s.id_sucursal
WHERE i.status = 1 And id.status = 1 And s.status = 1
AND i.id_tipomovimientoinventario = 15
AND id.id_articulo = 217
AND DATE(i.fechaalta) BETWEEN (DATE_SUB('" & fecha & "', INTERVAL 28 DAY)) AND (DATE_ADD(DATE_SUB('" & fecha & "', INTERVAL 7 DAY), INTERVAL " & DiasPromedio & " DAY))
GROUP BY i.id_Sucursal"

            informacion = cnx.DataTable(sql)
            ' Resulting columns are 0 branch, 1 to 3 days, 4 pieces and 5 bags. Bags are stored as
            ' text so the column can also hold status words.
            informacion.Columns.Add("TOTAL PEDIDO PAN", GetType(Double))
            informacion.Columns.Add("TOTAL PEDIDO BOLSAS", GetType(String))

            If dia <> "Saturday" Then

                ' The zero-inventory rows ensure every active selling branch except 26 appears
                ' once, even if it has no count for the day before.
                sql = "SELECT ID, SUCURSAL, SUM(INVENTARIO) AS INVENTARIO FROM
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

                inventario = cnx.DataTable(sql)
                ' Compares only row counts, on the assumption that both tables list the same
                ' branches.
                If informacion.Rows.Count = inventario.Rows.Count Then

                    For Each Sucursal In informacion.Rows

                        ' Rows are matched by branch name, not by ID.
                        InventarioRow = inventario.Select("SUCURSAL = '" & Sucursal(0) & "'")

                        If InventarioRow.Length > 0 Then
                            ' Day-1 average is replaced by the stock left after that day's
                            ' expected sales.
                            Sucursal(1) = InventarioRow(0)(2) - Sucursal(1)
                            ' For example, with 25 in stock, a day-1 average of 10 and RedondeoPan
                            ' returning 20, the result is 20 × 1.5 − 15 = 15.
                            Sucursal(4) = RedondeoPan(Sucursal(2) + Sucursal(3)) * 1.5
                            Sucursal(4) = Sucursal(4) - Sucursal(1)
                        End If

                    Next

                Else
                    ' The splash is removed here because Exit Sub skips the final call.
                    funciones.quitarSplashEspera()
                    ShowMessage.ShowMsg("Falta inventario del día " & funciones.ConvertirFechaaMysql(dtpFecha.Value.AddDays(-1)) & ".")
                    Exit Sub

                End If

            Else

                For Each Sucursal In informacion.Rows

                    ' On Saturday orders, no stock is subtracted.
                    Sucursal(4) = Sucursal(1) + Sucursal(2) + Sucursal(3)

                Next

            End If

            For Each Sucursal In informacion.Rows
                If Sucursal(4) > 0 Then
                    Sucursal(4) = RedondeoPan(Sucursal(4))
                    ' For example, 30 pieces become 5 bags.
                    Sucursal(5) = Sucursal(4) / 6

                Else
                    Sucursal(4) = Math.Round(Sucursal(4))
                    Sucursal(5) = "No se necesita"

                End If
            Next

            If dia <> "Saturday" Then

                For Each sucursal In informacion.Rows
                    InventarioRow = inventario.Select("SUCURSAL = '" & sucursal(0) & "'")

                    If InventarioRow.Length > 0 Then
                        ' A zero or negative count from the day before overrides the bag value
                        ' with a status.
                        If InventarioRow(0)(2) <= 0 Then
                            sucursal(5) = "Sin inventario"
                        End If
                    End If

                Next

            End If

            ' Removes the three day columns, leaving 0 branch, 1 pieces and 2 bags.
            informacion.Columns.RemoveAt(1)
            informacion.Columns.RemoveAt(1)
            informacion.Columns.RemoveAt(1)

            For Each sucursal In informacion.Rows
                If sucursal(0) = "FOOD TRUCK" Then
                    If sucursal(2) <> "Sin inventario" Then
                        ' numerocolumnas keeps the Food Truck bag count as text, "0" when none are
                        ' needed, or "Sin inventario". It stays "0" if there is no Food Truck row.
                        numerocolumnas = If(sucursal(2) = "No se necesita", "0", sucursal(2))
                    Else
                        numerocolumnas = "Sin inventario"
                    End If
                End If
            Next

            For Each sucursal In informacion.Rows
                If sucursal(0) = "BICENTENARIO" Then
                    sucursal(0) = "BICENTENARIO/FOOD TRUCK"
                    If sucursal(2) <> "Sin inventario" Then
                        If numerocolumnas <> "Sin inventario" Then
                            ' For example, 4 Bicentenario bags plus 2 Food Truck bags give 6 bags
                            ' and 36 pieces.
                            sucursal(2) = If(sucursal(2) = "No se necesita", 0, sucursal(2)) + CInt(numerocolumnas)
                            sucursal(1) = sucursal(2) * 6
                        Else
                            sucursal(0) = sucursal(0) + " *FT sin inventario"
                        End If
                    Else
                        If numerocolumnas <> "Sin inventario" Then
                            ' The label marks that only the Food Truck count is used.
                            sucursal(0) = sucursal(0) + " *BC sin inventario"
                            sucursal(2) = CInt(numerocolumnas)
                            sucursal(1) = sucursal(2) * 6
                        Else
                            sucursal(2) = "Sin inventario"
                        End If
                    End If
                End If

                If sucursal(0) = "FOOD TRUCK" Then sucursal.Delete()

            Next
            ' Commits the Food Truck deletion before the table is bound to the grid.
            informacion.AcceptChanges()
            dgvPedido.DataSource = informacion
            With dgvPedido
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
            ' A caught exception is only logged, and the splash is still removed below.
            cnx.Log(ex.Message, Me.Name, "panColchon")
        End Try
        funciones.quitarSplashEspera()
    End Sub

End Class
