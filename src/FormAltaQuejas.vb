' Captures call-center complaints and suggestions and lets the user follow them up from the same
' screen. A new complaint goes through validarDatos, a confirmation and AltaQueja, which inserts
' it into callcenterquejas with status 2. A complaint is reopened through the btnBuscarQueja
' picker and BuscarQueja, then saved by ModificarQueja as an update or as a finalization (status
' 1). The pair txtQueja plus lbIDQuejaSuc identifies the loaded complaint, and the Enabled state
' of TSGuardar, TSActualizar and TSFinalizar separates new-entry mode from edit mode. limpiar
' returns the form to new-entry mode after every successful save and whenever the form is shown.
Imports MySql.Data.MySqlClient

Public Class FormAltaQuejas
    ''' <summary>
    ''' Shared by every query in the form; BuscarQueja closes its reader and calls Desconectar
    ''' itself once it is done with the row.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    ''' <summary>
    ''' Shared by save, update and finalize. The checks run in a fixed order and stop at the first
    ''' failure, which gets focus and a message. Phone, folio, consumption and solution are
    ''' optional.
    ''' </summary>
    Public Function validarDatos() As Boolean
        If Trim(txtNombre.Text).Length = 0 Then
            txtNombre.Focus()
            MsgBox("Es necesario introducir el nombre del cliente, por favor", MsgBoxStyle.Information, "Call Center")
            Return False
        ElseIf Trim(cmbSucursal.SelectedValue) = 0 Then
            cmbSucursal.Focus()
            MsgBox("Es necesario seleccionar la sucursal, por favor", MsgBoxStyle.Information, "Call Center")
            Return False
        ElseIf cmbTipoQueja.SelectedValue = 0 Then
            cmbTipoQueja.Focus()
            MsgBox("Es necesario seleccionar el tipo de queja por favor", MsgBoxStyle.Information, "Call Center")
            Return False
        ElseIf Trim(txtInconformidad.Text).Length = 0 Then
            txtInconformidad.Focus()
            MsgBox("Es necesario introducir la inconformidad, o sugerencia del cliente, por favor", MsgBoxStyle.Information, "Call Center")
            Return False
        End If

        Return True
    End Function

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        If validarDatos() = True Then
            ' Nothing is written unless the confirmation returns Ok. After a successful insert,
            ' limpiar clears the fields and recalculates the suggested next ID.
            If funciones.MensajeRespuesta("Verifique que la información se correcta, ¿Desea continuar?") = MsgBoxResult.Ok Then
                If AltaQueja() Then
                    limpiar()
                    ShowMessage.ShowMsg("Información guardada con éxito.", ShowMsgImage.Info)
                Else
                    ShowMessage.ShowMsg("Surgió un problema al intentar guardar la información, " & Chr(13) & Chr(10) & "contacte al departamento de Sistema por favor.", ShowMsgImage.Critical)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' lbIDQuejaSuc is filled only by the complaint picker, so an update is impossible until a
    ''' complaint has been loaded.
    ''' </summary>
    Private Sub TSActualizar_Click(sender As Object, e As EventArgs) Handles TSActualizar.Click
        If Trim(lbIDQuejaSuc.Text).Length = 0 Then
            btnBuscarQueja.Focus()
            ShowMessage.ShowMsg("Es necesario seleccionar un queja por favor.", ShowMsgImage.Info)
        ElseIf validarDatos() = True Then
            If funciones.MensajeRespuesta("Se actualizará la información, verifique que la informacón sea correcta, ¿Desea continuar?") = MsgBoxResult.Ok Then
                ' txtQueja supplies the complaint ID and lbIDQuejaSuc its owning branch; together
                ' they form the key of the WHERE clause. A False result leaves the form as it is.
                If ModificarQueja(Trim(txtQueja.Text), Trim(lbIDQuejaSuc.Text)) = True Then
                    limpiar()
                    ShowMessage.ShowMsg("Información actualizada con éxito.", ShowMsgImage.Info)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only if manipuladorDatos returned without throwing. Any exception, including a
    ''' bad folio conversion, is logged and yields False.
    ''' </summary>
    Private Function AltaQueja() As Boolean
        Dim flag As Boolean = False
        Dim folio As Integer = 0
        Dim pedido As String = ""
        Dim inconformidad As String = ""
        Dim solucion As String = ""

        Try
            ' A blank folio is stored as 0, and BuscarQueja later shows 0 as an empty box. Text
            ' that CInt cannot convert throws and ends in the Catch.
            If Trim(txtFolio.Text).Length > 0 Then
                folio = CInt(Trim(txtFolio.Text))
            End If

            If Trim(txtConsumo.Text).Length > 0 Then
                ' The free-text fields are passed through quitarSaltosLinea with a space argument
                ' and then uppercased, so "pizza fría" is saved as "PIZZA FRÍA".
                pedido = funciones.quitarSaltosLinea(Trim(txtConsumo.Text), " ").ToUpper
            End If

            If Trim(txtInconformidad.Text).Length > 0 Then
                inconformidad = funciones.quitarSaltosLinea(Trim(txtInconformidad.Text), " ").ToUpper
            End If

            If Trim(txtSolucion.Text).Length > 0 Then
                solucion = funciones.quitarSaltosLinea(Trim(txtSolucion.Text), " ").ToUpper
            End If

            ' id_sucursal is the logged-in branch (IDSucursal), while id_sucursalqueja is the
            ' branch the complaint is about, taken from the combo. Every new row starts with
            ' status 2, the only status the complaint picker lists. id_callcenterquejas is not
            ' sent, so the ID shown in txtQueja is informational only.
            cnx.manipuladorDatos("insert into callcenterquejas set id_sucursal='" & IDSucursal & "', " & _
                                 "telefono='" & MySqlHelper.EscapeString(Trim(txtTelefono.Text)) & "', cliente='" & MySqlHelper.EscapeString(Trim(txtNombre.Text)) & "', " & _
                                 "folio='" & folio & "', sucursal='" & MySqlHelper.EscapeString(Trim(cmbSucursal.Text)) & "', " & _
                                 "id_sucursalqueja='" & cmbSucursal.SelectedValue & "', " & _
                                 "pedido='" & MySqlHelper.EscapeString(pedido) & "', id_tipoqueja='" & cmbTipoQueja.SelectedValue & "', " & _
                                 "inconformidad='" & MySqlHelper.EscapeString(inconformidad) & "', " & _
                                 "solucion='" & MySqlHelper.EscapeString(solucion) & "', " & _
                                 "id_usuario='" & IDUsuario & "', id_usuariosucursal='" & IDUsuarioSucursal & "', " & _
                                 "fechaalta='" & funciones.ConvertirFechaHoraaMysql(date1.Value) & "', " & _
                                 "actualizacion=now(), status=2, " & _
                                 "id_tipotiempo='" & cmbTiempo.SelectedValue & "' " & _
                                 ";", False)

            ' Reached only after the insert call returned normally.
            flag = True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AltaQueja()")
            Return False
        End Try

        Return flag
    End Function

    ''' <summary>
    ''' Builds the same fields as AltaQueja. finalizar selects status 1 instead of 2, which closes
    ''' the complaint.
    ''' </summary>
    Private Function ModificarQueja(idQueja As String, idQuejaSuc As String, Optional finalizar As Boolean = False) As Boolean
        Dim flag As Boolean = False
        Dim folio As Integer = 0
        Dim pedido As String = ""
        Dim inconformidad As String = ""
        Dim solucion As String = ""
        Dim _status As Integer = 2

        Try
            If finalizar = True Then
                _status = 1
            End If

            If Trim(txtFolio.Text).Length > 0 Then
                folio = CInt(Trim(txtFolio.Text))
            End If

            If Trim(txtConsumo.Text).Length > 0 Then
                pedido = funciones.quitarSaltosLinea(Trim(txtConsumo.Text), " ").ToUpper
            End If

            If Trim(txtInconformidad.Text).Length > 0 Then
                inconformidad = funciones.quitarSaltosLinea(Trim(txtInconformidad.Text), " ").ToUpper
            End If

            If Trim(txtSolucion.Text).Length > 0 Then
                solucion = funciones.quitarSaltosLinea(Trim(txtSolucion.Text), " ").ToUpper
            End If

            ' Both key parts must be non-blank. Otherwise no update runs and the method returns
            ' False without logging anything.
            If Trim(idQueja).Length > 0 And Trim(idQuejaSuc).Length > 0 Then
                ' Writes the editor into the *actualiza columns and leaves the original creator
                ' columns untouched. fechaalta is not in the SET list, so a date changed in date1
                ' while editing is not saved.
                cnx.manipuladorDatos("update callcenterquejas set  telefono='" & MySqlHelper.EscapeString(Trim(txtTelefono.Text)) & "', " & _
                                     "cliente='" & MySqlHelper.EscapeString(Trim(txtNombre.Text)) & "', " & _
                                     "folio='" & folio & "', sucursal='" & MySqlHelper.EscapeString(Trim(cmbSucursal.Text)) & "', " & _
                                     "id_sucursalqueja='" & cmbSucursal.SelectedValue & "', " & _
                                     "id_tipoqueja='" & cmbTipoQueja.SelectedValue & "', " & _
                                     "pedido='" & MySqlHelper.EscapeString(pedido) & "', inconformidad='" & MySqlHelper.EscapeString(inconformidad) & "', " & _
                                     "solucion='" & MySqlHelper.EscapeString(solucion) & "', " & _
                                     "actualizacion=now(), " & _
                                     "id_sucursalactualiza='" & IDSucursal & "', " & _
                                     "id_usuarioactualiza='" & IDUsuario & "', " & _
                                     "id_usuariosucursalactualiza='" & IDUsuarioSucursal & "', " & _
                                     "id_tipotiempo='" & cmbTiempo.SelectedValue & "', " & _
                                     " status='" & _status & "' " & _
                                     "where id_callcenterquejas='" & MySqlHelper.EscapeString(Trim(idQueja)) & "' and " & _
                                     "id_sucursal='" & MySqlHelper.EscapeString(Trim(idQuejaSuc)) & "';", False)
                ' Set only after the update call returned normally, even if the WHERE clause
                ' matched no row.
                flag = True
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ModificarQueja()")
            Return False
        End Try

        Return flag
    End Function

    ''' <summary>
    ''' Puts the form into new-entry mode. Any exception is logged and not rethrown, so the form may
    ''' stay partly reset.
    ''' </summary>
    Private Sub limpiar()
        Try
            ' Limits the picker to yesterday onward. For example, a fechaHora of the 15th at 14:30
            ' gives a MinDate of the 14th at 00:00 and a value of the 15th at 00:00.
            date1.MinDate = DateAdd(DateInterval.Day, -1, fechaHora.Date)
            date1.Value = fechaHora.Date
            TSActualizar.Enabled = False
            TSGuardar.Enabled = True
            TSFinalizar.Enabled = False
            ' Suggests the next ID per branch as max+1, or 1 when the branch has no rows yet
            ' because ifnull replaces the NULL max.
            txtQueja.Text = cnx.DevolverCAMPO(Me.Name, "select ifnull(max(id_callcenterquejas)+1,1) from callcenterquejas where id_sucursal='" & IDSucursal & "';")
            txtUsuario.Text = Usuario
            lbIDQuejaSuc.Text = ""
            txtTelefono.Text = ""
            txtNombre.Text = ""
            txtFolio.Text = ""
            txtConsumo.Text = ""
            txtInconformidad.Text = ""
            txtSolucion.Text = ""
            lbIDCliente.Text = ""
            lbIDVenta.Text = ""

            ' The lists are reloaded on every reset; only branches flagged venta=1 and status=1
            ' are offered.
            cnx.LlenarCombo("select id_sucursal,nombre from sucursal where venta=1 and status=1;", cmbSucursal, "nombre", "id_sucursal")
            cnx.LlenarCombo("select id_tipoqueja,tipo from tipoqueja where status=1", cmbTipoQueja, "tipo", "id_tipoqueja")
            cnx.LlenarCombo("SELECT ID_TIPOTIEMPO,DESCRIPCION FROM tipotiempo WHERE STATUS=1;", cmbTiempo, "DESCRIPCION", "ID_TIPOTIEMPO")
            ' Setting 0 leaves both combos in the state validarDatos rejects, which forces an
            ' explicit choice.
            cmbSucursal.SelectedValue = 0
            cmbTipoQueja.SelectedValue = 0
            txtFolio.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiar()")
        End Try

    End Sub

    Private Sub TSLimpiar_Click(sender As Object, e As EventArgs) Handles TSLimpiar.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' Reset on Shown, after Load has already set the logo.
    ''' </summary>
    Private Sub FormAltaQuejas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        limpiar()
    End Sub

    Private Sub txtTelefono_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTelefono.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' F1 goes through btnBuscarCliente_Click, which passes Nothing, so the typed number is not
    ''' used and the picker opens.
    ''' </summary>
    Private Sub txtTelefono_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTelefono.KeyDown
        If e.KeyCode = Keys.F1 Then
            Call btnBuscarCliente_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Works in two ways. A non-blank tel looks the customer up directly by phone. A blank tel
    ''' opens a picker over all active customers, newest first, which fills txtTelefono and
    ''' lbIDCliente.
    ''' </summary>
    Private Sub buscarCliente(tel As String)
        Try
            lbIDCliente.Text = ""

            If Trim(tel).Length > 0 Then
                ' The customer key is composed as id_cliente-id_sucursal; for example, customer 57
                ' of branch 3 becomes "57-3". The same concat is matched in the name queries
                ' below.
                lbIDCliente.Text = cnx.DevolverCAMPO(Me.Name, " select concat(id_cliente,'-',cli.id_sucursal) as ID " & _
                                                                " FROM cliente CLI " & _
                                                                " INNER JOIN TELEFONO T ON (T.ID_TELEFONO = CLI.ID_TELEFONO AND t.id_sucursal = cli.id_telefonosucursal)" & _
                                                                "WHERE CLI.STATUS=1 and t.telefono='" & MySqlHelper.EscapeString(Trim(tel)) & "' ")
                If Trim(lbIDCliente.Text).Length > 0 Then
                    txtNombre.Text = cnx.DevolverCAMPO(Me.Name, " select concat(UPPER(cli.NOMBRE),' ',ifnull(UPPER(cli.APELLIDO),'')) as NOMBRE " & _
                                                               " FROM cliente cli " & _
                                                               "WHERE cli.STATUS=1 and concat(cli.id_cliente,'-',cli.id_sucursal)='" & Trim(lbIDCliente.Text) & "' ")
                Else
                    txtNombre.Text = ""
                End If
            Else
                ' The picker receives this table and the controls it fills; the code afterwards
                ' relies only on the text left in lbIDCliente.
                ClassBusquedas.MuestraEntradaInventario(cnx.DataTable(" select concat(id_cliente,'-',cli.id_sucursal) as ID,cli.id_sucursal,t.TELEFONO," & _
                                                                " concat(UPPER(cli.NOMBRE),' ',ifnull(UPPER(cli.APELLIDO),'')) as NOMBRE " & _
                                                                " FROM cliente CLI " & _
                                                                " INNER JOIN TELEFONO T ON (T.ID_TELEFONO = CLI.ID_TELEFONO AND t.id_sucursal = cli.id_telefonosucursal)" & _
                                                                "WHERE CLI.STATUS=1 order by cli.id_cliente desc"), txtTelefono, lbIDCliente, txtTelefono, 2, 0, 2, Me, 5)
            End If

            ' Runs after either path. If a key was found, the name is reloaded from it (the direct
            ' path fetches it twice) and focus skips to the complaint text; otherwise focus goes
            ' to the name for manual entry.
            If Trim(lbIDCliente.Text).Length > 0 Then
                txtNombre.Text = cnx.DevolverCAMPO(Me.Name, "select concat(UPPER(cli.NOMBRE),' ',ifnull(UPPER(cli.APELLIDO),'')) as NOMBRE " & _
                                "from cliente cli " & _
                                "where concat(cli.id_cliente,'-',cli.id_sucursal)='" & Trim(lbIDCliente.Text) & "' " & _
                                "limit 1;")
                txtInconformidad.Focus()
            Else
                txtNombre.Focus()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "buscarCliente()")
        End Try
    End Sub

    ''' <summary>
    ''' Trim(Nothing) gives an empty string, so this always takes the picker path of buscarCliente.
    ''' </summary>
    Private Sub btnBuscarCliente_Click(sender As Object, e As EventArgs) Handles btnBuscarCliente.Click
        Try
            buscarCliente(Nothing)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarCliente_Click()")
        End Try
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtFolio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFolio.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub cmbSucursal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbSucursal.KeyPress
        funciones.TAB(e)

    End Sub

    Private Sub txtConsumo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtConsumo.KeyPress
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts. Each toolbar button is clicked only while enabled, so F1, F2 and F3
    ''' follow the current new-entry or edit mode.
    ''' </summary>
    Private Sub FormAltaQuejas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()
            Case Keys.F1
                If TSGuardar.Enabled = True Then
                    TSGuardar.PerformClick()
                End If
            Case Keys.F2
                If TSActualizar.Enabled = True Then
                    TSActualizar.PerformClick()
                End If

            Case Keys.F3
                If TSFinalizar.Enabled = True Then
                    TSFinalizar.PerformClick()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Lists only open (status 2) complaints of the current branch created yesterday or today; on
    ''' the 15th, that means complaints dated the 14th and 15th.
    ''' </summary>
    Private Sub btnBuscarQueja_Click(sender As Object, e As EventArgs) Handles btnBuscarQueja.Click
        Try

            ClassBusquedas.MuestraEntradaInventario(cnx.DataTable("select id_callcenterquejas as ID, c.id_sucursal,c.CLIENTE as Cliente," & _
                                                   "c.sucursal as Sucursal,u.nombre as 'Recibe la queja', " & _
                                                   "date_format(c.fechaalta,'%d/%m/%Y') as FECHA," & _
                                                   " c.inconformidad as 'Queja o Sugerencia' " & _
                                                   "from callcenterquejas c " & _
                                                   "inner join usuario u on (u.id_usuario=c.id_usuario and u.id_sucursal=c.id_usuariosucursal)" & _
                                                   " where c.status=2 and c.id_sucursal='" & IDSucursal & "' and date(c.fechaalta) " & _
                                                   "between DATE_ADD(date(now()), INTERVAL - 1 day) and date(now())" & _
                                                   " order by c.id_callcenterquejas desc; "), txtQueja, lbIDQuejaSuc, _
                                         txtQueja, 0, 1, 0, Me, 5)

            ' Loads the complaint only when the picker filled both key parts; if the user cancels
            ' and either part stays blank, nothing changes.
            If Trim(txtQueja.Text).Length > 0 And Trim(lbIDQuejaSuc.Text).Length > 0 Then
                Call BuscarQueja()
                txtSolucion.Focus()
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarQueja_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Reads a single complaint by its composite key and copies each column by position into the
    ''' matching control.
    ''' </summary>
    Private Sub BuscarQueja()
        Try
            Dim dr As MySql.Data.MySqlClient.MySqlDataReader
            dr = cnx.consulta("select telefono,cliente,folio,id_sucursalqueja,pedido,inconformidad,solucion,id_tipoqueja,id_tipotiempo,date(fechaalta) from callcenterquejas where id_callcenterquejas='" & Trim(txtQueja.Text) & "' and id_sucursal='" & Trim(lbIDQuejaSuc.Text) & "' ;")
            If dr.HasRows = True Then
                dr.Read()
                txtTelefono.Text = dr.GetValue(0)
                txtNombre.Text = dr.GetValue(1)

                ' A stored 0 is the value AltaQueja writes for a blank folio, so it is shown as
                ' empty.
                If dr.GetValue(2) <> 0 Then
                    txtFolio.Text = dr.GetValue(2)
                Else
                    txtFolio.Text = ""
                End If

                cmbSucursal.SelectedValue = dr.GetValue(3)
                txtConsumo.Text = dr.GetValue(4)
                txtInconformidad.Text = dr.GetValue(5)
                txtSolucion.Text = dr.GetValue(6)
                cmbTipoQueja.SelectedValue = dr.GetValue(7)
                cmbTiempo.SelectedValue = dr.GetValue(8)
                ' The picker offers only yesterday's and today's complaints, so this date falls
                ' within the MinDate set by limpiar.
                date1.Value = dr.GetValue(9)
                ' Switches to edit mode: saving a new record is blocked, and update and finalize
                ' become available.
                TSActualizar.Enabled = True
                TSGuardar.Enabled = False
                TSFinalizar.Enabled = True
            Else
                ' The reader and connection are released before limpiar, which runs its own
                ' queries through cnx.
                dr.Close()
                cnx.Desconectar()
                limpiar()
                TSActualizar.Enabled = False
                TSGuardar.Enabled = True
                TSFinalizar.Enabled = False
            End If

            ' Reached on the found path; this releases the reader and connection after the
            ' controls have been filled.
            dr.Close()
            cnx.Desconectar()
        Catch ex As Exception
            ' Any exception while reading, such as a NULL column assigned to a Text property,
            ' leaves both save and update disabled until limpiar runs again.
            TSActualizar.Enabled = False
            TSGuardar.Enabled = False
            cnx.Log(ex.Message, Me.Name, "BuscarQueja()")
        End Try
    End Sub

    ''' <summary>
    ''' F1 inside the complaint box opens the same picker as the search button.
    ''' </summary>
    Private Sub txtQueja_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQueja.KeyDown
        If e.KeyCode = Keys.F1 Then
            Call btnBuscarQueja_Click(sender, e)
        End If
    End Sub

    Private Sub cmbTipoQueja_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbTipoQueja.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Same checks as the update, but it sends finalizar=True. The row then leaves status 2, so the
    ''' picker no longer lists it and this form cannot edit it again.
    ''' </summary>
    Private Sub TSFinalizar_Click(sender As Object, e As EventArgs) Handles TSFinalizar.Click
        If Trim(lbIDQuejaSuc.Text).Length = 0 Then
            btnBuscarQueja.Focus()
            MsgBox("Es necesario seleccionar un queja por favor.", MsgBoxStyle.Information, "ALTA QUEJAS Y SUGERENCIAS CALL CENTER")
        ElseIf validarDatos() = True Then
            If funciones.MensajeRespuesta("Una vez finalizada la queja ya no podrá modificarse, verifica la información, ¿Desea continuar?") = MsgBoxResult.Ok Then
                If ModificarQueja(Trim(txtQueja.Text), Trim(lbIDQuejaSuc.Text), True) = True Then
                    limpiar()
                    MsgBox("Respuesta a la queja concluida con éxito. Gracias.", MsgBoxStyle.Information, "Call Center")
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Converts each active image row with Bytes_Imagen. imglogo ends up holding the last row's
    ''' image, and with no rows it keeps whatever value it already had.
    ''' </summary>
    Private Sub FormAltaQuejas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim tabla As New DataTable
        tabla = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        For Each row In tabla.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next

        PictureBox1.BackgroundImage = imglogo
    End Sub
End Class
