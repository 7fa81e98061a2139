' Fills the order-fulfilment form's grid of pending orders and builds the SQL script that gathers
' the articles to supply for the chosen orders. MostrarFolios loads one grid row per sent,
' unfulfilled order from the branch in IDSucursal, with a checkbox column that chkTodos ticks or
' clears for every row at once. When Servidor is 1, it also lists branches due an automatic order
' today, as rows with folio 0. ConsultaOptimizada only returns a MySQL script: it merges the items
' of the given folios in temporary tables, adds stock and purchase cost, and selects one row per
' article, unit and range, ordered by area.
Partial Public Class FormSurtirPedido
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds grdFolios from scratch with the pending orders that can be supplied together with
    ''' the current one; which query runs depends on Servidor.
    ''' </summary>
    Sub MostrarFolios()
        Try
            grdFolios.Rows.Clear()
            grdFolios.ReadOnly = False
            Dim dtt As DataTable
            If Servidor = 1 Then
                Dim dia As String = ""
                ' Each weekday selects the spa column named after the previous day: Tuesday reads
                ' lunes and Monday reads domingo. Saturday and Sunday both read viernes, so no
                ' sabado column is ever used.
                Select Case Date.Now.DayOfWeek
                    Case DayOfWeek.Monday
                        dia = "domingo"
                    Case DayOfWeek.Tuesday
                        dia = "lunes"
                    Case DayOfWeek.Wednesday
                        dia = "martes"
                    Case DayOfWeek.Thursday
                        dia = "miercoles"
                    Case DayOfWeek.Friday
                        dia = "jueves"
                    Case DayOfWeek.Saturday
                        dia = "viernes"
                    Case 7, DayOfWeek.Sunday
                        dia = "viernes"
                End Select
                ' The first UNION part lists selling branches whose automatic-supply flag for that
                ' day is set. Each such branch must have no open, non-extra order to branch 16 or
                ' 17 created today or yesterday, and no active internal sale from 16 or 17 today;
                ' these rows carry folio 0 and blank order fields. The second part adds sent,
                ' unfulfilled orders from IDSucursal to PedidoPara, skipping IDPedido. dia is
                ' pasted into the column name, so it must be one of the names set above.
                dtt = cnx.DataTable("SELECT 0 AS FOLIO,
    s.ID_SUCURSAL AS ID_SUCURSAL,
    s.NOMBRE AS SUCURSAL,
    0 AS ID_SUCURSALPEDIDO,
            '' AS PEDIDOPARA,
            '' AS fecha,
            '' AS EXTRA,
           0 AS especial, 0 AS SUPERVISOR, 0 AS IDUNICO
FROM sucursal s
INNER JOIN surtido_pedidoautomatico spa ON spa.id_sucursal = s.id_sucursal
LEFT JOIN pedidosucursal ps ON ps.id_sucursal = s.id_sucursal AND ps.status = 1 AND ps.SURTIDO = 0 AND ps.EXTRA = 0 and ps.ID_SUCURSALPEDIDO IN (16,17) AND DATE(ps.FECHAALTA) IN (CURDATE(),'" & funciones.ConvertirFechaaMysql(Date.Now.AddDays(-1)) & "')
LEFT JOIN ventainterna v on v.id_sucursalventa = s.id_sucursal AND v.status = 1 and v.id_sucursal IN (16,17) AND DATE(v.fechaalta) = CURDATE()
WHERE ps.id_pedidosucursal Is NULL AND v.id_ventainterna IS NULL AND s.venta = 1 AND spa." & dia & " = 1
UNION ALL
SELECT FOLIO, ID_SUCURSAL, SUCURSAL, ID_SUCURSALPEDIDO, PEDIDOPARA, fecha, EXTRA, especial, SUPERVISOR, IDUNICO
FROM(
SELECT
    ID_PEDIDOSUCURSAL AS FOLIO,
    ps.ID_SUCURSAL AS ID_SUCURSAL,
    S.NOMBRE AS SUCURSAL,
    PS.ID_SUCURSALPEDIDO,
    SU.NOMBRE AS PEDIDOPARA,
    ps.fechaalta AS fecha,
    IF(EXTRA = 1, 'EXTRA', '') AS EXTRA,
            especial, ps.SUPERVISOR, ps.IDUNICO
FROM PEDIDOSUCURSAL ps
INNER JOIN sucursal s ON (ps.ID_SUCURSAL = s.ID_SUCURSAL)
INNER JOIN SUCURSAL SU ON (SU.ID_SUCURSAL = PS.ID_SUCURSALPEDIDO)
            WHERE ps.status = 1 And SURTIDO = 0 And ENVIADO = 1 AND PS.ID_SUCURSALPEDIDO = " & PedidoPara & " AND ps.ID_SUCURSAL = " & IDSucursal & " AND ID_PEDIDOSUCURSAL <> " & IDPedido & "
ORDER BY s.orden) T;")
            Else
                ' With no automatic-order rows, this lists only open, sent orders from IDSucursal
                ' that are addressed to ModuloVariablesGlobales.IDSucursal, again excluding
                ' IDPedido.
                dtt = cnx.DataTable(" select ID_PEDIDOSUCURSAL AS FOLIO,ps.ID_SUCURSAL as ID_SUCURSAL,S.NOMBRE as SUCURSAL,  PS.ID_SUCURSALPEDIDO,SU.NOMBRE AS PEDIDOPARA,ps.fechaalta as fecha,  IF(EXTRA=1,'EXTRA','') AS EXTRA, especial, ps.SUPERVISOR, ps.IDUNICO from PEDIDOSUCURSAL ps   inner join sucursal s on (ps.ID_SUCURSAL = s.ID_SUCURSAL)   INNER JOIN SUCURSAL SU on (SU.ID_SUCURSAL = PS.ID_SUCURSALPEDIDO)  WHERE ps.status = 1  and SURTIDO = 0 AND ENVIADO=1 and su.ID_SUCURSAL=" & ModuloVariablesGlobales.IDSucursal & " AND ps.ID_SUCURSAL = " & IDSucursal & " AND ID_PEDIDOSUCURSAL <> " & IDPedido & " order by s.orden;")
            End If
            If dtt.Rows.Count > 0 Then
                For d = 0 To dtt.Rows.Count - 1
                    ' Only FOLIO, ID_SUCURSAL, SUCURSAL, SUPERVISOR and IDUNICO reach the grid.
                    ' The first value starts the checkbox unticked and the fifth cell is filled
                    ' with 0.
                    grdFolios.Rows.Add(0, dtt.Rows(d)("FOLIO"), dtt.Rows(d)("ID_SUCURSAL"), dtt.Rows(d)("SUCURSAL"), 0, dtt.Rows(d)("SUPERVISOR"), dtt.Rows(d)("IDUNICO"))
                Next
            End If
            ' The whole grid was made editable at the start, so locking these identifying columns
            ' after filling leaves the checkbox and the other cells editable.
            grdFolios.Columns("ID_SUCURSAL").ReadOnly = True
            grdFolios.Columns("ID_PEDIDOSUCURSAL").ReadOnly = True
            grdFolios.Columns("SUCURSAL").ReadOnly = True
            funciones.AlternarColoresGrid(grdFolios)
        Catch ex As Exception
            ' A failure is only logged, and the grid keeps whatever rows were added before it.
            cnx.Log(ex.Message, Me.Name, "MostrarFolios")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the state of chkTodos into the CHK cell of every grid row, so ticking it selects all
    ''' listed folios and clearing it deselects them.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If chkTodos.Checked Then
            For i = 0 To grdFolios.RowCount - 1
                grdFolios.Rows(i).Cells("CHK").Value = True
            Next
        Else
            For i = 0 To grdFolios.RowCount - 1
                grdFolios.Rows(i).Cells("CHK").Value = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds and returns the script text without running it. The temporary tables and user
    ''' variables exist per session, so the caller must run the script as one multi-statement batch
    ''' on a single connection. Folios and FoliosCongelados are comma-separated order ids placed
    ''' inside IN (...), so each must hold at least one id. From FoliosCongelados, only articles
    ''' flagged CONGELADO are taken.
    ''' </summary>
    Private Function ConsultaOptimizada(ByVal Folios As String, ByVal PedidoPara As String, ByVal IDSucursal As String, ByVal Restriccion As String, ByVal FoliosCongelados As String) As String
        Dim Query As String = ""
        Try
            Dim CampoExistencia As String
            Dim ExisteMayor As String
            Dim CantidadInventario As String
            ' With Restriccion 1, each article's stock in the PedidoPara branch is computed for
            ' today through EXISTENCIA, and existemayor is 1 only when the requested total fits in
            ' that stock. Otherwise no stock is looked up: inventario echoes the row's own
            ' quantity through @cant, and existemayor is always 1.
            If Restriccion = 1 Then
                CampoExistencia = "@total:=(SELECT EXISTENCIA(@IDSUCURSAL, id_articulo, DATE(NOW()))) inventario"
                CantidadInventario = "ae.inventario"
                ExisteMayor = "IF(psd.TOTAL <= ae.inventario, 1, 0) AS existemayor"
            Else
                CampoExistencia = "0 inventario"
                CantidadInventario = "@cant inventario"
                ExisteMayor = "1 existemayor"
            End If
            ' @IDSUCURSAL takes PedidoPara and is the branch whose stock is read, while
            ' @IDSUCURSALPEDIDO takes IDSucursal, the branch the orders come from. Both UNION
            ' parts are summed again per article, unit and range: 3 units in normal folios plus 2
            ' of the same frozen article give cantidad 5. Whole quantities lose their decimals, so
            ' 3.000 becomes 3. A whole total that differs from rango times cantidad is replaced by
            ' that product: rango 12, cantidad 2 and total 20 yield 24.
            Query = "SET @IDSUCURSAL = " & PedidoPara & ";
SET @IDSUCURSALPEDIDO = " & IDSucursal & ";
DROP TABLE IF EXISTS `TablaArticulos`;
DROP TABLE IF EXISTS `TablaArticulosExistencia`;
DROP TABLE IF EXISTS `TablaArticulosPrecios`;

/*SE OBTIENEN LOS ARTICULOS DE LOS PEDIDOS*/
CREATE TEMPORARY TABLE TablaArticulos AS (
SELECT t.id_articulo,SUM(t.cantidad) cantidad, t.unidad,t.rango, SUM(t.TOTAL) total, t.NOMBRE, t.id_sucursalpedido, t.id_linea, t.SUPERVISOR, t.IDUNICO FROM (
SELECT psd.id_articulo,SUM(psd.cantidad) cantidad,psd.unidad,psd.rango, SUM(psd.TOTAL) total, a.NOMBRE, ps.id_sucursalpedido, a.id_linea, psd.SUPERVISOR, psd.IDUNICO
FROM pedidosucursal ps 
INNER JOIN pedidosucursaldetalle psd ON (psd.id_pedidosucursal = ps.id_pedidosucursal AND psd.id_sucursal = ps.id_sucursal and ps.supervisor = psd.supervisor and ps.IDUNICO = psd.IDUNICO)
INNER JOIN articulo a ON (a.id_articulo = psd.id_articulo)
WHERE ps.surtido = 0 AND psd.surtido = 0 and ps.id_pedidosucursal IN (" & Folios & ") AND ps.status = 1 and psd.status = 1 AND ps.id_sucursal = @IDSUCURSALPEDIDO AND psd.cantidad > 0
GROUP BY psd.id_articulo,psd.unidad,psd.rango
UNION ALL
SELECT psd.id_articulo,SUM(psd.cantidad) cantidad,psd.unidad,psd.rango, SUM(psd.TOTAL) total, a.NOMBRE, ps.id_sucursalpedido, a.id_linea, psd.SUPERVISOR, psd.IDUNICO
FROM pedidosucursal ps 
INNER JOIN pedidosucursaldetalle psd ON (psd.id_pedidosucursal = ps.id_pedidosucursal AND psd.id_sucursal = ps.id_sucursal and ps.supervisor = psd.supervisor and ps.IDUNICO = psd.IDUNICO)
INNER JOIN articulo a ON (a.id_articulo = psd.id_articulo)
WHERE ps.surtido = 0 AND psd.surtido = 0 and ps.id_pedidosucursal IN (" & FoliosCongelados & ") AND ps.status = 1 and psd.status = 1 AND ps.id_sucursal = @IDSUCURSALPEDIDO AND psd.cantidad > 0 AND a.CONGELADO = 1
GROUP BY psd.id_articulo,psd.unidad,psd.rango
) t
GROUP BY t.id_articulo,t.unidad,t.rango);
ALTER TABLE TablaArticulos ADD INDEX (id_articulo);

/*SE OBTIENE LA EXISTENCIA DE LOS ARTICULOS*/
CREATE TEMPORARY TABLE TablaArticulosExistencia AS (
SELECT DISTINCT id_articulo, " & CampoExistencia & "
FROM tablaArticulos);
ALTER TABLE TablaArticulosExistencia ADD INDEX (id_articulo);

/*SE OBTIENEN LOS PRECIOS DE COMPRAS DE LOS ARTICULOS*/
CREATE TEMPORARY TABLE TablaArticulosPrecios AS (
SELECT id_articulo, preciounitario, fechaalta
FROM (
SELECT c.id_articulo, c.PRECIOUNITARIO, c.FECHAALTA
FROM TablaArticulos a
INNER JOIN compraprecioarticulo c ON c.ID_ARTICULO = a.id_articulo
WHERE status = 1 AND DATE(fechaalta) <= NOW() ORDER BY fechaalta DESC) AS ids
GROUP BY id_articulo);
ALTER TABLE TablaArticulosPrecios ADD INDEX (id_articulo);

SELECT 
    IFNULL(CONCAT(id_rangoetiqueta, '-', r.id_articulo),
            0) AS Etiqueta,
    psd.id_articulo,
    LPAD(area, 3, '0') AS area,
    IF(i.id_sucursal IS NULL,
        CONCAT(psd.nombre, ': NO EXISTE EN INVENTARIO'),
        psd.nombre) AS nombre,
    @cant :=IF(MOD(psd.cantidad, 1) > 0,
               CONCAT(psd.cantidad, ''),
               TRUNCATE(psd.cantidad, 0)) AS cantidad,
    psd.unidad,
    psd.rango,
    IF(MOD(total, 1) > 0,
        CONCAT(total, ''),
        TRUNCATE(IF(total <> (psd.rango * psd.cantidad),
                (psd.rango * psd.cantidad),
                psd.total),
            0)) total,
    IF(i.id_sucursal IS NULL, 0, 1) AS existe,
    " & CantidadInventario & ",
    " & ExisteMayor & ",
    IFNULL(c.preciounitario, 0) AS costo
   ,psd.SUPERVISOR, psd.IDUNICO
FROM TablaArticulos psd
INNER JOIN TablaArticulosExistencia ae ON ae.id_articulo = psd.id_articulo
INNER JOIN linea l ON (l.id_linea = psd.id_linea)
INNER JOIN area ar ON (ar.id_area = l.id_area)
LEFT JOIN rangoetiqueta r ON psd.id_articulo = r.id_articulo AND r.id_tipoetiqueta = 2
LEFT JOIN inventario i ON (i.id_articulo = psd.id_articulo AND i.id_sucursal = psd.id_sucursalpedido)
LEFT JOIN TablaArticulosPrecios AS c ON c.id_articulo = psd.id_articulo
ORDER BY ar.id_area;

DROP TABLE IF EXISTS `TablaArticulos`;
DROP TABLE IF EXISTS `TablaArticulosExistencia`;
DROP TABLE IF EXISTS `TablaArticulosPrecios`;"

            Return Query
        Catch ex As Exception
            ' After logging, whatever Query held is returned, which is the empty string if the
            ' failure came before it was assigned.
            cnx.Log(ex.Message, Me.Name, "ConsultaOptimizada")
            Return Query
        End Try
    End Function
End Class
