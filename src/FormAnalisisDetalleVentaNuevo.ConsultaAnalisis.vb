Imports MySql.Data.MySqlClient

Partial Public Class FormAnalisisDetalleVentaNuevo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns SQL text without running it; IniciarAnalisis and IniciarAnalisisporTicket pass the
    ''' result to cnx.consulta and read its columns by position. The text uses the FechaA and
    ''' FechaAFin fields, so callers must set them first, as both callers do from the date pickers
    ''' just before calling. Each date test compares DATE(...) with BETWEEN, which includes both
    ''' ends: FechaA equal to FechaAFin selects a single day. The per-ticket text reads
    ''' ComboSucursal.SelectedValue directly rather than the IDSucursal field.
    ''' </summary>
    Private Function DevolverConsulta() As String
        ' In the unchecked branch the final SELECT gives 28 columns, which IniciarAnalisis reads
        ' by ordinal 0 to 27. Position 0 is the branch name. Sums sit at 1 to 13 and at 15. Two
        ' group_concat lists of branch keys sit at 14 and 16 and are read as text. CORTE at 17 is
        ' '0' when no matching caja row exists. The Rappi amounts and commissions are at 18 to 21,
        ' where 100.00 of Rappi cash gives 100 × 0.3 × 1.16 = 34.80. The six anticipo totals at 22
        ' to 27 come back NULL for a branch with no temporary-table row.
        Dim Consulta As String = ""
        Dim varTotal As Decimal
        varTotal = 0
        ' Consultafinal starts without a value. It is assigned after the If on success and in each
        ' Catch on failure, so every path gives it a value before the Return.
        Dim Consultafinal As String
        Dim EfectivoTemp As String = ""
        ' The three TAntiEvent tables keep anticipos whose pedido has no detail line for article
        ' 598 in the range (LEFT JOIN with IS NULL). The three TAntiRollo tables keep only those
        ' that do (INNER JOIN). Each trio splits by id_tipopagoventa 1, 2 or 3, so an anticipo
        ' lands in at most one table. TRappiTC2 adds the card sobrante only when the branch has no
        ' TRappiTC row. With a sobrante of 50 and a TRappiTC row, TRappiTC already holds the 50
        ' and TRappiTC2 adds 0. The outer WHERE ventatotal > 0 drops branches without qualifying
        ' sales.
        Try
            ' Unchecked builds totals for every branch with status = 1 and venta = 1. Checked
            ' builds the per-ticket breakdown for one branch.
            If CheckPorTicket.Checked = False Then
                ' This is one batch of several statements: temporary tables are built first and
                ' the final SELECT joins them. MySQL temporary tables belong to one session, so
                ' the whole string must run on a single connection, in this order.
                ' TSobranteTarjeta must also exist before TRappiTC and TRappiTC2, which join it.
                Consulta = "/*PEDIDOES ESPECIALES EVENTOS EFECTIVO*/
DROP TEMPORARY TABLE IF EXISTS `TAntiEvent`;
CREATE TEMPORARY TABLE TAntiEvent AS (
SELECT a.id_sucursal, SUM(a.anticipo) AS anticipo
FROM anticipos a
LEFT JOIN (select distinct p.id_pedidoespecial
			from pedidoespecial p
			inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial AND p.id_sucursal = pd.id_sucursal
			where pd.id_articulo = 598 AND DATE(p.fechaalta) BETWEEN '" & FechaA & "' and '" & FechaAFin & "' and p.status = 1) T ON T.id_pedidoespecial = a.id_pedidoespecial
WHERE DATE(a.fechaalta) BETWEEN '" & FechaA & "' and '" & FechaAFin & "' AND a.status = 1 AND a.id_tipopagoventa = 1 AND T.id_pedidoespecial IS NULL
GROUP BY a.id_sucursal);

/*PEDIDOES ESPECIALES EVENTOS TARJETA*/
DROP TEMPORARY TABLE IF EXISTS `TAntiEventTC`;
CREATE TEMPORARY TABLE TAntiEventTC AS (
SELECT a.id_sucursal, SUM(a.anticipo) AS anticipo
FROM anticipos a
LEFT JOIN (select distinct p.id_pedidoespecial
			from pedidoespecial p
			inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial AND p.id_sucursal = pd.id_sucursal
			where pd.id_articulo = 598 AND DATE(p.fechaalta) BETWEEN '" & FechaA & "' and '" & FechaAFin & "' and p.status = 1) T ON T.id_pedidoespecial = a.id_pedidoespecial
WHERE DATE(a.fechaalta) BETWEEN '" & FechaA & "' and '" & FechaAFin & "' AND a.status = 1 AND a.id_tipopagoventa = 2 AND T.id_pedidoespecial IS NULL
GROUP BY a.id_sucursal);

/*PEDIDOES ESPECIALES EVENTOS EFECTIVO-TARJETA*/
DROP TEMPORARY TABLE IF EXISTS `TAntiEventEFETC`;
CREATE TEMPORARY TABLE TAntiEventEFETC AS (
SELECT a.id_sucursal, SUM(a.anticipo) AS anticipo
FROM anticipos a
LEFT JOIN (select distinct p.id_pedidoespecial
			from pedidoespecial p
			inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial AND p.id_sucursal = pd.id_sucursal
			where pd.id_articulo = 598 AND DATE(p.fechaalta) BETWEEN '" & FechaA & "' and '" & FechaAFin & "' and p.status = 1) T ON T.id_pedidoespecial = a.id_pedidoespecial
WHERE DATE(a.fechaalta) BETWEEN '" & FechaA & "' and '" & FechaAFin & "' AND a.status = 1 AND a.id_tipopagoventa = 3 AND T.id_pedidoespecial IS NULL
GROUP BY a.id_sucursal);

/*PEDIDOES ESPECIALES ROLLOS EFECTIVO*/
DROP TEMPORARY TABLE IF EXISTS `TAntiRollo`;
CREATE TEMPORARY TABLE TAntiRollo AS (
SELECT a.id_sucursal, SUM(a.anticipo) AS anticipo
FROM anticipos a
INNER JOIN (select distinct p.id_pedidoespecial
			from pedidoespecial p
			inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial AND p.id_sucursal = pd.id_sucursal
			where pd.id_articulo = 598 AND DATE(p.fechaalta) BETWEEN '" & FechaA & "' and '" & FechaAFin & "' and p.status = 1) T ON T.id_pedidoespecial = a.id_pedidoespecial
WHERE DATE(a.fechaalta) BETWEEN '" & FechaA & "' and '" & FechaAFin & "' AND a.status = 1 AND a.id_tipopagoventa = 1
GROUP BY a.id_sucursal);

/*PEDIDOES ESPECIALES ROLLOS TARJETA*/
DROP TEMPORARY TABLE IF EXISTS `TAntiRolloTC`;
CREATE TEMPORARY TABLE TAntiRolloTC AS (
SELECT a.id_sucursal, SUM(a.anticipo) AS anticipo
FROM anticipos a
INNER JOIN (select distinct p.id_pedidoespecial
			from pedidoespecial p
			inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial AND p.id_sucursal = pd.id_sucursal
			where pd.id_articulo = 598 AND DATE(p.fechaalta) BETWEEN '" & FechaA & "' and '" & FechaAFin & "' and p.status = 1) T ON T.id_pedidoespecial = a.id_pedidoespecial
WHERE DATE(a.fechaalta) BETWEEN '" & FechaA & "' and '" & FechaAFin & "' AND a.status = 1 AND a.id_tipopagoventa = 2
GROUP BY a.id_sucursal);

/*PEDIDOES ESPECIALES ROLLOS EFECTIVO-TARJETA*/
DROP TEMPORARY TABLE IF EXISTS `TAntiRolloEFETC`;
CREATE TEMPORARY TABLE TAntiRolloEFETC AS (
SELECT a.id_sucursal, SUM(a.anticipo) AS anticipo
FROM anticipos a
INNER JOIN (select distinct p.id_pedidoespecial
			from pedidoespecial p
			inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial AND p.id_sucursal = pd.id_sucursal
			where pd.id_articulo = 598 AND DATE(p.fechaalta) BETWEEN '" & FechaA & "' and '" & FechaAFin & "' and p.status = 1) T ON T.id_pedidoespecial = a.id_pedidoespecial
WHERE DATE(a.fechaalta) BETWEEN '" & FechaA & "' and '" & FechaAFin & "' AND a.status = 1 AND a.id_tipopagoventa = 3
GROUP BY a.id_sucursal);

/*SOBRANTE TARJETA*/
DROP TEMPORARY TABLE IF EXISTS `TSobranteTarjeta`;
CREATE TEMPORARY TABLE TSobranteTarjeta AS (
SELECT IFNULL(SUM(f.cantidad),0) sobranteTarjeta, IFNULL(f.id_sucursalfaltante,0) id_sucursal
FROM faltante f
WHERE f.sobrante = 1 AND f.status = 1 AND DATE(f.fechafaltante) between '" & FechaA & "' and '" & FechaAFin & "' AND f.tarjeta = 1
GROUP BY IFNULL(f.id_sucursalfaltante,0));

/*RAPPI EFECTIVO*/
DROP TEMPORARY TABLE IF EXISTS `TRappiEFECT`;
CREATE TEMPORARY TABLE TRappiEFECT AS (
SELECT SUM(importereal) venta, IFNULL(v.id_sucursal,0) id_sucursal
FROM venta v
INNER JOIN caja c ON (c.id_caja = v.id_caja AND c.id_sucursal = v.id_cajasucursal)
INNER JOIN ventadetallepago vdp ON (vdp.id_venta = v.id_venta AND vdp.id_ventasucursal = v.id_sucursal)
INNER JOIN ventatmp v2 ON v2.id_tabla = v.id_venta and v2.ID_SUCURSALENVIA = v.id_sucursal
INNER JOIN relacionventas rv on rv.ID_VENTA = v2.id_venta
WHERE v.status = 1 AND (vdp.CODIGOOUT IS NULL OR vdp.codigoout = '') AND vdp.ID_TIPOPAGOVENTA <> 2	AND c.corte = 1	AND c.status = 1 AND rv.status = 1 AND rv.ID_TIPOMEDIO = 5
AND DATE(v.fechaalta) between '" & FechaA & "' and '" & FechaAFin & "' AND v.EsRappi = 0
GROUP BY IFNULL(v.id_sucursal,0));

/*RAPPI EFECTIVO 2*/
DROP TEMPORARY TABLE IF EXISTS `TRappiEFECT2`;
CREATE TEMPORARY TABLE TRappiEFECT2 AS (
SELECT SUM(importereal) venta, IFNULL(v.id_sucursal,0) id_sucursal
FROM venta v
INNER JOIN caja c ON (c.id_caja = v.id_caja AND c.id_sucursal = v.id_cajasucursal)
INNER JOIN ventadetallepago vdp ON (vdp.id_venta = v.id_venta AND vdp.id_ventasucursal = v.id_sucursal)
WHERE v.status = 1 AND (vdp.CODIGOOUT IS NULL OR vdp.codigoout = '') AND vdp.ID_TIPOPAGOVENTA <> 2	AND c.corte = 1	AND c.status = 1
AND DATE(v.fechaalta) between '" & FechaA & "' and '" & FechaAFin & "' AND v.EsRappi = 1
GROUP BY IFNULL(v.id_sucursal,0));

/*RAPPI TARJETA DE CREDITO*/
DROP TEMPORARY TABLE IF EXISTS `TRappiTC`;
CREATE TEMPORARY TABLE TRappiTC AS (
SELECT SUM(importereal) + (IFNULL(so.sobranteTarjeta,0)) venta, IFNULL(v.id_sucursal,0) id_sucursal
FROM venta v
INNER JOIN ventadetallepago vdp ON (vdp.id_venta = v.id_venta AND vdp.id_ventasucursal = v.id_sucursal)
INNER JOIN caja c ON (c.id_caja = v.id_caja AND c.id_sucursal = v.id_cajasucursal)
INNER JOIN ventatmp v2 ON v2.id_tabla = v.id_venta and v2.ID_SUCURSALENVIA = v.id_sucursal
INNER JOIN relacionventas rv on rv.ID_VENTA = v2.id_venta
LEFT JOIN TSobranteTarjeta so ON (so.id_sucursal = v.id_sucursal)
WHERE v.status = 1 AND vdp.status = 1 AND vdp.ID_TIPOPAGOVENTA = 2 AND vdp.id_remoto = 0 AND (vdp.codigoout IS NULL OR vdp.codigoout = '') AND c.corte = 1 
AND c.status = 1 AND rv.status = 1 AND rv.ID_TIPOMEDIO = 5 AND DATE(v.fechaalta) between '" & FechaA & "' and '" & FechaAFin & "' AND v.EsRappi = 0
GROUP BY IFNULL(v.id_sucursal,0));

/*RAPPI TARJETA DE CREDITO 2*/
DROP TEMPORARY TABLE IF EXISTS `TRappiTC2`;
CREATE TEMPORARY TABLE TRappiTC2 AS (
SELECT SUM(importereal) + (IF(rt.id_sucursal IS NULL, IFNULL(so2.sobranteTarjeta,0), 0)) venta, IFNULL(v.id_sucursal,0) id_sucursal
FROM venta v
INNER JOIN ventadetallepago vdp ON (vdp.id_venta = v.id_venta AND vdp.id_ventasucursal = v.id_sucursal)
INNER JOIN caja c ON (c.id_caja = v.id_caja AND c.id_sucursal = v.id_cajasucursal)
LEFT JOIN TSobranteTarjeta so2 ON (so2.id_sucursal = v.id_sucursal)
LEFT JOIN TRappiTC rt ON (rt.id_sucursal = v.id_sucursal)
WHERE v.status = 1 AND vdp.status = 1 AND vdp.ID_TIPOPAGOVENTA = 2 AND vdp.id_remoto = 0 AND (vdp.codigoout IS NULL OR vdp.codigoout = '') AND c.corte = 1 
AND c.status = 1 AND DATE(v.fechaalta) between '" & FechaA & "' and '" & FechaAFin & "' AND v.EsRappi = 1
GROUP BY IFNULL(v.id_sucursal,0));

select * 
from (select s.nombre, 
sum(CASE WHEN (codigoout is null OR CODIGOOUT = '') THEN ifnull(vdp.importereal, 0) END) AS 'VENTATOTAL', 
sum(CASE WHEN CORTESIA = 1 /*and v.todopagado = 0*/ THEN ifnull(vdp.importereal, 0) ELSE 0 END) AS 'CORTESIA', 
sum(CASE WHEN CORTESIA = 0 and (codigoout is null OR CODIGOOUT = '') THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'VENTA', 
sum(CASE WHEN tv.mostrador = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 1 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'MOSTRADOR', 
sum(CASE WHEN tv.mostrador = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 2 and (vdp.codigoout is null or vdp.codigoout = '') THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'MOSTRADORTARJETA', 
sum(CASE WHEN tv.domicilio = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 1 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'DOMICILIO', 
sum(CASE WHEN tv.domicilio = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 2 AND vdp.id_remoto = 0 and (vdp.codigoout is null or vdp.codigoout = '') THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'DOMICILIOTARJETA', 
sum(CASE WHEN tv.domicilio = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 1 AND vdp.id_remoto <> 0 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'APPDOMICILIO', 
sum(CASE WHEN tv.domicilio = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 2 AND vdp.id_remoto <> 0 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'APPTARJETA', 
sum(CASE WHEN tv.domicilio = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 2 AND vdp.id_remoto <> 0 THEN ROUND((IFNULL(vdp.importereal, 0) * 0.029 + 2.5) * 1.16,4) ELSE 0 END) as 'APPCOMISION', 
sum(CASE WHEN tv.consumo = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 1 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'CONSUMO', 
sum(CASE WHEN tv.consumo = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 2 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'CONSUMOTARJETA', 
sum(CASE WHEN v.todopagado = 1 and vdp.ID_TIPOPAGOVENTA = 1 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'TODOPAGADO', 
group_concat(CASE WHEN v.todopagado = 1 and vdp.ID_TIPOPAGOVENTA = 1 THEN s2.clave else null end) as 'todopagadossuc', 
sum(CASE WHEN v.todopagado = 1 and vdp.ID_TIPOPAGOVENTA = 2 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'TODOPAGADOTARJETA', 
group_concat(CASE WHEN v.todopagado = 1 and vdp.ID_TIPOPAGOVENTA = 2 THEN s2.clave else null end) as 'todopagadostarjetasuc', 
ifnull((select  c.FECHACORTE from caja c where c.id_caja = v.id_caja and c.id_sucursal = v.id_cajasucursal and date(c.fechaalta) = date(v.fechaalta) limit 1), '0') AS CORTE, 
ROUND(ifnull(re.venta,0)+ifnull(re2.venta,0),2) RappiEfec,((ROUND(ifnull(re.venta,0)+ifnull(re2.venta,0),2))*0.3)*1.16 RappiEfecCOM,ROUND(ifnull(rtc.venta,0)+ifnull(rtc2.venta,0),2) RappiTC,ROUND(((ifnull(rtc.venta,0)+ifnull(rtc2.venta,0))*0.3)*1.16,2) RappiTCCOM,
ae.anticipo AntiEvent,aetc.anticipo AntiEventTC,aeEFETC.anticipo AntiEventEFETC,ar.anticipo AntiRollo,artc.anticipo AntiRolloTC,arEFETC.anticipo AntiRolloEFETC 
from sucursal s 
inner join venta v ON v.id_sucursal = s.id_sucursal 
inner join ventadetallepago vdp ON v.id_venta = vdp.id_venta and v.id_sucursal = vdp.id_sucursal 
inner join tipoventa tv ON v.ID_TIPOVENTA = tv.ID_TIPOVENTA 
left join sucursal s2 ON s2.id_sucursal = id_suctodopagado 
LEFT JOIN TAntiEvent ae ON ae.id_sucursal = s.id_sucursal 
LEFT JOIN TAntiEventTC aetc ON aetc.id_sucursal = v.id_sucursal 
LEFT JOIN TAntiEventEFETC aeEFETC ON aeEFETC.id_sucursal = v.id_sucursal 
LEFT JOIN TAntiRollo ar ON ar.id_sucursal = v.id_sucursal 
LEFT JOIN TAntiRolloTC artc ON artc.id_sucursal = v.id_sucursal 
LEFT JOIN TAntiRolloEFETC arEFETC ON arEFETC.id_sucursal = v.id_sucursal 
LEFT JOIN TRappiEFECT re ON re.id_sucursal = v.id_sucursal 
LEFT JOIN TRappiEFECT2 re2 ON re2.id_sucursal = v.id_sucursal 
LEFT JOIN TRappiTC rtc ON rtc.id_sucursal = v.id_sucursal 
LEFT JOIN TRappiTC2 rtc2 ON rtc2.id_sucursal = v.id_sucursal 
where s.status = 1 And s.venta = 1 
and date(v.fechaalta) between '" & FechaA & "' and '" & FechaAFin & "' and v.status = 1 and vdp.status = 1 
group by s.id_sucursal) as cortes where cortes.ventatotal > 0; 

DROP TEMPORARY TABLE IF EXISTS `TAntiEvent`; 
DROP TEMPORARY TABLE IF EXISTS `TAntiEventTC`; 
DROP TEMPORARY TABLE IF EXISTS `TAntiEventEFETC`; 
DROP TEMPORARY TABLE IF EXISTS `TAntiRollo`; 
DROP TEMPORARY TABLE IF EXISTS `TAntiRolloTC`; 
DROP TEMPORARY TABLE IF EXISTS `TAntiRolloEFETC`;
DROP TEMPORARY TABLE IF EXISTS `TRappiEFECT`;
DROP TEMPORARY TABLE IF EXISTS `TRappiTC`;
DROP TEMPORARY TABLE IF EXISTS `TRappiEFECT2`;
DROP TEMPORARY TABLE IF EXISTS `TRappiTC2`;
DROP TEMPORARY TABLE IF EXISTS `TSobranteTarjeta`;"
            Else
                ' One row per ticket comes back through GROUP BY v.id_venta. The folio is padded
                ' by lpad, so id_venta 1234 becomes '00001234'. Twelve sums follow in the order
                ' IniciarAnalisisporTicket reads at positions 1 to 12, and ESTADO is at 13.
                ' Matching is by position only: renaming an alias changes nothing there, but
                ' reordering shifts every later value. APPCOMISION is summed per payment line, so
                ' importereal 100 gives ROUND((100 × 0.029 + 2.5) × 1.16, 4) = 6.264.
                Consulta = "select lpad(v.id_venta, 8, '0') as folio, sum(CASE WHEN tv.mostrador = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 1 and v.status = 1 and vdp.status = 1 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'MOSTRADOR', sum(CASE WHEN tv.mostrador = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 2 and v.status = 1 and vdp.status = 1 AND (vdp.codigoout IS NULL OR vdp.codigoout = '') THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'MOSTRADORTARJETA', sum(CASE WHEN tv.domicilio = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 1 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'DOMICILIO', sum(CASE WHEN tv.domicilio = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 2 AND vdp.id_remoto = 0 and (vdp.codigoout is null or vdp.codigoout = '') THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'DOMICILIOTARJETA', sum(CASE WHEN tv.domicilio = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 1 AND vdp.id_remoto <> 0 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'APPDOMICILIO', sum(CASE WHEN tv.domicilio = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 2 AND vdp.id_remoto <> 0 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'APPTARJETA', sum(CASE WHEN tv.domicilio = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 2 AND vdp.id_remoto <> 0 THEN ROUND((IFNULL(vdp.importereal, 0) * 0.029 + 2.5) * 1.16,4) ELSE 0 END) as 'APPCOMISION', sum(CASE WHEN tv.consumo = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 1 and v.status = 1 and vdp.status = 1 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'CONSUMO', sum(CASE WHEN tv.consumo = 1 and v.todopagado = 0 and vdp.ID_TIPOPAGOVENTA = 2 and v.status = 1 and vdp.status = 1 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'CONSUMOTARJETA', sum(CASE WHEN v.todopagado = 1 and vdp.ID_TIPOPAGOVENTA = 1 and v.status = 1 and vdp.status = 1 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'TODOPAGADO', sum(CASE WHEN v.todopagado = 1 and vdp.ID_TIPOPAGOVENTA = 2 and v.status = 1 and vdp.status = 1 THEN ifnull(vdp.importereal, 0) ELSE 0 END) as 'TODOPAGADOTARJETA', sum(CASE WHEN CORTESIA = 1 and v.todopagado = 0 THEN ifnull(vdp.importereal, 0) ELSE 0 END) AS 'CORTESIA', if(v.status = 0, 'CANCELADO', null) as 'ESTADO' from venta v inner join ventadetallepago vdp ON v.id_venta = vdp.id_venta and v.id_sucursal = vdp.id_sucursal inner join tipoventa tv ON v.ID_TIPOVENTA = tv.ID_TIPOVENTA where v.id_sucursal ='" & ComboSucursal.SelectedValue & "' and v.status = 1 and date(v.fechaalta) between '" & FechaA & "' and '" & FechaAFin & "' group by v.id_venta"
            End If

            ' Consultafinal is set only after Consulta is fully built, so any failure leaves it
            ' empty.
            Consultafinal = Consulta

        Catch ex As MySqlException
            ' On failure the message is logged under this form and method name, and an empty query
            ' is returned.
            cnx.Log(ex.Message, Me.Name, "DevolverConsulta")
            ' Both callers test Length > 0. On "" they skip the reader, set lblCorte to the "No se
            ' ha realizado el corte" text and still bind a table holding only the zero totals row.
            Consultafinal = ""
        Catch ex As Exception
            ' Any other exception is handled the same way. This clause follows the MySqlException
            ' one because Catch clauses are tried in order.
            cnx.Log(ex.Message, Me.Name, "DevolverConsulta")
            Consultafinal = ""
        End Try
        ' Callers get "" when building failed and must not run it.
        Return Consultafinal
    End Function


End Class
