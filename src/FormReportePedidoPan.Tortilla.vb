' Builds a per-branch bread order forecast for the date chosen in dtpFecha and shows it in
' dgvPedido. Both routines refuse dates more than six days ahead and map the weekday to a MySQL
' DAYOFWEEK number and a tortilla factor. They then disable the form, start the main form's wait
' worker, average four weeks of history for that weekday and bind the result. Tortilla also
' retypes and renames the columns, then looks up increases that cover the date. If the user
' accepts them, it applies them to the tortilla totals and records this in tituloAumento.
Imports WindowsApplication1.ClassConexion
Imports WindowsApplication1.ModuloVariablesGlobales
Partial Public Class FormReportePedidoPan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Increases for article 61 whose date range covers the chosen date, read by index as branch
    ''' name, start, end, amount and type.
    ''' </summary>
    Private aumento As DataTable
    ''' <summary>
    ''' Assigned " *Con aumento" only when the user accepts an increase in Tortilla.
    ''' </summary>
    Private tituloAumento As String

    ''' <summary>
    ''' Works like Tortilla but uses an inner join, so branches with no matching movements get no
    ''' row; it shows the raw HORNEADOS and TORTILLAS columns and applies no increases. The early
    ''' returns exit before the wait worker starts, which is why they skip the splash removal after
    ''' End Try.
    ''' </summary>
    Private Sub Tortilla2()
        Try
            Dim fecha As String = funciones.ConvertirFechaaMysql(dtpFecha.Value)
            Dim dia As String = dtpFecha.Value.DayOfWeek.ToString
            ' DateDiff counts calendar days from today: if today is Monday, next Sunday (6) passes
            ' and next Monday (7) is refused. Past dates are not refused.
            If DateDiff(DateInterval.Day, Now.Date, dtpFecha.Value.Date) > 6 Then
                ShowMsg("No se puede realizar pedido de la próxima semana.")
                Return
            End If
            Dim diasEntra As Integer
            Dim sumTortilla As String
            ' The numbers follow MySQL DAYOFWEEK (Sunday=1 to Saturday=7), so the SQL picks the
            ' same weekday in history. sumTortilla is text because it is spliced into the SQL as a
            ' literal such as ".8".
            Select Case dia
                Case "Monday"
                    diasEntra = 2
                    sumTortilla = ".8"
                Case "Tuesday"
                    diasEntra = 3
                    sumTortilla = ".5"
                Case "Wednesday"
                    diasEntra = 4
                    sumTortilla = ".5"
                Case "Thursday"
                    diasEntra = 5
                    sumTortilla = ".5"
                Case "Friday"
                    diasEntra = 6
                    sumTortilla = ".8"
                Case "Saturday"
                    diasEntra = 7
                    sumTortilla = ".8"
                Case "Sunday"
                    diasEntra = 1
                    sumTortilla = ".8"
                Case Else
                    Return
            End Select
            formulario = Me
            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()
            ' The window runs from 28 to 7 days before the date and holds exactly four of that
            ' weekday (-28, -21, -14, -7), hence /4. Example: Monday totals of 200 give HORNEADOS
            ' 50 and TORTILLAS ROUND(50*.8)=40. Only movement type 15 of article 61 counts, and
            ' branch 26 is excluded.
            sql = "SELECT
s.nombre AS SUCURSAL,
ROUND((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & diasEntra & ") THEN id.cantidad ELSE 0 END) / 4)) AS HORNEADOS,
ROUND((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & diasEntra & ") THEN id.cantidad ELSE 0 END) / 4) * " & sumTortilla & ") AS TORTILLAS
FROM inventariomovimiento i
INNER JOIN inventariomovimientodetalle id ON i.id_inventariomovimiento = id.id_inventariomovimiento
AND i.id_sucursal = id.id_inventariomovimientosucursal
INNER JOIN sucursal s ON i.id_sucursal = s.id_sucursal
WHERE i.status = 1 And id.status = 1 And s.status = 1
AND s.id_sucursal <> 26
AND i.id_tipomovimientoinventario = 15
AND id.id_articulo = 61
AND DATE(i.fechaalta) BETWEEN DATE_SUB('" & fecha & "', INTERVAL 28 DAY) AND DATE_SUB('" & fecha & "', INTERVAL 7 DAY)
GROUP BY i.id_Sucursal"
            informacion = cnx.DataTable(sql)
            dgvPedido.DataSource = informacion
            With dgvPedido
                ' Only the first two columns are locked, so the third (TORTILLAS here) can be
                ' edited by hand.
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
            cnx.Log(ex.Message, Me.Name, "tortilla")
        End Try
        funciones.quitarSplashEspera()
    End Sub

    Private Sub Tortilla()
        Try
            Dim fecha As String = funciones.ConvertirFechaaMysql(dtpFecha.Value)
            Dim dia As String = dtpFecha.Value.DayOfWeek.ToString
            If DateDiff(DateInterval.Day, Now.Date, dtpFecha.Value.Date) > 6 Then
                ShowMsg("No se puede realizar pedido de la próxima semana.")
                Return
            End If
            Dim diasEntra As Integer
            Dim sumTortilla As String
            Select Case dia
                Case "Monday"
                    diasEntra = 2
                    sumTortilla = ".8"
                Case "Tuesday"
                    diasEntra = 3
                    sumTortilla = ".5"
                Case "Wednesday"
                    diasEntra = 4
                    sumTortilla = ".5"
                Case "Thursday"
                    diasEntra = 5
                    sumTortilla = ".5"
                Case "Friday"
                    diasEntra = 6
                    sumTortilla = ".8"
                Case "Saturday"
                    diasEntra = 7
                    sumTortilla = ".8"
                Case "Sunday"
                    diasEntra = 1
                    sumTortilla = ".8"
                Case Else
                    Return
            End Select
            formulario = Me
            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()
            ' The temporary table holds the filtered movements so the second SELECT can LEFT JOIN
            ' from sucursal, giving a row to every active selling branch except 26. For a branch
            ' with no movements, fechaalta is NULL, the CASE falls to ELSE 0 and both totals come
            ' out 0.
            sql = "DROP TEMPORARY TABLE IF EXISTS tmp_inventario;
CREATE TEMPORARY TABLE tmp_inventario
SELECT
i.id_sucursal,
i.fechaalta,
id.cantidad
FROM inventariomovimiento i
INNER JOIN inventariomovimientodetalle id ON i.id_inventariomovimiento = id.id_inventariomovimiento
AND i.id_sucursal = id.id_sucursal
WHERE i.status = 1 AND id.status = 1
AND i.id_tipomovimientoinventario = 15
AND id.id_articulo = 61
AND DATE(i.fechaalta) BETWEEN DATE_SUB('" & fecha & "', INTERVAL 28 DAY) AND DATE_SUB('" & fecha & "', INTERVAL 7 DAY);
SELECT
s.nombre AS SUCURSAL,
ROUND((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & diasEntra & ") THEN i.cantidad ELSE 0 END) / 4)) AS HORNEADOS,
ROUND((SUM(CASE WHEN DAYOFWEEK(i.fechaalta) IN (" & diasEntra & ") THEN i.cantidad ELSE 0 END) / 4) * " & sumTortilla & ") AS TORTILLAS
FROM sucursal s
LEFT JOIN tmp_inventario i ON s.id_sucursal = i.id_sucursal
WHERE s.status = 1 AND s.venta = 1 AND s.id_sucursal <> 26
GROUP BY s.id_sucursal;"
            informacion = cnx.DataTable(sql)
            ' Copying into new Integer columns converts the rounded values and gives the new
            ' headers. After the removals below, the order is SUCURSAL, PRONOSTICO HORNEADOS,
            ' TOTAL TORTILLAS, and later code relies on index 2 being the tortilla total.
            informacion.Columns.Add("PRONOSTICO HORNEADOS", GetType(Integer))
            informacion.Columns.Add("TOTAL TORTILLAS", GetType(Integer))
            For Each dr In informacion.Rows
                dr(3) = dr(1)
                dr(4) = dr(2)
            Next
            ' Removing index 1 twice drops HORNEADOS first, then TORTILLAS, which has shifted into
            ' index 1.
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
WHERE ap.id_articulo = 61 AND ap.status = 1
AND DATE('" & fecha & "') BETWEEN ap.fecha_inicio AND ap.fecha_fin"
            aumento = cnx.DataTable(sql)
            ' On success the wait screen ends here, before the increase question is shown.
            funciones.quitarSplashEspera()
            If aumento.Rows.Count > 0 Then
                If ShowMsg("Realizar aumento", "Existe un aumento para el pedido del día " & fecha & ".¿Desea aplicar el aumento?",
                               ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                    ' Rows are matched by branch name, not id, and only TOTAL TORTILLAS changes.
                    ' For PORCENTAJE, 40 with 25 gives Math.Round(40*1.25)=50; any other type adds
                    ' the amount, so 40+10 gives 50. Several increases for one branch apply in
                    ' turn and compound. Math.Round rounds halves to even, so 42.5 gives 42.
                    For Each drA In aumento.Rows
                        For Each drI In informacion.Rows
                            If drA(0) = drI(0) Then
                                ' Skips cells that hold no number, such as DBNull.
                                If IsNumeric(drI(2)) Then
                                    If drA(4) = "PORCENTAJE" Then
                                        drI(2) = Math.Round(drI(2) * (1 + (drA(3) / 100)))
                                    Else
                                        drI(2) = drI(2) + drA(3)
                                    End If
                                End If
                            End If
                        Next
                    Next
                    tituloAumento = " *Con aumento"
                End If
            End If
            dgvPedido.DataSource = informacion
            With dgvPedido
                .Columns(0).ReadOnly = True
                ' Column 2, TOTAL TORTILLAS, stays editable so the order can be adjusted by hand.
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
            ' On failure the grid is unbound, so no partial result stays on screen.
            cnx.Log(ex.Message, Me.Name, "Tortilla")
            funciones.quitarSplashEspera()
            dgvPedido.DataSource = Nothing
            ShowMessage.ShowMsg("No se pudo generar el pedido.")
        End Try

    End Sub
End Class
