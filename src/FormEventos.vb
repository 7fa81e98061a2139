Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports DevComponents.DotNetBar

''' <summary>
''' Windows form for capturing, editing, soft-deleting and printing event contracts that are stored
''' in the eventos table and tied to a client record. limpiar puts the form in new-event mode: it
''' rebuilds the phone lookup grid, reloads the branch combo and shows the next folio. Pressing
''' Enter in the phone box lists matching active clients, and buscarCliente fills the client fields
''' from the two client id labels. guardarEvento and modificarEvento run only after validaciones
''' passes and the user confirms, and each ends by calling limpiar; guardarEvento also prints the
''' contract through imprimirContrato. The fields cotizacion, anticipo and duracion shadow their
''' text boxes through TextChanged and are written back formatted on Leave, and an event is always
''' addressed by the pair lblIDEvento plus txtIDEventoSucursal.
''' </summary>
Public Class FormEventos

    'Conexion con la base de datos
    Dim cnx As New ClassConexion
    'Funciones 
    Dim funciones As New ClassFunciones
    'Busqueda de telefonos
    Private WithEvents mClassBuscaTel As BusquedaGrid
    'Para el cálculo de la cotización
    Dim cotizacion As Decimal = 0
    'Para el cálculo del anticipo
    Dim anticipo As Decimal = 0
    ''' <summary>
    ''' Integer shadow of txtDuracion; it is 0 when the box is empty or not numeric, and
    ''' txtDuracion_Leave writes it back, so invalid text is replaced by "0".
    ''' </summary>
    Dim duracion As Integer = 0

    ''' <summary>
    ''' Shown occurs only the first time the form is displayed, so this is the initial reset; later
    ''' resets come from the clear button and from the save, modify and delete paths.
    ''' </summary>
    Private Sub FormEventos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        limpiar()
    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnLimpiarEvento_Click(sender As System.Object, e As System.EventArgs) Handles btnLimpiarEvento.Click
        limpiar()
    End Sub

    Private Sub txtCotizacion_Leave(sender As System.Object, e As System.EventArgs) Handles txtCotizacion.Leave
        ' Writes back the shadow value rather than the typed text, so "1500" becomes "1500.00" and
        ' non-numeric text becomes "0.00", because TextChanged already set cotizacion to 0.
        txtCotizacion.Text = Format(cotizacion, "###0.00")
    End Sub

    Private Sub txtCotizacion_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCotizacion.TextChanged
        ' A valid quote also recomputes the deposit as half of it and overwrites txtAnticipo,
        ' which fires txtAnticipo_TextChanged and refreshes anticipo; typing "1500" gives
        ' "750.00". Empty or non-numeric text zeroes cotizacion but leaves the deposit untouched.
        If txtCotizacion.Text.Length = 0 Then
            cotizacion = 0
        ElseIf IsNumeric(txtCotizacion.Text) Then
            cotizacion = CDec(txtCotizacion.Text)
            ' The product is a Double and is converted implicitly back to the Decimal field on
            ' assignment.
            anticipo = Convert.ToDouble(cotizacion) * 0.5
            txtAnticipo.Text = Format(anticipo, "###0.00")
        Else
            cotizacion = 0
        End If
    End Sub

    Private Sub txtAnticipo_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAnticipo.TextChanged
        ' Only mirrors the typed deposit; the check that it does not exceed the quote happens
        ' later in validaciones.
        If txtAnticipo.Text.Length = 0 Then
            anticipo = 0
        ElseIf IsNumeric(txtAnticipo.Text) Then
            anticipo = CDec(txtAnticipo.Text)
        Else
            anticipo = 0
        End If
    End Sub

    Private Sub txtAnticipo_Leave(sender As System.Object, e As System.EventArgs) Handles txtAnticipo.Leave
        ' Same write-back as the quote: "abc" leaves anticipo at 0 and the box shows "0.00".
        txtAnticipo.Text = Format(anticipo, "###0.00")
    End Sub

    Private Sub txtTelefono_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTelefono.KeyPress
        Try
            ' InStr returns 0 when the key is not in the allowed set, so anything other than a
            ' digit, Backspace (8) or Enter (13) is cleared here.
            If InStr(1, "0123456789" & Chr(8) & Chr(13), e.KeyChar) = 0 Then
                e.KeyChar = ""
            End If

            ' Enter starts the lookup: only active clients (STATUS=1) whose phone equals the
            ' trimmed text exactly. Phone and colonia are joined on both id and branch because
            ' keys are composite, and LEFT JOIN keeps clients that have no colonia.
            If e.KeyChar = Chr(13) Then
                With mClassBuscaTel
                    Dim datos As New DataTable
                    Dim sSQL As String = ""
                    sSQL = " SELECT id_cliente, cli.id_sucursal, cli.NOMBRE, cli.APELLIDO, UPPER(CO.NOMBRE) AS COLONIA,/*cli.APELLIDO,*/ cli.CALLE,cli.NUMERO,t.TELEFONO,cli.DETALLES/*,  cli.EMAIL , cli.INTERIOR*/ " & _
                                    " FROM cliente cli  " & _
                                    " INNER JOIN telefono t ON (t.id_telefono=cli.id_telefono AND t.id_sucursal = cli.id_telefonosucursal)  " & _
                                    " LEFT join colonia co ON (cli.ID_COLONIA = CO.ID_COLONIA and cli.id_coloniasucursal = co.id_sucursal) " & _
                                    " WHERE t.TELEFONO = '" & MySqlHelper.EscapeString(Trim(txtTelefono.Text)) & "' AND CLI.STATUS=1;"
                    ' Column positions matter: ColumnaDefault = 7 set in limpiar corresponds to
                    ' TELEFONO in this SELECT (0 id_cliente, 1 id_sucursal, ... 7 TELEFONO, 8
                    ' DETALLES).
                    datos = cnx.DataTable(sSQL)
                    ' No match shows the warning label and stops; a match hides it and opens the
                    ' grid list with focus on it so the user can choose a row.
                    If datos.Rows.Count <= 0 Then
                        lblAvisoTel.Visible = True
                        Exit Sub
                    Else
                        lblAvisoTel.Visible = False
                        .LlenarGrid(datos)
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .m_DataGridView.Focus()
                        .showList()
                    End If
                End With
            End If
        Catch ex As Exception
            ' Errors here are only logged; the user sees no message.
            cnx.Log(ex.Message, Me.Name, "txtTelefono_KeyPress")
        End Try
    End Sub

    Private Sub btnAgregarCliente_Click(sender As System.Object, e As System.EventArgs) Handles btnAgregarCliente.Click
        Try
            ' Opens the client registration form modally, giving it this form's name as the form
            ' it returns to.
            FormAltaClientesAdministrativo.formularioRetorna = Me.Name
            FormAltaClientesAdministrativo.ShowDialog()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnAgregarCliente_Click")
        End Try
    End Sub

    Private Sub btnBuscarCliente_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscarCliente.Click
        Try
            ' Shows the client form non-modally, then hands it the return form name and the
            ' current client ids before asking it to load that client, so this handler returns at
            ' once.
            FormAltaClientesAdministrativo.Show()
            FormAltaClientesAdministrativo.formularioRetorna = Me.Name
            FormAltaClientesAdministrativo.lblIDCliente.Text = lblIDCliente.Text
            FormAltaClientesAdministrativo.lblIDClienteSuc.Text = lblIDClienteSucursal.Text
            FormAltaClientesAdministrativo.Buscarcliente()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        End Try
    End Sub

    Private Sub txtDuracion_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDuracion.TextChanged
        If (txtDuracion.Text.Length = 0) Then
            duracion = 0
        ElseIf (IsNumeric(txtDuracion.Text)) Then
            ' CInt rounds fractional text to the nearest integer, with ties going to the even
            ' value, so "2.5" stores 2.
            duracion = CInt(txtDuracion.Text)
        Else
            duracion = 0
        End If
    End Sub

    Private Sub txtDuracion_KeyPress(ByVal sender As Object, e As KeyPressEventArgs) Handles txtDuracion.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtDuracion_Leave(sender As System.Object, e As System.EventArgs) Handles txtDuracion.Leave
        txtDuracion.Text = duracion.ToString
    End Sub

    Private Sub TSGuardar_Click(sender As System.Object, e As System.EventArgs) Handles TSGuardar.Click
        guardarEvento()
    End Sub

    Private Sub TSModificar_Click(sender As System.Object, e As System.EventArgs) Handles TSModificar.Click
        modificarEvento()
    End Sub

    Private Sub TSEliminar_Click(sender As System.Object, e As System.EventArgs) Handles TSEliminar.Click
        eliminarEvento()
    End Sub

    Private Sub TSImprimir_Click(sender As System.Object, e As System.EventArgs) Handles TSImprimir.Click
        ' Prints the event currently loaded, using the same id and branch pair that
        ' modificarEvento and eliminarEvento use.
        If imprimirContrato(lblIDEvento.Text, txtIDEventoSucursal.Text) Then
            ShowMessage.ShowMsg("IMPRESION EXITOSA", ShowMsgImage.Info)
        Else
            ShowMessage.ShowMsg("NO SE PUDO COMPLETAR LA IMPRESIÓN", ShowMsgImage.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Order matters: buscarEvento fills the client id labels, and buscarCliente(True) reads them;
    ''' True skips the missing-surname check applied to newly chosen clients.
    ''' </summary>
    Private Sub btnBuscarEvento_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscarEvento.Click
        'Buscamos el evento por ID
        buscarEvento()
        'Buscamos todos los datos del cliente
        buscarCliente(True)
    End Sub

#Region "Modulo de atención ventas"
    'Obtener todos los elementos (Limpiar)
    Private Sub limpiar()
        ' Resets to new-event mode: only Guardar is visible, and Modificar, Eliminar and Imprimir
        ' reappear only after buscarEvento loads a row.
        Try
            TSGuardar.Visible = True
            TSModificar.Visible = False
            TSEliminar.Visible = False
            TSImprimir.Visible = False

            ' Busca Telefono
            mClassBuscaTel = New BusquedaGrid
            With mClassBuscaTel
                .Iniciar(txtTelefono, gridTelefono)
                .AltoLista = 200
                .ColumnaDefault = 7
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 83
            End With

            ' The first SELECT shows the server branch under the fixed label ADMINISTRATIVO, and
            ' the second adds active sales branches; UNION drops only rows whose id and name both
            ' match.
            cnx.LlenarCombo("SELECT id_sucursal, 'ADMINISTRATIVO' AS nombre FROM sucursal WHERE servidor = 1 UNION SELECT id_sucursal, nombre FROM sucursal WHERE venta = 1 AND status = 1;", cmbSucursal, "nombre", "id_sucursal")

            ' Shows the next folio before the id labels are cleared below, so the form starts as a
            ' new event.
            obtenerID()

            txtTelefono.Text = ""
            txtNombre.Text = ""
            txtColonia.Text = ""
            txtCalle.Text = ""
            txtNumero.Text = ""

            ' Both pickers start at the current time; the event timestamp is later built from the
            ' date of dtpFecha and the time of dtpHora.
            dtpFecha.Value = Date.Now
            dtpHora.Value = Date.Now

            txtDireccion.Text = ""
            ' Setting text fires the TextChanged handlers: "0" resets duracion, and "0.00" in the
            ' quote box sets cotizacion and anticipo to 0 and rewrites txtAnticipo.
            txtDuracion.Text = "0"
            txtPaquete.Text = ""
            txtDetalles.Text = ""

            txtCotizacion.Text = "0.00"
            txtAnticipo.Text = "0.00"

            ' With the client ids empty, buscarCliente does nothing until a client is chosen
            ' again.
            lblIDCliente.Text = ""
            lblIDClienteSucursal.Text = ""
            lblIDEvento.Text = ""
            txtIDEventoSucursal.Text = ""

            txtTelefono.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiar()")
        End Try
    End Sub

    'Buscar los datos del cliente
    Sub buscarCliente(Optional Registrado As Boolean = False)
        ' Does nothing unless both client id labels hold text; it reads one active client (LIMIT
        ' 1) and copies name, street, colonia, number and phone into the form.
        Try
            Dim sSql As String = ""
            Dim dr As MySqlDataReader
            'Validamos que se haya seleccionado un cliente
            If lblIDCliente.Text.Length > 0 And lblIDClienteSucursal.Text.Length > 0 Then
                sSql = "SELECT CONCAT(c.nombre,' ' ,c.apellido) AS nombre,c.calle,col.nombre,numero,t.telefono " & _
                        " FROM cliente  c" & _
                        " INNER JOIN colonia col ON col.id_colonia = c.id_colonia" & _
                        " INNER JOIN telefono t ON t.id_telefono = c.id_Telefono" & _
                        " WHERE c.id_cliente = '" + lblIDCliente.Text + "'" & _
                        " AND c.id_sucursal = '" + lblIDClienteSucursal.Text + "' AND c.status = 1 AND col.status = 1;"
                ' This assignment replaces the query built above, so this is the one that runs.
                ' Columns: 0 full name, 1 surname alone, 2 street, 3 colonia, 4 number, 5 phone.
                sSql = " SELECT CONCAT(cli.NOMBRE ,' ', cli.APELLIDO), cli.apellido , cli.CALLE , CO.NOMBRE AS COLONIA, cli.NUMERO , t.TELEFONO " & _
                    " FROM cliente cli " & _
                    " INNER JOIN telefono t on (t.id_telefono=cli.id_telefono AND t.id_sucursal = cli.id_telefonosucursal) " & _
                    " LEFT JOIN colonia co on (cli.ID_COLONIA = CO.ID_COLONIA AND cli.ID_COLONIASUCURSAL = co.id_sucursal)  WHERE cli.id_cliente='" & Trim(lblIDCliente.Text) & "' " & _
                    " AND cli.id_sucursal='" & Trim(lblIDClienteSucursal.Text) & "' AND cli.status=1 LIMIT 1; "

                'Buscamos la info para mostrarla en los campos txt
                dr = cnx.consulta(sSql)
                ' When no row matches, the fields keep their values and the reader is still closed
                ' below.
                If dr.HasRows Then
                    dr.Read()
                    'Antes de cargar la información validamos que no venga sin apellidos
                    If (Registrado = False) Then
                        ' For a newly chosen client with an empty surname, the reader and
                        ' connection are closed before leaving, and the client form opens on that
                        ' client so the surname can be completed.
                        If dr.GetValue(1) = "" Then
                            dr.Close()
                            cnx.Desconectar()
                            ShowMessage.ShowMsg("EL CLIENTE SELECCIONADO NO CUENTA CON APELLIDOS REGISTRADOS")
                            FormAltaClientesAdministrativo.Show()
                            FormAltaClientesAdministrativo.formularioRetorna = Me.Name
                            FormAltaClientesAdministrativo.lblIDCliente.Text = lblIDCliente.Text
                            FormAltaClientesAdministrativo.lblIDClienteSuc.Text = lblIDClienteSucursal.Text
                            FormAltaClientesAdministrativo.Buscarcliente()
                            Exit Sub
                        End If
                    End If
                    'Asignamos los valores a los campos
                    txtNombre.Text = dr.GetValue(0) 'nombre
                    txtCalle.Text = dr.GetValue(2) 'calle
                    ' ToString is used because the LEFT JOIN can give a NULL colonia, which
                    ' becomes empty text here instead of an error.
                    txtColonia.Text = dr.GetValue(3).ToString()
                    txtNumero.Text = dr.GetValue(4) 'numero
                    txtTelefono.Text = dr.GetValue(5) 'telefono
                End If
                ' Reader and connection are released on both the found and not-found paths.
                dr.Close()
                cnx.Desconectar()
                btnBuscarCliente.Enabled = True
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "buscarCliente()")
        End Try
    End Sub

    'Guardar el pedido 
    Private Sub guardarEvento()
        ' Flow: validate, confirm, INSERT, print the contract for the new key, then reset.
        ' validaciones, imprimirContrato and limpiar catch their own exceptions, so this handler
        ' mostly receives failures from building or running the INSERT.
        Try
            Dim sSql As String = ""
            Dim id_evento As Integer

            If validaciones() Then
                'Preguntamos si desea registrar la venta
                If ShowMessage.ShowMsg("GUARDAR EVENTO", "¿DESEA REGISTRAR EL EVENTO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then Exit Sub

                ' id_evento is not sent; the event key is the database-assigned id together with
                ' id_sucursal = IDSucursal. fechaevento joins the picker date and time with a
                ' space, and cotizacion and anticipo are saved from the box text, which
                ' validaciones has confirmed numeric.
                sSql = "INSERT INTO eventos SET id_sucursal = '" & IDSucursal & "'" & _
                        " ,id_sucursalenviar = '" & cmbSucursal.SelectedValue & "'" & _
                        " ,id_cliente = '" & lblIDCliente.Text & "'" & _
                        " ,id_clientesucursal = '" & lblIDClienteSucursal.Text & "'" & _
                        " ,id_usuario = '" & IDUsuario & "'" & _
                        " ,id_usuariosucursal = '" & IDUsuarioSucursal & "'" & _
                        " ,paquete = '" & MySqlHelper.EscapeString(Trim(txtPaquete.Text)) & "'" & _
                        " ,direccion = '" & MySqlHelper.EscapeString(Trim(txtDireccion.Text)) & "'" & _
                        " ,fechaevento = '" & funciones.ConvertirFechaaMysql(dtpFecha.Value) & " " & funciones.ConvertirHoraaMysql(dtpHora.Value) & "'" & _
                        " ,duracion = '" & MySqlHelper.EscapeString(Trim(txtDuracion.Text)) & "'" & _
                        " ,detalles = '" & MySqlHelper.EscapeString(Trim(txtDetalles.Text)) & "'" & _
                        " ,cotizacion = '" & MySqlHelper.EscapeString(Trim(txtCotizacion.Text)) & "'" & _
                        " ,anticipo = '" & MySqlHelper.EscapeString(Trim(txtAnticipo.Text)) & "'" & _
                        " ,fechaalta = NOW();"
                'Ejecutamos el query
                id_evento = cnx.manipuladorDatos(sSql, True)
                'Imprimimos la cotización
                imprimirContrato(id_evento, IDSucursal)

                ShowMessage.ShowMsg("EL EVENTO HA SIDO REGISTRADO", ShowMsgImage.Info)
                ' Resets to new-event mode and refreshes the folio, which now counts the row just
                ' inserted.
                limpiar()
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "guardarEvento()")
            ShowMessage.ShowMsg("EL EVENTO NO SE HA REGISTRADO CORRECTAMENTE", ShowMsgImage.Critical)
        End Try
    End Sub

    'Modificar el pedido 
    Private Sub modificarEvento()
        Try
            Dim sSql As String = ""

            If validaciones() Then
                'Preguntamos si desea registrar la venta
                If ShowMessage.ShowMsg("MODIFICAR EVENTO", "¿DESEA MODIFICAR EL EVENTO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then Exit Sub

                ' Writes the same event fields as the INSERT but records the editor in the
                ' *actualiza columns and sets actualizacion; the WHERE uses the pair loaded by
                ' buscarEvento. No contract is printed here.
                sSql = "UPDATE eventos SET id_sucursalactualiza = '" & IDSucursal & "'" & _
                       " ,id_sucursalenviar = '" & cmbSucursal.SelectedValue & "'" & _
                       " ,id_cliente = '" & lblIDCliente.Text & "'" & _
                       " ,id_clientesucursal = '" & lblIDClienteSucursal.Text & "'" & _
                       " ,id_usuarioactualiza = '" & IDUsuario & "'" & _
                       " ,id_usuariosucursalactualiza = '" & IDUsuarioSucursal & "'" & _
                       " ,paquete = '" & MySqlHelper.EscapeString(Trim(txtPaquete.Text)) & "'" & _
                       " ,direccion = '" & MySqlHelper.EscapeString(Trim(txtDireccion.Text)) & "'" & _
                       " ,fechaevento = '" & funciones.ConvertirFechaaMysql(dtpFecha.Value) & " " & funciones.ConvertirHoraaMysql(dtpHora.Value) & "'" & _
                       " ,duracion = '" & MySqlHelper.EscapeString(Trim(txtDuracion.Text)) & "'" & _
                       " ,detalles = '" & MySqlHelper.EscapeString(Trim(txtDetalles.Text)) & "'" & _
                       " ,cotizacion = '" & MySqlHelper.EscapeString(Trim(txtCotizacion.Text)) & "'" & _
                       " ,anticipo = '" & MySqlHelper.EscapeString(Trim(txtAnticipo.Text)) & "'" & _
                       " ,actualizacion = NOW()" & _
                       " WHERE id_evento = '" & lblIDEvento.Text & "' AND id_sucursal = '" & txtIDEventoSucursal.Text & "';"
                'Ejecutamos el query
                cnx.manipuladorDatos(sSql, False)

                ShowMessage.ShowMsg("EL EVENTO HA SIDO MODIFICADO", ShowMsgImage.Info)
                limpiar()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "modificarEvento()")
            ShowMessage.ShowMsg("EL EVENTO NO SE HA MODIFICADO CORRECTAMENTE", ShowMsgImage.Critical)
        End Try
    End Sub

    'Eliminar el pedido 
    Private Sub eliminarEvento()
        Try
            Dim sSql As String = ""

            'Preguntamos si desea registrar la venta
            If ShowMessage.ShowMsg("ELIMINAR EVENTO", "¿DESEA ELIMINAR EL EVENTO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then Exit Sub

            ' Soft delete: status is set to '0' and the row stays. buscarEvento lists only status
            ' = 1, so the event no longer appears there. No validaciones is run, only the
            ' confirmation.
            sSql = "UPDATE eventos SET id_sucursalactualiza = '" & IDSucursal & "'" & _
                   " ,id_usuarioactualiza = '" & IDUsuario & "'" & _
                   " ,id_usuariosucursalactualiza = '" & IDUsuarioSucursal & "'" & _
                   " ,status = '0'" & _
                   " ,actualizacion = NOW()" & _
                   " WHERE id_evento = '" & lblIDEvento.Text & "' AND id_sucursal = '" & txtIDEventoSucursal.Text & "';"
            'Ejecutamos el query
            cnx.manipuladorDatos(sSql, False)

            ShowMessage.ShowMsg("EL EVENTO HA SIDO ELIMINADO", ShowMsgImage.Info)
            limpiar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "eliminarEvento()")
            ShowMessage.ShowMsg("EL EVENTO NO SE HA ELIMINADO CORRECTAMENTE", ShowMsgImage.Critical)
        End Try
    End Sub

    'Buscar pedido 
    Sub buscarEvento()
        ' limpiar runs first, so an empty choice leaves a clean new-event form. Only events with
        ' status = 1 and finalizado = 0 are offered, newest id first.
        Try
            Dim sSql As String = ""
            Dim dr As MySqlDataReader
            limpiar()

            ' The '# evento' counter starts at COUNT(*) + 1 over the whole eventos table,
            ' including deleted and finished rows, and each output row lowers it by one; with 10
            ' rows in the table the first listed row gets 10.
            sSql = "SELECT e.id_evento, e.id_sucursal, @contador:=@contador - 1 AS '# evento', CONCAT(c.nombre, ' ', c.apellido) AS Nombre, t.telefono, " & _
                   "IFNULL(e.anticipo, 0.00) AS anticipo, IFNULL(e.pagototal, 0.00) AS 'pago total', IFNULL(e.fechaevento, '-') AS 'Fecha evento', " & _
                   "e.id_evento AS 'evento sucursal', s.nombre AS 'enviado a', e.id_sucursalenviar "
            sSql += "FROM eventos e INNER JOIN sucursal s ON s.id_sucursal = e.id_sucursalenviar "
            sSql += "INNER JOIN (SELECT  @contador:=(SELECT COUNT(*) + 1 FROM eventos)) cont INNER JOIN cliente c ON c.id_cliente = e.id_cliente AND c.id_sucursal = e.id_clientesucursal "
            sSql += "INNER JOIN telefono t ON t.id_telefono = c.id_telefono AND t.id_sucursal = c.id_telefonosucursal "
            sSql += "WHERE e.status = 1 AND e.finalizado = 0 "
            sSql += "ORDER BY e.id_evento DESC;"
            ' The controls are listed in the same order as the index array {1, 0, 0}, whose values
            ' are column positions in the SELECT above: 1 is e.id_sucursal and 0 is e.id_evento.
            ClassBusquedas.ConsultaPedidosEspeciales(cnx.DataTable(sSql), New Control() {txtIDEventoSucursal, txtIDEvento, lblIDEvento}, New Integer() {1, 0, 0}, Me, 5, True)
            txtIDEvento.Text = lblIDEvento.Text

            ' An empty id means no event was chosen, so only the folio is shown again.
            If txtIDEvento.Text = "" Then
                obtenerID()
            Else
                sSql = "SELECT e.id_cliente, e.id_clientesucursal, e.fechaevento, e.id_sucursalenviar, e.direccion, " & _
                        "e.duracion, e.paquete, e.detalles, e.cotizacion, e.anticipo " & _
                        "FROM eventos e INNER JOIN cliente c ON e.id_cliente = c.id_cliente AND E.id_clientesucursal = c.id_sucursal " & _
                        "WHERE e.id_evento = '" & lblIDEvento.Text & "' AND e.id_sucursal = '" & txtIDEventoSucursal.Text & "';"
                dr = cnx.consulta(sSql)

                ' The buttons switch to edit mode only when the composite key finds a row.
                While dr.Read
                    TSGuardar.Visible = False
                    TSModificar.Visible = True
                    TSEliminar.Visible = True
                    TSImprimir.Visible = True

                    If dr.GetValue(0) IsNot DBNull.Value Then lblIDCliente.Text = dr.GetValue(0)
                    If dr.GetValue(1) IsNot DBNull.Value Then lblIDClienteSucursal.Text = dr.GetValue(1)
                    ' The same stored timestamp feeds both pickers; one shows its date and the
                    ' other its time, and saving recombines them.
                    If dr.GetValue(2) IsNot DBNull.Value Then dtpFecha.Value = dr.GetValue(2)
                    If dr.GetValue(2) IsNot DBNull.Value Then dtpHora.Value = dr.GetValue(2)
                    If dr.GetValue(3) IsNot DBNull.Value Then cmbSucursal.SelectedValue = dr.GetValue(3)
                    If dr.GetValue(4) IsNot DBNull.Value Then txtDireccion.Text = dr.GetValue(4)
                    If dr.GetValue(5) IsNot DBNull.Value Then txtDuracion.Text = dr.GetValue(5)
                    If dr.GetValue(6) IsNot DBNull.Value Then txtPaquete.Text = dr.GetValue(6)
                    If dr.GetValue(7) IsNot DBNull.Value Then txtDetalles.Text = dr.GetValue(7)
                    ' The quote must be set before the deposit: setting it fires TextChanged,
                    ' which writes half the quote into txtAnticipo, and the next line overwrites
                    ' that with the stored deposit. If the stored deposit is NULL, the half-quote
                    ' value remains.
                    If dr.GetValue(8) IsNot DBNull.Value Then txtCotizacion.Text = dr.GetValue(8)
                    If dr.GetValue(9) IsNot DBNull.Value Then txtAnticipo.Text = dr.GetValue(9)
                End While
                dr.Close()
                cnx.Desconectar()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "buscarEvento()")
        End Try
    End Sub

    ' funcion para obtener el id_evento
    Public Sub obtenerID()
        Try
            ' Next folio is MAX(id_evento) + 1, or 1 when the table is empty because MAX gives
            ' NULL and IFNULL replaces it. The INSERT does not send this value, so it serves as a
            ' preview only.
            txtIDEvento.Text = cnx.DevolverCAMPO(Me.Name, "SELECT IFNULL((SELECT MAX(id_evento) FROM eventos) + 1,1) AS FOLIO;")

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "obtenerID()")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the text objects of the contract report from two queries on the same id and branch
    ''' pair, then prints it. Returns False if either query finds no row or anything throws, and
    ''' True after printing.
    ''' </summary>
    Private Function imprimirContrato(id_evento As String, Optional id_sucursal As String = "") As Boolean
        Try
            Dim sSql As String = ""
            Dim csr As MySqlDataReader
            Dim rsQualquery As New CREventoContrato

            'Llenar el encabezado del contrato
            sSql = "SELECT CONCAT(e.id_evento, '-', e.id_sucursal), e.direccion, e.fechaevento, CONCAT(c.nombre, ' ', c.apellido), " & _
                   "t.telefono, e.paquete " & _
                   "FROM eventos e INNER JOIN cliente c ON c.id_cliente = e.id_cliente AND c.id_sucursal = e.id_clientesucursal " & _
                   "INNER JOIN telefono t ON t.id_telefono = c.id_telefono AND t.id_sucursal = c.id_telefonosucursal " & _
                   "WHERE e.id_evento = '" & id_evento & "' AND e.id_sucursal = '" & id_sucursal & "';"
            csr = cnx.consulta(sSql)

            If csr.HasRows Then
                While csr.Read()
                    ' Report objects are looked up by name, so each name must exist in the report
                    ' definition or the cast fails and the exception path returns False.
                    If csr.GetValue(0) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtFolio"), TextObject).Text = csr.GetValue(0)
                    If csr.GetValue(1) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtLugar"), TextObject).Text = csr.GetValue(1)
                    If csr.GetValue(2) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtFecha"), TextObject).Text = csr.GetValue(2)
                    If csr.GetValue(3) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtCliente"), TextObject).Text = csr.GetValue(3)
                    If csr.GetValue(4) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtTelefono"), TextObject).Text = csr.GetValue(4)
                    If csr.GetValue(5) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtPaquete"), TextObject).Text = csr.GetValue(5)
                End While
            Else
                Return False
            End If

            csr.Close()
            cnx.Desconectar()

            ' Percentages come from the stored amounts: quote 1000 and deposit 333 give
            ' ROUND(33.3) = 33%, 667 remaining and 67% remaining. With a quote of 0, MySQL
            ' division returns NULL, and the DBNull checks leave those report fields unchanged.
            sSql = "SELECT DAY(e.fechaevento), MONTH(e.fechaevento), YEAR(e.fechaevento), e.duracion, DATE_FORMAT(e.fechaevento, '%H:%i:%s'), " & _
                   "e.direccion, e.anticipo, ROUND((e.anticipo * 100) / e.cotizacion), (e.cotizacion - e.anticipo), (100 - ROUND((e.anticipo * 100) / e.cotizacion)) " & _
                   "FROM eventos e INNER JOIN cliente c ON c.id_cliente = e.id_cliente AND c.id_sucursal = e.id_clientesucursal " & _
                   "INNER JOIN telefono t ON t.id_telefono = c.id_telefono AND t.id_sucursal = c.id_telefonosucursal " & _
                   "WHERE e.id_evento = '" & id_evento & "' AND e.id_sucursal = '" & id_sucursal & "';"
            csr = cnx.consulta(sSql)

            If csr.HasRows Then
                While csr.Read()
                    If csr.GetValue(0) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtDia"), TextObject).Text = csr.GetValue(0)
                    If csr.GetValue(1) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtMes"), TextObject).Text = csr.GetValue(1)
                    If csr.GetValue(2) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtAnio"), TextObject).Text = csr.GetValue(2)
                    If csr.GetValue(3) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtDuracion"), TextObject).Text = csr.GetValue(3)
                    If csr.GetValue(4) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtInicio"), TextObject).Text = csr.GetValue(4)
                    If csr.GetValue(5) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtUbicacion"), TextObject).Text = csr.GetValue(5)
                    If csr.GetValue(6) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtAnticipo"), TextObject).Text = csr.GetValue(6)
                    If csr.GetValue(7) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtPorcentaje"), TextObject).Text = csr.GetValue(7)
                    If csr.GetValue(8) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtRestante"), TextObject).Text = csr.GetValue(8)
                    If csr.GetValue(9) IsNot DBNull.Value Then CType(rsQualquery.ReportDefinition.ReportObjects("txtPorcentajeRestante"), TextObject).Text = csr.GetValue(9)
                End While
            Else
                Return False
            End If

            csr.Close()
            cnx.Desconectar()

            ' Prints one uncollated copy; start and end page 0 print all pages.
            FormReporte.CrystalReportViewer1.ReportSource = rsQualquery
            rsQualquery.PrintToPrinter(1, False, 0, 0)
            rsQualquery.Refresh()
            rsQualquery.Dispose()
            rsQualquery.Close()

            Return True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "imprimirContrato()")
            Return False
        End Try
    End Function

    'Validaciones
    Private Function validaciones()
        ' Checks run in order, and the first failure shows its message and returns False, so the
        ' user sees one problem at a time.
        Try
            If Trim(txtTelefono.Text).Length <= 0 Then
                ShowMessage.ShowMsg("PORFAVOR SELECCIONE EL TELÉFONO DEL CLIENTE")
                Return False
            End If

            If Trim(txtNombre.Text).Length <= 0 Then
                ShowMessage.ShowMsg("PORFAVOR SELECCIONE UN CLIENTE PARA REALIZAR LA VENTA")
                Return False
            End If

            If Trim(txtColonia.Text).Length <= 0 Then
                ShowMessage.ShowMsg("PORFAVOR SELECCIONE LA COLONIA DEL CLIENTE")
                Return False
            End If

            If Trim(txtCalle.Text).Length <= 0 Then
                ShowMessage.ShowMsg("PORFAVOR SELECCIONE LA CALLE DEL CLIENTE")
                Return False
            End If

            If Trim(txtNumero.Text).Length <= 0 Then
                ShowMessage.ShowMsg("PORFAVOR SELECCIONE UN NÚMERO EN LA DIRECCIÓN DEL CLIENTE")
                Return False
            End If

            'Comparamos las fechas
            If dtpFecha.Value.Date < Date.Now.Date() Then
                ShowMessage.ShowMsg("PORFAVOR SELECCIONE UNA FECHA MAYOR O IGUAL AL DIA ACTUAL")
                Return False
            End If

            If cmbSucursal.SelectedValue = Nothing Then
                ShowMessage.ShowMsg("PORFAVOR SELECCIONE LA SUCURSAL DONDE SE ENVIARÁ EL PEDIDO")
                Return False
            End If

            If Trim(txtDireccion.Text).Length <= 0 Then
                ShowMessage.ShowMsg("PORFAVOR INGRESE LA DIRECCIÓN DONDE SERÁ EL EVENTO")
                Return False
            End If

            If Trim(txtPaquete.Text).Length <= 0 Then
                ShowMessage.ShowMsg("PORFAVOR INGRESE LOS PRODUCTOS DEL EVENTO")
                Return False
            End If

            ' Both amounts must parse as numbers before the comparison below, so the CDec calls
            ' there do not receive invalid text.
            If Not IsNumeric(Trim(txtAnticipo.Text)) Or Not IsNumeric(Trim(txtCotizacion.Text)) Then
                ShowMessage.ShowMsg("PORFAVOR INGRESE UNA COTIZACIÓN Y UN ANTICIPO VÁLIDOS")
                Return False
            End If

            ' An equal deposit is allowed: quote 1500 with deposit 1500 passes, while deposit 1600
            ' fails.
            If CDec(Trim(txtAnticipo.Text)) > CDec(Trim(txtCotizacion.Text)) Then
                ShowMessage.ShowMsg("EL ANTICIPO NO PUEDE SER MAYOR AL TOTAL DE LA COTIZACION")
                Return False
            End If

            'Si paso todas las validaciones regresamos un true para que se realice la venta
            Return True

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "validaciones()")
            Return False
        End Try
    End Function
#End Region

End Class
