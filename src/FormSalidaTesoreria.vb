''' <summary>
''' Money taken out of a bank account into the TESORERIA account: an exit (SAL) on the bank account
''' and the matching entry (ENT) on the principal account.
''' </summary>
Public Class FormSalidaTesoreria
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub FormSalidaTesoreria_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Only active accounts linked to a bank whose principal value is neither 1 nor 2 are
        ' offered, so the principal account cannot be the source.
        cnx.LlenarCombo("select id_tesoreriacuenta, descripcion from tesoreriacuenta where status = 1 and principal not in (1, 2) and id_tesoreriabanco is not null order by descripcion;", ComboCuenta, "descripcion", "id_tesoreriacuenta")
        DateFecha.MaxDate = Date.Today
        txtImporte.Text = ""
        txtObservacion.Text = ""
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim principal As Integer = FormEntradaCuenta.CuentaPrincipal()
        ' A principal id of 0 is treated as missing, and nothing is written.
        If principal = 0 Then
            ' Otherwise the steps run in order through AndAlso: validate, with the principal id
            ' passed as well; then write SAL on the bank account; then write ENT of the same
            ' amount on the principal account. Each step runs only if the previous one returned
            ' True. The exit's note starts with "SALIDA A TESORERIA", and the entry's note names
            ' the bank account by its combo text.
            ShowMessage.ShowMsg("No existe la cuenta principal de TESORERIA.", ShowMsgImage.Critical)
        ElseIf FormEntradaCuenta.ValidarMovimiento(DateFecha.Value, txtImporte, ComboCuenta.SelectedValue, principal) AndAlso
               FormEntradaCuenta.RegistrarMovimiento(ComboCuenta.SelectedValue, "SAL", CDec(Val(txtImporte.Text)), DateFecha.Value, "SALIDA A TESORERIA " & txtObservacion.Text, IDSucursal) AndAlso
               FormEntradaCuenta.RegistrarMovimiento(principal, "ENT", CDec(Val(txtImporte.Text)), DateFecha.Value, "SALIDA DE " & ComboCuenta.Text & " " & txtObservacion.Text, IDSucursal) Then
            ShowMessage.ShowMsg("Movimiento guardado correctamente.", ShowMsgImage.Info)
            ' Running the Shown handler again reloads the accounts and clears the fields.
            FormSalidaTesoreria_Shown(sender, e)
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
