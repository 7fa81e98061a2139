' Builds the order grid for article 217 for the date in dtpFecha, which must be a Saturday,
' Wednesday or Friday. Three weekday averages per active selling branch come from movement type 15
' over the previous weeks. Except on Saturdays, the previous day's physical count is taken from
' them, and each total is then turned into a bag count by dividing by 6. Active increases for the
' next order date can be applied after a confirmation, and the FOOD TRUCK row is folded into
' BICENTENARIO before the table is bound to dgvPedido. Results are kept in the form fields
' informacion, inventario and aumento, and the wait splash is removed on every exit path once it
' has started.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Imports DevComponents.DotNetBar
Partial Public Class FormReportePedidoPan
    Inherits System.Windows.Forms.Form

    Private Sub PanColchon()
        Try
            Dim fecha As String = ""
            Dim dia As String = ""
            ' Holds MySQL DAYOFWEEK numbers (1 = Sunday through 7 = Saturday), matched position by
            ' position with diasTexto, so {2, 3, 4} on a Saturday stands for Monday to Wednesday.
            Dim dias(-1) As Integer
            Dim diasTexto(-1) As String
            ' Days added to D-7 to give the last date of the movement window.
            Dim indiceDiaSiguiente As Integer = 0
            Dim cantidadA As String = "0"
            ' Date the increases must cover: two days ahead for Saturday, one day ahead for
            ' Wednesday and Friday.
            Dim fechaNueva As String = ""

            fecha = funciones.ConvertirFechaaMysql(dtpFecha.Value)
            ' Enum names are English whatever the culture, so the cases below compare against
            ' English day names.
            dia = dtpFecha.Value.DayOfWeek().ToString

            Select Case dia
                Case "Saturday"
                    Dim array1 As Integer() = {2, 3, 4}
                    dias = array1
                    Dim array2 As String() = {"LUNES", "MARTES", "MIERCOLES"}
                    diasTexto = array2
                    indiceDiaSiguiente = 4
                    fechaNueva = funciones.ConvertirFechaaMysql(dtpFecha.Value.AddDays(2))
                Case "Wednesday"
                    Dim array1 As Integer() = {4, 5, 6}
                    dias = array1
                    Dim array2 As String() = {"MIERCOLES", "JUEVES", "VIERNES"}
                    diasTexto = array2
                    indiceDiaSiguiente = 2
                    fechaNueva = funciones.ConvertirFechaaMysql(dtpFecha.Value.AddDays(1))
                Case "Friday"
                    Dim array1 As Integer() = {6, 7, 1}
                    dias = array1
                    Dim array2 As String() = {"VIERNES", "SABADO", "DOMINGO"}
                    diasTexto = array2
                    indiceDiaSiguiente = 2
                    fechaNueva = funciones.ConvertirFechaaMysql(dtpFecha.Value.AddDays(1))
                ' Other weekdays leave before the form is disabled or the splash is started, so
                ' nothing needs undoing.
                Case Else
                    ShowMessage.ShowMsg("No se puede realizar pedido el día seleccionado.")
                    Exit Sub
            End Select

            formulario = Me
            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()

            ' For a date D, movements from D-28 through D-5 (D-3 on Saturday) count. Each weekday sum is divided by
            ' 4 and rounded up, e.g. 10+12+9+11 = 42 / 4 = 10.5 -> 11. Branches with no movements
            ' still get a row of zeros through the LEFT JOIN.
            sql = "DROP TEMPORARY TABLE IF EXISTS tmp_inventario;
CREATE TEMPORARY TABLE tmp_inventario
SELECT
i.id_sucursal,
i.fechaalta,
id.cantidad
FROM inventariomovimiento i
INNER JOIN inventariomovimientodetalle id
ON i.id_inventariomovimiento = id.id_inventariomovimiento AND i.id_sucursal = id.id_inventariomovimientosucursal
WHERE i.status = 1 AND id.status = 1
AND i.id_tipomovimientoinventario = 15
AND id.id_articulo = 217
AND DATE(i.fechaalta) BETWEEN (DATE_SUB('" & fecha & "', INTERVAL 28 DAY)) AND (DATE_ADD(DATE_SUB('" & fecha & "', INTERVAL 7 DAY), INTERVAL " & indiceDiaSiguiente & " DAY));
SELECT
s.nombre AS SUCURSAL,
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & dias(0) & ") THEN i.cantidad ELSE 0 END) / 4)) AS " & diasTexto(0) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & dias(1) & ") THEN i.cantidad ELSE 0 END) / 4)) AS " & diasTexto(1) & ",
CEIL((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & dias(2) & ") THEN i.cantidad ELSE 0 END) / 4)) AS " & diasTexto(2) & "
FROM sucursal s
LEFT JOIN tmp_inventario i ON s.id_sucursal = i.id_sucursal
WHERE s.status = 1 AND s.venta = 1 AND s.id_sucursal <> 26
GROUP BY s.id_sucursal;"

            ' Columns are SUCURSAL at 0 and the three day averages at 1 to 3. The two added
            ' columns become 4 (total) and 5 (bags), and bags is text so it can also hold labels.
            informacion = cnx.DataTable(sql)
            informacion.Columns.Add("TOTAL PEDIDO PAN", GetType(Double))
            informacion.Columns.Add("TOTAL PEDIDO BOLSAS", GetType(String))

            If dia <> "Saturday" Then
                sql = "DROP TABLE IF EXISTS tmp_inventariofisico;
CREATE TEMPORARY TABLE tmp_inventariofisico
SELECT
i.id_sucursal,
ROUND(i.fisico) AS INVENTARIO
FROM inventariofisico i
WHERE i.status = 1 AND i.id_articulo = 217
AND DATE(i.fechaalta) = DATE_SUB('" + fecha + "', INTERVAL 1 DAY);
SELECT
s.id_sucursal AS ID,
s.nombre AS SUCURSAL,
IFNULL(i.INVENTARIO, 0) AS INVENTARIO
FROM sucursal s
LEFT JOIN tmp_inventariofisico i ON s.id_sucursal = i.id_sucursal
WHERE s.status = 1
AND s.venta = 1
AND s.id_sucursal <> 26;"

                inventario = cnx.DataTable(sql)

                ' Both queries filter branches the same way, but only the first one groups. The
                ' counts can therefore differ only when some branch has more than one count row
                ' for the previous day, and that case stops the report.
                If informacion.Rows.Count = inventario.Rows.Count Then
                    For Each row In informacion.Rows
                        Dim filasInventario() As System.Data.DataRow = inventario.Select("SUCURSAL = '" & row(0) & "'")

                        If filasInventario.Length > 0 Then
                            ' Column 1 becomes what is left of the count after the first day, e.g.
                            ' count 30 minus average 20 gives 10, and it may go negative. The last
                            ' two days, e.g. 18 + 22 = 40, go through RedondeoPan and are scaled
                            ' by 1.5, and that remainder is then subtracted.
                            row(1) = filasInventario(0)(2) - row(1)
                            row(4) = RedondeoPan(row(2) + row(3)) * 1.5
                            row(4) = row(4) - row(1)
                        End If
                    Next
                Else
                    funciones.quitarSplashEspera()
                    ShowMessage.ShowMsg("Falta inventario del día " & funciones.ConvertirFechaaMysql(dtpFecha.Value.AddDays(-1)) & ".")
                    Exit Sub
                End If
            Else
                ' On Saturday there is no count to subtract, so the total is just the sum of the
                ' three averages.
                For Each row In informacion.Rows
                    row(4) = row(1) + row(2) + row(3)
                Next
            End If

            ' Positive totals go through RedondeoPan and are split into bags of 6. Zero or
            ' negative totals are rounded by Math.Round, which rounds halves to even, and are
            ' marked as not needed.
            For Each row In informacion.Rows
                If row(4) > 0 Then
                    row(4) = RedondeoPan(row(4))
                    row(5) = row(4) / 6
                Else
                    row(4) = Math.Round(row(4))
                    row(5) = "No se necesita"
                End If
            Next

            ' A branch whose previous-day count is zero or less gets this label even when a bag
            ' count was computed; its total in column 4 is left as is.
            If dia <> "Saturday" Then
                For Each row In informacion.Rows
                    Dim filasInventario() As System.Data.DataRow = inventario.Select("SUCURSAL = '" & row(0) & "'")

                    If filasInventario.Length > 0 Then
                        If filasInventario(0)(2) <= 0 Then
                            row(5) = "Sin inventario"
                        End If
                    End If
                Next
            End If

            ' Removing index 1 three times drops the three day columns. That leaves 0 = SUCURSAL,
            ' 1 = TOTAL PEDIDO PAN and 2 = TOTAL PEDIDO BOLSAS, and every index below uses this
            ' layout.
            informacion.Columns.RemoveAt(1)
            informacion.Columns.RemoveAt(1)
            informacion.Columns.RemoveAt(1)

            sql = "SELECT
s.nombre AS SUCURSAL,
ap.fecha_inicio AS INICIO,
ap.fecha_fin AS FIN,
ap.cantidad AS AUMENTO,
ap.tipo_aumento AS TIPO
FROM aumentopedidopan ap
INNER JOIN sucursal s ON ap.id_sucursal = s.id_sucursal
WHERE ap.id_articulo = 217 AND ap.status = 1
AND DATE('" + fechaNueva + "') BETWEEN ap.fecha_inicio AND ap.fecha_fin"

            ' Columns used below: 0 branch name, 3 amount and 4 type, where PORCENTAJE scales the
            ' bags and any other type adds to them.
            aumento = cnx.DataTable(sql)

            ' Removed before the Yes/No dialog so the user can answer it.
            funciones.quitarSplashEspera()

            If aumento.Rows.Count > 0 Then
                If ShowMessage.ShowMsg("Realizar aumento", "Existe un aumento para el pedido del día " & fechaNueva & ".¿Desea aplicar el aumento?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                    ' Increases match branches by name. Several increases for one branch are
                    ' applied one after another, in the order the query returns them.
                    For Each rowC In aumento.Rows
                        For Each row In informacion.Rows
                            If rowC(0) = row(0) Then
                                If IsNumeric(row(2)) Then
                                    If rowC(4) = "PORCENTAJE" Then
                                        ' E.g. 10 bags with a 20 percent increase gives
                                        ' Math.Round(10 * 1.2) = 12 before RedondeoPanAumento, and
                                        ' the total is then rebuilt as bags * 6.
                                        row(2) = Math.Round(row(2) * (1 + (rowC(3) / 100)))
                                    Else
                                        row(2) = row(2) + rowC(3)
                                    End If

                                    row(2) = RedondeoPanAumento(row(2))
                                    row(1) = row(2) * 6
                                Else
                                    ' A labelled row only takes a CANTIDAD increase, which
                                    ' replaces the label. Any other type leaves the label
                                    ' untouched.
                                    If rowC(4) = "CANTIDAD" Then
                                        row(2) = rowC(3)
                                        row(2) = RedondeoPanAumento(row(2))
                                        row(1) = row(2) * 6
                                    End If
                                End If
                            End If
                        Next
                    Next

                    tituloAumento = " *Con aumento"
                End If
            End If

            ' Keeps FOOD TRUCK's bag value, a number or one of the two labels, for merging. If
            ' several rows carry that name the last one wins, and if none does, cantidadA stays
            ' "0".
            For Each row In informacion.Rows
                If row(0) = "FOOD TRUCK" Then
                    cantidadA = row(2)
                    row.Delete()
                End If
            Next

            ' Deleted rows stay in the collection until this call, and reading row(0) of one in
            ' the next loop would throw.
            informacion.AcceptChanges()

            ' When both values are labels, the bags column shows "No se necesita" unless both are
            ' "Sin inventario", and the name notes whichever side is "Sin inventario" when only
            ' one is. When one side is a label and the other a number, the number is used and the
            ' name notes which side was labelled. Without a FOOD TRUCK row, cantidadA is "0", so a
            ' labelled BICENTENARIO row ends up with 0 bags and a note.
            For Each row In informacion.Rows
                If row(0) = "BICENTENARIO" Then
                    row(0) = "BICENTENARIO/FOOD TRUCK"
                    Select Case row(2)
                        Case "Sin inventario"
                            Select Case cantidadA
                                Case "Sin inventario"
                                    row(2) = "Sin inventario"
                                Case "No se necesita"
                                    row(0) = row(0) + " *BC Sin inventario"
                                    row(2) = "No se necesita"
                                Case Else
                                    row(0) = row(0) + " *BC Sin inventario"
                                    row(2) = CInt(cantidadA)
                                    row(1) = row(2) * 6
                            End Select
                        Case "No se necesita"
                            Select Case cantidadA
                                Case "Sin inventario"
                                    row(0) = row(0) + " *FT Sin inventario"
                                Case "No se necesita"
                                    row(2) = "No se necesita"
                                Case Else
                                    row(0) = row(0) + " *BC No necesita"
                                    row(2) = CInt(cantidadA)
                                    row(1) = row(2) * 6
                            End Select
                        Case Else
                            Select Case cantidadA
                                Case "Sin inventario"
                                    row(0) = row(0) + " *FT Sin inventario"
                                Case "No se necesita"
                                    row(0) = row(0) + " *FT No necesita"
                                Case Else
                                    ' Late binding turns the text in the bags column into a
                                    ' number, e.g. "5" + 3 = 8, and the total is rebuilt as bags *
                                    ' 6.
                                    row(2) = row(2) + CInt(cantidadA)
                                    row(1) = row(2) * 6
                            End Select
                    End Select
                End If
            Next

            dgvPedido.DataSource = informacion
            With dgvPedido
                .Columns(0).ReadOnly = True
                ' Only the bags column stays editable in the grid.
                .Columns(1).ReadOnly = True
                .Columns(0).HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleCenter
                .Columns(1).HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleCenter
                .Columns(2).HeaderCell.Style.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleCenter
                .Columns(0).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleCenter
                .Columns(1).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleCenter
                .Columns(2).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleCenter
            End With

            funciones.AlternarColoresGrid(dgvPedido)

        Catch ex As Exception
            ' Any failure clears the grid, so no partial result is left on screen.
            cnx.Log(ex.Message, Me.Name, "panColchon")
            funciones.quitarSplashEspera()
            dgvPedido.DataSource = Nothing
            ShowMessage.ShowMsg("No se pudo generar el pedido.")
        End Try

        ' Also runs after a caught exception.
        funciones.quitarSplashEspera()
    End Sub

End Class
