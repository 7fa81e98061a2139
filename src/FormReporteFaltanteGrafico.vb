''' <summary>
''' Chart of the cash shortages (faltante, not surplus) of each branch between two dates.
''' </summary>
Public Class FormReporteFaltanteGrafico
    Private Sub btnMostrar_Click(sender As Object, e As EventArgs) Handles btnMostrar.Click
        Dim dt As DataTable = TablaParametros("SELECT s.nombre AS SUCURSAL, SUM(f.cantidad) AS FALTANTE FROM faltante f INNER JOIN sucursal s ON s.id_sucursal = f.id_sucursalfaltante " &
            "WHERE f.status = 1 AND f.sobrante = 0 AND DATE(f.fechafaltante) BETWEEN @p0 AND @p1 GROUP BY s.id_sucursal ORDER BY FALTANTE DESC;", dtpInicio.Value.Date, dtpFin.Value.Date)
        Chart1.Series(0).Points.Clear()
        For Each fila As DataRow In dt.Rows
            Chart1.Series(0).Points.AddXY(fila("SUCURSAL"), fila("FALTANTE"))
        Next
        If dt.Rows.Count = 0 Then ShowMsg("No hay faltantes en el periodo indicado.", ShowMsgImage.Info)
    End Sub
End Class
