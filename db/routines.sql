-- Stored functions and procedures the program calls, computed from the tables it writes.
-- Stock model: inventariomovimiento (header: branch id_sucursal, type, fechaalta, status) with
-- inventariomovimientodetalle (article, cantidad; produccion = 1 marks the increasing side of a
-- production, conversion = 1 the decreasing side of a conversion). A type with tipooperacion 1 adds,
-- 2 takes away, 3 (physical count) neither. inventariofisico holds the count at the close of a day.
USE lannenexadministrativo;
DELIMITER $$

-- +1 entry, -1 exit, 0 neither, for one detail row of a movement type.
CREATE FUNCTION SentidoMovimiento(tipo INT, prod INT, conv INT) RETURNS INT READS SQL DATA
BEGIN
  DECLARE p, c, op INT;
  SELECT produccion, conversion, tipooperacion INTO p, c, op FROM tipomovimientoinventario WHERE id_tipomovimientoinventario = tipo;
  RETURN CASE WHEN p = 1 THEN IF(prod = 1, 1, -1) WHEN c = 1 THEN IF(conv = 1, -1, 1)
              WHEN op = 1 THEN 1 WHEN op = 2 THEN -1 ELSE 0 END;
END$$

-- Net movement of an article at a branch between two days (inclusive); sentido 1 entries, -1 exits, 0 both signed.
CREATE FUNCTION MovimientoNeto(suc INT, art INT, fini DATE, ffin DATE, sentido INT) RETURNS DECIMAL(18,4) READS SQL DATA
BEGIN
  DECLARE r DECIMAL(18,4);
  SELECT SUM(IF(sentido = 0, s * d.cantidad, IF(s = sentido, d.cantidad, 0))) INTO r
  FROM (SELECT SentidoMovimiento(m.id_tipomovimientoinventario, d.produccion, d.conversion) s, d.cantidad
        FROM inventariomovimiento m
        JOIN inventariomovimientodetalle d ON d.id_inventariomovimiento = m.id_inventariomovimiento AND d.id_inventariomovimientosucursal = m.id_sucursal
        WHERE m.id_sucursal = suc AND d.id_articulo = art AND m.status = 1 AND d.status = 1
          AND DATE(m.fechaalta) BETWEEN fini AND ffin) d;
  RETURN IFNULL(r, 0);
END$$

CREATE FUNCTION EntradasInventario(suc INT, art INT, fini DATE, ffin DATE) RETURNS DECIMAL(18,4) READS SQL DATA
  RETURN MovimientoNeto(suc, art, fini, ffin, 1)$$

CREATE FUNCTION SalidasInventario(suc INT, art INT, fini DATE, ffin DATE) RETURNS DECIMAL(18,4) READS SQL DATA
  RETURN MovimientoNeto(suc, art, fini, ffin, -1)$$

-- Current stock as the program keeps it (inventario.existencia).
CREATE FUNCTION CantidadInventario(suc INT, art INT) RETURNS DECIMAL(18,4) READS SQL DATA
  RETURN IFNULL((SELECT SUM(existencia) FROM inventario WHERE id_sucursal = suc AND id_articulo = art AND status = 1), 0)$$

-- Book stock at the close of a day: every movement up to that day.
CREATE FUNCTION CantidadInventarioPorFecha(suc INT, art INT, fecha DATE) RETURNS DECIMAL(18,4) READS SQL DATA
  RETURN MovimientoNeto(suc, art, '1000-01-01', fecha, 0)$$

-- Stock at the close of a day from the last physical count on or before it plus the movements after it.
CREATE FUNCTION CantidadInventarioPorFecha2(suc INT, art INT, fecha DATE) RETURNS DECIMAL(18,4) READS SQL DATA
BEGIN
  DECLARE d DATE;
  DECLARE f DECIMAL(18,4);
  SELECT MAX(DATE(fechaalta)) INTO d FROM inventariofisico
   WHERE id_sucursal = suc AND id_articulo = art AND status IN (1, 2) AND DATE(fechaalta) <= fecha;
  IF d IS NULL THEN RETURN CantidadInventarioPorFecha(suc, art, fecha); END IF;
  SELECT SUM(fisico) INTO f FROM inventariofisico
   WHERE id_sucursal = suc AND id_articulo = art AND status IN (1, 2) AND DATE(fechaalta) = d;
  RETURN IFNULL(f, 0) + MovimientoNeto(suc, art, d + INTERVAL 1 DAY, fecha, 0);
END$$

CREATE FUNCTION Existencia(suc INT, art INT, fecha DATE) RETURNS DECIMAL(18,4) READS SQL DATA
  RETURN CantidadInventarioPorFecha2(suc, art, fecha)$$

-- Copies of a branch's movements in tmp_inventariomovimiento[detalle] for this session (FormProduccion drops them).
CREATE FUNCTION tmpTables(suc INT) RETURNS INT MODIFIES SQL DATA
BEGIN
  DROP TEMPORARY TABLE IF EXISTS tmp_inventariomovimiento, tmp_inventariomovimientodetalle;
  CREATE TEMPORARY TABLE tmp_inventariomovimiento AS SELECT * FROM inventariomovimiento WHERE id_sucursal = suc;
  CREATE TEMPORARY TABLE tmp_inventariomovimientodetalle AS SELECT * FROM inventariomovimientodetalle WHERE id_sucursal = suc;
  RETURN 1;
END$$

-- Splits a list into the session table split(cadena).
CREATE PROCEDURE SPLITCADENA(IN cadena TEXT, IN separador VARCHAR(10))
BEGIN
  DECLARE i INT DEFAULT 1;
  DROP TEMPORARY TABLE IF EXISTS split;
  CREATE TEMPORARY TABLE split (cadena VARCHAR(255));
  WHILE cadena IS NOT NULL AND i <= 1 + (CHAR_LENGTH(cadena) - CHAR_LENGTH(REPLACE(cadena, separador, ''))) / CHAR_LENGTH(separador) DO
    INSERT INTO split VALUES (TRIM(SUBSTRING_INDEX(SUBSTRING_INDEX(cadena, separador, i), separador, -1)));
    SET i = i + 1;
  END WHILE;
END$$

-- Bar codes of an article (opcion 2), in the column order of FormAltaArticulosCodigosBarra.dtArticulos.
CREATE PROCEDURE PCCODIGOBARRA(IN opcion INT, IN articulo INT, IN codigo VARCHAR(100), IN unidad INT, IN cant DECIMAL(18,4), IN estado INT, IN id INT)
BEGIN
  IF opcion = 2 THEN
    SELECT c.id_articulocodigobarra, c.id_articulo, c.codigobarra AS codigo, c.id_unidad, u.unidad, c.cantidad,
           c.compraexterna, c.comprainterna, c.ventaexterna, c.ventainterna, c.status, '1' AS guardado, '0' AS modificado
    FROM articulocodigobarra c LEFT JOIN unidad u ON u.id_unidad = c.id_unidad
    WHERE c.id_articulo = articulo ORDER BY c.id_articulocodigobarra;
  END IF;
END$$

-- Daily shortage per charged article (cobro = 1, the ones FormInventarioSucursalCompensa loads) of a branch over a
-- period: one column per day with count minus expected (previous count plus the day's movements), then FALTANTES and
-- COBRO, left for the form.
CREATE PROCEDURE PACInvCompensacion(IN fini DATE, IN ffin DATE, IN suc INT)
BEGIN
  DECLARE d DATE DEFAULT fini;
  DECLARE cols TEXT DEFAULT '';
  DROP TEMPORARY TABLE IF EXISTS TMPGRID;
  WHILE d <= ffin DO
    SET cols = CONCAT(cols, ', (SELECT SUM(f.fisico) FROM inventariofisico f WHERE f.id_sucursal = ', suc,
      ' AND f.id_articulo = a.id_articulo AND f.status IN (1,2) AND DATE(f.fechaalta) = ''', d, ''') - Existencia(', suc,
      ', a.id_articulo, ''', d - INTERVAL 1 DAY, ''') - MovimientoNeto(', suc, ', a.id_articulo, ''', d, ''', ''', d, ''', 0) AS `', d, '`');
    SET d = d + INTERVAL 1 DAY;
  END WHILE;
  SET @sqlcomp = CONCAT('CREATE TEMPORARY TABLE TMPGRID AS SELECT a.id_articulo AS ID_ARTICULO, a.clave AS CLAVE, a.nombre AS NOMBRE, ',
    'IFNULL((SELECT c.preciounitario FROM compraprecioarticulo c WHERE c.id_articulo = a.id_articulo AND c.preciounitario <> 0 ',
    'ORDER BY c.fechaalta DESC LIMIT 1), 0) AS COSTO, a.id_tipoarticulo AS ID_TIPO', cols,
    ', CAST(NULL AS DECIMAL(18,4)) AS FALTANTES, CAST(NULL AS CHAR(30)) AS COBRO FROM inventario i JOIN articulo a ON a.id_articulo = i.id_articulo ',
    'WHERE i.id_sucursal = ', suc, ' AND i.status = 1 AND a.status = 1 AND a.cobro = 1 ORDER BY a.nombre');
  PREPARE st FROM @sqlcomp;
  EXECUTE st;
  DEALLOCATE PREPARE st;
END$$

-- Articles chosen for the area cut (frmControlInventarioAreas): opcion 1-10 combines name (2,4,6,8,10),
-- line (3,4,7,8) and inventory type (5-8); diario keeps the articles counted every day.
CREATE PROCEDURE PACArtCorteDelDia(IN opcion INT, IN diario BOOLEAN, IN nombre VARCHAR(255), IN linea INT, IN tipoinv INT, IN area INT)
BEGIN
  DROP TEMPORARY TABLE IF EXISTS TMPARTCORTE;
  CREATE TEMPORARY TABLE TMPARTCORTE AS
  SELECT DISTINCT a.id_articulo, a.nombre FROM inventario i JOIN articulo a ON a.id_articulo = i.id_articulo
    LEFT JOIN tipoinventario t ON t.id_tipoinventario = a.id_tipoinventario
  WHERE i.id_sucursal = area AND i.status = 1 AND a.status = 1
    AND (NOT diario OR t.dias = 1)
    AND (opcion NOT IN (2, 4, 6, 8, 10) OR a.nombre LIKE CONCAT('%', nombre, '%'))
    AND (opcion NOT IN (3, 4, 7, 8) OR a.id_linea = linea)
    AND (opcion NOT IN (5, 6, 7, 8) OR a.id_tipoinventario = tipoinv);
END$$

-- Cut of the day for the articles of PACArtCorteDelDia: initial count (previous day), movements by kind,
-- expected final, count of the day (inventariofisico with the given status) and the difference.
CREATE PROCEDURE PACCorteDelDia(IN area INT, IN fecha DATE, IN estado INT, IN solodiferencias BOOLEAN)
BEGIN
  SELECT ID_ARTICULO, ARTICULO, INICIAL, COMPRA, VENTA, PA, PD, CD, CA, MERMA, AJUSTESUMA AS `A. SUMA`, AJUSTERESTA AS `A. RESTA`, FINAL, FISICO, DIFERENCIA FROM (
    SELECT x.*, x.INICIAL + x.COMPRA - x.VENTA + x.PA - x.PD - x.CD + x.CA - x.MERMA + x.AJUSTESUMA - x.AJUSTERESTA AS FINAL,
           x.FISICO - (x.INICIAL + x.COMPRA - x.VENTA + x.PA - x.PD - x.CD + x.CA - x.MERMA + x.AJUSTESUMA - x.AJUSTERESTA) AS DIFERENCIA
    FROM (
      SELECT t.id_articulo AS ID_ARTICULO, t.nombre AS ARTICULO,
        IFNULL((SELECT SUM(fisico) FROM inventariofisico WHERE id_sucursal = area AND id_articulo = t.id_articulo AND status = estado AND DATE(fechaalta) = fecha - INTERVAL 1 DAY), 0) AS INICIAL,
        IFNULL(SUM(IF(m.id_tipomovimientoinventario IN (16, 18), d.cantidad, 0)), 0) AS COMPRA,
        IFNULL(SUM(IF(m.id_tipomovimientoinventario IN (15, 19), d.cantidad, 0)), 0) AS VENTA,
        IFNULL(SUM(IF(m.id_tipomovimientoinventario = 12 AND d.produccion = 1, d.cantidad, 0)), 0) AS PA,
        IFNULL(SUM(IF(m.id_tipomovimientoinventario = 12 AND d.produccion = 0, d.cantidad, 0)), 0) AS PD,
        IFNULL(SUM(IF(m.id_tipomovimientoinventario = 11 AND d.conversion = 1, d.cantidad, 0)), 0) AS CD,
        IFNULL(SUM(IF(m.id_tipomovimientoinventario = 11 AND d.conversion = 0, d.cantidad, 0)), 0) AS CA,
        IFNULL(SUM(IF(m.id_tipomovimientoinventario = 10, d.cantidad, 0)), 0) AS MERMA,
        IFNULL(SUM(IF(m.id_tipomovimientoinventario = 14, d.cantidad, 0)), 0) AS AJUSTESUMA,
        IFNULL(SUM(IF(m.id_tipomovimientoinventario = 17, d.cantidad, 0)), 0) AS AJUSTERESTA,
        IFNULL((SELECT SUM(fisico) FROM inventariofisico WHERE id_sucursal = area AND id_articulo = t.id_articulo AND status = estado AND DATE(fechaalta) = fecha), 0) AS FISICO
      FROM TMPARTCORTE t
      LEFT JOIN inventariomovimientodetalle d ON d.id_articulo = t.id_articulo AND d.id_sucursal = area AND d.status = 1
      LEFT JOIN inventariomovimiento m ON m.id_inventariomovimiento = d.id_inventariomovimiento AND m.id_sucursal = d.id_inventariomovimientosucursal
           AND m.status = 1 AND DATE(m.fechaalta) = fecha
      GROUP BY t.id_articulo, t.nombre) x) y
  WHERE NOT solodiferencias OR DIFERENCIA <> 0 ORDER BY ARTICULO;
END$$

-- Daily cash cut of every selling branch (FormCorteDiario reads the 20 columns by position). Advances for
-- special orders holding article 598 (rollo) count as rollo, the others as events; card is tipopagoventa 2.
-- No commission rate is kept for the delivery platform, so its commission columns are 0.
CREATE PROCEDURE CorteDelDia(IN fecha DATE)
BEGIN
  DROP TEMPORARY TABLE IF EXISTS TMPANTICIPOS;
  CREATE TEMPORARY TABLE TMPANTICIPOS AS SELECT an.id_sucursal, an.id_tipopagoventa, an.anticipo,
    EXISTS (SELECT 1 FROM pedidoespecialdetalle pd WHERE pd.id_pedidoespecial = an.id_pedidoespecial
            AND pd.id_pedidoespecialsucursal = an.id_pedidoespecialsucursal AND pd.id_articulo = 598 AND pd.status = 1) AS rollo
    FROM anticipos an WHERE an.status = 1 AND DATE(an.fechaalta) = fecha;
  SELECT NUM, SUCURSAL, VENTA, CORTESIAS, VENTA - CORTESIAS AS VENTAREAL, SOBRANTE, FALTANTE, GASTOS, TARJETA,
    RAPPIEFECTIVO, 0 AS RAPPIEFECTIVOCOMISION, RAPPITARJETA, 0 AS RAPPITARJETACOMISION,
    EVENTOEFECTIVO, EVENTOTARJETA, EVENTOEFECTIVO - EVENTOTARJETA AS EVENTOEFECTIVOTARJETA,
    ROLLOEFECTIVO, ROLLOTARJETA, ROLLOEFECTIVO - ROLLOTARJETA AS ROLLOEFECTIVOTARJETA,
    VENTA - CORTESIAS + SOBRANTE - FALTANTE - GASTOS - TARJETA - RAPPITARJETA + EVENTOEFECTIVO + ROLLOEFECTIVO AS TOTAL
  FROM (SELECT s.id_sucursal AS NUM, s.nombre AS SUCURSAL,
    IFNULL((SELECT SUM(v.pagototal) FROM venta v WHERE v.id_sucursal = s.id_sucursal AND v.status = 1 AND DATE(v.fechaalta) = fecha), 0) AS VENTA,
    IFNULL((SELECT SUM(v.pagototal) FROM venta v WHERE v.id_sucursal = s.id_sucursal AND v.status = 1 AND v.id_tipoventa = 6 AND DATE(v.fechaalta) = fecha), 0) AS CORTESIAS,
    IFNULL((SELECT SUM(f.cantidad) FROM faltante f WHERE f.id_sucursalfaltante = s.id_sucursal AND f.status = 1 AND f.sobrante = 1 AND DATE(f.fechafaltante) = fecha), 0) AS SOBRANTE,
    IFNULL((SELECT SUM(f.cantidad) FROM faltante f WHERE f.id_sucursalfaltante = s.id_sucursal AND f.status = 1 AND f.sobrante = 0 AND DATE(f.fechafaltante) = fecha), 0) AS FALTANTE,
    IFNULL((SELECT SUM(g.gasto) FROM gastosucursal g WHERE g.id_sucursal = s.id_sucursal AND g.status = 1 AND DATE(g.fechaalta) = fecha), 0) AS GASTOS,
    IFNULL((SELECT SUM(p.importereal) FROM venta v JOIN ventadetallepago p ON p.id_venta = v.id_venta AND p.id_ventasucursal = v.id_sucursal
            WHERE v.id_sucursal = s.id_sucursal AND v.status = 1 AND p.status = 1 AND p.id_tipopagoventa = 2 AND DATE(v.fechaalta) = fecha), 0) AS TARJETA,
    IFNULL((SELECT SUM(v.pagototal) FROM venta v WHERE v.id_sucursal = s.id_sucursal AND v.status = 1 AND v.esrappi = 1 AND v.id_tipopagoventa <> 2 AND DATE(v.fechaalta) = fecha), 0) AS RAPPIEFECTIVO,
    IFNULL((SELECT SUM(v.pagototal) FROM venta v WHERE v.id_sucursal = s.id_sucursal AND v.status = 1 AND v.esrappi = 1 AND v.id_tipopagoventa = 2 AND DATE(v.fechaalta) = fecha), 0) AS RAPPITARJETA,
    IFNULL((SELECT SUM(IF(a.id_tipopagoventa <> 2 AND NOT a.rollo, a.anticipo, 0)) FROM TMPANTICIPOS a WHERE a.id_sucursal = s.id_sucursal), 0) AS EVENTOEFECTIVO,
    IFNULL((SELECT SUM(IF(a.id_tipopagoventa = 2 AND NOT a.rollo, a.anticipo, 0)) FROM TMPANTICIPOS a WHERE a.id_sucursal = s.id_sucursal), 0) AS EVENTOTARJETA,
    IFNULL((SELECT SUM(IF(a.id_tipopagoventa <> 2 AND a.rollo, a.anticipo, 0)) FROM TMPANTICIPOS a WHERE a.id_sucursal = s.id_sucursal), 0) AS ROLLOEFECTIVO,
    IFNULL((SELECT SUM(IF(a.id_tipopagoventa = 2 AND a.rollo, a.anticipo, 0)) FROM TMPANTICIPOS a WHERE a.id_sucursal = s.id_sucursal), 0) AS ROLLOTARJETA
  FROM sucursal s WHERE s.status = 1 AND s.venta = 1) c ORDER BY NUM;
  DROP TEMPORARY TABLE TMPANTICIPOS;
END$$

-- Totals of a branch's virtual cut sheet: surplus, shortage, card payments and the day's expenses (added to the global total).
CREATE PROCEDURE HojaCorteVirtualTotales(IN fecha DATE, IN suc INT)
BEGIN
  SELECT
    (SELECT IFNULL(SUM(cantidad), 0) FROM faltante WHERE id_sucursalfaltante = suc AND status = 1 AND sobrante = 1 AND DATE(fechafaltante) = fecha) AS SOBRANTE,
    (SELECT IFNULL(SUM(cantidad), 0) FROM faltante WHERE id_sucursalfaltante = suc AND status = 1 AND sobrante = 0 AND DATE(fechafaltante) = fecha) AS FALTANTE,
    (SELECT IFNULL(SUM(p.importereal), 0) FROM venta v JOIN ventadetallepago p ON p.id_venta = v.id_venta AND p.id_ventasucursal = v.id_sucursal
      WHERE v.id_sucursal = suc AND v.status = 1 AND p.status = 1 AND p.id_tipopagoventa = 2 AND DATE(v.fechaalta) = fecha) AS PAGOTARJETA,
    (SELECT IFNULL(SUM(gasto), 0) FROM gastosucursal WHERE id_sucursal = suc AND status = 1 AND DATE(fechaalta) = fecha) AS GASTOS;
END$$

-- Inventory value of every active branch on a day: stock (count plus later movements) times the last
-- purchase price up to that day (FormDeterminacionCosto.InventarioOptimizado: SUCURSAL, TOTAL).
CREATE PROCEDURE SPPCOSTOS(IN fecha DATE)
BEGIN
  SELECT s.nombre AS SUCURSAL,
    IFNULL((SELECT SUM(CantidadInventarioPorFecha2(i.id_sucursal, i.id_articulo, fecha) *
        IFNULL((SELECT c.preciounitario FROM compraprecioarticulo c WHERE c.id_articulo = i.id_articulo AND c.status IN (1, 2)
                AND c.preciounitario <> 0 AND DATE(c.fechaalta) <= fecha ORDER BY c.fechaalta DESC LIMIT 1), 0))
      FROM inventario i JOIN articulo a ON a.id_articulo = i.id_articulo JOIN tipoarticulo t ON t.id_tipoarticulo = a.id_tipoarticulo AND t.costo = 1
      WHERE i.id_sucursal = s.id_sucursal AND i.status = 1), 0) AS TOTAL
  FROM sucursal s WHERE s.status = 1 ORDER BY s.venta DESC, s.id_sucursal;
END$$

-- Budget of a branch for a day: the month's amount in presupuestos spread evenly over the month.
CREATE FUNCTION PresupuestoDia(suc INT, d DATE) RETURNS DECIMAL(18,4) READS SQL DATA
  RETURN IFNULL((SELECT ELT(MONTH(d), enero, febrero, marzo, abril, mayo, junio, julio, agosto, septiembre, octubre, noviembre, diciembre)
    FROM presupuestos WHERE id_sucursal = suc AND `año` = YEAR(d) AND status = 1 ORDER BY id_presupuesto DESC LIMIT 1), 0) / DAY(LAST_DAY(d))$$

-- Budget against sales per selling branch, month to date up to the given day; the last row holds the totals.
CREATE PROCEDURE PresupuestoVenta(IN fecha DATE)
BEGIN
  DECLARE ini DATE DEFAULT fecha - INTERVAL DAY(fecha) - 1 DAY;
  DROP TEMPORARY TABLE IF EXISTS TMPPRESUPUESTO;
  CREATE TEMPORARY TABLE TMPPRESUPUESTO AS
  SELECT s.id_sucursal AS ID_SUCURSAL, s.id_zona AS ID_ZONA, s.nombre AS SUCURSAL,
    PresupuestoDia(s.id_sucursal, fecha) * DAY(LAST_DAY(fecha)) AS PRESUPUESTO_MES,
    PresupuestoDia(s.id_sucursal, fecha) * DAY(fecha) AS PRESUPUESTO_AL_DIA,
    IFNULL((SELECT SUM(pagototal) FROM venta WHERE id_sucursal = s.id_sucursal AND status = 1 AND DATE(fechaalta) = fecha), 0) AS VENTA_DIA,
    IFNULL((SELECT SUM(pagototal) FROM venta WHERE id_sucursal = s.id_sucursal AND status = 1 AND DATE(fechaalta) BETWEEN ini AND fecha), 0) AS VENTA_AL_DIA
  FROM sucursal s WHERE s.status = 1 AND s.venta = 1;
  SELECT *, VENTA_AL_DIA - PRESUPUESTO_AL_DIA AS DIFERENCIA, IF(PRESUPUESTO_AL_DIA = 0, 0, VENTA_AL_DIA * 100 / PRESUPUESTO_AL_DIA) AS PORCENTAJE
  FROM TMPPRESUPUESTO
  UNION ALL
  SELECT NULL, NULL, 'TOTAL', SUM(PRESUPUESTO_MES), SUM(PRESUPUESTO_AL_DIA), SUM(VENTA_DIA), SUM(VENTA_AL_DIA),
    SUM(VENTA_AL_DIA) - SUM(PRESUPUESTO_AL_DIA), IF(SUM(PRESUPUESTO_AL_DIA) = 0, 0, SUM(VENTA_AL_DIA) * 100 / SUM(PRESUPUESTO_AL_DIA))
  FROM TMPPRESUPUESTO ORDER BY ID_SUCURSAL IS NULL, ID_SUCURSAL;
  DROP TEMPORARY TABLE TMPPRESUPUESTO;
END$$

-- Budget against sales of all selling branches per period (Friday to Thursday) of a month, with the
-- sales of the same days a year before.
CREATE PROCEDURE periodopresupuestoventa(IN mes INT, IN anio INT)
BEGIN
  DECLARE ini DATE DEFAULT MAKEDATE(anio, 1) + INTERVAL mes - 1 MONTH;
  DECLARE fin DATE DEFAULT LAST_DAY(MAKEDATE(anio, 1) + INTERVAL mes - 1 MONTH);
  DECLARE d DATE;
  DECLARE h DATE;
  DROP TEMPORARY TABLE IF EXISTS TMPPERIODOS;
  CREATE TEMPORARY TABLE TMPPERIODOS (PERIODO VARCHAR(40), PRESUPUESTO DECIMAL(18,2), VENTA DECIMAL(18,2), DIFERENCIA DECIMAL(18,2), VENTA_ANIO_ANTERIOR DECIMAL(18,2));
  SET d = ini;
  WHILE d <= fin DO
    SET h = LEAST(fin, d + INTERVAL (12 - DAYOFWEEK(d)) MOD 7 DAY);
    INSERT INTO TMPPERIODOS
    SELECT CONCAT(DATE_FORMAT(d, '%d/%m/%Y'), ' - ', DATE_FORMAT(h, '%d/%m/%Y')),
      IFNULL(SUM(PresupuestoDia(s.id_sucursal, d)), 0) * (DATEDIFF(h, d) + 1),
      IFNULL((SELECT SUM(v.pagototal) FROM venta v JOIN sucursal s2 ON s2.id_sucursal = v.id_sucursal AND s2.venta = 1
              WHERE v.status = 1 AND DATE(v.fechaalta) BETWEEN d AND h), 0), 0,
      IFNULL((SELECT SUM(v.pagototal) FROM venta v JOIN sucursal s2 ON s2.id_sucursal = v.id_sucursal AND s2.venta = 1
              WHERE v.status = 1 AND DATE(v.fechaalta) BETWEEN d - INTERVAL 1 YEAR AND h - INTERVAL 1 YEAR), 0)
    FROM sucursal s WHERE s.status = 1 AND s.venta = 1;
    SET d = h + INTERVAL 1 DAY;
  END WHILE;
  UPDATE TMPPERIODOS SET DIFERENCIA = VENTA - PRESUPUESTO;
  SELECT * FROM TMPPERIODOS WHERE PRESUPUESTO <> 0 OR VENTA <> 0 OR VENTA_ANIO_ANTERIOR <> 0;
  DROP TEMPORARY TABLE TMPPERIODOS;
END$$

-- Conversion pairs of a line with the stock of both articles at a branch (FormConversionGral).
CREATE PROCEDURE tableConversion(IN suc INT, IN linea INT)
BEGIN
  SELECT b.id_articulo AS ID_ARTICULOBASE, b.nombre AS PRODUCTOBASE, CantidadInventario(suc, b.id_articulo) AS EXISTENCIABASE,
    c.id_articulo AS ID_ARTICULOCONVERTIR, c.nombre AS PRODUCTOACONVERTIR, CantidadInventario(suc, c.id_articulo) AS EXISTENCIACONVERTIR,
    CAST(NULL AS DECIMAL(18,4)) AS CANTIDADBASE, CAST(NULL AS DECIMAL(18,4)) AS CANTIDADCONVERTIR,
    CAST(NULL AS DECIMAL(18,4)) AS MERMA, CAST(NULL AS DECIMAL(18,4)) AS RANGO
  FROM articuloconversion ac JOIN articulo b ON b.id_articulo = ac.id_articulo JOIN articulo c ON c.id_articulo = ac.id_articuloconvertir
  WHERE ac.status = 1 AND b.status = 1 AND (linea = 0 OR b.id_linea = linea) ORDER BY b.nombre, c.nombre;
END$$

-- Movements of bar-coded units by lot (tipo 1: the given lot, otherwise every lot), in two result sets.
-- codigos (the grid's rows under each article, keyed by columns 0 and 1 = id_lote, id_articulo; the Excel export
-- takes column 5 as the lot, columns 2 and 3 as the code's fields, column 6 is the quantity summed) and the
-- movements that the export writes beside each code (matched on column 0 with codigos' column 0: 2 from, 3 to,
-- 4 date, 6 quantity, 7 movement).
CREATE PROCEDURE RTrazabilidad(IN lote INT, IN tipo INT)
BEGIN
  SELECT cb.id_lote, cb.id_articulo, cb.codigo AS CODIGO, s.nombre AS SUCURSAL, d.id_codigobarra, cb.id_lote AS LOTE,
    d.cantidad AS CANTIDAD, t.tipo AS MOVIMIENTO, s2.nombre AS REFERENCIA, d.fechaalta AS FECHA, m.tabla AS TABLA, m.id_tabla AS FOLIO
  FROM inventariomovimientodetalle d
  JOIN inventariomovimiento m ON m.id_inventariomovimiento = d.id_inventariomovimiento AND m.id_sucursal = d.id_inventariomovimientosucursal
  JOIN tipomovimientoinventario t ON t.id_tipomovimientoinventario = m.id_tipomovimientoinventario
  JOIN codigobarra cb ON cb.id_codigobarra = d.id_codigobarra
  JOIN sucursal s ON s.id_sucursal = m.id_sucursal LEFT JOIN sucursal s2 ON s2.id_sucursal = m.id_sucursalreferencia
  WHERE d.status = 1 AND cb.id_lote IS NOT NULL AND (tipo <> 1 OR cb.id_lote = lote) ORDER BY d.fechaalta;
  SELECT cb.id_lote, d.id_codigobarra, s.nombre AS SALIDA, s2.nombre AS DESTINO, d.fechaalta AS FECHA, d.id_articulo,
    d.cantidad AS CANTIDAD, t.tipo AS MOVIMIENTO, m.id_tabla AS FOLIO
  FROM inventariomovimientodetalle d
  JOIN inventariomovimiento m ON m.id_inventariomovimiento = d.id_inventariomovimiento AND m.id_sucursal = d.id_inventariomovimientosucursal
  JOIN tipomovimientoinventario t ON t.id_tipomovimientoinventario = m.id_tipomovimientoinventario
  JOIN codigobarra cb ON cb.id_codigobarra = d.id_codigobarra
  JOIN sucursal s ON s.id_sucursal = m.id_sucursal LEFT JOIN sucursal s2 ON s2.id_sucursal = m.id_sucursalreferencia
  WHERE d.status = 1 AND cb.id_lote IS NOT NULL AND (tipo <> 1 OR cb.id_lote = lote) ORDER BY d.fechaalta;
END$$

-- Cash count of every branch on a day (FormReportePuntero): SUCURSAL, one column per denomination counted that day
-- (named by its value, holding the pieces), TOTAL counted, PUNTERO (the float it should hold) and DIFERENCIA.
CREATE PROCEDURE denominaciones(IN fecha DATE)
BEGIN
  SET @cols = (SELECT GROUP_CONCAT(DISTINCT CONCAT('SUM(IF(d.denominacion = ', d.denominacion, ', d.cantidad, 0)) AS `',
      TRIM(TRAILING '.' FROM TRIM(TRAILING '0' FROM d.denominacion)), '`') ORDER BY d.denominacion DESC)
    FROM puntero p JOIN punterodetalle d ON d.id_puntero = p.id_puntero AND d.status = 1 WHERE p.status = 1 AND p.fecha = fecha);
  SET @sql = CONCAT('SELECT s.nombre AS SUCURSAL, ', IFNULL(CONCAT(@cols, ', '), ''),
    'SUM(d.denominacion * d.cantidad) AS TOTAL, p.importe AS PUNTERO, SUM(d.denominacion * d.cantidad) - p.importe AS DIFERENCIA ',
    'FROM puntero p JOIN sucursal s ON s.id_sucursal = p.id_sucursal JOIN punterodetalle d ON d.id_puntero = p.id_puntero AND d.status = 1 ',
    'WHERE p.status = 1 AND p.fecha = ? GROUP BY p.id_puntero ORDER BY s.nombre');
  SET @fecha = fecha;
  PREPARE consulta FROM @sql;
  EXECUTE consulta USING @fecha;
  DEALLOCATE PREPARE consulta;
END$$

DELIMITER ;
