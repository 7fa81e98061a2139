' Builds a daily inventory reconciliation grid from the MySQL movement and physical-count tables.
' It shows either one branch or a consolidated movement total across all selling branches. Shown
' fills the three filter combos. The search button calls Mostrar, which turns the date and combo
' choices into a date string and an extra SQL filter and passes them to
' consultaInventarioAnterior. That method picks one query by branch (consolidated,
' perpetual-inventory flag, or specific branch ids), binds the result to DataGridAnalisisVenta and
' formats it, then PintarGrid colors each row by its DIFERENCIA value. Changing the date or any
' combo empties the grid, and the toolbar exports the grid or closes the form.
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports MySql.Data.MySqlClient


Public Class FormReporteInventarioSucursales
    ''' <summary>
    ''' cnx runs the queries, fills the combos, logs errors and flushes memory, while funciones
    ''' converts dates, clears the grid, exports it and turns image bytes into a picture.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim inventario As New ClassInventario
    ''' <summary>
    ''' Fills the branch, inventory-type and article-type combos. Each list starts with a synthetic
    ''' row of id 0, which the rest of the form reads as consolidated (branch) or no filter (types).
    ''' One Try wraps all three, so a failure logs and leaves any later combos unfilled.
    ''' </summary>
    Private Sub CargarSucursal()
        Try
            ' The constant row is produced once per sucursal row, but UNION removes duplicates, so
            ' CONCENTRADO appears once. If sucursal had no rows it would not appear at all. After
            ' it come only branches with venta=1 and status=1.
            cnx.LlenarCombo("select 0 as id_sucursal,'CONCENTRADO' as nombre from sucursal union select id_sucursal,nombre from sucursal where venta=1 and status=1;", ComboSucursal, "nombre", "id_sucursal")
            ' Defaults to the consolidated view, which Mostrar only runs for one profile.
            Me.ComboSucursal.SelectedValue = 0

            cnx.LlenarCombo("select 0 as id_tipoinventario,'MOSTRAR TODO' as tipo from tipoinventario union select id_tipoinventario,tipo from tipoinventario where status=1;", cmbTipo, "tipo", "id_tipoinventario")
            cmbTipo.SelectedIndex = 0


            ' Unlike inventory types, article types are listed without any status condition.
            cnx.LlenarCombo("select 0 as id_tipoarticulo,'MOSTRAR TODO' as tipo from tipoarticulo union select id_tipoarticulo,tipo from tipoarticulo", cmbArticulo, "tipo", "id_tipoarticulo")
            cmbArticulo.SelectedIndex = 0

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CargarSucursal()")
        End Try
    End Sub
    ''' <summary>
    ''' Turns the form inputs into query arguments. Each non-zero type combo adds an "and a.column =
    ''' value" fragment, which must follow an existing WHERE condition in the query it is spliced
    ''' into. Example: inventory type 3 with article type 0 gives wheres = " and a.id_tipoinventario
    ''' ='3' " and nothing for article type.
    ''' </summary>
    Private Sub Mostrar()
        Dim fecha As String = ""
        Dim wheres As String = ""
        Try
            ' This string is compared in every query against DATE(fechaalta) and is the base for
            ' the day offsets used for opening balances.
            fecha = funciones.ConvertirFechaaMysql(Me.DateTimeFecha.Text)
            If cmbTipo.SelectedValue <> 0 Then
                wheres &= " and a.id_tipoinventario ='" & cmbTipo.SelectedValue & "' "
            End If
            If Me.cmbArticulo.SelectedValue <> 0 Then
                wheres &= " and a.id_tipoarticulo ='" & cmbArticulo.SelectedValue & "' "
            End If

            ' Branch id 0 is the CONCENTRADO row, and it is queried only when the global IDPerfil
            ' equals 5. Any other profile gets a permission message, and focus returns to the
            ' branch combo with the grid untouched. A real branch is queried for every profile.
            If ComboSucursal.SelectedValue = 0 Then
                If ModuloVariablesGlobales.IDPerfil = 5 Then
                    consultaInventarioAnterior(fecha, wheres)
                    DataGridAnalisisVenta.Focus()
                Else
                    ComboSucursal.Focus()
                    ShowMessage.ShowMsg("NO CUENTA CON LOS PERMISOS PARA USAR ESTA OPCIÓN", ShowMsgImage.Alert)
                End If
            Else
                consultaInventarioAnterior(fecha, wheres)
                DataGridAnalisisVenta.Focus()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Mostrar()")
        End Try
    End Sub
    ''' <summary>
    ''' Picks and runs the reconciliation query for the selected branch. Every query returns id,
    ''' name, INICIAL, the day's movement totals, FINAL, FISICO and DIFERENCIA. In the per-branch
    ''' queries FINAL = INICIAL - sales + purchases + transfers in - transfers out - merma +
    ''' production(+) - production(-) + conversion(+) - conversion(-) + adjustments(+) -
    ''' adjustments(-), truncated to 3 decimals. DIFERENCIA = FISICO - FINAL, truncated to 2
    ''' decimals. Example: INICIAL 10, COMPRAS 5, VENTAS 3 and nothing else gives FINAL 12, and a
    ''' FISICO of 11 gives DIFERENCIA -1.
    ''' </summary>
    Private Sub consultaInventarioAnterior(ByVal fecha As String, Optional ByVal where As String = "")
        Dim invperpetuo As Int16 = 0
        Dim nothing_seethis As String = ""
        ' Number of days back from fecha for the perpetual opening balance. It is a string because
        ' it is spliced into the SQL INTERVAL text.
        Dim days As String = "1"
        Try
            ' Id 0 delegates to the all-branch query, but the formatting and coloring after this
            ' If still run on its result.
            If ComboSucursal.SelectedValue = 0 Then
                consultaInventarioConcentrado(fecha, where)
            Else
                ' The branch's invperpetuo flag chooses between two sources for the opening
                ' balance. A value of 1 carries it from type-8 movements; any other value rebuilds
                ' it from earlier physical counts.
                invperpetuo = cnx.DevolverCAMPO(Me.Name, "SELECT invperpetuo FROM sucursal WHERE id_sucursal = " & ComboSucursal.SelectedValue)
                ' A checked chkDiferencia adds a filter keeping only rows with non-zero
                ' DIFERENCIA. The filter is applied in the outer SELECT over derived table T
                ' because a column alias cannot be used in the WHERE of the SELECT that defines
                ' it.
                If chkDiferencia.Checked Then
                    nothing_seethis = " WHERE DIFERENCIA <> 0 "
                End If

                If invperpetuo = 1 Then
                    ' Checks for an active type-8 detail row dated the day before fecha. When this
                    ' lookup comes back as an empty string, the opening balance is read from two
                    ' days back instead (days = 2).
                    If cnx.DevolverCAMPO(Me.Name, "SELECT imd.CANTIDAD
FROM inventariomovimiento im
INNER JOIN inventariomovimientodetalle imd ON imd.id_inventariomovimiento = im.id_inventariomovimiento AND imd.id_inventariomovimientosucursal = im.id_sucursal
WHERE im.id_sucursal = '" & ComboSucursal.SelectedValue & "' AND im.ID_TIPOMOVIMIENTOINVENTARIO = 8
AND DATE(im.fechaalta) = DATE_ADD(DATE('" & fecha & "'), INTERVAL - 1 DAY) AND im.status = 1 AND imd.status = 1
LIMIT 1;") = "" Then
                        days = "2"
                    End If

                    ' For perpetual branches, the type-8 detail rows dated fecha minus days are
                    ' copied into a temporary table indexed on id_articulo for the per-article
                    ' INICIAL subquery. It is dropped first so a repeated search on the same
                    ' connection can create it again. INICIAL falls back to
                    ' inventariofisico.FISICO for that same day, then to 0. Movement totals cover
                    ' fecha only, and the conversion totals enter FINAL without getting columns of
                    ' their own.
                    DataGridAnalisisVenta.DataSource = cnx.DataTable("DROP TEMPORARY TABLE IF EXISTS `TMPINVENTARIOMOVIMIENTO`;
CREATE TEMPORARY TABLE TMPINVENTARIOMOVIMIENTO(
SELECT imd.id_articulo,imd.CANTIDAD
FROM inventariomovimiento im
INNER JOIN inventariomovimientodetalle imd ON imd.id_inventariomovimiento = im.id_inventariomovimiento AND imd.id_inventariomovimientosucursal = im.id_sucursal
WHERE im.id_sucursal = '" & ComboSucursal.SelectedValue & "' AND im.ID_TIPOMOVIMIENTOINVENTARIO = 8
AND DATE(im.fechaalta) = DATE_ADD(DATE('" & fecha & "'), INTERVAL - " & days & " DAY) AND im.status = 1 AND imd.status = 1);
ALTER TABLE TMPINVENTARIOMOVIMIENTO ADD INDEX (id_articulo);
SELECT * FROM (SELECT a.id_articulo, a.NOMBRE,
@inicial:=IFNULL((SELECT cantidad from TMPINVENTARIOMOVIMIENTO WHERE ID_ARTICULO = inv.id_articulo),
                   IFNULL((SELECT FISICO FROM inventariofisico WHERE ID_ARTICULO = inv.id_articulo AND DATE(fechaalta) = DATE_ADD(DATE('" & fecha & "'), INTERVAL - " & days & " DAY) AND ID_SUCURSAL = '" & ComboSucursal.SelectedValue & "' AND STATUS = 1),0)) AS INICIAL,
IFNULL(i.COMPRAS, 0) AS COMPRAS,
IFNULL(i.traspasos_de_entrada, 0) AS 'T. DE ENTRADA',
IFNULL(i.VENTAS, 0) AS VENTAS,
IFNULL(i.traspasos_de_salida, 0) AS 'T. DE SALIDA',
IFNULL(i.MERMA, 0) AS MERMA,
IFNULL(i.produccion_aumenta, 0) AS 'PRODUCCION (+)',
IFNULL(i.produccion_descuenta, 0) AS 'PRODUCCION (-)',
IFNULL(i.ajuste_aumenta, 0) AS 'AJUSTE (+)',
IFNULL(i.ajuste_descuenta, 0) AS 'AJUSTE (-)',
@final:=TRUNCATE(IFNULL(@inicial, 0) - IFNULL(i.ventas, 0) + IFNULL(i.compras, 0) + IFNULL(i.traspasos_de_entrada, 0) - IFNULL(i.traspasos_de_salida, 0) - IFNULL(i.merma, 0) + IFNULL(i.produccion_aumenta, 0) - IFNULL(i.produccion_descuenta, 0) + IFNULL(i.conversion_aumenta, 0) - IFNULL(i.conversion_descuenta, 0) + IFNULL(i.ajuste_aumenta, 0) - IFNULL(i.ajuste_descuenta, 0),
3) AS FINAL,
@fisico:=IFNULL((SELECT SUM(fisico)
FROM inventariofisico
where id_sucursal = inv.id_sucursal AND DATE(fechaalta) = DATE('" & fecha & "') AND status = 1 AND id_articulo = a.id_articulo),0) AS FISICO,
TRUNCATE(@fisico - @final, 2) AS DIFERENCIA
FROM inventario inv
INNER Join articulo a ON a.id_articulo = inv.id_articulo
Left Join
(SELECT imd.ID_ARTICULO,
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 15 OR im.id_tipomovimientoinventario = 19 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'VENTAS',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 16 OR im.ID_TIPOMOVIMIENTOINVENTARIO = 18 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'COMPRAS',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 2 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'TRASPASOS_DE_ENTRADA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 1 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'TRASPASOS_DE_SALIDA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 10 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'MERMA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 12 AND imd.produccion = 1 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'PRODUCCION_AUMENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 12 AND imd.produccion = 0 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'PRODUCCION_DESCUENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 11 AND imd.conversion = 0 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'CONVERSION_AUMENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 11 AND imd.conversion = 1 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'CONVERSION_DESCUENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 14 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'AJUSTE_AUMENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 17 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'AJUSTE_DESCUENTA'
FROM inventariomovimiento im
INNER JOIN inventariomovimientodetalle imd ON imd.id_inventariomovimiento = im.id_inventariomovimiento AND imd.id_inventariomovimientosucursal = im.id_sucursal
where im.id_sucursal = '" & ComboSucursal.SelectedValue & "' AND DATE(im.fechaalta) = DATE('" & fecha & "') AND imd.status = 1
GROUP BY imd.id_articulo) AS i ON i.id_articulo = a.id_articulo
where inv.id_sucursal = '" & ComboSucursal.SelectedValue & "'
" & where & "
AND inv.status = 1 ORDER BY a.nombre ASC) T" & nothing_seethis & ";")
                Else
                    ' For non-perpetual branches, ids 9 and 27 get a variant of the general query.
                    ' It sums FISICO from captura instead of fisico and joins movement details on
                    ' imd.id_sucursal rather than imd.id_inventariomovimientosucursal; otherwise
                    ' the two queries match.
                    If ComboSucursal.SelectedValue = 9 Or ComboSucursal.SelectedValue = 27 Then
                        ' INICIAL is the summed physical count of the day before fecha. If that
                        ' sum is NULL because there are no rows, it uses the count from two days
                        ' before, then 0, and adds any type-8 movements dated fecha. Example:
                        ' nothing counted yesterday, 7 counted the day before, and 2 in type-8
                        ' movements today give INICIAL 9.
                        DataGridAnalisisVenta.DataSource = cnx.DataTable("SELECT * FROM (select a.id_articulo,a.NOMBRE, @inicial := ifnull( (select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal and date(fechaalta) =DATE_ADD(date('" & fecha & "'),INTERVAL -1 day) and status=1 and id_articulo=a.id_articulo), " &
                            "ifnull((select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal " &
                            "and date(fechaalta) =DATE_ADD(date('" & fecha & "'),INTERVAL -2 day) and status=1 and id_articulo=a.id_articulo),0)) + ifnull(i.INICIAL,0) as INICIAL, " &
                            "ifnull(i.COMPRAS,0) as COMPRAS,ifnull(i.traspasos_de_entrada,0) AS 'T. DE ENTRADA',ifnull(i.VENTAS,0) as VENTAS, " &
                            "ifnull(i.traspasos_de_salida,0) AS 'T. DE SALIDA',ifnull(i.MERMA,0) as MERMA, " &
                            "ifnull(i.produccion_aumenta,0) AS 'PRODUCCION (+)',ifnull(i.produccion_descuenta,0) AS 'PRODUCCION (-)', " &
                            "ifnull(i.ajuste_aumenta,0) AS 'AJUSTE (+)',ifnull(i.ajuste_descuenta,0) AS 'AJUSTE (-)', " &
                            "@final := truncate(ifnull(@inicial,0) - ifnull(i.ventas,0) + ifnull(i.compras,0) " &
                            "+ ifnull(i.traspasos_de_entrada,0) - ifnull(i.traspasos_de_salida,0) - " &
                            "ifnull(i.merma,0) + ifnull(i.produccion_aumenta,0) - ifnull(i.produccion_descuenta,0) + ifnull(i.conversion_aumenta,0) - " &
                            "ifnull(i.conversion_descuenta,0) + ifnull(i.ajuste_aumenta,0) - ifnull(i.ajuste_descuenta,0),3) as FINAL, " &
                            "@fisico := ifnull((select sum(captura) from inventariofisico where id_sucursal=inv.id_sucursal " &
                            "and date(fechaalta) =date('" & fecha & "') and status=1 and id_articulo=a.id_articulo),0) as FISICO, " &
                            "TRUNCATE(@fisico - @final,2) as DIFERENCIA " &
                            "from inventario inv " &
                            "inner join articulo a on a.id_articulo=inv.id_articulo " &
                            "left join (select imd.ID_ARTICULO, " &
                            "/*inicial*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=8 then ifnull(imd.cantidad,0) else 0 end) as 'INICIAL', " &
                            "/*ventas*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=15 or im.id_tipomovimientoinventario=19 then ifnull(imd.cantidad,0) else 0 end) as 'VENTAS', " &
                            "/*compras*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=16 OR im.ID_TIPOMOVIMIENTOINVENTARIO=18  then ifnull(imd.cantidad,0) else 0 end) as 'COMPRAS', " &
                            "/*traspasos entrada*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=2 then ifnull(imd.cantidad,0) else 0 end) as 'TRASPASOS_DE_ENTRADA', " &
                            "/*traspasos salida*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=1 then ifnull(imd.cantidad,0) else 0 end) as 'TRASPASOS_DE_SALIDA', " &
                            "/*merma*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=10 then ifnull(imd.cantidad,0) else 0 end) as 'MERMA', " &
                            "/*produccion aumenta*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=12 and imd.produccion=1 then ifnull(imd.cantidad,0) else 0 end) as 'PRODUCCION_AUMENTA', " &
                            "/*produccion disminuye*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=12 and imd.produccion=0 then ifnull(imd.cantidad,0) else 0 end) as 'PRODUCCION_DESCUENTA', " &
                            "/*conversion aumenta */ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=11 and imd.conversion=0 then ifnull(imd.cantidad,0) else 0 end) as 'CONVERSION_AUMENTA', " &
                            "/*conversion disminuye*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=11 and imd.conversion=1 then ifnull(imd.cantidad,0) else 0 end) as 'CONVERSION_DESCUENTA', " &
                            "/*ajuste de suma*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=14 then ifnull(imd.cantidad,0) else 0 end) as 'AJUSTE_AUMENTA', " &
                            "/*ajuste de resta*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=17 then ifnull(imd.cantidad,0) else 0 end) as 'AJUSTE_DESCUENTA' " &
                            "from inventariomovimiento im " &
                            "inner join inventariomovimientodetalle imd on imd.id_inventariomovimiento=im.id_inventariomovimiento and imd.id_sucursal=im.id_sucursal " &
                            "where im.id_sucursal='" & ComboSucursal.SelectedValue & "' and date(im.fechaalta) = date('" & fecha & "') and imd.status=1 " &
                            "group by imd.id_articulo) as i on i.id_articulo=a.id_articulo " &
                            "where inv.id_sucursal='" & ComboSucursal.SelectedValue & "' " & where & "and inv.status=1 order by a.nombre asc) T" & nothing_seethis & ";")
                    Else
                        ' Every other non-perpetual branch uses the same opening-balance logic,
                        ' with FISICO summed from inventariofisico.fisico on fecha.
                        DataGridAnalisisVenta.DataSource = cnx.DataTable("SELECT * FROM (select a.id_articulo,a.NOMBRE, @inicial := ifnull( (select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal and date(fechaalta) =DATE_ADD(date('" & fecha & "'),INTERVAL -1 day) and status=1 and id_articulo=a.id_articulo), " &
                            "ifnull((select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal " &
                            "and date(fechaalta) =DATE_ADD(date('" & fecha & "'),INTERVAL -2 day) and status=1 and id_articulo=a.id_articulo),0)) + ifnull(i.INICIAL,0) as INICIAL, " &
                            "ifnull(i.COMPRAS,0) as COMPRAS,ifnull(i.traspasos_de_entrada,0) AS 'T. DE ENTRADA',ifnull(i.VENTAS,0) as VENTAS, " &
                            "ifnull(i.traspasos_de_salida,0) AS 'T. DE SALIDA',ifnull(i.MERMA,0) as MERMA, " &
                            "ifnull(i.produccion_aumenta,0) AS 'PRODUCCION (+)',ifnull(i.produccion_descuenta,0) AS 'PRODUCCION (-)', " &
                            "ifnull(i.ajuste_aumenta,0) AS 'AJUSTE (+)',ifnull(i.ajuste_descuenta,0) AS 'AJUSTE (-)', " &
                            "@final := truncate(ifnull(@inicial,0) - ifnull(i.ventas,0) + ifnull(i.compras,0) " &
                            "+ ifnull(i.traspasos_de_entrada,0) - ifnull(i.traspasos_de_salida,0) - " &
                            "ifnull(i.merma,0) + ifnull(i.produccion_aumenta,0) - ifnull(i.produccion_descuenta,0) + ifnull(i.conversion_aumenta,0) - " &
                            "ifnull(i.conversion_descuenta,0) + ifnull(i.ajuste_aumenta,0) - ifnull(i.ajuste_descuenta,0),3) as FINAL, " &
                            "@fisico := ifnull((select sum(fisico) from inventariofisico where id_sucursal=inv.id_sucursal " &
                            "and date(fechaalta) =date('" & fecha & "') and status=1 and id_articulo=a.id_articulo),0) as FISICO, " &
                            "TRUNCATE(@fisico - @final,2) as DIFERENCIA " &
                            "from inventario inv " &
                            "inner join articulo a on a.id_articulo=inv.id_articulo " &
                            "left join (select imd.ID_ARTICULO, " &
                            "/*inicial*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=8 then ifnull(imd.cantidad,0) else 0 end) as 'INICIAL', " &
                            "/*ventas*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=15 or im.id_tipomovimientoinventario=19 then ifnull(imd.cantidad,0) else 0 end) as 'VENTAS', " &
                            "/*compras*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=16 OR im.ID_TIPOMOVIMIENTOINVENTARIO=18  then ifnull(imd.cantidad,0) else 0 end) as 'COMPRAS', " &
                            "/*traspasos entrada*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=2 then ifnull(imd.cantidad,0) else 0 end) as 'TRASPASOS_DE_ENTRADA', " &
                            "/*traspasos salida*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=1 then ifnull(imd.cantidad,0) else 0 end) as 'TRASPASOS_DE_SALIDA', " &
                            "/*merma*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=10 then ifnull(imd.cantidad,0) else 0 end) as 'MERMA', " &
                            "/*produccion aumenta*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=12 and imd.produccion=1 then ifnull(imd.cantidad,0) else 0 end) as 'PRODUCCION_AUMENTA', " &
                            "/*produccion disminuye*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=12 and imd.produccion=0 then ifnull(imd.cantidad,0) else 0 end) as 'PRODUCCION_DESCUENTA', " &
                            "/*conversion aumenta */ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=11 and imd.conversion=0 then ifnull(imd.cantidad,0) else 0 end) as 'CONVERSION_AUMENTA', " &
                            "/*conversion disminuye*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=11 and imd.conversion=1 then ifnull(imd.cantidad,0) else 0 end) as 'CONVERSION_DESCUENTA', " &
                            "/*ajuste de suma*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=14 then ifnull(imd.cantidad,0) else 0 end) as 'AJUSTE_AUMENTA', " &
                            "/*ajuste de resta*/ " &
                            "sum(case when im.ID_TIPOMOVIMIENTOINVENTARIO=17 then ifnull(imd.cantidad,0) else 0 end) as 'AJUSTE_DESCUENTA' " &
                            "from inventariomovimiento im " &
                            "inner join inventariomovimientodetalle imd on imd.id_inventariomovimiento=im.id_inventariomovimiento and imd.id_inventariomovimientosucursal=im.id_sucursal " &
                            "where im.id_sucursal='" & ComboSucursal.SelectedValue & "' and date(im.fechaalta) = date('" & fecha & "') and imd.status=1 " &
                            "group by imd.id_articulo) as i on i.id_articulo=a.id_articulo " &
                            "where inv.id_sucursal='" & ComboSucursal.SelectedValue & "' " & where & "and inv.status=1 order by a.nombre asc) T" & nothing_seethis & ";")
                    End If
                End If
            End If
            ' Formatting applies only when rows came back. An empty result is left bound without
            ' column setup.
            With DataGridAnalisisVenta
                If .RowCount > 0 Then
                    .Columns(0).Visible = False
                    .Columns(1).MinimumWidth = 250
                    ' Freezing the hidden id and the name column keeps the article name in view
                    ' while scrolling right through the numeric columns.
                    .Columns(0).Frozen = True
                    .Columns(1).Frozen = True
                    ' PintarGrid overrides these backgrounds, because a row's own DefaultCellStyle
                    ' takes precedence over RowsDefaultCellStyle and
                    ' AlternatingRowsDefaultCellStyle.
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    ' The current cell must be in a visible column, and column 0 was just hidden,
                    ' so the first row's name cell is selected.
                    Me.DataGridAnalisisVenta.CurrentCell = Me.DataGridAnalisisVenta.Rows(0).Cells(1)
                    ' Every column from index 2 onward holds a quantity and is right-aligned.
                    For i As Integer = 2 To .ColumnCount - 1
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Next
                End If
            End With
            ' This runs even when no rows came back, because PintarGrid checks the row count
            ' itself.
            PintarGrid()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "consultaInventarioAnterior()")
        Finally
            ' Runs after a successful query and after a logged failure alike.
            cnx.FlushMemory()
        End Try
    End Sub
    ''' <summary>
    ''' The combos are filled on Shown, which comes after Load has already set the logo.
    ''' </summary>
    Private Sub FormReporteInventarioSucursales_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        CargarSucursal()
    End Sub
    Private Sub LimpiarGrid()

    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exports the grid through GuardarExcel, with progress shown in ProgressBarAreas and
    ''' lblPorcentaje. An empty grid is not exported.
    ''' </summary>
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click

        If DataGridAnalisisVenta.RowCount > 0 Then
            funciones.GuardarExcel(Me.ProgressBarAreas, Me.DataGridAnalisisVenta, Me.lblPorcentaje, "", True, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the global formulario to this form, disables it and starts FormPrincipal's bgwEspera
    ''' worker. It then runs the query synchronously on the UI thread and calls detenerEspera. If
    ''' the worker is already busy, RunWorkerAsync throws, the query is skipped, and the Catch still
    ''' logs and calls detenerEspera.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Try
            formulario = Me
            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()
            Mostrar()
            cnx.detenerEspera()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
            cnx.detenerEspera()
        End Try
    End Sub
    ''' <summary>
    ''' Clears the grid so the rows shown never belong to a previous inventory-type choice.
    ''' </summary>
    Private Sub cmbTipo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTipo.SelectionChangeCommitted
        funciones.limpiarGrid(DataGridAnalisisVenta)
    End Sub

    ''' <summary>
    ''' A new date picked from the calendar likewise clears the previous results.
    ''' </summary>
    Private Sub DateTimeFecha_CloseUp(sender As Object, e As EventArgs) Handles DateTimeFecha.CloseUp
        funciones.limpiarGrid(DataGridAnalisisVenta)
    End Sub

    ''' <summary>
    ''' Switching branch clears the grid, since its columns' meaning depends on the branch's query
    ''' branch.
    ''' </summary>
    Private Sub ComboSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        funciones.limpiarGrid(DataGridAnalisisVenta)
    End Sub

    ''' <summary>
    ''' A new article-type choice also clears the grid until the next search.
    ''' </summary>
    Private Sub cmbArticulo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbArticulo.SelectionChangeCommitted
        funciones.limpiarGrid(DataGridAnalisisVenta)
    End Sub

    ''' <summary>
    ''' Colors each row from its DIFERENCIA cell, which every query here returns. A negative value,
    ''' meaning a physical count below FINAL, turns the row red with white text; anything else gets
    ''' white with black text. Example: -1 turns red, while 0 or 0.5 stays white. In the
    ''' consolidated result DIFERENCIA is always 0, so every row there stays white.
    ''' </summary>
    Private Sub PintarGrid()
        Dim fila As DataGridViewRow
        Dim valor As Object
        If DataGridAnalisisVenta.RowCount > 0 Then
            For Each fila In DataGridAnalisisVenta.Rows
                valor = fila.Cells("diferencia").Value
                If valor < 0 Then
                    fila.DefaultCellStyle.BackColor = Color.Red
                    fila.DefaultCellStyle.ForeColor = Color.White
                Else
                    fila.DefaultCellStyle.BackColor = Color.White
                    fila.DefaultCellStyle.ForeColor = Color.Black
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reads every active imagen row and converts each into an image, so the last row read ends up
    ''' in the global imglogo. With no rows, imglogo keeps whatever it already held, and that is
    ''' what the PictureBox shows.
    ''' </summary>
    Private Sub FormReporteInventarioSucursales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtIMG As New DataTable
        dtIMG = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each DR As Object In dtIMG.Rows
            imglogo = funciones.Bytes_Imagen(DR(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
    ''' <summary>
    ''' Builds the consolidated view across every branch with venta=1 and status=1. Movement totals
    ''' for fecha are summed per article over all those branches, while INICIAL, FINAL, FISICO and
    ''' DIFERENCIA are fixed at 0. The chkDiferencia filter is not applied to this query.
    ''' </summary>
    Private Sub consultaInventarioConcentrado(ByVal fecha As String, Optional ByVal where As String = "")
        Dim invperpetuo As Int16 = 0
        Dim nothing_seethis As String = ""
        Try
            ' Each inventario row carries a branch id, so an article present in three qualifying
            ' branches joins three times with identical columns, and DISTINCT collapses these into
            ' one row. The movement subquery groups by article only, so its totals already span
            ' all selling branches.
            DataGridAnalisisVenta.DataSource = cnx.DataTable("SELECT distinct * FROM (SELECT a.id_articulo, a.NOMBRE,
@inicial:= 0 AS INICIAL,
IFNULL(i.COMPRAS, 0) AS COMPRAS,
IFNULL(i.traspasos_de_entrada, 0) AS 'T. DE ENTRADA',
IFNULL(i.VENTAS, 0) AS VENTAS,
IFNULL(i.traspasos_de_salida, 0) AS 'T. DE SALIDA',
IFNULL(i.MERMA, 0) AS MERMA,
IFNULL(i.produccion_aumenta, 0) AS 'PRODUCCION (+)',
IFNULL(i.produccion_descuenta, 0) AS 'PRODUCCION (-)',
IFNULL(i.ajuste_aumenta, 0) AS 'AJUSTE (+)',
IFNULL(i.ajuste_descuenta, 0) AS 'AJUSTE (-)',
@final:=0 AS FINAL,
@fisico:=0 AS FISICO,
0 AS DIFERENCIA
FROM inventario inv
INNER Join articulo a ON a.id_articulo = inv.id_articulo
INNER JOIN sucursal s on s.id_sucursal = inv.ID_SUCURSAL
Left Join
           (SELECT imd.ID_ARTICULO,
           SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 15 OR im.id_tipomovimientoinventario = 19 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'VENTAS',
           SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 16 OR im.ID_TIPOMOVIMIENTOINVENTARIO = 18 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'COMPRAS',
           SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 2 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'TRASPASOS_DE_ENTRADA',
           SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 1 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'TRASPASOS_DE_SALIDA',
           SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 10 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'MERMA',
           SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 12 AND imd.produccion = 1 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'PRODUCCION_AUMENTA',
           SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 12 AND imd.produccion = 0 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'PRODUCCION_DESCUENTA',
           SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 11 AND imd.conversion = 0 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'CONVERSION_AUMENTA',
           SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 11 AND imd.conversion = 1 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'CONVERSION_DESCUENTA',
           SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 14 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'AJUSTE_AUMENTA',
           SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 17 THEN IFNULL(imd.cantidad, 0) ELSE 0 END) AS 'AJUSTE_DESCUENTA'
           FROM inventariomovimiento im
           INNER JOIN inventariomovimientodetalle imd ON imd.id_inventariomovimiento = im.id_inventariomovimiento AND imd.id_inventariomovimientosucursal = im.id_sucursal
           INNER JOIN sucursal s on s.id_sucursal = im.ID_SUCURSAL
           where DATE(im.fechaalta) = DATE('" & fecha & "') AND imd.status = 1 and s.VENTA = 1 and s.status = 1
           GROUP BY imd.id_articulo) AS i ON i.id_articulo = a.id_articulo
where inv.status = 1 and s.VENTA = 1 and s.status = 1 
" & where & "
ORDER BY a.nombre ASC) T;")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "consultaInventarioAnterior()")
        Finally
            cnx.FlushMemory()
        End Try
    End Sub
End Class
