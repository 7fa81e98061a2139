' Registers, edits, lists and cancels cash and inventory shortfalls charged to a branch user, and
' keeps a treasury balance in step with them. The toolbar buttons and function keys only set
' tipoMovto and call MostrarMotivo, which shows the reason dialog and then runs guardarFaltante
' (new or update) or CancelarFaltante. Both write paths first require that a cash box is open for
' the picked date and not yet closed, then write through cnx and log an event with GuardarSuceso.
' limpiar and the branch and date handlers rebuild the grid through llenarFaltantes, filtered by
' the chosen branch and day. Checked grid rows are what CancelarFaltante acts on, while
' mostrarFaltante loads a single shortfall into the fields for editing.
Imports MySql.Data.MySqlClient
Public Class FormFaltantes
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim ventas As New ClassVentaAC
    ''' <summary>
    ''' Evaluated once, when the form instance is built. It holds the treasury account that a new
    ''' shortfall is subtracted from and that a cancellation adds back to, so both paths must use
    ''' this same value.
    ''' </summary>
    Dim IDCuentaCorte = cnx.DevolverCAMPO(Me.Name, "Select id_tesoreriacuenta From tesoreriacuenta Where principal = 2 and status = 1")
    ''' <summary>
    ''' Set to ALTA, ACTUALIZA or CANCELA by the toolbar handlers just before MostrarMotivo runs.
    ''' Only ACTUALIZA changes behaviour, because it makes guardarFaltante update instead of insert.
    ''' </summary>
    Dim tipoMovto As String
    ''' <summary>
    ''' Only CancelarFaltante fills this field, once per checked row. guardarFaltante uses its own
    ''' local variable instead.
    ''' </summary>
    Dim IDCriterioAceptacion As Integer

    ''' <summary>
    ''' Agregados - Teclas de función a Faltantes
    ''' </summary>
    Private Sub FormFaltantes_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown

        ' F1, F2 and F4 go through the same Enabled and Visible state that limpiar and
        ' mostrarFaltante set, so a shortcut can't start an action whose button is off. F5 and
        ' Escape always run, and TSLimpiar still asks for confirmation.
        Select Case e.KeyCode
            Case Keys.F1  'Alta
                If TSGuardar.Enabled And TSGuardar.Visible Then TSGuardar_Click(sender, e)
            Case Keys.F2  'Modificar
                If TSModificar.Enabled And TSModificar.Visible Then TSModificar_Click(sender, e)
            Case Keys.F4  'Cancelar
                If TSCancelar.Enabled And TSCancelar.Visible Then TSCancelar_Click(sender, e)
            Case Keys.F5  'Limpiar
                TSLimpiar_Click(sender, e)
            Case Keys.Escape 'Salir
                TSSalir_Click(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' Fin Agregados - Teclas de función a Faltantes
    ''' </summary>
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    Private Sub limpiar()
        'LIMPIAR
        Me.cmbSucursal.Enabled = True
        ' Resets to new-record mode: Guardar and Cancelar are on and Modificar is off.
        ' mostrarFaltante flips these states for edit mode.
        Me.TSGuardar.Enabled = True
        Me.TSCancelar.Enabled = True
        Me.TSModificar.Enabled = False

        Me.lbIDfaltante.Text = ""
        Me.lbIDfaltanteSuc.Text = ""
        ' Caps the date at the day before the global fechaHora, so shortfalls can only be dated in
        ' the past. If the current value is later, the picker pulls it back to the cap, which
        ' raises fechaFaltante_ValueChanged.
        Me.fechaFaltante.MaxDate = ModuloVariablesGlobales.fechaHora.AddDays(-1)
        Me.txtIDUsuario.Text = ""
        Me.lbIDUsuarioSuc.Text = ""
        Me.txtNombre.Text = ""
        Me.txtDetalle.Text = ""
        Me.txtCantidad.Text = ""
        ' Builds the default description from the branch name and the full picker value. The date
        ' part is formatted by the current culture.
        Me.txtDetalle.Text = "FALTANTE DE SUC. " & Me.cmbSucursal.Text & " DEL DÍA " & Me.fechaFaltante.Value
        ' Reloads the grid with the same branch and date filters that the ValueChanged and
        ' DropDownClosed handlers use.
        Me.llenarFaltantes(Me.cmbSucursal.SelectedValue, funciones.ConvertirFechaaMysql(Me.fechaFaltante.Value))

    End Sub

    Private Sub btnNombre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNombre.Click
        Dim COp As String = ""
        Try
            ' Clears the previous user before the search, so an old id can't stay paired with a
            ' new name.
            Me.txtIDUsuario.Text = ""
            Me.lbIDUsuarioSuc.Text = ""
            Me.txtNombre.Text = ""
            ' A SelectedValue of 0 means no branch is chosen, so users of every branch are
            ' offered.
            If Me.cmbSucursal.SelectedValue > 0 Then
                COp = "and us.ID_SUCURSAL='" & Me.cmbSucursal.SelectedValue & "' "
            End If

            ' Lists active users and excludes any whose user type is marked administrative.
            ' Grouping by user id plus home branch gives one row per user, with their branches
            ' joined by group_concat. Result columns 0, 1 and 2 fill txtIDUsuario, lbIDUsuarioSuc
            ' and txtNombre, which guardarFaltante later writes as id_usuario and
            ' id_usuariosucursal.
            ClassBusquedas.MuestraEntradaInventario(cnx.DataTable("select u.id_usuario,u.id_sucursal,concat(u.nombre,' ',ifnull(u.apellido,'')) as NOMBRE, t.tipo as CARGO, group_concat(s.nombre) as SUCURSAL from usuario u inner join usuariosucursal us on (us.ID_USUARIO = u.id_usuario and us.ID_USUARIOSUCURSALALTA=u.id_sucursal) inner join tipousuario t on (t.id_tipousuario=u.id_tipousuario) inner join sucursal s on (s.id_sucursal=us.id_sucursal) where u.status=1 and us.status=1 " + COp + "and u.id_tipousuario not in (select ID_TIPOUSUARIO from tipousuario where ADMINISTRATIVO=1 /*or repartidor=1*/ and status=1)  group by concat(u.id_usuario,'-',u.id_sucursal) order by s.nombre, u.nombre"), Me.txtIDUsuario, Me.lbIDUsuarioSuc, Me.txtNombre, 0, 1, 2, Me, 5)
            Me.txtCantidad.Focus()
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "btnNombre_Click")
        End Try
    End Sub

    Private Sub TSGuardar_Click(sender As System.Object, e As System.EventArgs) Handles TSGuardar.Click
        ' Saving waits until the reason dialog in MostrarMotivo is accepted. It then ends in
        ' guardarFaltante(False).
        tipoMovto = "ALTA"
        MostrarMotivo(False)
    End Sub

    Private Sub guardarFaltante(Optional ByVal actualiza As Boolean = False)
        Dim fzAlta As String = ""
        Try
            fzAlta = funciones.ConvertirFechaaMysql(Me.fechaFaltante.Value)
            ' The checks run in this order. If no active cash box row exists for that day, the
            ' user is told to open one. If one exists but is marked corte=1, the day is closed.
            ' Either case stops before any validation or write.
            If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)='" + fzAlta + "' and status=1;") Then
                If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)='" + fzAlta + "' and status=1 and corte=1;") Then
                    ShowMessage.ShowMsg("Ya se ha realizado el corte del día " + fzAlta + ", no puede registrar más movimientos.", ShowMsgImage.Alert, "FALTANTES DE CAJA E INVENTARIO")
                    Exit Sub
                End If
            Else
                ShowMessage.ShowMsg("Es necesario iniciar caja del día " + fzAlta + " para registrar o actualizar sus faltantes.", ShowMsgImage.Alert, "FALTANTES DE CAJA E INVENTARIO")
                Exit Sub
            End If

            If Me.cmbSucursal.SelectedValue = 0 Then
                ShowMessage.ShowMsg("Seleccione la sucursal del faltante por favor", ShowMsgImage.Alert, "FALTANTES DE CAJA E INVENTARIO")
                Me.cmbSucursal.Focus()
                Exit Sub
            End If
            If Trim(Me.txtIDUsuario.Text).Length = 0 Then
                ShowMessage.ShowMsg("Seleccione el usuario a quien se cobrará el faltante por favor", ShowMsgImage.Alert, "FALTANTES DE CAJA E INVENTARIO")
                Me.txtNombre.Focus()
                Exit Sub
            End If
            Dim cantidadFaltante As Decimal
            ' Parses with the invariant culture and AllowDecimalPoint only. For example, "1500.5"
            ' becomes 1500.5, while "1,500.5", "1500,5" and "-3" fail and show the amount prompt.
            If Trim(Me.txtCantidad.Text).Length = 0 OrElse Not Decimal.TryParse(Trim(Me.txtCantidad.Text), System.Globalization.NumberStyles.AllowDecimalPoint, System.Globalization.CultureInfo.InvariantCulture, cantidadFaltante) Then
                ShowMessage.ShowMsg("Especifique la cantidad del faltante por favor", ShowMsgImage.Alert, "FALTANTES DE CAJA E INVENTARIO")
                Me.txtCantidad.Focus()
                Exit Sub
            End If
            ' Rebuilt with the invariant culture, so the SQL always uses a dot as the decimal mark
            ' whatever the machine locale is.
            Dim cantidadSql As String = cantidadFaltante.ToString(System.Globalization.CultureInfo.InvariantCulture)
            If Me.cmbTipo.SelectedIndex = -1 Then
                ShowMessage.ShowMsg("Seleccione el tipo de faltante por favor", ShowMsgImage.Alert, "FALTANTES DE CAJA E INVENTARIO")
                Me.cmbTipo.Focus()
                Exit Sub
            End If
            Dim tip As Integer
            ' Maps the combo text to the stored tipofaltante code, 1 to 4. llenarFaltantes and
            ' mostrarFaltante decode the same codes. Text that matches none of them leaves tip at
            ' 0.
            If Me.cmbTipo.Text = "CAJA" Then
                tip = 1
            ElseIf Me.cmbTipo.Text = "INVENTARIO" Then
                tip = 2
            ElseIf Me.cmbTipo.Text = "DEPOSITO" Then
                tip = 3
            ElseIf Me.cmbTipo.Text = "PENDIENTE DE RECOGER EN SUCURSAL" Then
                tip = 4
            End If
            If Trim(Me.txtDetalle.Text).Length = 0 Then
                ShowMessage.ShowMsg("Especifique el detalle del faltante por favor", ShowMsgImage.Alert, "FALTANTES DE CAJA E INVENTARIO")
                Me.txtDetalle.Focus()
                Exit Sub
            End If
            ' With actualiza False a new row is inserted. Otherwise the row loaded by
            ' mostrarFaltante is updated.
            If Not actualiza Then
                If ShowMessage.ShowMsg("Se registrará un faltante de " + Me.cmbTipo.Text + vbCrLf + "a " + Trim(Me.txtNombre.Text) + " de sucursal " + Me.cmbSucursal.Text + vbCrLf + "por la cantidad $" + Trim(Me.txtCantidad.Text) + "," + vbCrLf + "¿Desea continuar?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    ' id_sucursal is the session's branch, the one recording the row.
                    ' id_sucursalfaltante is the branch picked in the combo. New rows start
                    ' uncollected (cobrado=0), active and not a surplus, which is exactly what
                    ' llenarFaltantes lists.
                    Dim idOpe As Integer = cnx.manipuladorDatos("insert into faltante set id_sucursal='" & ModuloVariablesGlobales.IDSucursal & "', " &
                                                            "cantidad='" & cantidadSql & "', " &
                                                            "id_usuario='" & MySqlHelper.EscapeString(Trim(Me.txtIDUsuario.Text)) & "', " &
                                                            "id_usuariosucursal='" & MySqlHelper.EscapeString(Trim(Me.lbIDUsuarioSuc.Text)) & "', " &
                                                            "id_sucursalfaltante='" & Me.cmbSucursal.SelectedValue & "', " &
                                                            "observacionfaltante='" & MySqlHelper.EscapeString(Trim(Me.txtDetalle.Text).ToUpper) & "'," &
                                                            "tipofaltante='" & tip & "', " &
                                                            "fechafaltante='" & funciones.ConvertirFechaHoraaMysql(Me.fechaFaltante.Value) & "', " &
                                                            "cobrado=0,fechaalta=now(),status=1,sobrante=0;", True)
                    ' Subtracts the shortfall from the open balance row (corte=0, status=1) of the
                    ' IDCuentaCorte account. For example, an importe of 5000 and an amount of
                    ' 1500.5 leave 3499.5. CancelarFaltante adds the stored amount back to the
                    ' same rows.
                    cnx.manipuladorDatos("Update tesoreriasaldo set importe = importe - " + cantidadSql + " " +
                                             "Where id_tesoreriacuenta = " & IDCuentaCorte & " and corte = 0 and status = 1", False)
                    Dim idCritereiaAceptacion As Integer
                    ' The acceptance criterion comes from the event type in the global SucesosID.
                    ' It is logged together with the global IDSucesosMotivo.
                    idCritereiaAceptacion = cnx.DevolverCAMPO(Me.Name, "select id_criterioaceptacion from tipo_suceso where id_tiposuceso = " & ModuloVariablesGlobales.SucesosID)

                    cnx.GuardarSuceso(ModuloVariablesGlobales.IDSucursal, "ADMINISTRATIVO", Me.Name, "Guardar Faltante Sucursal", idCritereiaAceptacion, ModuloVariablesGlobales.IDSucesosMotivo, "FALTANTE DE SUCURSAL: " & Me.cmbSucursal.Text & " USUARIO: " & Me.txtNombre.Text, ModuloVariablesGlobales.IDUsuario, ModuloVariablesGlobales.IDUsuarioSucursal)

                    ' Resetting also reloads the grid, so the new shortfall shows at once if it
                    ' matches the current filters.
                    limpiar()
                End If
            Else
                ' Both key parts come only from mostrarFaltante. Without them the update path does
                ' nothing and shows no message.
                If Trim(Me.lbIDfaltante.Text) <> "" And Trim(Me.lbIDfaltanteSuc.Text) <> "" Then
                    If ShowMessage.ShowMsg("Se actualizará el faltante de " + Me.cmbTipo.Text + " a " + Trim(Me.txtNombre.Text) + vbCrLf +
                                       "por la cantidad $" + Trim(Me.txtCantidad.Text) + ", " + vbCrLf + "¿Desea continuar?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        ' Updates by the composite key id_faltante plus id_sucursal.
                        ' id_sucursalfaltante is not rewritten, which fits the branch combo being
                        ' locked while editing. cobrado is set back to 0 and the editing user and
                        ' branch are stamped.
                        cnx.manipuladorDatos("update faltante set cantidad='" & cantidadSql & "', " & _
                                            "id_usuario='" & MySqlHelper.EscapeString(Trim(Me.txtIDUsuario.Text)) & "', " & _
                                            "id_usuariosucursal='" & MySqlHelper.EscapeString(Trim(Me.lbIDUsuarioSuc.Text)) & "', " & _
                                            "observacionfaltante='" & MySqlHelper.EscapeString(Trim(Me.txtDetalle.Text).ToUpper) & "'," & _
                                            "tipofaltante='" & tip & "', " & _
                                            "fechafaltante='" & funciones.ConvertirFechaHoraaMysql(Me.fechaFaltante.Value) & "', " & _
                                            "id_usuarioactualiza='" & ModuloVariablesGlobales.IDUsuario & "', " & _
                                            "id_usuarioactualizasucursal='" & ModuloVariablesGlobales.IDUsuarioSucursal & "', " & _
                                            "cobrado=0," & _
                                            "actualizacion=now(),status=1,sobrante=0, " &
                                            "id_sucursalactualiza='" & ModuloVariablesGlobales.IDSucursal & "' " & _
                                            "where id_faltante='" & MySqlHelper.EscapeString(Trim(Me.lbIDfaltante.Text)) & "' and id_sucursal='" & MySqlHelper.EscapeString(Trim(Me.lbIDfaltanteSuc.Text)) & "';", False)
                        Dim idCritereiaAceptacion As Integer
                        idCritereiaAceptacion = cnx.DevolverCAMPO(Me.Name, "select id_criterioaceptacion from tipo_suceso where id_tiposuceso = " & ModuloVariablesGlobales.SucesosID)

                        cnx.GuardarSuceso(ModuloVariablesGlobales.IDSucursal, "ADMINISTRATIVO", Me.Name, "Guardar Faltante Sucursal", idCritereiaAceptacion, ModuloVariablesGlobales.IDSucesosMotivo, "FALTANTE DE SUCURSAL: " & Me.cmbSucursal.Text & " USUARIO FALTANTE: " & Me.txtNombre.Text, ModuloVariablesGlobales.IDUsuario, ModuloVariablesGlobales.IDUsuarioSucursal)

                        limpiar()
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure drops the connection and is only logged. The user gets no message here.
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "guardarFaltante()")
        End Try
    End Sub

    Private Sub FormFaltantes_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The branch combo must be filled before limpiar, because limpiar reads its SelectedValue
        ' and Text.
        Me.cnx.LlenarCombo("select id_sucursal,nombre from sucursal where venta=1 and status=1;", Me.cmbSucursal, "nombre", "id_sucursal")
        Me.limpiar()
    End Sub

    ''' <summary>
    ''' Lists shortfalls that are active, not collected and not surpluses. The date filter is added
    ''' only when fecha is non-empty. An idSuc of 0 means every branch, ordered by date and then
    ''' branch; otherwise the list is limited to that branch.
    ''' </summary>
    Private Sub llenarFaltantes(Optional ByVal idSuc As Integer = 0, Optional ByVal fecha As String = "")
        Dim reader As MySqlDataReader
        Dim totCantidad As Decimal = 0
        Dim COp As String = ""

        Try
            If Trim(fecha).Length > 0 Then
                COp = " and date(f.fechafaltante)='" + fecha + "' "
            End If
            ' Clears the rows first, so a failed query leaves an empty grid rather than stale
            ' rows.
            Me.gridFaltantes.Rows.Clear()
            If idSuc = 0 Then
                reader = cnx.consulta("select f.id_faltante,f.id_sucursal,f.CANTIDAD AS FALTANTE,concat(u.NOMBRE,' ',ifnull(u.APELLIDO,'')) as NOMBRE, s.NOMBRE AS SUCURSAL, case f.tipofaltante when 1 then 'CAJA' when 2 then 'INVENTARIO' when 3 then 'DEPOSITO' when 4 then 'PENDIENTE DE RECOGER EN SUCURSAL' end as TIPOFALTANTE, date_format(f.fechafaltante,'%d/%m/%Y') as fecha, f.OBSERVACIONFALTANTE from faltante f inner join usuario u on (u.id_usuario=f.id_usuario and u.id_sucursal=f.ID_USUARIOSUCURSAL) inner join sucursal s on (s.id_sucursal=f.id_sucursalfaltante) where f.status=1 and f.cobrado=0 and f.sobrante=0 " + COp + "order by f.fechafaltante,f.id_sucursal asc;")
            Else
                reader = cnx.consulta("select f.id_faltante,f.id_sucursal,f.CANTIDAD AS FALTANTE,concat(u.NOMBRE,' ',ifnull(u.APELLIDO,'')) as NOMBRE, s.NOMBRE AS SUCURSAL, case f.tipofaltante when 1 then 'CAJA' when 2 then 'INVENTARIO' when 3 then 'DEPOSITO' when 4 then 'PENDIENTE DE RECOGER EN SUCURSAL' end as TIPOFALTANTE, date_format(f.fechafaltante,'%d/%m/%Y') as fecha, f.OBSERVACIONFALTANTE from faltante f inner join usuario u on (u.id_usuario=f.id_usuario and u.id_sucursal=f.ID_USUARIOSUCURSAL) inner join sucursal s on (s.id_sucursal=f.id_sucursalfaltante) where f.status=1 and f.cobrado=0 and f.sobrante=0 and f.id_sucursalfaltante='" & idSuc & "' " & COp & "order by f.id_sucursal asc;")
            End If
            If reader.HasRows Then
                While reader.Read
                    ' The leading 0 fills the first grid column unchecked; CancelarFaltante reads
                    ' that column as "Seleccion". The next two values must land in the columns
                    ' named id_faltante and id_sucursal, because CancelarFaltante reads the cancel
                    ' key from them by name.
                    Me.gridFaltantes.Rows.Add(0, reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3), reader.GetValue(4), reader.GetValue(5), reader.GetValue(6), reader.GetValue(7))
                End While
            End If
            reader.Close()
            ' The reader is closed before disconnecting, since cnx.consulta keeps the connection
            ' open while rows are read.
            cnx.Desconectar()
            With Me.gridFaltantes
                ' Row colours are applied only when there are rows.
                If .RowCount > 0 Then
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "llenarFaltantes()")
        End Try
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' These filters run only on typed keys. guardarFaltante parses the text again, so they are
        ' not the only check on the amount.
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(Trim(Me.txtCantidad.Text), e)
    End Sub

    Private Sub fechaFaltante_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechaFaltante.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub cmbSucursal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbSucursal.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub cmbTipo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTipo.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtDetalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDetalle.KeyPress
        ' The description is still passed through MySqlHelper.EscapeString before it is written.
        funciones.SinComillas(txtDetalle.Text, e)
    End Sub

    Private Sub mostrarFaltante(ByVal idFaltante As String, ByVal idFaltanteSuc As String)
        Dim reader As MySqlDataReader
        Try
            ' Loads one active shortfall by the composite key and joins the user table to get the
            ' display name.
            reader = cnx.consulta("select id_faltante,f.id_sucursal,cantidad,f.id_usuario,f.id_usuariosucursal,id_sucursalfaltante, observacionfaltante,tipofaltante,date(fechafaltante), concat(u.nombre,' ',ifnull(u.apellido,'')) as nombre from faltante f inner join usuario u on (u.id_usuario=f.id_usuario and u.id_sucursal=f.ID_USUARIOSUCURSAL) where f.status=1 and f.id_faltante='" + idFaltante + "' and f.id_sucursal='" + idFaltanteSuc + "' limit 1;")
            If reader.HasRows Then
                While reader.Read
                    Me.lbIDfaltante.Text = reader.GetValue(0)
                    Me.lbIDfaltanteSuc.Text = reader.GetValue(1)
                    Me.txtCantidad.Text = reader.GetValue(2)
                    Me.txtIDUsuario.Text = reader.GetValue(3)
                    Me.lbIDUsuarioSuc.Text = reader.GetValue(4)
                    Me.cmbSucursal.SelectedValue = reader.GetValue(5)
                    Me.txtDetalle.Text = reader.GetValue(6)
                    ' Codes 1 to 4 become indexes 0 to 3. cmbTipo therefore has to list CAJA,
                    ' INVENTARIO, DEPOSITO and PENDIENTE DE RECOGER EN SUCURSAL in that order,
                    ' matching the text mapping in guardarFaltante. Any other code clears the
                    ' selection.
                    If reader.GetValue(7) = 1 Then
                        Me.cmbTipo.SelectedIndex = 0
                    ElseIf reader.GetValue(7) = 2 Then
                        Me.cmbTipo.SelectedIndex = 1
                    ElseIf reader.GetValue(7) = 3 Then
                        Me.cmbTipo.SelectedIndex = 2
                    ElseIf reader.GetValue(7) = 4 Then
                        Me.cmbTipo.SelectedIndex = 3
                    Else
                        Me.cmbTipo.SelectedIndex = -1
                    End If
                    Me.fechaFaltante.Value = funciones.ConvertirFechaaMysql(reader.GetValue(8))
                    Me.txtNombre.Text = reader.GetValue(9)
                End While
                ' Switches to edit mode. The branch is locked and Guardar is off, leaving only
                ' Modificar and Cancelar. limpiar undoes this.
                Me.cmbSucursal.Enabled = False
                Me.TSModificar.Enabled = True
                Me.TSCancelar.Enabled = True
                Me.TSGuardar.Enabled = False
            End If
            reader.Close()
            cnx.Desconectar()
        Catch ex As Exception
            ' On error all three actions are disabled, so nothing can run on half-loaded fields.
            Me.TSModificar.Enabled = False
            Me.TSCancelar.Enabled = False
            Me.TSGuardar.Enabled = False
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "mostrarFaltante()")
        End Try
    End Sub

    Private Sub CancelarFaltante()
        Dim fzAlta As String = ""
        Try
            fzAlta = funciones.ConvertirFechaaMysql(Me.fechaFaltante.Value)
            ' These are the same open-box and not-closed checks that guardarFaltante runs, applied
            ' to the picked date.
            If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)='" + fzAlta + "' and status=1;") Then
                If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)='" + fzAlta + "' and status=1 and corte=1;") Then
                    ShowMessage.ShowMsg("Ya se ha realizado el corte del día " + fzAlta + ", no puede registrar más movimientos.", ShowMsgImage.Alert, "FALTANTES DE CAJA E INVENTARIO")
                    Exit Sub
                End If
            Else
                ShowMessage.ShowMsg("Es necesario iniciar caja del día " + fzAlta + " para cancelar los faltantes.", ShowMsgImage.Alert, "FALTANTES DE CAJA E INVENTARIO")
                Exit Sub
            End If

            ' The description is required because it is saved as observacioncobro on each
            ' cancelled shortfall.
            If Trim(Me.txtDetalle.Text).Length = 0 Then
                ShowMessage.ShowMsg("Especifique el detalle de la cancelación por favor", ShowMsgImage.Alert, "FALTANTES DE CAJA E INVENTARIO")
                Me.txtDetalle.Focus()
                Exit Sub
            End If
            If ShowMessage.ShowMsg("Se cancelará el faltante de " + Me.txtNombre.Text + vbCrLf +
                               "por la cantidad de $" + Me.txtCantidad.Text + vbCrLf + "de la sucursal " + Me.cmbSucursal.Text + vbCrLf + "también se cancelaran los pagos asociados al faltante. " + vbCrLf + "¿Desea continuar?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                Dim Cel As DataGridViewCheckBoxCell
                ' Acts on every checked grid row, not on the shortfall loaded into the fields. If
                ' no row is checked, only limpiar runs.
                For Each Row In gridFaltantes.Rows
                    Cel = TryCast(Row.Cells("Seleccion"), DataGridViewCheckBoxCell)
                    ' The tick is already committed by gridFaltantes_CurrentCellDirtyStateChanged,
                    ' so Value reflects the click that was just made.
                    If Convert.ToBoolean(Cel.Value) Then
                        'Aquí se hace la cancelación del faltante y los pagos asociados en caso de existir
                        'Cancela el Faltante
                        cnx.manipuladorDatos("update faltante set cobrado=0, actualizacion=now(), observacioncobro='" & MySqlHelper.EscapeString(Trim(Me.txtDetalle.Text)) & "', status=0, " & _
                                            "id_usuariocancela='" & ModuloVariablesGlobales.IDUsuario & "', " & _
                                            "id_usuariocancelasucursal='" & ModuloVariablesGlobales.IDUsuarioSucursal & "', " & _
                                            "id_sucursalactualiza='" & ModuloVariablesGlobales.IDSucursal & "' " & _
                                            "where id_faltante='" & Row.Cells("id_faltante").Value & "' and id_sucursal='" & Row.Cells("id_sucursal").Value & "';", False)
                        'Cancela los pagos asociados si existieron
                        cnx.manipuladorDatos("Update faltantedetallepago set id_usuarioactualiza= " & ModuloVariablesGlobales.IDUsuario & " ,id_usuarioactualizasucursal = " & ModuloVariablesGlobales.IDUsuarioSucursal & ",actualizacion=now()," &
                                             " status = 0 Where id_faltante='" & Row.Cells("id_faltante").Value & "' and id_faltantesucursal='" & Row.Cells("id_sucursal").Value & "';", False)
                        'Regresa a la tesorería el monto del faltante y los pagos asociados en caso de existir
                        cnx.manipuladorDatos("Update tesoreriasaldo set importe = importe + ifnull((Select cantidad From faltante Where id_faltante = " & Row.Cells("id_faltante").Value & " and id_sucursal = " & Row.Cells("id_sucursal").Value & "),0) " &
                                             "Where id_tesoreriacuenta = " & IDCuentaCorte & " and corte = 0 and status = 1", False)
                        ' Read again for each cancelled row and then logged with that row's folio.
                        IDCriterioAceptacion = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion From tipo_suceso where id_tiposuceso = " & ModuloVariablesGlobales.SucesosID)

                        cnx.GuardarSuceso(ModuloVariablesGlobales.IDSucursal, "ADMINISTRATIVO", Me.Name, "Cancelar Compra", IDCriterioAceptacion, ModuloVariablesGlobales.IDSucesosMotivo, "CANCELACION DE FALTANTE CON FOLIO: " & Row.Cells("id_faltante").Value, ModuloVariablesGlobales.IDUsuario, ModuloVariablesGlobales.IDUsuarioSucursal)

                    End If
                Next
                ' Reloading drops the cancelled rows, because llenarFaltantes lists only status=1.
                limpiar()
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "CancelarFaltante()")
        End Try
    End Sub
    Private Sub TSCancelar_Click(sender As System.Object, e As System.EventArgs) Handles TSCancelar.Click
        ' Cancelling also goes through the reason dialog first. It ends in CancelarFaltante.
        tipoMovto = "CANCELA"
        MostrarMotivo(True)
    End Sub

    Private Sub gridFaltantes_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridFaltantes.CurrentCellDirtyStateChanged
        ' A checkbox cell normally commits only when focus leaves the cell. Committing here makes
        ' the tick count straight away when CancelarFaltante walks the rows.
        If (gridFaltantes.IsCurrentCellDirty) Then
            gridFaltantes.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub TSModificar_Click(sender As System.Object, e As System.EventArgs) Handles TSModificar.Click
        tipoMovto = "ACTUALIZA"
        MostrarMotivo(False)
    End Sub

    Private Sub TSLimpiar_Click(sender As System.Object, e As System.EventArgs) Handles TSLimpiar.Click
        ' Clearing asks for confirmation, whether it comes from the button or from F5.
        If ShowMessage.ShowMsg("Se limpiarán los datos del formulario, ¿Desea continuar?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            limpiar()
        End If
    End Sub

    Private Sub fechaFaltante_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechaFaltante.ValueChanged
        ' Changing the date reloads the grid and regenerates the default description. Any
        ' description the user already typed is overwritten.
        Me.llenarFaltantes(Me.cmbSucursal.SelectedValue, funciones.ConvertirFechaaMysql(Me.fechaFaltante.Value))
        Me.txtDetalle.Text = "FALTANTE DE SUC. " & Me.cmbSucursal.Text & " DEL DÍA " & Me.fechaFaltante.Value
    End Sub

    Private Sub cmbSucursal_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSucursal.DropDownClosed
        ' DropDownClosed fires only when the user closes the list, so setting SelectedValue in
        ' code does not reload the grid here.
        Me.llenarFaltantes(Me.cmbSucursal.SelectedValue, funciones.ConvertirFechaaMysql(Me.fechaFaltante.Value))
        Me.txtDetalle.Text = "FALTANTE DE SUC. " & Me.cmbSucursal.Text & " DEL DÍA " & Me.fechaFaltante.Value
    End Sub

    Private Sub TSCobrarFaltantes_Click(sender As Object, e As EventArgs) Handles TSCobrarFaltantes.Click
        ' The collection form opens modally over this one.
        FormCobroFaltantes.ShowDialog()
    End Sub

    Private Sub gridFaltantes_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridFaltantes.CellValueChanged
    End Sub
    ''' <summary>
    ''' _Cancelar picks the title and the action, while tipoMovto decides insert or update. For
    ''' example, ACTUALIZA with _Cancelar False calls guardarFaltante(True).
    ''' </summary>
    Private Sub MostrarMotivo(ByVal _Cancelar As Boolean)
        Try
            Dim Actualiza As Boolean
            If tipoMovto = "ACTUALIZA" Then
                Actualiza = True
            Else
                Actualiza = False
            End If
            ' Offers the event types registered under this form's Name, along with every reason.
            FormMotivoSucesos.llenadoCombos("Select id_tiposuceso as ID, descripcion From tipo_suceso Where clave = '" + Me.Name + "'", "Select id_motivo as ID, motivo as descripcion From sucesos_motivos ")

            If _Cancelar Then
                FormMotivoSucesos.Titulo = "Motivo de la cancelación del Faltante"
            Else
                FormMotivoSucesos.Titulo = "Motivo del Registro/Modificación del Faltante"
            End If
            ' ShowDialog blocks until the reason form closes. The action then runs only if the
            ' global Sucesos flag is True at that point.
            FormMotivoSucesos.ShowDialog()
            If ModuloVariablesGlobales.Sucesos Then
                If _Cancelar Then
                    CancelarFaltante()
                Else
                    guardarFaltante(Actualiza)
                End If
            End If
        Catch ex As Exception
            ' Errors inside guardarFaltante and CancelarFaltante are caught there, so this message
            ' covers failures in building or showing the dialog.
            cnx.Log(ex.Message, Me.Name, "MostrarMotivo")
            ShowMessage.ShowMsg("Error al cargar la información", ShowMsgImage.Alert)
        End Try
    End Sub
End Class
