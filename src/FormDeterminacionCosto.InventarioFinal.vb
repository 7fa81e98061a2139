' Works out the closing-inventory value of each active branch and adds one grid row per branch,
' followed by a grand total. Branches are read from sucursal. For each one, a chain of existence
' checks around the ending date fecha2 picks one of three valuations: a multi-statement MySQL
' script that multiplies CantidadInventarioPorFecha2 quantities by purchase prices, a sum of
' physical-count quantities times price, or a fixed zero. Every query goes through the shared cnx
' helper. Each branch's reader is read, closed and disconnected before the next branch starts.
' After the loop, the rows tagged 3 are added together into the final total row.
Imports MySql.Data.MySqlClient

Partial Public Class FormDeterminacionCosto
    Inherits Form

#Region "Inventario final"
    ''' <summary>
    ''' Only fecha2 reaches the SQL, as an escaped quoted literal, and all date arithmetic is done
    ''' by MySQL DATE_ADD. So fecha2 must be text that MySQL reads as a date, for example
    ''' year-month-day. Rows are appended to DataGridCosto in this order: the header, one row per
    ''' branch in SucursalTable order, a blank row, then the total.
    ''' </summary>
    Private Sub InventarioFinal(fecha1 As String, fecha2 As String)
        Dim fechavalidacion1 As String = ""
        Dim fechavalidacion2 As String = ""
        ' Days subtracted from fecha2 to get the date of the perpetual quantity snapshot. It is 1
        ' when the closing type-8 movement is on the previous day and 2 when it is two days back.
        ' The same value sets the start of the movement window in the script.
        Dim restarfechafinal As Int16

        ' Declared outside the Try so the outer handler can close whatever reader was open when an
        ' error escaped the per-branch block.
        Dim reader As MySqlDataReader = Nothing
        Dim error_log As String = ""
        ' Grand total, built only by the summing loop that runs after every branch has been
        ' written to the grid.
        Dim costo2 As Decimal = 0.0
        ' Per-branch flags. The first is set when a type-8 movement exists one day before fecha2,
        ' the second when one exists two days before. Either one allows the perpetual script for
        ' branches flagged INVPERPETUO.
        Dim inventariofisicovalido As Boolean = False
        Dim inventariofisicovalido2 As Boolean = False
        restarfechafinal = 1

        Try
            fechavalidacion1 = fecha1
            ' Escaped because it is spliced as a quoted literal into every query below.
            fechavalidacion2 = MySqlHelper.EscapeString(fecha2)

            ' Section header. Its last cell is an empty string, so the summing loop never counts
            ' it.
            DataGridCosto.Rows.Add("INVENTARIO FINAL:", "", "", "")
            ' Columns by position: 0 is the branch id, 1 the name, 2 the venta flag and 3 the
            ' INVPERPETUO flag. The loop reads them only by index, so the select list order must
            ' not change. Inactive branches and ids 1, 22, 23 and 24 are left out, and the
            ' ordering fixes the order of the output rows.
            SucursalTable = cnx.DataTable("select id_sucursal,nombre,venta,INVPERPETUO from sucursal where status = 1 and id_sucursal not in (1,24,23,22) order by venta desc, id_sucursal asc;")
            '//FILTRO DE SUCURSAL
            For Each dtRow As Object In SucursalTable.Rows
                ' Escaped because every valuation query echoes the name back as a literal SUCURSAL
                ' column.
                Dim nombresucursal As String = MySqlHelper.EscapeString(dtRow(1).ToString())
                ' Reset for each branch. Without it, a flag or a two-day offset found for an
                ' earlier branch would carry into this one.
                inventariofisicovalido = False
                inventariofisicovalido2 = False
                restarfechafinal = 1
                ' Branches with venta = 1 look for type-8 closing movements and may use a count
                ' taken two days after fecha2. Every other branch takes the final else path, which
                ' uses type 20 movements and keeps the one-day offset.
                If dtRow(2) = 1 Then
                    ' devolverRegistro serves as an existence test. Example: with fecha2 as day D,
                    ' a type-8 movement dated D-1 sets the first flag and an offset of 1.
                    If cnx.devolverRegistro(Me.Name, "SELECT i.ID_INVENTARIOMOVIMIENTO FROM inventariomovimiento i WHERE i.status = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 8 AND i.ID_SUCURSAL = '" & dtRow(0) & "' AND DATE(i.FECHAALTA) = date(date_add('" & fechavalidacion2 & "', interval -1 day));") = True Then
                        inventariofisicovalido = True
                        restarfechafinal = 1
                    Else
                        ' Checked only when D-1 has none. A movement on D-2 sets an offset of 2.
                        ' The script then sums movements dated D-1 and D, and asks for quantities
                        ' as of D-2.
                        If cnx.devolverRegistro(Me.Name, "SELECT i.ID_INVENTARIOMOVIMIENTO FROM inventariomovimiento i WHERE i.status = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 8 AND i.ID_SUCURSAL = '" & dtRow(0) & "' AND DATE(i.FECHAALTA) = date(date_add('" & fechavalidacion2 & "', interval -2 day));") Then
                            inventariofisicovalido2 = True
                            restarfechafinal = 2
                        End If
                    End If
                    ' A physical count dated D-1 decides between the two inner paths. Without one,
                    ' the code looks ahead for a count on D+2, and if that is missing too, writes
                    ' a zero row.
                    If cnx.devolverRegistro(Me.Name, "select id_inventariofisico from inventariofisico where status=1 and id_sucursal='" & dtRow(0) & "' and date(fechaalta)=date(date_add('" & fechavalidacion2 & "', interval -1 day)) limit 1;") Then
                        '//CALCULO DEL INVENTARIO FISICO
                        If dtRow(3) = 1 And (inventariofisicovalido = True Or _
                                            inventariofisicovalido2 = True) Then
                            ' Perpetual valuation script, sent as one batch of statements. Each
                            ' temporary table is dropped before it is created, so the batch can
                            ' run again on a session that still holds the tables from an earlier
                            ' branch. TablaArticulosCostos takes prices with status 1 or 2, dated
                            ' on or before fecha2 and non-zero, and groups by article over a
                            ' subquery ordered newest first to keep one price row per article. The
                            ' final select returns the branch name and the sum, over active
                            ' inventario rows of the costed article type, of quantity times price,
                            ' with NULLs counted as zero.
                            reader = cnx.consulta("#INVENTARIO FISICO" & vbCrLf &
                                        "DROP TEMPORARY TABLE IF EXISTS `TablaInventariofisico`;" & vbCrLf &
                                         "CREATE TEMPORARY TABLE TablaInventariofisico AS (" & vbCrLf &
                                         "SELECT i.ID_ARTICULO, i.FISICO" & vbCrLf &
                                         "FROM inventariofisico i" & vbCrLf &
                                         "WHERE i.ID_SUCURSAL = '" & dtRow(0) & "' AND i.STATUS = 1 AND DATE(i.FECHAALTA) = DATE(DATE_ADD('" & fechavalidacion2 & "', interval -1 day))" & vbCrLf &
                                         ");ALTER TABLE TablaInventariofisico ADD INDEX TablaInventariofisico_ID_ARTICULO_idx (ID_ARTICULO);" & vbCrLf & vbCrLf &
                                         "/*COSTOS DE LOS ARTICULOS*/ " & vbCrLf &
                                         "DROP TEMPORARY TABLE IF EXISTS `TablaArticulosCostos`; " & vbCrLf &
                                         "CREATE TEMPORARY TABLE TablaArticulosCostos AS ( " & vbCrLf &
                                         "SELECT id_articulo, preciounitario, fechaalta  " & vbCrLf &
                                         "			FROM (SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA  " & vbCrLf &
                                         "                        FROM compraprecioarticulo " & vbCrLf &
                                         "                    where status in (1,2) and date(fechaalta) <= date('" & fechavalidacion2 & "') and PRECIOUNITARIO <> 0 " & vbCrLf &
                                         "                    order by fechaalta desc) as ids  " & vbCrLf &
                                         "			group by id_articulo " & vbCrLf &
                                         "); " & vbCrLf & vbCrLf &
                                         "/*FECHAS DE INVENTARIO INICIAL*/" & vbCrLf &
                                         "DROP TEMPORARY TABLE IF EXISTS `TablaFechaINVInicialArticulos`;" & vbCrLf &
                                         "CREATE TEMPORARY TABLE TablaFechaINVInicialArticulos AS (" & vbCrLf &
                                         "SELECT i.ID_ARTICULO,T.FECHAALTA" & vbCrLf &
                                         "FROM inventario i" & vbCrLf &
                                         "INNER JOIN (" & vbCrLf &
                                         "SELECT imd.id_articulo, MAX(i.FECHAALTA) fechaalta" & vbCrLf &
                                         "FROM inventariomovimiento i" & vbCrLf &
                                         "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbCrLf &
                                         "WHERE i.status = 1 AND imd.STATUS = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 8 AND i.ID_SUCURSAL = '" & dtRow(0) & "' AND date(i.fechaalta)<=date(date_add('" & fechavalidacion2 & "', interval -" & restarfechafinal & " day))" & vbCrLf &
                                         "GROUP BY ID_ARTICULO" & vbCrLf &
                                         "ORDER BY DATE(i.FECHAALTA) DESC) as T on T.id_articulo = i.ID_ARTICULO" & vbCrLf &
                                         "WHERE i.ID_SUCURSAL = '" & dtRow(0) & "'" & vbCrLf &
                                         ");" & vbCrLf & vbCrLf &
                                         "/*CANTIDADES DE INVENTARIO INICIAL*/" & vbCrLf &
                                         "DROP TEMPORARY TABLE IF EXISTS `TablaINVInicialArticulos`;" & vbCrLf &
                                         "CREATE TEMPORARY TABLE TablaINVInicialArticulos AS (" & vbCrLf &
                                         "SELECT imd.ID_ARTICULO,imd.CANTIDAD,DATE(imd.FECHAALTA) FECHAALTA,T.FECHAALTA FECHAALTAPERPETUO" & vbCrLf &
                                         "FROM inventariomovimiento i" & vbCrLf &
                                         "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbCrLf &
                                         "INNER JOIN inventario inv on inv.ID_ARTICULO = imd.ID_ARTICULO" & vbCrLf &
                                         "INNER JOIN TablaFechaINVInicialArticulos T ON T.ID_ARTICULO = imd.ID_ARTICULO AND DATE(T.FECHAALTA) = DATE(imd.FECHAALTA)" & vbCrLf &
                                         "WHERE i.status = 1  AND imd.STATUS = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 8 AND i.ID_SUCURSAL = '" & dtRow(0) & "' AND inv.ID_SUCURSAL = '" & dtRow(0) & "' AND inv.status = 1" & vbCrLf &
                                         ");ALTER TABLE TablaINVInicialArticulos ADD INDEX TablaINVInicialArticulos_ID_ARTICULO_FECHAALTA_idx (ID_ARTICULO,FECHAALTA);" & vbCrLf & vbCrLf &
                                         "/*MOVIMIENTOS DE INVENTARIO FILTRADOS POR UN ARTICULO*/" & vbCrLf &
                                         "DROP TEMPORARY TABLE IF EXISTS `TablaInventarioMovimiento`;" & vbCrLf &
                                         "CREATE TEMPORARY TABLE TablaInventarioMovimiento AS (" & vbCrLf &
                                         "select imd2.ID_ARTICULO,sum(imd2.cantidad) as cantidad,inventarioinicial" & vbCrLf &
                                         "		,compra,ventainterna,venta,tmi2.produccion as tipoproduccion" & vbCrLf &
                                         "        ,imd2.produccion,comprainterna,tmi2.ajuste,tipooperacion,traspaso" & vbCrLf &
                                         "        ,tmi2.conversion as tipoconversion,imd2.CONVERSION" & vbCrLf &
                                         "        ,tmi2.consumoarea,tmi2.MERMA" & vbCrLf &
                                         "from inventariomovimiento im2" & vbCrLf &
                                         "inner join inventariomovimientodetalle imd2 on (im2.id_inventariomovimiento = imd2.id_inventariomovimiento and im2.id_sucursal = imd2.id_sucursal)" & vbCrLf &
                                         "inner join tipomovimientoinventario tmi2 on (tmi2.id_tipomovimientoinventario = im2.id_tipomovimientoinventario)" & vbCrLf &
                                         "inner join TablaINVInicialArticulos T on T.id_articulo = imd2.ID_ARTICULO and imd2.fechaalta >= T.FECHAALTAPERPETUO AND im2.FECHAALTA >= T.FECHAALTAPERPETUO" & vbCrLf &
                                         "where imd2.status=1 and im2.status in (1,2) AND date(im2.fechaalta)>date(date_add('" & fechavalidacion2 & "', interval -" & restarfechafinal & " day)) AND date(im2.fechaalta)<=date('" & fechavalidacion2 & "') and im2.id_sucursal = '" & dtRow(0) & "' AND im2.ID_TIPOMOVIMIENTOINVENTARIO <> 8" & vbCrLf &
                                         "GROUP BY imd2.ID_ARTICULO,inventarioinicial" & vbCrLf &
                                         "		,compra,ventainterna,venta,tmi2.produccion" & vbCrLf &
                                         "        ,imd2.produccion,comprainterna,tmi2.ajuste,tipooperacion" & vbCrLf &
                                         "        ,tmi2.conversion,imd2.CONVERSION" & vbCrLf &
                                         "        ,tmi2.consumoarea,tmi2.MERMA" & vbCrLf &
                                         ");" & vbCrLf & vbCrLf &
                                         "SET @tipoarticulo = (select id_tipoarticulo from tipoarticulo where costo=1 and status=1 limit 1); " & vbCrLf & vbCrLf &
                                         "select '" & nombresucursal & "' as SUCURSAL, " & vbCrLf &
                                         "IFNULL(sum(IFNULL((select CantidadInventarioPorFecha2('" & dtRow(0) & "', " &
                                         "a.id_articulo, " &
                                         "date(date_add('" & fechavalidacion2 & "', interval -" & restarfechafinal & " day)))),0) " &
                                         "* ifnull(c.preciounitario, 0)),0) as total " & vbCrLf &
                                         " from inventario i " & vbCrLf &
                                         " inner join articulo a on (a.id_articulo=i.id_articulo) " & vbCrLf &
                                         "left join TablaArticulosCostos as c on c.id_articulo=a.id_articulo " & vbCrLf &
                                         " where i.id_sucursal='" & dtRow(0) & "' and i.status=1 " & vbCrLf &
                                         "and a.ID_TIPOARTICULO=@tipoarticulo;")
                            ' Fallback for an empty result from the script. The reader and the
                            ' connection are released before the next query is issued, and the
                            ' branch is then valued from physical counts.
                            If Not reader.HasRows Then
                                reader.Close()
                                cnx.Desconectar()
                                ' Physical valuation: counted quantity times price for articles of
                                ' type 1. Prices are limited to status 1 and to dates on or before
                                ' fecha2, and zero prices are allowed. The counts summed are those
                                ' dated fecha2 itself, while the guard above looked at D-1. NULL
                                ' quantities and missing prices count as zero. When no counts
                                ' match, the sum is NULL, which the reading loop shows as 0.00.
                                reader = cnx.consulta("select '" & nombresucursal & "' as SUCURSAL, " &
                                      "sum(ifnull(i.fisico,0) * ifnull(c.preciounitario,0)) as total " &
                                      "from inventariofisico i " &
                                      "inner join articulo a on a.id_articulo=i.id_articulo " &
                                      "left join (SELECT id_articulo, preciounitario, fechaalta " &
                                      "FROM ( " &
                                      "SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA " &
                                      "FROM compraprecioarticulo where status=1 " &
                                      "and date(fechaalta) <= date('" & fechavalidacion2 & "') " &
                                      "order by fechaalta desc) as ids " &
                                      "group by id_articulo) " &
                                      "as c on c.id_articulo=a.id_articulo " &
                                      "where i.id_sucursal='" & dtRow(0) & "' " &
                                      "and date(i.fechaalta)=date('" & fechavalidacion2 & "') and i.status=1 and a.id_tipoarticulo=1;")
                            End If
                        Else
                            ' Reached when the branch is not flagged INVPERPETUO or no type-8
                            ' movement was found on D-1 or D-2. The valuation is the same physical
                            ' query as the fallback above.
                            reader = cnx.consulta("select '" & nombresucursal & "' as SUCURSAL, " &
                                  "sum(ifnull(i.fisico,0) * ifnull(c.preciounitario,0)) as total " &
                                  "from inventariofisico i " &
                                  "inner join articulo a on a.id_articulo=i.id_articulo " &
                                  "left join (SELECT id_articulo, preciounitario, fechaalta " &
                                  "FROM ( " &
                                  "SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA " &
                                  "FROM compraprecioarticulo where status=1 " &
                                  "and date(fechaalta) <= date('" & fechavalidacion2 & "') " &
                                  "order by fechaalta desc) as ids " &
                                  "group by id_articulo) " &
                                  "as c on c.id_articulo=a.id_articulo " &
                                  "where i.id_sucursal='" & dtRow(0) & "' " &
                                  "and date(i.fechaalta)=date('" & fechavalidacion2 & "') and i.status=1 and a.id_tipoarticulo=1;")
                        End If
                    Else
                        '//CALCULO DEL INVENTARIO FISICO
                        Dim fechafisico As String = ""
                        ' Looks forward to D+2, not back, for a physical count on that day. The
                        ' latest matching timestamp comes back as text and is reused by the
                        ' physical query below.
                        fechafisico = cnx.DevolverCAMPO(Me.Name, "select max(fechaalta) from inventariofisico where id_sucursal='" & dtRow(0) & "' and status=1 and date(fechaalta) = date(date_add('" & fechavalidacion2 & "', interval 2 day)) limit 1;")
                        ' Blank text means no count on D+2, which leads to the zero row.
                        If Trim(fechafisico).Length > 0 Then
                            ' Same rule as in the D-1 path: the perpetual script runs only for
                            ' INVPERPETUO branches with a type-8 movement on D-1 or D-2.
                            If dtRow(3) = 1 And (inventariofisicovalido = True Or _
                                       inventariofisicovalido2 = True) Then
                                ' Same type-8 script and offsets as the D-1 path.
                                ' TablaFechaINVInicialArticulos keeps, per article, the latest
                                ' type-8 movement dated on or before D minus the offset.
                                ' TablaINVInicialArticulos takes the quantities recorded on that
                                ' day. TablaInventarioMovimiento sums the other movements dated
                                ' after D minus the offset and up to D, grouped by the
                                ' movement-type flags. Example with offset 2: movements on D-1 and
                                ' D are summed, and CantidadInventarioPorFecha2 is asked for the
                                ' quantity at D-2.
                                reader = cnx.consulta("#INVENTARIO FISICO" & vbCrLf &
                                    "DROP TEMPORARY TABLE IF EXISTS `TablaInventariofisico`;" & vbCrLf &
                                     "CREATE TEMPORARY TABLE TablaInventariofisico AS (" & vbCrLf &
                                     "SELECT i.ID_ARTICULO, i.FISICO" & vbCrLf &
                                     "FROM inventariofisico i" & vbCrLf &
                                     "WHERE i.ID_SUCURSAL = '" & dtRow(0) & "' AND i.STATUS = 1 AND DATE(i.FECHAALTA) = DATE(DATE_ADD('" & fechavalidacion2 & "', interval -1 day))" & vbCrLf &
                                     ");ALTER TABLE TablaInventariofisico ADD INDEX TablaInventariofisico_ID_ARTICULO_idx (ID_ARTICULO);" & vbCrLf & vbCrLf &
                                     "/*COSTOS DE LOS ARTICULOS*/ " & vbCrLf &
                                     "DROP TEMPORARY TABLE IF EXISTS `TablaArticulosCostos`; " & vbCrLf &
                                     "CREATE TEMPORARY TABLE TablaArticulosCostos AS ( " & vbCrLf &
                                     "SELECT id_articulo, preciounitario, fechaalta  " & vbCrLf &
                                     "			FROM (SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA  " & vbCrLf &
                                     "                        FROM compraprecioarticulo " & vbCrLf &
                                     "                    where status in (1,2) and date(fechaalta) <= date('" & fechavalidacion2 & "') and PRECIOUNITARIO <> 0 " & vbCrLf &
                                     "                    order by fechaalta desc) as ids  " & vbCrLf &
                                     "			group by id_articulo " & vbCrLf &
                                     "); " & vbCrLf & vbCrLf &
                                     "/*FECHAS DE INVENTARIO INICIAL*/" & vbCrLf &
                                     "DROP TEMPORARY TABLE IF EXISTS `TablaFechaINVInicialArticulos`;" & vbCrLf &
                                     "CREATE TEMPORARY TABLE TablaFechaINVInicialArticulos AS (" & vbCrLf &
                                     "SELECT i.ID_ARTICULO,T.FECHAALTA" & vbCrLf &
                                     "FROM inventario i" & vbCrLf &
                                     "INNER JOIN (" & vbCrLf &
                                     "SELECT imd.id_articulo, MAX(i.FECHAALTA) fechaalta" & vbCrLf &
                                     "FROM inventariomovimiento i" & vbCrLf &
                                     "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbCrLf &
                                     "WHERE i.status = 1 AND imd.STATUS = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 8 AND i.ID_SUCURSAL = '" & dtRow(0) & "' AND date(i.fechaalta)<=date(date_add('" & fechavalidacion2 & "', interval -" & restarfechafinal & " day))" & vbCrLf &
                                     "GROUP BY ID_ARTICULO" & vbCrLf &
                                     "ORDER BY DATE(i.FECHAALTA) DESC) as T on T.id_articulo = i.ID_ARTICULO" & vbCrLf &
                                     "WHERE i.ID_SUCURSAL = '" & dtRow(0) & "'" & vbCrLf &
                                     ");" & vbCrLf & vbCrLf &
                                     "/*CANTIDADES DE INVENTARIO INICIAL*/" & vbCrLf &
                                     "DROP TEMPORARY TABLE IF EXISTS `TablaINVInicialArticulos`;" & vbCrLf &
                                     "CREATE TEMPORARY TABLE TablaINVInicialArticulos AS (" & vbCrLf &
                                     "SELECT imd.ID_ARTICULO,imd.CANTIDAD,DATE(imd.FECHAALTA) FECHAALTA,T.FECHAALTA FECHAALTAPERPETUO" & vbCrLf &
                                     "FROM inventariomovimiento i" & vbCrLf &
                                     "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbCrLf &
                                     "INNER JOIN inventario inv on inv.ID_ARTICULO = imd.ID_ARTICULO" & vbCrLf &
                                     "INNER JOIN TablaFechaINVInicialArticulos T ON T.ID_ARTICULO = imd.ID_ARTICULO AND DATE(T.FECHAALTA) = DATE(imd.FECHAALTA)" & vbCrLf &
                                     "WHERE i.status = 1  AND imd.STATUS = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 8 AND i.ID_SUCURSAL = '" & dtRow(0) & "' AND inv.ID_SUCURSAL = '" & dtRow(0) & "' AND inv.status = 1" & vbCrLf &
                                     ");ALTER TABLE TablaINVInicialArticulos ADD INDEX TablaINVInicialArticulos_ID_ARTICULO_FECHAALTA_idx (ID_ARTICULO,FECHAALTA);" & vbCrLf & vbCrLf &
                                     "/*MOVIMIENTOS DE INVENTARIO FILTRADOS POR UN ARTICULO*/" & vbCrLf &
                                     "DROP TEMPORARY TABLE IF EXISTS `TablaInventarioMovimiento`;" & vbCrLf &
                                     "CREATE TEMPORARY TABLE TablaInventarioMovimiento AS (" & vbCrLf &
                                     "select imd2.ID_ARTICULO,sum(imd2.cantidad) as cantidad,inventarioinicial" & vbCrLf &
                                     "		,compra,ventainterna,venta,tmi2.produccion as tipoproduccion" & vbCrLf &
                                     "        ,imd2.produccion,comprainterna,tmi2.ajuste,tipooperacion" & vbCrLf &
                                     "        ,tmi2.conversion as tipoconversion,imd2.CONVERSION" & vbCrLf &
                                     "        ,tmi2.consumoarea,tmi2.MERMA" & vbCrLf &
                                     "from inventariomovimiento im2" & vbCrLf &
                                     "inner join inventariomovimientodetalle imd2 on (im2.id_inventariomovimiento = imd2.id_inventariomovimiento and im2.id_sucursal = imd2.id_sucursal)" & vbCrLf &
                                     "inner join tipomovimientoinventario tmi2 on (tmi2.id_tipomovimientoinventario = im2.id_tipomovimientoinventario)" & vbCrLf &
                                     "inner join TablaINVInicialArticulos T on T.id_articulo = imd2.ID_ARTICULO and imd2.fechaalta >= T.FECHAALTAPERPETUO AND im2.FECHAALTA >= T.FECHAALTAPERPETUO" & vbCrLf &
                                     "where imd2.status=1 and im2.status in (1,2) AND date(im2.fechaalta)>date(date_add('" & fechavalidacion2 & "', interval -" & restarfechafinal & " day)) AND date(im2.fechaalta)<=date('" & fechavalidacion2 & "') and im2.id_sucursal = '" & dtRow(0) & "' AND im2.ID_TIPOMOVIMIENTOINVENTARIO <> 8" & vbCrLf &
                                     "GROUP BY imd2.ID_ARTICULO,inventarioinicial" & vbCrLf &
                                     "		,compra,ventainterna,venta,tmi2.produccion" & vbCrLf &
                                     "        ,imd2.produccion,comprainterna,tmi2.ajuste,tipooperacion,traspaso" & vbCrLf &
                                     "        ,tmi2.conversion,imd2.CONVERSION" & vbCrLf &
                                     "        ,tmi2.consumoarea,tmi2.MERMA" & vbCrLf &
                                     ");" & vbCrLf & vbCrLf &
                                     "SET @tipoarticulo = (select id_tipoarticulo from tipoarticulo where costo=1 and status=1 limit 1); " & vbCrLf & vbCrLf &
                                     "select '" & nombresucursal & "' as SUCURSAL, " & vbCrLf &
                                     "IFNULL(sum(IFNULL((select CantidadInventarioPorFecha2('" & dtRow(0) & "', " &
                                     "a.id_articulo, " &
                                     "date(date_add('" & fechavalidacion2 & "', interval -" & restarfechafinal & " day)))),0) " &
                                     "* ifnull(c.preciounitario, 0)),0) as total " & vbCrLf &
                                     " from inventario i " & vbCrLf &
                                     " inner join articulo a on (a.id_articulo=i.id_articulo) " & vbCrLf &
                                     "left join TablaArticulosCostos as c on c.id_articulo=a.id_articulo " & vbCrLf &
                                     " where i.id_sucursal='" & dtRow(0) & "' and i.status=1 " & vbCrLf &
                                     "and a.ID_TIPOARTICULO=@tipoarticulo;")
                            Else
                                ' Physical valuation tied to the D+2 count. The timestamp text is
                                ' converted by funciones.ConvertirFechaaMysql, escaped, and
                                ' compared as a quoted value with the count's date. Prices are
                                ' still limited to those dated on or before fecha2, so the later
                                ' count is priced at fecha2 prices.
                                reader = cnx.consulta("select '" & nombresucursal & "' as SUCURSAL, " &
                                    "sum(ifnull(i.fisico,0) * ifnull(c.preciounitario,0)) as total " &
                                    "from inventariofisico i " &
                                    "inner join articulo a on a.id_articulo=i.id_articulo " &
                                    "left join (SELECT id_articulo, preciounitario, fechaalta " &
                                    "FROM ( " &
                                    "SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA " &
                                    "FROM compraprecioarticulo where status=1 " &
                                    "and date(fechaalta) <= date('" & fechavalidacion2 & "') " &
                                    "order by fechaalta desc) as ids " &
                                    "group by id_articulo) " &
                                    "as c on c.id_articulo=a.id_articulo " &
                                    "where i.id_sucursal='" & dtRow(0) & "' " &
                                    "and date(i.fechaalta)='" & MySqlHelper.EscapeString(funciones.ConvertirFechaaMysql(fechafisico)) & "' and i.status=1 and a.id_tipoarticulo=1;")
                            End If
                        Else
                            ' No count on D-1 or on D+2. A constant row keeps the branch in the
                            ' grid with a total of 0.00, so the branch still appears and adds
                            ' nothing to the grand total.
                            reader = cnx.consulta("select '" & nombresucursal & "' as SUCURSAL, 0.0 as total")
                        End If
                    End If

                Else

                    '//CALCULO DEL INVENTARIO FISICO
                    If cnx.devolverRegistro(Me.Name, "select id_inventariofisico from inventariofisico where status=1 and id_sucursal='" & dtRow(0) & "' and date(fechaalta)=date(date_add('" & fechavalidacion2 & "', interval -1 day)) limit 1;") Then
                        '//CONSULTA DIRECTA
                        reader = cnx.consulta("select '" & nombresucursal & "' as SUCURSAL, " &
                                    "sum(ifnull(i.fisico,0) * ifnull(c.preciounitario,0)) as total " &
                                    "from inventariofisico i " &
                                    "inner join articulo a on a.id_articulo=i.id_articulo " &
                                    "left join (SELECT id_articulo, preciounitario, fechaalta " &
                                    "FROM ( " &
                                    "SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA " &
                                    "FROM compraprecioarticulo where status=1 " &
                                    "and date(fechaalta) <= date('" & fechavalidacion2 & "') " &
                                    "order by fechaalta desc) as ids " &
                                    "group by id_articulo) " &
                                    "as c on c.id_articulo=a.id_articulo " &
                                    "where i.id_sucursal='" & dtRow(0) & "' " &
                                    "and date(i.fechaalta)=date('" & fechavalidacion2 & "') and i.status=1 and a.id_tipoarticulo=1;")
                    Else
                        ' Path for branches whose venta flag is not 1 and that have no count on
                        ' D-1. It matches the type-8 script, except that type 20 movements mark
                        ' the starting snapshot and are left out of the movement sums. The offset
                        ' stays at 1 because nothing in this path changes it. Example: quantities
                        ' are taken as of D-1 and only movements dated D are summed.
                        reader = cnx.consulta("#INVENTARIO FISICO" & vbCrLf &
                                    "DROP TEMPORARY TABLE IF EXISTS `TablaInventariofisico`;" & vbCrLf &
                                     "CREATE TEMPORARY TABLE TablaInventariofisico AS (" & vbCrLf &
                                     "SELECT i.ID_ARTICULO, i.FISICO" & vbCrLf &
                                     "FROM inventariofisico i" & vbCrLf &
                                     "WHERE i.ID_SUCURSAL = '" & dtRow(0) & "' AND i.STATUS = 1 AND DATE(i.FECHAALTA) = DATE(DATE_ADD('" & fechavalidacion2 & "', interval -1 day))" & vbCrLf &
                                     ");ALTER TABLE TablaInventariofisico ADD INDEX TablaInventariofisico_ID_ARTICULO_idx (ID_ARTICULO);" & vbCrLf & vbCrLf &
                                     "/*COSTOS DE LOS ARTICULOS*/ " & vbCrLf &
                                     "DROP TEMPORARY TABLE IF EXISTS `TablaArticulosCostos`; " & vbCrLf &
                                     "CREATE TEMPORARY TABLE TablaArticulosCostos AS ( " & vbCrLf &
                                     "SELECT id_articulo, preciounitario, fechaalta  " & vbCrLf &
                                     "			FROM (SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA  " & vbCrLf &
                                     "                        FROM compraprecioarticulo " & vbCrLf &
                                     "                    where status in (1,2) and date(fechaalta) <= date('" & fechavalidacion2 & "') and PRECIOUNITARIO <> 0 " & vbCrLf &
                                     "                    order by fechaalta desc) as ids  " & vbCrLf &
                                     "			group by id_articulo " & vbCrLf &
                                     "); " & vbCrLf & vbCrLf &
                                     "/*FECHAS DE INVENTARIO INICIAL*/" & vbCrLf &
                                     "DROP TEMPORARY TABLE IF EXISTS `TablaFechaINVInicialArticulos`;" & vbCrLf &
                                     "CREATE TEMPORARY TABLE TablaFechaINVInicialArticulos AS (" & vbCrLf &
                                     "SELECT i.ID_ARTICULO,T.FECHAALTA" & vbCrLf &
                                     "FROM inventario i" & vbCrLf &
                                     "INNER JOIN (" & vbCrLf &
                                     "SELECT imd.id_articulo, MAX(i.FECHAALTA) fechaalta" & vbCrLf &
                                     "FROM inventariomovimiento i" & vbCrLf &
                                     "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbCrLf &
                                     "WHERE i.status = 1 AND imd.STATUS = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 20 AND i.ID_SUCURSAL = '" & dtRow(0) & "' AND date(i.fechaalta)<=date(date_add('" & fechavalidacion2 & "', interval -" & restarfechafinal & " day))" & vbCrLf &
                                     "GROUP BY ID_ARTICULO" & vbCrLf &
                                     "ORDER BY DATE(i.FECHAALTA) DESC) as T on T.id_articulo = i.ID_ARTICULO" & vbCrLf &
                                     "WHERE i.ID_SUCURSAL = '" & dtRow(0) & "'" & vbCrLf &
                                     ");" & vbCrLf & vbCrLf &
                                     "/*CANTIDADES DE INVENTARIO INICIAL*/" & vbCrLf &
                                     "DROP TEMPORARY TABLE IF EXISTS `TablaINVInicialArticulos`;" & vbCrLf &
                                     "CREATE TEMPORARY TABLE TablaINVInicialArticulos AS (" & vbCrLf &
                                     "SELECT imd.ID_ARTICULO,imd.CANTIDAD,DATE(imd.FECHAALTA) FECHAALTA,T.FECHAALTA FECHAALTAPERPETUO" & vbCrLf &
                                     "FROM inventariomovimiento i" & vbCrLf &
                                     "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbCrLf &
                                     "INNER JOIN inventario inv on inv.ID_ARTICULO = imd.ID_ARTICULO" & vbCrLf &
                                     "INNER JOIN TablaFechaINVInicialArticulos T ON T.ID_ARTICULO = imd.ID_ARTICULO AND DATE(T.FECHAALTA) = DATE(imd.FECHAALTA)" & vbCrLf &
                                     "WHERE i.status = 1  AND imd.STATUS = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 20 AND i.ID_SUCURSAL = '" & dtRow(0) & "' AND inv.ID_SUCURSAL = '" & dtRow(0) & "' AND inv.status = 1" & vbCrLf &
                                     ");ALTER TABLE TablaINVInicialArticulos ADD INDEX TablaINVInicialArticulos_ID_ARTICULO_FECHAALTA_idx (ID_ARTICULO,FECHAALTA);" & vbCrLf & vbCrLf &
                                     "/*MOVIMIENTOS DE INVENTARIO FILTRADOS POR UN ARTICULO*/" & vbCrLf &
                                     "DROP TEMPORARY TABLE IF EXISTS `TablaInventarioMovimiento`;" & vbCrLf &
                                     "CREATE TEMPORARY TABLE TablaInventarioMovimiento AS (" & vbCrLf &
                                     "select imd2.ID_ARTICULO,sum(imd2.cantidad) as cantidad,inventarioinicial" & vbCrLf &
                                     "		,compra,ventainterna,venta,tmi2.produccion as tipoproduccion" & vbCrLf &
                                     "        ,imd2.produccion,comprainterna,tmi2.ajuste,tipooperacion,traspaso" & vbCrLf &
                                     "        ,tmi2.conversion as tipoconversion,imd2.CONVERSION" & vbCrLf &
                                     "        ,tmi2.consumoarea,tmi2.MERMA" & vbCrLf &
                                     "from inventariomovimiento im2" & vbCrLf &
                                     "inner join inventariomovimientodetalle imd2 on (im2.id_inventariomovimiento = imd2.id_inventariomovimiento and im2.id_sucursal = imd2.id_sucursal)" & vbCrLf &
                                     "inner join tipomovimientoinventario tmi2 on (tmi2.id_tipomovimientoinventario = im2.id_tipomovimientoinventario)" & vbCrLf &
                                     "inner join TablaINVInicialArticulos T on T.id_articulo = imd2.ID_ARTICULO and imd2.fechaalta >= T.FECHAALTAPERPETUO AND im2.FECHAALTA >= T.FECHAALTAPERPETUO" & vbCrLf &
                                     "where imd2.status=1 and im2.status in (1,2) AND date(im2.fechaalta)>date(date_add('" & fechavalidacion2 & "', interval -" & restarfechafinal & " day)) AND date(im2.fechaalta)<=date('" & fechavalidacion2 & "') and im2.id_sucursal = '" & dtRow(0) & "' AND im2.ID_TIPOMOVIMIENTOINVENTARIO <> 20" & vbCrLf &
                                     "GROUP BY imd2.ID_ARTICULO,inventarioinicial" & vbCrLf &
                                     "		,compra,ventainterna,venta,tmi2.produccion" & vbCrLf &
                                     "        ,imd2.produccion,comprainterna,tmi2.ajuste,tipooperacion" & vbCrLf &
                                     "        ,tmi2.conversion,imd2.CONVERSION" & vbCrLf &
                                     "        ,tmi2.consumoarea,tmi2.MERMA" & vbCrLf &
                                     ");" & vbCrLf & vbCrLf &
                                     "SET @tipoarticulo = (select id_tipoarticulo from tipoarticulo where costo=1 and status=1 limit 1); " & vbCrLf & vbCrLf &
                                     "select '" & nombresucursal & "' as SUCURSAL, " & vbCrLf &
                                     "IFNULL(sum(IFNULL((select CantidadInventarioPorFecha2('" & dtRow(0) & "', " &
                                     "a.id_articulo, " &
                                     "date(date_add('" & fechavalidacion2 & "', interval -" & restarfechafinal & " day)))),0) " &
                                     "* ifnull(c.preciounitario, 0)),0) as total " & vbCrLf &
                                     " from inventario i " & vbCrLf &
                                     " inner join articulo a on (a.id_articulo=i.id_articulo) " & vbCrLf &
                                     "left join TablaArticulosCostos as c on c.id_articulo=a.id_articulo " & vbCrLf &
                                     " where i.id_sucursal='" & dtRow(0) & "' and i.status=1 " & vbCrLf &
                                     "and a.ID_TIPOARTICULO=@tipoarticulo;")
                    End If

                End If


                ' Inner handler for each branch. A failure while reading one branch's result is
                ' logged, and the loop moves on to the next branch instead of abandoning the whole
                ' section.
                Try
                    ' Each query ends in a select that yields one aggregate or constant row, so
                    ' one grid row is added per branch.
                    If reader.HasRows Then
                        While reader.Read
                            ' Adds the name, an empty column, the total and the marker 3 that the
                            ' summing loop looks for. A NULL total becomes 0. The format adds a
                            ' dollar sign, thousands grouping and two decimals. Example: under a
                            ' culture with comma grouping and point decimals, 1234.5 is shown as
                            ' $1,234.50.
                            DataGridCosto.Rows.Add(reader.GetValue(0), "", Format(If(reader.IsDBNull(1), 0D, reader.GetValue(1)), "$#,#0.00"), 3)
                        End While
                    End If
                    ' Released per branch, so the next branch's query starts from a closed reader
                    ' and connection.
                    reader.Close()
                    cnx.Desconectar()
                Catch ex As Exception
                    ' Logged under the label InventarioInicialPlanta, the same label the outer
                    ' handler uses.
                    cnx.Log(ex.Message, Me.Name, "InventarioInicialPlanta")
                    reader.Close()
                    cnx.Desconectar()
                End Try
            Next

            ' Scans every row in the grid, not only the ones added here, so any other row whose
            ' SUMA cell holds 3 is counted as well. The header and blank rows carry empty strings
            ' there and are skipped.
            For Each row In DataGridCosto.Rows
                If row.Cells("SUMA").Value IsNot DBNull.Value Then
                    ' A late-bound comparison, so the integer 3 written by Rows.Add matches the
                    ' string "3".
                    If row.Cells("SUMA").Value = "3" Then
                        If row.Cells("COSTO2").Value IsNot DBNull.Value Then
                            ' COSTO2 holds the formatted text written above and goes through CDec
                            ' before being added. If the conversion throws, the outer handler ends
                            ' the section before the total row is written.
                            costo2 = costo2 + CDec(row.cells("COSTO2").value)
                        End If
                    End If
                End If
            Next

            ' Blank spacer row. Its empty SUMA cell keeps it out of any scan for marker 3.
            DataGridCosto.Rows.Add("", "", "", "")
            ' Grand total, tagged 8 instead of 3, so a later scan for branch rows does not count
            ' it a second time.
            DataGridCosto.Rows.Add("INVENTARIO FINAL", "", Format(costo2, "$#,#0.00"), 8)

        Catch ex As Exception
            ' reader is still Nothing when the failure happens before the first valuation query,
            ' for example while loading SucursalTable, hence the check.
            If reader IsNot Nothing Then reader.Close()
            ' An error here ends the whole section. Rows already added stay in the grid, but the
            ' grand total row is not written.
            cnx.Log(ex.Message, Me.Name, "InventarioInicialPlanta")
        End Try
    End Sub
#End Region
End Class
