''' <summary>
''' Sales of each branch in two periods side by side, with the difference and its percentage.
''' </summary>
Public Class FormReporteVentasComparativas
    Private Sub btnMostrar_Click(sender As Object, e As EventArgs) Handles btnMostrar.Click
        ' One grouped pass over venta serves both periods. WHERE keeps a sale that falls in either
        ' range, and each SUM adds pagototal only for its own range, so a sale inside overlapping
        ' ranges counts in both. NULLIF leaves % DIFERENCIA null when PERIODO1 is 0; going from
        ' 1000 to 1250 gives 25.00.
        dgvVentas.DataSource = New ClassConexion().DataTableParametros("SELECT SUCURSAL, PERIODO1, PERIODO2, PERIODO2 - PERIODO1 AS DIFERENCIA, ROUND((PERIODO2 - PERIODO1) * 100 / NULLIF(PERIODO1, 0), 2) AS '% DIFERENCIA' FROM (" &
            "SELECT s.nombre AS SUCURSAL, SUM(IF(DATE(v.fechaalta) BETWEEN ?p0 AND ?p1, v.pagototal, 0)) AS PERIODO1, SUM(IF(DATE(v.fechaalta) BETWEEN ?p2 AND ?p3, v.pagototal, 0)) AS PERIODO2 " &
            "FROM venta v INNER JOIN sucursal s ON s.id_sucursal = v.id_sucursal WHERE v.status = 1 AND (DATE(v.fechaalta) BETWEEN ?p0 AND ?p1 OR DATE(v.fechaalta) BETWEEN ?p2 AND ?p3) " &
            "GROUP BY s.id_sucursal) p ORDER BY SUCURSAL;", dtpInicio1.Value.Date, dtpFin1.Value.Date, dtpInicio2.Value.Date, dtpFin2.Value.Date)
        ' Branches with no active sale in either range produce no row, so an empty grid means no
        ' branch sold in either period.
        If dgvVentas.Rows.Count = 0 Then ShowMsg("No hay ventas en los periodos indicados.", ShowMsgImage.Info)
    End Sub
End Class
