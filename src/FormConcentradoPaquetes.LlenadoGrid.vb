' Builds a sales concentrate report for packages. LlenarGrid checks the date, weekday and hour
' inputs and turns the filters into one SQL condition string. It merges the rows of three query
' builders into tableArticulos, filters and sorts them by family, and inserts a subtotal row per
' family and a grand-total row. It then writes the sums and percentages into DataGridView1. The
' Generar button runs it behind a wait worker, and Excel exports whatever the grid holds. The
' check boxes enable and reset the family and branch combos.
Partial Public Class FormConcentradoPaquetes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PorDinero picks between money and quantity queries. The Generar button calls this with no
    ''' argument, so in practice only rbDinero switches it on. Only MySqlException is caught here;
    ''' any other exception goes up to the caller.
    ''' </summary>
    Private Sub LlenarGrid(Optional PorDinero As Boolean = False)
        Try
            ' Input is checked before anything is cleared, so an invalid request leaves the
            ' previous grid in place.
            If DateFin.Value.Date < DateInicio.Value.Date Then
                ShowMessage.ShowMsg("EL FIN DE PERIODO NO PUEDE SER MAYOR AL INICIO DEL PERIODO", ShowMsgImage.Alert)
                DateFin.Focus()
                Exit Sub
            ElseIf checkDia.Checked Then
                ' A weekday filter needs a real weekday; a value of 0 or less means none was
                ' chosen.
                If cmbDia.SelectedValue <= 0 Then
                    ShowMessage.ShowMsg("SELECCIONA EL DIA DE LA SEMANA QUE DESEAS GENERAR.", ShowMsgImage.Alert)
                    cmbDia.Focus()
                    Exit Sub
                End If
            End If
            'Procedimiento para ARMARLA
            'EN ESTA PARTE HAY QE AGRUPAR POR MES, DIA O ENTRE FECHAS
            LlenarTableSucursales(cmbSucursal.SelectedValue)
            ' The radio button can only turn money mode on; it never forces it off.
            If rbDinero.Checked = True Then PorDinero = True

            DataGridConcentradoPedidos.Rows.Clear() 'limpiamos el grid siempre
            tableArticulos.Columns.Clear()
            tableArticulos.Rows.Clear()
            ' The grid is bound to the emptied table so old results vanish even if a later step
            ' exits early.
            DataGridView1.DataSource = tableArticulos

            Dim where As String = ""
            Dim wherepromo As String = ""
            Dim wherepromoligada As String = ""
            Dim porDia As Boolean = False
            Dim Total As Decimal = 0
            If checkArticulo.Checked = True Then
                ' The article ID takes precedence over the name; an empty ID falls back to a LIKE
                ' search on the escaped name. btnBuscar clears the ID first so a stale ID can't
                ' override a new name.
                If Trim(txtIDArticulo.Text).Length = 0 Then
                    where = where & " and a.nombre like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtArticulo.Text)) & "%' "
                    wherepromo = wherepromo & " and p.nombre like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtArticulo.Text)) & "%' "
                Else
                    where = where & " and a.id_articulo='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtIDArticulo.Text)) & "' "
                    wherepromo = wherepromo & " and pd.id_articulo = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtIDArticulo.Text)) & "' "
                End If
            End If

            If checkFamilia.Checked = True Then
                ' A family value of 0 means "MOSTRAR TODAS", so no family condition is added for
                ' it.
                If cmbFamilia.SelectedValue > 0 Then
                    where = where & " and a.id_familia = '" & cmbFamilia.SelectedValue & "' "
                    wherepromo = wherepromo & " and a.id_familia = '" & cmbFamilia.SelectedValue & "' "
                End If
            End If

            Dim fInicio As String = funciones.ConvertirFechaaMysql(DateInicio.Value)
            Dim fFin As String = funciones.ConvertirFechaaMysql(DateFin.Value)
            ' The inline query cross-joins five 0–9 digit tables to get 100,000 consecutive days
            ' from the base date. It keeps the days in the range and groups them by month and
            ' year, giving one row per calendar month. A range that touches parts of three months
            ' yields three rows, each with a "YYYY-MM" key and a Spanish month label.
            If checkMeses.Checked Then
                Me.dataMeses = cnx.DataTable("select date_format(fechas,'%Y-%m') as MesAnio, CASE date_format(fechas,'%m') WHEN 1 THEN concat('ENERO-',date_format(fechas,'%Y')) WHEN 2 THEN concat('FEBRERO-',date_format(fechas,'%Y')) WHEN 3 THEN concat('MARZO-',date_format(fechas,'%Y')) WHEN 4 THEN concat('ABRIL-',date_format(fechas,'%Y')) WHEN 5 THEN concat('MAYO-',date_format(fechas,'%Y')) WHEN 6 THEN concat('JUNIO-',date_format(fechas,'%Y')) WHEN 7 THEN concat('JULIO-',date_format(fechas,'%Y')) WHEN 8 THEN concat('AGOSTO-',date_format(fechas,'%Y')) WHEN 9 THEN concat('SEPTIEMBRE-',date_format(fechas,'%Y')) WHEN 10 THEN concat('OCTUBRE-',date_format(fechas,'%Y')) WHEN 11 THEN concat('NOVIEMBRE-',date_format(fechas,'%Y')) WHEN 12 THEN concat('DICIEMBRE-',date_format(fechas,'%Y')) END  as MES from (select adddate('1900-01-01',t4.i*10000 + t3.i*1000 + t2.i*100 + t1.i*10 + t0.i) fechas from (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t0, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t1, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t2, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t3, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t4) v where fechas between '" & fInicio & "' and '" & fFin & "' group by month(fechas),year(fechas) order by fechas asc;")

                ' No rows means no generated day fell inside the range, so month grouping is
                ' impossible and the method stops.
                If dataMeses.Rows.Count = 0 Then
                    ShowMessage.ShowMsg("VERIFIQUE LAS FECHAS POR FAVOR, NO SE PUEDE AGRUPAR POR MES", ShowMsgImage.Alert)
                    DateInicio.Focus()
                    Exit Sub
                End If
            Else
                If checkDia.Checked Then
                    ' This uses the same 100,000-day generator but keeps one row per date whose
                    ' weekday matches cmbDia. The labels look like day-MON-year.
                    Me.dataMeses = cnx.DataTable("select date_format(fechas,'%Y-%m-%d') as MesAnio, CASE date_format(fechas,'%m') WHEN 1 THEN concat(date_format(fechas,'%d'),'-ENE-',date_format(fechas,'%Y')) WHEN 2 THEN concat(date_format(fechas,'%d'),'-FEB-',date_format(fechas,'%Y')) WHEN 3 THEN concat(date_format(fechas,'%d'),'-MAR-',date_format(fechas,'%Y')) WHEN 4 THEN concat(date_format(fechas,'%d'),'-ABR-',date_format(fechas,'%Y')) WHEN 5 THEN concat(date_format(fechas,'%d'),'-MAY-',date_format(fechas,'%Y')) WHEN 6 THEN concat(date_format(fechas,'%d'),'-JUN-',date_format(fechas,'%Y')) WHEN 7 THEN concat(date_format(fechas,'%d'),'-JUL-',date_format(fechas,'%Y')) WHEN 8 THEN concat(date_format(fechas,'%d'),'-AGO-',date_format(fechas,'%Y')) WHEN 9 THEN concat(date_format(fechas,'%d'),'-SEP-',date_format(fechas,'%Y')) WHEN 10 THEN concat(date_format(fechas,'%d'),'-OCT-',date_format(fechas,'%Y')) WHEN 11 THEN concat(date_format(fechas,'%d'),'-NOV-',date_format(fechas,'%Y')) WHEN 12 THEN concat(date_format(fechas,'%d'),'-DIC-',date_format(fechas,'%Y')) END  as MES from (select adddate('1900-01-01',t4.i*10000 + t3.i*1000 + t2.i*100 + t1.i*10 + t0.i) fechas from (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t0, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t1, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t2, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t3, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t4) v where fechas between '" & fInicio & "' and '" & fFin & "' " & "and dayofweek(fechas) = '" & cmbDia.SelectedValue & "' group by fechas order by fechas asc;")
                    ' cmbDia values are compared with MySQL DAYOFWEEK, which numbers Sunday as 1
                    ' through Saturday as 7. The same weekday is applied to the sale timestamp in
                    ' the main condition string.
                    where = where & " and dayofweek(vd.fechaalta) = '" & cmbDia.SelectedValue & "' "
                    porDia = True
                    If dataMeses.Rows.Count = 0 Then
                        ShowMessage.ShowMsg("VERIFIQUE LAS FECHAS, NO HAY DÍA " & cmbDia.Text & " EN EL PERIODO SELECCIONADO.", ShowMsgImage.Alert)
                        DateInicio.Focus()
                        Exit Sub
                    End If
                End If
            End If

            'armamos intervalos
            dataHoras.Rows.Clear()
            dataHoras.Columns.Clear()
            ' dataHoras is cleared of rows and columns on every run, so it only has columns when
            ' the hour filter is on.
            If checkHorario.Checked Then
                dataHoras.Columns.Add("inicio")
                dataHoras.Columns.Add("fin")
                where &= " and time(vd.fechaalta) >= '" & hora1.Value.ToString("HH:mm") & "' and time(vd.fechaalta) < '" & hora2.Value.ToString("HH:mm") & "' "
                ' Equal or reversed hours are rejected, after the condition has been appended, so
                ' the early exit discards it.
                If hora1.Value < hora2.Value Then
                    If checkIntervalos.Checked Then
                        Dim timeInicio As Date = hora1.Value
                        Dim timeFin As Date = hora2.Value
                        Dim Inicio As String
                        Dim Fin As String
                        ' This cuts the span into one-hour slices, and the last slice is clipped
                        ' to the end hour. From 08:30 to 10:00 the slices are 08:30–09:30 and then
                        ' 09:30–10:00, because adding an hour to 09:30 passes 10:00. The defaults
                        ' 08:00–21:00 give 13 slices.
                        Do While timeInicio < timeFin
                            'Se agregan horas cerradas de 1 en 1
                            Inicio = timeInicio.ToString("HH:mm")
                            timeInicio = timeInicio.AddHours(1)
                            If timeInicio > timeFin Then
                                Fin = timeFin.ToString("HH:mm")
                            Else
                                Fin = timeInicio.ToString("HH:mm")
                            End If
                            dataHoras.Rows.Add(Inicio, Fin)
                        Loop
                    Else
                        dataHoras.Rows.Add(hora1.Value.ToString("HH:mm"), hora2.Value.ToString("HH:mm"))
                    End If
                Else
                    ShowMessage.ShowMsg("REVISE QUE LAS HORAS SEAN CORRECTAS POR FAVOR")
                    hora1.Focus()
                    Exit Sub
                End If
            End If


            Dim tableGrid As New DataTable
            tableGrid.Rows.Clear()
            ' The first result set uses the same condition string, period and day mode as the two
            ' promotion queries below.
            Dim dt2 As DataTable = cnx.DataTable(MostrarConcentrado(PorDinero, fInicio, fFin, porDia, where))

            ' The columns were cleared above, so the first result set supplies the schema. Clone
            ' creates a new table object, so tableArticulos no longer refers to the table bound at
            ' the start.
            If tableArticulos.Columns.Count <= 0 Then
                tableArticulos = dt2.Clone
            End If

            ' ImportRow copies each row into tableArticulos by matching column names.
            For Each dr2 As DataRow In dt2.Rows
                tableArticulos.ImportRow(dr2)
            Next

            tableGrid.Rows.Clear()
            ' Emptying dt2 stops the loop below from importing the first result set a second time
            ' when the promotion query is skipped.
            dt2.Rows.Clear()
            If cmbTipoVenta.SelectedValue <= 2 Then
                dt2 = cnx.DataTable(MostrarConcentradoPromocion(PorDinero, fInicio, fFin, porDia, where))

                If tableArticulos.Columns.Count <= 0 Then
                    tableArticulos = dt2.Clone
                End If

            End If
            For Each dr2 As DataRow In dt2.Rows
                tableArticulos.ImportRow(dr2)
            Next

            tableGrid.Rows.Clear()
            ' Linked-promotion rows follow the same sale-type rule. When that rule skips this
            ' query, dt2 is still empty or still holds the promotion rows imported just above.
            If cmbTipoVenta.SelectedValue <= 2 Then
                dt2 = cnx.DataTable(MostrarConcentradoPromocionLigado(PorDinero, fInicio, fFin, porDia, where))

                If tableArticulos.Columns.Count <= 0 Then
                    tableArticulos = dt2.Clone
                End If
            End If
            For Each dr2 As DataRow In dt2.Rows
                tableArticulos.ImportRow(dr2)
            Next

            ' Without an "acumulado" column nothing can be filtered, sorted or totaled, so the
            ' empty table is shown with a notice.
            If tableArticulos.Columns.Contains("acumulado") = False Then
                DataGridView1.DataSource = tableArticulos
                ShowMessage.ShowMsg("No hay registros de los criterios seleccionados.")
                Exit Sub
            End If

            ' By default only rows with positive "acumulado" are kept. For an active sale type
            ' flagged as consumo or cortesia, zero rows are kept too.
            Dim filtro As String = "acumulado > 0"
            If cnx.DataTable("SELECT id_tipoventa FROM tipoventa WHERE status = 1 AND (consumo = 1 OR cortesia = 1) AND id_tipoventa = '" & cmbTipoVenta.SelectedValue & "';").Rows.Count > 0 Then filtro = "acumulado >= 0"
            ' Rows are sorted by family and then by "acumulado" descending. Grouping below relies
            ' on equal family values being adjacent.
            Dim dv As DataView = New DataView(tableArticulos, filtro, "familia asc, acumulado desc", DataViewRowState.CurrentRows)
            tableArticulos = dv.ToTable()

            If tableArticulos.Rows.Count > 0 Then
                Dim ultimaFila As DataRow
                Dim filaActual As String = ""
                Dim contFila As Integer = 0
                Dim arr As New ArrayList

                ' arr records the row count at which each column-1 group ends. Values A,A,B,B,B
                ' give boundaries 2 and 5, because a change is detected on the third row and the
                ' final count is added after the loop.
                For Each columnas In tableArticulos.Rows
                    If contFila > 0 Then
                        If columnas(1).ToString <> filaActual Then
                            arr.Add(contFila)
                        End If
                    End If
                    filaActual = columnas(1).ToString
                    contFila += 1
                Next
                arr.Add(contFila)
                Dim tCount As Integer = 0
                ' tCount shifts each insertion by the number of rows already inserted. With
                ' boundaries 2 and 5, rows go in at 2 and then 6, leaving A,A,TOTAL,B,B,B,TOTAL.
                For Each row In arr
                    ultimaFila = tableArticulos.NewRow
                    ' Column 2 holding "TOTAL: " is the marker the summing and percentage loops
                    ' use to spot subtotal rows.
                    ultimaFila(2) = "TOTAL: "
                    tableArticulos.Rows.InsertAt(ultimaFila, row + tCount)
                    tCount += 1
                Next

                ' The grand-total row is marked with "TOTALES: " rather than "TOTAL: ", so the
                ' loops treat it as an ordinary row whose empty cells count as 0.
                tableArticulos.Rows.Add(Nothing, Nothing, "TOTALES: ")
            Else
                ' An empty table after filtering ends the method with no message; the grid still
                ' shows the table bound earlier.
                Exit Sub
            End If

            DataGridView1.DataSource = tableArticulos
            funciones.AlternarColoresGrid(DataGridView1)
            Dim [let] As String = ""
            ' Repeated column-1 values are blanked so each group name shows only once. Subtotal
            ' rows have an empty column 1, which resets the comparison before the next group.
            For Each row In DataGridView1.Rows
                If row.Cells(1).Value.ToString = [let] Then
                    row.Cells(1).Value = ""
                Else
                    [let] = row.Cells(1).Value.ToString
                End If
            Next

            If DataGridView1.RowCount > 0 Then
                For Each dataColumn As DataGridViewColumn In DataGridView1.Columns
                    dataColumn.SortMode = DataGridViewColumnSortMode.Programmatic
                    ' Only the numeric columns between index 3 and the last two columns are
                    ' summed; the last two columns hold the percentages.
                    If dataColumn.Index > 2 And dataColumn.Index < DataGridView1.Columns.Count - 2 Then
                        dataColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Dim totalCol As Decimal = 0
                        Dim totalTotales As Decimal = 0
                        Dim cellDato As Decimal = 0
                        ' totalTotales is the running subtotal written into each "TOTAL: " row and
                        ' then reset. totalCol keeps adding across groups and is written into the
                        ' last row. Values 3 and 5 in one group and 2 in the next give subtotals 8
                        ' and 2 and a total of 10. Subtotal rows never feed either sum.
                        For Each dataRow As DataGridViewRow In DataGridView1.Rows
                            If dataRow.Cells(2).Value.ToString = "TOTAL: " Then
                                DataGridView1.Item(dataColumn.Index, dataRow.Index).Value = totalTotales
                                totalTotales = 0
                            Else
                                If dataRow.Cells(dataColumn.Index).Value Is DBNull.Value Then
                                    cellDato = 0
                                Else
                                    If dataRow.Cells(dataColumn.Index).Value Is Nothing Then
                                        cellDato = 0
                                    Else
                                        cellDato = dataRow.Cells(dataColumn.Index).Value
                                        totalCol += cellDato
                                        totalTotales += cellDato
                                    End If
                                End If
                            End If
                        Next
                        ' The grand total of the ACUMULADO column is the divisor for the relative
                        ' percentages.
                        If dataColumn.Name = "ACUMULADO" Then
                            Total = totalCol
                        End If
                        DataGridView1.Item(dataColumn.Index, DataGridView1.Rows.Count - 1).Value = totalCol
                    End If
                Next

                ' Percentages are skipped when the total is zero, which also avoids dividing by
                ' zero.
                If Total > 0 Then
                    'HASTA EL MOMENTO NO SE HAN HECHO % RELATIVO NI ACUMULADO POR MESES Y POR DIAS ENTRE FECHAS.
                    Dim dataPorcent As Decimal = 0
                    For Each dataColumn As DataGridViewColumn In DataGridView1.Columns
                        dataColumn.SortMode = DataGridViewColumnSortMode.Programmatic
                        Dim totalPorcentaje As Decimal = 0
                        Dim dataAcumulado As Decimal = 0
                        ' Columns are visited in order, so "% RELATIVO" is filled before "%
                        ' ACUMULADO" reads it only if it sits before it. The code relies on that
                        ' layout.
                        If dataColumn.Index >= DataGridView1.Columns.Count - 2 Then
                            dataColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            For Each dataRow As DataGridViewRow In DataGridView1.Rows
                                'HASTA EL MOMENTO NO SE HAN HECHO % RELATIVO Y ACUMULADO POR MESES Y POR DIAS ENTRE FECHAS.
                                Select Case dataColumn.Name
                                    Case "% RELATIVO"
                                        ' The % format multiplies by 100: 25 out of 200 gives
                                        ' 0.125, shown as "12.5%". Subtotal rows get their group's
                                        ' share, and the last row gets 100%.
                                        DataGridView1.Item(dataColumn.Index, dataRow.Index).Value = Format(CDec(DataGridView1("ACUMULADO", dataRow.Index).Value / Total), "#.##%")
                                    Case "% ACUMULADO"
                                        ' The grand-total row is left out of the cumulative
                                        ' percentage.
                                        If dataRow.Index < DataGridView1.RowCount - 1 Then
                                            If dataRow.Cells(2).Value.ToString = "TOTAL: " Then
                                                ' dataAcumulado holds the sum of the group's
                                                ' relative percentages. It is divided by 100 because
                                                ' the % format multiplies by 100 again.
                                                DataGridView1.Item(dataColumn.Index, dataRow.Index).Value = Format(dataAcumulado / 100, "0.##%")
                                                dataAcumulado = 0
                                            Else
                                                ' A zero share formatted with "#.##%" is just "%";
                                                ' stripping the sign leaves text that is not
                                                ' numeric, so it counts as 0.
                                                If IsNumeric(Replace(DataGridView1.Item("% RELATIVO", dataRow.Index).Value, "%", "")) Then
                                                    dataPorcent = Replace(DataGridView1.Item("% RELATIVO", dataRow.Index).Value, "%", "")
                                                Else
                                                    dataPorcent = 0
                                                End If
                                                dataAcumulado += dataPorcent
                                                ' totalPorcentaje is never reset inside the column,
                                                ' so detail rows show a running share across all
                                                ' groups. Relatives of 12.5 and 30 show 12.5% and
                                                ' then 42.5%.
                                                totalPorcentaje += dataPorcent
                                                DataGridView1.Item(dataColumn.Index, dataRow.Index).Value = Format(totalPorcentaje / 100, "0.##%")
                                            End If
                                        End If
                                End Select
                            Next
                        End If
                    Next
                    DataGridView1.Focus()
                End If
            End If

            With DataGridView1
                If .RowCount > 0 Then
                    ' Column 0 is hidden but frozen together with column 1, so the group names
                    ' stay in view while scrolling sideways.
                    .Columns(0).Frozen = True
                    .Columns(0).Visible = False
                    .Columns(1).Frozen = True
                    .Columns(1).MinimumWidth = 200
                End If
            End With

        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' The error is logged and the connection closed; the grid keeps whatever had been
            ' built so far.
            cnx.Log(ex.Message, Me.Name, "LlenarGrid()")
            cnx.Desconectar()
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormConcentradoPaquetes_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
        DataGridConcentradoPedidos.Rows.Clear()
        cnx.LlenarCombo("select 0 as id_sucursal,'MOSTRAR TODAS' as nombre union select id_sucursal,nombre from sucursal where venta=1 and status=1;", cmbSucursal, "nombre", "id_sucursal")
        cnx.LlenarCombo("select 0 as id_familia,'MOSTRAR TODAS' as familia  union select id_familia,familia from familia where status=1;", cmbFamilia, "familia", "id_familia")
        cnx.LlenarCombo("SELECT 'MOSTRAR TODOS' AS TIPO, 0 AS ID_TIPOVENTA UNION SELECT tipo,id_tipoventa FROM tipoventa WHERE mostrador = 1 OR domicilio = 1 OR consumo = 1 OR cortesia = 1;", cmbTipoVenta, "tipo", "id_tipoventa")
        ' Only the time part of the parsed defaults matters to the hour filter and the slicing.
        hora1.Value = Date.Parse("08:00:00")
        hora2.Value = Date.Parse("21:00:00")
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        pnlExcel.Visible = True
        funciones.Centrar(pnlExcel)
        ' The export reads from DataGridView1, so it includes the blanked group names, subtotal
        ' rows and formatted percentages.
        funciones.GuardarExcel(ProgressBarAreas, DataGridView1, lblPorcentaje, "", True, True)
        pnlExcel.Visible = False
    End Sub

    Private Sub DateInicio_ValueChanged(sender As Object, e As EventArgs) Handles DateInicio.ValueChanged
        ' A date change clears DataGridConcentradoPedidos, not DataGridView1, where the report is
        ' shown.
        DataGridConcentradoPedidos.Rows.Clear()
    End Sub

    Private Sub DateFin_ValueChanged(sender As Object, e As EventArgs) Handles DateFin.ValueChanged
        DataGridConcentradoPedidos.Rows.Clear()
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            ' The form is disabled and the wait worker started before the report runs on this
            ' thread. RunWorkerAsync throws if the worker is already busy, and that is logged
            ' through the catch below.
            formulario = Me
            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()
            LlenarGrid()
            cnx.detenerEspera()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
            cnx.detenerEspera()
        End Try
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' The ID is cleared first so a cancelled search leaves the name as the only article
        ' filter.
        txtIDArticulo.Clear()
        ClassBusquedas.MuestraInventario(cnx.DataTable("select id_articulo,nombre from articulo where venta=1 and status=1;"), txtIDArticulo, txtArticulo, 0, 1, Me, 5)
    End Sub

    Private Sub checkSucursal_CheckedChanged(sender As Object, e As EventArgs) Handles checkSucursal.CheckedChanged
        If checkSucursal.Checked Then
            ' Both branches reset the combo to 0 ("MOSTRAR TODAS"), so unchecking never leaves a
            ' hidden branch filter behind.
            cmbSucursal.SelectedValue = 0
            cmbSucursal.Enabled = True
        Else
            cmbSucursal.SelectedValue = 0
            cmbSucursal.Enabled = False
        End If
    End Sub

    Private Sub checkFamilia_CheckedChanged(sender As Object, e As EventArgs) Handles checkFamilia.CheckedChanged
        If checkFamilia.Checked Then
            ' LlenarGrid ignores the family combo unless this box is checked, and the reset to 0
            ' keeps an unchecked box from filtering.
            cmbFamilia.SelectedValue = 0
            cmbFamilia.Enabled = True
        Else
            cmbFamilia.SelectedValue = 0
            cmbFamilia.Enabled = False
        End If
    End Sub
End Class
