''' <summary>
''' Money leaving a treasury account (clave SAL), written as FormEntradaCuenta writes an entry.
''' </summary>
Public Class FormSalidaCuenta
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub FormSalidaCuenta_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Accounts with principal 2 are left out. The remaining accounts are listed with the
        ' highest principal value first, then by description.
        cnx.LlenarCombo("select id_tesoreriacuenta, descripcion from tesoreriacuenta where status = 1 and principal <> 2 order by principal desc, descripcion;", ComboCuenta, "descripcion", "id_tesoreriacuenta")
        ' MaxDate stops a movement from being dated in the future.
        DateFecha.MaxDate = Date.Today
        txtImporte.Text = ""
        txtObservacion.Text = ""
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        ' AndAlso runs RegistrarMovimiento only after validation passes. Val reads the amount up
        ' to its first non-numeric character, so "12.5" becomes 12.5.
        If FormEntradaCuenta.ValidarMovimiento(DateFecha.Value, txtImporte, ComboCuenta.SelectedValue) AndAlso
           FormEntradaCuenta.RegistrarMovimiento(ComboCuenta.SelectedValue, "SAL", CDec(Val(txtImporte.Text)), DateFecha.Value, txtObservacion.Text, IDSucursal) Then
            ShowMessage.ShowMsg("Movimiento guardado correctamente.", ShowMsgImage.Info)
            ' Running the Shown handler again reloads the accounts and clears the amount and note
            ' for the next movement.
            FormSalidaCuenta_Shown(sender, e)
        End If
    End Sub

    Private Sub txtImporte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte.KeyPress
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtImporte.Text, e)
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
