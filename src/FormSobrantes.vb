Imports MySql.Data.MySqlClient

''' <summary>
''' Records, looks up and cancels a branch's cash surplus, which is stored as a `faltante` row with
''' sobrante=1. Both the Guardar and Cancelar buttons go through MostrarMotivo. It shows
''' FormMotivoSucesos and calls guardarSobrante or cancelarSobrante only when the shared `Sucesos`
''' flag is set afterwards. Each of those first requires an open, not-yet-cut cash box for the
''' chosen date. Each then writes the `faltante` row, logs an event through GuardarSuceso, and
''' shifts `tesoreriasaldo` for the account in IDCuentaCorte. btnNombre fills txtIDSobrante and
''' lbIDSobranteSuc from a search grid, and buscarSobrante then loads that row into cancel mode,
''' while limpiar returns the form to new-entry mode.
''' </summary>
Public Class FormSobrantes
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Evaluated once when the form object is built, so an account change made while the form is
    ''' open is not seen; both the insert and the cancel move the balance of this one account.
    ''' </summary>
    Dim IDCuentaCorte = cnx.DevolverCAMPO(Me.Name, "Select id_tesoreriacuenta From tesoreriacuenta Where principal = 2 and status = 1") 'Variable que guardara el id de la cuenta bancaria principal.

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Puts the form in new-entry mode, with only Guardar visible and the branch combo editable;
    ''' SelectedValue 0 is the "no branch" value tested later by guardarSobrante and
    ''' btnNombre_Click.
    ''' </summary>
    Private Sub limpiar()
        cmbSucursal.Enabled = True
        cmbSucursal.SelectedValue = 0
        txtDetalle.Text = ""
        txtCantidad.Text = ""
        txtIDSobrante.Text = ""
        lbIDSobranteSuc.Text = ""
        ' Only past days can be picked: if fechaHora is the 10th, the latest selectable date is
        ' the 9th.
        fechaSobrante.MaxDate = fechaHora.AddDays(-1)
        TSGuardar.Visible = True
        TSModificar.Visible = False
        TSCancelar.Visible = False
    End Sub

    ''' <summary>
    ''' Turns a typed or stored amount into text with a point for the SQL strings; only digits and
    ''' one decimal point pass, so " 12.50 " gives "12.50" (scale kept), while "1,200" or "-5"
    ''' return False and leave cantidad unchanged.
    ''' </summary>
    Private Function CantidadSql(ByVal texto As String, ByRef cantidad As String) As Boolean
        Dim valor As Decimal
        If Decimal.TryParse(Trim(texto), Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, valor) Then
            cantidad = valor.ToString(Globalization.CultureInfo.InvariantCulture)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Loads the row identified by the pair id_faltante/id_sucursal taken from the two search
    ''' fields; a null column falls back to now, branch 0 or empty text.
    ''' </summary>
    Private Sub buscarSobrante()
        Try
            Dim myReader As MySqlClient.MySqlDataReader

            myReader = cnx.consulta("select date(fechafaltante),id_sucursalfaltante,cantidad,observacionfaltante from faltante where id_faltante='" & Trim(txtIDSobrante.Text) & "' and id_sucursal='" & Trim(lbIDSobranteSuc.Text) & "';")

            If myReader.HasRows Then
                myReader.Read()

                ' The query returns the date only, so the picker gets midnight of that day.
                If myReader.GetValue(0) Is System.DBNull.Value Then
                    fechaSobrante.Value = Now()
                Else
                    fechaSobrante.Value = myReader.GetValue(0)
                End If

                If myReader.GetValue(1) Is System.DBNull.Value Then
                    cmbSucursal.SelectedValue = 0
                Else
                    cmbSucursal.SelectedValue = myReader.GetValue(1)
                End If

                If myReader.GetValue(2) Is System.DBNull.Value Then
                    txtCantidad.Text = ""
                Else
                    txtCantidad.Text = myReader.GetValue(2)
                End If

                If myReader.GetValue(3) Is System.DBNull.Value Then
                    txtDetalle.Text = ""
                Else
                    txtDetalle.Text = myReader.GetValue(3)
                End If

                ' A found record can only be cancelled: Modificar stays hidden and its handler
                ' refuses edits, and the branch is locked so the displayed branch matches the
                ' record.
                TSGuardar.Visible = False
                TSModificar.Visible = False
                TSCancelar.Visible = True

                TSGuardar.Visible = False
                cmbSucursal.Enabled = False

            Else
                TSGuardar.Visible = True
                TSModificar.Visible = False
                TSCancelar.Visible = False
                cmbSucursal.Enabled = True
            End If

            ' The reader is closed before Desconectar is called.
            myReader.Close()
            cnx.Desconectar()

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "buscarSobrante()")
        End Try
    End Sub

    ''' <summary>
    ''' Cancels the loaded surplus and reverses its effect on the balance; it does nothing unless
    ''' buscarSobrante has filled both key fields.
    ''' </summary>
    Private Sub cancelarSobrante()
        Dim _IDSuceso As Integer
        Dim strFechaBusqueda As String = ""
        Dim strCantidad As String = ""

        Try
            strFechaBusqueda = funciones.ConvertirFechaaMysql(fechaSobrante.Value)
            ' The date must have a cash box with status 1 and that box must not have corte=1; no
            ' box asks the user to open one, and a cut box forbids any further movement for that
            ' day.
            If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)='" & strFechaBusqueda & "' and status=1;") Then
                If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)='" & strFechaBusqueda & "' and status=1 and corte=1;") Then
                    ShowMessage.ShowMsg("Ya se ha realizado el corte del día " & strFechaBusqueda & ", no puede registrar más movimientos.", ShowMsgImage.Alert, "SOBRANTES DE CAJA")
                    Exit Sub
                End If
            Else
                ShowMessage.ShowMsg("Es necesario iniciar caja del día " & strFechaBusqueda & " para registrar o actualizar sus sobrantes.", ShowMsgImage.Alert, "SOBRANTES DE CAJA")
                Exit Sub
            End If

            If Trim(txtIDSobrante.Text) <> "" And Trim(lbIDSobranteSuc.Text) <> "" Then
                ' cast gives the stored amount as text with a point, whatever the machine's locale.
                Dim strCantidadGuardada As String = cnx.DevolverCampoParametros("select cast(cantidad as char) from faltante where id_faltante=?p0 and id_sucursal=?p1;", Trim(txtIDSobrante.Text), Trim(lbIDSobranteSuc.Text))

                ' A missing or unparsable stored amount stops the cancel here with the amount
                ' message.
                If Not CantidadSql(strCantidadGuardada, strCantidad) Then
                    ShowMessage.ShowMsg("Especifique la cantidad del sobrante por favor", ShowMsgImage.Alert, "SOBRANTES DE CAJA")
                    txtCantidad.Focus()
                    Exit Sub
                End If

                If ShowMessage.ShowMsg("Se cancelará el sobrante de " & cmbSucursal.Text & " por la cantidad $" & Trim(txtCantidad.Text) & ", ¿Desea continuar?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    ' status=0 removes the row from btnNombre's search, which lists only status=1
                    ' surpluses.
                    cnx.manipuladorDatos("update faltante set cobrado=1, actualizacion=now(), observacioncobro='" & MySqlHelper.EscapeString(Trim(txtDetalle.Text)) & "', status=0, ID_SUCURSALACTUALIZA='" & IDSucursal & "' where id_faltante='" & txtIDSobrante.Text & "' and id_sucursal='" & lbIDSobranteSuc.Text & "';", False)

                    ' The cash movement linked by tabla='faltante' and id_tabla is set to status 0
                    ' and reassigned to the current box, branch and user.
                    cnx.manipuladorDatos(" update tesoreriacajamovimiento set  id_tesoreriacaja='" & IDCaja & "', " &
                                " id_tesoreriacajasucursal='" & IDcajaSuc & "', " &
                                " id_sucursal='" & IDSucursal & "', " &
                                " status=0,actualizacion=NOW(), " &
                                " id_usuario='" & IDUsuario & "', " &
                                " id_usuariosucursal='" & IDUsuarioSucursal & "', " &
                                " detalle='CANCELACION SOBRANTE' " &
                                " Where tabla = 'faltante' and id_tabla = " & Me.txtIDSobrante.Text & ";", False)

                    ' The acceptance criterion comes from the tipo_suceso row whose id is in
                    ' SucesosID.
                    _IDSuceso = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion From tipo_suceso where id_tiposuceso = " & SucesosID)
                    cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "CANCELACION DE SOBRANTE DE SUCURSAL", _IDSuceso, IDSucesosMotivo, "CANCELACION SOBRANTE DE SUCURSAL: " & cmbSucursal.Text & " POR: $" & txtCantidad.Text, IDUsuario, IDUsuarioSucursal)
                    ' Subtracts the stored amount from the open balance row (corte=0, status=1) of
                    ' IDCuentaCorte: stored 150.00 turns an importe of 1000 into 850.
                    cnx.manipuladorDatos("Update tesoreriasaldo set importe = importe - " & strCantidad & " " & "Where id_tesoreriacuenta = " & IDCuentaCorte & " and corte = 0 and status = 1", False)
                    limpiar()
                End If
            End If

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "cancelarSobrante()")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a new surplus, or with actualiza True rewrites the loaded one; within this form it
    ''' is only called with False.
    ''' </summary>
    Private Sub guardarSobrante(Optional actualiza As Boolean = False)
        Dim _IDSuceso As Integer
        Dim strCadenaTarjeta As String = ""
        Dim strFechaBusqueda As String = ""
        Dim strCantidad As String = ""
        Dim _RegistroGuardado As Integer

        Try
            strFechaBusqueda = funciones.ConvertirFechaaMysql(fechaSobrante.Value)

            ' Same rule as in cancelarSobrante: an open cash box for the date, not yet cut.
            If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)='" & strFechaBusqueda & "' and status=1;") Then
                If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)='" & strFechaBusqueda & "' and status=1 and corte=1;") Then
                    ShowMessage.ShowMsg("Ya se ha realizado el corte del día " & strFechaBusqueda & ", no puede registrar más movimientos.", ShowMsgImage.Alert, "SOBRANTES DE CAJA")
                    Exit Sub
                End If
            Else
                ShowMessage.ShowMsg("Es necesario iniciar caja del día " & strFechaBusqueda & " para registrar o actualizar sus sobrantes.", ShowMsgImage.Alert, "SOBRANTES DE CAJA")
                Exit Sub
            End If

            ' 0 is the value limpiar sets, meaning no branch has been chosen.
            If cmbSucursal.SelectedValue = 0 Then
                ShowMessage.ShowMsg("Seleccione la sucursal del sobrante por favor", ShowMsgImage.Alert, "SOBRANTES DE CAJA")
                cmbSucursal.Focus()
                Exit Sub
            End If

            ' An empty box and text CantidadSql rejects get the same message; on success
            ' strCantidad holds the point-formatted amount.
            If Trim(txtCantidad.Text).Length = 0 OrElse Not CantidadSql(txtCantidad.Text, strCantidad) Then
                ShowMessage.ShowMsg("Especifique la cantidad del sobrante por favor", ShowMsgImage.Alert, "SOBRANTES DE CAJA")
                txtCantidad.Focus()
                Exit Sub
            End If

            If Trim(txtDetalle.Text).Length = 0 Then
                ShowMessage.ShowMsg("Especifique el detalle del sobrante por favor", ShowMsgImage.Alert, "SOBRANTES DE CAJA")
                txtDetalle.Focus()
                Exit Sub
            End If

            ' Payment type 2, one of the two ids loaded in the Shown handler, flags the new row
            ' with tarjeta = 1; only the insert uses this fragment.
            If Me.cmbTipoSobrante.SelectedValue = 2 Then
                strCadenaTarjeta = ",tarjeta = 1"
            End If

            If Not actualiza Then
                If ShowMessage.ShowMsg("Se registrará un sobrante de " & cmbSucursal.Text & " por la cantidad $" & Trim(txtCantidad.Text) & ", ¿Desea continuar?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    ' New rows are created with sobrante=1, cobrado=1 and status=1, dated with the
                    ' picker value and the detail stored in upper case.
                    _RegistroGuardado = cnx.manipuladorDatos("insert into faltante set id_sucursal='" & IDSucursal & "', " &
                        "cantidad='" & strCantidad & "', " &
                        "id_sucursalfaltante='" & cmbSucursal.SelectedValue & "', " &
                        "observacionfaltante='" & MySqlHelper.EscapeString(Trim(txtDetalle.Text).ToUpper()) & "'," &
                        "fechafaltante='" & funciones.ConvertirFechaHoraaMysql(fechaSobrante.Value) & "', " &
                        "cobrado=1,fechaalta=now(),status=1,sobrante=1 " & strCadenaTarjeta & ";", True)

                    _IDSuceso = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion From tipo_suceso where id_tiposuceso = " & SucesosID)
                    cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "ALTA DE SOBRANTE DE SUCURSAL", _IDSuceso, IDSucesosMotivo, "SOBRANTE DE SUCURSAL: " & cmbSucursal.Text & " POR: $" & txtCantidad.Text, IDUsuario, IDUsuarioSucursal)
                    ' Adds the amount to the open balance of IDCuentaCorte: 150.00 turns an
                    ' importe of 1000 into 1150; the update branch below changes no balance.
                    cnx.manipuladorDatos("Update tesoreriasaldo set importe = importe + " & strCantidad & " " & "Where id_tesoreriacuenta = " & IDCuentaCorte & " and corte = 0 and status = 1", False)
                    limpiar()
                End If
            Else
                ' The update needs a loaded record and also sets tipofaltante=1 and the updating
                ' user and branch.
                If Trim(txtIDSobrante.Text) <> "" And Trim(lbIDSobranteSuc.Text) <> "" Then
                    If ShowMessage.ShowMsg("Se actualizará el sobrante, ¿Deseas continuar?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        cnx.manipuladorDatos("update faltante set  " &
                                             "cantidad='" & strCantidad & "', " &
                                             "observacionfaltante='" & MySqlHelper.EscapeString(Trim(txtDetalle.Text).ToUpper()) & "',tipofaltante=1, " &
                                             "id_usuarioactualiza='" & IDUsuario & "', " &
                                             "id_usuarioactualizasucursal='" & IDUsuarioSucursal & "', " &
                                             "fechafaltante='" & funciones.ConvertirFechaHoraaMysql(fechaSobrante.Value) & "', " &
                                             "cobrado=1,actualizacion=now(),status=1,sobrante=1, ID_SUCURSALACTUALIZA='" & IDSucursal & "' where id_faltante='" & Trim(txtIDSobrante.Text) & "' and id_sucursal='" & Trim(lbIDSobranteSuc.Text) & "';", False)

                        _IDSuceso = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion From tipo_suceso where id_tiposuceso = " & SucesosID)
                        cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "ACTUALIZACION DE SOBRANTE DE SUCURSAL", _IDSuceso, IDSucesosMotivo, "ACTUALIZACION SOBRANTE DE SUCURSAL: " & cmbSucursal.Text & " POR: $" & txtCantidad.Text, IDUsuario, IDUsuarioSucursal)

                        limpiar()
                    End If
                End If
            End If

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "guardarSobrante()")
        End Try
    End Sub

    ''' <summary>
    ''' The combos are filled before limpiar so that its SelectedValue = 0 applies to the loaded
    ''' lists; the payment types are limited to ids 1 and 2.
    ''' </summary>
    Private Sub FormSobrantes_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        cnx.LlenarCombo("select id_sucursal,nombre from sucursal where venta=1 and status=1;", cmbSucursal, "nombre", "id_sucursal")
        cnx.LlenarCombo("select id_tipopagoventa,tipo from tipopagoventa where id_tipopagoventa in(1,2) and status = 1", cmbTipoSobrante, "tipo", "id_tipopagoventa")

        limpiar()
    End Sub

    Private Sub TSLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSLimpiar.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' Clearing both key fields first means that closing the search without choosing leaves them
    ''' empty, and the length test below then skips the load.
    ''' </summary>
    Private Sub btnNombre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNombre.Click
        Dim filtro As String = ""

        Try
            txtIDSobrante.Text = ""
            lbIDSobranteSuc.Text = ""

            If cmbSucursal.SelectedValue > 0 Then
                filtro = "and f.id_sucursalfaltante='" & cmbSucursal.SelectedValue & "' "
            End If

            ' The grid lists only active surpluses (status=1, sobrante=1) whose date equals the
            ' picker's day, narrowed to the chosen branch when one is selected.
            ClassBusquedas.MuestraEntradaInventario(cnx.DataTable("select f.id_faltante as ID,f.id_sucursal as SUC,f.CANTIDAD AS SOBRANTE, s.NOMBRE AS SUCURSAL, date_format(f.fechaalta,'%d/%m/%Y') as fecha, f.OBSERVACIONFALTANTE as OBSERVACION from faltante f inner join sucursal s on (s.id_sucursal=f.id_sucursalfaltante) where f.status=1 and f.sobrante=1 and date(f.fechafaltante)='" & funciones.ConvertirFechaaMysql(fechaSobrante.Value) & "' " & filtro & ";"), txtIDSobrante, lbIDSobranteSuc, txtIDSobrante, 0, 1, 0, Me, 5)

            If Trim(txtIDSobrante.Text).Length > 0 Then
                buscarSobrante()
                txtCantidad.Focus()
            End If

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "btnNombre_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Edits are refused; a change is made by cancelling the surplus and registering it again.
    ''' </summary>
    Private Sub TSModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSModificar.Click
        ShowMessage.ShowMsg("Movimiento no permitido, si desea realizar algún cambio cancele y vuelva a capturar", ShowMsgImage.Security)
    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        MostrarMotivo(False)
    End Sub


    ''' <summary>
    ''' Fills the motive dialog with the event types whose clave equals this form's Name and with
    ''' every motive. After the modal dialog closes, the shared Sucesos flag decides whether the
    ''' action runs. Any error is logged and a generic message is shown.
    ''' </summary>
    Private Sub MostrarMotivo(_Cancelar As Boolean)
        Try
            FormMotivoSucesos.llenadoCombos("Select id_tiposuceso as ID, descripcion From tipo_suceso Where clave = '" & Me.Name & "'", "Select id_motivo as ID, motivo as descripcion From sucesos_motivos ")

            If _Cancelar Then
                FormMotivoSucesos.Titulo = "Motivo de la cancelación del Sobrante"
            Else
                FormMotivoSucesos.Titulo = "Motivo del Registro del Sobrante"
            End If

            FormMotivoSucesos.ShowDialog()
            If Sucesos Then
                If _Cancelar Then
                    cancelarSobrante()
                Else
                    guardarSobrante(False)
                End If
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarMotivo")
            ShowMessage.ShowMsg("Error al cargar la información", ShowMsgImage.Alert)
        End Try
    End Sub

    ''' <summary>
    ''' Keys pass through the three helpers in order; the last gets the current trimmed text, and
    ''' whatever is typed is later accepted only if CantidadSql can parse it.
    ''' </summary>
    Private Sub txtCantidad_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(Trim(txtCantidad.Text), e)
    End Sub

    ''' <summary>
    ''' Cancelling goes through the same motive dialog as registering, with the cancellation title.
    ''' </summary>
    Private Sub TSCancelar_Click(sender As Object, e As EventArgs) Handles TSCancelar.Click
        MostrarMotivo(True)
    End Sub

    ''' <summary>
    ''' Escape closes the form without saving.
    ''' </summary>
    Private Sub FormSobrantes_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.Escape
                Me.Close()
        End Select
    End Sub

End Class
