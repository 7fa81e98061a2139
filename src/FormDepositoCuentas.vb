''' <summary>
''' The treasury deposits into an account: an exit (SAL) on the TESORERIA account and an entry
''' (ENT) on the account chosen, both observed as DEPOSITO so FormReporteDepositos lists the entry.
''' </summary>
Public Class FormDepositoCuentas
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    ''' <summary>
    ''' Runs again after each save to reset the form. It refills the account list with active
    ''' accounts whose principal flag is neither 1 nor 2, caps the date at today and clears the
    ''' amount and the note.
    ''' </summary>
    Private Sub FormDepositoCuentas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        cnx.LlenarCombo("select id_tesoreriacuenta, descripcion from tesoreriacuenta where status = 1 and principal not in (1, 2) order by descripcion;", ComboCuenta, "descripcion", "id_tesoreriacuenta")
        DateFecha.MaxDate = Date.Today
        txtImporte.Text = ""
        txtObservacion.Text = ""
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        ' A zero from CuentaPrincipal is taken to mean there is no TESORERIA account, and nothing
        ' is saved.
        Dim principal As Integer = FormEntradaCuenta.CuentaPrincipal()
        If principal = 0 Then
            ShowMessage.ShowMsg("No existe la cuenta principal de TESORERIA.", ShowMsgImage.Critical)
        ElseIf FormEntradaCuenta.ValidarMovimiento(DateFecha.Value, txtImporte, principal, ComboCuenta.SelectedValue) AndAlso
               FormEntradaCuenta.RegistrarMovimiento(principal, "SAL", CDec(Val(txtImporte.Text)), DateFecha.Value, "DEPOSITO A " & ComboCuenta.Text & " " & txtObservacion.Text, IDSucursal) AndAlso
               FormEntradaCuenta.RegistrarMovimiento(ComboCuenta.SelectedValue, "ENT", CDec(Val(txtImporte.Text)), DateFecha.Value, "DEPOSITO DE TESORERIA " & txtObservacion.Text, IDSucursal) Then
            ' Reached only when all three calls return True. AndAlso stops at the first False, so
            ' the ENT is tried only after the SAL succeeds. Val turns the amount text into a
            ' number, so "250.5" gives 250.5.
            ShowMessage.ShowMsg("Depósito guardado correctamente.", ShowMsgImage.Info)
            FormDepositoCuentas_Shown(sender, e)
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
