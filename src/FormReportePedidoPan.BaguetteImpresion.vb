' Builds per-branch order tables in a grid and prints them as Crystal reports. TSReporte_Click
' routes the chosen product to its builder and then records the product index and date.
' TSImprimir_Click uses those recorded values to pick the matching report and title, so later
' changes to the combo or date picker have no effect. Baguette combines past movement averages
' with a physical count to get a quantity rounded up to whole bags of six. Each print method reads
' the grid's bound DataTable back as the report data.
Partial Public Class FormReportePedidoPan
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbProducto As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' The grid's bound table, cast from DataSource and handed to the report.
    ''' </summary>
    Dim reporte As DataTable
    ''' <summary>
    ''' Index into cmbProducto.Items of the last product built; it stays 0, the first item, until a
    ''' build runs.
    ''' </summary>
    Dim producto As Integer
    ''' <summary>
    ''' Date the order was built for; the report titles use it rather than the current picker value.
    ''' </summary>
    Dim fechaActiva As Date

    Private Sub Baguette()

        Try

            Dim fecha As String = funciones.ConvertirFechaaMysql(dtpFecha.Value)
            Dim diaSemana As String = dtpFecha.Value.DayOfWeek.ToString
            Dim dias() As String
            Dim numeroDia() As Integer


            ' Numbers follow MySQL DAYOFWEEK, where 1 is Sunday and 7 is Saturday. Each pair is
            ' the previous day and the selected date's weekday, and Saturday adds Sunday. A Sunday
            ' date falls to Case Else, so no order is built and no splash is started.
            Select Case diaSemana
                Case "Monday"
                    numeroDia = {1, 2}
                    dias = {"DOMINGO", "LUNES"}
                Case "Tuesday"
                    numeroDia = {2, 3}
                    dias = {"LUNES", "MARTES"}
                Case "Wednesday"
                    numeroDia = {3, 4}
                    dias = {"MARTES", "MIERCOLES"}
                Case "Thursday"
                    numeroDia = {4, 5}
                    dias = {"MIERCOLES", "JUEVES"}
                Case "Friday"
                    numeroDia = {5, 6}
                    dias = {"JUEVES", "VIERNES"}
                Case "Saturday"
                    numeroDia = {6, 7, 1}
                    dias = {"VIERNES", "SABADO", "DOMINGO"}
                Case Else
                    ShowMessage.ShowMsg("No se realiza pedido para el día seleccionado.")
                    Exit Sub
            End Select

            'Funcion para mostrar el logo de procesando
            formulario = Me
            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()


            If diaSemana <> "Saturday" Then
                ' The window D-29 to D-7 spans 23 days, so only the weekdays of D-1 and D occur
                ' four times (D-29, D-22, D-15, D-8 and D-28, D-21, D-14, D-7). Dividing by 4 and
                ' applying CEIL therefore gives a rounded-up daily average for exactly the two
                ' weekdays in numeroDia. For a Monday those are Sunday and Monday.
                sql = "SELECT
s.nombre AS SUCURSAL,
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & numeroDia(0) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & dias(0) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & numeroDia(1) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & dias(1) & "
FROM inventariomovimiento i
INNER JOIN inventariomovimientodetalle id ON i.id_inventariomovimiento = id.id_inventariomovimiento
AND i.id_sucursal = id.id_inventariomovimientosucursal
INNER JOIN sucursal s ON i.id_sucursal = s.id_sucursal
WHERE i.status = 1 And id.status = 1 And s.status = 1
AND i.id_tipomovimientoinventario = 15
AND id.id_articulo = 309
AND DATE(i.fechaalta) BETWEEN (DATE_SUB('" & fecha & "', INTERVAL 29 DAY)) AND (DATE_SUB('" & fecha & "', INTERVAL 7 DAY))
GROUP BY i.id_Sucursal
ORDER BY s.nombre"
            Else
                ' Ending one day later, at D-6, widens the window to 24 days, so Sunday (D-27,
                ' D-20, D-13, D-6) also occurs four times and its third column is averaged over
                ' four days too.
                sql = "SELECT
s.nombre AS SUCURSAL,
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & numeroDia(0) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & dias(0) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & numeroDia(1) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & dias(1) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & numeroDia(2) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & dias(2) & "
FROM inventariomovimiento i
INNER JOIN inventariomovimientodetalle id ON i.id_inventariomovimiento = id.id_inventariomovimiento
AND i.id_sucursal = id.id_inventariomovimientosucursal
INNER JOIN sucursal s ON i.id_sucursal = s.id_sucursal
WHERE i.status = 1 And id.status = 1 And s.status = 1
AND i.id_tipomovimientoinventario = 15
AND id.id_articulo = 309
AND DATE(i.fechaalta) BETWEEN (DATE_SUB('" & fecha & "', INTERVAL 29 DAY)) AND (DATE_ADD(DATE_SUB('" & fecha & "', INTERVAL 7 DAY), INTERVAL 1 DAY))
GROUP BY i.id_Sucursal
ORDER BY s.nombre"
            End If


            informacion = cnx.DataTable(sql)
            ' The new columns land after the day columns: on weekdays the bread total is index 3
            ' and bags index 4, and on Saturday they are 4 and 5. The bags column is String so it
            ' can also hold text.
            informacion.Columns.Add("TOTAL PEDIDO PAN", GetType(Double))
            informacion.Columns.Add("TOTAL PEDIDO BOLSAS", GetType(String))

            ' The zero row for every active selling branch except 26 gives each branch a row even
            ' with no count two days before the date. SUM then adds the count where one exists.
            sql = "SELECT SUCURSAL, SUM(INVENTARIO) AS INVENTARIO FROM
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
AND i.id_articulo = 309
AND DATE(i.fechaalta) = DATE_SUB('" & fecha & "', INTERVAL 2 DAY)) AS INVENTARIO GROUP BY SUCURSAL ORDER BY SUCURSAL"

            inventario = cnx.DataTable(sql)

            If diaSemana <> "Saturday" Then
                ' Branches with no matching inventory row keep null totals.
                For Each fila In informacion.Rows
                    Dim resultadosInventario() As DataRow = inventario.Select("SUCURSAL = '" & fila(0) & "'")
                    If resultadosInventario.Length > 0 Then
                        ' Column 1 is reused to hold the stock left after the previous day's
                        ' average. Example: a count of 20 with a Sunday average of 8 leaves 12. A
                        ' Monday average of 25 then needs 13, which rounds to 18, or 3 bags.
                        fila(1) = resultadosInventario(0)(1) - fila(1)
                        fila(3) = fila(2) - fila(1)
                        If fila(3) > 0 Then
                            fila(3) = RedondeoBaguette(fila(3))
                            fila(4) = fila(3) / 6
                        Else
                            fila(4) = "No se necesita"
                        End If
                    End If
                Next

                ' The second removal drops the other day column, because it has shifted into index
                ' 1. This leaves branch, bread total and bags.
                informacion.Columns.RemoveAt(1)
                informacion.Columns.RemoveAt(1)

            Else

                For Each fila In informacion.Rows
                    Dim resultadosInventario() As DataRow = inventario.Select("SUCURSAL = '" & fila(0) & "'")
                    If resultadosInventario.Length > 0 Then
                        fila(1) = resultadosInventario(0)(1) - fila(1)
                        ' The Saturday order covers both the Saturday and Sunday averages, minus
                        ' what remains after Friday.
                        fila(4) = fila(2) + fila(3) - fila(1)

                        If fila(4) > 0 Then
                            fila(4) = RedondeoBaguette(fila(4))
                            fila(5) = fila(4) / 6
                        Else
                            fila(5) = "No se necesita"
                        End If
                    End If
                Next

                ' Three removals at index 1 drop all three day columns.
                informacion.Columns.RemoveAt(1)
                informacion.Columns.RemoveAt(1)
                informacion.Columns.RemoveAt(1)

            End If

            ' After the removals, index 2 is the bags column. Branches whose raw count is zero or
            ' below get "Sin inventario" there, replacing either the bag count or "No se
            ' necesita".
            For Each fila In informacion.Rows
                Dim resultadosInventario() As DataRow = inventario.Select("SUCURSAL = '" & fila.Item(0) & "'")
                If resultadosInventario.Length > 0 Then
                    If resultadosInventario(0)(1) <= 0 Then
                        fila(2) = "Sin inventario"
                    End If
                End If
            Next

            dgvPedido.DataSource = informacion

            ' Only the first two columns are read-only, so the bags column stays editable.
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
            ' On failure the grid is cleared so no partial table stays bound.
            cnx.Log(ex.Message, Name, "Buscar")
            funciones.quitarSplashEspera()
            dgvPedido.DataSource = Nothing
            ShowMessage.ShowMsg("No se pudo generar el pedido.")
        End Try

        ' This runs after both the success path and the Catch, so the Catch path calls it twice.
        funciones.quitarSplashEspera()

    End Sub

    ''' <summary>
    ''' Rounds up to the next multiple of 30; for example, 47 Mod 30 is 17, so 13 is added to give
    ''' 60. Zero and exact multiples come back unchanged.
    ''' </summary>
    Private Function RedondeoPan(cantidad As Integer) As Integer
        If cantidad Mod 30 = 0 Then
            Return cantidad
        Else
            Return (30 - (cantidad Mod 30)) + cantidad
        End If
    End Function

    ''' <summary>
    ''' Rounds up to the next multiple of 5; for example, 12 becomes 15.
    ''' </summary>
    Private Function RedondeoPanAumento(cantidad As Integer) As Integer
        If cantidad Mod 5 = 0 Then
            Return cantidad
        Else
            Return (5 - (cantidad Mod 5)) + cantidad
        End If
    End Function

    ''' <summary>
    ''' Rounds up to the next multiple of 6; for example, 13 Mod 6 is 1, so 5 is added to give 18.
    ''' Here it is only called with positive amounts, and the Double cell value is converted to
    ''' Integer at the call.
    ''' </summary>
    Private Function RedondeoBaguette(cantidad As Integer) As Integer
        If cantidad Mod 6 = 0 Then
            Return cantidad
        Else
            Return (6 - (cantidad Mod 6)) + cantidad
        End If
    End Function

    ''' <summary>
    ''' The title's date range depends on fechaActiva's weekday. Any weekday other than Saturday,
    ''' Wednesday or Friday leaves without showing a report, and Using still disposes the report on
    ''' that exit.
    ''' </summary>
    Private Sub ImprimirPan()
        Try
            Dim fechaA, fechaB, diaSemana As String
            ' Assumes the grid is bound to a DataTable, as the builders leave it.
            reporte = dgvPedido.DataSource
            reporte.TableName = "Pedido pan"

            If reporte.Rows.Count > 0 Then

                Using cr As New CRPedidoPan
                cr.Refresh()

                diaSemana = fechaActiva.DayOfWeek.ToString()

                ' A Saturday date titles the following Monday to Wednesday (+2 to +4). Wednesday
                ' gives Thursday to Friday, and Friday gives Saturday to Sunday.
                Select Case diaSemana
                    Case = "Saturday"
                        fechaA = funciones.ConvertirFechaaMysql(fechaActiva.AddDays(2))
                        fechaB = funciones.ConvertirFechaaMysql(fechaActiva.AddDays(4))
                    Case = "Wednesday"
                        fechaA = funciones.ConvertirFechaaMysql(fechaActiva.AddDays(1))
                        fechaB = funciones.ConvertirFechaaMysql(fechaActiva.AddDays(2))
                    Case = "Friday"
                        fechaA = funciones.ConvertirFechaaMysql(fechaActiva.AddDays(1))
                        fechaB = funciones.ConvertirFechaaMysql(fechaActiva.AddDays(2))
                    Case Else
                        Exit Sub
                End Select

                CType(cr.ReportDefinition.ReportObjects("txtUsuario"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Usuario
                CType(cr.ReportDefinition.ReportObjects("txtTitulo"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Pedido de Pan colchón del " & fechaA & " al " & fechaB & tituloAumento

                cr.SetDataSource(reporte)
                FormReporte.CrystalReportViewer1.ReportSource = cr
                FormReporte.ShowDialog()
                End Using
            Else
                ShowMessage.ShowMsg("No existe información.", ShowMsgImage.Alert)
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Imprimir")
        End Try

    End Sub

    ''' <summary>
    ''' Titles the report with the single build date plus tituloAumento.
    ''' </summary>
    Private Sub ImprimirTortilla()
        Try
            Dim fecha As String
            reporte = dgvPedido.DataSource
            reporte.TableName = "Pedido Tortilla"

            If reporte.Rows.Count > 0 Then

                Using cr As New CRPedidoTortilla
                cr.Refresh()
                fecha = funciones.ConvertirFechaaMysql(fechaActiva)
                CType(cr.ReportDefinition.ReportObjects("txtUsuario"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Usuario
                CType(cr.ReportDefinition.ReportObjects("txtTitulo"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Pedido de Tortilla del día " & fecha & tituloAumento

                cr.SetDataSource(reporte)
                FormReporte.CrystalReportViewer1.ReportSource = cr
                FormReporte.ShowDialog()
                End Using
            Else
                ShowMessage.ShowMsg("No existe información.", ShowMsgImage.Alert)
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Imprimir")
        End Try

    End Sub

    ''' <summary>
    ''' Like the tortilla print, but the title has no tituloAumento suffix.
    ''' </summary>
    Private Sub ImprimirBaguette()
        Try
            Dim fecha As String
            reporte = dgvPedido.DataSource
            reporte.TableName = "Pedido Baguette"

            If reporte.Rows.Count > 0 Then

                Using cr As New CRPedidoBaguette
                cr.Refresh()
                fecha = funciones.ConvertirFechaaMysql(fechaActiva)
                CType(cr.ReportDefinition.ReportObjects("txtUsuario"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Usuario
                CType(cr.ReportDefinition.ReportObjects("txtTitulo"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Pedido de Baguette del día " & fecha

                cr.SetDataSource(reporte)
                FormReporte.CrystalReportViewer1.ReportSource = cr
                FormReporte.ShowDialog()
                End Using
            Else
                ShowMessage.ShowMsg("No existe información.", ShowMsgImage.Alert)
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Imprimir")
        End Try

    End Sub

    Private Sub FormReportePedidoPan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centers the form first, then pins it to the top edge while keeping the horizontal
        ' centering.
        Me.CenterToScreen()
        Me.Top = 0
    End Sub

    Private Sub FormReportePedidoPan_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Selecting the first item ensures a product is chosen before the first build.
        cmbProducto.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' producto and fechaActiva are recorded after a builder returns, whatever its outcome,
    ''' including the Sunday exit or a caught failure. They are not updated when nothing is
    ''' selected.
    ''' </summary>
    Private Sub TSReporte_Click(sender As Object, e As EventArgs) Handles TSReporte.Click

        Select Case cmbProducto.SelectedItem
            Case "PAN COLCHON"
                PanColchon()
            Case "TORTILLA"
                Tortilla()
            Case "PAN BAGUETTE"
                Baguette()
            Case Else
                ShowMessage.ShowMsg("Seleccione algún producto.")
                Exit Sub
        End Select

        producto = cmbProducto.SelectedIndex
        fechaActiva = dtpFecha.Value

    End Sub

    ''' <summary>
    ''' The report date also comes from fechaActiva, so editing the picker after building leaves the
    ''' title unchanged.
    ''' </summary>
    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click

        If dgvPedido.Rows.Count > 0 Then
            ' Printing follows the product stored in producto when the order was built.
            Select Case cmbProducto.Items(producto)
                Case "PAN COLCHON"
                    ImprimirPan()
                Case "TORTILLA"
                    ImprimirTortilla()
                Case "PAN BAGUETTE"
                    ImprimirBaguette()
                Case Else
                    Exit Sub
            End Select
        Else
            ShowMessage.ShowMsg("No hay información.")
        End If

    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

End Class
