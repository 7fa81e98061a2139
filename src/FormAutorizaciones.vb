''' <summary>
''' Supervisor authorisation. The caller sets opcion and reads the authorising user afterwards:
''' IDUsuarioAlertaRollos for "ALERTAROLLOSPENDIENTES", IDUsuarioTesoreria for "HOJACORTEVIRTUAL"
''' and "VALORESTESORERIA" (0 = refused), FormOrdenServicio.autorizacion when no opcion is set.
''' Treasury options take a treasury profile, the others an administrative or supervisor user. User
''' and password are checked, or user and fingerprint when LECTOR_HUELLA is on, as in
''' FormAutorizacionesSimples.
''' </summary>
Public Class FormAutorizaciones
    Dim cnx As New ClassConexion
    Dim huella As New ClassHuella
    Public opcion As String = ""
    Dim conHuella As Boolean

    Private Sub FormAutorizaciones_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        IDUsuarioAlertaRollos = 0 : IDUsuarioTesoreria = 0
        conHuella = cnx.devolverRegistro(Name, "select valor from configuracionesauditoria where configuracion='LECTOR_HUELLA' and valor=1;")
        txtPassword.Enabled = Not conHuella
        txtUsuario.Clear() : txtPassword.Clear()
        txtUsuario.Focus()
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim tesoreria As Boolean = opcion = "HOJACORTEVIRTUAL" Or opcion = "VALORESTESORERIA"
        Dim dt As DataTable = cnx.DataTableParametros("SELECT u.id_usuario FROM usuario u INNER JOIN perfil p ON p.id_perfil = u.id_perfil INNER JOIN tipousuario t ON t.id_tipousuario = u.id_tipousuario " &
            "WHERE u.status = 1 AND u.usuario = ?p0 AND (?p2 OR u.password = md5(?p1)) AND IF(?p3, p.perfil LIKE '%TESORERIA%', t.administrativo = 1 OR t.supervisor = 1) LIMIT 1",
            Trim(txtUsuario.Text), Trim(txtPassword.Text), If(conHuella, 1, 0), If(tesoreria, 1, 0))
        Dim id As Integer = If(dt.Rows.Count > 0, dt.Rows(0)(0), 0)
        If id > 0 And conHuella Then
            If Not huella.validarHuella(id, IDSucursal) Then id = 0
        ElseIf id = 0 Then
            ShowMsg("USUARIO O CONTRASEÑA INCORRECTOS, O SIN PERMISO PARA AUTORIZAR.", ShowMsgImage.Alert)
        End If
        If id = 0 Then
            txtUsuario.Focus()
            Exit Sub
        End If
        Select Case opcion
            Case "ALERTAROLLOSPENDIENTES" : IDUsuarioAlertaRollos = id
            Case "HOJACORTEVIRTUAL", "VALORESTESORERIA" : IDUsuarioTesoreria = id
            Case Else : FormOrdenServicio.autorizacion = True
        End Select
        Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Close()
    End Sub

    Private Sub FormAutorizaciones_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' FormOrdenServicio opens this window without setting opcion.
        opcion = ""
    End Sub

    Private Sub txtPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPassword.KeyDown, txtUsuario.KeyDown
        If e.KeyCode = Keys.Enter Then btnAceptar.PerformClick()
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
