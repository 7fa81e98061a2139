' Builds the opening and closing inventory-value sections of the DataGridCosto grid for a date,
' one row per result of a database query plus a total row. Each method escapes the date, runs a
' query through cnx, adds each returned row with an amount formatted as currency and a SUMA tag,
' closes the reader and disconnects, then rescans the grid. The rescan sums only rows whose tag
' matches its own section. The opening methods call Limpiar first, while
' InventarioFinalOptimizado2 does not, so the closing section is added below rows already in the
' grid and the tags keep the two totals apart.
Imports MySql.Data.MySqlClient
Partial Public Class FormDeterminacionCosto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the opening section from the SPPCOSTOS stored procedure for fechaInicio, and tags its
    ''' detail rows 1 and its total row 7.
    ''' </summary>
    Private Sub InventarioInicialOptimizado2(fechaInicio As String)
        Dim consulta As MySqlDataReader = Nothing
        Dim query As String

        Try
            query = ""
            Dim totalCosto As Decimal = 0

            CrearDataTableArticulo()
            ' Limpiar runs only in the opening methods, so an opening section always starts a
            ' fresh grid, and a later closing section is added under it.
            Limpiar()

            ' ENCABEZADO
            DataGridCosto.Rows.Add("INVENTARIO INICIAL:", "", "", "")

            ' consulta de los articulos
            fechaInicio = MySqlHelper.EscapeString(If(fechaInicio, ""))
            ' The escaped date is placed inside single quotes, so it must be text that MySQL
            ' accepts as a date. A null date becomes an empty string.
            query = "CALL SPPCOSTOS('" + fechaInicio + "');"

            consulta = cnx.consulta(query)

            If consulta.HasRows Then
                While consulta.Read
                    ' The first result column becomes the label and the second is formatted into
                    ' the COSTO position, for example 1234.5 gives "$1,234.50". The third position
                    ' stays empty, and the tag 1 marks the row for the total below.
                    DataGridCosto.Rows.Add(consulta.GetValue(0), Format(consulta.GetValue(1), "$#,#0.00"), "", 1)
                End While
            End If

            ' The reader is closed before Desconectar, so the connection is not released while the
            ' reader still holds it.
            consulta.Close()
            cnx.Desconectar()

            ' Every grid row is scanned, including the header and any earlier rows, so the SUMA
            ' check decides which rows are counted.
            For Each row In DataGridCosto.Rows
                If row.Cells("SUMA").Value IsNot DBNull.Value Then
                    ' Header and blank rows carry "" in SUMA and fail this test. Total rows carry
                    ' 7 or 8 and also fail, so only tag-1 detail rows are summed.
                    If row.Cells("SUMA").Value = "1" Then
                        If row.Cells("COSTO").Value IsNot DBNull.Value Then
                            ' COSTO holds the formatted currency text, so CDec converts it back to
                            ' a number before it is added.
                            totalCosto += CDec(row.cells("COSTO").value)
                        End If
                    End If
                End If
            Next

            DataGridCosto.Rows.Add("", "", "", "")
            ' When the query returns no rows, nothing is summed and the total reads "$0.00".
            DataGridCosto.Rows.Add("INVENTARIO INICIAL", Format(totalCosto, "$#,#0.00"), "", 7)

        Catch ex As Exception
            ' Any failure is logged and not rethrown, so the grid may be left with a partial
            ' section and no total row.
            If consulta IsNot Nothing Then consulta.Close()
            cnx.Log(ex.Message, Me.Name, "InventarioInicialOptimizado")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the closing section from SPPCOSTOS for fechaFin. Amounts go in the COSTO2 position,
    ''' detail rows are tagged 3 and the total row is tagged 8.
    ''' </summary>
    Private Sub InventarioFinalOptimizado2(fechaFin As String)
        Dim consulta As MySqlDataReader = Nothing
        Dim query As String

        Try
            query = ""
            Dim totalCosto As Decimal = 0

            ' No Limpiar call is made here, so the rows of an earlier opening section stay in the
            ' grid. Their tags of 1 and 7 keep them out of this section's total.
            CrearDataTableArticulo()
            ' encabezado
            DataGridCosto.Rows.Add("INVENTARIO FINAL:", "", "", "")

            ' consulta de los articulos
            fechaFin = MySqlHelper.EscapeString(If(fechaFin, ""))
            query = "CALL SPPCOSTOS('" + fechaFin + "');"

            consulta = cnx.consulta(query)

            If consulta.HasRows Then
                While consulta.Read
                    ' The amount is the third value, which is read back from COSTO2, so the
                    ' closing figures sit in a separate column from the opening ones.
                    DataGridCosto.Rows.Add(consulta.GetValue(0), "", Format(consulta.GetValue(1), "$#,#0.00"), 3)
                End While
            End If

            consulta.Close()
            cnx.Desconectar()

            ' In a grid holding opening rows (tag 1, COSTO) and closing rows (tag 3, COSTO2), only
            ' the tag-3 rows add to this total.
            For Each row In DataGridCosto.Rows
                If row.Cells("SUMA").Value IsNot DBNull.Value Then
                    If row.Cells("SUMA").Value = "3" Then
                        If row.Cells("COSTO2").Value IsNot DBNull.Value Then
                            totalCosto += CDec(row.cells("COSTO2").value)
                        End If
                    End If
                End If
            Next

            DataGridCosto.Rows.Add("", "", "", "")
            DataGridCosto.Rows.Add("INVENTARIO FINAL", "", Format(totalCosto, "$#,#0.00"), 8)

        Catch ex As Exception
            If consulta IsNot Nothing Then consulta.Close()
            cnx.Log(ex.Message, Me.Name, "InventarioFinalOptimizado")
        End Try
    End Sub
    ''' <summary>
    ''' Produces the same opening section as InventarioInicialOptimizado2, but builds the per-branch
    ''' value with an inline multi-statement script instead of the stored procedure.
    ''' </summary>
    Private Sub InventarioInicialOptimizado(fechaInicio As String)
        Dim consulta As MySqlDataReader = Nothing
        Dim query As String

        Try
            query = ""
            Dim totalCosto As Decimal = 0

            CrearDataTableArticulo()
            Limpiar()

            ' ENCABEZADO
            DataGridCosto.Rows.Add("INVENTARIO INICIAL:", "", "", "")

            ' consulta de los articulos
            fechaInicio = MySqlHelper.EscapeString(If(fechaInicio, ""))
            ' The script first builds session temporary tables for the active branches outside the
            ' listed IDs, and for each article's latest nonzero unit price on or before the date.
            ' It also collects the stock rows of active type-1 articles, the date's movements of
            ' types 8 and 20, the previous day's physical count, and the date's other movements.
            ' Each later table joins on the earlier ones, so the statements must run in this
            ' order. The final SELECT returns a branch name and its summed value, ordered by the
            ' VENTA column with highest first.
            query = "#SUCURSALES FILTRADAS
DROP TEMPORARY TABLE IF EXISTS `TMPSUCURSAL`;
CREATE TEMPORARY TABLE TMPSUCURSAL(
SELECT ID_SUCURSAL, NOMBRE, VENTA
FROM SUCURSAL
WHERE STATUS = 1 AND ID_SUCURSAL NOT IN (1,24,23,22,36,39));
ALTER TABLE TMPSUCURSAL ADD INDEX (ID_SUCURSAL);

#COSTOS DE LOS ARTICULOS
DROP TEMPORARY TABLE IF EXISTS `TablaArticulosCostos`;
CREATE TEMPORARY TABLE TablaArticulosCostos AS (
SELECT id_articulo, (SELECT p.PRECIOUNITARIO FROM compraprecioarticulo p WHERE p.ID_ARTICULO = ids.ID_ARTICULO AND p.status in (1,2) and date(p.fechaalta) <= date('" + fechaInicio + "') and p.PRECIOUNITARIO <> 0 ORDER BY p.fechaalta DESC LIMIT 1) AS preciounitario, MAX(fechaalta) AS fechaalta
			FROM (SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA
                   FROM compraprecioarticulo
                    where status in (1,2) and date(fechaalta) <= date('" + fechaInicio + "') and PRECIOUNITARIO <> 0
                    order by fechaalta desc) as ids
			group by id_articulo
);

#INVENTARIO DE SUCURSALES FILTRADO
DROP TEMPORARY TABLE IF EXISTS `TMPINVENTARIO`;
CREATE TEMPORARY TABLE TMPINVENTARIO(
SELECT i.ID_SUCURSAL, s.NOMBRE SUCURSAL, s.VENTA, i.ID_ARTICULO, a.NOMBRE, IFNULL(c.preciounitario,0) preciounitario
FROM inventario i
INNER JOIN TMPSUCURSAL s ON s.ID_SUCURSAL = i.ID_SUCURSAL
INNER JOIN articulo a on a.ID_ARTICULO = i.ID_ARTICULO
LEFT JOIN TablaArticulosCostos c on c.id_articulo = i.id_articulo
WHERE i.STATUS = 1 AND a.STATUS = 1  AND a.ID_TIPOARTICULO = 1);
ALTER TABLE TMPINVENTARIO ADD INDEX (ID_SUCURSAL,id_articulo);

#PERPETUO DE LA FECHA SELECCIONADA
DROP TEMPORARY TABLE IF EXISTS `TMPINVENTARIOMOVIMIENTOFINAL`;
CREATE TEMPORARY TABLE TMPINVENTARIOMOVIMIENTOFINAL(
SELECT imd.id_articulo,imd.CANTIDAD, im.id_sucursal
FROM inventariomovimiento im
INNER JOIN inventariomovimientodetalle imd ON imd.id_inventariomovimiento = im.id_inventariomovimiento AND imd.id_inventariomovimientosucursal = im.id_sucursal
INNER JOIN TMPSUCURSAL s on s.ID_SUCURSAL = im.ID_SUCURSAL
            WHERE im.ID_TIPOMOVIMIENTOINVENTARIO in (8,20)
AND DATE(im.fechaalta) = '" + fechaInicio + "' AND im.status = 1 AND imd.status = 1);
ALTER TABLE TMPINVENTARIOMOVIMIENTOFINAL ADD INDEX (id_sucursal, id_articulo);

#INVENTARIO FISICO DE UN DIA ANTERIOR PARA CALCULAR EL DE LA FECHA SELECCIONADA
DROP TEMPORARY TABLE IF EXISTS `TMPINVENTARIOFISICOANT`;
CREATE TEMPORARY TABLE TMPINVENTARIOFISICOANT(
SELECT i.ID_SUCURSAL, i.ID_ARTICULO, i.FISICO
FROM inventariofisico i
INNER JOIN TMPSUCURSAL s ON s.ID_SUCURSAL = i.ID_SUCURSAL
INNER JOIN articulo a on a.ID_ARTICULO = i.ID_ARTICULO
WHERE DATE(i.fechaalta) = DATE_ADD(DATE('" + fechaInicio + "'), INTERVAL - 1 DAY) AND i.status = 1 AND a.ID_TIPOARTICULO = 1  AND a.ID_TIPOARTICULO = 1
);
ALTER TABLE TMPINVENTARIOFISICOANT ADD INDEX (id_sucursal, id_articulo);

#MOVIMIENTOS DE INVENTARIO CABECERO FILTRADOS DE LA FECHA SELECCIONADA
DROP TEMPORARY TABLE IF EXISTS `TMPINVENTARIOMOVIMIENTOCAB`;
CREATE TEMPORARY TABLE TMPINVENTARIOMOVIMIENTOCAB(
SELECT im.id_inventariomovimiento, im.ID_SUCURSAL, im.ID_TIPOMOVIMIENTOINVENTARIO
FROM inventariomovimiento im
INNER JOIN TMPSUCURSAL s on s.ID_SUCURSAL = im.ID_SUCURSAL
where  DATE(im.fechaalta) = DATE('" + fechaInicio + "') AND im.status = 1 AND im.id_tipomovimientoinventario IN (15,19,16,18,2,1,10,12,11,14,17));
ALTER TABLE TMPINVENTARIOMOVIMIENTOCAB ADD INDEX (id_inventariomovimiento, id_sucursal);

#MOVIMIENTOS DE INVENTARIO DETALLE FILTRADOS DE LA FECHA SELECCIONADA
DROP TEMPORARY TABLE IF EXISTS `TMPINVENTARIOMOVIMIENTODET`;
CREATE TEMPORARY TABLE TMPINVENTARIOMOVIMIENTODET(
SELECT im.id_inventariomovimiento, s.ID_SUCURSAL, imd.ID_INVENTARIOMOVIMIENTODETALLE, im.ID_TIPOMOVIMIENTOINVENTARIO, imd.ID_ARTICULO, imd.cantidad, imd.produccion, imd.conversion
FROM TMPSUCURSAL s
INNER JOIN TMPINVENTARIOMOVIMIENTOCAB im ON im.ID_SUCURSAL = s.ID_SUCURSAL
INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = im.ID_INVENTARIOMOVIMIENTO AND imd.ID_INVENTARIOMOVIMIENTOSUCURSAL = im.ID_SUCURSAL #AND i.ID_ARTICULO AND imd.ID_ARTICULO
WHERE imd.status = 1);

#CALCULO DEL INVENTARIO FISICO ANTERIOR CON LOS MOVIMIENTOS DE INVENTARIO DEL DIA SELECCIONADO
DROP TEMPORARY TABLE IF EXISTS `TMPFISICOCALCULADO`;
CREATE TEMPORARY TABLE TMPFISICOCALCULADO(
SELECT f.ID_SUCURSAL, f.ID_ARTICULO,
		IFNULL(f.FISICO,0) - IFNULL(T.VENTAS,0) + IFNULL(T.COMPRAS,0) + IFNULL(T.TRASPASOS_DE_ENTRADA,0) - IFNULL(T.TRASPASOS_DE_SALIDA,0) - IFNULL(T.MERMA,0) + IFNULL(T.PRODUCCION_AUMENTA,0) 
       - IFNULL(T.PRODUCCION_DESCUENTA,0) + IFNULL(T.CONVERSION_AUMENTA,0) - IFNULL(T.CONVERSION_DESCUENTA,0) + IFNULL(T.AJUSTE_AUMENTA,0) - IFNULL(T.AJUSTE_DESCUENTA,0) AS FISICOCALCULADO
FROM TMPINVENTARIOFISICOANT f
LEFT JOIN (
SELECT im.ID_SUCURSAL, im.ID_ARTICULO,
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 15 OR im.id_tipomovimientoinventario = 19 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'VENTAS',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 16 OR im.ID_TIPOMOVIMIENTOINVENTARIO = 18 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'COMPRAS',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 2 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'TRASPASOS_DE_ENTRADA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 1 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'TRASPASOS_DE_SALIDA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 10 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'MERMA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 12 AND im.produccion = 1 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'PRODUCCION_AUMENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 12 AND im.produccion = 0 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'PRODUCCION_DESCUENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 11 AND im.conversion = 0 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'CONVERSION_AUMENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 11 AND im.conversion = 1 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'CONVERSION_DESCUENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 14 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'AJUSTE_AUMENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 17 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'AJUSTE_DESCUENTA'
FROM TMPINVENTARIOMOVIMIENTODET im
GROUP BY im.ID_SUCURSAL, im.id_articulo) T ON T.ID_SUCURSAL = f.ID_SUCURSAL AND T.ID_ARTICULO = f.ID_ARTICULO);
ALTER TABLE TMPFISICOCALCULADO ADD INDEX (id_sucursal, id_articulo);

SELECT i.SUCURSAL,# i.ID_ARTICULO, i.NOMBRE, IFNULL(fin.CANTIDAD,IFNULL(f2.FISICOCALCULADO,0)) CANTIDAD, i.preciounitario,
SUM(ROUND(IFNULL(fin.CANTIDAD,IFNULL(f2.FISICOCALCULADO,0)) * i.preciounitario,4)) Total
FROM TMPINVENTARIO i
LEFT JOIN TMPINVENTARIOMOVIMIENTOFINAL fin ON fin.ID_SUCURSAL = i.ID_SUCURSAL AND fin.ID_ARTICULO = i.ID_ARTICULO
LEFT JOIN TMPFISICOCALCULADO f2 ON f2.ID_SUCURSAL = i.ID_SUCURSAL AND f2.ID_ARTICULO = i.ID_ARTICULO
GROUP BY i.ID_SUCURSAL
ORDER BY i.VENTA DESC, i.ID_SUCURSAL ASC;"

            ' The whole script is sent in a single call, so the temporary tables live on that one
            ' connection session until the final SELECT has read them.
            consulta = cnx.consulta(query)

            If consulta.HasRows Then
                While consulta.Read
                    ' Each branch row is tagged 1 like the stored-procedure version, so the
                    ' summing loop and the total row below work the same way.
                    DataGridCosto.Rows.Add(consulta.GetValue(0), Format(consulta.GetValue(1), "$#,#0.00"), "", 1)
                End While
            End If

            consulta.Close()
            cnx.Desconectar()

            For Each row In DataGridCosto.Rows
                If row.Cells("SUMA").Value IsNot DBNull.Value Then
                    If row.Cells("SUMA").Value = "1" Then
                        If row.Cells("COSTO").Value IsNot DBNull.Value Then
                            totalCosto += CDec(row.cells("COSTO").value)
                        End If
                    End If
                End If
            Next

            DataGridCosto.Rows.Add("", "", "", "")
            ' The total is the sum of the branch values added above, placed in the COSTO position
            ' with tag 7.
            DataGridCosto.Rows.Add("INVENTARIO INICIAL", Format(totalCosto, "$#,#0.00"), "", 7)

        Catch ex As Exception
            If consulta IsNot Nothing Then consulta.Close()
            cnx.Log(ex.Message, Me.Name, "InventarioInicialOptimizado")
        End Try
    End Sub
End Class
