' Builds the baguette order grid for the date chosen in dtpFecha. For each branch it averages past
' sales of article 309 on the weekdays being supplied, subtracts the physical count taken two days
' before that date, and shows the rounded quantity and the number of bags in dgvPedido. The day of
' the week decides which columns the SQL creates and which column indexes the later loops use, so
' the Select Case, both queries and both loops must stay in step. A wait splash is started before
' the database work and removed at the end, whether or not an error occurred.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports MySql.Data.MySqlClient

Imports DPFP
Imports DPFP.Capture
Imports DPFP.Verification


Imports System.Net.Mail
Imports System.Security.Cryptography
Imports FluentFTP


Partial Public Class FormReportePedidoPan

    Inherits System.Windows.Forms.Form

    Private Sub Baguette2()
        Try
            Dim fecha As String = funciones.ConvertirFechaaMysql(dtpFecha.Value)
            ' DayOfWeek.ToString returns the English enum name whatever the culture, so the Case
            ' labels and the later "Saturday" checks compare against these names.
            Dim dia As String = dtpFecha.Value.DayOfWeek.ToString()
            Dim diasConsulta As String() = Nothing
            Dim numerosDias As Integer() = Nothing
            Dim consulta As String

            ' The numbers follow MySQL DAYOFWEEK (1 = Sunday through 7 = Saturday). Each case
            ' pairs the day before with the order day, and Saturday also covers Sunday. Sunday
            ' falls to Case Else and nothing else runs.
            Select Case dia
                Case "Monday"
                    numerosDias = New Integer() {1, 2}
                    diasConsulta = New String() {"DOMINGO", "LUNES"}
                Case "Tuesday"
                    numerosDias = New Integer() {2, 3}
                    diasConsulta = New String() {"LUNES", "MARTES"}
                Case "Wednesday"
                    numerosDias = New Integer() {3, 4}
                    diasConsulta = New String() {"MARTES", "MIERCOLES"}
                Case "Thursday"
                    numerosDias = New Integer() {4, 5}
                    diasConsulta = New String() {"MIERCOLES", "JUEVES"}
                Case "Friday"
                    numerosDias = New Integer() {5, 6}
                    diasConsulta = New String() {"JUEVES", "VIERNES"}
                Case "Saturday"
                    numerosDias = New Integer() {6, 7, 1}
                    diasConsulta = New String() {"VIERNES", "SABADO", "DOMINGO"}
                Case Else
                    ShowMessage.ShowMsg("No se realiza pedido para el día seleccionado.")
                    Exit Sub
            End Select

            ' The form is disabled and the wait worker started only after a valid day is found, so
            ' the Sunday exit leaves the form as it was.
            formulario = Me
            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()

            ' The window from fecha-29 to fecha-7 holds exactly four of each queried weekday, so
            ' dividing by 4 and applying CEIL gives the average rounded up. For Monday, Sundays
            ' fall at -29, -22, -15 and -8, and Mondays at -28, -21, -14 and -7. On Saturday the
            ' end moves one day later to fecha-6, so Sundays at -27, -20, -13 and -6 also count
            ' four times.
            If dia <> "Saturday" Then
                'Consulta Salon
                consulta = "SELECT
s.nombre AS SUCURSAL,
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & numerosDias(0) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & diasConsulta(0) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & numerosDias(1) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & diasConsulta(1) & "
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
                'Consulta Salon
                consulta = "SELECT
s.nombre AS SUCURSAL,
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & numerosDias(0) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & diasConsulta(0) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & numerosDias(1) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & diasConsulta(1) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & numerosDias(2) & ") THEN id.cantidad ELSE 0 END) / 4)) AS " & diasConsulta(2) & "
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

            informacion = cnx.DataTable(consulta)
            ' The added columns come after the query columns. Without Saturday the pieces column
            ' is index 3 and bags is index 4; on Saturday they shift to 4 and 5. Bags is a String
            ' column so it can also hold a message.
            informacion.Columns.Add("TOTAL PEDIDO PAN", GetType(Double))
            informacion.Columns.Add("TOTAL PEDIDO BOLSAS", GetType(String))

            ' The UNION ALL adds a zero row for every active selling branch except id 26, so after
            ' GROUP BY each such branch gets one row. That row holds 0 when no count of article
            ' 309 exists dated two days earlier.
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
AND i.id_articulo = 309
AND DATE(i.fechaalta) = DATE_SUB('" & fecha & "', INTERVAL 2 DAY)) AS INVENTARIO GROUP BY SUCURSAL ORDER BY SUCURSAL"
            inventario = cnx.DataTable(consulta)

            If dia <> "Saturday" Then
                For Each fila As DataRow In informacion.Rows
                    ' Rows are matched by branch name; a branch with no inventory row keeps empty
                    ' pieces and bags cells.
                    Dim filasInventario As DataRow() = inventario.Select("SUCURSAL = '" & fila(0) & "'")
                    If filasInventario.Length > 0 Then
                        ' Column 1 becomes the stock expected to remain after the previous day's
                        ' average sales. With inventory 30, a Sunday average of 12 and a Monday
                        ' average of 25, column 1 is 18 and the need is 25 - 18 = 7.
                        fila(1) = filasInventario(0).Item(1) - fila(1)
                        fila(3) = fila(2) - fila(1)
                        'Si el pedido es mayor que cero se calcula cuanto pan necesita, si es negativo o cero se indica que no para comodidad
                        If fila(3) > 0 Then
                            fila(3) = RedondeoBaguette(fila(3))
                            ' The bag count is the rounded piece count divided by 6.
                            fila(4) = fila(3) / 6
                        Else
                            fila(4) = "No se necesita pan"
                        End If
                    End If
                Next
                ' Removing index 1 twice drops both average columns, because the second one shifts
                ' into index 1. This leaves SUCURSAL, pieces and bags.
                informacion.Columns.RemoveAt(1)
                informacion.Columns.RemoveAt(1)
            Else
                For Each fila As DataRow In informacion.Rows
                    Dim filasInventario As DataRow() = inventario.Select("SUCURSAL = '" & fila(0) & "'")
                    If filasInventario.Length > 0 Then
                        fila(1) = filasInventario(0).Item(1) - fila(1)
                        ' On Saturday the need is the Saturday plus Sunday averages minus what
                        ' remains after Friday.
                        fila(4) = (fila(2) + fila(3)) - fila(1)
                        'Si el pedido es mayor que cero se calcula cuanto pan necesita, si es negativo o cero se indica que no para comodidad
                        If fila(4) > 0 Then
                            fila(4) = RedondeoBaguette(fila(4))
                            fila(5) = fila(4) / 6
                        Else
                            fila(5) = "No se necesita pan"
                        End If
                    End If
                Next
                ' Three removals at index 1 drop the Friday, Saturday and Sunday columns, giving
                ' the same three-column layout as the other days.
                informacion.Columns.RemoveAt(1)
                informacion.Columns.RemoveAt(1)
                informacion.Columns.RemoveAt(1)
            End If

            ' After the removals, index 2 is the bags column. Branches whose count is zero or
            ' below get "Sin inventario", replacing any calculated bag count.
            For Each fila As DataRow In informacion.Rows
                Dim filasInventario As DataRow() = inventario.Select("SUCURSAL = '" & fila(0) & "'")
                If filasInventario.Length > 0 Then
                    If filasInventario(0).Item(1) <= 0 Then
                        fila(2) = "Sin inventario"
                    End If
                End If
            Next

            dgvPedido.DataSource = informacion

            With dgvPedido
                .RowHeadersVisible = False
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                ' Only the bags column stays editable.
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
            ' Errors are only logged with no message shown, and the grid keeps whatever data
            ' source it had before.
            cnx.Log(ex.Message, Me.Name, "Buscar")
        End Try

        ' Because this call sits outside the Try, the splash is removed after both success and
        ' failure.
        funciones.quitarSplashEspera()

    End Sub

End Class
