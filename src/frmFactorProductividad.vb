''' <summary>
''' Builds a per-area report of inventory value, purchases, internal sales and a productivity
''' percentage for a period chosen from the dates of active inventories. When the form is shown, it
''' loads the area combo, resets the controls and fills the period combo. Each period runs from the
''' day after one inventory to the date of the next one. Generating, by the button or F1, disables
''' the form and starts the main form's wait worker, then DeterminarProductividad adds one grid row
''' per area for the selected period and area. The grid can then be exported to Excel. Every query
''' goes through the shared cnx, and each reader it opens is closed and followed by Desconectar
''' before the next area or period is queried.
''' </summary>
Public Class frmFactorProductividad
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Reloaded on each report run with the areas that match the area combo's selection.
    ''' </summary>
    Dim SucursalTable As New DataTable("SUCURSALES")
    ''' <summary>
    ''' Distinct active inventory days, newest first, filled by MostrarFechas.
    ''' </summary>
    Dim fechaInventarioTable As New DataTable("fechaInventario")

    Private Sub ComboPeriodo_Click(sender As Object, e As EventArgs) Handles ComboPeriodo.Click

    End Sub

    ''' <summary>
    ''' Offers only inventory days that have an earlier active inventory, so the oldest day never
    ''' becomes a period. Because the outer loop runs newest first, the combo lists the newest
    ''' period first.
    ''' </summary>
    Private Sub MostrarFechas()
        Dim periodoTable As New DataTable("periodo")
        Dim fecha As String = ""
        Dim fechaInventario As String = ""
        ' ValueMember and DisplayMember below refer to these column names, and index 1 is the
        ' "fechas" label.
        periodoTable.Columns.Add("fechainventario")
        periodoTable.Columns.Add("fechas")
        periodoTable.Rows.Clear()

        ' Grouping by DATE turns several inventories taken on the same day into a single candidate
        ' period.
        fechaInventarioTable = cnx.DataTable("select date(FECHAINVENTARIO) as fechainventario from inventariodiferencias WHERE status = 1 GROUP BY DATE(FECHAINVENTARIO)  ORDER BY DATE(FECHAINVENTARIO) DESC;")
        For Each rowFecha In fechaInventarioTable.Rows
            If rowFecha(0) IsNot DBNull.Value Then
                fecha = funciones.ConvertirFechaaMysql(CStr(rowFecha(0)))

                ' fecha has no time part, so this compares against midnight of that day, and other
                ' inventories on the same day do not count as earlier. An empty result marks the
                ' oldest inventory.
                fechaInventario = cnx.DevolverCAMPO(Name, "select DATE(FECHAINVENTARIO) as fechainventario from inventariodiferencias where FECHAINVENTARIO < '" & fecha & "' and status = 1  order by FECHAINVENTARIO desc limit 1;")
                If fechaInventario <> "" Then
                    fechaInventario = funciones.ConvertirFechaaMysql(fechaInventario)
                    ' This SELECT has no FROM and returns one row. Column 0 is the label "start -
                    ' end", with Spanish month names taken from the CASE on %c. Column 1 is fecha
                    ' itself. The start is the day after the earlier inventory: if it fell on the
                    ' last day of a month, the label begins with "1 de" and the next month. The
                    ' IFNULL fallback to fecha applies only when the first concat is null.
                    Dim rs As MySql.Data.MySqlClient.MySqlDataReader = cnx.consulta("select concat(  ifnull((select concat(  DATE_FORMAT(date_add(date('" & fechaInventario & "'),interval 1 day) , '%e de '),  case DATE_FORMAT(date_add(date('" & fechaInventario & "'),interval 1 day)  , '%c')  WHEN  1 THEN  'Enero'  WHEN  2 THEN  'Febrero'  WHEN  3 THEN  'Marzo'  WHEN  4 THEN  'Abril'  WHEN  5 THEN  'Mayo'  WHEN  6 THEN  'Junio'  WHEN  7 THEN  'Julio'  WHEN  8 THEN  'Agosto'  WHEN  9 THEN  'Septiembre'  WHEN  10 THEN  'Octubre'  WHEN  11 THEN  'Noviembre'  WHEN  12 THEN  'Diciembre'  END,  DATE_FORMAT(date_add(date('" & fechaInventario & "'),interval 1 day) , ' de %Y') )   AS FECHAINVENTARIO  /*from inventariodiferencias   where date('" & fecha & "') < date(id.FECHAINVENTARIO)  group by date(FECHAINVENTARIO)   order by date(FECHAINVENTARIO) desc limit 1*/),   concat(  DATE_FORMAT(date('" & fecha & "') , '%e de '),  case DATE_FORMAT(date('" & fecha & "') , '%c')  WHEN  1 THEN  'Enero'  WHEN  2 THEN  'Febrero'  WHEN  3 THEN  'Marzo'  WHEN  4 THEN  'Abril'  WHEN  5 THEN  'Mayo'  WHEN  6 THEN  'Junio'  WHEN  7 THEN  'Julio'  WHEN  8 THEN  'Agosto'  WHEN  9 THEN  'Septiembre'  WHEN  10 THEN  'Octubre'  WHEN  11 THEN  'Noviembre'  WHEN  12 THEN  'Diciembre'  END,  DATE_FORMAT(date('" & fecha & "') , ' de %Y')))    ,' - ',   concat(   DATE_FORMAT(date('" & fecha & "') , '%e de '),  case DATE_FORMAT(date('" & fecha & "') , '%c')  WHEN  1 THEN  'Enero'  WHEN  2 THEN  'Febrero'  WHEN  3 THEN  'Marzo'  WHEN  4 THEN  'Abril'  WHEN  5 THEN  'Mayo'  WHEN  6 THEN  'Junio'  WHEN  7 THEN  'Julio'  WHEN  8 THEN  'Agosto'  WHEN  9 THEN  'Septiembre'  WHEN  10 THEN  'Octubre'  WHEN  11 THEN  'Noviembre'  WHEN  12 THEN  'Diciembre'  END,  DATE_FORMAT(date('" & fecha & "') , ' de %Y') ) )  AS FECHAS, DATE('" & fecha & "') AS FECHAINVENTARIO   /*from inventariodiferencias id  group by date(FECHAINVENTARIO)   order by date(FECHAINVENTARIO) desc*/;")
                    If rs.HasRows Then

                        While rs.Read
                            Dim rowPeriodo As DataRow = periodoTable.NewRow()
                            ' The inventory date becomes the combo value that
                            ' DeterminarProductividad reads through SelectedValue. Concatenating
                            ' with "" turns the reader values into strings.
                            rowPeriodo("fechainventario") = "" & rs.GetValue(1) & ""
                            rowPeriodo(1) = "" & rs.GetValue(0) & ""
                            periodoTable.Rows.Add(rowPeriodo)
                        End While
                        ' The combo is rebound to the same growing table on every period, so after
                        ' the loop it holds every row added.
                        ComboPeriodo.DataSource = periodoTable
                        ComboPeriodo.ValueMember = "fechainventario"
                        ComboPeriodo.DisplayMember = "fechas"
                    End If
                    ' The reader is closed and the connection released before the next period's
                    ' DevolverCAMPO lookup.
                    rs.Close()
                    cnx.Desconectar()
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' When Servidor is 1, the combo lists all active non-sales areas apart from the excluded ids,
    ''' plus an id 0 "all areas" entry. Its leading space makes it sort first under ORDER BY nombre.
    ''' Otherwise only the current IDSucursal area is listed.
    ''' </summary>
    Private Sub cargarComboAreas()
        If Servidor = 1 Then
            cnx.LlenarCombo("Select 0 as id_sucursal, ' MOSTRAR TODAS LAS AREAS' AS nombre union SELECT id_sucursal, nombre FROM sucursal where venta = 0 and id_sucursal not in (1,24,23,22) and status = 1 order by nombre;", cmbArea, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select id_sucursal, nombre from sucursal where id_sucursal = " & IDSucursal & ";", cmbArea, "nombre", "id_sucursal")
        End If
    End Sub
    Private Sub limpiar()
        ' Index 0 is the "all areas" entry when Servidor is 1, or the single own area otherwise.
        cmbArea.SelectedIndex = 0
        ' The data source is detached first, because the Items collection cannot be cleared while
        ' the combo is bound.
        ComboPeriodo.DataSource = Nothing
        ComboPeriodo.Items.Clear()
        dtgCostoArea.Rows.Clear()
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The areas must be loaded before limpiar selects index 0, and limpiar unbinds the period
    ''' combo before MostrarFechas rebinds it.
    ''' </summary>
    Private Sub frmCostoArea_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        cargarComboAreas()
        limpiar()
        MostrarFechas()
    End Sub
    Private Sub btnDeterminar_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub DeterminarProductividad()
        Dim mifecha As String = 0
        Dim subconsulta As String = ""
        Dim fechaInicio As String = ""
        Dim fechaFin As String = ""
        Dim where As String = ""
        Dim FechaInventarioFisicoAdicional As String
        Try
            dtgCostoArea.Rows.Clear()
            ' The selected value is the inventory date that closes the period.
            fechaFin = funciones.ConvertirFechaaMysql(ComboPeriodo.SelectedValue)
            ' The start is the day after the latest inventory before fechaFin. Like
            ' MostrarFechas, this lookup only considers active inventories (status = 1).
            fechaInicio = cnx.DevolverCAMPO(Me.Name, " select  /*ifnull((select date_add(date(Fechainventario), interval 1 day)  from inventariodiferencias  where date(Fechainventario) < date(ic.Fechainventario)  order by Fechainventario desc limit 1),  date(Fechainventario))*/  date_add(fechainventario, interval 1 day)  as FechaInicial   from inventariodiferencias ic where date(Fechainventario) < '" & fechaFin & "' and status = 1  order by Fechainventario desc limit 1 ;  ")
            ' With no earlier inventory, the start picker shows the same date as the end.
            If fechaInicio.Length > 0 Then
                DateInicio.Value = fechaInicio
            Else
                DateInicio.Value = ComboPeriodo.SelectedValue
            End If
            DateFin.Value = ComboPeriodo.SelectedValue
            fechaInicio = funciones.ConvertirFechaaMysql(fechaInicio)
            If Servidor = 1 Then
                ' Area 0 is the "all areas" entry from cargarComboAreas and repeats its filter.
                If cmbArea.SelectedValue = 0 Then

                    where = " where venta = 0 and id_sucursal not in (1,24,23,22) and status = 1 order by nombre"
                Else
                    where = " where id_sucursal = " & cmbArea.SelectedValue & " and status = 1;"
                End If
            Else
                where = " where id_sucursal = " & cmbArea.SelectedValue & " and status = 1;"
            End If
            SucursalTable = cnx.DataTable("SELECT id_sucursal, nombre FROM sucursal " + where + ";")
            For Each rowSucursales In SucursalTable.Rows

                ' The opening inventory value comes from a physical count taken the day before
                ' fechaInicio, which is the previous inventory day. Failing that, it uses the
                ' latest count before that day, and failing both it is zero.
                If cnx.devolverRegistro(Name, "select id_inventariofisico from inventariofisico where status=1 and id_sucursal='" & rowSucursales(0) & "' and date(fechaalta)=date(date_add('" & fechaInicio & "', interval -1 day)) limit 1;") Then
                    ' For each active inventory item of the costed article type, the counted
                    ' quantity is multiplied by the latest active unit purchase price dated on or
                    ' before that day. The sum is truncated to 2 decimals. For example, 10 units
                    ' at 2.5 give 25.00.
                    subconsulta = "@inicial := truncate((select sum(ifnull((select if(sum(fisico) is null,0,truncate(sum(fisico),4)) from inventariofisico where id_articulo=a.id_articulo and date(fechaalta)= date(date_add('" & fechaInicio & "', interval -1 day)) and status=1 and id_sucursal=i.id_sucursal),0) * " &
                     "(ifnull((select preciounitario from compraprecioarticulo  where id_articulo=a.id_articulo /*and id_sucursal ='" & rowSucursales(0) & "'*/ " &
                       "and date(fechaalta)<=date(date_add('" & fechaInicio & "', interval -1 day)) and status=1 order by fechaalta desc limit 1),0))) " &
                     "from inventario i " &
                     "inner join articulo a on (a.id_articulo=i.id_articulo) " &
                     "where i.id_sucursal='" & rowSucursales(0) & "' and i.status=1 and a.ID_TIPOARTICULO=(select id_tipoarticulo from tipoarticulo where costo=1 and status=1 limit 1) " &
                     "order by a.clave),2) as INVENTARIOINICIAL, "
                Else
                    FechaInventarioFisicoAdicional = ""
                    ' The latest count date on or before the day before fechaInicio, used as the
                    ' fallback opening count.
                    FechaInventarioFisicoAdicional = cnx.DevolverCAMPO(Me.Name, "select max(fechaalta) from inventariofisico where id_sucursal='" & rowSucursales(0) & "' and status=1 and date(fechaalta) <= date(date_add('" & fechaInicio & "', interval -1 day)) limit 1;")
                    If Trim(FechaInventarioFisicoAdicional).Length > 0 Then
                        subconsulta = "@inicial := truncate((select sum(ifnull((select if(sum(fisico) is null,0,truncate(sum(fisico),4)) from inventariofisico where id_articulo=a.id_articulo and date(fechaalta)= '" & funciones.ConvertirFechaaMysql(FechaInventarioFisicoAdicional) & "' and status=1 and id_sucursal=i.id_sucursal),0) * " &
                      "(ifnull((select preciounitario from compraprecioarticulo  where id_articulo=a.id_articulo /*and id_sucursal ='" & rowSucursales(0) & "'*/ " &
                        "and date(fechaalta)<=date(date_add('" & fechaInicio & "', interval -1 day)) and status=1 order by fechaalta desc limit 1),0))) " &
                      "from inventario i " &
                      "inner join articulo a on (a.id_articulo=i.id_articulo) " &
                      "where i.id_sucursal='" & rowSucursales(0) & "' and i.status=1 and a.ID_TIPOARTICULO=(select id_tipoarticulo from tipoarticulo where costo=1 and status=1 limit 1) " &
                      "order by a.clave),2) as INVENTARIOINICIAL, "
                    Else
                        subconsulta = "@inicial := 0 as INVENTARIOINICIAL, "
                    End If
                End If

                ' Direct purchases (amount plus IVA) include fechaInicio and run up to the end of
                ' fechaFin. Internal purchases and internal sales cover fechaInicio+1 through
                ' fechaFin and are valued at the latest price up to fechaFin. The final inventory
                ' values the counts made on fechaFin. Productivity is (initial + total purchases −
                ' final) / sales × 100, truncated to 2 decimals. For example, 1000 + 500 − 300 =
                ' 1200 against sales of 4000 gives 30.00. Zero sales makes MySQL return NULL,
                ' which IFNULL turns into 0.
                Dim rs As MySql.Data.MySqlClient.MySqlDataReader = cnx.consulta("select '' as SUCURSAL, " & subconsulta &
                "  @compras := ifnull(/*SUM(*/(SELECT TRUNCATE(SUM(importe + cd.iva), 2) FROM compradetalle cd INNER JOIN " &
                " compra c ON (cd.id_compra = c.id_compra AND c.id_sucursal = cd.id_sucursal) inner join " &
                " articulo a on (a.ID_ARTICULO = cd.ID_ARTICULO) WHERE c.status = 1 and  c.id_sucursal = '" & rowSucursales(0) & "' and " &
                " cd.id_sucursal = '" & rowSucursales(0) & "' and a.STATUS = 1  AND a.id_tipoarticulo = 1 AND cd.ID_ARTICULO = a.id_articulo " &
                " AND c.fechaalta >= DATE('" & fechaInicio & "') AND c.fechaalta < DATE_ADD(DATE('" & fechaFin & "'), INTERVAL 1 DAY))/*)*/,0) as COMPRASPRO, " &
                " @comprainterna:=ifnull(TRUNCATE(IFNULL((SELECT SUM(cantidadtotal * IFNULL((SELECT PRECIOUNITARIO FROM compraprecioarticulo" &
                " WHERE id_articulo = a.id_articulo AND DATE(fechaalta) <= '" & fechaFin &
                "'AND status = 1 AND a.id_tipoarticulo = 1 ORDER BY fechaalta DESC LIMIT 1), 0)) " &
                " FROM comprainterna ci, comprainternadetalle cid INNER JOIN articulo a ON (a.id_articulo = cid.id_articulo) " &
                " WHERE (ci.id_comprainterna = cid.ID_comprainterna AND ci.id_sucursal = cid.id_sucursal) AND cid.id_articulo = a.id_articulo " &
                " AND ci.id_sucursal = '" & rowSucursales(0) & "' AND cid.id_sucursal = '" & rowSucursales(0) & "' " &
                " AND DATE(ci.fechaalta) BETWEEN DATE_ADD(DATE('" & fechaInicio & "'), INTERVAL 1 DAY) AND DATE('" & fechaFin & "')/* " &
                " AND DATE(cid.fechaalta) BETWEEN DATE_ADD(DATE('" & fechaInicio & "'), INTERVAL 1 DAY) AND DATE('" & fechaFin & "')*/ " &
                " AND cid.status = 1 AND cid.status = 1 AND a.ID_TIPOARTICULO = (SELECT id_tipoarticulo FROM tipoarticulo WHERE costo = 1 " &
                " AND status = 1 LIMIT 1)), 0), 2),0) AS COMPRASINTERNAS, " &
                " @comprastotales:=/*ifnull(TRUNCATE((*/IFNULL(@compras, 0) + IFNULL(@comprainterna, 0)/*), 2),0)*/ AS COMPRASTOTALES, " &
                " @final:=TRUNCATE(IFNULL((SELECT SUM(IFNULL((SELECT IF(SUM(fisico) IS NULL, 0, TRUNCATE(SUM(fisico), 4)) FROM inventariofisico " &
                " WHERE id_articulo = a.id_articulo AND DATE(fechaalta) = '" & fechaFin & "' AND status = 1 " &
                " AND id_sucursal = '" & rowSucursales(0) & "'), 0) * (IFNULL((SELECT preciounitario FROM compraprecioarticulo WHERE " &
                " id_articulo = a.id_articulo AND DATE(fechaalta) <= '" & fechaFin & "' AND status = 1 ORDER BY fechaalta DESC LIMIT 1), 0))) " &
                " FROM inventario i INNER JOIN articulo a ON (a.id_articulo = i.id_articulo) WHERE i.id_sucursal = '" & rowSucursales(0) & "' " &
                " AND i.status = 1 AND a.ID_TIPOARTICULO = (SELECT id_tipoarticulo FROM tipoarticulo WHERE costo = 1 AND status = 1 LIMIT 1) " &
                " ORDER BY a.clave), 0), 2) AS INVENTARIOFINAL, " &
                " @ventatotales:=TRUNCATE(IFNULL((SELECT SUM(cantidadtotal * IFNULL((SELECT PRECIOUNITARIO FROM compraprecioarticulo WHERE " &
                " id_articulo = a.id_articulo AND DATE(fechaalta) <= '" & fechaFin & "' AND status = 1 ORDER BY fechaalta DESC LIMIT 1), 0)) " &
                " FROM ventainterna vi, ventainternadetalle vid INNER JOIN articulo a ON (a.id_articulo = vid.id_articulo) WHERE " &
                " (vi.id_ventainterna = vid.ID_VENTAINTERNA AND vi.id_sucursal = vid.id_sucursal) AND vid.id_articulo = a.id_articulo  " &
                " AND a.id_tipoarticulo = 1 " &
                " AND vi.id_sucursal = '" & rowSucursales(0) & "' AND vid.id_sucursal = '" & rowSucursales(0) & "' " &
                " AND DATE(vi.fechaalta) BETWEEN DATE_ADD(DATE('" & fechaInicio & "'), INTERVAL 1 DAY) AND DATE('" & fechaFin & "') " &
                " AND DATE(vid.fechaalta) BETWEEN DATE_ADD(DATE('" & fechaInicio & "'), INTERVAL 1 DAY) AND DATE('" & fechaFin & "') " &
                " AND vid.status = 1 AND vid.status = 1 AND a.ID_TIPOARTICULO = (SELECT id_tipoarticulo FROM tipoarticulo WHERE " &
                " costo = 1 AND status = 1 LIMIT 1)), 0), 2) AS VENTASTOTALES, " &
                " IFNULL(@productividad:=TRUNCATE(((IFNULL(@inicial, 0) + IFNULL(@comprastotales, 0) - IFNULL(@final, 0)) / IFNULL(@ventatotales, 0)) * 100, 2), 0) AS PRODUCTIVIDAD ")

                If rs.HasRows Then
                    While rs.Read
                        ' The grid columns are the area name, initial inventory (1), total
                        ' purchases (4), final inventory (5), sales (6) and productivity (7).
                        ' Columns 0, 2 and 3 are not shown.
                        dtgCostoArea.Rows.Add(rowSucursales(1), rs.GetValue(1), rs.GetValue(4), rs.GetValue(5), rs.GetValue(6), rs.GetValue(7))
                    End While
                End If
                rs.Close()
                cnx.Desconectar()
            Next
            ' Row striping is applied only after every area has been added.
            funciones.AlternarColoresGrid(dtgCostoArea)
        Catch ex As Exception
            ' On an error, the rows already added stay in the grid, the main form's finProceso
            ' flag is set and the message is logged.
            FormPrincipal.finProceso = True
            cnx.Log(ex.Message, Me.Name, "DeterminarProductividad()")
            cnx.Desconectar()
        End Try
    End Sub
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Export runs only when the grid has at least one row.
        If dtgCostoArea.Rows.Count > 0 Then

            funciones.GuardarExcel(ProgressBarAreas, dtgCostoArea, lblPorcentaje, "", True, True)
        End If
    End Sub
    Private Sub frmFactorProductividad_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()
            Case Keys.F1
                ' F1 acts only while the Generar button is both visible and enabled.
                If TSGenerar.Visible And TSGenerar.Enabled Then
                    TSGenerar.PerformClick()
                End If
        End Select
    End Sub
    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            ' The form is stored in the shared formulario variable and disabled before the wait
            ' worker starts. The report itself runs on this thread.
            formulario = Me
            Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()
            DeterminarProductividad()
            funciones.quitarSplashEspera()
        Catch ex As Exception
            ' If anything fails, the message is logged and the wait indicator is stopped.
            cnx.Log(ex.Message, Name, "")
            cnx.detenerEspera()
        End Try
    End Sub

    Private Sub frmFactorProductividad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim imagenTable As New DataTable()
        ' Each active image overwrites imglogo, so the last row read is shown. With no rows,
        ' imglogo keeps whatever value it already had.
        imagenTable = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        For Each RowImagen In imagenTable.Rows

            imglogo = funciones.Bytes_Imagen(RowImagen(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
End Class
