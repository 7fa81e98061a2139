''' <summary>
''' Lets the signed-in user change their own password. Saving first asks MySQL whether the typed
''' current password matches the stored MD5 hash. It then requires a non-empty new password that
''' equals its confirmation, and asks the user to confirm. Only then does it write the new hash
''' together with the updating branch and a timestamp. Limpiar resets the form when it is shown and
''' after each successful change, and database errors are logged rather than shown.
''' </summary>
Public Class FormMiUsuario

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles

    Private Sub FormMiUsuario_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Limpiar()
        txtContraActual.Focus()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        ModificarUsuario()
    End Sub

    Private Sub txtContraConfirmar_Leave(sender As Object, e As EventArgs)
        If txtContraNueva.Text.Length > 0 Then
            If txtContraNueva.Text <> txtContraConfirmar.Text Then
                lblError.Text = "Las Contraseñas no coinciden"
            Else
                lblError.Text = ""
            End If
        End If

    End Sub

    Private Sub ModificarUsuario()
        Dim valor As String = ""
        Try
            If txtContraActual.Text.Length > 0 Then
                ' The comparison runs inside MySQL, which yields 1 when md5 of the escaped typed
                ' text equals the stored password for the user and branch held in the global IDs,
                ' and 0 otherwise.
                If cnx.DevolverCAMPO(Me.Name, "select if(password = md5('" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtContraActual.Text) & "'),1,0)  from usuario where id_usuario=" & IDUsuario & " and id_sucursal=" & IDUsuarioSucursal & ";") = 0 Then
                    funciones.Mensaje("Favor de poner su contraseña actual correctamente", 1)
                    txtContraActual.Focus()
                    Exit Sub
                End If
            Else
                ShowMessage.ShowMsg("Favor de poner su contraseña actual.", ShowMsgImage.Alert)
                txtContraActual.Focus()
                Exit Sub
            End If

            ' The checks run in a fixed order: current password, then an empty new password, then
            ' a mismatch. Each failure shows a message and exits before anything is written.
            If txtContraNueva.Text.Length = 0 Then
                ShowMessage.ShowMsg("Favor de poner su contraseña nueva.", ShowMsgImage.Alert)
                txtContraNueva.Focus()
                Exit Sub
            End If

            If txtContraNueva.Text <> txtContraConfirmar.Text Then
                ShowMessage.ShowMsg("Las contraseñas no coinciden.", ShowMsgImage.Alert)
                ' The label is set as well as the message box, so the mismatch stays visible after
                ' the dialog closes.
                lblError.Text = "Las Contraseñas no coinciden"
                Exit Sub
            Else
                lblError.Text = ""
            End If

            ' Answering No writes nothing and leaves the typed fields in place.
            If ShowMessage.ShowMsg("Se actualizará la contraseña de su usuario.", "¿Desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' The row is keyed by the user's own branch, but IDSucursal records the branch
                ' performing the update, and these two can differ.
                cnx.manipuladorDatos(" update usuario set  password = md5('" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtContraNueva.Text) & "'), " & _
                                     " id_sucursalactualiza = " & ModuloVariablesGlobales.IDSucursal & ", " & _
                                     " actualizacion = now() where id_usuario = '" & IDUsuario & "' " & _
                                     " and id_sucursal = '" & ModuloVariablesGlobales.IDUsuarioSucursal & "'  ; ", False)
                ShowMessage.ShowMsg("Se actualizó correctamente.", ShowMsgImage.Info)
                Limpiar()

            End If


        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Both handlers only log, so a failed update gives the user no message and skips the
            ' success notice.
            cnx.Log(ex.Message, Me.Name, "ModificarUsuario")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ModificarUsuario")
        End Try
    End Sub

    Private Sub Limpiar()
        funciones.RecorrerControles(Me, False)
        lblError.Text = ""
        txtContraActual.Focus()
    End Sub

    ''' <summary>
    ''' Both new-password boxes pass their keystrokes through the same nom_KeyPress filter, so what
    ''' can be typed into each stays the same.
    ''' </summary>
    Private Sub txtContraNueva_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtContraNueva.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub

    Private Sub txtContraConfirmar_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtContraConfirmar.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub
End Class
