' Builds a per-branch report that compares two date ranges, counting sales of the chosen type
' whose time from horaventa to horapaquete or horavuelta is at most, or more than, a given number
' of minutes. Load sets the logo and fills both combos, each with a 0 placeholder row that Shown
' then selects. The search click checks the dates, minutes and type, builds one MySQL query from
' two grouped subqueries joined to sucursal, binds the result to gridSatisfacion and appends a
' TOTALES row. That row is summed column by column, and its percentage cells are then recomputed
' from the sums. ValidacionPeriodo supplies the header text for each range, and TSExcel exports
' the filled grid.
Imports DevComponents.DotNetBar.SuperGrid
Imports MySql.Data.MySqlClient

Public Class FormReporteSatisfacionTiempos
    ''' <summary>
    ''' Connection helper used for every query, combo fill and error log in this form.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Helper used here for image conversion, date conversion, grid clearing and Excel export.
    ''' </summary>
    Dim funciones As New ClassFunciones

#Region "PROGRESS BAR"
    Private Sub ProgressBarAreas_Click(sender As Object, e As EventArgs) Handles ProgressBarAreas.Click

    End Sub

    Private Sub lblPorcentaje_Click(sender As Object, e As EventArgs) Handles lblPorcentaje.Click

    End Sub
#End Region

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    Private Sub FormReporteSatisfacionTiempos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FormReporteSatisfacionTiempos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim dt As New DataTable
            dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
            ' Each row overwrites imglogo, so when several images have status 1 the last one
            ' returned is shown.
            For Each dr In dt.Rows
                imglogo = funciones.Bytes_Imagen(dr(0))
            Next
            PictureBox1.BackgroundImage = imglogo
            ' The UNION puts a 0 row ahead of the active counter or delivery sale types; TSBuscar
            ' refuses to search while 0 is selected, and ids 1 and 2 pick the time columns.
            cnx.LlenarCombo("SELECT 0 AS id_tipoventa, 'SELECCIONE UN TIPO DE VENTA' AS nombre UNION SELECT id_tipoventa,tipo AS nombre FROM tipoventa WHERE status = 1 and (mostrador = 1 or domicilio = 1)", cmbTipo, "nombre", "id_tipoventa")
            ' Zone 0 means all zones, because TSBuscar adds a zone filter only for ids above 0.
            cnx.LlenarCombo("select 0 as id_zona, 'MOSTRAR TODAS' as descripcion union select id_zona,descripcion from zona where status=1; ", cmbZona, "descripcion", "id_zona")
        Catch ex As Exception
            ' A loading failure is only logged, and the form stays open with whatever was filled
            ' before the error.
            cnx.Log(ex.Message, Me.Name, "FormReporteSatisfacionTiempos_Load")
        End Try
    End Sub
    Private Sub txtMinutos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMinutos.KeyPress
        ' Backspace (code 8) always passes, and any other key outside the digit codes 48 to 57 is
        ' swallowed, so only whole non-negative minutes can be typed; pasted text is not filtered
        ' here, which is why the search also checks IsNumeric.
        If Not Asc(e.KeyChar) = 8 Then '<IMPEDIR EL USO DE CUALQUIER SIMBOLO ESPECIAL>
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' The export runs only when the grid has rows, so an empty report is never written.
        If gridSatisfacion.RowCount > 0 Then
            funciones.GuardarExcel(Me.ProgressBarAreas, Me.gridSatisfacion, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        Try
            Dim cadena As String = ""
            Dim periodo As String = ""
            Dim dt As New DataTable
            Dim texto1 As String = ""
            Dim texto2 As String = ""
            Dim tipoVenta As String = ""
            Dim suma As Double = 0
            Dim valido As Boolean = True

            ' The four range ends are converted once for the checks below, and the query converts
            ' the pickers again on its own.
            Dim periodo1Inicio As Date = funciones.ConvertirFechaaMysql(InicioPeriodo1.Value)
            Dim periodo1Fin As Date = funciones.ConvertirFechaaMysql(FinPeriodo1.Value)
            Dim periodo2Inicio As Date = funciones.ConvertirFechaaMysql(InicioPeriodo2.Value)
            Dim periodo2Fin As Date = funciones.ConvertirFechaaMysql(FinPeriodo2.Value)

            ' The grid is cleared before validation, so a rejected search leaves it empty instead
            ' of showing the previous report.
            funciones.limpiarGrid(gridSatisfacion)

            If periodo1Inicio > periodo1Fin Then
                ShowMessage.ShowMsg("VERIFIQUE LA FECHA DE INICIO DEL PERIODO 1", ShowMsgImage.Alert)
                Exit Sub
            End If
            If periodo2Inicio > periodo2Fin Then
                ShowMessage.ShowMsg("VERIFIQUE LA FECHA DE INICIO DEL PERIODO 2")
                Exit Sub
            End If
            'valida si fecha inicio de periodo2 es menor a la fecha de inicio y fin de periodo1 
            If periodo2Inicio <= periodo1Inicio And periodo2Inicio <= periodo1Fin Then
                ' With the next check, this makes period 2 start strictly after period 1 ends: if
                ' period 1 runs from 1 to 15 March, a period 2 starting on 1 March fails here, one
                ' starting on 15 March fails below, and one starting on 16 March passes.
                ShowMessage.ShowMsg("SELECCIONA UN RANGO DE FECHAS DIFERENTES. PERIODO 2 DEBE SER MAYOR QUE EL PERIODO 1")
                InicioPeriodo2.Focus()
                Exit Sub
            End If
            'valida si fecha inicio de periodo2 es mayor a la fecha de inicio de periodo1 y menor a la fecha fin de periodo1
            If periodo2Inicio >= periodo1Inicio And periodo2Inicio <= periodo1Fin Then
                ShowMessage.ShowMsg("VERIFICA EL RANGO DE FECHAS DE LOS PERIODOS.")
                InicioPeriodo1.Focus()
                Exit Sub
            End If
            'valida si fecha fin de periodo2 es mayor a la fecha de inicio de periodo1 y menor a la fecha fin de periodo1
            If periodo2Fin > periodo1Inicio And periodo2Fin < periodo1Fin Then
                ShowMessage.ShowMsg("VERIFICA EL RANGO DE FECHAS DE LOS PERIODOS.")
                InicioPeriodo2.Focus()
                Exit Sub
            End If
            If txtMinutos.Text = "" OrElse Not IsNumeric(txtMinutos.Text) Then
                ShowMessage.ShowMsg("INGRESA LOS MINUTOS PARA CALCULAR LA SATISFACCIÓN DEL CLIENTE")
                txtMinutos.Focus()
                Exit Sub
            End If
            ' SelectedValue 0 is the placeholder row added in Load.
            If cmbTipo.SelectedValue = 0 Then
                ShowMessage.ShowMsg("SELECCIONA UN TIPO DE VENTA")
                cmbTipo.Focus()
                Exit Sub
            End If
            ' TIMEDIFF subtracts its second argument from its first, so type 1 measures horaventa
            ' to horapaquete and type 2 horaventa to horavuelta; the pair is spliced into the
            ' query as the argument list.
            If cmbTipo.SelectedValue = 1 Then
                tipoVenta = "horapaquete,horaventa"
            End If
            If cmbTipo.SelectedValue = 2 Then
                tipoVenta = "horavuelta,horaventa"
            End If
            ' Here periodo carries the zone filter, which goes at the end of the outer WHERE.
            If cmbZona.SelectedValue > 0 Then
                periodo = "and s.id_zona = '" & cmbZona.SelectedValue & "' "
            End If
            ' The header texts become upper-cased column aliases in the query, so the grid headers
            ' name each range.
            texto1 = ValidacionPeriodo(InicioPeriodo1, FinPeriodo1)
            texto2 = ValidacionPeriodo(InicioPeriodo2, FinPeriodo2)

            ' Each subquery counts status-1 sales of the chosen type per branch within one range
            ' and splits them into Menor (elapsed minutes at most txtMinutos) and Mayor (more); a
            ' sale at 13:00 packaged at 13:25 gives 1500 seconds, 25 minutes, and with a limit of
            ' 30 it counts in Menor. The LEFT JOINs keep every active selling branch, and IFNULL
            ' turns a branch with no sales into zeros. The percent columns are text ending in '%',
            ' and the difference columns subtract those strings, which MySQL turns into numbers by
            ' reading their leading digits.
            cadena = "SELECT s.id_sucursal,s.nombre AS 'SUCURSAL', " & _
                        "IFNULL(p1.periodo1,0) AS '" & texto1.ToString.ToUpper & "', " & _
                        "IFNULL(p2.periodo2,0) AS '" & texto2.ToString.ToUpper & "'," & _
                        "IFNULL(p2.periodo2,0) - ifnull(p1.periodo1,0) AS 'DIF. DE PEDIDOS'," & _
                        "CONCAT(TRUNCATE(if(IFNULL(p1.periodo1,0) > 0,(IFNULL(p2.periodo2,0) - ifnull(p1.periodo1,0)) * 100 / IFNULL(p1.periodo1,0) ,0),2),'%') as '% DE DIFERENCIA', " & _
                        "IFNULL(p1.menor,0) AS 'PEDIDOS MENOR A " & txtMinutos.Text & " MINUTOS DEL" & texto1.ToUpper & "'," & _
                        "@var := CONCAT(TRUNCATE(IFNULL((p1.menor/p1.periodo1),0) *100 ,2),'%') AS '% " & texto1.ToUpper & "'," & _
                        "IFNULL(p2.menor,0) AS 'PEDIDOS MENOR A " & txtMinutos.Text & " MINUTOS DEL " & texto2.ToUpper & "'," & _
                        "@var2 := CONCAT(TRUNCATE(IFNULL((p2.menor/p2.periodo2),0) * 100,2),'%') AS '% DEL " & texto2.ToUpper & "'," & _
                        "CONCAT(TRUNCATE(IFNULL((@var2 - @var),0),2),'%') AS 'DIFERENCIA DE %' ," & _
                        "IFNULL(p1.mayor,0) AS 'PEDIDOS MAYOR A " & txtMinutos.Text & " MINUTOS DEL " & texto1.ToUpper & "'," & _
                        "@dif := CONCAT(TRUNCATE(IFNULL((p1.mayor/p1.periodo1),0) * 100,2),'%') AS '% SATISFACION CLIENTE " & texto1.ToUpper & "'," & _
                        "IFNULL(p2.mayor,0) AS 'PEDIDOS MAYOR A" & txtMinutos.Text & " MINUTOS DEL " & texto2.ToUpper & "'," & _
                        "@dif2 := CONCAT(TRUNCATE(IFNULL((p2.mayor/p2.periodo2),0) * 100,2),'%') AS '% SATISFACION CLIENTE " & texto2.ToUpper & "', " & _
                        "CONCAT(TRUNCATE(IFNULL((@dif2 - @dif),0),2),'%') AS 'DIFERENCIA SATISFACION CLIENTE' " & _
                    "FROM sucursal s " & _
                    "LEFT JOIN (SELECT v.id_sucursal,COUNT(v.fechaalta) AS 'periodo1'," & _
                            "COUNT(IF((TIME_TO_SEC(TIMEDIFF(" & tipoVenta & ")) / 60) <= '" & txtMinutos.Text & "',1,NULL)) AS 'Menor'," & _
                            "COUNT(IF((TIME_TO_SEC(TIMEDIFF(" & tipoVenta & ")) / 60) > '" & txtMinutos.Text & "',1,NULL)) AS 'Mayor' " & _
                        "FROM  venta v " & _
                        "INNER JOIN tiempo t " & _
                        "ON (t.id_sucursal = v.id_sucursal AND t.id_venta = v.id_venta) " & _
                        "WHERE date(v.fechaalta) " & _
                        "BETWEEN  ('" & funciones.ConvertirFechaaMysql(InicioPeriodo1.Value) & "') " & _
                        "AND ('" & funciones.ConvertirFechaaMysql(FinPeriodo1.Value) & "') " & _
                        "AND v.id_tipoventa = '" & cmbTipo.SelectedValue & "' " & _
                        "AND v.status = 1 " & _
                        "GROUP BY v.id_sucursal) AS p1 ON p1.id_sucursal=s.id_sucursal " & _
                    "LEFT JOIN (SELECT v.id_sucursal,COUNT(v.fechaalta) AS 'periodo2'," & _
                        "COUNT(IF((TIME_TO_SEC(TIMEDIFF(" & tipoVenta & ")) / 60) <= '" & txtMinutos.Text & "',1,NULL)) AS 'Menor'," & _
                        "COUNT(IF((TIME_TO_SEC(TIMEDIFF(" & tipoVenta & ")) / 60) > '" & txtMinutos.Text & "',1,NULL)) AS 'Mayor' " & _
                        "FROM  venta v " & _
                        "INNER JOIN tiempo t " & _
                        "ON (t.id_sucursal = v.id_sucursal and t.id_venta = v.id_venta) " & _
                        "WHERE date(v.fechaalta) " & _
                        "BETWEEN  ('" & funciones.ConvertirFechaaMysql(InicioPeriodo2.Value) & "') " & _
                        "AND ('" & funciones.ConvertirFechaaMysql(FinPeriodo2.Value) & "') " & _
                        "AND v.id_tipoventa = '" & cmbTipo.SelectedValue & "' " & _
                        "AND v.status = 1 " & _
                        "GROUP BY v.id_sucursal) as p2 on p2.id_sucursal=s.id_sucursal " & _
                    "WHERE s.venta=1 and s.status=1 " & _
                    "" & periodo & ";"
            ' The column order of this result fixes every index used below: 2 and 3 are the period
            ' counts, 4 and 5 the count difference, 6 to 10 the Menor counts and shares, and 11 to
            ' 15 the Mayor ones.
            dt = cnx.DataTable(cadena)
            'agrega fila vacia ya que los ultimos totales sumados de cada columna se pongan en color azul
            dt.Rows.Add(Nothing, "TOTALES")
            ' The TOTALES row has its other cells empty (DBNull), so the summing loop skips them
            ' even though it reads every row.
            gridSatisfacion.DataSource = dt

            ' track is the index of the last grid row, which is used as the totals row.
            Dim track As Integer = gridSatisfacion.Rows.Count - 1

            Dim fila As Integer = 2
            With gridSatisfacion

                ' Column 0 holds id_sucursal and is hidden; it stays frozen with the branch name
                ' while the user scrolls.
                .Columns(0).Visible = False
                .Columns(0).Frozen = True
                .Columns(1).Frozen = True
                ' Aquamarine marks the period-1 columns and some difference columns, and
                ' LightSteelBlue marks the period-2 ones; the colours go by position only, so
                ' adding a SELECT column means shifting these indexes.
                .Columns(2).DefaultCellStyle.BackColor = Color.Aquamarine
                .Columns(5).DefaultCellStyle.BackColor = Color.Aquamarine
                .Columns(6).DefaultCellStyle.BackColor = Color.Aquamarine
                .Columns(10).DefaultCellStyle.BackColor = Color.Aquamarine
                .Columns(11).DefaultCellStyle.BackColor = Color.Aquamarine

                .Columns(3).DefaultCellStyle.BackColor = Color.LightSteelBlue
                .Columns(7).DefaultCellStyle.BackColor = Color.LightSteelBlue
                .Columns(8).DefaultCellStyle.BackColor = Color.LightSteelBlue
                .Columns(12).DefaultCellStyle.BackColor = Color.LightSteelBlue
                .Columns(13).DefaultCellStyle.BackColor = Color.LightSteelBlue

                ' Every column from index 2 on is right-aligned as a number.
                Do While fila <= .Columns.Count - 1
                    .Columns(fila).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    fila = fila + 1
                Loop
            End With
            Dim col As Integer = 2
            Dim fin_col As Integer = gridSatisfacion.Columns.Count - 1
            Dim fila2 As Integer
            ' Sums each column from index 2 over all rows into the totals row. Cells that are
            ' DBNull or contain '%' are skipped, so percent columns total 0 here and are
            ' overwritten below; for example, counts of 40 and 20 plus the empty totals cell give
            ' 60.
            While col <= fin_col '<recorre columnas>
                For fila2 = 0 To track
                    If gridSatisfacion.Rows(fila2).Cells(col).Value IsNot DBNull.Value Then
                        If InStr(1, gridSatisfacion.Rows(fila2).Cells(col).Value, "%") = 0 Then
                            suma = suma + gridSatisfacion.Rows(fila2).Cells(col).Value
                        End If
                    End If
                Next
                gridSatisfacion.Rows(track).Cells(col).Value = suma
                suma = 0
                col = col + 1
            End While '</recorre columnas/>

            ' The TOTALES row added above is present whenever the query returned, so this block
            ' runs on every successful search.
            If gridSatisfacion.RowCount > 0 Then
                'calcular el porcentaje de retardos y temprano del mismo periodo
                gridSatisfacion.Rows(track).Cells(5).Value = Format((gridSatisfacion.Rows(track).Cells(4).Value / gridSatisfacion.Rows(track).Cells(2).Value) * 100, "0.00") & "%"
                ' A zero period-1 total makes NaN or infinity, and this turns it into
                ' 0.00%. Cell 5 is the order difference over the period-1 count, e.g. 12 over 60
                ' gives 20.00%.
                If gridSatisfacion.Rows(track).Cells(2).Value = 0 Then gridSatisfacion.Rows(track).Cells(5).Value = "0.00%"
                ' This is the period-1 share of orders within the limit, taken from the summed
                ' counts: 42 over 60 gives 70.00%, and with no period-1 orders 0 over 0 gives NaN,
                ' which the next line turns into 0.00%.
                gridSatisfacion.Rows(track).Cells(7).Value = Format((gridSatisfacion.Rows(track).Cells(6).Value / gridSatisfacion.Rows(track).Cells(2).Value) * 100, "0.00") & "%"
                If gridSatisfacion.Rows(track).Cells(7).Value = "NaN%" Then gridSatisfacion.Rows(track).Cells(7).Value = "0.00%"
                ' The same share for period 2 is cell 8 over cell 3, with the same NaN
                ' replacement.
                gridSatisfacion.Rows(track).Cells(9).Value = Format((gridSatisfacion.Rows(track).Cells(8).Value / gridSatisfacion.Rows(track).Cells(3).Value) * 100, "0.00") & "%"
                If gridSatisfacion.Rows(track).Cells(9).Value = "NaN%" Then gridSatisfacion.Rows(track).Cells(9).Value = "0.00%"
                'calcular diferencias
                gridSatisfacion.Rows(track).Cells(10).Value = CStr(Math.Round(Double.Parse(Mid(gridSatisfacion.Rows(track).Cells(9).Value, 1, Len(gridSatisfacion.Rows(track).Cells(9).Value) - 1)) - Double.Parse(Mid(gridSatisfacion.Rows(track).Cells(7).Value, 1, Len(gridSatisfacion.Rows(track).Cells(7).Value) - 1)), 3)) & "%"
                ' The over-limit share is 100 minus the within-limit share, not the summed Mayor
                ' count over the total: 70.00% within gives 30.00%. Cell 14 is built the same way
                ' from cell 9.
                gridSatisfacion.Rows(track).Cells(12).Value = Format(100 - Double.Parse(Mid(gridSatisfacion.Rows(track).Cells(7).Value, 1, Len(gridSatisfacion.Rows(track).Cells(7).Value) - 1)), "0.00") & "%"
                gridSatisfacion.Rows(track).Cells(14).Value = Format(100 - Double.Parse(Mid(gridSatisfacion.Rows(track).Cells(9).Value, 1, Len(gridSatisfacion.Rows(track).Cells(9).Value) - 1)), "0.00") & "%"
                ' This is period 2's over-limit share minus period 1's, so 25.00% and 30.00% give
                ' -5.00%.
                gridSatisfacion.Rows(track).Cells(15).Value = Format(Double.Parse(Mid(gridSatisfacion.Rows(track).Cells(14).Value, 1, Len(gridSatisfacion.Rows(track).Cells(14).Value) - 1)) - Double.Parse(Mid(gridSatisfacion.Rows(track).Cells(12).Value, 1, Len(gridSatisfacion.Rows(track).Cells(12).Value) - 1)), "0.00") & "%"
            End If
        Catch ex As Exception
            ' Errors from the search are logged under the name btnBuscar_Click and shown to the user.
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
            ShowMessage.ShowMsg("OCURRIO UN ERROR AL GENERAR EL REPORTE")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a Spanish range label from the two pickers and adds years only when the ends fall in
    ''' different years. For 1 to 15 of one month it gives '1 al 15 de' plus the month name, for 28
    ''' February to 5 March it gives both days with their month names, and any change of year adds '
    ''' del ' and the year to both ends. Month names come from MonthName.
    ''' </summary>
    Private Function ValidacionPeriodo(inicioPeriodo As DateTimePicker, finPeriodo As DateTimePicker) As String
        Dim texto As String
        If Not inicioPeriodo.Value.Month = finPeriodo.Value.Month Then
            texto = inicioPeriodo.Value.Day & " de " & MonthName(inicioPeriodo.Value.Month) & " al " & finPeriodo.Value.Day & " de " & MonthName(finPeriodo.Value.Month)
            If Not inicioPeriodo.Value.Year = finPeriodo.Value.Year Then
                texto = inicioPeriodo.Value.Day & " de " & MonthName(inicioPeriodo.Value.Month) & " del " & inicioPeriodo.Value.Year & " al " & finPeriodo.Value.Day & " de " & MonthName(finPeriodo.Value.Month) & " del " & finPeriodo.Value.Year
            End If
        ElseIf Not inicioPeriodo.Value.Year = finPeriodo.Value.Year Then
            texto = inicioPeriodo.Value.Day & " de " & MonthName(inicioPeriodo.Value.Month) & " del " & inicioPeriodo.Value.Year & " al " & finPeriodo.Value.Day & " de " & MonthName(finPeriodo.Value.Month) & " del " & finPeriodo.Value.Year
        Else
            texto = inicioPeriodo.Value.Day & " al " & finPeriodo.Value.Day & " de " & MonthName(inicioPeriodo.Value.Month)
        End If
        Return texto
    End Function

    ''' <summary>
    ''' This runs after Load has filled the combos, so setting both to 0 selects the placeholder and
    ''' all-zones rows, and the grid starts empty.
    ''' </summary>
    Private Sub FormReporteSatisfacionTiempos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        funciones.limpiarGrid(gridSatisfacion)
        cmbTipo.SelectedValue = 0
        cmbZona.SelectedValue = 0
    End Sub
End Class
