''' <summary>
''' Budget against sales by period (Friday to Thursday) of the chosen month, from the procedure
''' periodopresupuestoventa that FormReportePresupuestoVenta also uses.
''' </summary>
Public Class FormPeriodosPresupuesto
    Private Sub btnMostrar_Click(sender As Object, e As EventArgs) Handles btnMostrar.Click
        dgvPeriodos.DataSource = New ClassConexion().DataTableParametros("CALL periodopresupuestoventa(?p0, ?p1);", dtpMes.Value.Month, dtpMes.Value.Year)
        If dgvPeriodos.Rows.Count = 0 Then ShowMsg("No se ha registrado información de periodos.", ShowMsgImage.Alert)
    End Sub
End Class
