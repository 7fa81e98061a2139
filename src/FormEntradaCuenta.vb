Imports MySql.Data.MySqlClient
''' <summary>
''' Abonos: money entering a treasury account (clave ENT). ValidarMovimiento and
''' RegistrarMovimiento are shared with the deposit and exit windows.
''' </summary>
Public Class FormEntradaCuenta
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub FormEntradaCuenta_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        cnx.LlenarCombo("select id_tesoreriacuenta, descripcion from tesoreriacuenta where status = 1 and principal <> 2 order by principal desc, descripcion;", ComboCuenta, "descripcion", "id_tesoreriacuenta")
        DateFecha.MaxDate = Date.Today
        txtImporte.Text = ""
        txtObservacion.Text = ""
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        If ValidarMovimiento(DateFecha.Value, txtImporte, ComboCuenta.SelectedValue) AndAlso
           RegistrarMovimiento(ComboCuenta.SelectedValue, "ENT", CDec(Val(txtImporte.Text)), DateFecha.Value, txtObservacion.Text, IDSucursal) Then
            ShowMessage.ShowMsg("Movimiento guardado correctamente.", ShowMsgImage.Info)
            FormEntradaCuenta_Shown(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The accounts must be chosen and have their SALDO INICIAL (FormSaldosIniciales), from which
    ''' FormSaldosCuentas counts; the amount must be above zero and the date not yet inside an account
    ''' cut (tesoreriacorte), whose movements are already closed. Then the user confirms.
    ''' </summary>
    Public Shared Function ValidarMovimiento(fecha As Date, txtImporte As TextBox, ParamArray cuentas() As Object) As Boolean
        Dim cnx As New ClassConexion
        For Each cuenta As Object In cuentas
            If Val(cuenta & "") <= 0 Then
                ShowMessage.ShowMsg("Favor de seleccionar la cuenta.", ShowMsgImage.Alert)
                Return False
            ElseIf cnx.DevolverCampoParametros("select count(*) from tesoreriamovimientocuenta where id_tesoreriacuentamovimiento = ?p0 and observacion = 'SALDO INICIAL' and status = 1;", cuenta) = "0" Then
                ShowMessage.ShowMsg("La cuenta no tiene saldo inicial. Favor de capturarlo en Saldos iniciales.", ShowMsgImage.Alert)
                Return False
            End If
        Next
        If Val(txtImporte.Text) <= 0 Then
            ShowMessage.ShowMsg("Favor de escribir el importe.", ShowMsgImage.Alert)
            txtImporte.Focus()
        ElseIf cnx.DevolverCampoParametros("select count(*) from tesoreriacorte where date(fechaalta) >= ?p0 and status = 1;", fecha.Date) <> "0" Then
            ShowMessage.ShowMsg("Ya existe un corte de cuentas en la fecha del movimiento o después.", ShowMsgImage.Critical)
        Else
            Return ShowMessage.ShowMsg("¿Desea guardar el movimiento por " & Format(Val(txtImporte.Text), "##,##0.00") & "?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes
        End If
        Return False
    End Function

    ''' <summary>
    ''' Writes a movement of clave ENT or SAL on the account and moves its open balance
    ''' (tesoreriasaldo with corte = 0) by the same amount, the way FormCancelacionMovimientoCuenta
    ''' undoes it. The movement date keeps the time of the capture.
    ''' </summary>
    Public Shared Function RegistrarMovimiento(cuenta As Integer, clave As String, importe As Decimal, fecha As Date, observacion As String, sucursal As Integer) As Boolean
        Dim cnx As New ClassConexion
        Try
            cnx.manipuladorParametros("insert into tesoreriamovimientocuenta set id_sucursal = ?p0, " &
                                      "id_tesoreriatipomovimiento = (select id_tesoreriatipomovimiento from tesoreriatipomovimiento where clave = ?p1), " &
                                      "id_usuario = ?p2, id_usuariosucursal = ?p3, id_tesoreriacuentamovimiento = ?p4, importe = ?p5, " &
                                      "observacion = ?p6, fechaalta = ?p7, fechareal = now(), status = 1;",
                                      sucursal, clave, IDUsuario, IDUsuarioSucursal, cuenta, importe, Trim(observacion), fecha.Date.Add(Now.TimeOfDay))
            cnx.manipuladorParametros("update tesoreriasaldo set importe = importe + ?p0, actualizacion = now() where id_tesoreriacuenta = ?p1 and corte = 0 and status = 1;",
                                      If(clave = "SAL", -importe, importe), cuenta)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "FormEntradaCuenta", "RegistrarMovimiento")
            ShowMessage.ShowMsg("No se pudo guardar el movimiento.", ShowMsgImage.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Id of the TESORERIA account (principal = 1), 0 when there is none.
    ''' </summary>
    Public Shared Function CuentaPrincipal() As Integer
        Return Val(New ClassConexion().DevolverCAMPO("FormEntradaCuenta", "select id_tesoreriacuenta from tesoreriacuenta where status = 1 and principal = 1 limit 1;"))
    End Function

    Private Sub txtImporte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte.KeyPress
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtImporte.Text, e)
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
