''' <summary>
''' A branch deposits its money into the TESORERIA account: an entry (ENT) on the principal account
''' carrying the branch in id_sucursal and observed as DEPOSITO SUCURSAL.
''' </summary>
Public Class FormDepositoPrincipal
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub FormDepositoPrincipal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Only active branches flagged venta = 1 are offered. After a save this handler runs
        ' again, refilling the list and clearing the amount and the note.
        cnx.LlenarCombo("select id_sucursal, nombre from sucursal where status = 1 and venta = 1 order by nombre;", ComboSucursal, "nombre", "id_sucursal")
        DateFecha.MaxDate = Date.Today
        txtImporte.Text = ""
        txtObservacion.Text = ""
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim principal As Integer = FormEntradaCuenta.CuentaPrincipal()
        ' A zero from CuentaPrincipal means there is no TESORERIA account. The branch check comes
        ' next, before any validation.
        If principal = 0 Then
            ShowMessage.ShowMsg("No existe la cuenta principal de TESORERIA.", ShowMsgImage.Critical)
        ElseIf ComboSucursal.SelectedIndex < 0 Then
            ShowMessage.ShowMsg("Favor de seleccionar la sucursal.", ShowMsgImage.Alert)
        ElseIf FormEntradaCuenta.ValidarMovimiento(DateFecha.Value, txtImporte, principal) AndAlso
               FormEntradaCuenta.RegistrarMovimiento(principal, "ENT", CDec(Val(txtImporte.Text)), DateFecha.Value, "DEPOSITO SUCURSAL " & ComboSucursal.Text & " " & txtObservacion.Text, ComboSucursal.SelectedValue) Then
            ' Unlike FormDepositoCuentas, the movement is tied to the chosen branch through the
            ' last argument instead of IDSucursal, and ValidarMovimiento gets no second account.
            ShowMessage.ShowMsg("Depósito guardado correctamente.", ShowMsgImage.Info)
            FormDepositoPrincipal_Shown(sender, e)
        End If
    End Sub

    Private Sub txtImporte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte.KeyPress
        ' Both filters see the same key event. The text they are given is the content before this
        ' key is applied.
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtImporte.Text, e)
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
