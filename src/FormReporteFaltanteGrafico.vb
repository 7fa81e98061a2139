''' <summary>
''' Bar chart of the cash shortages (faltante, not surplus) of each branch between two dates, drawn
''' on pnlGrafico.
''' </summary>
Public Class FormReporteFaltanteGrafico
    ''' <summary>
    ''' This holds the last query result, which Paint reads. It is Nothing until the first search,
    ''' and Paint skips drawing in that case.
    ''' </summary>
    Friend datos As DataTable

    Private Sub btnMostrar_Click(sender As Object, e As EventArgs) Handles btnMostrar.Click
        ' Only active shortages (sobrante = 0) are summed for each branch, largest first, so the
        ' longest bar is drawn at the top.
        datos = New ClassConexion().DataTableParametros("SELECT s.nombre AS SUCURSAL, SUM(f.cantidad) AS FALTANTE FROM faltante f INNER JOIN sucursal s ON s.id_sucursal = f.id_sucursalfaltante " &
            "WHERE f.status = 1 AND f.sobrante = 0 AND DATE(f.fechafaltante) BETWEEN ?p0 AND ?p1 GROUP BY s.id_sucursal ORDER BY FALTANTE DESC;", dtpInicio.Value.Date, dtpFin.Value.Date)
        ' Invalidate makes the panel repaint with the new data.
        pnlGrafico.Invalidate()
        If datos.Rows.Count = 0 Then ShowMsg("No hay faltantes en el periodo indicado.", ShowMsgImage.Info)
    End Sub

    Private Sub pnlGrafico_Paint(sender As Object, e As PaintEventArgs) Handles pnlGrafico.Paint
        If datos Is Nothing OrElse datos.Rows.Count = 0 Then Exit Sub
        ' Clamping at 1 avoids a division by zero when every total is zero.
        Dim maximo As Decimal = Math.Max(1D, CDec(datos.Compute("MAX(FALTANTE)", "")))
        For i As Integer = 0 To datos.Rows.Count - 1
            ' Each bar is scaled to the largest total over the panel width less 330 pixels: on an
            ' 830-pixel panel, a total of 250 against a maximum of 500 gives 250 pixels. Rows are
            ' 30 pixels apart.
            Dim ancho As Integer = CInt((pnlGrafico.Width - 330) * datos.Rows(i)("FALTANTE") / maximo)
            e.Graphics.DrawString(datos.Rows(i)("SUCURSAL"), Font, Brushes.Black, 4, i * 30 + 4)
            ' Bars start at x = 200, after the branch name, and are never narrower than one pixel.
            e.Graphics.FillRectangle(Brushes.SteelBlue, 200, i * 30 + 6, Math.Max(1, ancho), 20)
            e.Graphics.DrawString(Format(datos.Rows(i)("FALTANTE"), "##,##0.00"), Font, Brushes.Black, 206 + ancho, i * 30 + 4)
        Next
    End Sub
End Class
