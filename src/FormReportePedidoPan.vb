' Builds a per-branch bread order for the three days after the chosen date and shows it in
' dgvPedido. Buscar and PanColchon2 follow the same path. They pick three weekdays from the date,
' average four weeks of past movements of one article per weekday in MySQL, and subtract
' yesterday's physical count except on Saturday. They then round the total, split it into bags of
' six and drop the per-day columns before binding the table. Both methods leave their results in
' the informacion and inventario fields, which FaltaInventario reads, so that function only gives
' a meaningful answer after both queries have run. Each accepted date disables the form and starts
' the main form's wait worker, and every exit taken after that start reaches
' funciones.quitarSplashEspera.
Partial Public Class FormReportePedidoPan
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgvPedido As System.Windows.Forms.DataGridView
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Database helper used for both queries and for logging errors from the catch blocks.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Order table per branch: SUCURSAL, the three day averages, then the two added total columns.
    ''' It is rebuilt on each run and bound to the grid.
    ''' </summary>
    Dim informacion As DataTable
    ''' <summary>
    ''' Yesterday's stock per selling branch. It is filled only for non-Saturday dates, so on
    ''' Saturday it keeps whatever an earlier run left.
    ''' </summary>
    Dim inventario As DataTable

    Private Sub Buscar()
        Try
            Dim dias(2) As Integer
            Dim nombresDias(2) As String
            Dim intervalo As Integer
            Dim fechaReporte As String = funciones.ConvertirFechaaMysql(CStr(dtpFecha.Value))
            Dim nombreDia As String = dtpFecha.Value.DayOfWeek.ToString

            ' Only three weekdays can order. dias holds MySQL DAYOFWEEK numbers (1 = Sunday
            ' through 7 = Saturday) for the three days being supplied, and intervalo sets where
            ' the query window ends. Any other weekday exits before the wait worker starts, so no
            ' splash cleanup is needed.
            Select Case nombreDia
                Case "Saturday"
                    formulario = Me
                    Me.Enabled = False
                    FormPrincipal.bgwEspera.RunWorkerAsync()
                    dias = {2, 3, 4}
                    nombresDias = {"LUNES", "MARTES", "MIERCOLES"}
                    'ENTRE 4 DIAS, MANDA LUNES MARTES MERCOLES
                    intervalo = 4
                Case "Wednesday"
                    formulario = Me
                    Me.Enabled = False
                    FormPrincipal.bgwEspera.RunWorkerAsync()
                    dias = {4, 5, 6}
                    nombresDias = {"MIERCOLES", "JUEVES", "VIERNES"}
                    'ENTRE 2 DIAS, MANDA 2 PAN MIER, 3 PAN JUE Y VIER
                    intervalo = 2
                Case "Friday"
                    formulario = Me
                    Me.Enabled = False
                    FormPrincipal.bgwEspera.RunWorkerAsync()
                    dias = {6, 7, 1}
                    nombresDias = {"VIERNES", "SABADO", "DOMINGO"}
                    'ENTRE 2 DIAS, MANDA 3 PAN VIER Y SABADO, 4 PAN DOM
                    intervalo = 2
                Case Else
                    Call ShowMessage.ShowMsg("No se puede realizar pedido el dia seleccionado.")
                    Exit Sub
            End Select

            ' Each weekday's quantity is summed over a window from 28 days before the date to (7 -
            ' intervalo) days before it, then divided by 4 and rounded up. For a Wednesday the
            ' window runs from the Wednesday four weeks back to the Friday five days back, which
            ' holds exactly four Wednesdays, four Thursdays and four Fridays. Saturday with
            ' intervalo 4 ends on the Wednesday three days back, and Friday with 2 ends on the
            ' Sunday five days back, again giving four of each day. Column order is SUCURSAL
            ' followed by the three days.
            Dim consulta As String = "SELECT
s.nombre AS SUCURSAL,
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & dias(0) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & nombresDias(0) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & dias(1) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & nombresDias(1) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & dias(2) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & nombresDias(2) & "
FROM inventariomovimiento i
INNER JOIN inventariomovimientodetalle id ON i.id_inventariomovimiento = id.id_inventariomovimiento
AND i.id_sucursal = id.id_inventariomovimientosucursal
INNER JOIN sucursal s ON i.id_sucursal = s.id_sucursal
WHERE i.status = 1 And id.status = 1 And s.status = 1
AND i.id_tipomovimientoinventario = 15
AND id.id_articulo = 217
AND DATE(i.fechaalta) BETWEEN (DATE_SUB('" & fechaReporte & "', INTERVAL 28 DAY)) AND (DATE_ADD(DATE_SUB('" & fechaReporte & "', INTERVAL 7 DAY), INTERVAL " & intervalo & " DAY))
GROUP BY i.id_Sucursal
ORDER BY s.nombre"

            informacion = cnx.DataTable(consulta)
            ' These become columns 4 and 5. Every later step addresses columns by position, so the
            ' query must keep returning exactly four columns ahead of them.
            informacion.Columns.Add("TOTAL PEDIDO PAN", GetType(Double))
            informacion.Columns.Add("TOTAL PEDIDO BOLSAS", GetType(String))

            If nombreDia <> "Saturday" Then
                ' Every selling branch gets a zero row, so branches without a count still appear.
                ' The summed REGISTROS is the number of yesterday's count rows, and 0 means the
                ' count is missing.
                consulta = "SELECT SUCURSAL, SUM(INVENTARIO) AS INVENTARIO, SUM(REGISTROS) AS REGISTROS FROM
(SELECT
s.nombre AS SUCURSAL,
0 AS INVENTARIO,
0 AS REGISTROS
FROM sucursal s
WHERE s.status = 1 AND s.venta = 1 AND s.id_sucursal <> 26
UNION ALL
SELECT
s.nombre AS SUCURSAL,
ROUND(i.fisico) AS INVENTARIO,
1 AS REGISTROS
FROM inventariofisico i
INNER JOIN sucursal s ON i.id_sucursal = s.id_sucursal
WHERE i.status = 1 AND s.status = 1 AND s.venta = 1
AND s.id_sucursal <> 26
AND i.id_articulo = 217
AND DATE(i.fechaalta) = DATE_SUB('" & fechaReporte & "', INTERVAL 1 DAY)) AS INVENTARIO GROUP BY SUCURSAL ORDER BY SUCURSAL"
                inventario = cnx.DataTable(consulta)

                ' Rows are matched by name below, not by position. The calculation only proceeds
                ' when every listed selling branch has a count for yesterday.
                If Not FaltaInventario() Then
                    For Each fila As DataRow In informacion.Rows
                        Dim filasInventario() As DataRow

                        ' Single quotes are doubled so branch names containing an apostrophe still
                        ' form a valid DataTable.Select filter.
                        filasInventario = inventario.Select("SUCURSAL = '" & fila(0).ToString().Replace("'", "''") & "'")

                        If filasInventario.Length > 0 Then
                            ' Column 1 becomes yesterday's counted stock minus the first day's
                            ' average, which is the stock left over for the other two days. Column
                            ' 4 then takes the rounded sum of days two and three, scaled by 1.5,
                            ' minus that leftover. Example: stock 30 with averages 10, 12 and 14
                            ' gives a leftover of 20 and a total of 1.5 × RedondeoPan(26) − 20.
                            fila(1) = filasInventario(0)(1) - fila(1)
                            fila(4) = (RedondeoPan((fila(2) + fila(3))) * 1.5)
                            fila(4) = fila(4) - fila(1)
                        End If
                    Next
                Else
                    ' The wait worker was already started, and Exit Sub skips the closing
                    ' quitarSplashEspera call, so it is called here.
                    funciones.quitarSplashEspera()
                    Call ShowMessage.ShowMsg("Falta inventario del dia " & funciones.ConvertirFechaaMysql(dtpFecha.Value.AddDays(-1)) & ".")
                    Exit Sub
                End If
            Else
                ' On Saturday no stock is subtracted, and the order is just the sum of the three
                ' averages, e.g. 10 + 12 + 14 = 36.
                For Each fila As DataRow In informacion.Rows
                    fila(4) = fila(1) + fila(2) + fila(3)
                Next
            End If


            ' Positive totals go through RedondeoPan. Zero or negative totals, which occur when
            ' the leftover exceeds the scaled demand, are only rounded, and Math.Round rounds
            ' halves to even, so -2.5 becomes -2.
            For Each fila As DataRow In informacion.Rows
                If fila(4) > 0 Then
                    fila(4) = RedondeoPan(fila(4))
                Else
                    fila(4) = Math.Round(fila(4))
                End If
                Convert.ToInt32(fila(4))
            Next

            For Each fila As DataRow In informacion.Rows
                If fila(4) > 0 Then
                    ' Bags are the total divided by 6, stored as text in the String column. A
                    ' total of 24 gives 4, while 25 gives a fractional value because nothing
                    ' rounds it.
                    fila(5) = (fila(4) / 6)
                Else
                    fila(5) = "No se necesita pan"
                End If
            Next

            ' This runs after the bag step, so any branch whose counted stock is zero or negative
            ' has its bag text replaced by "Sin inventario", even when an order total was
            ' computed.
            If nombreDia <> "Saturday" Then
                For Each fila As DataRow In informacion.Rows
                    Dim filasInventario() As DataRow

                    filasInventario = inventario.Select("SUCURSAL = '" & fila(0).ToString().Replace("'", "''") & "'")

                    If filasInventario.Length > 0 Then
                        If filasInventario(0)(1) <= 0 Then
                            fila(5) = "Sin inventario"
                        End If
                    End If
                Next
            End If

            ' Removing index 1 three times drops the three day columns, leaving SUCURSAL, TOTAL
            ' PEDIDO PAN and TOTAL PEDIDO BOLSAS as grid columns 0, 1 and 2.
            informacion.Columns.RemoveAt(1)
            informacion.Columns.RemoveAt(1)
            informacion.Columns.RemoveAt(1)

            dgvPedido.DataSource = informacion
            With dgvPedido
                .RowHeadersVisible = False
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

                ' Only the bag column stays editable.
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
            ' Errors are logged, the user sees a message and the grid is cleared.
            cnx.Log(ex.Message, Me.Name, "Buscar")
            dgvPedido.DataSource = Nothing
            Call ShowMessage.ShowMsg("No se pudo generar el pedido.")
        End Try

        ' This is reached after both the normal path and the catch, so the wait indicator is
        ' removed either way.
        funciones.quitarSplashEspera()
    End Sub


    ''' <summary>
    ''' Returns True as soon as any branch in informacion has a matching inventory row whose
    ''' REGISTROS is 0. Branches in informacion with no match in inventario are skipped rather than
    ''' treated as missing. Both fields must already be filled by the current run.
    ''' </summary>
    Private Function FaltaInventario() As Boolean
        For Each fila As DataRow In informacion.Rows
            Dim filasInventario() As DataRow = inventario.Select("SUCURSAL = '" & fila(0).ToString().Replace("'", "''") & "'")
            If filasInventario.Length > 0 AndAlso Convert.ToDecimal(filasInventario(0)("REGISTROS")) = 0 Then
                Return True
            End If
        Next
        Return False
    End Function


    ''' <summary>
    ''' Same calculation and display as Buscar. The difference is that the inventory query has no
    ''' REGISTROS column and the missing-count check is a row count comparison.
    ''' </summary>
    Private Sub PanColchon2()
        Try
            Dim dias(2) As Integer
            Dim nombresDias(2) As String
            Dim intervalo As Integer
            Dim fechaReporte As String = funciones.ConvertirFechaaMysql(CStr(dtpFecha.Value))
            Dim nombreDia As String = dtpFecha.Value.DayOfWeek.ToString

            Select Case nombreDia
                Case "Saturday"
                    formulario = Me
                    Me.Enabled = False
                    FormPrincipal.bgwEspera.RunWorkerAsync()
                    dias = {2, 3, 4}
                    nombresDias = {"LUNES", "MARTES", "MIERCOLES"}
                    'ENTRE 4 DIAS, MANDA LUNES MARTES MERCOLES
                    intervalo = 4
                Case "Wednesday"
                    formulario = Me
                    Me.Enabled = False
                    FormPrincipal.bgwEspera.RunWorkerAsync()
                    dias = {4, 5, 6}
                    nombresDias = {"MIERCOLES", "JUEVES", "VIERNES"}
                    'ENTRE 2 DIAS, MANDA 2 PAN MIER, 3 PAN JUE Y VIER
                    intervalo = 2
                Case "Friday"
                    formulario = Me
                    Me.Enabled = False
                    FormPrincipal.bgwEspera.RunWorkerAsync()
                    dias = {6, 7, 1}
                    nombresDias = {"VIERNES", "SABADO", "DOMINGO"}
                    'ENTRE 2 DIAS, MANDA 3 PAN VIER Y SABADO, 4 PAN DOM
                    intervalo = 2
                Case Else
                    Call ShowMessage.ShowMsg("No se puede realizar pedido el dia seleccionado.")
                    Exit Sub
            End Select

            Dim consulta As String = "SELECT
s.nombre AS SUCURSAL,
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & dias(0) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & nombresDias(0) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & dias(1) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & nombresDias(1) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & dias(2) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & nombresDias(2) & "
FROM inventariomovimiento i
INNER JOIN inventariomovimientodetalle id ON i.id_inventariomovimiento = id.id_inventariomovimiento
AND i.id_sucursal = id.id_inventariomovimientosucursal
INNER JOIN sucursal s ON i.id_sucursal = s.id_sucursal
WHERE i.status = 1 And id.status = 1 And s.status = 1
AND i.id_tipomovimientoinventario = 15
AND id.id_articulo = 217
AND DATE(i.fechaalta) BETWEEN (DATE_SUB('" & fechaReporte & "', INTERVAL 28 DAY)) AND (DATE_ADD(DATE_SUB('" & fechaReporte & "', INTERVAL 7 DAY), INTERVAL " & intervalo & " DAY))
GROUP BY i.id_Sucursal
ORDER BY s.nombre"

            informacion = cnx.DataTable(consulta)
            informacion.Columns.Add("TOTAL PEDIDO PAN", GetType(Double))
            informacion.Columns.Add("TOTAL PEDIDO BOLSAS", GetType(String))

            If nombreDia <> "Saturday" Then
                ' Each selling branch gets a zero row here too, so a missing count shows up as
                ' stock 0 rather than as an absent row.
                consulta = "SELECT SUCURSAL, SUM(INVENTARIO) AS INVENTARIO FROM
(SELECT
s.nombre AS SUCURSAL,
0 AS INVENTARIO
FROM sucursal s
WHERE s.status = 1 AND s.venta = 1 AND s.id_sucursal <> 26
UNION ALL
SELECT
s.nombre AS SUCURSAL,
ROUND(i.fisico) AS INVENTARIO
FROM inventariofisico i
INNER JOIN sucursal s ON i.id_sucursal = s.id_sucursal
WHERE i.status = 1 AND s.status = 1 AND s.venta = 1
AND s.id_sucursal <> 26
AND i.id_articulo = 217
AND DATE(i.fechaalta) = DATE_SUB('" & fechaReporte & "', INTERVAL 1 DAY)) AS INVENTARIO GROUP BY SUCURSAL ORDER BY SUCURSAL"
                inventario = cnx.DataTable(consulta)

                ' The calculation proceeds only when both tables have the same number of rows.
                ' Because inventario carries one row for each selling branch whether or not it was
                ' counted, its row count does not depend on yesterday's counts.
                If informacion.Rows.Count = inventario.Rows.Count Then
                    For Each fila As DataRow In informacion.Rows
                        Dim filasInventario() As DataRow

                        filasInventario = inventario.Select("SUCURSAL = '" & fila(0).ToString().Replace("'", "''") & "'")

                        If filasInventario.Length > 0 Then
                            fila(1) = filasInventario(0)(1) - fila(1)
                            fila(4) = (RedondeoPan((fila(2) + fila(3))) * 1.5)
                            fila(4) = fila(4) - fila(1)
                        End If
                    Next
                Else
                    ' Called here because Exit Sub skips the closing call below, and the wait
                    ' worker is already running.
                    funciones.quitarSplashEspera()
                    Call ShowMessage.ShowMsg("Falta inventario del dia " & funciones.ConvertirFechaaMysql(dtpFecha.Value.AddDays(-1)) & ".")
                    Exit Sub
                End If
            Else
                ' Saturday total is the plain sum of the three averages, as in Buscar.
                For Each fila As DataRow In informacion.Rows
                    fila(4) = fila(1) + fila(2) + fila(3)
                Next
            End If


            For Each fila As DataRow In informacion.Rows
                If fila(4) > 0 Then
                    fila(4) = RedondeoPan(fila(4))
                Else
                    fila(4) = Math.Round(fila(4))
                End If
                Convert.ToInt32(fila(4))
            Next

            For Each fila As DataRow In informacion.Rows
                If fila(4) > 0 Then
                    fila(5) = (fila(4) / 6)
                Else
                    fila(5) = "No se necesita pan"
                End If
            Next

            ' Same override as in Buscar: a counted stock of zero or less replaces the bag text
            ' with "Sin inventario".
            If nombreDia <> "Saturday" Then
                For Each fila As DataRow In informacion.Rows
                    Dim filasInventario() As DataRow

                    filasInventario = inventario.Select("SUCURSAL = '" & fila(0).ToString().Replace("'", "''") & "'")

                    If filasInventario.Length > 0 Then
                        If filasInventario(0)(1) <= 0 Then
                            fila(5) = "Sin inventario"
                        End If
                    End If
                Next
            End If

            ' Drops the three day columns so only branch, total and bags remain for the grid.
            informacion.Columns.RemoveAt(1)
            informacion.Columns.RemoveAt(1)
            informacion.Columns.RemoveAt(1)

            dgvPedido.DataSource = informacion
            With dgvPedido
                .RowHeadersVisible = False
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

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
            ' Only logging happens here: no message is shown and the grid keeps its previous data
            ' source.
            cnx.Log(ex.Message, Me.Name, "Buscar")
        End Try

        funciones.quitarSplashEspera()
    End Sub


End Class
