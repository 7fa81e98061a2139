''' <summary>J001: signing in at the preselected server branch opens the main window; a wrong password keeps the login window.</summary>
Public Class SesionTests

    ''' <summary>
    ''' ServerTextBox is set before Show, and after Show branch 1 must already be selected. The
    ''' password is confirmed with Enter in its box before the accept button is clicked.
    ''' </summary>
    Private Sub Entrar(ByVal clave As String)
        Dim login = Ventanas.FormLogin
        login.ServerTextBox.Text = "127.0.0.1"
        login.Show()
        Assert.Equal(1, CInt(login.SucursalCombobox.SelectedValue))
        login.UsernameTextBox.Text = "admin"
        login.PasswordTextBox.Text = clave
        Teclear(login.PasswordTextBox, ChrW(Keys.Enter))
        login.btbaceptar.PerformClick()
    End Sub

    <Fact>
    Public Sub J001_EntrarAbreLaVentanaPrincipalConUsuarioYSucursal()
        Dim textos = Responder(Sub() Entrar("mala"))
        Assert.Contains("Usuario o contraseña incorrectos", textos)
        EnPrograma(Sub()
                       Assert.True(Ventanas.FormLogin.Visible)
                       ' After the refusal, the login window must stay open and no FormPrincipal
                       ' may be among the open forms.
                       Assert.DoesNotContain(Abiertas(), Function(f) TypeOf f Is FormPrincipal)
                   End Sub)
        ' With the event reminder setting (configuration 16) empty the main window opens all the same.
        Dim recordatorio = CStr(Valor("select valor from configuracionesauditoria where id_configuracionesauditoria = 16"))
        Dato("update configuracionesauditoria set valor = '' where id_configuracionesauditoria = 16")
        Try
            Responder(Sub() Entrar("admin"))
        Finally
            Dato("update configuracionesauditoria set valor = @0 where id_configuracionesauditoria = 16", recordatorio)
        End Try
        EnPrograma(Sub()
                       Assert.True(Ventanas.FormPrincipal.Visible)
                       Assert.False(Ventanas.FormLogin.Visible)
                       Assert.Equal("ADMINISTRADOR", Ventanas.FormPrincipal.ToolStripNombreUsuario.Text)
                       Assert.Equal("PEDIDO NACIONAL", Ventanas.FormPrincipal.ToolStripNombreSucursal.Text)
                   End Sub)
    End Sub

End Class
