' Values the opening inventory of each active branch as of fecha1 and writes it into DataGridCosto
' as one row per branch, followed by a grand total row. InventarioInicialPlanta loads the branch
' list and, for each branch, picks one SQL strategy. The choice depends on the branch's sales
' flag, its perpetual-inventory flag, and whether a physical count or a type-8 movement exists one
' or two days before fecha1. Every strategy ends in a SELECT of the branch name and a money total,
' read into a grid row marked for summing. Each branch's reader is closed and cnx disconnected
' before the next branch queries. Once all branches are done, the marked rows are added into the
' final total row.
Imports WindowsApplication1.ClassConexion
Imports WindowsApplication1.funciones
Imports MySql.Data.MySqlClient


Partial Public Class FormDeterminacionCosto
    Inherits System.Windows.Forms.Form

#Region "INV INICIAL PLANTA"
    ''' <summary>
    ''' Builds the opening-inventory block of the cost grid. It adds a header row, then one row per
    ''' branch whose value comes from one of four query shapes. These are the perpetual batch on
    ''' type-8 movements, the perpetual batch on type-20 movements, a physical-count valuation, and
    ''' a constant zero. Finally it adds a blank row and a total row. fecha1 must be text that MySQL
    ''' DATE() can parse, because it is pasted directly into every SQL string.
    ''' </summary>
    Private Sub InventarioInicialPlanta(ByVal fecha1 As String, ByVal fecha2 As String)
        ' Holds the same value as fecha1. It is the anchor for every relative date in the queries,
        ' and each use is wrapped in DATE(), so any time part is dropped. With report day D, the
        ' checks look at D-1, D-2 and D+2.
        Dim FECHAACTUALSINHORAS As String = ""

        Dim RagoSumarRestarInventarioFisico As Short 'para poder determinar si sumamos o luego restamos las compras de dos días ya que si el inv. físico egistrado fue después de la fecha en que se está haciendo el reporte se restan las compras de un dia posterior a la fecha, si el invfisico egsito fue antes de la fecha en que seestá haciendo el reporte se restan las compras de dos días posteriores...pero si, vemos que el inv x dias es de un dia... si al recorrer nuestras compras las ultimas x tiempo, encontramos que la primera compra es después del inv fisico, entonces sumamos un día a la consulta de las compras posteriores al inv fisico
        ' One reader variable is reused for every branch. Each branch assigns a fresh reader, and
        ' it is closed after its row is added, so only one reader is open at a time.
        Dim ComandoSql As MySqlDataReader = Nothing
        Dim ConsultaSql As String = ""

        ' Running sum of the branch costs read back from the grid after the branch loop. It is
        ' written to the last row.
        Dim TotalCostoInvInicial As Decimal = 0


        ' Per-branch flags set only on the sales path: Anterior when a type-8 movement exists on
        ' D-1, Posterior when one exists on D-2 instead. Either one, together with the perpetual
        ' flag, selects the batch query.
        Dim BanderaInvFisicoAnterior As Boolean = False
        Dim BanderaInvFisicoPosterior As Boolean = False


        ' Number of days back from fecha1 that bounds prices and movements in the queries. It
        ' starts at 1 and becomes 2 only when the type-8 movement is found on D-2.
        RagoSumarRestarInventarioFisico = 1

        Try
            FECHAACTUALSINHORAS = fecha1

            'limpiar valores del ds
            CrearDataTableArticulo() 'para generar la tabla ds temporal
            Limpiar()

            ' Header row for the section. Its last cell is an empty string, so the totalling loop
            ' never counts it.
            DataGridCosto.Rows.Add(New Object() {"INVENTARIO INICIAL:", "", "", ""})

            ' Branch list: status 1, excluding four fixed ids. Grid rows follow this order,
            ' highest venta first, then ascending id. Columns are read by position below: 0 id, 1
            ' name, 2 venta, 3 INVPERPETUO.
            SucursalTable = cnx.DataTable("select id_sucursal,nombre,venta,INVPERPETUO from sucursal where status = 1 and id_sucursal not in (1,24,23,22) order by venta desc, id_sucursal asc;")

            For Each filaSucursal In SucursalTable.Rows
                ' Flags and day range are reset so that a type-8 movement found for one branch
                ' does not carry into the next one.
                BanderaInvFisicoAnterior = False
                BanderaInvFisicoPosterior = False
                RagoSumarRestarInventarioFisico = 1

                ' Branches with venta = 1 go through the type-8 movement logic. All other branches
                ' use the Else path further down, which works with type-20 movements and leaves
                ' the day range at 1.
                If filaSucursal(2) = 1 Then
                    ' D-1 is checked first, so when type-8 movements exist on both D-1 and D-2,
                    ' the D-1 case wins and the range stays 1.
                    If cnx.devolverRegistro(Me.Name, "SELECT i.ID_INVENTARIOMOVIMIENTO FROM inventariomovimiento i WHERE i.status = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 8 AND i.ID_SUCURSAL = '" & filaSucursal(0) & "' AND DATE(i.FECHAALTA) = date(date_add('" & FECHAACTUALSINHORAS & "', interval -1 day));") Then
                        BanderaInvFisicoAnterior = 1
                        RagoSumarRestarInventarioFisico = 1
                    Else
                        ' Only reached when nothing is found on D-1. A hit on D-2 widens the range
                        ' to 2, so the price cutoff and the movement window both start from D-2.
                        ' Example: report day D gives prices dated up to D-2, and movements after
                        ' D-2 up to D.
                        If cnx.devolverRegistro(Me.Name, "SELECT i.ID_INVENTARIOMOVIMIENTO FROM inventariomovimiento i WHERE i.status = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 8 AND i.ID_SUCURSAL = '" & filaSucursal(0) & "' AND DATE(i.FECHAALTA) = date(date_add('" & FECHAACTUALSINHORAS & "', interval -2 day));") Then
                            BanderaInvFisicoPosterior = 1
                            RagoSumarRestarInventarioFisico = 2
                        End If
                    End If

                    ' A physical count dated D-1 decides between valuing that count and looking
                    ' for a count two days ahead.
                    If cnx.devolverRegistro(Me.Name, "select id_inventariofisico from inventariofisico where status=1 and id_sucursal='" & filaSucursal(0) & "' and date(fechaalta)=date(date_add('" & FECHAACTUALSINHORAS & "', interval -1 day)) limit 1;") Then
                        ' The perpetual batch is used only when the branch keeps perpetual
                        ' inventory and a type-8 movement was found on D-1 or D-2. Otherwise the
                        ' D-1 physical count is valued directly.
                        If filaSucursal(3) = 1 And (BanderaInvFisicoAnterior Or BanderaInvFisicoPosterior) Then
                            ' This batch runs as one multi-statement command on the current
                            ' connection. MySQL temporary tables exist only for that session, so
                            ' each one is dropped with IF EXISTS before it is created; this lets
                            ' the same batch run again for the next branch without failing. The
                            ' value read back comes from the final SELECT. It takes the quantity
                            ' from CantidadInventarioPorFecha2 at fecha1 and multiplies it by the
                            ' price in TablaArticulosCostos. It sums this over the branch's active
                            ' inventory rows whose article type is the first active type flagged
                            ' costo=1. Prices here include status 1 or 2, exclude zero, and are
                            ' dated on or before fecha1. An article with no price or no quantity
                            ' adds 0, and a batch with no priced article returns no row.
                            ComandoSql = cnx.consulta("#INVENTARIO FISICO" & vbNewLine &
                            "DROP TEMPORARY TABLE IF EXISTS `TablaInventariofisico`;" & vbNewLine &
                            "CREATE TEMPORARY TABLE TablaInventariofisico AS (" & vbNewLine &
                            "SELECT i.ID_ARTICULO, i.FISICO" & vbNewLine &
                            "FROM inventariofisico i" & vbNewLine &
                            "WHERE i.ID_SUCURSAL = '" & filaSucursal(0) & "' AND i.STATUS = 1 AND DATE(i.FECHAALTA) = DATE(DATE_ADD('" & FECHAACTUALSINHORAS & "', interval -1 day))" & vbNewLine &
                            ");ALTER TABLE TablaInventariofisico ADD INDEX TablaInventariofisico_ID_ARTICULO_idx (ID_ARTICULO);" & vbNewLine & vbNewLine &
                            "/*COSTOS DE LOS ARTICULOS*/ " & vbNewLine &
                            "DROP TEMPORARY TABLE IF EXISTS `TablaArticulosCostos`; " & vbNewLine &
                            "CREATE TEMPORARY TABLE TablaArticulosCostos AS ( " & vbNewLine &
                            "SELECT id_articulo, preciounitario, fechaalta  " & vbNewLine &
                            "			FROM (SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA  " & vbNewLine &
                            "                        FROM compraprecioarticulo " & vbNewLine &
                            "                    where status in (1,2) and date(fechaalta) <= date('" & fecha1 & "') and PRECIOUNITARIO <> 0 " & vbNewLine &
                            "                    order by fechaalta desc) as ids  " & vbNewLine &
                            "			group by id_articulo " & vbNewLine &
                            "); " & vbNewLine & vbNewLine &
                            "/*FECHAS DE INVENTARIO INICIAL*/" & vbNewLine &
                            "DROP TEMPORARY TABLE IF EXISTS `TablaFechaINVInicialArticulos`;" & vbNewLine &
                            "CREATE TEMPORARY TABLE TablaFechaINVInicialArticulos AS (" & vbNewLine &
                            "SELECT i.ID_ARTICULO,T.FECHAALTA" & vbNewLine &
                            "FROM inventario i" & vbNewLine &
                            "INNER JOIN (" & vbNewLine &
                            "SELECT imd.id_articulo, MAX(i.FECHAALTA) fechaalta" & vbNewLine &
                            "FROM inventariomovimiento i" & vbNewLine &
                            "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbNewLine &
                            "WHERE i.status = 1 AND imd.STATUS = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 8 AND i.ID_SUCURSAL = '" & filaSucursal(0) & "' AND date(i.fechaalta)<=date(date_add('" & FECHAACTUALSINHORAS & "', interval -" & RagoSumarRestarInventarioFisico & " day))" & vbNewLine &
                            "GROUP BY ID_ARTICULO" & vbNewLine &
                            "ORDER BY DATE(i.FECHAALTA) DESC) as T on T.id_articulo = i.ID_ARTICULO" & vbNewLine &
                            "WHERE i.ID_SUCURSAL = '" & filaSucursal(0) & "'" & vbNewLine &
                            ");" & vbNewLine & vbNewLine &
                            "/*CANTIDADES DE INVENTARIO INICIAL*/" & vbNewLine &
                            "DROP TEMPORARY TABLE IF EXISTS `TablaINVInicialArticulos`;" & vbNewLine &
                            "CREATE TEMPORARY TABLE TablaINVInicialArticulos AS (" & vbNewLine &
                            "SELECT imd.ID_ARTICULO,imd.CANTIDAD,DATE(imd.FECHAALTA) FECHAALTA,T.FECHAALTA FECHAALTAPERPETUO" & vbNewLine &
                            "FROM inventariomovimiento i" & vbNewLine &
                            "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbNewLine &
                            "INNER JOIN inventario inv on inv.ID_ARTICULO = imd.ID_ARTICULO" & vbNewLine &
                            "INNER JOIN TablaFechaINVInicialArticulos T ON T.ID_ARTICULO = imd.ID_ARTICULO AND DATE(T.FECHAALTA) = DATE(imd.FECHAALTA)" & vbNewLine &
                            "WHERE i.status = 1  AND imd.STATUS = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 8 AND i.ID_SUCURSAL = '" & filaSucursal(0) & "' AND inv.ID_SUCURSAL = '" & filaSucursal(0) & "' AND inv.status = 1" & vbNewLine &
                            ");ALTER TABLE TablaINVInicialArticulos ADD INDEX TablaINVInicialArticulos_ID_ARTICULO_FECHAALTA_idx (ID_ARTICULO,FECHAALTA);" & vbNewLine & vbNewLine &
                            "/*MOVIMIENTOS DE INVENTARIO FILTRADOS POR UN ARTICULO*/" & vbNewLine &
                            "DROP TEMPORARY TABLE IF EXISTS `TablaInventarioMovimiento`;" & vbNewLine &
                            "CREATE TEMPORARY TABLE TablaInventarioMovimiento AS (" & vbNewLine &
                            "select imd2.ID_ARTICULO,sum(imd2.cantidad) as cantidad,inventarioinicial" & vbNewLine &
                            "		,compra,ventainterna,venta,tmi2.produccion as tipoproduccion" & vbNewLine &
                            "        ,imd2.produccion,comprainterna,tmi2.ajuste,tipooperacion,traspaso" & vbNewLine &
                            "        ,tmi2.conversion as tipoconversion,imd2.CONVERSION" & vbNewLine &
                            "        ,tmi2.consumoarea,tmi2.MERMA" & vbNewLine &
                            "from inventariomovimiento im2" & vbNewLine &
                            "inner join inventariomovimientodetalle imd2 on (im2.id_inventariomovimiento = imd2.id_inventariomovimiento and im2.id_sucursal = imd2.id_sucursal)" & vbNewLine &
                            "inner join tipomovimientoinventario tmi2 on (tmi2.id_tipomovimientoinventario = im2.id_tipomovimientoinventario)" & vbNewLine &
                            "inner join TablaINVInicialArticulos T on T.id_articulo = imd2.ID_ARTICULO and imd2.fechaalta >= T.FECHAALTAPERPETUO AND im2.FECHAALTA >= T.FECHAALTAPERPETUO" & vbNewLine &
                            "where imd2.status=1 and im2.status in (1,2) AND date(im2.fechaalta)>date(date_add('" & FECHAACTUALSINHORAS & "', interval -" & RagoSumarRestarInventarioFisico & " day)) AND date(im2.fechaalta)<=date('" & FECHAACTUALSINHORAS & "') and im2.id_sucursal = '" & filaSucursal(0) & "' AND im2.ID_TIPOMOVIMIENTOINVENTARIO <> 8" & vbNewLine &
                            "GROUP BY imd2.ID_ARTICULO,inventarioinicial" & vbNewLine &
                            "		,compra,ventainterna,venta,tmi2.produccion" & vbNewLine &
                            "        ,imd2.produccion,comprainterna,tmi2.ajuste,tipooperacion" & vbNewLine &
                            "        ,tmi2.conversion,imd2.CONVERSION" & vbNewLine &
                            "        ,tmi2.consumoarea,tmi2.MERMA" & vbNewLine &
                            ");" & vbNewLine & vbNewLine &
                            "SET @tipoarticulo = (select id_tipoarticulo from tipoarticulo where costo=1 and status=1 limit 1); " & vbNewLine & vbNewLine &
                            "select '" & filaSucursal(1) & "' as SUCURSAL, " & vbNewLine &
                            "IFNULL(sum(IFNULL((select CantidadInventarioPorFecha2('" & filaSucursal(0) & "', " &
                            "a.id_articulo, " &
                            "date('" & fecha1 &
                            "'))),0) " &
                            "* ifnull(c.preciounitario, 0)),0) as total " & vbNewLine &
                            " from inventario i " & vbNewLine &
                            " inner join articulo a on (a.id_articulo=i.id_articulo) " & vbNewLine &
                            "left join TablaArticulosCostos as c on c.id_articulo=a.id_articulo " & vbNewLine &
                            " where i.id_sucursal='" & filaSucursal(0) & "' and i.status=1 " & vbNewLine &
                            "and a.ID_TIPOARTICULO=@tipoarticulo having count(c.preciounitario) > 0;")
                            ' HasRows is false here only when the HAVING clause removed the
                            ' aggregate row, meaning no article of the costed type had a matching
                            ' price. In that case the branch falls back to valuing the D-1
                            ' physical count.
                            If Not ComandoSql.HasRows Then
                                ' The empty reader is closed and the connection released before
                                ' the next consulta, so the fallback query never runs while this
                                ' reader is still open.
                                ComandoSql.Close()
                                cnx.Desconectar()
                                ' Fallback valuation: the D-1 physical quantity times a price per
                                ' article. Prices here are status 1 only and dated up to D minus
                                ' the day range. Zero prices are allowed, and the article type is
                                ' fixed at 1 rather than the type the batch looks up. With no
                                ' matching count rows, SUM returns NULL, which the reading step
                                ' turns into 0.
                                ComandoSql = cnx.consulta("select '" & filaSucursal(1) & "' as SUCURSAL, " &
                                                                    "sum(ifnull(i.fisico,0) * ifnull(c.preciounitario,0)) as total " &
                                                                    "from inventariofisico i " &
                                                                    "inner join articulo a on a.id_articulo=i.id_articulo " &
                                                                    "left join (SELECT id_articulo, preciounitario, fechaalta " &
                                                                    "FROM ( " &
                                                                    "SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA " &
                                                                    "FROM compraprecioarticulo where status=1 " &
                                                                    "and date(fechaalta) <= date(date_add('" & FECHAACTUALSINHORAS & "', interval -" & RagoSumarRestarInventarioFisico & " day)) " &
                                                                    "order by fechaalta desc) as ids " &
                                                                    "group by id_articulo) " &
                                                                    "as c on c.id_articulo=a.id_articulo " &
                                                                    "where i.id_sucursal='" & filaSucursal(0) & "' " &
                                                                    "and date(i.fechaalta)=date(date_add('" & FECHAACTUALSINHORAS & "', " &
                                                                    "interval -1 day)) and i.status=1 and a.id_tipoarticulo=1;")
                            End If
                        Else
                            ' Values the D-1 physical count directly. Example: 10 units with a
                            ' price of 3.50 plus 4 units with no price row add 35.00 + 0 = 35.00.
                            ' The price cutoff still uses the day range, so it can be D-2 while
                            ' the count itself stays D-1.
                            ComandoSql = cnx.consulta("select '" & filaSucursal(1) & "' as SUCURSAL, " &
                                                "sum(ifnull(i.fisico,0) * ifnull(c.preciounitario,0)) as total " &
                                                "from inventariofisico i " &
                                                "inner join articulo a on a.id_articulo=i.id_articulo " &
                                                "left join (SELECT id_articulo, preciounitario, fechaalta " &
                                                "FROM ( " &
                                                "SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA " &
                                                "FROM compraprecioarticulo where status=1 " &
                                                "and date(fechaalta) <= date(date_add('" & FECHAACTUALSINHORAS & "', interval -" & RagoSumarRestarInventarioFisico & " day)) " &
                                                "order by fechaalta desc) as ids " &
                                                "group by id_articulo) " &
                                                "as c on c.id_articulo=a.id_articulo " &
                                                "where i.id_sucursal='" & filaSucursal(0) & "' " &
                                                "and date(i.fechaalta)=date(date_add('" & FECHAACTUALSINHORAS & "', " &
                                                "interval -1 day)) and i.status=1 and a.id_tipoarticulo=1;")
                        End If

                    Else
                        ' Receives the date of a physical count found two days after fecha1, as
                        ' text. It stays blank when no such count is found.
                        Dim MaxFechaInvFisico As String = ""

                        ' The interval is +2 days, so this looks forward to D+2 rather than back.
                        ' It is the only place where a count after the report date is used.
                        MaxFechaInvFisico = cnx.DevolverCAMPO(Name, "select max(fechaalta) from inventariofisico where id_sucursal='" & filaSucursal(0) & "' and status=1 and date(fechaalta) = date(date_add('" & FECHAACTUALSINHORAS & "', interval 2 day)) limit 1;")
                        ' A non-blank result means a D+2 count exists and the branch is valued
                        ' from it or from the perpetual batch. Otherwise the branch gets a zero
                        ' row.
                        If Trim(MaxFechaInvFisico).Length > 0 Then

                            ' Same condition as on the D-1 path: perpetual flag plus a type-8
                            ' movement on D-1 or D-2.
                            If filaSucursal(3) = 1 And (BanderaInvFisicoAnterior Or BanderaInvFisicoPosterior) Then
                                ' Same batch as the D-1 perpetual case but without the HAVING
                                ' clause. The final SELECT is an aggregate with no GROUP BY, so it
                                ' always returns one row, and the outer IFNULL makes its total 0
                                ' when nothing matches. No fallback check is needed.
                                ComandoSql = cnx.consulta("#INVENTARIO FISICO" & vbNewLine &
                            "DROP TEMPORARY TABLE IF EXISTS `TablaInventariofisico`;" & vbNewLine &
                            "CREATE TEMPORARY TABLE TablaInventariofisico AS (" & vbNewLine &
                            "SELECT i.ID_ARTICULO, i.FISICO" & vbNewLine &
                            "FROM inventariofisico i" & vbNewLine &
                            "WHERE i.ID_SUCURSAL = '" & filaSucursal(0) & "' AND i.STATUS = 1 AND DATE(i.FECHAALTA) = DATE(DATE_ADD('" & FECHAACTUALSINHORAS & "', interval -1 day))" & vbNewLine &
                            ");ALTER TABLE TablaInventariofisico ADD INDEX TablaInventariofisico_ID_ARTICULO_idx (ID_ARTICULO);" & vbNewLine & vbNewLine &
                            "/*COSTOS DE LOS ARTICULOS*/ " & vbNewLine &
                            "DROP TEMPORARY TABLE IF EXISTS `TablaArticulosCostos`; " & vbNewLine &
                            "CREATE TEMPORARY TABLE TablaArticulosCostos AS ( " & vbNewLine &
                            "SELECT id_articulo, preciounitario, fechaalta  " & vbNewLine &
                            "			FROM (SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA  " & vbNewLine &
                            "                        FROM compraprecioarticulo " & vbNewLine &
                            "                    where status in (1,2) and date(fechaalta) <= date('" & fecha1 & "') and PRECIOUNITARIO <> 0 " & vbNewLine &
                            "                    order by fechaalta desc) as ids  " & vbNewLine &
                            "			group by id_articulo " & vbNewLine &
                            "); " & vbNewLine & vbNewLine &
                            "/*FECHAS DE INVENTARIO INICIAL*/" & vbNewLine &
                            "DROP TEMPORARY TABLE IF EXISTS `TablaFechaINVInicialArticulos`;" & vbNewLine &
                            "CREATE TEMPORARY TABLE TablaFechaINVInicialArticulos AS (" & vbNewLine &
                            "SELECT i.ID_ARTICULO,T.FECHAALTA" & vbNewLine &
                            "FROM inventario i" & vbNewLine &
                            "INNER JOIN (" & vbNewLine &
                            "SELECT imd.id_articulo, MAX(i.FECHAALTA) fechaalta" & vbNewLine &
                            "FROM inventariomovimiento i" & vbNewLine &
                            "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbNewLine &
                            "WHERE i.status = 1 AND imd.STATUS = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 8 AND i.ID_SUCURSAL = '" & filaSucursal(0) & "' AND date(i.fechaalta)<=date(date_add('" & FECHAACTUALSINHORAS & "', interval -" & RagoSumarRestarInventarioFisico & " day))" & vbNewLine &
                            "GROUP BY ID_ARTICULO" & vbNewLine &
                            "ORDER BY DATE(i.FECHAALTA) DESC) as T on T.id_articulo = i.ID_ARTICULO" & vbNewLine &
                            "WHERE i.ID_SUCURSAL = '" & filaSucursal(0) & "'" & vbNewLine &
                            ");" & vbNewLine & vbNewLine &
                            "/*CANTIDADES DE INVENTARIO INICIAL*/" & vbNewLine &
                            "DROP TEMPORARY TABLE IF EXISTS `TablaINVInicialArticulos`;" & vbNewLine &
                            "CREATE TEMPORARY TABLE TablaINVInicialArticulos AS (" & vbNewLine &
                            "SELECT imd.ID_ARTICULO,imd.CANTIDAD,DATE(imd.FECHAALTA) FECHAALTA,T.FECHAALTA FECHAALTAPERPETUO" & vbNewLine &
                            "FROM inventariomovimiento i" & vbNewLine &
                            "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbNewLine &
                            "INNER JOIN inventario inv on inv.ID_ARTICULO = imd.ID_ARTICULO" & vbNewLine &
                            "INNER JOIN TablaFechaINVInicialArticulos T ON T.ID_ARTICULO = imd.ID_ARTICULO AND DATE(T.FECHAALTA) = DATE(imd.FECHAALTA)" & vbNewLine &
                            "WHERE i.status = 1  AND imd.STATUS = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 8 AND i.ID_SUCURSAL = '" & filaSucursal(0) & "' AND inv.ID_SUCURSAL = '" & filaSucursal(0) & "' AND inv.status = 1" & vbNewLine &
                            ");ALTER TABLE TablaINVInicialArticulos ADD INDEX TablaINVInicialArticulos_ID_ARTICULO_FECHAALTA_idx (ID_ARTICULO,FECHAALTA);" & vbNewLine & vbNewLine &
                            "/*MOVIMIENTOS DE INVENTARIO FILTRADOS POR UN ARTICULO*/" & vbNewLine &
                            "DROP TEMPORARY TABLE IF EXISTS `TablaInventarioMovimiento`;" & vbNewLine &
                            "CREATE TEMPORARY TABLE TablaInventarioMovimiento AS (" & vbNewLine &
                            "select imd2.ID_ARTICULO,sum(imd2.cantidad) as cantidad,inventarioinicial" & vbNewLine &
                            "		,compra,ventainterna,venta,tmi2.produccion as tipoproduccion" & vbNewLine &
                            "        ,imd2.produccion,comprainterna,tmi2.ajuste,tipooperacion,traspaso" & vbNewLine &
                            "        ,tmi2.conversion as tipoconversion,imd2.CONVERSION" & vbNewLine &
                            "        ,tmi2.consumoarea,tmi2.MERMA" & vbNewLine &
                            "from inventariomovimiento im2" & vbNewLine &
                            "inner join inventariomovimientodetalle imd2 on (im2.id_inventariomovimiento = imd2.id_inventariomovimiento and im2.id_sucursal = imd2.id_sucursal)" & vbNewLine &
                            "inner join tipomovimientoinventario tmi2 on (tmi2.id_tipomovimientoinventario = im2.id_tipomovimientoinventario)" & vbNewLine &
                            "inner join TablaINVInicialArticulos T on T.id_articulo = imd2.ID_ARTICULO and imd2.fechaalta >= T.FECHAALTAPERPETUO AND im2.FECHAALTA >= T.FECHAALTAPERPETUO" & vbNewLine &
                            "where imd2.status=1 and im2.status in (1,2) AND date(im2.fechaalta)>date(date_add('" & FECHAACTUALSINHORAS & "', interval -" & RagoSumarRestarInventarioFisico & " day)) AND date(im2.fechaalta)<=date('" & FECHAACTUALSINHORAS & "') and im2.id_sucursal = '" & filaSucursal(0) & "' AND im2.ID_TIPOMOVIMIENTOINVENTARIO <> 8" & vbNewLine &
                            "GROUP BY imd2.ID_ARTICULO,inventarioinicial" & vbNewLine &
                            "		,compra,ventainterna,venta,tmi2.produccion" & vbNewLine &
                            "        ,imd2.produccion,comprainterna,tmi2.ajuste,tipooperacion" & vbNewLine &
                            "        ,tmi2.conversion,imd2.CONVERSION" & vbNewLine &
                            "        ,tmi2.consumoarea,tmi2.MERMA" & vbNewLine &
                            ");" & vbNewLine & vbNewLine &
                            "SET @tipoarticulo = (select id_tipoarticulo from tipoarticulo where costo=1 and status=1 limit 1); " & vbNewLine & vbNewLine &
                            "select '" & filaSucursal(1) & "' as SUCURSAL, " & vbNewLine &
                            "IFNULL(sum(IFNULL((select CantidadInventarioPorFecha2('" & filaSucursal(0) & "', " &
                            "a.id_articulo, " &
                            "date('" & fecha1 &
                            "'))),0) " &
                            "* ifnull(c.preciounitario, 0)),0) as total " &
                            vbNewLine &
                            " from inventario i " & vbNewLine &
                            " inner join articulo a on (a.id_articulo=i.id_articulo) " & vbNewLine &
                            "left join TablaArticulosCostos as c on c.id_articulo=a.id_articulo " & vbNewLine &
                            " where i.id_sucursal='" & filaSucursal(0) & "' and i.status=1 " & vbNewLine &
                            "and a.ID_TIPOARTICULO=@tipoarticulo;")
                            Else
                                ' Values the D+2 physical count. The count's date is converted
                                ' with ConvertirFechaaMysql and compared as a literal against
                                ' DATE(fechaalta). Prices still use the D-minus-range cutoff, so a
                                ' count taken after the report date is priced with earlier prices.
                                ComandoSql = cnx.consulta("select '" & filaSucursal(1) & "' as SUCURSAL, " &
                                    "sum(ifnull(i.fisico,0) * ifnull(c.preciounitario,0)) as total " &
                                    "from inventariofisico i " &
                                    "inner join articulo a on a.id_articulo=i.id_articulo " &
                                    "left join (SELECT id_articulo, preciounitario, fechaalta " &
                                    "FROM ( " &
                                    "SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA " &
                                    "FROM compraprecioarticulo where status=1 " &
                                    "and date(fechaalta) <= date(date_add('" & FECHAACTUALSINHORAS & "', interval -" & RagoSumarRestarInventarioFisico & " day)) " &
                                    "order by fechaalta desc) as ids " &
                                    "group by id_articulo) " &
                                    "as c on c.id_articulo=a.id_articulo " &
                                    "where i.id_sucursal='" & filaSucursal(0) & "' " &
                                    "and date(i.fechaalta)='" & funciones.ConvertirFechaaMysql(MaxFechaInvFisico) & "' and i.status=1 and a.id_tipoarticulo=1;")
                            End If
                        Else
                            ' Constant row so a sales branch with no usable count still shows in
                            ' the grid, with a total of 0.00.
                            ComandoSql = cnx.consulta("select '" & filaSucursal(1) & "' as SUCURSAL, 0.0 as total")
                        End If

                    End If

                Else

                    ' Non-sales branches: a D-1 physical count, when present, is valued directly
                    ' with the same query shape as above, with the day range fixed at 1.
                    If cnx.devolverRegistro(Me.Name, "select id_inventariofisico from inventariofisico where status=1 and id_sucursal='" & filaSucursal(0) & "' and date(fechaalta)=date(date_add('" & FECHAACTUALSINHORAS & "', interval -1 day)) limit 1;") Then
                        ' Same physical-count valuation as the sales path. Since the range is 1
                        ' here, the price cutoff is D-1, the same day as the count.
                        ComandoSql = cnx.consulta("select '" & filaSucursal(1) & "' as SUCURSAL, " &
                                                            "sum(ifnull(i.fisico,0) * ifnull(c.preciounitario,0)) as total " &
                                                            "from inventariofisico i " &
                                                            "inner join articulo a on a.id_articulo=i.id_articulo " &
                                                            "left join (SELECT id_articulo, preciounitario, fechaalta " &
                                                            "FROM ( " &
                                                            "SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA " &
                                                            "FROM compraprecioarticulo where status=1 " &
                                                            "and date(fechaalta) <= date(date_add('" & FECHAACTUALSINHORAS & "', interval -" & RagoSumarRestarInventarioFisico & " day)) " &
                                                            "order by fechaalta desc) as ids " &
                                                            "group by id_articulo) " &
                                                            "as c on c.id_articulo=a.id_articulo " &
                                                            "where i.id_sucursal='" & filaSucursal(0) & "' " &
                                                            "and date(i.fechaalta)=date(date_add('" & FECHAACTUALSINHORAS & "', " &
                                                              "interval -1 day)) and i.status=1 and a.id_tipoarticulo=1;")
                    Else
                        ' Same batch structure as the sales path, but based on type-20 movements
                        ' instead of type 8. The latest type-20 date per article is capped at D-1
                        ' by a literal 1 rather than the day range. The range is always 1 on this
                        ' path, so the movement window covers only day D: after D-1 and up to D.
                        ' The final SELECT has no HAVING, so one row always comes back.
                        ComandoSql = cnx.consulta("#INVENTARIO FISICO" & vbNewLine &
                        "DROP TEMPORARY TABLE IF EXISTS `TablaInventariofisico`;" & vbNewLine &
                        "CREATE TEMPORARY TABLE TablaInventariofisico AS (" & vbNewLine &
                        "SELECT i.ID_ARTICULO, i.FISICO" & vbNewLine &
                        "FROM inventariofisico i" & vbNewLine &
                        "WHERE i.ID_SUCURSAL = '" & filaSucursal(0) & "' AND i.STATUS = 1 AND DATE(i.FECHAALTA) = DATE(DATE_ADD('" & FECHAACTUALSINHORAS & "', interval -1 day))" & vbNewLine &
                        ");ALTER TABLE TablaInventariofisico ADD INDEX TablaInventariofisico_ID_ARTICULO_idx (ID_ARTICULO);" & vbNewLine & vbNewLine &
                        "/*COSTOS DE LOS ARTICULOS*/ " & vbNewLine &
                        "DROP TEMPORARY TABLE IF EXISTS `TablaArticulosCostos`; " & vbNewLine &
                        "CREATE TEMPORARY TABLE TablaArticulosCostos AS ( " & vbNewLine &
                        "SELECT id_articulo, preciounitario, fechaalta  " & vbNewLine &
                        "			FROM (SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA  " & vbNewLine &
                        "                        FROM compraprecioarticulo " & vbNewLine &
                        "                    where status in (1,2) and date(fechaalta) <= date('" & fecha1 & "') and PRECIOUNITARIO <> 0 " & vbNewLine &
                        "                    order by fechaalta desc) as ids  " & vbNewLine &
                        "			group by id_articulo " & vbNewLine &
                        "); " & vbNewLine & vbNewLine &
                        "/*FECHAS DE INVENTARIO INICIAL*/" & vbNewLine &
                        "DROP TEMPORARY TABLE IF EXISTS `TablaFechaINVInicialArticulos`;" & vbNewLine &
                        "CREATE TEMPORARY TABLE TablaFechaINVInicialArticulos AS (" & vbNewLine &
                        "SELECT i.ID_ARTICULO,T.FECHAALTA" & vbNewLine &
                        "FROM inventario i" & vbNewLine &
                        "INNER JOIN (" & vbNewLine &
                        "SELECT imd.id_articulo, MAX(i.FECHAALTA) fechaalta" & vbNewLine &
                        "FROM inventariomovimiento i" & vbNewLine &
                        "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbNewLine &
                        "WHERE i.status = 1 AND imd.STATUS = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 20 AND i.ID_SUCURSAL = '" & filaSucursal(0) & "' AND date(i.fechaalta)<=date(date_add('" & FECHAACTUALSINHORAS & "', interval -1 day))" & vbNewLine &
                        "GROUP BY ID_ARTICULO" & vbNewLine &
                        "ORDER BY DATE(i.FECHAALTA) DESC) as T on T.id_articulo = i.ID_ARTICULO" & vbNewLine &
                        "WHERE i.ID_SUCURSAL = '" & filaSucursal(0) & "'" & vbNewLine &
                        ");" & vbNewLine & vbNewLine &
                        "/*CANTIDADES DE INVENTARIO INICIAL*/" & vbNewLine &
                        "DROP TEMPORARY TABLE IF EXISTS `TablaINVInicialArticulos`;" & vbNewLine &
                        "CREATE TEMPORARY TABLE TablaINVInicialArticulos AS (" & vbNewLine &
                        "SELECT imd.ID_ARTICULO,imd.CANTIDAD,DATE(imd.FECHAALTA) FECHAALTA,T.FECHAALTA FECHAALTAPERPETUO" & vbNewLine &
                        "FROM inventariomovimiento i" & vbNewLine &
                        "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbNewLine &
                        "INNER JOIN inventario inv on inv.ID_ARTICULO = imd.ID_ARTICULO" & vbNewLine &
                        "INNER JOIN TablaFechaINVInicialArticulos T ON T.ID_ARTICULO = imd.ID_ARTICULO AND DATE(T.FECHAALTA) = DATE(imd.FECHAALTA)" & vbNewLine &
                        "WHERE i.status = 1  AND imd.STATUS = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 20 AND i.ID_SUCURSAL = '" & filaSucursal(0) & "' AND inv.ID_SUCURSAL = '" & filaSucursal(0) & "' AND inv.status = 1" & vbNewLine &
                        ");ALTER TABLE TablaINVInicialArticulos ADD INDEX TablaINVInicialArticulos_ID_ARTICULO_FECHAALTA_idx (ID_ARTICULO,FECHAALTA);" & vbNewLine & vbNewLine &
                        "/*MOVIMIENTOS DE INVENTARIO FILTRADOS POR UN ARTICULO*/" & vbNewLine &
                        "DROP TEMPORARY TABLE IF EXISTS `TablaInventarioMovimiento`;" & vbNewLine &
                        "CREATE TEMPORARY TABLE TablaInventarioMovimiento AS (" & vbNewLine &
                        "select imd2.ID_ARTICULO,sum(imd2.cantidad) as cantidad,inventarioinicial" & vbNewLine &
                        "		,compra,ventainterna,venta,tmi2.produccion as tipoproduccion" & vbNewLine &
                        "        ,imd2.produccion,comprainterna,tmi2.ajuste,tipooperacion,traspaso" & vbNewLine &
                        "        ,tmi2.conversion as tipoconversion,imd2.CONVERSION" & vbNewLine &
                        "        ,tmi2.consumoarea,tmi2.MERMA" & vbNewLine &
                        "from inventariomovimiento im2" & vbNewLine &
                        "inner join inventariomovimientodetalle imd2 on (im2.id_inventariomovimiento = imd2.id_inventariomovimiento and im2.id_sucursal = imd2.id_sucursal)" & vbNewLine &
                        "inner join tipomovimientoinventario tmi2 on (tmi2.id_tipomovimientoinventario = im2.id_tipomovimientoinventario)" & vbNewLine &
                        "inner join TablaINVInicialArticulos T on T.id_articulo = imd2.ID_ARTICULO and imd2.fechaalta >= T.FECHAALTAPERPETUO AND im2.FECHAALTA >= T.FECHAALTAPERPETUO" & vbNewLine &
                        "where imd2.status=1 and im2.status in (1,2) AND date(im2.fechaalta)>date(date_add('" & FECHAACTUALSINHORAS & "', interval -" & RagoSumarRestarInventarioFisico & " day)) AND date(im2.fechaalta)<=date('" & FECHAACTUALSINHORAS & "') and im2.id_sucursal = '" & filaSucursal(0) & "' AND im2.ID_TIPOMOVIMIENTOINVENTARIO <> 20" & vbNewLine &
                        "GROUP BY imd2.ID_ARTICULO,inventarioinicial" & vbNewLine &
                        "		,compra,ventainterna,venta,tmi2.produccion" & vbNewLine &
                        "        ,imd2.produccion,comprainterna,tmi2.ajuste,tipooperacion" & vbNewLine &
                        "        ,tmi2.conversion,imd2.CONVERSION" & vbNewLine &
                        "        ,tmi2.consumoarea,tmi2.MERMA" & vbNewLine &
                        ");" & vbNewLine & vbNewLine &
                        "SET @tipoarticulo = (select id_tipoarticulo from tipoarticulo where costo=1 and status=1 limit 1); " & vbNewLine & vbNewLine &
                        "select '" & filaSucursal(1) & "' as SUCURSAL, " & vbNewLine &
                        "IFNULL(sum(IFNULL((select CantidadInventarioPorFecha2('" & filaSucursal(0) & "', " &
                        "a.id_articulo, " &
                        "date('" & fecha1 &
                        "'))),0) " &
                        "* ifnull(c.preciounitario, 0)),0) as total " &
                        vbNewLine &
                        " from inventario i " & vbNewLine &
                        " inner join articulo a on (a.id_articulo=i.id_articulo) " & vbNewLine &
                        "left join TablaArticulosCostos as c on c.id_articulo=a.id_articulo " & vbNewLine &
                        " where i.id_sucursal='" & filaSucursal(0) & "' and i.status=1 " & vbNewLine &
                        "and a.ID_TIPOARTICULO=@tipoarticulo;")
                    End If
                End If

                ' Per-branch error handling: a failure while reading one branch is logged and the
                ' loop moves on to the next branch, so that branch has no row in the grid.
                Try
                    ' A reader with no rows adds nothing. This can only happen for queries that
                    ' were not replaced by the fallback above.
                    If ComandoSql.HasRows Then
                        While ComandoSql.Read
                            ' Adds the branch row: name, the total formatted as money, an empty
                            ' cell, and 1 as the last cell. The trailing 1 is the marker the
                            ' totalling loop checks. A NULL total becomes 0, so "$0.00" is shown.
                            ' Example: 1234.5 is shown as "$1,234.50".
                            DataGridCosto.Rows.Add(New Object() {ComandoSql.GetValue(0), Format(If(ComandoSql.IsDBNull(1), 0D, ComandoSql.GetValue(1)), "$#,#0.00"), "", 1})
                        End While
                    End If
                    ' Closing the reader and disconnecting here, before the next iteration, keeps
                    ' each branch's queries from running against a reader that is still open.
                    ComandoSql.Close()
                    cnx.Desconectar()
                Catch ex As Exception
                    ' The error is logged under this method's name, and the reader and connection
                    ' are still closed so the next branch can query.
                    cnx.Log(ex.Message, Me.Name, "InventarioInicialPlanta")
                    ComandoSql.Close()
                    cnx.Desconectar()
                End Try


            Next

            ' Adds up the cost cells of every row whose SUMA cell is 1. The header and blank rows
            ' are skipped. Example: branch rows showing $1,000.00 and $250.50 give a total of
            ' 1,250.50.
            For Each fila In DataGridCosto.Rows
                ' Cells holding DBNull are skipped before the comparison below, which would
                ' otherwise be made against a null value.
                If Not fila.Cells("SUMA").Value Is DBNull.Value Then
                    If fila.Cells("SUMA").Value = "1" Then
                        If Not fila.Cells("COSTO").Value Is DBNull.Value Then
                            ' The COSTO cell holds the formatted money text from the branch row,
                            ' so the value is converted back to a number by late binding when it
                            ' is added to the Decimal.
                            TotalCostoInvInicial += fila.cells("COSTO").value
                        End If
                    End If
                End If
            Next

            ' Blank spacer row between the branch rows and the total.
            DataGridCosto.Rows.Add(New Object() {"", "", "", ""})
            ' The total row gets 7 in its last cell instead of 1, so it would not be counted if
            ' the grid were totalled again with the same rule.
            DataGridCosto.Rows.Add(New Object() {"INVENTARIO INICIAL", Format(TotalCostoInvInicial, "$#,#0.00"), "", 7})

        Catch ex As Exception
            ' The reader is closed only if one was created; an error before the first query leaves
            ' it Nothing.
            If ComandoSql IsNot Nothing Then ComandoSql.Close()
            cnx.Log(ex.Message, Me.Name, "InventarioInicialPlanta")
        End Try

    End Sub
#End Region 'INV INICIAL PLANTA

End Class
