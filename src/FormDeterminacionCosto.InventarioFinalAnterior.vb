' Adds the closing-inventory section to DataGridCosto: a header row, one valued row per active
' branch, a blank spacer and a grand-total row. For each branch it picks one of three SQL queries
' run through cnx. Branches whose venta flag is 1, or that have a physical count on the end date,
' are valued from that count. The others get a multi-statement batch that values calculated stock
' as of the day before. Each branch row is tagged 3 so a second pass can add up the tagged rows,
' and the total row carries 8. Errors are logged through cnx.Log under "InventarioFinal" instead
' of being raised.
Imports MySql.Data.MySqlClient

Partial Public Class FormDeterminacionCosto
    Inherits System.Windows.Forms.Form

    Private Sub InventarioFinalAnterior(ByVal fecha1 As String, ByVal fecha2 As String)
        Dim cadena, fechaFin As String
        Dim fechaInicio As String = ""
        fechaFin = ""
        cadena = ""
        Dim lector As MySqlDataReader
        Dim total As Decimal
        total = 0
        ' Declared as Object, so fila(0), fila(1) and fila(2) and the later grid cell accesses are
        ' late-bound.
        Dim fila As Object
        Dim renglon As Object
        Try
            fechaInicio = fecha1
            ' fechaFin is pasted inside quoted SQL literals in every query below. A Nothing fecha2
            ' becomes an empty string, and escaping keeps a quote in the value from closing the
            ' literal early.
            fechaFin = MySqlHelper.EscapeString(If(fecha2, ""))
            ' The header row is added before any branch rows, so the section reads header,
            ' branches, spacer, total.
            DataGridCosto.Rows.Add("INVENTARIO FINAL:", "", "", "")
            ' Overwrites the form-level SucursalTable. It lists active branches except ids 1, 24,
            ' 23 and 22, with venta = 1 branches first and ties broken by id. Column 0 is the id,
            ' 1 the name and 2 the venta flag tested below.
            SucursalTable = cnx.DataTable("select id_sucursal,nombre,venta from sucursal where status = 1 and id_sucursal not in (1,24,23,22) order by venta desc, id_sucursal asc;")
            For Each fila In SucursalTable.Rows
                ' Branches with venta = 1 are always valued from the physical count dated exactly
                ' fechaFin. If no count exists that day, SUM over no rows gives a single row with
                ' a NULL total.
                If fila(2) = 1 Then
                    ' Values each counted article of type 1 at a purchase price dated on or before
                    ' fechaFin. The price subquery is sorted newest first and grouped so each
                    ' article joins to one price row. Articles with no price count as 0 through
                    ' ifnull, so they add nothing. For example, fisico 10 at price 2.50 adds 25.00
                    ' to the branch total.
                    lector = cnx.consulta("select '" & MySqlHelper.EscapeString(fila(1).ToString()) & "' as SUCURSAL, " &
                        "sum(ifnull(i.fisico,0) * ifnull(c.preciounitario,0)) as total " &
                        "from inventariofisico i " &
                        "inner join articulo a on a.id_articulo=i.id_articulo " &
                        "left join (SELECT id_articulo, preciounitario, fechaalta " &
                        "FROM ( " &
                        "SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA " &
                        "FROM compraprecioarticulo where status=1 " &
                        "and date(fechaalta) <= '" & fechaFin & "' " &
                        "order by fechaalta desc) as ids " &
                        "group by id_articulo) " &
                        "as c on c.id_articulo=a.id_articulo " &
                        "where i.id_sucursal='" & fila(0) & "' " &
                        "and date(i.fechaalta)='" & fechaFin & "' and i.status=1 and a.id_tipoarticulo=1;")
                Else
                    ' devolverRegistro is used as a yes/no test of whether at least one active
                    ' physical count exists for this branch on fechaFin. When one exists, the same
                    ' count-based query as the venta branches is used.
                    If cnx.devolverRegistro(Me.Name, "select id_inventariofisico from inventariofisico where id_sucursal='" & fila(0) & "' and date(fechaalta)='" & fechaFin & "' and status=1 limit 1") Then
                        lector = cnx.consulta("select '" & MySqlHelper.EscapeString(fila(1).ToString()) & "' as SUCURSAL, " &
                            "sum(ifnull(i.fisico,0) * ifnull(c.preciounitario,0)) as total " &
                            "from inventariofisico i " &
                            "inner join articulo a on a.id_articulo=i.id_articulo " &
                            "left join (SELECT id_articulo, preciounitario, fechaalta " &
                            "FROM ( " &
                            "SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA " &
                            "FROM compraprecioarticulo where status=1 " &
                            "and date(fechaalta) <= '" & fechaFin & "' " &
                            "order by fechaalta desc) as ids " &
                            "group by id_articulo) " &
                            "as c on c.id_articulo=a.id_articulo " &
                            "where i.id_sucursal='" & fila(0) & "' " &
                            "and date(i.fechaalta)='" & fechaFin & "' and i.status=1 and a.id_tipoarticulo=1;")
                    Else
                        ' With no count that day, this batch works entirely as of one day before
                        ' fechaFin. Each temporary table is dropped before being created so a
                        ' rerun on the same connection does not fail. TablaArticulosCostos holds
                        ' one purchase price per article. TablaFechaINVInicialArticulos holds each
                        ' stocked article's latest type-20 movement date at this branch.
                        ' TablaINVInicialArticulos holds the quantities from those movements and
                        ' is indexed on (ID_ARTICULO, FECHAALTA). TablaInventarioMovimiento sums
                        ' later movements other than type 8 by movement-type flags. The last
                        ' statement multiplies CantidadInventarioPorFecha2 by the price for
                        ' articles of the first active costo type.
                        lector = cnx.consulta("/*COSTOS DE LOS ARTICULOS*/ " & vbCrLf &
                            "DROP TEMPORARY TABLE IF EXISTS `TablaArticulosCostos`; " & vbCrLf &
                            "CREATE TEMPORARY TABLE TablaArticulosCostos AS ( " & vbCrLf &
                            "SELECT id_articulo, preciounitario, fechaalta  " & vbCrLf &
                            vbTab & vbTab & vbTab & "FROM (SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA  " & vbCrLf &
                            "                        FROM compraprecioarticulo " & vbCrLf &
                            "                    where status=1 and date(fechaalta) <= date(date_add('" & fechaFin & "', interval -1 day))  " & vbCrLf &
                            "                    order by fechaalta desc) as ids  " & vbCrLf &
                            vbTab & vbTab & vbTab & "group by id_articulo " & vbCrLf &
                            "); " & vbCrLf &
                            vbCrLf &
                            "/*FECHAS DE INVENTARIO INICIAL*/" & vbCrLf &
                            "DROP TEMPORARY TABLE IF EXISTS `TablaFechaINVInicialArticulos`;" & vbCrLf &
                            "CREATE TEMPORARY TABLE TablaFechaINVInicialArticulos AS (" & vbCrLf &
                            "SELECT i.ID_ARTICULO,T.FECHAALTA" & vbCrLf &
                            "FROM inventario i" & vbCrLf &
                            "INNER JOIN (" & vbCrLf &
                            "SELECT imd.id_articulo, MAX(DATE(i.FECHAALTA)) fechaalta" & vbCrLf &
                            "FROM inventariomovimiento i" & vbCrLf &
                            "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbCrLf &
                            "WHERE i.status = 1 AND imd.STATUS = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 20 AND i.ID_SUCURSAL = '" & fila(0) & "' AND date(i.fechaalta)<=date(date_add('" & fechaFin & "', interval -1 day))" & vbCrLf &
                            "GROUP BY ID_ARTICULO" & vbCrLf &
                            "ORDER BY DATE(i.FECHAALTA) DESC) as T on T.id_articulo = i.ID_ARTICULO" & vbCrLf &
                            "WHERE i.ID_SUCURSAL = '" & fila(0) & "'" & vbCrLf &
                            ");" & vbCrLf &
                            vbCrLf &
                            "/*CANTIDADES DE INVENTARIO INICIAL*/" & vbCrLf &
                            "DROP TEMPORARY TABLE IF EXISTS `TablaINVInicialArticulos`;" & vbCrLf &
                            "CREATE TEMPORARY TABLE TablaINVInicialArticulos AS (" & vbCrLf &
                            "SELECT imd.ID_ARTICULO,imd.CANTIDAD,DATE(imd.FECHAALTA) FECHAALTA" & vbCrLf &
                            "FROM inventariomovimiento i" & vbCrLf &
                            "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbCrLf &
                            "INNER JOIN inventario inv on inv.ID_ARTICULO = imd.ID_ARTICULO" & vbCrLf &
                            "INNER JOIN TablaFechaINVInicialArticulos T ON T.ID_ARTICULO = imd.ID_ARTICULO AND DATE(T.FECHAALTA) = DATE(imd.FECHAALTA)" & vbCrLf &
                            "WHERE i.status = 1  AND imd.STATUS = 1 AND i.ID_TIPOMOVIMIENTOINVENTARIO = 20 AND i.ID_SUCURSAL = '" & fila(0) & "' AND inv.ID_SUCURSAL = '" & fila(0) & "' AND inv.status = 1" & vbCrLf &
                            ");ALTER TABLE TablaINVInicialArticulos ADD INDEX TablaINVInicialArticulos_ID_ARTICULO_FECHAALTA_idx (ID_ARTICULO,FECHAALTA);" & vbCrLf &
                            vbCrLf &
                            "/*MOVIMIENTOS DE INVENTARIO FILTRADOS POR UN ARTICULO*/" & vbCrLf &
                            "DROP TEMPORARY TABLE IF EXISTS `TablaInventarioMovimiento`;" & vbCrLf &
                            "CREATE TEMPORARY TABLE TablaInventarioMovimiento AS (" & vbCrLf &
                            "select imd2.ID_ARTICULO,sum(imd2.cantidad) as cantidad,inventarioinicial" & vbCrLf &
                            vbTab & vbTab & ",compra,ventainterna,venta,tmi2.produccion as tipoproduccion" & vbCrLf &
                            "        ,imd2.produccion,comprainterna,tmi2.ajuste,tipooperacion" & vbCrLf &
                            "        ,tmi2.conversion as tipoconversion,imd2.CONVERSION" & vbCrLf &
                            "        ,tmi2.consumoarea,tmi2.MERMA" & vbCrLf &
                            "from inventariomovimiento im2" & vbCrLf &
                            "inner join inventariomovimientodetalle imd2 on (im2.id_inventariomovimiento = imd2.id_inventariomovimiento and im2.id_sucursal = imd2.id_sucursal)" & vbCrLf &
                            "inner join tipomovimientoinventario tmi2 on (tmi2.id_tipomovimientoinventario = im2.id_tipomovimientoinventario)" & vbCrLf &
                            "inner join TablaINVInicialArticulos T on T.id_articulo = imd2.ID_ARTICULO and date(imd2.fechaalta) >= date(T.FECHAALTA)" & vbCrLf &
                            "where imd2.status=1 and im2.status in (1,2) AND date(im2.fechaalta)<=date(date_add('" & fechaFin & "', interval -1 day)) and im2.id_sucursal = '" & fila(0) & "' AND im2.ID_TIPOMOVIMIENTOINVENTARIO <> 8" & vbCrLf &
                            "GROUP BY imd2.ID_ARTICULO,inventarioinicial" & vbCrLf &
                            vbTab & vbTab & ",compra,ventainterna,venta,tmi2.produccion" & vbCrLf &
                            "        ,imd2.produccion,comprainterna,tmi2.ajuste,tipooperacion" & vbCrLf &
                            "        ,tmi2.conversion,imd2.CONVERSION" & vbCrLf &
                            "        ,tmi2.consumoarea,tmi2.MERMA" & vbCrLf &
                            ");" & vbCrLf &
                            vbCrLf &
                            "SET @tipoarticulo = (select id_tipoarticulo from tipoarticulo where costo=1 and status=1 limit 1); " & vbCrLf &
                            vbCrLf &
                            "select '" & MySqlHelper.EscapeString(fila(1).ToString()) & "' as SUCURSAL, " & vbCrLf &
                            "sum((select CantidadInventarioPorFecha2('" & fila(0) & "', " &
                            "a.id_articulo, " &
                            "date(date_add('" & fechaFin & "', interval -1 day)))) " &
                            "* ifnull(c.preciounitario, 0)) as total " & vbCrLf &
                            " from inventario i " & vbCrLf &
                            " inner join articulo a on (a.id_articulo=i.id_articulo) " & vbCrLf &
                            "left join TablaArticulosCostos as c on c.id_articulo=a.id_articulo " & vbCrLf &
                            " where i.id_sucursal='" & fila(0) & "' and i.status=1 " & vbCrLf &
                            "and a.ID_TIPOARTICULO=@tipoarticulo;")
                    End If
                End If
                ' This inner handler lets a failure while reading one branch be logged and
                ' skipped, and the loop goes on to the next branch. An exception thrown by the
                ' query call itself reaches the outer handler instead, which ends the loop and
                ' skips the total rows.
                Try
                    If lector.HasRows Then
                        While lector.Read()
                            ' Each result row becomes a grid row holding the branch name, the
                            ' total formatted with the "$#,#0.00" pattern, and the marker 3. For
                            ' example, 12345.5 is shown as $12,345.50.
                            DataGridCosto.Rows.Add(lector.GetValue(0), "", Format(lector.GetValue(1), "$#,#0.00"), 3)
                        End While
                    End If
                    ' The reader is closed before cnx.Desconectar on both the success and the
                    ' error path, because every branch opens a new query.
                    lector.Close()
                    cnx.Desconectar()
                Catch exLector As Exception
                    cnx.Log(exLector.Message, Me.Name, "InventarioFinal")
                    lector.Close()
                    cnx.Desconectar()
                End Try
            Next
            ' Adds up every row currently in DataGridCosto whose SUMA cell is 3, not only the rows
            ' this method added. Blank cells are skipped so CDec never gets an empty string.
            For Each renglon In DataGridCosto.Rows
                If renglon.Cells("SUMA").Value IsNot DBNull.Value Then
                    ' The cell holds the integer 3 added earlier. Under late binding it is
                    ' compared with the string "3" by converting the string to a number.
                    If renglon.Cells("SUMA").Value = "3" Then
                        If renglon.Cells("COSTO2").Value IsNot DBNull.Value AndAlso Convert.ToString(renglon.Cells("COSTO2").Value) <> "" Then
                            total += CDec(renglon.cells("COSTO2").value)
                        End If
                    End If
                End If
            Next
            DataGridCosto.Rows.Add("", "", "", "")
            ' The total row is tagged 8 rather than 3, so a later pass over SUMA = 3 does not
            ' count this grand total again.
            DataGridCosto.Rows.Add("INVENTARIO FINAL", "", Format(total, "$#,#0.00"), 8)
        Catch ex As Exception
            ' Any exception outside the per-branch reader block lands here. It is only logged, so
            ' the grid keeps whatever rows had already been added.
            cnx.Log(ex.Message, Me.Name, "InventarioFinal")
        End Try
    End Sub
End Class
