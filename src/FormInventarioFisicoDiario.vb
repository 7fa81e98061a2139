''' <summary>
''' The logged-in branch's daily count, opened by FormPrincipal until it is taken. It is stored with
''' status 2, the mark fnInventarioCapturado looks for; any count of the day also clears the
''' pending-task reminder.
''' </summary>
Public Class FormInventarioFisicoDiario
    Dim inventario As New ClassInventario

    Private Sub FormInventarioFisicoDiario_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        lblSucursal.Text = NombreSucursal
        FormInventarioFisico.MostrarConteo(DataGridConteo, IDSucursal, Date.Today, 2)
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        If inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) AndAlso
           FormInventarioFisico.GuardarConteo(DataGridConteo, IDSucursal, NombreSucursal, Date.Today, 2) Then Me.Close()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
