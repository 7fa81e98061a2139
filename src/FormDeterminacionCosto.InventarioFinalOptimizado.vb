' Builds the "INVENTARIO FINAL" section of DataGridCosto by valuing each filtered branch's stock
' on the chosen date at the latest unit cost on or before that date. One MySQL batch builds
' temporary tables in dependency order and ends with a SELECT that returns one total per branch.
' Those totals are added as grid rows marked 3. The method then sums every row marked 3 in the
' SUMA column into a closing total row. It reads and then disconnects the shared cnx connection.
Imports MySql.Data.MySqlClient
Partial Public Class FormDeterminacionCosto
    Inherits System.Windows.Forms.Form


#Region "FUNCIONES"
    ''' <summary>
    ''' fechaFin is expected as a date string MySQL can parse. It is embedded four times in the SQL
    ''' as both DATE(...) and plain string comparisons.
    ''' </summary>
    Private Sub InventarioFinalOptimizado(fechaFin As String)
        Dim query As String
        Dim dr As MySqlDataReader = Nothing
        Dim total As Decimal

        Try

            query = ""
            total = 0
            CrearDataTableArticulo()
            ' Header row for the section. The branch rows and the closing total follow it in the
            ' grid.
            DataGridCosto.Rows.Add("INVENTARIO FINAL:", "", "", "")
            ' Escaping keeps quotes in fechaFin from ending the SQL literals it is placed in. A
            ' Nothing value becomes an empty string rather than throwing.
            fechaFin = MySqlHelper.EscapeString(If(fechaFin, ""))
            ' The temporary tables exist only on the connection that created them, so every
            ' statement must run in this single batch. TMPSUCURSAL must be created first because
            ' every later table joins it. For cost, a price of 0 is ignored, and if two prices
            ' share the latest FECHAALTA the higher one wins. An article with no price gets 0 and
            ' adds nothing. Worked example: a prior-day physical count of 10, sales of 3,
            ' purchases of 5 and merma of 1 gives FISICOCALCULADO = 11.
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
SELECT c.id_articulo, MAX(c.preciounitario) preciounitario, MAX(c.fechaalta) fechaalta
			FROM compraprecioarticulo c
			INNER JOIN (SELECT ID_ARTICULO, MAX(FECHAALTA) FECHAALTA
                   FROM compraprecioarticulo
                    where status in (1,2) and date(fechaalta) <= date('" & fechaFin & "') and PRECIOUNITARIO <> 0
                    group by ID_ARTICULO) as ids ON ids.ID_ARTICULO = c.ID_ARTICULO AND ids.FECHAALTA = c.FECHAALTA
			where c.status in (1,2) and c.PRECIOUNITARIO <> 0
			group by c.id_articulo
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
AND DATE(im.fechaalta) = '" & fechaFin & "' AND im.status = 1 AND imd.status = 1);
ALTER TABLE TMPINVENTARIOMOVIMIENTOFINAL ADD INDEX (id_sucursal, id_articulo);

#INVENTARIO FISICO DE UN DIA ANTERIOR PARA CALCULAR EL DE LA FECHA SELECCIONADA
DROP TEMPORARY TABLE IF EXISTS `TMPINVENTARIOFISICOANT`;
CREATE TEMPORARY TABLE TMPINVENTARIOFISICOANT(
SELECT i.ID_SUCURSAL, i.ID_ARTICULO, i.FISICO
FROM inventariofisico i
INNER JOIN TMPSUCURSAL s ON s.ID_SUCURSAL = i.ID_SUCURSAL
INNER JOIN articulo a on a.ID_ARTICULO = i.ID_ARTICULO
WHERE DATE(i.fechaalta) = DATE_ADD(DATE('" & fechaFin & "'), INTERVAL - 1 DAY) AND i.status = 1 AND a.ID_TIPOARTICULO = 1  AND a.ID_TIPOARTICULO = 1
);
ALTER TABLE TMPINVENTARIOFISICOANT ADD INDEX (id_sucursal, id_articulo);

#MOVIMIENTOS DE INVENTARIO CABECERO FILTRADOS DE LA FECHA SELECCIONADA
DROP TEMPORARY TABLE IF EXISTS `TMPINVENTARIOMOVIMIENTOCAB`;
CREATE TEMPORARY TABLE TMPINVENTARIOMOVIMIENTOCAB(
SELECT im.id_inventariomovimiento, im.ID_SUCURSAL, im.ID_TIPOMOVIMIENTOINVENTARIO
FROM inventariomovimiento im
INNER JOIN TMPSUCURSAL s on s.ID_SUCURSAL = im.ID_SUCURSAL
where  DATE(im.fechaalta) = DATE('" & fechaFin & "') AND im.status = 1 AND im.id_tipomovimientoinventario IN (15,19,16,18,2,1,10,12,11,14,17));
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
            ' The reader exposes only the final SELECT: column 0 is the branch name and column 1
            ' is its summed value. Per article, the quantity is the type 8/20 movement CANTIDAD if
            ' one exists that day, otherwise FISICOCALCULADO, otherwise 0. For example, 11 units
            ' at 2.5 add 27.5 to the branch. An article with no prior-day physical count has no
            ' FISICOCALCULADO row, so it counts as 0 unless that movement exists.
            dr = cnx.consulta(query)
            If dr.HasRows Then
                While (dr.Read)

                    ' Branch rows arrive ordered by VENTA descending, then branch id. The value is
                    ' formatted as currency text, e.g. 1234.5 becomes "$1,234.50". The trailing 3
                    ' is the marker the summing loop below looks for.
                    DataGridCosto.Rows.Add(dr.GetValue(0), "", Format(dr.GetValue(1), "$#,#0.00"), 3)
                End While
            End If
            ' The reader is closed before disconnecting because it holds the connection open.
            dr.Close()
            cnx.Desconectar()

            ' The loop walks every grid row, including rows added before this method ran. Any row
            ' whose SUMA cell holds 3 therefore contributes to the total, not only the branch rows
            ' just written.
            For Each row In DataGridCosto.Rows
                If (Not row.Cells("SUMA").Value Is DBNull.Value) Then
                    If row.Cells("SUMA").Value = "3" Then
                        ' DBNull cells are skipped so that CDec is never applied to a null value.
                        If (Not row.Cells("COSTO2").Value Is DBNull.Value) Then
                            total = total + CDec(row.cells("COSTO2").value)
                        End If
                    End If
                End If
            Next

            ' A blank spacer row separates the branch lines from the closing total, which is
            ' marked 8 so that it is not picked up as a row to sum.
            DataGridCosto.Rows.Add("", "", "", "")
            DataGridCosto.Rows.Add("INVENTARIO FINAL", "", Format(total, "$#,#0.00"), 8)


        Catch ex As Exception
            ' On any failure the reader is closed if it was opened and the message is logged under
            ' this method's name. The exception is not rethrown, so the grid may keep the header
            ' and some branch rows without a closing total.
            If dr IsNot Nothing Then dr.Close()
            cnx.Log(ex.Message, Me.Name, "InventarioFinalOptimizado")
        End Try
    End Sub

#End Region
End Class
