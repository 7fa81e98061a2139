Imports MySql.Data.MySqlClient
''' <summary>
''' Maintains user accounts in a Windows form: creating them, editing them, deactivating or
''' reactivating them, and choosing which branches each user may work in. Every database call goes
''' through the shared ClassConexion instance `cnx`, and SQL text is built from the form's controls.
''' A user record is addressed by the pair txtID plus lblIDUsuarioSucursal. BuscarUsuario loads that
''' record into the controls and marks each branch row in DataGridSucursal as already stored, while
''' the grid's change events mark rows the user touches. ActualizarUsuario then uses those two row
''' markers to decide, per branch, whether to update, insert or skip. Limpiar resets everything back
''' to a blank new-user state.
''' </summary>
Public Class FormAltaUsuarios

    Dim cnx As New ClassConexion
    Public Funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' Set True by BuscarUsuario once an existing record is on screen; reset by Limpiar and by a
    ''' successful AltaUsario. TSInsertar uses it to ask about making a copy instead of a plain
    ''' save.
    ''' </summary>
    Dim insertar As Boolean
    Public valor As Boolean
    Dim sucursales As Integer
    ''' <summary>
    ''' Holds the last cash limit typed into txtLimiteCaja or loaded from the caja column. It is
    ''' written on Leave, on Enter and in BuscarUsuario.
    ''' </summary>
    Dim limitecaja As Double
    ''' <summary>
    ''' Mirrors the status of the loaded user (True when status is 1, and True after Limpiar).
    ''' TSEliminar uses it to choose between deactivating and activating.
    ''' </summary>
    Dim Activo As Boolean
    ''' <summary>
    ''' Set True only while BuscarUsuario writes stored branch states into the grid, so that
    ''' DataGridSucursal_CellValueChanged does not count those writes as user edits.
    ''' </summary>
    Dim bBD As Boolean = False
    Dim TablaParaBuscar As DataTable = Nothing
    ''' <summary>
    ''' Cleared when a button handler has already warned about a duplicate user name, so the
    ''' txtUsuario Leave event does not warn a second time. txtUsuario_TextChanged sets it back to
    ''' True.
    ''' </summary>
    Public noMostrarMsj As Boolean = True
    Private Sub FormAltaUsuarios_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim dtImagen As New DataTable
        Dim _rcImagen As Object
        ' Each active image row overwrites imglogo, so the picture shown comes from the last row
        ' returned. With no rows, imglogo keeps whatever value it already had.
        dtImagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each _rcImagen In dtImagen.Rows
            imglogo = Funciones.Bytes_Imagen(_rcImagen(0))
        Next
        PictureBox1.BackgroundImage = imglogo
        Try
            validar = False

        Catch ex As MySqlException
            MsgBox("No se cargo la ventana correctamente")
        End Try
    End Sub
    Private Sub LlenarCombo()
        ' Rebuilds the combos and the branch grid. Each grid row starts with modificacion = 0 and
        ' bd = 0, meaning unchanged and not yet stored for this user.
        cnx.LlenarCombo("select * from perfil where status=1;", ComboPerfil, "perfil", "id_perfil")
        DataGridSucursal.DataSource = cnx.DataTable("select id_sucursal,nombre, 0 as modificacion, 0 as bd from sucursal where status=1 ;")
        cnx.LlenarCombo("select * from tipousuario where status=1;", ComboTipoUsuario, "tipo", "id_tipousuario")
        ' The UNION adds a placeholder row whose value is -1. The profile-8 checks treat -1 as "no
        ' messaging service chosen".
        cnx.LlenarCombo("SELECT 'SELECCIONE LA MENSAJERIA' AS mensajeria ,-1 AS id_mensajeria UNION " &
                        "SELECT mensajeria, id_mensajeria FROM mensajerias WHERE STATUS=1;", cmbMensajerias, "mensajeria", "id_mensajeria")
    End Sub

    Private Sub TSInsertar_Click(sender As System.Object, e As System.EventArgs) Handles TSInsertar.Click
        ' The duplicate check runs before the field validation pass. noMostrarMsj is cleared so
        ' that the focus move does not make txtUsuario_Leave repeat the same warning.
        If VerificarUsuario() Then
            ShowMessage.ShowMsg("El usuario ya existe, Favor de elegir otro", ShowMsgImage.Alert)
            txtUsuario.Focus()
            noMostrarMsj = False
            Exit Sub
        End If

        ' After this pass the shared validar flag is read. True means a required field failed; the
        ' flag is reset so the next attempt starts clean.
        Funciones.RecorrerControles(Me, True)

        If validar = True Then
            validar = False
            Exit Sub
        End If
        ' Both password boxes are always compared here, because a new user always needs a
        ' password.
        If Not (String.Equals(txtPassword.Text, txtConfirmar.Text)) Then
            Funciones.Mensaje("Las contraseñas no coinciden, favor de verificarlas", 1)
            Exit Sub
        End If
        ' Profile 8 is the delivery profile and requires a real messaging service. With profile 8
        ' and the placeholder (-1) selected, the save stops here.
        If cmbMensajerias.SelectedValue = -1 And ComboPerfil.SelectedValue = 8 Then
            ShowMessage.ShowMsg("EL PERFIL DEL USUARIO ES DE REPARTIDOR, FAVOR DE ELEGIR UNA MENSAJERIA", ShowMsgImage.Alert)
            cmbMensajerias.Focus()
            Exit Sub
        End If
        Dim a As MsgBoxResult
        Dim exito As Boolean
        ' insertar is True when an existing user was loaded. The confirmation then warns that
        ' saving creates a new record rather than changing the loaded one.
        If insertar Then
            a = MsgBox("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?", MsgBoxStyle.OkCancel, "Puro Pollo")
            If a = MsgBoxResult.Ok Then
                exito = AltaUsario()
            End If
        Else
            a = MsgBox("¿Desea guardar el registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
            If a = MsgBoxResult.Ok Then
                exito = AltaUsario()
            End If
        End If
        ' exito stays False when the user cancels or AltaUsario fails, so the form keeps its data
        ' for another try.
        If exito Then
            Limpiar()
        End If
    End Sub


    Private Sub TSGuardar_Click(sender As System.Object, e As System.EventArgs) Handles TSGuardar.Click
        Try
            Dim exito As Boolean
            ' This handler validates before checking for duplicates, which is the reverse of
            ' TSInsertar. Any failure leaves the form untouched.
            Funciones.RecorrerControles(Me, True)

            If validar = True Then
                validar = False
                noMostrarMsj = False
                Exit Sub
            End If

            If VerificarUsuario() Then
                ShowMessage.ShowMsg("EL USUARIO YA EXISTE, FAVOR DE ELEGIR OTRO", ShowMsgImage.Alert)
                txtUsuario.Focus()
                noMostrarMsj = False
                Exit Sub
            End If
            If cmbMensajerias.SelectedValue = -1 And ComboPerfil.SelectedValue = 8 Then
                ShowMessage.ShowMsg("EL PERFIL DEL USUARIO ES DE REPARTIDOR, FAVOR DE ELEGIR UNA MENSAJERIA", ShowMsgImage.Alert)
                cmbMensajerias.Focus()
                Exit Sub
            End If
            ' Passwords are compared only when "change password" is ticked. Otherwise both boxes
            ' hold the ten-asterisk mask set by MostrarModificarContraseña and are not saved.
            If CheckContraseña.Checked Then
                If Not String.Equals(txtPassword.Text, txtConfirmar.Text) Then
                    ShowMessage.ShowMsg("LAS CONTRASEÑAS NO COINCIDEN, " & vbNewLine &
                                        "FAVOR DE VERIFICARLAS", ShowMsgImage.Alert)
                    Exit Sub
                End If
            End If


            ' An update needs an id, and the id-plus-branch pair must still exist in usuario. An
            ' empty id points the user to the insert button instead.
            If Not txtID.Text = "" Then
                Dim a As MsgBoxResult
                If cnx.devolverRegistro(Me.Name, "select * from usuario " &
                                        "where id_usuario='" & txtID.Text & "' and id_sucursal = " & lblIDUsuarioSucursal.Text & "; ") = True Then
                    a = MsgBox("¿Esta seguro de Actualizar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If a = MsgBoxResult.Ok Then
                        exito = ActualizarUsuario()
                    End If
                Else
                    MsgBox("El usuario que quiere actualizar no existe.", MsgBoxStyle.OkOnly, "Puro Pollo")

                End If
            Else
                MsgBox("El usuario que quiere actualizar no existe, Para Insertar un nuevo registro presione el boton '" & TSInsertar.Text & "'.", MsgBoxStyle.OkOnly, "Puro Pollo")
            End If
            If exito Then
                Limpiar()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub
    Private Sub TSEliminar_Click(sender As System.Object, e As System.EventArgs) Handles TSEliminar.Click
        If Not txtID.Text = "" Then
            Try
                ' This existence check uses id_usuario alone, while the soft delete and
                ' reactivation that follow also filter by lblIDUsuarioSucursal.
                Dim encontro As Boolean = cnx.devolverRegistro(Me.Name, "select * from usuario where id_usuario='" & txtID.Text & "' ")
                If encontro Then
                    ' The same button either deactivates or reactivates, depending on the status
                    ' BuscarUsuario read, which is kept in Activo.
                    If Activo Then
                        Dim a As MsgBoxResult
                        a = MsgBox("¿Esta seguro de eliminar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                        If a = MsgBoxResult.Ok Then
                            EliminarUsuario()
                            Limpiar()
                        End If
                    Else
                        Dim a As MsgBoxResult
                        a = MsgBox("¿Esta seguro de Activar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                        If a = MsgBoxResult.Ok Then
                            ActivarUsuario()
                            Limpiar()
                        End If
                    End If
                End If
            Catch ex As MySqlException
                MsgBox("No se elimino correctamente Usuario. 'AltaUsuario, Usuario'", vbCritical, "Puro Pollo")
            End Try
        Else
            MsgBox("El usuario que quiere Eliminar no existe", MsgBoxStyle.OkOnly, "Puro Pollo")
        End If
    End Sub
    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Inserts the user row and then one usuariosucursal row per grid row. The second step depends
    ''' on the id returned by the first. Returns False on a MySqlException from either step; a
    ''' failure in the second step leaves the user row already inserted.
    ''' </summary>
    Private Function AltaUsario() As Boolean
        Dim idUsuario As Integer
        Try
            Dim tipousuarioMensajeria As String = ""
            ' id_mensajeria is written only for profile 8 with a real service (value above 0);
            ' otherwise the column is left out of the insert.
            If cmbMensajerias.SelectedValue > 0 AndAlso ComboPerfil.SelectedValue = 8 Then         'El id_tipo 8 corresponde al perfil de repartidor
                tipousuarioMensajeria = ", id_mensajeria=" & cmbMensajerias.SelectedValue
            End If

            ' An empty limit becomes "0" so CDec below does not fail. For example, "1234.5" goes
            ' through CDec and the "###0.00" format and is written as caja = 1234.50.
            If Trim(txtLimiteCaja.Text).Length = 0 Then
                txtLimiteCaja.Text = "0"
            End If
            ' The True argument makes manipuladorDatos return a value that is used as the new
            ' user's id, both for the audit entry and for the branch rows below.
            idUsuario = cnx.manipuladorDatos(" insert into usuario set nombre ='" & MySqlHelper.EscapeString(txtNombre.Text) & "', " &
                                " id_sucursal = " & ModuloVariablesGlobales.IDSucursal & ", " &
                                " apellido='" & MySqlHelper.EscapeString(txtApellido.Text) & "', " &
                                " usuario = '" & MySqlHelper.EscapeString(txtUsuario.Text) & "' , " &
                                " password = md5('" & MySqlHelper.EscapeString(Trim(txtPassword.Text)) & "') , " &
                                " caja= " & Format(CDec(Trim(txtLimiteCaja.Text)), "###0.00") & ", " &
                                " id_perfil = " & ComboPerfil.SelectedValue & ", " &
                                " id_tipousuario = " & ComboTipoUsuario.SelectedValue & ", " &
                                " status=1, " &
                                " fechaalta=now() " & tipousuarioMensajeria &
                                " ;", True)

            cnx.Bitacora(idUsuario, "usuario", "INSERT")

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AltaUsuario()")
            ShowMessage.ShowMsg("NO SE GUARDÓ CORRECTAMENTE LA SUCURSAL DEL USUARIO.", ShowMsgImage.Critical)
            Return False
        End Try

        Try
            ' Every grid row is inserted, checked or not. Checked rows get status 1 and unchecked
            ' rows get status 0, so the user ends up with one usuariosucursal row per active
            ' branch.
            For Each Row As DataGridViewRow In DataGridSucursal.Rows

                Dim chkAplica As DataGridViewCheckBoxCell = TryCast(Row.Cells("APLICA"), DataGridViewCheckBoxCell)
                Dim estatusCelda As Integer
                If Convert.ToBoolean(chkAplica.Value) Then
                    estatusCelda = 1
                Else
                    estatusCelda = 0
                End If
                cnx.manipuladorDatos(" insert into usuariosucursal" &
                    " set" &
                    " id_sucursal = " & Row.Cells(1).Value & "  , " &
                    "id_usuario=" & idUsuario & ", " &
                    " id_sucursalalta = " & ModuloVariablesGlobales.IDSucursal & "," &
                    "id_usuariosucursalalta=" & ModuloVariablesGlobales.IDSucursal & " , " &
                    " fechaalta=now()" &
                    ", status=" & estatusCelda & " ;", False)
            Next
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AltaUsuario()")
            ShowMessage.ShowMsg("NO SE GUARDÓ CORRECTAMENTE LA SUCURSAL DEL USUARIO.", ShowMsgImage.Critical)
            Return False
        End Try
        ' Clearing insertar and validar lets the next record start fresh even before Limpiar runs.
        insertar = False

        validar = False

        Return True
    End Function
    ''' <summary>
    ''' Updates the loaded user and then applies the branch grid row by row. Returns False on a
    ''' MySqlException, after logging the statement that failed.
    ''' </summary>
    Private Function ActualizarUsuario() As Boolean
        ' Declared outside the Try so the catch block can log the exact SQL that failed.
        Dim consulta As String = ""
        Try
            Dim actualizapass As String = ""
            ' The password is only rewritten when the box is ticked; otherwise the column is left
            ' out of the SET list.
            If CheckContraseña.Checked = True Then
                actualizapass = " PASSWORD= MD5('" & MySqlHelper.EscapeString(txtPassword.Text) & "') , "
            End If
            Dim tipousuarioMensajeria As String = ""
            If cmbMensajerias.SelectedValue > 0 AndAlso ComboPerfil.SelectedValue = 8 Then         'El id_tipo 8 corresponde al perfil de repartidor
                tipousuarioMensajeria = ", id_mensajeria=" & cmbMensajerias.SelectedValue
            Else
                ' Any profile other than 8, or no chosen service, stores NULL. This removes a
                ' service left over from an earlier delivery profile.
                tipousuarioMensajeria = ", id_mensajeria=null"
            End If

            ' An empty limit becomes "0" so that CDec below can parse it.
            If Trim(txtLimiteCaja.Text).Length = 0 Then
                txtLimiteCaja.Text = "0"
            End If
            consulta = " update  usuario set nombre ='" & MySqlHelper.EscapeString(Trim(txtNombre.Text)) & "', " &
                                        " apellido='" & MySqlHelper.EscapeString(Trim(txtApellido.Text)) & "', " &
                                        " usuario = '" & MySqlHelper.EscapeString(Trim(txtUsuario.Text)) & "' , " &
                                        actualizapass &
                                        " caja= '" & Format(CDec(Trim(txtLimiteCaja.Text)), "###0.00") & "', " &
                                        " id_perfil = '" & ComboPerfil.SelectedValue & "', " &
                                        " id_tipousuario = '" & ComboTipoUsuario.SelectedValue & "', " &
                                        " id_sucursalactualiza = '" & ModuloVariablesGlobales.IDSucursal & "', " &
                                        " actualizacion=now() " & tipousuarioMensajeria & " where id_usuario = '" & txtID.Text & "' " &
                                        " and id_sucursal = '" & lblIDUsuarioSucursal.Text & "' ;"

            cnx.manipuladorDatos(consulta, False)
            cnx.Bitacora(CInt(txtID.Text), "USUARIO", "UPDATE")      'BITACORA
            ' Cells(1) is the branch id, Cells(3) is set to 1 when the checkbox was changed, and
            ' Cells(4) is 1 when the branch was already stored. For example, a stored branch that
            ' was toggled is updated; a branch not yet stored is inserted with its current
            ' checkbox state whether or not it was touched; a stored branch left alone is skipped.
            For Each Row As DataGridViewRow In DataGridSucursal.Rows
                Dim chkAplica As DataGridViewCheckBoxCell = TryCast(Row.Cells("APLICA"), DataGridViewCheckBoxCell)
                Dim estatusCelda As Integer
                If Convert.ToBoolean(chkAplica.Value) Then
                    estatusCelda = 1
                Else
                    estatusCelda = 0
                End If
                If Row.Cells(3).Value = 1 And Row.Cells(4).Value = 1 Then
                    ' The match uses id_usuariosucursalalta = lblIDUsuarioSucursal, the same key
                    ' BuscarUsuario used to mark Cells(4), so only rows that were loaded get
                    ' updated.
                    consulta = " update usuariosucursal set  status = " & estatusCelda & ", " &
                                    " id_sucursalactualiza = " & ModuloVariablesGlobales.IDSucursal & ", " &
                                    " actualizacion = now() " &
                     " where " &
                      "id_usuario = '" & txtID.Text & "' and  " &
                      " id_usuariosucursalalta = '" & lblIDUsuarioSucursal.Text & "' and " &
                      " id_sucursal = '" & Row.Cells(1).Value & "' " &
                      " ;"
                    cnx.manipuladorDatos(consulta, False)
                ElseIf Row.Cells(4).Value = 0 Then
                    consulta = " insert into usuariosucursal" &
                    " set" &
                     " id_sucursal = '" & Row.Cells(1).Value & "', " &
                     " id_usuario='" & txtID.Text & "', " &
                     " id_sucursalalta = '" & ModuloVariablesGlobales.IDSucursal & "', " &
                     " id_usuariosucursalalta='" & lblIDUsuarioSucursal.Text & "' , " &
                     " fechaalta=now(), status='" & estatusCelda & "' ;"
                    cnx.manipuladorDatos(consulta, False)
                End If


            Next
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message & " : " & consulta, Me.Name, "ActualizarUsuario()")
            ShowMessage.ShowMsg("NO SE ACTUALIZÓ CORRECTAMENTE EL USUARIO", ShowMsgImage.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' A soft delete: status goes to 0 and the login name gets a "BAJA-" prefix. For example,
    ''' "jperez" becomes "BAJA-jperez", which frees that name for VerificarUsuario and for a new
    ''' user.
    ''' </summary>
    Private Sub EliminarUsuario()
        Try
            cnx.manipuladorDatos(" update  usuario  set status=0,  usuario=concat('BAJA-',usuario)  where id_usuario = " & txtID.Text & "  and id_sucursal = " & lblIDUsuarioSucursal.Text & ";", False)
            cnx.Bitacora(CInt(txtID.Text), "USUARIO", "UPDATE")      'BITACORA
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "EliminarUsuario()")
            MsgBox("No se dio de baja correctamente el Usuario. 'Sub ActualizarUsuario, Detalle'", vbCritical, "Puro Pollo")
        End Try
    End Sub
    Private Sub ActivarUsuario()
        Try
            ' Reverses EliminarUsuario. MySQL SUBSTRING is 1-based, so position 6 drops the
            ' five-character prefix: "BAJA-jperez" becomes "jperez". Names without the prefix are
            ' kept as they are.
            cnx.manipuladorDatos(" update  usuario  set status=1,  actualizacion=now(), usuario=if(usuario like 'BAJA-%',substring(usuario,6),usuario)  where id_usuario = " & txtID.Text & "  and id_sucursal = " & lblIDUsuarioSucursal.Text & " ;", False)
            cnx.Bitacora(CInt(txtID.Text), "USUARIO", "UPDATE")      'BITACORA
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ActivarUsuario()")
            MsgBox("No se activo correctamente el Usuario. 'Sub ActualizarUsuario, Detalle'", vbCritical, "Puro Pollo")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the form from the usuario row matching txtID and lblIDUsuarioSucursal, then ticks the
    ''' grid's branches from usuariosucursal. Show/hide of the buttons depends on whether the row
    ''' exists.
    ''' </summary>
    Private Sub BuscarUsuario()

        Try
            Dim respuestadb As MySqlDataReader
            respuestadb = cnx.consulta(" select id_usuario,nombre,apellido,usuario,password,caja,id_perfil,fechaalta,actualizacion, " &
                                " status, id_tipousuario, id_mensajeria from usuario where id_usuario='" & txtID.Text &
                                "' and id_sucursal = " & lblIDUsuarioSucursal.Text & " ;")
            ' Read is called before HasRows is tested. When there is no row, the GetValue calls
            ' are never reached.
            respuestadb.Read()
            If respuestadb.HasRows Then
                txtID.Enabled = False
                MostrarBotones(True)
                If respuestadb.GetValue(1) Is DBNull.Value Then
                    txtNombre.Text = ""
                Else

                    txtNombre.Text = respuestadb.GetValue(1)

                End If
                If respuestadb.GetValue(2) Is DBNull.Value Then
                    txtApellido.Text = ""
                Else
                    txtApellido.Text = respuestadb.GetValue(2)
                End If
                If respuestadb.GetValue(3) Is DBNull.Value Then
                    txtUsuario.Text = ""
                Else
                    txtUsuario.Text = respuestadb.GetValue(3)
                End If
                ' An existing user's password is never shown. The checkbox appears unticked, and
                ' the boxes are masked and locked.
                CheckContraseña.Visible = True
                CheckContraseña.Checked = False
                MostrarModificarContraseña()

                If respuestadb.GetValue(5) Is DBNull.Value Then
                    txtLimiteCaja.Text = "00.00"
                Else
                    txtLimiteCaja.Text = respuestadb.GetValue(5)
                    ' Shown with group separators, for example 1234.5 is displayed as "1,234.50"
                    ' (the separators follow the current culture).
                    txtLimiteCaja.Text = Format(CDbl(txtLimiteCaja.Text), "###,###,###,##0.00")
                    limitecaja = respuestadb.GetValue(5)
                End If
                If Not respuestadb.GetValue(9) Is DBNull.Value Then
                    ' Status 1 turns the button into "Desactivar"; any other status turns it into
                    ' "Activar".
                    If respuestadb.GetValue(9) = 1 Then
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
                        TSEliminar.Text = "Desactivar"
                        Activo = True
                    Else
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images(1)
                        TSEliminar.Text = "Activar"
                        Activo = False
                    End If
                End If
                If Not respuestadb.GetValue(10) Is DBNull.Value Then
                    Dim tipo As Integer = respuestadb.GetValue(10)
                    Me.ComboTipoUsuario.SelectedValue = tipo
                End If
                ' The profile is set before the messaging service, because
                ' ComboPerfil_SelectedIndexChanged resets cmbMensajerias to -1 for non-delivery
                ' profiles. Setting it afterwards keeps the loaded value.
                Me.ComboPerfil.SelectedValue = respuestadb.GetValue(6)
                If Not respuestadb.GetValue(11) Is DBNull.Value AndAlso Me.ComboPerfil.SelectedValue = 8 Then         'El id_tipo 8 corresponde al perfil de repartidor
                    Me.cmbMensajerias.SelectedValue = respuestadb.GetValue(11)
                End If

                ' The reader is closed and the connection released before the next query runs on
                ' the same ClassConexion.
                respuestadb.Close()
                cnx.Desconectar()

                ' The grid is reloaded so the markers from any earlier record start back at 0
                ' before the stored branches are applied.
                DataGridSucursal.DataSource = cnx.DataTable("select id_sucursal,nombre, 0 as modificacion, 0 as bd from sucursal where status=1 ;")
                respuestadb = cnx.consulta("select id_sucursal,status from usuariosucursal where id_usuario='" & txtID.Text & "' and id_usuariosucursalalta=" & lblIDUsuarioSucursal.Text & ";")

                If respuestadb.HasRows Then
                    While respuestadb.Read
                        For Each row As DataGridViewRow In DataGridSucursal.Rows

                            ' Branch ids are compared as strings. A match sets the checkbox from
                            ' the stored status and sets Cells(4) to 1, so ActualizarUsuario
                            ' updates that branch instead of inserting it.
                            If CStr(row.Cells(1).Value) = respuestadb.GetValue(0) Then
                                ' bBD stays True only for these writes, so CellValueChanged does
                                ' not set the changed marker in Cells(3).
                                bBD = True
                                If respuestadb.GetValue(1) = 1 Then
                                    row.Cells(0).Value = True
                                    row.Cells(4).Value = 1
                                Else
                                    row.Cells(0).Value = False
                                    row.Cells(4).Value = 1
                                End If

                                bBD = False
                            End If
                        Next
                    End While

                End If
                respuestadb.Close()
                cnx.Desconectar()
                ' Marks the form as showing an existing record, which TSInsertar reads.
                insertar = True
            Else
                MostrarBotones(False)
                MsgBox("No existe el registro", MsgBoxStyle.OkOnly, "Puro Pollo")
            End If
            respuestadb.Close()
            cnx.Desconectar()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "BuscarUsuario()")
            MsgBox("No se consulto correctamente el Usuario de Usuario. 'Sub BuscarUsuario - AltaUsuarios'", vbCritical, "Puro Pollo")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the password boxes for three cases. A loaded user with the box unticked shows locked
    ''' masks; ticked means empty boxes that can be edited; a new user, where the checkbox is
    ''' hidden, also gets empty editable boxes.
    ''' </summary>
    Private Sub MostrarModificarContraseña()
        If CheckContraseña.Visible = True Then
            If CheckContraseña.Checked = False Then
                txtPassword.Text = "**********"
                txtConfirmar.Text = "**********"
                txtPassword.Enabled = False
                txtConfirmar.Enabled = False

            Else
                txtPassword.Text = ""
                txtConfirmar.Text = ""
                txtPassword.Enabled = True
                txtConfirmar.Enabled = True

            End If
        Else
            txtPassword.Text = ""
            txtConfirmar.Text = ""
            txtPassword.Enabled = True
            txtConfirmar.Enabled = True

        End If
    End Sub

    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        Limpiar()
    End Sub

    Private Sub txtID_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyDown
        ' Enter loads the typed id and F1 opens the search list.
        If e.KeyCode = Keys.Enter Then
            BuscarUsuario()

        ElseIf e.KeyCode = Keys.F1 Then
            btnBuscarProveedor_Click(sender, e)
        End If
    End Sub

    Private Sub btnEditarPerfil_Click(sender As System.Object, e As System.EventArgs) Handles btnEditarPerfil.Click
        FormAltaPerfiles.ShowDialog()
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        Funciones.nom_KeyPress(sender, e)
        Funciones.TAB(e)
    End Sub

    Private Sub txtApellido_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtApellido.KeyPress
        Funciones.nom_KeyPress(sender, e)
        Funciones.TAB(e)
    End Sub

    Private Sub txtUsuario_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        Funciones.TAB(e)
    End Sub

    Private Sub txtPassword_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        Funciones.TAB(e)

    End Sub

    Private Sub txtConfirmar_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        Funciones.TAB(e)
    End Sub

    Private Sub ComboPerfil_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboPerfil.KeyPress
        Funciones.TAB(e)
    End Sub

    Private Sub txtLimiteCaja_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLimiteCaja.KeyPress
        Funciones.SoloNumeros(e)
        Funciones.SoloUnPunto(sender.text, e)

    End Sub

    Private Sub txtUsuario_KeyPress_1(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtUsuario.KeyPress
        Funciones.nom_KeyPress(sender, e)
        Funciones.TAB(e)

    End Sub

    Private Sub txtPassword_KeyPress_1(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        Funciones.TAB(e)

    End Sub

    Private Sub txtConfirmar_KeyPress_1(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtConfirmar.KeyPress
        Funciones.TAB(e)

    End Sub

    Private Sub TextBox3_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        Funciones.TAB(e)
        Funciones.SoloNumeros(e)
    End Sub

    Private Sub TextBox4_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        Funciones.TAB(e)
    End Sub

    Private Sub TextBox2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        Funciones.TAB(e)
    End Sub

    Private Sub TextBox1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        Funciones.TAB(e)
        Funciones.SoloNumeros(e)
    End Sub

    Private Sub txtID_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        Funciones.SoloNumeros(e)

    End Sub


    ''' <summary>
    ''' Keeps the typed limit in limitecaja and reformats the box, for example "12.5" becomes
    ''' "12.50". An empty box is left alone, so CDbl is never called on "".
    ''' </summary>
    Private Sub txtLimiteCaja_Leave(sender As System.Object, e As System.EventArgs) Handles txtLimiteCaja.Leave
        If Not txtLimiteCaja.Text = "" Then
            limitecaja = txtLimiteCaja.Text
            txtLimiteCaja.Text = Format(CDbl(txtLimiteCaja.Text), "#0.00")
        End If
    End Sub

    Private Sub txtUsuario_Leave(sender As System.Object, e As System.EventArgs) Handles txtUsuario.Leave
        If VerificarUsuario() And noMostrarMsj Then
            ShowMessage.ShowMsg("EL USUARIO YA EXISTE, FAVOR DE ELEGIR OTRO", ShowMsgImage.Alert)
        End If
    End Sub
    ''' <summary>
    ''' Returns True when another record already uses the typed login name. The record currently
    ''' loaded (same id and branch) does not count. For example, editing user 5 at branch 2 while
    ''' keeping its own name returns False. The first match alone decides, and any error returns
    ''' False, which lets the save go on.
    ''' </summary>
    Private Function VerificarUsuario() As Boolean
        Dim bValor As Boolean = False
        Try
            Dim rs As MySqlDataReader = cnx.consulta("select id_usuario,id_sucursal,usuario from usuario where usuario='" & MySqlHelper.EscapeString(txtUsuario.Text) & "';")
            Dim IDU As Integer
            Dim IDS As Integer
            If rs.HasRows Then
                rs.Read()
                IDU = rs.GetValue(0)
                IDS = rs.GetValue(1)
                ' The empty Then branch means the match is the record being edited, so bValor
                ' stays False.
                If Trim(txtID.Text) = CStr(IDU) And Trim(lblIDUsuarioSucursal.Text) = CStr(IDS) Then

                Else
                    bValor = True
                End If
            End If
            rs.Close()
            cnx.Desconectar()
            Return bValor
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "VerificarUsuario")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "VerificarUsuario")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Same reformatting as on Leave, triggered by Enter.
    ''' </summary>
    Private Sub txtLimiteCaja_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtLimiteCaja.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not txtLimiteCaja.Text = "" Then
                limitecaja = txtLimiteCaja.Text
                txtLimiteCaja.Text = Format(CDbl(txtLimiteCaja.Text), "##0.00")
            End If
        End If
    End Sub

    Private Sub txtStatus_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        Funciones.TAB(e)
    End Sub

    Private Sub ComboPerfil_TextChanged(sender As Object, e As System.EventArgs) Handles ComboPerfil.TextChanged
    End Sub
    Private Sub btnBuscarProveedor_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscarProveedor.Click
        ' The list shows every user with the profile name, a text status, and the name of the
        ' first active branch, or 'SIN SUCURSAL' when there is none. The selection is written back
        ' into txtID, txtNombre and lblIDUsuarioSucursal.
        ClassBusquedas.MuestraUsuario(cnx.DataTable("select u.id_usuario,u.id_sucursal, " &
                                                          " u.nombre as nombre, u.apellido as apellido, u.usuario as usuario, u.caja , p.perfil, " &
                                                          " if(u.status=0,'inactivo','activo') as status,  " &
                                                          " ifnull ((  select s.nombre from usuariosucursal us, sucursal s " &
                                                          " where us.id_sucursal = s.id_sucursal " &
                                                          " and us.id_usuario=u.id_usuario " &
                                                          " and us.status=1 limit 1),'SIN SUCURSAL')    as nombresucursal" &
                                                          " from usuario u  inner join perfil p  " &
                                                          " on (u.id_perfil = p.id_perfil) "), txtID, txtNombre, lblIDUsuarioSucursal, 0, 2, 1, Me, 5, True)
        ' A record is loaded only when the search left an id in txtID.
        If Trim(txtID.Text.Length) > 0 Then
            BuscarUsuario()
        End If
    End Sub

    Private Sub FormAltaUsuarios_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        ' Permissions are applied first, then Limpiar fills the combos and the grid. Until the
        ' form is shown, those controls stay empty.
        perfil.PermisosVentana(Me)
        Limpiar()

    End Sub
    Private Sub MostrarID()
        txtID.Text = cnx.ultimo_id("usuario", "lannenexadministrativo")
        txtID.Enabled = False
        txtNombre.Focus()
    End Sub
    ''' <summary>
    ''' Returns the form to a blank new-user state: reloaded lists, a fresh id, a hidden password
    ''' toggle, Activo True, a limit of "0.00", only the insert button visible, and no loaded branch
    ''' key.
    ''' </summary>
    Private Sub Limpiar()
        LlenarCombo()
        Funciones.RecorrerControles(Me, False)
        MostrarID()
        CheckContraseña.Checked = False
        CheckContraseña.Visible = False
        MostrarModificarContraseña()
        insertar = False
        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
        TSEliminar.Text = "Desactivar"
        Activo = True
        txtLimiteCaja.Text = "0.00"
        MostrarBotones()
        ' An empty lblIDUsuarioSucursal means no record is loaded. TSHuella and the update lookups
        ' rely on that.
        lblIDUsuarioSucursal.Text = ""

    End Sub
    ''' <summary>
    ''' With the default False only "insert" is available; passing True shows "save" and
    ''' "delete/activate" for a loaded record.
    ''' </summary>
    Private Sub MostrarBotones(Optional Mostrar As Boolean = False)
        TSEliminar.Visible = Mostrar
        TSGuardar.Visible = Mostrar
        TSInsertar.Visible = Not Mostrar
    End Sub


    Private Sub CheckContraseña_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckContraseña.CheckedChanged
        MostrarModificarContraseña()
    End Sub

    ''' <summary>
    ''' Header events (row -1) are ignored. A user change to the APLICA checkbox sets the changed
    ''' marker in column 3 so that ActualizarUsuario writes that branch.
    ''' </summary>
    Private Sub DataGridSucursal_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridSucursal.CellValueChanged
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        If Not bBD Then

            If DataGridSucursal.Columns(e.ColumnIndex).Name = "APLICA" Then
                Dim row As DataGridViewRow = DataGridSucursal.Rows(e.RowIndex)
                Dim chek As DataGridViewCheckBoxCell = TryCast(row.Cells("APLICA"), DataGridViewCheckBoxCell)
                DataGridSucursal.Item(3, DataGridSucursal.CurrentRow.Index).Value = 1
            End If
        End If


    End Sub

    ''' <summary>
    ''' Commits a checkbox click right away, so CellValueChanged fires on the click instead of only
    ''' when the cell loses focus.
    ''' </summary>
    Private Sub DataGridSucursal_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles DataGridSucursal.CurrentCellDirtyStateChanged
        If DataGridSucursal.IsCurrentCellDirty Then
            DataGridSucursal.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Ticks or unticks every branch and marks every row as changed, so an update writes the new
    ''' state for every stored branch.
    ''' </summary>
    Private Sub CheckTodas_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckTodas.CheckedChanged
        Dim estado As Boolean = False
        If CheckTodas.Checked = True Then
            estado = True
        End If
        For Each row As DataGridViewRow In DataGridSucursal.Rows
            row.Cells(0).Value = estado
            row.Cells(3).Value = 1
        Next
    End Sub

    Private Sub TSHuella_Click(sender As System.Object, e As System.EventArgs) Handles TSHuella.Click

        ' The fingerprint form gets the user's identity only when both id and branch are present.
        ' Otherwise it is cleared and opened with Busqueda False.
        If Trim(lblIDUsuarioSucursal.Text).Length > 0 And Trim(txtID.Text).Length > 0 Then
            FormRegistrosHuella.lbIDUsuarioSucursal.Text = Trim(lblIDUsuarioSucursal.Text)
            FormRegistrosHuella.txtId.Text = Trim(txtID.Text)
            FormRegistrosHuella.Busqueda = True
            FormRegistrosHuella.txtUsuario.Text = Trim(txtUsuario.Text)
            FormRegistrosHuella.lbNombre.Text = "NOMBRE: " & Trim(txtNombre.Text) & " " & Trim(txtApellido.Text)
        Else
            FormRegistrosHuella.lbIDUsuarioSucursal.Text = ""
            FormRegistrosHuella.txtId.Text = ""
            FormRegistrosHuella.Busqueda = False
            FormRegistrosHuella.txtUsuario.Text = ""
            FormRegistrosHuella.lbNombre.Text = ""


        End If

        FormRegistrosHuella.ShowDialog()


    End Sub

    Private Sub FormAltaUsuarios_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' Escape goes through the exit button, so closing follows the same path as a click.
            Case Keys.Escape
                TSSalir.PerformClick()
        End Select

    End Sub

    ''' <summary>
    ''' Editing the name turns the Leave warning back on after a button handler suppressed it.
    ''' </summary>
    Private Sub txtUsuario_TextChanged(sender As Object, e As System.EventArgs) Handles txtUsuario.TextChanged
        noMostrarMsj = True
    End Sub

    Private Sub ComboPerfil_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboPerfil.SelectedIndexChanged
        ' Skips events raised while the combo has no ValueMember yet, when SelectedValue would not
        ' be a profile id.
        If ComboPerfil.ValueMember = "" Then Exit Sub
        ' The delivery profile shows the messaging combo and moves the controls below it down,
        ' shrinking the grid from 196 to 130 to make room.
        If ComboPerfil.SelectedValue = 8 Then         'El id_tipo 8 corresponde al perfil de repartidor
            Label9.Visible = True
            cmbMensajerias.Visible = True
            Label1.Location = New Point(6, 147)
            ComboTipoUsuario.Location = New Point(9, 176)
            Label10.Location = New Point(6, 214)
            CheckTodas.Location = New Point(183, 214)
            DataGridSucursal.Height = 130
            DataGridSucursal.Location = New Point(10, 240)
            cmbMensajerias.Focus()
        Else
            Label9.Visible = False
            cmbMensajerias.Visible = False
            Label1.Location = New Point(6, 85)
            ComboTipoUsuario.Location = New Point(9, 109)
            Label10.Location = New Point(6, 147)
            CheckTodas.Location = New Point(183, 147)
            DataGridSucursal.Height = 196
            DataGridSucursal.Location = New Point(10, 171)
            txtLimiteCaja.Focus()
            ' Other profiles reset the service to the -1 placeholder, so a hidden combo never
            ' carries a leftover choice into the save.
            cmbMensajerias.SelectedValue = -1
        End If
    End Sub
End Class
