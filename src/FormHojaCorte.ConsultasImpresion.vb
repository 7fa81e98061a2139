Imports System.Drawing.Imaging
Imports BarcodeLib
Imports Newtonsoft.Json

Partial Public Class FormHojaCorte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fetches one branch's cash cut sheet for the day set in dtpFecha as a data reader. The reader
    ''' holds the counter and telemarketing amounts, the three expenses with their totals, and the
    ''' names of the coordinator, the cashier and the user in id_usuariomodificacion (returned as
    ''' Tesorero), plus a detalle text. Consultar takes the branch from cmbSucursal, and
    ''' ConsultarTodasSucursales takes it as an argument; the SQL is otherwise the same. Both send
    ''' it through cnx.consulta. On an exception, both log through cnx.Log under the name
    ''' "Consultar" and return Nothing.
    ''' </summary>
    Private Function Consultar() As MySql.Data.MySqlClient.MySqlDataReader
        Try
            ' Both WHERE clauses use the same branch and the same date string, made by applying
            ' funciones.ConvertirFechaaMysql twice to dtpFecha's text, so the history remarks and
            ' the sheet come from the same day. DATE(h.fechaalta) compares only the day part, so a
            ' sheet saved at any hour of that day matches.
            Dim mysqlrd As MySql.Data.MySqlClient.MySqlDataReader
            ' Two statements must run in order on one connection. The first always sets @Pivot,
            ' because GROUP_CONCAT returns one row even with no history, so no earlier value
            ' carries over. With no nonblank treasury remarks, @Pivot is NULL, and the final
            ' IFNULL turns it into an empty string.
            mysqlrd = cnx.consulta("SELECT
GROUP_CONCAT(
CONCAT(CHAR( 10 ),nombre,': ',t.Observaciones)
) INTO @Pivot
FROM
(SELECT
TRIM(CONCAT('* ',DATE_FORMAT(DATE(hh.fechaalta),'%d-%m-%Y'),' ',u.NOMBRE,' ',u.APELLIDO)) nombre, hh.Observaciones
FROM hojacortevirtual h
INNER JOIN hojacortevirtual_historial hh ON hh.id_hojacortevirtual = h.id_hojacortevirtual AND h.id_sucursal = hh.id_sucursal
INNER JOIN usuario u on u.ID_USUARIO = hh.id_usuariotesorero
WHERE h.id_sucursal = " & cmbSucursal.SelectedValue & "" & "
AND DATE(h.fechaalta) = '" & funciones.ConvertirFechaaMysql(funciones.ConvertirFechaaMysql(dtpFecha.Value.ToString())) & "'" & "
AND TRIM(hh.Observaciones) <> '') t;" & "
" & "
SET @Pivot = (SELECT CONCAT('DETALLE DE MODIFICACIONES:', @Pivot));" & "
" & "
SELECT h.retiroefectivomostrador," & "
h.recoleccionfinalmostrador," & "
h.gasto1," & "
h.gasto2," & "
h.gasto3," & "
h.totalgastos," & "
h.totalrecoleccionmostrador," & "
h.retiroefectivotelemarketing," & "
h.recoleccionfinaltelemarketing," & "
h.totalcortetelemarketing," & "
TRIM(CONCAT(IFNULL(u.NOMBRE,''),' ', IFNULL(u.APELLIDO,''))) Coordinador," & "
TRIM(CONCAT(IFNULL(u2.nombre,''),' ', IFNULL(u2.APELLIDO,''))) Cajero," & "
TRIM(CONCAT(IFNULL(u3.NOMBRE,''),' ', IFNULL(u3.APELLIDO,''))) Tesorero," & "
CONCAT(IF(h.observaciones IS NULL OR h.observaciones = '','','OBSERVACIONES SUCURSAL: '),IF(h.observaciones IS NULL OR h.observaciones = '','',CHAR(10)),IF(h.observaciones IS NULL OR h.observaciones = '','','* '),IFNULL(h.observaciones,''),IF(h.observaciones IS NULL OR h.observaciones = '','',CHAR(10)),IF(h.observaciones IS NULL OR h.observaciones = '','',CHAR(10)),IFNULL(@Pivot,'')) detalle" & "
FROM hojacortevirtual h" & "
LEFT JOIN usuario u ON u.ID_USUARIO = h.id_usuariocoordinador" & "
LEFT JOIN usuario u2 ON u2.ID_USUARIO = h.id_usuariocajero" & "
LEFT JOIN usuario u3 ON u3.ID_USUARIO = h.id_usuariomodificacion" & "
WHERE h.id_sucursal = " & cmbSucursal.SelectedValue & "" & "
AND DATE(h.fechaalta) = '" & funciones.ConvertirFechaaMysql(funciones.ConvertirFechaaMysql(dtpFecha.Value.ToString())) & "'" & "
limit 1;")
            ' The reader holds at most one row, because of LIMIT 1 for the branch and date.
            Return mysqlrd
        Catch ex As Exception
            ' After logging, the function returns Nothing, so callers must check for it.
            cnx.Log(ex.Message, Me.Name, "Consultar")
        End Try
    End Function
    ''' <summary>
    ''' The branch number is joined straight into the SQL text twice: once for the history subquery
    ''' and once for the sheet itself.
    ''' </summary>
    Private Function ConsultarTodasSucursales(sucursal As Integer) As MySql.Data.MySqlClient.MySqlDataReader
        ' In the history subquery, a treasurer with a NULL NOMBRE or APELLIDO makes that entry
        ' NULL, because CONCAT returns NULL if any part is NULL. GROUP_CONCAT then skips that
        ' entry, so it never appears in detalle.
        Try
            ' Take a branch remark X and two treasurer remarks A and B. Then detalle is
            ' "OBSERVACIONES SUCURSAL: \n* X\n\nDETALLE DE MODIFICACIONES:\n* dd-mm-yyyy NOMBRE
            ' APELLIDO: A,\n* dd-mm-yyyy NOMBRE APELLIDO: B". The comma comes from GROUP_CONCAT's
            ' default separator, and each entry starts with its own newline. The entries have no
            ' set order, because there is no ORDER BY. With an empty or NULL branch remark, all
            ' six IF parts give '' and only the history part is left.
            Dim mysqlrd As MySql.Data.MySqlClient.MySqlDataReader
            ' This is the same query as Consultar, but the branch comes from the argument. The
            ' date still comes from dtpFecha.
            mysqlrd = cnx.consulta("SELECT
GROUP_CONCAT(
CONCAT(CHAR( 10 ),nombre,': ',t.Observaciones)
) INTO @Pivot
FROM
(SELECT
TRIM(CONCAT('* ',DATE_FORMAT(DATE(hh.fechaalta),'%d-%m-%Y'),' ',u.NOMBRE,' ',u.APELLIDO)) nombre, hh.Observaciones
FROM hojacortevirtual h
INNER JOIN hojacortevirtual_historial hh ON hh.id_hojacortevirtual = h.id_hojacortevirtual AND h.id_sucursal = hh.id_sucursal
INNER JOIN usuario u on u.ID_USUARIO = hh.id_usuariotesorero
WHERE h.id_sucursal = " & sucursal & "" & "
AND DATE(h.fechaalta) = '" & funciones.ConvertirFechaaMysql(funciones.ConvertirFechaaMysql(dtpFecha.Value.ToString())) & "'" & "
AND TRIM(hh.Observaciones) <> '') t;" & "
" & "
SET @Pivot = (SELECT CONCAT('DETALLE DE MODIFICACIONES:', @Pivot));" & "
" & "
SELECT h.retiroefectivomostrador," & "
h.recoleccionfinalmostrador," & "
h.gasto1," & "
h.gasto2," & "
h.gasto3," & "
h.totalgastos," & "
h.totalrecoleccionmostrador," & "
h.retiroefectivotelemarketing," & "
h.recoleccionfinaltelemarketing," & "
h.totalcortetelemarketing," & "
TRIM(CONCAT(IFNULL(u.NOMBRE,''),' ', IFNULL(u.APELLIDO,''))) Coordinador," & "
TRIM(CONCAT(IFNULL(u2.nombre,''),' ', IFNULL(u2.APELLIDO,''))) Cajero," & "
TRIM(CONCAT(IFNULL(u3.NOMBRE,''),' ', IFNULL(u3.APELLIDO,''))) Tesorero," & "
CONCAT(IF(h.observaciones IS NULL OR h.observaciones = '','','OBSERVACIONES SUCURSAL: '),IF(h.observaciones IS NULL OR h.observaciones = '','',CHAR(10)),IF(h.observaciones IS NULL OR h.observaciones = '','','* '),IFNULL(h.observaciones,''),IF(h.observaciones IS NULL OR h.observaciones = '','',CHAR(10)),IF(h.observaciones IS NULL OR h.observaciones = '','',CHAR(10)),IFNULL(@Pivot,'')) detalle" & "
FROM hojacortevirtual h" & "
LEFT JOIN usuario u ON u.ID_USUARIO = h.id_usuariocoordinador" & "
LEFT JOIN usuario u2 ON u2.ID_USUARIO = h.id_usuariocajero" & "
LEFT JOIN usuario u3 ON u3.ID_USUARIO = h.id_usuariomodificacion" & "
WHERE h.id_sucursal = " & sucursal & "" & "
AND DATE(h.fechaalta) = '" & funciones.ConvertirFechaaMysql(funciones.ConvertirFechaaMysql(dtpFecha.Value.ToString())) & "'" & "
limit 1;")
            ' If no sheet exists for that branch and day, the reader has no rows, even though the
            ' @Pivot statements still ran.
            Return mysqlrd
        Catch ex As Exception
            ' After logging, the function returns Nothing.
            cnx.Log(ex.Message, Me.Name, "Consultar")
        End Try
    End Function

End Class
