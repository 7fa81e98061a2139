Imports MySql.Data.MySqlClient

Public Class FormRutaConfirma
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    ''' <summary>
    ''' Selects which caller receives the confirmed user, either "FormRuta" or "FormRegresoRuta".
    ''' Any other value updates no caller, and once the dialog closes nothing further runs.
    ''' </summary>
    Public FORM As String = ""
    ''' <summary>
    ''' Picks the fingerprint path when True and the password path when False. The Shown handler
    ''' also reads it to show or hide the password box.
    ''' </summary>
    Public lectorHuella As Boolean
    Public fComisariato As Boolean = False
    Private huella As New ClassHuella

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates the typed input and identifies an active user, either by fingerprint or by
    ''' password. It copies the user's id, branch and name onto the caller's default instance,
    ''' closes this dialog, then calls FormRuta.Guardar or shows FormRegresoRuta modally. Any
    ''' exception is logged and reported, and the dialog stays open.
    ''' </summary>
    Private Sub ComprobarUsuario()
        Dim resp As Boolean
        Dim rd As MySqlDataReader
        Dim Dt As New DataTable
        Dim idusuario As Integer
        Dim idsucursal As Integer
        Dim nombre As String = ""
        Try
            If Trim(txtUsuario.Text).Length = 0 Then
                ShowMessage.ShowMsg("INTRODUCE EL USUARIO", ShowMsgImage.Alert)
                txtUsuario.Focus()
                Exit Sub
            End If
            ' The password is required only while its box is visible, and the Shown handler ties
            ' that to lectorHuella being False.
            If txtContra.Visible = True Then
                If Trim(txtContra.Text).Length = 0 Then
                    ShowMessage.ShowMsg("INTRODUCE LA CONTRASEÑA", ShowMsgImage.Alert)
                    txtContra.Focus()
                    Exit Sub
                End If
            End If

            If lectorHuella = True Then
                ' Fingerprint mode looks up an active user (status 1) by name alone. Proof of
                ' identity comes from the fingerprint check below.
                Dt = cnx.DataTable("select id_usuario,id_sucursal,nombre from usuario u where u.status = 1 and  u.usuario = '" & MySqlHelper.EscapeString(Trim(txtUsuario.Text)) & "' limit 1;")

                If Dt.Rows.Count > 0 Then
                    ' Because of limit 1 this loop runs at most once and just takes that row's id,
                    ' branch and name.
                    For Each row As DataRow In Dt.Rows
                        idusuario = row.Item(0)
                        idsucursal = row.Item(1)
                        nombre = row.Item(2)
                    Next
                    ' The id and branch are passed as strings. On a failed match the sub simply
                    ' exits, leaving the dialog open with no message from this code.
                    If huella.validarHuella(CStr(idusuario), CStr(idsucursal)) = False Then Exit Sub


                    If FORM = "FormRuta" Then
                        FormRuta.IDUSer = idusuario
                        FormRuta.IDUSerSuc = idsucursal
                        FormRuta.NombreUser = nombre
                    End If
                    If FORM = "FormRegresoRuta" Then
                        FormRegresoRuta.IDUSer = idusuario
                        FormRegresoRuta.IDUSerSuc = idsucursal
                        FormRegresoRuta.NombreUser = nombre

                    End If

                    ' The dialog closes first, so the caller's follow-up step runs after this form
                    ' is gone.
                    Me.Close()
                    If FORM = "FormRuta" Then FormRuta.Guardar()
                    If FORM = "FormRegresoRuta" Then FormRegresoRuta.ShowDialog()

                Else
                    ShowMessage.ShowMsg("NO SE ENCONTRÓ EL USUARIO", ShowMsgImage.Alert)
                    Exit Sub
                End If


            Else
                ' Two queries are used. devolverRegistro only tests that a matching row exists,
                ' and consulta then reads its columns. The stored password is compared with MySQL
                ' md5 of the trimmed input.
                resp = cnx.devolverRegistro(Me.Name, " select id_usuario from usuario u where u.status = 1 and  u.usuario = '" & MySqlHelper.EscapeString(Trim(txtUsuario.Text)) & "' and u.password = md5('" & MySqlHelper.EscapeString(Trim(txtContra.Text)) & "') limit 1; ")
                If resp = True Then
                    rd = cnx.consulta(" select u.id_usuario,u.id_sucursal,u.usuario,u.nombre from usuario u where u.status = 1  and u.usuario = '" & MySqlHelper.EscapeString(Trim(txtUsuario.Text)) & "' and u.password = md5('" & MySqlHelper.EscapeString(Trim(txtContra.Text)) & "') limit 1; ")
                    If rd.HasRows Then
                        rd.Read()
                        If FORM = "FormRuta" Then
                            FormRuta.IDUSer = rd.GetValue(0)
                            FormRuta.IDUSerSuc = rd.GetValue(1)
                            FormRuta.NombreUser = rd.GetValue(3)
                        End If
                        If FORM = "FormRegresoRuta" Then
                            FormRegresoRuta.IDUSer = rd.GetValue(0)
                            FormRegresoRuta.IDUSerSuc = rd.GetValue(1)
                            FormRegresoRuta.NombreUser = rd.GetValue(2)
                        End If
                    Else
                        ' If the second read returns no row, the caller's user fields are reset to
                        ' 0 and Nothing. Flow still continues below to close this dialog and run
                        ' the caller's next step.
                        If FORM = "FormRuta" Then
                            FormRuta.IDUSer = 0
                            FormRuta.IDUSerSuc = 0
                            FormRuta.NombreUser = Nothing
                        End If
                        If FORM = "FormRegresoRuta" Then
                            FormRegresoRuta.IDUSer = 0
                            FormRegresoRuta.IDUSerSuc = 0
                            FormRegresoRuta.NombreUser = Nothing
                        End If
                        ShowMessage.ShowMsg("Los datos proporcionados no son correctos.", ShowMsgImage.Alert)
                        txtUsuario.Clear()
                        txtContra.Clear()
                    End If
                    ' The reader and connection are released before the form closes and control
                    ' passes to the caller.
                    rd.Close()
                    cnx.Desconectar()
                    Me.Close()
                    If FORM = "FormRuta" Then FormRuta.Guardar()
                    If FORM = "FormRegresoRuta" Then FormRegresoRuta.ShowDialog()

                Else
                    ' When the credentials don't match, both boxes are cleared and the dialog
                    ' stays open for another try.
                    ShowMessage.ShowMsg("Favor verifique su usuario y contraseña.", ShowMsgImage.Alert)
                    txtUsuario.Clear()
                    txtContra.Clear()
                End If
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ComprobarUsuario")
            ShowMessage.ShowMsg("Ocurrió un error al verificar el usuario.", ShowMsgImage.Alert)
        End Try

    End Sub
    ''' <summary>
    ''' Each time the dialog appears, the password box and its label are shown or hidden according
    ''' to lectorHuella, and both boxes are emptied.
    ''' </summary>
    Private Sub FormRutaConfirma_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If lectorHuella = True Then
            txtContra.Visible = False
            Label2.Visible = False
        Else
            txtContra.Visible = True
            Label2.Visible = True

        End If
        txtUsuario.Clear()
        txtContra.Clear()
        txtUsuario.Focus()
    End Sub

    Private Sub txtUsuario_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUsuario.KeyPress
        ' Both text boxes share the same key handling through funciones.TAB.
        funciones.TAB(e)
    End Sub

    Private Sub txtContra_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtContra.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' Accept runs the whole check. Cancel only closes and leaves the caller's user fields
        ' untouched.
        ComprobarUsuario()
    End Sub
End Class
