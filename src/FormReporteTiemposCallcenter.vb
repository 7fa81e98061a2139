' Builds a report of call-center delivery order timings between two dates, for all branches or
' one. Generate (button or F1) dispatches on the selected mode. Both detailed modes run
' mostrarTiempos, which fills DataGridView1 with one row per order and DataGridView2 with summary
' counts. Concentrated mode runs mostrarDiferencias, which counts per branch how many orders
' stayed at or under, or went over, a minute threshold at each stage. In concentrated mode,
' double-clicking a count opens panelDetalles with the matching folios, and double-clicking a
' folio there opens FormDetallesVentas. Every action reads the filter controls afresh when it
' runs.
Imports Microsoft.Office.Interop

Public Class FormReporteTiemposCallcenter
    ''' <summary>
    ''' Shared connection helper: runs every query, fills the branch combo and receives every logged
    ''' exception message from this form.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Shared helper for MySQL date text, keystroke handling, grid colouring, panel centring and
    ''' Excel export.
    ''' </summary>
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Returns filters and result areas to their defaults. Shown calls it before the branch combo
    ''' is filled, so Shown sets SelectedValue to 0 again after LlenarCombo.
    ''' </summary>
    Private Sub limpiar()
        panelDetalles.Visible = False
        txtMinutos.Text = ""
        rbConcentrado.Checked = True
        cmbSucursal.SelectedValue = 0
        lbMensaje.Text = ""
        ' Capping MaxDate at the current moment keeps the start date from being set in the future,
        ' and Value is then placed on that cap.
        dateFecha.MaxDate = Now
        dateFecha.Value = dateFecha.MaxDate
        DataGridView2.Rows.Clear()
        txtTotales.Clear()
    End Sub
    ''' <summary>
    ''' Escape works in two steps: with the details panel open it only hides the panel, and a second
    ''' Escape leaves the form. F1 runs the same path as the Generate button.
    ''' </summary>
    Private Sub FormReporteTiemposCallcenter_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If panelDetalles.Visible = True Then
                panelDetalles.Visible = False
            Else
                TSSalir_Click(sender, e)
            End If
        End If
        If e.KeyCode = Keys.F1 Then
            TSGenerar_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Closes and unbinds the details panel through PictureBox1_Click before the form closes.
    ''' </summary>
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        PictureBox1_Click(sender, e)
        Close()
    End Sub

    ''' <summary>
    ''' The button stays disabled while the report runs, so a second click cannot start another
    ''' query while the first is still filling the grids.
    ''' </summary>
    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            TSGenerar.Enabled = False
            ' Any open folio list belongs to the previous report, so it is hidden and unbound
            ' before new results replace the grid behind it.
            If panelDetalles.Visible = True Then
                PictureBox1_Click(sender, e)
            End If
            ' Both detailed modes share mostrarTiempos, which sets its listing threshold by
            ' checking rbDetalleGral itself.
            If rbDetallado.Checked = True Or rbDetalleGral.Checked = True Then
                mostrarTiempos()
            ElseIf rbConcentrado.Checked = True Then
                ' Concentrated mode needs a minute threshold. With blank text, focus moves to the
                ' box, an alert is shown and no query runs.
                If Trim(txtMinutos.Text).Length > 0 Then
                    mostrarDiferencias()
                Else
                    txtMinutos.Focus()
                    ShowMessage.ShowMsg("ESPECIFIQUE LOS MINUTOS COMO PARAMETRO, POR FAVOR", ShowMsgImage.Alert)
                End If
            End If
            TSGenerar.Enabled = True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Runs once the form is visible: clears the filters, unbinds the main grid, then loads the
    ''' branch combo. The query unions a synthetic row with id 0 labelled for all branches ahead of
    ''' the active selling branches.
    ''' </summary>
    Private Sub FormReporteTiemposCallcenter_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            limpiar()
            DataGridView1.DataSource = Nothing
            cnx.LlenarCombo("select 0 as id_sucursal, 'TODAS LAS SUCURSALES' as nombre union select id_sucursal,nombre from sucursal where venta=1 and status=1;", cmbSucursal, "nombre", "id_sucursal")
            ' Id 0 is the all-branches choice. mostrarTiempos treats any value other than 0, and
            ' mostrarDiferencias any value above 0, as a single branch.
            cmbSucursal.SelectedValue = 0
            rbConcentrado.Checked = True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormReporteTiemposCallcenter_Shown")
        End Try
    End Sub
    ''' <summary>
    ''' Detailed report. It loads the active colour rules, picks a listing threshold, queries one
    ''' row per type-2 order and colours late cells and cancelled rows. When at least one order is
    ''' listed, it also fills DataGridView2 with stage threshold counts, sale-hour range counts, and
    ''' per-colonia and per-repartidor totals.
    ''' </summary>
    Private Sub mostrarTiempos()
        Dim minutos As Integer
        Dim minutos2, minutos3, minutos4, minutosConsulta As Integer
        Dim strLimites, rangoEncabezado As String
        Dim tabla, tablaDetalle As DataTable
        Dim wher As String = ""
        strLimites = ""
        rangoEncabezado = ""
        Dim fecha1, fecha2 As String
        fecha1 = ""
        fecha2 = ""
        tabla = New DataTable
        tablaDetalle = New DataTable
        minutos = 0
        minutos2 = 0
        minutos3 = 0
        minutos4 = 0
        minutosConsulta = 0
        Try
            DataGridView2.Rows.Clear()
            txtTotales.Visible = True
            Label4.Visible = True
            ' Each active colour rule row holds: 0 clave, 1 the grid column it applies to, 2 the
            ' limit as a time (sec_to_time(minutos*60), so 15 minutes becomes 00:15:00), 3 the
            ' background ARGB and 4 the foreground ARGB. The colouring loop below reads them.
            tabla = cnx.DataTable("select d.clave,d.columnagrid as columna,sec_to_time(d.minutos*60) as minutos,c.fondo,c.fuente from diferencia_tiempo d inner join color c on c.id_color=d.id_color where d.status=1;")
            ' The general detail lists every order with more than zero elapsed minutes. The plain
            ' detailed mode lists only orders above the DIF5 minutes.
            If rbDetalleGral.Checked = True Then
                minutos = 0
            Else
                minutos = cnx.DevolverCAMPO(Me.Name, "select minutos from diferencia_tiempo where clave='DIF5' and status=1;")
            End If
            ' Filters on the sending branch (id_sucursalenvia). mostrarDiferencias joins sucursal
            ' on the same column, so both modes group orders under the same branch.
            If cmbSucursal.SelectedValue <> 0 Then
                wher = " and v.id_sucursalenvia='" & cmbSucursal.SelectedValue & "' "
            End If
            ' Both ends go into an inclusive BETWEEN on date(c.fechaalta), so a single-day range
            ' uses the same date twice.
            fecha1 = funciones.ConvertirFechaaMysql(dateFecha.Value)
            fecha2 = funciones.ConvertirFechaaMysql(dateFecha2.Value)
            DataGridView1.DataSource = Nothing
            ' Elapsed time falls back to the latest stamp present: regreso, salida, bolsa,
            ' imprime, recibe, then alta. An order with alta 12:00 and bolsa 12:40 and no later
            ' stamps counts as 40 minutes. Only orders above minutos are listed. The group by on
            ' c.id_ventatmp and c.id_ventatmpsucursal fold the detail lines into one row per order, and PRODUCTOS joins
            ' those lines. The DIF columns compare time of day only, because date_format drops the
            ' date.
            DataGridView1.DataSource = cnx.DataTable("select s.nombre as SUCURSAL,time(c.fechaalta) as ALTA,time(c.fecharecibe) RECIBE, timediff(date_format(c.fecharecibe,'%H:%i:%s'),date_format(c.fechaalta,'%H:%i:%s')) as 'DIF ALTA-RECIBE', time(c.fechaimprime) as IMPRIME, timediff(date_format(c.fechaimprime,'%H:%i:%s'),date_format(c.fecharecibe,'%H:%i:%s')) as 'DIF RECIBE-IMPRIME', time(c.fechabolsa) as BOLSA, timediff(date_format(c.fechabolsa,'%H:%i:%s'),date_format(c.fechaimprime,'%H:%i:%s')) as 'DIF IMPRIME-BOLSA', time(c.fechasalida) as SALIDA, timediff(date_format(c.fechasalida,'%H:%i:%s'),date_format(c.fechabolsa,'%H:%i:%s')) as 'DIF BOLSA-SALIDA', time(c.fecharegreso) as REGRESO, timediff(date_format(c.fecharegreso,'%H:%i:%s'),date_format(c.fechasalida,'%H:%i:%s')) as 'DIF SALIDA-REGRESO', timediff(date_format(c.fecharegreso,'%H:%i:%s'),date_format(c.fechaalta,'%H:%i:%s')) as 'DIF TOTAL', time(c.fechacancela) as CANCELA, c.id_ventatmp as FOLIOTMP, c.id_venta as FOLIOREAL, date(c.fechaalta) as FECHA, upper(co.nombre) AS COLONIA,CONCAT(u.nombre,' ',IFNULL(u.apellido,'')) as REPARTIDOR, (group_concat( truncate( vd.cantidad,0),' ' , case  when vd.id_promocion is null then a.nombre  else p.nombre end , ' ', ifnull(vd.observacion,''))) as PRODUCTOS" _
                & " from callcenter_status_pedidos c inner join ventatmp v on v.id_venta=c.id_ventatmp and v.id_sucursal=c.id_ventatmpsucursal inner join ventatmpdetalle vd on  vd.id_venta=v.id_venta and vd.id_ventasucursal=v.id_sucursal inner join articulo a on a.id_articulo=vd.id_articulo left join promocion p on p.id_promocion=vd.id_promocion left join articulo a2 on a2.id_articulo = vd.ID_ARTICULOPROMO inner join venta v2 on v2.id_venta=c.id_venta and v2.id_sucursal=c.id_ventasucursal inner join tiempo t on t.id_venta=v2.id_venta and t.id_ventasucursal=v2.id_sucursal inner join sucursal s on s.id_sucursal=v.id_sucursalenvia left join relacionventacolonia r on r.id_venta=v2.id_venta and r.id_ventasucursal=v2.id_sucursal left join colonia co on co.id_colonia=r.id_colonia and co.id_sucursal=r.id_coloniasucursal left join usuario u on u.id_usuario=t.id_usuariorepartidor and u.id_sucursal=t.id_usuariorepartidorsucursal " _
                & "where date(c.fechaalta) between '" & fecha1 & "' and '" & fecha2 & "' " & wher & "and (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),c.fechaalta)) / 60  ) > " & minutos & "  and c.id_tipoventa=2 group by c.id_ventatmp, c.id_ventatmpsucursal order by s.nombre,c.fechaalta;")
            DataGridView1.Focus()
            With DataGridView1
                Dim columnaItem As String = ""
                ' Sorting is disabled so the query's order (branch name, then alta time) stays as
                ' shown.
                For Each column In DataGridView1.Columns
                    column.SortMode = DataGridViewColumnSortMode.NotSortable
                    columnaItem = column.name
                Next
                If .RowCount > 0 Then
                    .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    ' intercalar colores
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With
            ' For each rule, colours every row whose cell in the rule's column is strictly greater
            ' than the rule's limit. With a 00:15:00 limit, 00:22:10 is coloured and 00:15:00 is
            ' not. Rules run in table order, so a later rule that also matches a cell replaces the
            ' earlier colours.
            For Each Item As DataRow In tabla.Rows
                For Each Row As DataGridViewRow In DataGridView1.Rows
                    ' When the rule names a column the grid lacks, Exit For leaves only the row
                    ' loop, and the next rule is still checked.
                    If Not DataGridView1.Columns(Item(1)) Is Nothing Then
                        ' A null stage difference means a stamp was never recorded, and that cell
                        ' is left uncoloured.
                        If Not Row.Cells(Item(1)).Value Is DBNull.Value Then
                            If Row.Cells(Item(1)).Value > Item(2) Then
                                ' The stored integers are read as packed ARGB values.
                                Row.Cells(Item(1)).Style.BackColor = Color.FromArgb(Item(3))
                                Row.Cells(Item(1)).Style.ForeColor = Color.FromArgb(Item(4))
                            End If
                        End If
                    Else
                        Exit For
                    End If
                Next
            Next
            ' Runs after rule colouring. PintarGrid sets the row default style, and cell-level
            ' styles take precedence over it, so in a cancelled row the cells already coloured by
            ' a rule keep the rule's colours.
            PintarGrid()
            txtTotales.Text = DataGridView1.RowCount
            ' Stage thresholds come from diferencia_tiempo: DIF2 feeds the IMPRIME-BOLSA counts,
            ' DIF3 the BOLSA-SALIDA counts and DIF4 the SALIDA-REGRESO counts. Each test passes
            ' when the returned text is non-empty, and otherwise the variable keeps 0.
            strLimites = cnx.DevolverCAMPO(Me.Name, "select minutos from diferencia_tiempo where clave='DIF1' and status=1;")
            If Trim(strLimites.Length) > 0 Then minutos2 = CType(strLimites, Integer)
            strLimites = cnx.DevolverCAMPO(Me.Name, "select minutos from diferencia_tiempo where clave='DIF2' and status=1;")
            If Trim(strLimites.Length) > 0 Then minutos3 = CType(strLimites, Integer)
            strLimites = cnx.DevolverCAMPO(Me.Name, "select minutos from diferencia_tiempo where clave='DIF3' and status=1;")
            If Trim(strLimites.Length) > 0 Then minutos4 = CType(strLimites, Integer)
            strLimites = cnx.DevolverCAMPO(Me.Name, "select minutos from diferencia_tiempo where clave='DIF4' and status=1;")
            If Trim(strLimites.Length) > 0 Then minutosConsulta = CType(strLimites, Integer)
            Dim fechas() As String
            ' The configuration value is expected as "start-end". Splitting on "-" must give
            ' exactly two parts. For example, 12:00:00-16:00:00 becomes the BETWEEN operands
            ' '12:00:00' and '16:00:00' and the header text "12:00:00 y 16:00:00 ".
            strLimites = cnx.DevolverCAMPO(Me.Name, "select valor from configuracionesauditoria WHERE configuracion='REP_TIEMPOS_HORAVENTA';")
            If Trim(strLimites.Length) > 0 Then
                fechas = Split(strLimites, "-")
                If fechas.Length = 2 Then
                    strLimites = " '" & fechas(0) & "' and '" & fechas(1) & "' "
                    rangoEncabezado = fechas(0) & " y " & fechas(1) & " "
                End If

            End If
            ' The summary is built only when orders were listed. Its query omits the minutos
            ' condition, so it counts every type-2 order in the date range and branch, not just
            ' the listed ones.
            If DataGridView1.Rows.Count > 0 Then
                ' Each stage length uses the same ifnull fallback on both ends, so a missing later
                ' stamp gives 0 minutes and counts under "menores". For example, with no bolsa
                ' stamp, imprime-bolsa is imprime minus imprime. Percentages are the matching
                ' count over count(*), times 100. The hour-range counts test the time of
                ' v.fechaalta from ventatmp.
                tablaDetalle = cnx.DataTable("select count(*) as 'Total de pedidos', sum(case when (time_to_sec(timediff(ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))),ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta)))) / 60  ) <= '" & minutos3 & "' then 1 else 0 end) as 'IMPRIME-BOLSA menores a " & minutos3 & " mins', sum(case when (time_to_sec(timediff(ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))),ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta)))) / 60  ) > '" & minutos3 & "' then 1 else 0 end)  as 'IMPRIME-BOLSA mayores a " & minutos3 & " mins', " _
                            & "sum(case when (time_to_sec(timediff(ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta)))),ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))) / 60  ) <= '" & minutos4 & "' then 1 else 0 end) as 'BOLSA-SALIDA menores a " & minutos4 & " mins', sum(case when (time_to_sec(timediff(ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta)))),ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))) / 60  ) > '" & minutos4 & "' then 1 else 0 end) as 'BOLSA-SALIDA mayores a " & minutos4 & " mins', " _
                            & "sum(case when (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta)))))) / 60  )<= '" & minutosConsulta & "' then 1 else 0 end) as 'SALIDA-REGRESO menores a " & minutosConsulta & " mins', sum(case when (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta)))))) / 60  )> '" & minutosConsulta & "' then 1 else 0 end) as 'SALIDA-REGRESO mayores a " & minutosConsulta & " mins', " _
                            & "sum(case when (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),c.fechaalta)) / 60  ) <= '" & minutos & "' then 1 else 0 end) as 'Pedidos menores a " & minutos & " mins', sum(case when (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),c.fechaalta)) / 60  ) > '" & minutos & "' then 1 else 0 end) as 'Pedidos mayores a " & minutos & " mins', " _
                            & "ifnull((sum(case when (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),c.fechaalta)) / 60  ) > '" & minutos & "' then 1 else 0 end) / count(*)),0) * 100 as '% de pedidos mayor a " & minutos & " mins.', ifnull((sum(case when (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),c.fechaalta)) / 60  ) <= '" & minutos & "' then 1 else 0 end) / count(*)),0) * 100 as '% de pedidos menor o igual a " & minutos & " mins.', " _
                            & "sum(case when time(v.fechaalta) between " & strLimites & " then 1 else 0 end) as 'Pedidos entre " & rangoEncabezado & "', sum(case when time(v.fechaalta) not between " & strLimites & " then 1 else 0 end) as 'Pedidos fuera de " & rangoEncabezado & "', (sum(case when time(v.fechaalta) between " & strLimites & " then 1 else 0 end) /count(*)) * 100 as '% de Pedidos entre " & rangoEncabezado & "', (sum(case when time(v.fechaalta) not between " & strLimites & " then 1 else 0 end) /count(*)) * 100 as '% de Pedidos fuera de " & rangoEncabezado & "' " _
      & "from callcenter_status_pedidos c inner join ventatmp v on v.id_venta=c.id_ventatmp and v.id_sucursal=c.id_ventatmpsucursal inner join venta v2 on v2.id_venta=c.id_venta and v2.id_sucursal=c.id_ventasucursal inner join sucursal s on s.id_sucursal=v.id_sucursalenvia " _
      & "where date(c.fechaalta) between '" & fecha1 & "' and '" & fecha2 & "' " & wher & " and c.id_tipoventa=2;")
                ' Turns the one-row summary into name/value rows in DataGridView2, one per result
                ' column. Whole numbers are added unchanged and fractional values are rounded to
                ' two decimals, so 33.3333 becomes 33.33.
                For Each Columna As DataColumn In tablaDetalle.Columns
                    For Each Fila As DataRow In tablaDetalle.Rows
                        Dim cantidad As Decimal = 0
                        If Fila(Columna) Mod 1 > 0 Then
                            cantidad = Math.Round(CDec(Fila(Columna)), 2)
                        Else
                            cantidad = Fila(Columna)
                        End If
                        DataGridView2.Rows.Add(Columna.ColumnName, cantidad)
                    Next
                Next
                ' Orders per colonia. The inner joins leave out orders with no colonia relation,
                ' and the >= 0 test leaves out orders whose elapsed time is negative. Groups are
                ' keyed on the colonia id and branch pair, so colonias with the same id in
                ' different branches stay separate.
                tablaDetalle = cnx.DataTable("select upper(CO.NOMBRE) as colonia,count(*) as cantidad from callcenter_status_pedidos c inner join ventatmp v on v.id_venta=c.id_ventatmp and v.id_sucursal=c.id_ventatmpsucursal inner join venta v2 on v2.id_venta=c.id_venta and v2.id_sucursal=c.id_ventasucursal inner join relacionventacolonia r on r.id_venta=v2.id_venta and r.id_ventasucursal=v2.id_sucursal inner join colonia co on co.id_colonia=r.id_colonia and co.id_sucursal=r.id_coloniasucursal where date(c.fechaalta) between '" & fecha1 & "' and '" & fecha2 & "' and c.id_tipoventa=2 and (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),c.fechaalta)) / 60  ) >= 0  " & wher & "group by concat(co.id_colonia,'-',co.id_sucursal);")
                ' minutos is reused as a running total of the listed orders. Colonias with 3 and 5
                ' orders give a total of 8.
                minutos = 0
                If tablaDetalle.Rows.Count > 0 Then
                    ' A blank row, then a header row, separates this block from the summary pairs
                    ' above it.
                    DataGridView2.Rows.Add(Nothing, Nothing)
                    DataGridView2.Rows.Add("COLONIAS: ", "PEDIDOS:")
                    For Each Item1 As DataRow In tablaDetalle.Rows
                        DataGridView2.Rows.Add(Item1(0), Item1(1))
                        minutos = minutos + Item1(1)
                    Next
                    DataGridView2.Rows.Add("TOTAL DE PEDIDOS: ", minutos)
                    funciones.AlternarColoresGrid(DataGridView2)
                End If
                ' Same count per repartidor through tiempo and usuario. Orders without an assigned
                ' delivery user drop out of this block because of the inner joins.
                tablaDetalle = cnx.DataTable("select concat(u.nombre,' ',ifnull(u.apellido,'')) as repartidor,count(*) as cantidad from callcenter_status_pedidos c inner join ventatmp v on v.id_venta=c.id_ventatmp and v.id_sucursal=c.id_ventatmpsucursal inner join venta v2 on v2.id_venta=c.id_venta and v2.id_sucursal=c.id_ventasucursal inner join tiempo t on t.id_venta=v2.id_venta and t.id_ventasucursal=v2.ID_SUCURSAL inner join usuario u on u.id_usuario=t.ID_USUARIOREPARTIDOR" & vbTab & "and u.id_sucursal=t.ID_USUARIOREPARTIDORSUCURSAL where date(c.fechaalta) between '" & fecha1 & "' and '" & fecha2 & "' and c.id_tipoventa=2 and (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),c.fechaalta)) / 60  ) >= 0  " & wher & "group by concat(u.id_usuario,'-',u.id_sucursal);")
                ' The running total restarts for the repartidor block.
                minutos = 0
                If tablaDetalle.Rows.Count > 0 Then
                    DataGridView2.Rows.Add(Nothing, Nothing)
                    DataGridView2.Rows.Add("REPARTIDORES: ", "PEDIDOS:")
                    For Each Item1 As DataRow In tablaDetalle.Rows
                        DataGridView2.Rows.Add(Item1(0), Item1(1))
                        minutos = minutos + Item1(1)
                    Next
                    DataGridView2.Rows.Add("TOTAL DE PEDIDOS: ", minutos)
                    funciones.AlternarColoresGrid(DataGridView2)
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "mostrarTiempos")
        End Try
    End Sub
    ''' <summary>
    ''' Paints cancelled orders (non-blank CANCELA) red with white text, in gridDetalles when
    ''' detalles is True and in DataGridView1 otherwise. The target grid must have a CANCELA column,
    ''' and if it does not, the lookup throws and the exception is logged.
    ''' </summary>
    Private Sub PintarGrid(Optional ByVal detalles As Boolean = False)
        Try
            If detalles Then
                If gridDetalles.RowCount > 0 Then
                    For Each Fila As DataGridViewRow In gridDetalles.Rows
                        ' A null CANCELA is skipped before ToString, and whitespace-only text is
                        ' also treated as not cancelled.
                        If Fila.Cells("CANCELA").Value IsNot DBNull.Value Then
                            If Trim(Fila.Cells("CANCELA").Value.ToString).Length > 0 Then
                                Fila.DefaultCellStyle.BackColor = Color.Red
                                Fila.DefaultCellStyle.ForeColor = Color.White
                            End If
                        End If
                    Next
                End If
            Else
                If DataGridView1.RowCount > 0 Then
                    For Each Fila As DataGridViewRow In DataGridView1.Rows
                        If Fila.Cells("CANCELA").Value IsNot DBNull.Value Then
                            If Trim(Fila.Cells("CANCELA").Value.ToString).Length > 0 Then
                                Fila.DefaultCellStyle.BackColor = Color.Red
                                Fila.DefaultCellStyle.ForeColor = Color.White
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "PintarGrid()")
        End Try
    End Sub

    ''' <summary>
    ''' Each keystroke passes through funciones.TAB and then funciones.SoloNumeros.
    ''' </summary>
    Private Sub txtMinutos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMinutos.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub
    ''' <summary>
    ''' Concentrated report. A UNION returns two rows per branch, labelled "MENOR O IGUAL A n MINS"
    ''' and "MAYOR A n MINS", each with the branch's order total and per-stage counts. With n = 20,
    ''' an order whose alta-to-recibe took 12 minutes counts in the MENOR row. A stage with a null
    ''' stamp has a null difference and counts in neither row. Differences here use full datetimes,
    ''' not time of day.
    ''' </summary>
    Private Sub mostrarDiferencias()
        Dim fecha1, fecha2, minutos As String
        Dim filtroFinalizado, wher As String
        fecha1 = ""
        fecha2 = ""
        minutos = ""
        filtroFinalizado = ""
        wher = ""
        Try
            txtTotales.Visible = False
            Label4.Visible = False
            fecha1 = funciones.ConvertirFechaaMysql(dateFecha.Value)
            fecha2 = funciones.ConvertirFechaaMysql(dateFecha2.Value)
            ' Val reads the leading number of the text, so "15" gives "15". Text with no leading
            ' digits gives 0.
            minutos = CStr(Val(Trim(txtMinutos.Text)))
            If cmbSucursal.SelectedValue > 0 Then
                wher = " and s.id_sucursal='" & cmbSucursal.SelectedValue & "' "
            End If
            ' Unchecked keeps only orders with contiempo = 0, and checked adds no filter. The
            ' double-click drill-down applies the same rule so its folios match these counts.
            If checkContiempo.Checked = False Then
                filtroFinalizado = " and c.contiempo=0 "
            End If
            DataGridView1.DataSource = Nothing
            ' Both halves share count(*), so a branch's two rows show the same TOTAL DE PEDIDOS.
            ' The differing MINUTOS label stops UNION from merging them, and ORDER BY SUCURSAL
            ' keeps each branch's pair adjacent.
            DataGridView1.DataSource = cnx.DataTable("SELECT s.nombre as SUCURSAL,'MENOR O IGUAL A " & minutos & " MINS' as MINUTOS , count(*) 'TOTAL DE PEDIDOS', sum(case when time_to_sec(timediff(c.fecharecibe,c.fechaalta))  /60 <= '" & minutos & "' then 1 else 0 end) as 'DIF ALTA-RECIBE SUC', sum(case when time_to_sec(timediff(c.fechaimprime,c.fecharecibe)) /60 <= '" & minutos & "' then 1 else 0 end) as 'DIF RECIBE SUC-IMPRIME', sum(case when time_to_sec(timediff(c.fechabolsa,c.fechaimprime)) /60 <= '" & minutos & "' then 1 else 0 end) as 'DIF IMPRIME-BOLSA', sum(case when time_to_sec(timediff(c.fechasalida,c.fechabolsa)) /60 <= '" & minutos & "' then 1 else 0 end) as 'DIF BOLSA-SALIDA', sum(case when time_to_sec(timediff(c.fecharegreso,c.fechasalida)) /60 <= '" & minutos & "' then 1 else 0 end) as 'DIF SALIDA-REGRESO' " _
            & "FROM callcenter_status_pedidos c inner join ventatmp v on v.id_venta=c.id_ventatmp and v.id_sucursal=c.id_ventatmpsucursal inner join sucursal s on s.id_sucursal=v.id_sucursalenvia where date(c.fechaalta) between '" & fecha1 & "' and '" & fecha2 & "' and s.venta = 1 And s.status = 1  " & filtroFinalizado & wher & "group by s.id_sucursal " _
            & "UNION " _
            & "SELECT s.nombre as SUCURSAL,'MAYOR A " & minutos & " MINS' as MINUTOS , count(*) 'TOTAL DE PEDIDOS', sum(case when time_to_sec(timediff(c.fecharecibe,c.fechaalta))  /60 > '" & minutos & "' then 1 else 0 end) as 'DIF ALTA-RECIBE SUC', sum(case when time_to_sec(timediff(c.fechaimprime,c.fecharecibe)) /60 > '" & minutos & "' then 1 else 0 end) as 'DIF RECIBE SUC-IMPRIME', sum(case when time_to_sec(timediff(c.fechabolsa,c.fechaimprime)) /60 > '" & minutos & "' then 1 else 0 end) as 'DIF IMPRIME-BOLSA', sum(case when time_to_sec(timediff(c.fechasalida,c.fechabolsa)) /60 > '" & minutos & "' then 1 else 0 end) as 'DIF BOLSA-SALIDA', sum(case when time_to_sec(timediff(c.fecharegreso,c.fechasalida)) /60 > '" & minutos & "' then 1 else 0 end) as 'DIF SALIDA-REGRESO' " _
            & "FROM callcenter_status_pedidos c inner join ventatmp v on v.id_venta=c.id_ventatmp and v.id_sucursal=c.id_ventatmpsucursal inner join sucursal s on s.id_sucursal=v.id_sucursalenvia where date(c.fechaalta) between '" & fecha1 & "' and '" & fecha2 & "' and s.venta = 1 And s.status = 1 " & filtroFinalizado & wher & "group by s.id_sucursal ORDER BY SUCURSAL ;")
            DataGridView1.Focus()
            With DataGridView1
                For Each column In DataGridView1.Columns
                    column.SortMode = DataGridViewColumnSortMode.NotSortable
                    ' Columns from index 2 onward hold counts and are right-aligned. SUCURSAL and
                    ' MINUTOS stay left-aligned.
                    If column.index > 1 Then
                        column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                Next
                If .RowCount > 0 Then
                    .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    ' intercalar colores
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With
            'la siguiente validacion es para eliminar renglones vacios
            For index = DataGridView1.Rows.Count - 1 To 0 Step -1
                ' Column 2 is TOTAL DE PEDIDOS. Walking from the last row down keeps each removal
                ' from shifting rows that have not been checked yet.
                If DataGridView1.Item(2, index).Value = 0 Then
                    DataGridView1.Rows.RemoveAt(index)
                End If
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarDiferencias")
        End Try
    End Sub

    ''' <summary>
    ''' Detailed mode ignores the minute box, so the box is cleared and locked while this mode is
    ''' selected.
    ''' </summary>
    Private Sub rbDetallado_CheckedChanged(sender As Object, e As EventArgs) Handles rbDetallado.CheckedChanged
        If rbDetallado.Checked Then
            txtMinutos.Text = ""
            txtMinutos.ReadOnly = True
        Else
            txtMinutos.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Enter-style navigation on the date picker goes through funciones.TAB.
    ''' </summary>
    Private Sub dateFecha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dateFecha.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub rbConcentrado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rbConcentrado.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub rbDetallado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rbDetallado.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Only concentrated mode uses checkContiempo. Leaving the mode clears and disables it, and
    ''' also locks the minute box.
    ''' </summary>
    Private Sub rbConcentrado_CheckedChanged(sender As Object, e As EventArgs) Handles rbConcentrado.CheckedChanged
        If rbConcentrado.Checked Then
            txtMinutos.ReadOnly = False
            checkContiempo.Enabled = True
        Else
            txtMinutos.ReadOnly = True
            checkContiempo.Checked = False
            checkContiempo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Exports only in the detailed modes. When the summary grid has rows, one workbook gets two
    ''' sheets, "Totales" then "Detalle de Pedidos", named with the branch text and the start date.
    ''' With an empty summary, only the main grid is exported through GuardarExcel. An empty main
    ''' grid exports nothing.
    ''' </summary>
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        Try
            Dim libroExcel As Excel.Workbook
            Dim libroExcels As Excel.Workbooks
            Dim AppExcel As Excel.Application
            If DataGridView1.RowCount = 0 Then
                Exit Sub
            End If
            If rbDetallado.Checked Or rbDetalleGral.Checked Then
                If DataGridView2.RowCount > 0 Then
                    Try
                        Dim tituloArchivoTemporal As String = ""
                        ' f refers to the same funciones instance, so setting it to Nothing
                        ' afterwards only clears this local reference.
                        Dim f As ClassFunciones = funciones
                        AppExcel = f.crearAppExcel
                        libroExcels = f.crearLibrosExcel(AppExcel)
                        libroExcel = f.crearLibroExcel(libroExcels)
                        f.GridAExcelPestaña(DataGridView2, ProgressBarAreas, lblPorcentaje, AppExcel, libroExcels, libroExcel, "Totales", True)
                        f.GridAExcelPestaña(DataGridView1, ProgressBarAreas, lblPorcentaje, AppExcel, libroExcels, libroExcel, "Detalle de Pedidos", True)
                        tituloArchivoTemporal = "Tiempos de Callcenter sucursal " & cmbSucursal.Text & " " & funciones.ConvertirFechaaMysql(dateFecha.Value)
                        f.GuardarLibroExcel(tituloArchivoTemporal, AppExcel, libroExcels, libroExcel)
                        f = Nothing
                    Catch ex As Exception
                        cnx.Log(ex.Message, Me.Name, "TSExcel_Click")
                    End Try
                Else
                    If DataGridView1.RowCount > 0 Then
                        funciones.GuardarExcel(ProgressBarAreas, DataGridView1, lblPorcentaje, "", True, True)
                    End If
                End If

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSExcel_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Drill-down from a concentrated count to its folios. The clicked column picks the stage,
    ''' column 0 gives the branch name and the row's label picks the comparison. Nothing happens in
    ''' the detailed modes.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim tiempo As Integer
        Dim fecha1, fecha2, columna, where As String
        fecha1 = ""
        fecha2 = ""
        columna = ""
        where = ""
        Dim sucursal, consulta, filtroFinalizado As String
        sucursal = ""
        consulta = ""
        filtroFinalizado = ""
        tiempo = 0
        Dim operador As String = ">"
        Try
            ' A header double-click has row index -1 and is ignored.
            If e.RowIndex = -1 Then Exit Sub
            where = ""
            If DataGridView1.RowCount > 0 And rbConcentrado.Checked Then
                columna = DataGridView1.Columns(e.ColumnIndex).Name.ToString
                sucursal = DataGridView1.Item(0, e.RowIndex).Value
                ' Only count cells are numeric, so double-clicks on SUCURSAL or MINUTOS return
                ' without a message.
                If IsNumeric(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value) Then
                    tiempo = DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value
                Else
                    Exit Sub
                End If
                ' A zero count means there are no folios to list, so the user is told instead of
                ' being shown an empty panel.
                If tiempo <= 0 Then
                    ShowMessage.ShowMsg("NO HAY FOLIOS CON " & columna, ShowMsgImage.Info)
                    Exit Sub
                End If
                If checkContiempo.Checked = False Then
                    filtroFinalizado = " and c.contiempo=0 "
                End If
                ' The label comes from mostrarDiferencias' query: rows starting with MENOR use <=,
                ' and MAYOR rows keep >.
                If DataGridView1.Item(1, e.RowIndex).Value.ToString.StartsWith("MENOR") Then operador = "<="
                'para filtrar por sucursal
                where = " and s.nombre='" & Replace(Replace(sucursal, "\", "\\"), "'", "''") & "' "
                ' The branch is filtered by name, with backslashes and single quotes doubled for
                ' the SQL literal, so A'B becomes A''B.
                fecha1 = funciones.ConvertirFechaaMysql(dateFecha.Value)
                fecha2 = funciones.ConvertirFechaaMysql(dateFecha2.Value)
                gridDetalles.DataSource = Nothing
                ' TOTAL DE PEDIDOS is numeric but is not a stage, so it falls to Case Else and
                ' shows the hint.
                Select Case columna
                    Case "DIF ALTA-RECIBE SUC"
                        ' Each stage query lists orders whose stage is above (or, on the MENOR row, at or under) the minutes in
                        ' txtMinutos, read at click time rather than when the report was
                        ' generated. FOLIO and suc must stay as columns 0 and 1 for
                        ' gridDetalles_CellDoubleClick.
                        consulta = "select c.id_ventatmp as FOLIO,c.id_ventatmpsucursal as suc, c.id_venta as TICKET,/*s.nombre as SUCURSAL,*/time(c.fechaalta) as ALTA,time(c.fecharecibe) RECIBE, timediff(date_format(c.fecharecibe,'%H:%i:%s'),date_format(c.fechaalta,'%H:%i:%s')) as 'DIF ALTA-RECIBE', time(c.fechacancela) as CANCELA,date(c.fechaalta) as FECHA from callcenter_status_pedidos c inner join ventatmp v on (v.id_venta=c.id_ventatmp and v.id_sucursal=c.id_ventatmpsucursal) inner join sucursal s on (s.id_sucursal=v.id_sucursalenvia) where date(c.fechaalta) between '" & fecha1 & "' and '" & fecha2 & "' " & where & "and (time_to_sec(timediff(c.fecharecibe,c.fechaalta))  /60 " & operador & " '" & Val(Trim(txtMinutos.Text)) & "') " & filtroFinalizado & "order by c.fechaalta;"
                    Case "DIF RECIBE SUC-IMPRIME"
                        consulta = "select c.id_ventatmp as FOLIO,c.id_ventatmpsucursal as suc, c.id_venta as TICKET,/*s.nombre as SUCURSAL,*/time(c.fechaalta) as ALTA,time(c.fecharecibe) RECIBE, time(c.fechaimprime) as IMPRIME, timediff(date_format(c.fechaimprime,'%H:%i:%s'),date_format(c.fecharecibe,'%H:%i:%s')) as 'DIF RECIBE-IMPRIME', time(c.fechacancela) as CANCELA,date(c.fechaalta) as FECHA from callcenter_status_pedidos c inner join ventatmp v on (v.id_venta=c.id_ventatmp and v.id_sucursal=c.id_ventatmpsucursal) inner join sucursal s on (s.id_sucursal=v.id_sucursalenvia) where date(c.fechaalta) between '" & fecha1 & "' and '" & fecha2 & "' " & where & "and (time_to_sec(timediff(c.fechaimprime,c.fecharecibe)) /60 " & operador & " '" & Val(Trim(txtMinutos.Text)) & "') " & filtroFinalizado & "order by c.fechaalta;"
                    Case "DIF IMPRIME-BOLSA"
                        consulta = "select c.id_ventatmp as FOLIO,c.id_ventatmpsucursal as suc, c.id_venta as TICKET,/*s.nombre as SUCURSAL,*/time(c.fechaalta) as ALTA,time(c.fecharecibe) RECIBE, time(c.fechaimprime) as IMPRIME, time(c.fechabolsa) as BOLSA, timediff(date_format(c.fechabolsa,'%H:%i:%s'),date_format(c.fechaimprime,'%H:%i:%s')) as 'DIF IMPRIME-BOLSA', time(c.fechacancela) as CANCELA,date(c.fechaalta) as FECHA from callcenter_status_pedidos c inner join ventatmp v on (v.id_venta=c.id_ventatmp and v.id_sucursal=c.id_ventatmpsucursal) inner join sucursal s on (s.id_sucursal=v.id_sucursalenvia) where date(c.fechaalta) between '" & fecha1 & "' and '" & fecha2 & "' " & where & "and (time_to_sec(timediff(c.fechabolsa,c.fechaimprime)) /60 " & operador & " '" & Val(Trim(txtMinutos.Text)) & "') " & filtroFinalizado & "order by c.fechaalta;"
                    Case "DIF BOLSA-SALIDA"
                        consulta = "select c.id_ventatmp as FOLIO,c.id_ventatmpsucursal as suc, c.id_venta as TICKET,/*s.nombre as SUCURSAL,*/time(c.fechaalta) as ALTA,time(c.fecharecibe) RECIBE, time(c.fechaimprime) as IMPRIME, time(c.fechabolsa) as BOLSA, time(c.fechasalida) as SALIDA, timediff(date_format(c.fechasalida,'%H:%i:%s'),date_format(c.fechabolsa,'%H:%i:%s')) as 'DIF BOLSA-SALIDA', time(c.fechacancela) as CANCELA,date(c.fechaalta) as FECHA from callcenter_status_pedidos c inner join ventatmp v on (v.id_venta=c.id_ventatmp and v.id_sucursal=c.id_ventatmpsucursal) inner join sucursal s on (s.id_sucursal=v.id_sucursalenvia) where date(c.fechaalta) between '" & fecha1 & "' and '" & fecha2 & "' " & where & "and (time_to_sec(timediff(c.fechasalida,c.fechabolsa)) /60 " & operador & " '" & Val(Trim(txtMinutos.Text)) & "') " & filtroFinalizado & "order by c.fechaalta;"
                    Case "DIF SALIDA-REGRESO"
                        consulta = "select c.id_ventatmp as FOLIO,c.id_ventatmpsucursal as suc, c.id_venta as TICKET,/*s.nombre as SUCURSAL,*/time(c.fechaalta) as ALTA,time(c.fecharecibe) RECIBE, time(c.fechaimprime) as IMPRIME, time(c.fechabolsa) as BOLSA, time(c.fechasalida) as SALIDA, time(c.fecharegreso) as REGRESO, timediff(date_format(c.fecharegreso,'%H:%i:%s'),date_format(c.fechasalida,'%H:%i:%s')) as 'DIF SALIDA-REGRESO', time(c.fechacancela) as CANCELA,date(c.fechaalta) as FECHA from callcenter_status_pedidos c inner join ventatmp v on (v.id_venta=c.id_ventatmp and v.id_sucursal=c.id_ventatmpsucursal) inner join sucursal s on (s.id_sucursal=v.id_sucursalenvia) where date(c.fechaalta) between '" & fecha1 & "' and '" & fecha2 & "' " & where & "and (time_to_sec(timediff(c.fecharegreso,c.fechasalida)) /60 " & operador & " '" & Val(Trim(txtMinutos.Text)) & "') " & filtroFinalizado & "order by c.fechaalta;"
                    Case Else
                        consulta = ""
                        ShowMessage.ShowMsg("DOBLE CLICK SOBRE LA COLUMNA DE LA DIFERENCIA " & vbNewLine & "QUE REQUIERE VER SUS DETALLES.", ShowMsgImage.Info)
                End Select
                ' An empty query means the column was not a stage column, and the panel stays
                ' closed.
                If Trim(consulta).Length > 0 Then
                    ' The header echoes the choice, for example "FOLIOS DE X CON DIF
                    ' IMPRIME-BOLSA, MAYOR DE 20 MINUTOS", with the minute box as it reads now.
                    lbMensaje.Text = "FOLIOS DE " & sucursal & " CON " & columna & ", " & If(operador = ">", "MAYOR DE ", "MENOR O IGUAL A ") & Trim(txtMinutos.Text) & " MINUTOS"
                    gridDetalles.DataSource = cnx.DataTable(consulta)
                    With gridDetalles
                        For Each column In gridDetalles.Columns
                            column.SortMode = DataGridViewColumnSortMode.NotSortable
                        Next
                        If .RowCount > 0 Then
                            ' Hides the branch id column, which gridDetalles_CellDoubleClick still
                            ' reads by index.
                            .Columns(1).Visible = False
                            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                            ' intercalar colores
                            .RowsDefaultCellStyle.BackColor = Color.LightBlue
                            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                        End If
                    End With
                    ' Row-level cancel colouring. gridDetalles_CellFormatting then restyles the
                    ' DIF cells on top of it.
                    PintarGrid(True)
                    ' The panel is raised and centred before being shown, so it appears above the
                    ' main grid.
                    panelDetalles.BringToFront()
                    funciones.Centrar(panelDetalles)
                    gridDetalles.Focus()
                    panelDetalles.Visible = True
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridView1_CellDoubleClick")
        End Try
    End Sub

    ''' <summary>
    ''' Hides the details panel, unbinds its grid and clears its header. Generate and Exit both call
    ''' it.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        panelDetalles.Visible = False
        gridDetalles.DataSource = Nothing
        lbMensaje.Text = ""
    End Sub

    ''' <summary>
    ''' In concentrated mode, cells in columns whose name contains "DIF" get a green background,
    ''' black text, the larger font and right alignment. A cancelled row overrides these with red
    ''' and white. The Static font is created once and reused on every formatting call.
    ''' </summary>
    Private Sub gridDetalles_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles gridDetalles.CellFormatting
        Dim indice As Integer = -1
        Static fuente As New Font("", 13)
        If rbConcentrado.Checked Then
            indice = gridDetalles.Columns(e.ColumnIndex).Name.IndexOf("DIF")
            If indice >= 0 Then
                e.CellStyle.BackColor = Color.LightGreen
                e.CellStyle.ForeColor = Color.Black
                e.CellStyle.Font = fuente
                If gridDetalles.Columns.Contains("CANCELA") Then
                    If gridDetalles("CANCELA", e.RowIndex) IsNot DBNull.Value Then
                        If Trim(gridDetalles("CANCELA", e.RowIndex).Value.ToString).Length > 0 Then
                            e.CellStyle.BackColor = Color.Red
                            e.CellStyle.ForeColor = Color.White
                        End If
                    End If
                End If
                e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the order's details through the shared FormDetallesVentas instance, using folio
    ''' (column 0) and branch (hidden column 1). Update and cancel stay disabled while the modal is
    ''' open from here, and are re-enabled afterwards so other callers of that instance get them
    ''' back.
    ''' </summary>
    Private Sub gridDetalles_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridDetalles.CellDoubleClick
        Dim folio As String = ""
        Dim sucursal As String = ""
        Try
            If e.RowIndex = -1 Then Exit Sub
            If gridDetalles.RowCount > 0 Then
                folio = gridDetalles.Item(0, e.RowIndex).Value
                sucursal = gridDetalles.Item(1, e.RowIndex).Value
                ' Both values must be non-blank before the details form is loaded.
                If Trim(folio).Length > 0 And Trim(sucursal).Length > 0 Then
                    FormDetallesVentas.llenarSucursales()
                    FormDetallesVentas.datos(Trim(folio), Trim(sucursal), "", "")
                    FormDetallesVentas.TSActualiza.Enabled = False
                    FormDetallesVentas.TSCancelar.Enabled = False
                    FormDetallesVentas.ShowDialog()
                    FormDetallesVentas.TSActualiza.Enabled = True
                    FormDetallesVentas.TSCancelar.Enabled = True
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridDetalles_CellDoubleClick")
        End Try
    End Sub

    ''' <summary>
    ''' As in rbDetallado, this mode lists by a stored threshold, so the minute box is cleared and
    ''' locked.
    ''' </summary>
    Private Sub rbDetalleGral_CheckedChanged(sender As Object, e As EventArgs) Handles rbDetalleGral.CheckedChanged
        If rbDetalleGral.Checked Then
            txtMinutos.Text = ""
            txtMinutos.ReadOnly = True
        Else
            txtMinutos.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the logo from every active row in imagen. Each row overwrites imglogo, so the last
    ''' row's image is the one placed on PictureBox2.
    ''' </summary>
    Private Sub FormReporteTiemposCallcenter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As DataTable = New DataTable
        Dim oImagen
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each oImagen In dt.Rows
            imglogo = funciones.Bytes_Imagen(oImagen(0))
        Next
        PictureBox2.BackgroundImage = imglogo
    End Sub
End Class
