Imports MySql.Data.MySqlClient
''' <summary>
''' Asks for a user name, checks it against the rule chosen by opcion, optionally adds a fingerprint
''' check, and leaves the result in permiso and in shared user-ID variables that the caller reads
''' after the form closes.
''' </summary>
Public Class FormAutorizacionesSimples
    Dim cnx As New ClassConexion


    ''' <summary>
    ''' Selects the case in validar and the label text in limpiarVariables; set it before showing
    ''' the form, because the Shown handler uses it straight away.
    ''' </summary>
    Public opcion As String
    Dim huella As New ClassHuella
    ''' <summary>
    ''' The caller reads this after the form closes. It is set to False on every show, on cancel, on
    ''' a failed attempt and at the start of each validar call, so it is True only after a
    ''' successful validation.
    ''' </summary>
    Public permiso As Boolean = False
    ''' <summary>
    ''' Inside validar a local variable of the same name hides this field, so any id_sucursal
    ''' written there refers to the local one.
    ''' </summary>
    Public id_sucursal As Integer
    Private Sub txtUsuario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUsuario.KeyPress
        ' Character 13 is Enter; any other key is left for normal typing.
        If Asc(e.KeyChar) = 13 Then
            If Trim(txtUsuario.Text) = "" Then
                txtUsuario.Focus()
                ShowMessage.ShowMsg("FAVOR DE INGRESAR SU USUARIO", ShowMsgImage.Alert)
            Else
                ' Runs the same validation as the button, passing the key event args as plain
                ' EventArgs.
                btnAceptar_Click(sender, e)
            End If

        End If
    End Sub
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Try
            If Trim(txtUsuario.Text) = "" Then
                ShowMessage.ShowMsg("FAVOR DE INGRESAR SU USUARIO", ShowMsgImage.Alert)
                txtUsuario.Focus()
            Else


                ' validar does the database lookup and any fingerprint check, and sets permiso and
                ' the matching shared ID as it goes.
                If validar() Then
                    P1.Visible = False
                    P2.Visible = True
                    ' The form closes with permiso still True and the shared ID filled in, so the
                    ' caller can see who authorised the action.
                    Me.Close()

                Else
                    txtUsuario.Focus()
                    ' Clears permiso, every shared ID and the text box before the message, so a
                    ' rejected attempt leaves no partial authorisation behind.
                    limpiarVariables()
                    ShowMessage.ShowMsg("EL USUARIO QUE INGRESO NO TIENE PERMISOS " + vbNewLine + _
                                        "PARA LA ACCIÓN QUE QUIERE REALIZAR", ShowMsgImage.Alert)
                End If


            End If
        Catch ex As Exception
            ' Only logged; the form stays open and permiso keeps whatever value it had when the
            ' exception happened.
            cnx.Log(ex.Message, Me.Name, "btnAceptar_Click")
        End Try

    End Sub

    Sub limpiarVariables()

        ' Builds the prompt label from opcion, for example "TESORERIA" gives "USUARIO TESORERIA:",
        ' while GENERAL, VIDEOS or a blank option give plain "USUARIO:".
        If Trim(opcion).Length > 0 Then
            If opcion = "GENERAL" Or opcion = "VIDEOS" Then
                lbUsuario.Text = "USUARIO:"
            Else
                lbUsuario.Text = "USUARIO " + opcion + ":"
            End If
        Else
            lbUsuario.Text = "USUARIO:"
        End If

        ' Resets the shared authoriser IDs that the cases below may fill, so a value from an
        ' earlier authorisation cannot leak into this one.
        IDUsuarioTesoreria = 0
        IDUsuarioCortePeriodoInventario = 0
        IDUsuarioInventarioFisicoPlanta = 0
        IDUsuarioCambioDescanso = 0
        IDUsuarioAjuste = 0
        permiso = False
        txtUsuario.Text = ""
        P1.Visible = True
        P2.Visible = False

    End Sub

    ''' <summary>
    ''' Runs every time the form is shown, so a reused instance starts from a clean state.
    ''' </summary>
    Private Sub FormAutorizaciones_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        limpiarVariables()
        txtUsuario.Focus()
    End Sub


    Function validar() As Boolean
        Dim valido As Boolean = False
        Dim dt As New DataTable
        Dim lector As MySqlDataReader
        Dim id_usuario As Integer
        Dim id_sucursal As Integer
        Dim Usuario As String
        Try
            ' A comma-separated profile list read from configuration; only the CONTROL Y CALIDAD
            ' case uses it, pasting it directly inside IN(...).
            Dim perfil As String = cnx.DevolverCAMPO(Name, "Select valor from configuracionesauditoria where configuracion like '%PERFILES PARA DAR SALIDA A RUTA%'")
            ' Any case path that never assigns permiso therefore ends as a denial.
            permiso = False

            Dim validarHuel As Boolean = False
            ' True when the LECTOR_HUELLA setting exists with valor 1; each case then also
            ' requires huella.validarHuella to pass before granting.
            validarHuel = cnx.devolverRegistro(Name, "select valor from configuracionesauditoria where configuracion='LECTOR_HUELLA' and valor=1;")
            ' Each case looks up the typed user name under its own rule; an opcion with no
            ' matching case falls to Case Else and is denied.
            Select Case opcion
                Case "CONTROL Y CALIDAD"
                    If validarHuel = True Then
                        ' LIMIT 1 means the loop below runs at most once, just copying that row's
                        ' ID, branch and name.
                        dt = cnx.DataTable("select id_usuario,id_sucursal,nombre from usuario u where u.status = 1 and " & _
                                           " u.usuario = '" & TextoSql(Trim(txtUsuario.Text)) & "' and id_perfil in(" + perfil + ") limit 1;")

                        If dt.Rows.Count > 0 Then
                            For Each dr As DataRow In dt.Rows
                                id_usuario = dr.Item(0)
                                id_sucursal = dr.Item(1)
                                Usuario = dr.Item(2)
                            Next
                            ' The fingerprint is checked against the user's own branch from the
                            ' row, not the current branch.
                            If huella.validarHuella(id_usuario, id_sucursal) = False Then
                                permiso = False
                            Else
                                permiso = True
                            End If
                        Else
                            ' Only this path shows its own message; btnAceptar then shows its
                            ' generic denial as well.
                            ShowMessage.ShowMsg("NO SE ENCONTRO EL USUARIO INGRESADO", ShowMsgImage.Alert, "PERMISO")
                            permiso = False
                        End If
                    Else
                        ' With the reader off, finding an active user in the configured profiles
                        ' is enough to grant.
                        dt = cnx.DataTable("select id_usuario,id_sucursal,nombre from usuario u where u.status = 1 and " & _
                                           " u.usuario = '" & TextoSql(Trim(txtUsuario.Text)) & "' and id_perfil in(" + perfil + ") limit 1;")

                        If dt.Rows.Count > 0 Then
                            For Each dr As DataRow In dt.Rows
                                id_usuario = dr.Item(0)
                                id_sucursal = dr.Item(1)
                                Usuario = dr.Item(2)
                            Next

                            permiso = True
                        End If
                    End If

                Case "GENERAL"
                    If validarHuel = True Then
                        ' With the reader on, any active user with this name matches whatever
                        ' their branch; the query below instead requires an active link in
                        ' usuariosucursal to the current IDSucursal.
                        lector = cnx.consulta(" SELECT u.id_usuario, u.id_sucursal," & _
                                              "concat(nombre,' ',apellido,' ',u.id_usuario,' ',u.id_sucursal) as nombre " & _
                                              "FROM usuario u " & _
                                              "INNER JOIN tipousuario tu on (u.id_tipousuario = tu.id_tipousuario) " & _
                                              " WHERE  u.usuario ='" & TextoSql(Trim(txtUsuario.Text)) & "' and u.status=1 " & _
                                              " limit 0,1; ")

                    Else
                        lector = cnx.consulta(" SELECT u.id_usuario, u.id_sucursal," & _
                                              "concat(nombre,' ',apellido,' ',u.id_usuario,' ',u.id_sucursal) as nombre " & _
                                              "FROM usuario u " & _
                                              "INNER JOIN tipousuario tu on (u.id_tipousuario = tu.id_tipousuario) " & _
                                              " inner join usuariosucursal us on (u.id_usuario = us.id_usuario) " & _
                                              " WHERE us.id_sucursal='" & IDSucursal & "' and us.status=1 " & _
                                              " AND u.usuario ='" & TextoSql(Trim(txtUsuario.Text)) & "' " & _
                                              " limit 0,1; ")
                    End If
                    ' Only the first row is read; the reader is closed on both paths before any
                    ' fingerprint call.
                    If lector.Read() Then
                        id_usuario = lector.Item(0)
                        id_sucursal = lector.Item(1)
                        lector.Close()
                        ' OrElse short-circuits, so when the reader setting is off validarHuella
                        ' is never called and a found user is enough.
                        permiso = (validarHuel = False OrElse huella.validarHuella(id_usuario, id_sucursal))
                    Else
                        lector.Close()
                    End If

                Case "TESORERIA"

                    ' Active user whose profile name contains TESORERIA. The code treats an empty
                    ' result as "no match".
                    Dim Us As String = cnx.DevolverCAMPO(Name, "SELECT u.id_usuario" & vbNewLine & _
                                                         "FROM usuario u" & vbNewLine & _
                                                         "INNER JOIN perfil p ON p.ID_PERFIL = u.ID_PERFIL" & vbNewLine & _
                                                         "WHERE u.status = 1 AND p.perfil LIKE '%TESORERIA%' AND u.usuario ='" & TextoSql(Trim(txtUsuario.Text)) & "'")

                    ' The fingerprint is checked against the current IDSucursal, passing the ID as
                    ' the string returned by the query.
                    If Us <> "" AndAlso (validarHuel = False OrElse huella.validarHuella(Us, IDSucursal)) Then
                        ' The string ID is converted implicitly into the shared variable that the
                        ' caller reads.
                        IDUsuarioTesoreria = Us
                        permiso = True
                    Else
                        IDUsuarioTesoreria = 0
                        permiso = False

                    End If

                Case "CORTEPERIODOINVENTARIO"
                    ' Reset before the lookup so a previous authoriser's ID cannot survive a
                    ' failed check.
                    IDUsuarioCortePeriodoInventario = 0
                    ' Only the single user ID hard-coded in the IN list can authorise this option.
                    Dim Us As String = cnx.DevolverCAMPO(Name, "SELECT u.id_usuario" & vbNewLine & _
                                                         "FROM usuario u" & vbNewLine & _
                                                         "WHERE u.status = 1 AND u.id_usuario IN (2472) AND u.usuario ='" & TextoSql(Trim(txtUsuario.Text)) & "';")
                    If Us <> "" Then
                        If validarHuel = True Then
                            If huella.validarHuella(Us, IDSucursal) = False Then
                                IDUsuarioCortePeriodoInventario = 0
                                permiso = False
                            Else
                                IDUsuarioCortePeriodoInventario = Us
                                permiso = True
                            End If
                        Else
                            IDUsuarioCortePeriodoInventario = Us
                            permiso = True
                        End If
                    Else
                        IDUsuarioCortePeriodoInventario = 0
                        permiso = False

                    End If

                Case "INVENTARIOFISICOPLANTA"
                    IDUsuarioInventarioFisicoPlanta = 0
                    ' Only the two user IDs in the IN list can authorise this option.
                    Dim Us As String = cnx.DevolverCAMPO(Name, "SELECT u.id_usuario" & vbNewLine & _
                                                         "FROM usuario u" & vbNewLine & _
                                                         "WHERE u.status = 1 AND u.id_usuario IN (5,152) AND u.usuario ='" & TextoSql(Trim(txtUsuario.Text)) & "';")

                    If Us <> "" Then
                        If validarHuel = True Then
                            If huella.validarHuella(Us, IDSucursal) = False Then
                                IDUsuarioInventarioFisicoPlanta = 0
                                permiso = False
                            Else
                                IDUsuarioInventarioFisicoPlanta = Us
                                permiso = True
                            End If
                        Else
                            IDUsuarioInventarioFisicoPlanta = Us
                            permiso = True
                        End If
                    Else
                        IDUsuarioInventarioFisicoPlanta = 0
                        permiso = False

                    End If

                Case "CAMBIARDIADESCANSO"
                    Dim Us As String = ""
                    ' Here permission depends on the user's profile ID, not on a list of user IDs.
                    Us = cnx.DevolverCAMPO(Name, "SELECT u.id_usuario" & vbNewLine & _
                                                         "FROM usuario u" & vbNewLine & _
                                                         "INNER JOIN perfil p ON p.ID_PERFIL = u.ID_PERFIL" & vbNewLine & _
                                                         "WHERE u.status = 1  AND u.usuario ='" & TextoSql(Trim(txtUsuario.Text)) & "'" & vbNewLine & _
                                                         "AND u.ID_PERFIL IN (5,13,19,23,26,27,28,32);")

                    If Us <> "" Then
                        ' The ID is stored before the fingerprint check and set back to 0 if the
                        ' check fails; permiso then stays False from its reset at the top.
                        IDUsuarioCambioDescanso = Us
                        If validarHuel = True Then
                            If huella.validarHuella(IDUsuarioCambioDescanso, IDSucursal) = True Then
                                permiso = True
                            Else
                                IDUsuarioCambioDescanso = 0
                            End If
                        Else
                            permiso = True
                        End If
                    Else
                        IDUsuarioCambioDescanso = 0
                        permiso = False

                    End If

                Case "AUTORIZAAJUSTE"
                    Dim Us As String = ""
                    ' Only the two user IDs in the IN list qualify; the profile join adds no
                    ' condition beyond requiring a matching perfil row.
                    Us = cnx.DevolverCAMPO(Name, "SELECT u.id_usuario" & vbNewLine & _
                                                         "FROM usuario u" & vbNewLine & _
                                                         "INNER JOIN perfil p ON p.ID_PERFIL = u.ID_PERFIL" & vbNewLine & _
                                                         "WHERE u.status = 1  AND u.usuario ='" & TextoSql(Trim(txtUsuario.Text)) & "'" & vbNewLine & _
                                                         "AND u.ID_USUARIO IN (5,2472);")

                    If Us <> "" Then
                        ' Same pattern as CAMBIARDIADESCANSO: the ID is written first and
                        ' withdrawn if the fingerprint check fails.
                        IDUsuarioAjuste = Us
                        If validarHuel = True Then
                            If huella.validarHuella(IDUsuarioAjuste, IDSucursal) = True Then
                                permiso = True
                            Else
                                IDUsuarioAjuste = 0
                            End If
                        Else
                            permiso = True
                        End If
                    Else
                        IDUsuarioAjuste = 0
                        permiso = False

                    End If
                Case "AUTORIZACOSTOPROVEEDOR"
                    ' This option reuses IDUsuarioTesoreria to carry the authoriser, so the caller
                    ' must read that variable rather than a dedicated one.
                    IDUsuarioTesoreria = 0
                    Dim Us As String = cnx.DevolverCAMPO(Name, "SELECT u.id_usuario" & vbNewLine & _
                                                         "FROM usuario u" & vbNewLine & _
                                                         "INNER JOIN perfil p ON p.ID_PERFIL = u.ID_PERFIL" & vbNewLine & _
                                                         "WHERE u.status = 1  AND u.usuario ='" & TextoSql(Trim(txtUsuario.Text)) & "'" & vbNewLine & _
                                                         "AND u.id_usuario IN (2472,2475,152,5);")

                    If Us <> "" Then
                        IDUsuarioTesoreria = Us
                        If validarHuel = True Then
                            If huella.validarHuella(IDUsuarioTesoreria, IDSucursal) = True Then
                                permiso = True
                            Else
                                IDUsuarioTesoreria = 0
                            End If
                        Else
                            permiso = True
                        End If

                    Else
                        IDUsuarioTesoreria = 0
                        permiso = False

                    End If
                Case "CAPTURAMERMA"
                    ' Like AUTORIZACOSTOPROVEEDOR, this reports the authoriser through
                    ' IDUsuarioTesoreria, with its own list of allowed user IDs.
                    IDUsuarioTesoreria = 0
                    Dim Us As String = cnx.DevolverCAMPO(Name, "SELECT u.id_usuario" & vbNewLine & _
                                                         "FROM usuario u" & vbNewLine & _
                                                         "INNER JOIN perfil p ON p.ID_PERFIL = u.ID_PERFIL" & vbNewLine & _
                                                         "WHERE u.status = 1  AND u.usuario ='" & TextoSql(Trim(txtUsuario.Text)) & "'" & vbNewLine & _
                                                         "AND u.id_usuario IN (152,5,3582,2472);")

                    If Us <> "" Then
                        IDUsuarioTesoreria = Us
                        If validarHuel = True Then
                            If huella.validarHuella(IDUsuarioTesoreria, IDSucursal) = True Then
                                permiso = True
                            Else
                                IDUsuarioTesoreria = 0
                            End If
                        Else
                            permiso = True
                        End If

                    Else
                        IDUsuarioTesoreria = 0
                        permiso = False

                    End If
                Case "PRECIOPACTPROV"
                    ' Also reports through IDUsuarioTesoreria, with a different list of allowed
                    ' user IDs.
                    IDUsuarioTesoreria = 0
                    Dim Us As String = cnx.DevolverCAMPO(Name, "SELECT u.id_usuario" & vbNewLine & _
                                                         "FROM usuario u" & vbNewLine & _
                                                         "INNER JOIN perfil p ON p.ID_PERFIL = u.ID_PERFIL" & vbNewLine & _
                                                         "WHERE u.status = 1  AND u.usuario ='" & TextoSql(Trim(txtUsuario.Text)) & "'" & vbNewLine & _
                                                         "AND u.id_usuario IN (2472,152,523);")

                    If Us <> "" Then
                        IDUsuarioTesoreria = Us
                        If validarHuel = True Then
                            If huella.validarHuella(IDUsuarioTesoreria, IDSucursal) = True Then
                                permiso = True
                            Else
                                IDUsuarioTesoreria = 0
                            End If
                        Else
                            permiso = True
                        End If

                    Else
                        IDUsuarioTesoreria = 0
                        permiso = False

                    End If
                Case "CONVERSIONPORCOMPUESTOS"
                    ' Has its own shared variable, which limpiarVariables does not reset, so it is
                    ' cleared here before the lookup.
                    IDUsuarioConversionPorCompuesto = 0
                    Dim Us As String = cnx.DevolverCAMPO(Name, "SELECT u.id_usuario" & vbNewLine & _
                                                         "FROM usuario u" & vbNewLine & _
                                                         "INNER JOIN perfil p ON p.ID_PERFIL = u.ID_PERFIL" & vbNewLine & _
                                                         "WHERE u.status = 1  AND u.usuario ='" & TextoSql(Trim(txtUsuario.Text)) & "'" & vbNewLine & _
                                                         "AND u.id_usuario IN (3582,2472,2475,152,5);")

                    ' A single condition: a user must be found, and the fingerprint must pass when
                    ' the reader is on; otherwise the ID goes back to 0.
                    If Us <> "" AndAlso (validarHuel = False OrElse huella.validarHuella(Us, IDSucursal)) Then
                        IDUsuarioConversionPorCompuesto = Us
                        permiso = True
                    Else
                        IDUsuarioConversionPorCompuesto = 0
                        permiso = False

                    End If
                Case "ELIMINARPRODUCTOPEDIDO"
                    ' An administrative user, or a supervisor of the branch the order is for.
                    Dim dtAut As DataTable = cnx.DataTableParametros("SELECT u.id_usuario FROM usuario u INNER JOIN tipousuario t ON t.id_tipousuario = u.id_tipousuario WHERE u.status = 1 AND u.usuario = ?p0 AND (t.administrativo = 1 OR (t.supervisor = 1 AND EXISTS (SELECT 1 FROM usuariosucursal us WHERE us.id_usuario = u.id_usuario AND us.status = 1 AND us.id_sucursal = ?p1))) LIMIT 1", Trim(txtUsuario.Text), id_sucursal)
                    ' Takes the first column of the first row, or 0 when no user qualifies.
                    IDUsuarioAuditoria = If(dtAut.Rows.Count > 0, dtAut.Rows(0)(0), 0)
                    ' Needs a positive ID; the fingerprint is checked only when the reader setting
                    ' is on.
                    permiso = IDUsuarioAuditoria > 0 AndAlso (Not validarHuel OrElse huella.validarHuella(IDUsuarioAuditoria, IDSucursal))
                Case Else
                    permiso = False

            End Select


        Catch ex As Exception
            ' Returns whatever permiso held when the exception was raised, which is False if it
            ' happened before any case granted.
            cnx.Log(ex.Message, Me.Name, "validar()")

        End Try

        Return permiso


    End Function

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Clears permiso and the shared IDs so the caller sees a denial after cancelling.
        limpiarVariables()
        Me.Close()
    End Sub

    Private Sub FormAutorizaciones_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape behaves exactly like the Cancel button.
        If e.KeyCode = Keys.Escape Then btnCancelar_Click(sender, e)
    End Sub

    Private Function TextoSql(ByVal valor As String) As String
        ' Doubles backslashes first, then single quotes, so the value can sit inside a
        ' single-quoted MySQL literal; for example a\b'c becomes a\\b''c.
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

End Class
