Imports DevComponents.DotNetBar

Public Class FormExistenciaArticulos
    ''' <summary>
    ''' Single connection helper shared by every query, the combo fill, each log call and the memory
    ''' flush in this form.
    ''' </summary>
    Private cnx As New ClassConexion
    ''' <summary>
    ''' Helper used for the date conversion in Generar and for the Excel export.
    ''' </summary>
    Private funciones As New ClassFunciones
    ''' <summary>
    ''' Incremental article search bound to txtArticulo and DataGridBusquedaCodigo. It is only
    ''' created in the Shown handler, so txtArticulo_TextChanged relies on Shown having run first.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    ''' <summary>
    ''' When True, the next txtArticulo text change skips the search popup. txtArticulo_TextChanged
    ''' resets it to False after every change, so setting it once suppresses exactly one search. It
    ''' is Public so code outside the form can set it before writing into txtArticulo.
    ''' </summary>
    Public BusquedaArt As Boolean
    ''' <summary>
    ''' Becomes True once datagridColumns has added the sixteen grid columns, which guards against
    ''' adding them a second time.
    ''' </summary>
    Private LlenarColumnas As Boolean = False

    ''' <summary>
    ''' Rebuilds dgvExistencia for one day. It first decides which article ids to include, then
    ''' which branches to query, runs one aggregate query per branch and appends the rows, and
    ''' finally formats and colours the grid. fecha must already be a MySQL-readable date string,
    ''' because it is pasted into every date() call. The where argument is reassigned before it is
    ''' used. Any exception is logged rather than shown to the user.
    ''' </summary>
    Private Sub consultaInventarioAnterior(ByVal fecha As String, Optional ByVal where As String = "")
        Dim auxArticulos As String = ""
        Dim whereDetalle As String
        Try
            ' The grid is cleared first, so even an early return leaves it empty instead of
            ' showing stale figures from the previous run.
            dgvExistencia.Rows.Clear()
            Dim dt As DataTable

            ' Gets the ids of every article flagged with reporte = 1 in any branch, and group by
            ' returns each id once. The list feeds the all-articles filter and also acts as a
            ' gate: with no flagged article there is nothing to report.
            dt = cnx.DataTable("Select id_articulo from inventario where reporte = 1 group by id_articulo")

            ' An empty result ends the report right here, before the article selection is even
            ' checked.
            If dt.Rows.Count > 0 Then
                For Each dx As DataRow In dt.Rows
                    ' Builds a comma-joined list that ends with a trailing comma; for example, ids
                    ' 3 and 5 give "3,5,".
                    auxArticulos += dx(0) & ","
                Next
            Else
                ' Returning inside Try still runs the Finally block, so FlushMemory is called on
                ' this path as well.
                Return
            End If

            ' Drops the trailing comma so the list can sit inside an SQL in (...) clause: "3,5,"
            ' becomes "3,5".
            auxArticulos = auxArticulos.TrimEnd(",")

            If Not CheckBox1.Checked Then
                ' This check runs after the grid was cleared and the flagged-id query ran, so a
                ' missing selection shows the alert over an empty grid.
                If id_articulo.Text = "" Then
                    ShowMessage.ShowMsg("Es necesario seleccionar un articulo o marcar la casilla de 'Incluir Todos'", ShowMsgImage.Alert)
                    Return
                End If

                ' Each comma-separated part is trimmed, parsed as a Long and re-joined, so " 12,
                ' 7" becomes "12,7". Any part that is not a whole number makes Long.Parse throw,
                ' which lands in the Catch below; the error is logged and the grid stays empty.
                Dim idsArticulo As String = String.Join(",", Array.ConvertAll(Of String, String)(id_articulo.Text.Split(","c), Function(s) Long.Parse(s.Trim()).ToString()))
                ' Two copies of the same filter are needed because the outer query reads
                ' inventario as inv, while the movements subquery reads the detail table as imd.
                where = "and inv.id_articulo in (" & idsArticulo & ")"
                whereDetalle = "and imd.id_articulo in (" & idsArticulo & ")"
            Else
                ' All-articles mode reuses the flagged-id list, so only articles with reporte = 1
                ' appear even when every article is requested.
                where = "and inv.id_articulo in (" & auxArticulos & ")"
                whereDetalle = "and imd.id_articulo in (" & auxArticulos & ")"
            End If

            ' Holds the branch ids to report on; each row drives one query in the loop below.
            Dim dt_sucursales As DataTable
            ' Zero is the 'TODAS LAS SUCURSALES' item added by the combo query in the Shown
            ' handler. Choosing it selects every active selling branch (venta = 1, status = 1).
            If ComboSucursal.SelectedValue = 0 Then
                dt_sucursales = cnx.DataTable("Select id_sucursal from sucursal where venta = 1 and status = 1")
            Else
                ' For a specific branch, the lookup uses one fixed id with venta = 0, not the
                ' selected value. When it returns no row, control falls to the Else branch below,
                ' which queries the selected branch directly.
                dt_sucursales = cnx.DataTable("Select id_sucursal from sucursal where venta = 0 and id_sucursal = 119845845")
            End If

            ' Each branch row yields its own query, and rows from every branch are appended to the
            ' same grid. The grid is therefore grouped by branch in the order this table returns
            ' them, then ordered by article name within each branch.
            If dt_sucursales.Rows.Count > 0 Then
                For Each dt_sucursales_row As DataRow In dt_sucursales.Rows
                    Dim dtExistencia As DataTable
                    ' Branches 9 and 27 get their own query variant. Or evaluates both
                    ' comparisons, and the Object cell is compared through late binding.
                    If (dt_sucursales_row(0) = 9 Or dt_sucursales_row(0) = 27) Then
                        ' For each article held in this branch, INICIAL is the fisico count
                        ' recorded the day before fecha, or two days before when that sum is null,
                        ' or 0, plus the day's type-8 movements. The left-joined subquery sums the
                        ' day's active detail quantities per article by movement type. FINAL,
                        ' truncated to 3 decimals, is INICIAL minus sales (15, 19) plus purchases
                        ' (16, 18), plus incoming (2) minus outgoing (1) transfers, minus waste
                        ' (10), plus or minus production (12) and conversion (11) split by the
                        ' detail flag, plus or minus adjustments (14, 17). DIFERENCIA is FISICO
                        ' minus FINAL, truncated to 2 decimals.
                        dtExistencia = cnx.DataTable("select a.id_articulo,s.nombre,a.NOMBRE," & _
                                                     "@inicial := ifnull( " & _
                                                    "(select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal and date(fechaalta) =DATE_ADD(date('" & fecha & "'),INTERVAL -1 day) and status=1 and id_articulo=a.id_articulo), " & _
                                                     "ifnull((select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal " & _
                                                     "and date(fechaalta) =DATE_ADD(date('" & fecha & "'),INTERVAL -2 day) and status=1 and id_articulo=a.id_articulo),0)) + ifnull(i.INICIAL,0) as INICIAL, " & _
                                                     "ifnull(i.COMPRAS,0) as COMPRAS,ifnull(i.traspasos_de_entrada,0) AS 'T. DE ENTRADA',ifnull(i.VENTAS,0) as VENTAS, " & _
                                                     "ifnull(i.traspasos_de_salida,0) AS 'T. DE SALIDA',ifnull(i.MERMA,0) as MERMA, " & _
                                                     "ifnull(i.produccion_aumenta,0) AS 'PRODUCCION (+)',ifnull(i.produccion_descuenta,0) AS 'PRODUCCION (-)', " & _
                                                     "ifnull(i.ajuste_aumenta,0) AS 'AJUSTE (+)',ifnull(i.ajuste_descuenta,0) AS 'AJUSTE (-)', " & _
                                                     "@final := truncate(ifnull(@inicial,0) - ifnull(i.ventas,0) + ifnull(i.compras,0) " & _
                                                     "+ ifnull(i.traspasos_de_entrada,0) - ifnull(i.traspasos_de_salida,0) - " & _
                                                     "ifnull(i.merma,0) + ifnull(i.produccion_aumenta,0) - ifnull(i.produccion_descuenta,0) + ifnull(i.conversion_aumenta,0) - " & _
                                                     "ifnull(i.conversion_descuenta,0) + ifnull(i.ajuste_aumenta,0) - ifnull(i.ajuste_descuenta,0),3) as FINAL, " & _
                                                     "@fisico := ifnull((select sum(captura) from inventariofisico where id_sucursal=inv.id_sucursal " & _
                                                     "and date(fechaalta) =date('" & fecha & "') and status=1 and id_articulo=a.id_articulo),0) as FISICO, " & _
                                                     "TRUNCATE(@fisico - @final,2) as DIFERENCIA " & _
                                                     "from inventario inv " & _
                                                     "inner join articulo a on a.id_articulo=inv.id_articulo " & _
                                                     "inner join sucursal s on inv.id_sucursal = s.id_sucursal " & _
                                                     "left join (select imd.ID_ARTICULO, " & _
                                                     "/*inicial*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=8 then ifnull(imd.cantidad,0) else 0 end) as 'INICIAL', " & _
                                                     "/*ventas*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=15 or im.id_tipomovimientoinventario=19 then ifnull(imd.cantidad,0) else 0 end) as 'VENTAS', " & _
                                                     "/*compras*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=16 OR im.ID_TIPOMOVIMIENTOINVENTARIO=18  then ifnull(imd.cantidad,0) else 0 end) as 'COMPRAS', " & _
                                                     "/*traspasos entrada*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=2 then ifnull(imd.cantidad,0) else 0 end) as 'TRASPASOS_DE_ENTRADA', " & _
                                                     "/*traspasos salida*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=1 then ifnull(imd.cantidad,0) else 0 end) as 'TRASPASOS_DE_SALIDA', " & _
                                                     "/*merma*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=10 then ifnull(imd.cantidad,0) else 0 end) as 'MERMA', " & _
                                                     "/*produccion aumenta*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=12 and imd.produccion=1 then ifnull(imd.cantidad,0) else 0 end) as 'PRODUCCION_AUMENTA', " & _
                                                     "/*produccion disminuye*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=12 and imd.produccion=0 then ifnull(imd.cantidad,0) else 0 end) as 'PRODUCCION_DESCUENTA', " & _
                                                     "/*conversion aumenta */ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=11 and imd.conversion=0 then ifnull(imd.cantidad,0) else 0 end) as 'CONVERSION_AUMENTA', " & _
                                                     "/*conversion disminuye*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=11 and imd.conversion=1 then ifnull(imd.cantidad,0) else 0 end) as 'CONVERSION_DESCUENTA', " & _
                                                     "/*ajuste de suma*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=14 then ifnull(imd.cantidad,0) else 0 end) as 'AJUSTE_AUMENTA', " & _
                                                     "/*ajuste de resta*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=17 then ifnull(imd.cantidad,0) else 0 end) as 'AJUSTE_DESCUENTA' " & _
                                                     "from inventariomovimiento im " & _
                                                     "inner join inventariomovimientodetalle imd on imd.id_inventariomovimiento=im.id_inventariomovimiento and imd.id_sucursal=im.id_sucursal " & _
                                                     "where im.id_sucursal='" & dt_sucursales_row(0) & "' " & _
                                                     whereDetalle & _
                                                     " and date(im.fechaalta) = date('" & fecha & "') and imd.status=1 " & _
                                                     "group by imd.id_articulo) as i on i.id_articulo=a.id_articulo " & _
                                                     "where inv.id_sucursal='" & dt_sucursales_row(0) & "' " & _
                                                     where & _
                                                     "and inv.status=1 order by a.nombre asc;")
                    Else
                        ' This is the same query as for branches 9 and 27, with two differences.
                        ' FISICO sums the fisico column rather than captura. The movement detail
                        ' is matched to its header through imd.id_inventariomovimientosucursal
                        ' instead of imd.id_sucursal. Conversion quantities enter FINAL but get no
                        ' column of their own. Because the subquery is left-joined, articles with
                        ' no movements that day still appear, with zeros.
                        dtExistencia = cnx.DataTable("select a.id_articulo,s.nombre,a.NOMBRE, " & _
                                                     "@inicial := ifnull( " & _
                                                    "(select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal and date(fechaalta) =DATE_ADD(date('" & fecha & "'),INTERVAL -1 day) and status=1 and id_articulo=a.id_articulo), " & _
                                                     "ifnull((select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal " & _
                                                     "and date(fechaalta) =DATE_ADD(date('" & fecha & "'),INTERVAL -2 day) and status=1 and id_articulo=a.id_articulo),0)) + ifnull(i.INICIAL,0) as INICIAL, " & _
                                                     "ifnull(i.COMPRAS,0) as COMPRAS,ifnull(i.traspasos_de_entrada,0) AS 'T. DE ENTRADA',ifnull(i.VENTAS,0) as VENTAS, " & _
                                                     "ifnull(i.traspasos_de_salida,0) AS 'T. DE SALIDA',ifnull(i.MERMA,0) as MERMA, " & _
                                                     "ifnull(i.produccion_aumenta,0) AS 'PRODUCCION (+)',ifnull(i.produccion_descuenta,0) AS 'PRODUCCION (-)', " & _
                                                     "ifnull(i.ajuste_aumenta,0) AS 'AJUSTE (+)',ifnull(i.ajuste_descuenta,0) AS 'AJUSTE (-)', " & _
                                                     "@final := truncate(ifnull(@inicial,0) - ifnull(i.ventas,0) + ifnull(i.compras,0) " & _
                                                     "+ ifnull(i.traspasos_de_entrada,0) - ifnull(i.traspasos_de_salida,0) - " & _
                                                     "ifnull(i.merma,0) + ifnull(i.produccion_aumenta,0) - ifnull(i.produccion_descuenta,0) + ifnull(i.conversion_aumenta,0) - " & _
                                                     "ifnull(i.conversion_descuenta,0) + ifnull(i.ajuste_aumenta,0) - ifnull(i.ajuste_descuenta,0),3) as FINAL, " & _
                                                     "@fisico := ifnull((select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal " & _
                                                     "and date(fechaalta) =date('" & fecha & "') and status=1 and id_articulo=a.id_articulo),0) as FISICO, " & _
                                                     "TRUNCATE(@fisico - @final,2) as DIFERENCIA " & _
                                                     "from inventario inv " & _
                                                     "inner join articulo a on a.id_articulo=inv.id_articulo " & _
                                                     "inner join sucursal s on inv.id_sucursal = s.id_sucursal " & _
                                                     "left join (select imd.ID_ARTICULO, " & _
                                                     "/*inicial*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=8 then ifnull(imd.cantidad,0) else 0 end) as 'INICIAL', " & _
                                                     "/*ventas*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=15 or im.id_tipomovimientoinventario=19 then ifnull(imd.cantidad,0) else 0 end) as 'VENTAS', " & _
                                                     "/*compras*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=16 OR im.ID_TIPOMOVIMIENTOINVENTARIO=18  then ifnull(imd.cantidad,0) else 0 end) as 'COMPRAS', " & _
                                                     "/*traspasos entrada*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=2 then ifnull(imd.cantidad,0) else 0 end) as 'TRASPASOS_DE_ENTRADA', " & _
                                                     "/*traspasos salida*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=1 then ifnull(imd.cantidad,0) else 0 end) as 'TRASPASOS_DE_SALIDA', " & _
                                                     "/*merma*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=10 then ifnull(imd.cantidad,0) else 0 end) as 'MERMA', " & _
                                                     "/*produccion aumenta*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=12 and imd.produccion=1 then ifnull(imd.cantidad,0) else 0 end) as 'PRODUCCION_AUMENTA', " & _
                                                     "/*produccion disminuye*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=12 and imd.produccion=0 then ifnull(imd.cantidad,0) else 0 end) as 'PRODUCCION_DESCUENTA', " & _
                                                     "/*conversion aumenta */ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=11 and imd.conversion=0 then ifnull(imd.cantidad,0) else 0 end) as 'CONVERSION_AUMENTA', " & _
                                                     "/*conversion disminuye*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=11 and imd.conversion=1 then ifnull(imd.cantidad,0) else 0 end) as 'CONVERSION_DESCUENTA', " & _
                                                     "/*ajuste de suma*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=14 then ifnull(imd.cantidad,0) else 0 end) as 'AJUSTE_AUMENTA', " & _
                                                     "/*ajuste de resta*/ " & _
                                                     "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=17 then ifnull(imd.cantidad,0) else 0 end) as 'AJUSTE_DESCUENTA' " & _
                                                     "from inventariomovimiento im " & _
                                                     "inner join inventariomovimientodetalle imd on imd.id_inventariomovimiento=im.id_inventariomovimiento and imd.id_inventariomovimientosucursal=im.id_sucursal " & _
                                                     "where im.id_sucursal='" & dt_sucursales_row(0) & "' " & _
                                                     whereDetalle & _
                                                     " and date(im.fechaalta) = date('" & fecha & "') and imd.status=1 " & _
                                                     "group by imd.id_articulo) as i on i.id_articulo=a.id_articulo " & _
                                                     "where inv.id_sucursal='" & dt_sucursales_row(0) & "' " & _
                                                     where & _
                                                     "and inv.status=1 order by a.nombre asc;")
                    End If

                    ' A branch with no matching inventory rows adds nothing, and the loop simply
                    ' continues with the next branch.
                    If dtExistencia.Rows.Count > 0 Then
                        For Each row As DataRow In dtExistencia.Rows
                            ' Positions 0 to 15 map by position onto the sixteen columns from
                            ' datagridColumns: id, branch name, article name, INICIAL, COMPRAS, T.
                            ' DE ENTRADA, VENTAS, T. DE SALIDA, MERMA, PRODUCCION(+),
                            ' PRODUCCION(-), AJUSTE(+), AJUSTE(-), FINAL, FISICO, DIFERENCIA. The
                            ' select list order and the grid column order must stay in step.
                            dgvExistencia.Rows.Add(row(0), _
                                                  row(1), _
                                                  row(2), _
                                                  row(3), _
                                                  row(4), _
                                                  row(5), _
                                                  row(6), _
                                                  row(7), _
                                                  row(8), _
                                                  row(9), _
                                                  row(10), _
                                                  row(11), _
                                                  row(12), _
                                                  row(13), _
                                                  row(14), _
                                                  row(15))

                        Next
                    End If
                Next
            Else
                ' Reached only when the branch lookup above returned no rows. These queries take
                ' the branch from ComboSucursal.SelectedValue and leave out the sucursal join, so
                ' they return fifteen columns, one fewer than the grid has.
                Dim dtExistencia As DataTable
                ' Applies the same 9/27 split as in the loop, this time to the selected value.
                If ComboSucursal.SelectedValue = 9 Or ComboSucursal.SelectedValue = 27 Then
                    ' @inicial, @final and @fisico are MySQL session variables set inside the
                    ' select list and read by later expressions in the same row. FINAL and
                    ' DIFERENCIA therefore depend on the select list being evaluated left to
                    ' right. Moving those columns would make them read values left over from the
                    ' previous row.
                    dtExistencia = cnx.DataTable("select a.id_articulo,a.NOMBRE," & _
                                                         "@inicial := ifnull( " & _
                                                        "(select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal and date(fechaalta) =DATE_ADD(date('" & fecha & "'),INTERVAL -1 day) and status=1 and id_articulo=a.id_articulo), " & _
                                                         "ifnull((select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal " & _
                                                         "and date(fechaalta) =DATE_ADD(date('" & fecha & "'),INTERVAL -2 day) and status=1 and id_articulo=a.id_articulo),0)) + ifnull(i.INICIAL,0) as INICIAL, " & _
                                                         "ifnull(i.COMPRAS,0) as COMPRAS,ifnull(i.traspasos_de_entrada,0) AS 'T. DE ENTRADA',ifnull(i.VENTAS,0) as VENTAS, " & _
                                                         "ifnull(i.traspasos_de_salida,0) AS 'T. DE SALIDA',ifnull(i.MERMA,0) as MERMA, " & _
                                                         "ifnull(i.produccion_aumenta,0) AS 'PRODUCCION (+)',ifnull(i.produccion_descuenta,0) AS 'PRODUCCION (-)', " & _
                                                         "ifnull(i.ajuste_aumenta,0) AS 'AJUSTE (+)',ifnull(i.ajuste_descuenta,0) AS 'AJUSTE (-)', " & _
                                                         "@final := truncate(ifnull(@inicial,0) - ifnull(i.ventas,0) + ifnull(i.compras,0) " & _
                                                         "+ ifnull(i.traspasos_de_entrada,0) - ifnull(i.traspasos_de_salida,0) - " & _
                                                         "ifnull(i.merma,0) + ifnull(i.produccion_aumenta,0) - ifnull(i.produccion_descuenta,0) + ifnull(i.conversion_aumenta,0) - " & _
                                                         "ifnull(i.conversion_descuenta,0) + ifnull(i.ajuste_aumenta,0) - ifnull(i.ajuste_descuenta,0),3) as FINAL, " & _
                                                         "@fisico := ifnull((select sum(captura) from inventariofisico where id_sucursal=inv.id_sucursal " & _
                                                         "and date(fechaalta) =date('" & fecha & "') and status=1 and id_articulo=a.id_articulo),0) as FISICO, " & _
                                                         "TRUNCATE(@fisico - @final,2) as DIFERENCIA " & _
                                                         "from inventario inv " & _
                                                         "inner join articulo a on a.id_articulo=inv.id_articulo " & _
                                                         "left join (select imd.ID_ARTICULO, " & _
                                                         "/*inicial*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=8 then ifnull(imd.cantidad,0) else 0 end) as 'INICIAL', " & _
                                                         "/*ventas*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=15 or im.id_tipomovimientoinventario=19 then ifnull(imd.cantidad,0) else 0 end) as 'VENTAS', " & _
                                                         "/*compras*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=16 OR im.ID_TIPOMOVIMIENTOINVENTARIO=18  then ifnull(imd.cantidad,0) else 0 end) as 'COMPRAS', " & _
                                                         "/*traspasos entrada*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=2 then ifnull(imd.cantidad,0) else 0 end) as 'TRASPASOS_DE_ENTRADA', " & _
                                                         "/*traspasos salida*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=1 then ifnull(imd.cantidad,0) else 0 end) as 'TRASPASOS_DE_SALIDA', " & _
                                                         "/*merma*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=10 then ifnull(imd.cantidad,0) else 0 end) as 'MERMA', " & _
                                                         "/*produccion aumenta*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=12 and imd.produccion=1 then ifnull(imd.cantidad,0) else 0 end) as 'PRODUCCION_AUMENTA', " & _
                                                         "/*produccion disminuye*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=12 and imd.produccion=0 then ifnull(imd.cantidad,0) else 0 end) as 'PRODUCCION_DESCUENTA', " & _
                                                         "/*conversion aumenta */ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=11 and imd.conversion=0 then ifnull(imd.cantidad,0) else 0 end) as 'CONVERSION_AUMENTA', " & _
                                                         "/*conversion disminuye*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=11 and imd.conversion=1 then ifnull(imd.cantidad,0) else 0 end) as 'CONVERSION_DESCUENTA', " & _
                                                         "/*ajuste de suma*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=14 then ifnull(imd.cantidad,0) else 0 end) as 'AJUSTE_AUMENTA', " & _
                                                         "/*ajuste de resta*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=17 then ifnull(imd.cantidad,0) else 0 end) as 'AJUSTE_DESCUENTA' " & _
                                                         "from inventariomovimiento im " & _
                                                         "inner join inventariomovimientodetalle imd on imd.id_inventariomovimiento=im.id_inventariomovimiento and imd.id_sucursal=im.id_sucursal " & _
                                                         "where im.id_sucursal='" & ComboSucursal.SelectedValue & "' " & _
                                                         whereDetalle & _
                                                         " and date(im.fechaalta) = date('" & fecha & "') and imd.status=1 " & _
                                                         "group by imd.id_articulo) as i on i.id_articulo=a.id_articulo " & _
                                                         "where inv.id_sucursal='" & ComboSucursal.SelectedValue & "' " & _
                                                         where & _
                                                         "and inv.status=1 order by a.nombre asc;")
                Else
                    ' Worked example for one article: a count of 10 the day before and no type-8
                    ' movement gives INICIAL 10. Purchases of 5, sales of 3 and waste of 1 give
                    ' FINAL 10 + 5 - 3 - 1 = 11. A physical count of 9 today gives DIFERENCIA 9 -
                    ' 11 = -2, which PintarGrid paints red. Here FISICO sums fisico and the join
                    ' uses id_inventariomovimientosucursal, as in the loop's non-9/27 variant.
                    dtExistencia = cnx.DataTable("select a.id_articulo,a.NOMBRE, " & _
                                                         "@inicial := ifnull( " & _
                                                        "(select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal and date(fechaalta) =DATE_ADD(date('" & fecha & "'),INTERVAL -1 day) and status=1 and id_articulo=a.id_articulo), " & _
                                                         "ifnull((select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal " & _
                                                         "and date(fechaalta) =DATE_ADD(date('" & fecha & "'),INTERVAL -2 day) and status=1 and id_articulo=a.id_articulo),0)) + ifnull(i.INICIAL,0) as INICIAL, " & _
                                                         "ifnull(i.COMPRAS,0) as COMPRAS,ifnull(i.traspasos_de_entrada,0) AS 'T. DE ENTRADA',ifnull(i.VENTAS,0) as VENTAS, " & _
                                                         "ifnull(i.traspasos_de_salida,0) AS 'T. DE SALIDA',ifnull(i.MERMA,0) as MERMA, " & _
                                                         "ifnull(i.produccion_aumenta,0) AS 'PRODUCCION (+)',ifnull(i.produccion_descuenta,0) AS 'PRODUCCION (-)', " & _
                                                         "ifnull(i.ajuste_aumenta,0) AS 'AJUSTE (+)',ifnull(i.ajuste_descuenta,0) AS 'AJUSTE (-)', " & _
                                                         "@final := truncate(ifnull(@inicial,0) - ifnull(i.ventas,0) + ifnull(i.compras,0) " & _
                                                         "+ ifnull(i.traspasos_de_entrada,0) - ifnull(i.traspasos_de_salida,0) - " & _
                                                         "ifnull(i.merma,0) + ifnull(i.produccion_aumenta,0) - ifnull(i.produccion_descuenta,0) + ifnull(i.conversion_aumenta,0) - " & _
                                                         "ifnull(i.conversion_descuenta,0) + ifnull(i.ajuste_aumenta,0) - ifnull(i.ajuste_descuenta,0),3) as FINAL, " & _
                                                         "@fisico := ifnull((select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal " & _
                                                         "and date(fechaalta) =date('" & fecha & "') and status=1 and id_articulo=a.id_articulo),0) as FISICO, " & _
                                                         "TRUNCATE(@fisico - @final,2) as DIFERENCIA " & _
                                                         "from inventario inv " & _
                                                         "inner join articulo a on a.id_articulo=inv.id_articulo " & _
                                                         "left join (select imd.ID_ARTICULO, " & _
                                                         "/*inicial*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=8 then ifnull(imd.cantidad,0) else 0 end) as 'INICIAL', " & _
                                                         "/*ventas*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=15 or im.id_tipomovimientoinventario=19 then ifnull(imd.cantidad,0) else 0 end) as 'VENTAS', " & _
                                                         "/*compras*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=16 OR im.ID_TIPOMOVIMIENTOINVENTARIO=18  then ifnull(imd.cantidad,0) else 0 end) as 'COMPRAS', " & _
                                                         "/*traspasos entrada*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=2 then ifnull(imd.cantidad,0) else 0 end) as 'TRASPASOS_DE_ENTRADA', " & _
                                                         "/*traspasos salida*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=1 then ifnull(imd.cantidad,0) else 0 end) as 'TRASPASOS_DE_SALIDA', " & _
                                                         "/*merma*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=10 then ifnull(imd.cantidad,0) else 0 end) as 'MERMA', " & _
                                                         "/*produccion aumenta*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=12 and imd.produccion=1 then ifnull(imd.cantidad,0) else 0 end) as 'PRODUCCION_AUMENTA', " & _
                                                         "/*produccion disminuye*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=12 and imd.produccion=0 then ifnull(imd.cantidad,0) else 0 end) as 'PRODUCCION_DESCUENTA', " & _
                                                         "/*conversion aumenta */ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=11 and imd.conversion=0 then ifnull(imd.cantidad,0) else 0 end) as 'CONVERSION_AUMENTA', " & _
                                                         "/*conversion disminuye*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=11 and imd.conversion=1 then ifnull(imd.cantidad,0) else 0 end) as 'CONVERSION_DESCUENTA', " & _
                                                         "/*ajuste de suma*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=14 then ifnull(imd.cantidad,0) else 0 end) as 'AJUSTE_AUMENTA', " & _
                                                         "/*ajuste de resta*/ " & _
                                                         "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=17 then ifnull(imd.cantidad,0) else 0 end) as 'AJUSTE_DESCUENTA' " & _
                                                         "from inventariomovimiento im " & _
                                                         "inner join inventariomovimientodetalle imd on imd.id_inventariomovimiento=im.id_inventariomovimiento and imd.id_inventariomovimientosucursal=im.id_sucursal " & _
                                                         "where im.id_sucursal='" & ComboSucursal.SelectedValue & "' " & _
                                                         whereDetalle & _
                                                         " and date(im.fechaalta) = date('" & fecha & "') and imd.status=1 " & _
                                                         "group by imd.id_articulo) as i on i.id_articulo=a.id_articulo " & _
                                                         "where inv.id_sucursal='" & ComboSucursal.SelectedValue & "' " & _
                                                         where & _
                                                         "and inv.status=1 order by a.nombre asc;")
                End If

                ' Uses the same position mapping as the loop, shifted by one because of the blank
                ' inserted for SUCURSAL.
                If dtExistencia.Rows.Count > 0 Then
                    For Each row As DataRow In dtExistencia.Rows
                        ' An empty string fills the SUCURSAL column, so the remaining fifteen
                        ' values land in the same grid columns as on the per-branch path.
                        dgvExistencia.Rows.Add(row(0), _
                                              "", _
                                              row(1), _
                                              row(2), _
                                              row(3), _
                                              row(4), _
                                              row(5), _
                                              row(6), _
                                              row(7), _
                                              row(8), _
                                              row(9), _
                                              row(10), _
                                              row(11), _
                                              row(12), _
                                              row(13), _
                                              row(14))
                    Next
                End If
            End If

            ' Formatting runs only when at least one row arrived; on an empty grid, the Rows(0)
            ' lookup below would fail.
            With dgvExistencia
                If .RowCount > 0 Then
                    'validacion si es en sucursal es diferente de todos
                    If ComboSucursal.SelectedValue <> 0 Then
                        ' For a single branch, both the id column and the SUCURSAL column are
                        ' hidden, which leaves NOMBRE as the first visible column.
                        .Columns(0).Visible = False
                        .Columns(0).Frozen = True

                        'FORMATEO DE COLUMNAS
                        .Columns(1).Visible = False
                        ' Freezing a column also freezes the columns to its left, so NOMBRE stays
                        ' in place while the numeric columns scroll horizontally.
                        .Columns(2).Frozen = True
                        ' The minimum width keeps article names readable even if the grid's sizing
                        ' would make the column narrower.
                        .Columns(2).MinimumWidth = 250
                    Else
                        ' With all branches selected, SUCURSAL is shown so rows from different
                        ' branches can be told apart, and it is frozen together with NOMBRE.
                        .Columns(0).Visible = False
                        .Columns(0).Frozen = True
                        .Columns(1).Frozen = True
                        .Columns(1).Visible = True
                        .Columns(1).MinimumWidth = 150

                        .Columns(2).MinimumWidth = 250
                        .Columns(2).Frozen = True
                    End If

                    'FORMATEO DE FILAS
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    ' PintarGrid overrides these grid-wide colours row by row, because a row's own
                    ' DefaultCellStyle takes precedence over RowsDefaultCellStyle and
                    ' AlternatingRowsDefaultCellStyle.
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow

                    'FORMATEO DE CELDAS
                    dgvExistencia.CurrentCell = dgvExistencia.Rows(0).Cells(2)
                    ' Right-aligns every column from index 2 onward, which includes NOMBRE. The
                    ' line above puts the current cell on NOMBRE in the first row, since a hidden
                    ' cell such as column 0 cannot become the current cell.
                    For i As Integer = 2 To .ColumnCount - 1
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Next
                End If
            End With
            ' Colouring runs even when no rows were added, in which case PintarGrid does nothing.
            ' It looks up the column by the name "diferencia", so that name from datagridColumns
            ' must be kept.
            PintarGrid()
        Catch ex As Exception
            ' The error is logged with the method name and the user sees no message. The grid
            ' keeps whatever rows were added before the failure.
            cnx.Log(ex.Message, Me.Name, "consultaInventarioAnterior()")
        Finally
            ' Runs on success, on failure and on the early returns alike.
            cnx.FlushMemory()
        End Try
    End Sub

    ''' <summary>
    ''' Paints each row by the sign of its DIFERENCIA cell. Below zero, meaning the physical count
    ''' is less than the computed FINAL, the row is red with white text; otherwise it is white with
    ''' black text.
    ''' </summary>
    Private Sub PintarGrid()
        If dgvExistencia.RowCount > 0 Then
            For Each row As DataGridViewRow In dgvExistencia.Rows
                ' The cell value is an Object, so the comparison with 0 goes through late binding.
                Dim diferencia = row.Cells.Item("diferencia").Value
                If diferencia < 0 Then
                    row.DefaultCellStyle.BackColor = Color.Red
                    row.DefaultCellStyle.ForeColor = Color.White
                Else
                    row.DefaultCellStyle.BackColor = Color.White
                    row.DefaultCellStyle.ForeColor = Color.Black
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Defines the sixteen columns in the order the report queries return them. The Name values,
    ''' such as "diferencia", are what PintarGrid looks up; the header texts are what the user sees.
    ''' </summary>
    Private Sub datagridColumns()
        dgvExistencia.Columns.Add("id_articulo", "id_articulo")
        dgvExistencia.Columns.Add("sucursal",    "SUCURSAL")

        dgvExistencia.Columns.Add("nombre",      "NOMBRE")
        dgvExistencia.Columns.Add("inicial",     "INICIAL")
        dgvExistencia.Columns.Add("compras",     "COMPRAS")
        dgvExistencia.Columns.Add("tentrada",    "T. DE ENTRADA")
        dgvExistencia.Columns.Add("ventas",      "VENTAS")
        dgvExistencia.Columns.Add("tsalida",     "T. DE SALIDA")
        dgvExistencia.Columns.Add("merma",       "MERMA")
        dgvExistencia.Columns.Add("produccionsuma",   "PRODUCCION(+)")
        dgvExistencia.Columns.Add("produccionresta",  "PRODUCCION(-)")
        dgvExistencia.Columns.Add("ajustesuma",       "AJUSTE(+)")
        dgvExistencia.Columns.Add("ajusteresta",      "AJUSTE(-)")
        dgvExistencia.Columns.Add("final",              "FINAL")
        dgvExistencia.Columns.Add("fisico",             "FISICO")
        dgvExistencia.Columns.Add("diferencia",         "DIFERENCIA")
        ' Set only after every column exists.
        LlenarColumnas = True
    End Sub

    ''' <summary>
    ''' Runs when the form is first displayed. It fills the branch combo, creates the article search
    ''' helper, builds the grid columns once and configures the search helper. Any failure is only
    ''' logged, which leaves the form open with whatever had been set up.
    ''' </summary>
    Private Sub FormExistenciaArticulos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' UNION removes duplicate rows, so the constant (0, 'TODAS LAS SUCURSALES') row
            ' appears once even though it is selected from every sucursal row. The remaining items
            ' are the active selling branches. The value member is id_sucursal, which
            ' consultaInventarioAnterior compares against 0, 9 and 27.
            Me.cnx.LlenarCombo("select 0 as id_sucursal,'TODAS LAS SUCURSALES' as nombre from sucursal union select id_sucursal,nombre from sucursal where venta=1 and status=1;", Me.ComboSucursal, "nombre", "id_sucursal")
            ' Until this line runs, mClassArticulo is Nothing; txtArticulo_TextChanged uses it
            ' after this point.
            mClassArticulo = New BusquedaGrid

            ' The guard stops a repeated Shown event from duplicating the grid columns.
            If Not LlenarColumnas Then
                datagridColumns()
            End If

            With mClassArticulo
                ' Binds the search helper to the text box it reads from and to the grid it lists
                ' results in. The values set below are settings of BusquedaGrid.
                .Iniciar(txtArticulo, DataGridBusquedaCodigo)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 77
            End With

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormExistenciaArticulos_Shown")
        End Try
    End Sub

    ''' <summary>
    ''' Converts the picker's date to the MySQL format that consultaInventarioAnterior expects, then
    ''' runs the report. The conversion sits outside the Try, so a failure there is not logged by
    ''' this handler.
    ''' </summary>
    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Dim fechaFiltro As String = funciones.ConvertirFechaaMysql(dtpFecha.Value)
        Try
            ' Errors inside consultaInventarioAnterior are already caught and logged there, so
            ' this Catch only sees errors that escape it.
            consultaInventarioAnterior(fechaFiltro)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Disposing the form closes it and releases its controls.
    ''' </summary>
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Live article search. Without a selected branch, typed text is rejected. Otherwise each
    ''' change refills the popup grid with articles whose names contain the text, and emptying the
    ''' box also clears the selected article id.
    ''' </summary>
    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        Try
            ' SelectedIndex -1 means no combo item is chosen, for example before the Shown handler
            ' has filled the combo.
            If ComboSucursal.SelectedIndex = -1 Then
                If txtArticulo.Text <> "" Then
                    ShowMessage.ShowMsg("Seleccione la sucursal a la que se hará la venta interna. Por favor.", ShowMsgImage.Alert)
                    ' Clearing the text fires this handler again, now with empty text, so the
                    ' alert is not repeated.
                    txtArticulo.Text = ""
                    ComboSucursal.Focus()
                End If
            Else
                If Not BusquedaArt Then
                    With mClassArticulo
                        If txtArticulo.Text.Length > 0 Then
                            ' Queries the database on every change, using the name filter built in
                            ' DataTableArticulos.
                            .LlenarGrid(DataTableArticulos(True))
                            ' Columns resize to their content each time the list is refilled.
                            .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                            ' Focus moves to the popup grid, so further typing goes through
                            ' DataGridBusquedaCodigo_KeyPress and back into txtArticulo.
                            .m_DataGridView.Focus()
                            .showList()
                        Else
                            id_articulo.Text = ""
                        End If
                    End With
                End If
            End If
            ' Reset on every pass, including the path where no branch was selected.
            BusquedaArt = False
        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' MySQL errors and all other errors are logged the same way under this handler's name.
            cnx.Log(ex.Message, Me.Name, "txtArticulo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtArticulo_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Lists each active, reporte-flagged article once (id, name, code), newest id first. With
    ''' Filtrar, the list is narrowed to names containing txtArticulo's text. On a MySQL error it
    ''' logs the query and returns an empty table; any other exception propagates to the caller, and
    ''' both callers catch it.
    ''' </summary>
    Private Function DataTableArticulos(Optional ByVal Filtrar As Boolean = False) As System.Data.DataTable
        Dim _DataTable As New DataTable
        Dim Consulta As String = ""
        Dim ConsultaFiltro As String
        Try
            If Filtrar Then
                ' Backslashes and single quotes are doubled so the typed text stays inside the SQL
                ' string literal; for example, O'Neil becomes O''Neil. Percent and underscore
                ' still act as LIKE wildcards.
                ConsultaFiltro = " and a.nombre like '%" & txtArticulo.Text.Replace("\", "\\").Replace("'", "''") & "%' "
            Else
                ConsultaFiltro = ""
            End If

            ' Grouping by i.id_articulo merges an article's inventario rows from several branches
            ' into one result row.
            Consulta = "SELECT i.id_articulo, a.nombre, a.clave FROM inventario i INNER Join articulo a ON (i.id_articulo = a.id_articulo) WHERE i.status = 1 And i.reporte = 1 " & ConsultaFiltro & "group by i.id_articulo ORDER BY i.id_articulo DESC;"
            ' Filtered and unfiltered calls share this query; only ConsultaFiltro differs between
            ' them.
            Return cnx.DataTable(Consulta)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' The failed query text goes into the log entry so the error can be traced to the
            ' exact SQL.
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos.. CONSULTA: " & Consulta)
            Return _DataTable
        End Try
    End Function
    '++++++++++++++++++++++++++++++BUSQUEDA ARTICULO ++++++++++++++++++++++++++

    'OBTIENE LAS LETRAS QUE SE VAN TECLEANDO EN EL PRODUCTO
    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        ' Keys typed while the popup grid has focus are forwarded into txtArticulo, and each one
        ' fires txtArticulo_TextChanged and a new search. Letters, digits and space are appended,
        ' Backspace removes the last character, and anything else is ignored.
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticulo.Text = txtArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtArticulo.Text.Length > 0 Then
                    ' Mid is 1-based, so this keeps the first Len - 1 characters: "abc" becomes
                    ' "ab". The length check above keeps Mid from being asked for length -1 on
                    ' empty text.
                    txtArticulo.Text = Mid(txtArticulo.Text, 1, Len(txtArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtArticulo.Text = txtArticulo.Text & " "
            End If
        Catch ex As Exception
            ' Errors are logged and the keystroke is dropped.
            Me.cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            id_articulo.Text = ""
            ' Clearing txtArticulo fires its TextChanged handler, which also empties id_articulo
            ' when a branch is selected.
            txtArticulo.Text = ""
            id_articulo.Enabled = False
            txtArticulo.Enabled = False
            btnBuscar.Enabled = False
        Else
            btnBuscar.Enabled = True
            id_articulo.Enabled = True
            txtArticulo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the article picker over the unfiltered article list, passing it id_articulo,
    ''' txtArticulo and this form.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Try
            ' Any exception from building the list or from the picker is logged under this
            ' handler.
            ClassBusquedas.MuestraArticulo(DataTableArticulos(), id_articulo, txtArticulo, 0, 1, Me, 5, Nothing, 0)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid only when it has rows; ProgressBarAreas and lblPorcentaje are passed to the
    ''' export along with the grid.
    ''' </summary>
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If dgvExistencia.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, dgvExistencia, lblPorcentaje, "", True, True)
        End If
    End Sub
End Class
