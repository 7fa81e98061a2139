' Provides a customer form that looks customers up by phone number and creates, updates or
' deactivates them, with a colonia search that fills in the postal code and locality. Pressing
' Enter in the phone box runs BusquedaCliente. With one active match, Buscarcliente loads the row
' and switches the toolbar to update and delete. With several matches, a phone grid opens. With
' none, the form stays in insert mode. Saving goes through Alta or Modificar, which copy the text
' boxes into the shared cliente object, call its save method, and then push the new id and name
' into the caller form named by formularioRetorna. The flags busquedaColonia and busquedaGrid stop
' the search grids from opening while the code itself writes into the text boxes, and Finalizar
' resets the form and reruns the Shown setup after each successful save.
Imports MySql.Data.MySqlClient

Public Class FormAltaClientesAdministrativo
    ''' <summary>
    ''' Helper objects shared by every handler. cliente carries the customer fields between this
    ''' form's methods and its own AltaCliente, ModificarCliente, BuscarCP and BajaCliente calls.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim cliente As New ClassClientesAC
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' Buscarcliente sets this to True when a stored customer is loaded, and Limpiar sets it back
    ''' to False. TSInsertar_Click reads it to decide whether a save makes a copy of an existing
    ''' record or a new one.
    ''' </summary>
    Dim insertar As Boolean
    ''' <summary>
    ''' Both flags are set to True just before code writes into a text box, so the next txtColonia
    ''' change does not open a grid. txtColonia_TextChanged sets both back to False after each
    ''' change, so one True setting mutes only one change. busquedaGrid also stops BusquedaCliente
    ''' from showing the phone list.
    ''' </summary>
    Public busquedaColonia, busquedaGrid As Boolean
    Private Activo As Boolean
    ''' <summary>
    ''' Filled from cliente after Alta or Modificar and sent to caller forms. TSSalir_Click and
    ''' FormClosing set both back to 0.
    ''' </summary>
    Dim IdCLiente, IdClienteSuc As Integer
    ''' <summary>
    ''' Callers set these public fields before showing the form. formularioRetorna decides which
    ''' form receives the result and whether the window closes after saving. A non-empty
    ''' TarjetaPuntos from a sales caller gives the compact layout.
    ''' </summary>
    Public formularioRetorna, nombreCliente, TarjetaPuntos As String
    Dim TablaParaBuscar As DataTable = Nothing
    ''' <summary>
    ''' Two search-grid helpers, bound in FormAltaClientes_Shown: one to txtColonia and one to
    ''' txtTelefono.
    ''' </summary>
    Private WithEvents mClassColonia As BusquedaGrid
    Private WithEvents mClassBuscaTel As BusquedaGrid
    ''' <summary>
    ''' quitarClickDerecho assigns this strip to the text boxes in place of their default
    ''' right-click menu. The shown code never adds items to it.
    ''' </summary>
    Private WithEvents contextmenusts As New System.Windows.Forms.ContextMenuStrip

    ''' <summary>
    ''' Doubles each backslash and then each single quote, so the value can sit inside a quoted SQL
    ''' literal. For example, O'Neil\ becomes O''Neil\\. Nothing becomes an empty string.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Runs when the form is first displayed and again from Finalizar after every save. Because of
    ''' that it reloads the locality combo, creates both grid helpers anew, and picks the window
    ''' height each time.
    ''' </summary>
    Private Sub FormAltaClientes_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            cnx.LlenarCombo("select * from ciudad where status=1;", cmbLocalidad, "ciudad", "id_ciudad")
            mClassColonia = New BusquedaGrid()
            mClassBuscaTel = New BusquedaGrid()
            ' Worked example: with formularioRetorna "FormVenta" and TarjetaPuntos "123", the card
            ' box gets 123 and the height is 358. With TarjetaPuntos empty, the card box is
            ' cleared and the height is 668, whatever the caller is.
            If (formularioRetorna = "FormVentaNew" Or formularioRetorna = "FormVenta") And Not TarjetaPuntos = "" Then
                txtTarjetaPuntos.Text = TarjetaPuntos
                Me.Height = 358
            Else
                txtTarjetaPuntos.Text = ""
                Me.Height = 668
            End If
            funciones.Centrar(Me)
            With mClassColonia
                .Iniciar(txtColonia, DataGridBusquedaProveedor)
                .AltoLista = 200    'Grid Más Grande
                ' Index 2 is the COLONIA column of the grid query in txtColonia_TextChanged (0
                ' NUM, 1 id_sucursal, 2 COLONIA).
                .ColumnaDefault = 2
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 47
            End With

            With mClassBuscaTel
                .Iniciar(txtTelefono, GridBuscaTelefono)
                .AltoLista = 200    'Grid Más Grande
                ' Index 6 is t.TELEFONO in the phone-list query in BusquedaCliente (id_cliente,
                ' id_sucursal, NOMBRE, COLONIA, CALLE, NUMERO, TELEFONO).
                .ColumnaDefault = 6
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 19
            End With
            txtTelefono.Focus()
        Catch ex As Exception
            ' A failure during setup is only logged. The form stays open with whatever had been
            ' set up before the error.
            cnx.Log(ex.Message, Me.Name, "FormAltaClientes_Shown")
        End Try

    End Sub

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        ' A True validar after RecorrerControles stops the save. The flag is set back to False so
        ' the next click checks again from scratch.
        funciones.RecorrerControles(Me, True)
        If validar Then
            validar = False
            Exit Sub
        End If
        Dim hecho As Boolean
        Dim bandera As Boolean
        ' Needs at least 6 characters in the phone box. Shorter input only shows a message and
        ' returns focus to the box.
        If txtTelefono.Text.Length >= 6 Then
            ' When a stored customer is loaded, confirming saves a copy under a new folio. This
            ' calls cliente.AltaCliente directly with formularioRetorna, so it skips Alta's
            ' colonia and locality checks and does not copy the text boxes into cliente first.
            If insertar Then
                If funciones.MensajeRespuesta("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?") = MsgBoxResult.Ok Then
                    hecho = cliente.AltaCliente(True, formularioRetorna)
                End If
            Else
                If Not Trim(txtTarjetaPuntos.Text) = "" Then
                    ' Any active tarjetapuntos row with the typed number blocks the new customer
                    ' before the confirmation question is asked.
                    bandera = cnx.devolverRegistro("FormAltaCliente", "SELECT id_tarjetapuntos FROM tarjetapuntos WHERE numero='" & EscaparSql(Trim(txtTarjetaPuntos.Text)) & "' AND status=1;")
                    If bandera Then
                        ShowMessage.ShowMsg("EL NÚMERO DE TARJETA YA PERTENECE A UN CLIENTE, " & vbNewLine & "REGISTRE UNO NUEVO, POR FAVOR", ShowMsgImage.Security)
                        txtTarjetaPuntos.Focus()
                        Return
                    End If
                End If
                If funciones.MensajeRespuesta("¿Estan correctos los datos del cliente?") = MsgBoxResult.Ok Then
                    ' A sales caller with a preset card and a typed card saves without an address,
                    ' through Alta(False), and closes. Other sales callers save with an address
                    ' and close once saved. Every other caller saves with an address and the window
                    ' stays open for the next customer.
                    If Not Trim(txtTarjetaPuntos.Text) = "" And (formularioRetorna = "FormVenta" Or formularioRetorna = "FormVentaNew") And Not TarjetaPuntos = "" Then
                        hecho = Alta(False)
                        Me.Close()
                    ElseIf formularioRetorna = "FormVenta" Or formularioRetorna = "FormVentaNew" Then
                        hecho = Alta(True)
                        If hecho Then Me.Close()
                    Else
                        hecho = Alta(True)
                    End If
                End If
            End If
        Else
            ShowMessage.ShowMsg("EL TELEFONO DEBE TENER AL MENOS 7 DIGITOS", ShowMsgImage.Alert)
            txtTelefono.Focus()
        End If
        ' Only a successful save clears the form through Finalizar. A cancelled or failed save
        ' leaves the typed data in place so it can be corrected.
        If hecho Then
            Finalizar(sender, e)
        End If
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        ' Deactivation is refused while VENTATMP holds an active row for this customer id and
        ' sucursal dated today.
        If cnx.devolverRegistro(Me.Name, "select * from VENTATMP Where ID_CLIENTE = '" & EscaparSql(Trim(lblIDCliente.Text)) & "' AND  ID_CLIENTESUCURSAL='" & EscaparSql(Trim(lblIDClienteSuc.Text)) & "' AND STATUS = 1 and date(fechaalta)=date(now()); ") Then
            ShowMessage.ShowMsg("EL CLIENTE NO PUEDE SER DADO DE BAJA, " & vbNewLine & "YA QUE TIENE UNA VENTA DEL DÍA DE HOY.", ShowMsgImage.Alert)
            Exit Sub
        End If
        ' Once the user confirms, Finalizar clears the form whether or not BajaCliente reports
        ' success. Only the success message depends on its result.
        If ShowMessage.ShowMsg("¿DESEA REALMENTE DAR DE BAJA AL CLIENTE?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
            With cliente
                .id_cliente = Trim(lblIDCliente.Text)
                .id_clientesucursal = Trim(lblIDClienteSuc.Text)
                Dim bandera As Boolean = .BajaCliente()
                If bandera Then
                    ShowMessage.ShowMsg("BAJA DE CLIENTE EXITOSA.", ShowMsgImage.Confirm)
                End If
            End With
            Finalizar(sender, e)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub TSActualizar_Click(sender As Object, e As EventArgs) Handles TSActualizar.Click
        ' Same validation gate as TSInsertar_Click.
        funciones.RecorrerControles(Me, True)
        If validar Then
            validar = False
            Exit Sub
        End If
        Dim bandera As Boolean
        If Not Trim(txtTarjetaPuntos.Text) = "" Then
            'Valida si el numero de tarjeta de puntos ya pertenece a un cliente
            bandera = cnx.devolverRegistro("FormAltaCliente", "SELECT id_tarjetapuntos FROM tarjetapuntos WHERE numero='" & EscaparSql(Trim(txtTarjetaPuntos.Text)) & "' AND status=1;")
            If bandera Then
                MsgBox("El número de tarjeta ya pertenece a un cliente, registre uno nuevo, por favor")
                txtTarjetaPuntos.Focus()
                Return
            End If
        End If
        Dim hecho As Boolean
        If funciones.MensajeRespuesta("¿Esta seguro de Actualizar la información del cliente?") = MsgBoxResult.Ok Then
            ' Only FormVentaNew with a preset card updates without the address.
            ' FormVentaAtencionClientes updates with the address and closes once saved.
            If Not Trim(txtTarjetaPuntos.Text) = "" And formularioRetorna = "FormVentaNew" And Not TarjetaPuntos = "" Then
                hecho = Modificar(False)
                Me.Close()
            ElseIf formularioRetorna = "FormVentaAtencionClientes" Then
                hecho = Modificar(True)
                If hecho Then Me.Close()
            Else
                hecho = Modificar(True)
            End If
        End If

        ' As in TSInsertar_Click, the form is reset only after a successful update.
        If hecho Then
            Finalizar(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Hands the current customer to the caller form through its default instance before closing.
    ''' FormVentaAtencionClientes gets the labels even when they are empty. The other two callers
    ''' are filled only when both id labels hold a value.
    ''' </summary>
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        If formularioRetorna = "FormVentaAtencionClientes" Then
            FormVentaAtencionClientes.lbIDCliente.Text = lblIDCliente.Text
            FormVentaAtencionClientes.lbIDClienteSuc.Text = lblIDClienteSuc.Text
            FormVentaAtencionClientes.txtNombre.Text = txtNombre.Text & " " & txtApellido.Text
            FormVentaAtencionClientes.txtNombre.Focus()
        End If

        If formularioRetorna = "FormProgramacionEvento" And lblIDCliente.Text <> "" And lblIDClienteSuc.Text <> "" Then
            FormProgramacionEvento.lblIdCliente.Text = lblIDCliente.Text
            FormProgramacionEvento.txtSucursal.Text = lblIDClienteSuc.Text
            FormProgramacionEvento.txtCliente.Text = txtNombre.Text & " " & txtApellido.Text
            FormProgramacionEvento.txtCliente.Focus()
            FormProgramacionEvento.btnBuscar.Enabled = True
        End If

        If formularioRetorna = "FormPedidosEspeciales" And lblIDCliente.Text <> "" And lblIDClienteSuc.Text <> "" Then
            FormPedidosEspeciales.lblIdCliente.Text = lblIDCliente.Text
            FormPedidosEspeciales.txtCliente.Text = txtNombre.Text & " " & txtApellido.Text
            FormPedidosEspeciales.lblIdClienteSucursal.Text = lblIDClienteSuc.Text
            FormPedidosEspeciales.btnBuscar.Enabled = True
            FormPedidosEspeciales.buscarCliente(False)
        End If
        ' Clears the caller-set public state so the next opening of this form starts without an
        ' old caller or card. FormAltaClientes_FormClosing repeats this.
        TarjetaPuntos = ""
        formularioRetorna = ""
        IdCLiente = 0
        IdClienteSuc = 0
        nombreCliente = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' The colonia and locality checks run only when conDomicilio is True. The colonia check fails
    ''' only when both colonia id labels are blank, and the locality check fails when nothing is
    ''' selected in cmbLocalidad.
    ''' </summary>
    Private Function Alta(ByVal conDomicilio As Boolean) As Boolean
        Try
            If conDomicilio Then
                If Trim(lblIDColonia.Text) = "" And Trim(lblIDColoniaSuc.Text) = "" Then
                    ShowMessage.ShowMsg("Selecciona una colonia correcta. " & vbNewLine & "En caso de ser un colonia nueva " & vbNewLine & "avisa a Sistemas por favor.", ShowMsgImage.Alert)
                    Return False
                End If
                If cmbLocalidad.SelectedIndex < 0 Then
                    ShowMessage.ShowMsg("Es necesario seleccionar la LOCALIDAD", ShowMsgImage.Alert)
                    cmbLocalidad.Focus()
                    Return False
                End If
            End If
            Dim mensaje As String
            ' Copies every text box into cliente, trimmed, before the save. Fields left blank are
            ' sent as empty strings.
            With cliente
                .telefono = Trim(txtTelefono.Text)
                .idSucursal = IDSucursal
                .formulario = Me.Name
                .codigopostal = Trim(txtCP.Text)
                .localidad = cmbLocalidad.SelectedValue
                .id_colonia = Trim(lblIDColonia.Text)
                .id_coloniasucursal = Trim(lblIDColoniaSuc.Text)
                .colonia = Trim(txtColonia.Text)
                .nombre = Trim(txtNombre.Text)
                .apellido = Trim(txtApellido.Text)
                .calle = Trim(txtCalle.Text)
                .numero = Trim(txtNumero.Text)
                .num_interior = Trim(txtnumInt.Text)
                .extension = Trim(txtExtension.Text)
                .detalles = Trim(txtDetalles.Text)
                ' Comments are stored in upper case. The other fields are only trimmed.
                .comentario = Trim(txtComentarios.Text).ToUpper
                .email = Trim(txtEmail.Text)
                .tarjetaPuntos = Trim(txtTarjetaPuntos.Text)
                ' Always passes "FormVentaNew" as the caller name here, not formularioRetorna.
                ' Only the copy path in TSInsertar_Click passes the real caller.
                mensaje = .AltaCliente(conDomicilio, "FormVentaNew")

                ' The ids are read back from cliente after AltaCliente, so the caller forms below
                ' receive the keys of the record just saved.
                IdCLiente = .id_cliente
                IdClienteSuc = .id_clientesucursal
                nombreCliente = .nombre & " " & .apellido
            End With
            ' Fills the event or special-order form, whichever one opened this form, with the new
            ' customer. For pedidos especiales, it then calls buscarCliente(False) so that form
            ' loads the customer.
            If formularioRetorna = "FormProgramacionEvento" Then
                FormProgramacionEvento.lblIdCliente.Text = IdCLiente
                FormProgramacionEvento.txtSucursal.Text = IdClienteSuc
                FormProgramacionEvento.txtCliente.Text = nombreCliente
                FormProgramacionEvento.btnBuscar.Enabled = True
                FormProgramacionEvento.txtCliente.Focus()
            End If
            If formularioRetorna = "FormPedidosEspeciales" Then
                FormPedidosEspeciales.txtCliente.Text = nombreCliente
                FormPedidosEspeciales.lblIdCliente.Text = IdCLiente
                FormPedidosEspeciales.lblIdClienteSucursal.Text = IdClienteSuc
                FormPedidosEspeciales.btnBuscar.Enabled = True
                FormPedidosEspeciales.buscarCliente(False)
            End If
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "Alta()")
            MsgBox("No se guardó correctamente el Cliente.", MsgBoxStyle.OkOnly, "Puro Pollo")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Mirrors Alta, but takes id_cliente and id_clientesucursal from the labels so
    ''' ModificarCliente works on the loaded record.
    ''' </summary>
    Private Function Modificar(ByVal conDomicilio As Boolean) As Boolean
        Try
            If conDomicilio Then
                If Trim(lblIDColonia.Text) = "" And Trim(lblIDColoniaSuc.Text) = "" Then
                    MsgBox("Tiene que dar de alta la colonia", MsgBoxStyle.Information, "ALTA DE CLIENTES")
                    Return False
                End If

                If cmbLocalidad.SelectedIndex < 0 Then
                    MsgBox("Es necesario seleccionar la LOCALIDAD", MsgBoxStyle.Information, "ALTA DE CLIENTES")
                    cmbLocalidad.Focus()
                    Return False
                End If
            End If
            Dim mensaje As String
            With cliente
                .telefono = Trim(txtTelefono.Text)
                .idSucursal = IDSucursal
                .formulario = Me.Name
                .id_cliente = Trim(lblIDCliente.Text)
                .id_clientesucursal = Trim(lblIDClienteSuc.Text)
                .codigopostal = Trim(txtCP.Text)
                .localidad = cmbLocalidad.SelectedValue
                .id_colonia = Trim(lblIDColonia.Text)
                .id_coloniasucursal = Trim(lblIDColoniaSuc.Text)
                .colonia = Trim(txtColonia.Text)
                .nombre = Trim(txtNombre.Text)
                .apellido = Trim(txtApellido.Text)
                .calle = Trim(txtCalle.Text)
                .numero = Trim(txtNumero.Text)
                .num_interior = Trim(txtnumInt.Text)
                .extension = Trim(txtExtension.Text)
                .detalles = Trim(txtDetalles.Text)
                .comentario = Trim(txtComentarios.Text).ToUpper
                .email = Trim(txtEmail.Text)
                .tarjetaPuntos = Trim(txtTarjetaPuntos.Text)
                .ModificarCliente(conDomicilio)

                IdCLiente = .id_cliente
                IdClienteSuc = .id_clientesucursal
                nombreCliente = .nombre & " " & .apellido
            End With
            ' After the update, a non-empty card number is registered through AltaMonedero with
            ' the customer ids shown in the labels.
            If Not Trim(txtTarjetaPuntos.Text) = "" Then
                mensaje = cliente.AltaMonedero(Trim(txtTarjetaPuntos.Text),
                                     Trim(lblIDCliente.Text),
                                     Trim(lblIDClienteSuc.Text),
                                     "FormAltaCliente")
            End If
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "Modificar()")
            MsgBox("No se guardó correctamente el Cliente.", MsgBoxStyle.OkOnly, "Puro Pollo")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Triggered by Enter in the phone box. It counts active customers with that phone number, then
    ''' branches on the count: 0 switches to insert mode, 1 loads the customer, and 2 or more show a
    ''' list to choose from.
    ''' </summary>
    Private Sub BusquedaCliente()
        Dim telefono As String = ""
        Dim existe As Integer = 0
        Try
            ' The trimmed number must have at least 6 characters, or the search does not run.
            If Trim(txtTelefono.Text).Length < 6 Then
                MsgBox("El número de teléfono debe tener al menos 6 dígitos", MsgBoxStyle.Information, "Ventas a Domicilio")
                Return
            End If
            ' The id labels are cleared first, so a customer loaded earlier cannot stay attached
            ' to a new number.
            lblIDCliente.Text = ""
            lblIDClienteSuc.Text = ""
            telefono = Trim(txtTelefono.Text)
            'Busca si existe un cliente con ese numero de telefono, debe mandar solo un resultado
            existe = cnx.DevolverCAMPO(Me.Name, " select count(*)  from cliente cli " &
                                       "  inner join telefono t on (t.id_telefono=cli.id_telefono AND t.id_sucursal = cli.id_telefonosucursal)  " &
                                       " LEFT join colonia co on (cli.ID_COLONIA = CO.ID_COLONIA and cli.id_coloniasucursal = co.id_sucursal) " &
                                       " WHERE t.TELEFONO = '" & EscaparSql(Trim(telefono)) & "' AND CLI.STATUS=1;")

            'Si existe el cliente recuperar sus datos del cliente
            If existe > 0 Then
                limpiaDatosCliente()
                ' With exactly one match, two more queries with the same filter fetch id_cliente
                ' and the customer's id_sucursal. Buscarcliente then loads the full row using both
                ' keys.
                If existe = 1 Then
                    lblIDCliente.Text = cnx.DevolverCAMPO(Me.Name, "select cli.id_cliente  from cliente cli " &
                                       "  inner join telefono t on (t.id_telefono=cli.id_telefono AND t.id_sucursal = cli.id_telefonosucursal)  " &
                                       " WHERE t.TELEFONO = '" & EscaparSql(Trim(telefono)) & "' AND CLI.STATUS=1;")
                    lblIDClienteSuc.Text = cnx.DevolverCAMPO(Me.Name, "select cli.id_sucursal  from cliente cli " &
                                       "  inner join telefono t on (t.id_telefono=cli.id_telefono AND t.id_sucursal = cli.id_telefonosucursal)  " &
                                       " WHERE t.TELEFONO = '" & EscaparSql(Trim(telefono)) & "' AND CLI.STATUS=1;")
                    Buscarcliente()
                Else
                    ' Si hay varios clientes con ese telefono se muestra la lista
                    If Not busquedaGrid Then
                        With mClassBuscaTel
                            .LlenarGrid(cnx.DataTable(" select id_cliente, cli.id_sucursal, cli.NOMBRE, upper(CO.NOMBRE) AS COLONIA," &
                                                   "/*cli.APELLIDO,*/ cli.CALLE,cli.NUMERO,t.TELEFONO,cli.DETALLES/*, " &
                                                   " cli.EMAIL , cli.INTERIOR*/ " &
                                                   " from cliente cli " &
                                                   "  inner join telefono t on (t.id_telefono=cli.id_telefono AND t.id_sucursal = cli.id_telefonosucursal)  " &
                                                   " LEFT join colonia co on (cli.ID_COLONIA = CO.ID_COLONIA and cli.id_coloniasucursal = co.id_sucursal) " &
                                                   " WHERE t.TELEFONO = '" & EscaparSql(Trim(telefono)) & "' AND CLI.STATUS=1;"))
                            ' Hides the id_cliente and id_sucursal columns, which stay in the
                            ' grid's data for picking a row.
                            .m_DataGridView.Columns(0).Visible = False
                            .m_DataGridView.Columns(1).Visible = False
                            .showList()
                        End With
                    End If
                    ' Reset so the next search with several matches shows the list again.
                    busquedaGrid = False
                End If
                ' Leaves the box holding the trimmed number that was searched for.
                txtTelefono.Text = telefono
            Else
                'Si no existe el cliente se habilita el boton nuevo
                TSActualizar.Visible = False
                TSEliminar.Visible = False
                TSInsertar.Visible = True
                limpiaDatosCliente()
                txtTelefono.Text = telefono
                txtExtension.Focus()
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "BusquedaCliente")
        End Try

    End Sub
    ' Manipula las variables del cliente y limpia cajas de texto
    Public Sub limpiaDatosCliente()
        Try
            lblIDCliente.Text = ""
            lblIDClienteSuc.Text = ""
            busquedaColonia = False
            lblIDColonia.Text = ""
            lblIDColoniaSuc.Text = ""
            txtExtension.Text = ""
            txtNombre.Text = ""
            txtColonia.Text = ""
            txtNumero.Text = ""
            txtEmail.Text = ""
            txtTarjetaPuntos.Text = ""
            ' The postal code box is reset to "0", not to an empty string.
            txtCP.Text = "0"
            txtDetalles.Text = ""
            txtnumInt.Text = ""
            txtApellido.Text = ""
            txtCalle.Text = ""
            txtComentarios.Text = ""
            ' Also clears the values held in cliente, so a later save does not carry over the
            ' previous customer.
            cliente.limpiaVariablesCliente()
            txtTelefono.Focus()
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "btnLimpiarCliente_Click")
        End Try
    End Sub
    ' Busca el Cliente

    Public Function Buscarcliente() As Boolean
        If Not Trim(lblIDCliente.Text) = "" Then
            Dim band As Boolean
            Dim idColonia, idColoniaSuc As Integer

            Try
                Dim dr As MySqlDataReader
                ' Column order read below: 0 id_cliente, 1 NOMBRE, 2 APELLIDO, 3 CALLE, 4 NUMERO,
                ' 5 TELEFONO, 6 DETALLES, 7 EMAIL, 8 ID_COLONIA, 9 COLONIA, 10 INTERIOR, 12
                ' extension, 13 id_sucursal, 14 id_coloniasucursal, 15 comentario.
                dr = cnx.consulta(" select cli.id_cliente,cli.NOMBRE , cli.APELLIDO , cli.CALLE , cli.NUMERO , t.TELEFONO ,  cli.DETALLES ,   cli.EMAIL , " &
                                    " cli.ID_COLONIA ,CO.NOMBRE AS COLONIA,  cli.INTERIOR, cli.STATUS, cli.extension, cli.id_sucursal, cli.id_coloniasucursal,  " &
                                    " cli.comentario " &
                                    " from cliente cli " &
                                    " inner join telefono t on (t.id_telefono=cli.id_telefono AND t.id_sucursal = cli.id_telefonosucursal) " &
                                    " left join colonia co on (cli.ID_COLONIA = CO.ID_COLONIA AND cli.ID_COLONIASUCURSAL = co.id_sucursal) " &
                                    " WHERE cli.id_cliente='" & EscaparSql(Trim(lblIDCliente.Text)) &
                                    "'  AND cli.id_sucursal='" & EscaparSql(Trim(lblIDClienteSuc.Text)) & "' AND cli.status=1 limit 1; ")
                If dr.HasRows Then
                    band = True
                    ' Set before any text box is written, so a txtColonia change during loading
                    ' does not open the colonia grid.
                    busquedaGrid = True
                    dr.Read()
                    ' Each field is written only when its column is not DBNull. A null column
                    ' leaves whatever text the box already held.
                    If Not dr.GetValue(0) Is DBNull.Value Then
                        lblIDCliente.Text = dr.GetValue(0)
                    End If
                    If Not dr.GetValue(13) Is DBNull.Value Then
                        lblIDClienteSuc.Text = dr.GetValue(13)
                    End If
                    If Not dr.GetValue(14) Is DBNull.Value Then
                        ' The colonia keys are kept in local variables, not written to the labels
                        ' yet. Writing txtColonia below fires TextChanged, which clears
                        ' lblIDColonia and lblIDColoniaSuc.
                        idColoniaSuc = dr.GetValue(14)
                    End If
                    If Not dr.GetValue(1) Is DBNull.Value Then
                        txtNombre.Text = dr.GetValue(1)
                    End If
                    If Not dr.GetValue(2) Is DBNull.Value Then
                        txtApellido.Text = dr.GetValue(2)
                    End If
                    If Not dr.GetValue(3) Is DBNull.Value Then
                        txtCalle.Text = dr.GetValue(3)
                    End If
                    If Not dr.GetValue(4) Is DBNull.Value Then
                        txtNumero.Text = dr.GetValue(4)
                    End If
                    If Not dr.GetValue(6) Is DBNull.Value Then
                        txtDetalles.Text = dr.GetValue(6)
                    End If
                    If Not dr.GetValue(7) Is DBNull.Value Then
                        txtEmail.Text = dr.GetValue(7)
                    End If
                    If Not dr.GetValue(8) Is DBNull.Value Then
                        idColonia = dr.GetValue(8)
                    End If
                    ' Makes the txtColonia write below skip the colonia grid. TextChanged then
                    ' sets both flags back to False. If the text does not change, no event fires
                    ' and the flags stay True.
                    busquedaColonia = True
                    If Not dr.GetValue(9) Is DBNull.Value Then
                        txtColonia.Text = dr.GetValue(9)
                    End If
                    If Not dr.GetValue(10) Is DBNull.Value Then
                        txtnumInt.Text = dr.GetValue(10)
                    End If
                    If Not dr.GetValue(12) Is DBNull.Value Then
                        txtExtension.Text = dr.GetValue(12)
                    End If
                    ' Marks the form as holding a stored record, so Insertar offers to make a
                    ' copy.
                    insertar = True
                    If Not dr.GetValue(5) Is DBNull.Value Then
                        txtTelefono.Text = dr.GetValue(5)
                    End If
                    If Not dr.GetValue(15) Is DBNull.Value Then
                        txtComentarios.Text = dr.GetValue(15)
                    End If
                End If
                ' The reader is closed and the connection released before BuscarCP runs.
                dr.Close()
                cnx.Desconectar()
                ' Found: the colonia ids go back into the labels once the TextChanged clearing is
                ' over, BuscarCP fills the postal code and locality, and the toolbar shows update
                ' and delete. Not found: Limpiar(True) resets the form.
                If band Then
                    lblIDColonia.Text = idColonia
                    lblIDColoniaSuc.Text = idColoniaSuc
                    BuscarCP()
                    MostrarBotones(True)
                Else
                    Limpiar(True)
                End If
            Catch ex As MySqlException
                cnx.Log(ex.Message, Me.Name, "Buscarcliente()")
                MsgBox("No se cargaron correctamente los datos del cliente", MsgBoxStyle.OkOnly, "Puro Pollo")
            End Try
            ' Stays False when no row was found or a MySqlException was caught.
            Return band
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Resets the fields and reruns the Shown setup, which reloads the combo, recreates the grid
    ''' helpers and picks the window height, then returns focus to the phone box.
    ''' </summary>
    Private Sub Finalizar(ByVal sender As Object, ByVal e As System.EventArgs)
        Limpiar()
        FormAltaClientes_Shown(sender, e)
        txtTelefono.Focus()
    End Sub

    ''' <summary>
    ''' AccessibleName holds 0 or 1 for each field and is read back as a number. For example,
    ''' txtEmail_KeyPress compares txtColonia's value with 1. The assignments after
    ''' RecorrerControles(Me, False) are the values left in place.
    ''' </summary>
    Private Sub Limpiar(Optional ByVal ID As Boolean = False)
        txtTelefono.Enabled = True
        If Not ID Then
            txtTelefono.AccessibleName = 0
        Else
            txtTelefono.AccessibleName = 1
        End If
        funciones.RecorrerControles(Me, False)
        txtTarjetaPuntos.AccessibleName = 1
        txtColonia.AccessibleName = 0
        txtNumero.AccessibleName = 0
        txtCP.AccessibleName = 0
        txtCalle.AccessibleName = 0
        txtTarjetaPuntos.ReadOnly = False
        txtTarjetaPuntos.Text = ""
        txtTelefono.AccessibleName = 0
        txtEmail.AccessibleName = 1
        txtApellido.AccessibleName = 1
        txtExtension.AccessibleName = 1
        txtDetalles.AccessibleName = 1
        txtComentarios.AccessibleName = 1
        lblIDCliente.Text = ""
        lblIDColonia.Text = ""
        lblIDClienteSuc.Text = ""
        lblIDColoniaSuc.Text = ""
        ' Back to insert mode: no stored record is loaded, so Insertar makes a plain new customer.
        insertar = False
        MostrarBotones(False)
        cnx.LlenarCombo("select * from ciudad where status=1;", cmbLocalidad, "ciudad", "id_ciudad")
        txtEmail.Text = ""
        txtExtension.Text = ""
        txtApellido.Text = ""
        txtDetalles.Text = ""
        txtIDClienteSuc.Text = ""
        txtComentarios.Text = ""
        busquedaGrid = False
    End Sub

    ''' <summary>
    ''' True is the mode for a loaded customer (update and delete). False is the mode for a new
    ''' customer (insert only). Exactly one of the two modes is visible at a time.
    ''' </summary>
    Private Sub MostrarBotones(ByVal Mostrar As Boolean)
        TSActualizar.Visible = Mostrar
        TSEliminar.Visible = Mostrar
        TSInsertar.Visible = Not Mostrar
    End Sub

    Private Sub txtTelefono_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTelefono.KeyDown
        ' F1 in the phone box opens the full customer list through btnBuscar_Click.
        If e.KeyCode = Keys.F1 Then
            btnBuscar_Click(sender, e)
        End If
    End Sub

    Private Sub txtTelefono_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTelefono.KeyPress
        ' Enter starts the search before SinPunto and SoloNumeros filter the key.
        If e.KeyChar = Chr(13) Then
            BusquedaCliente()
        End If
        funciones.SinPunto(txtTelefono.Text, e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtCP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCP.KeyPress
        ' The same helper chain as the other boxes: TAB, then SinPunto, then SoloNumeros.
        funciones.TAB(e)
        funciones.SinPunto(txtCP.Text, e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        ' Limpiar with no argument, followed by focus on the phone box, ready for a new search.
        Limpiar()
        txtTelefono.Focus()
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        ' Names and surnames pass through SinComillas and SoloLetras after TAB.
        funciones.TAB(e)
        funciones.SinComillas(txtNombre.Text, e)
        funciones.SoloLetras(e)
    End Sub

    Private Sub txtApellido_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtApellido.KeyPress
        funciones.TAB(e)
        funciones.SinComillas(txtApellido.Text, e)
        funciones.SoloLetras(e)
    End Sub

    Private Sub txtCalle_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCalle.KeyPress
        funciones.TAB(e)
        funciones.SinComillas(txtCalle.Text, e)
    End Sub

    Private Sub txtNumero_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtDetalles_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDetalles.KeyPress
        funciones.TAB(e)
        funciones.SinComillas(txtDetalles.Text, e)
    End Sub

    ''' <summary>
    ''' A True result from VerificarCorreo sends focus back to the e-mail box. An empty box is not
    ''' checked.
    ''' </summary>
    Private Sub txtEmail_Leave(sender As Object, e As EventArgs) Handles txtEmail.Leave
        If Not Trim(txtEmail.Text) = "" Then
            Dim flag As Boolean
            flag = funciones.VerificarCorreo(Trim(txtEmail.Text))
            If flag Then
                txtEmail.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any change to the colonia text clears the selected colonia ids and the postal code, so a
    ''' saved colonia always comes from a fresh pick. The grid opens only when both flags are False
    ''' and the text is not empty.
    ''' </summary>
    Private Sub txtColonia_TextChanged(sender As Object, e As EventArgs) Handles txtColonia.TextChanged
        Try
            lblIDColonia.Text = ""
            lblIDColoniaSuc.Text = ""
            txtCP.Text = ""
            If Not busquedaColonia Then
                If Not busquedaGrid Then
                    With mClassColonia
                        If txtColonia.Text.Length > 0 Then
                            ' Matches active colonias whose name contains the trimmed text
                            ' anywhere. For example, typing "centro" also matches "Centro Norte".
                            .LlenarGrid(cnx.DataTable(" SELECT ID_COLONIA as NUM, c.id_sucursal, upper(NOMBRE) AS COLONIA, CI.CIUDAD,CP FROM colonia C " &
                                                      " INNER JOIN CP ON (CP.ID_CP = C.ID_CP AND c.id_cpsucursal = cp.id_sucursalalta) " &
                                                      " INNER JOIN ciudad ci on (ci.id_ciudad = cp.id_ciudad) " &
                                                      " WHERE C.STATUS=1 and NOMBRE LIKE '%" & EscaparSql(Trim(txtColonia.Text)) & "%' ; "))
                            .m_DataGridView.Columns(0).Visible = False
                            .m_DataGridView.Columns(1).Visible = False
                            .showList()
                        Else
                            lblIDColonia.Text = ""
                            lblIDColoniaSuc.Text = ""
                            txtCP.Text = ""
                        End If
                    End With
                End If
            End If
            ' Both flags go back to False after every change, so each mute lasts for only one
            ' change.
            busquedaColonia = False
            busquedaGrid = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtColonia_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtColonia_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Forwards letters, digits, backspace and space typed while the colonia grid has focus to
    ''' txtColonia. Each forwarded key fires TextChanged again and runs the query again.
    ''' </summary>
    Private Sub DataGridBusquedaProveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaProveedor.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtColonia.Text = txtColonia.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then 'Hago que se borre 
                If txtColonia.Text.Length > 0 Then
                    ' Backspace removes the last character. For example, "Centr" becomes "Cent".
                    ' Nothing happens when the box is already empty.
                    txtColonia.Text = Microsoft.VisualBasic.Mid(txtColonia.Text, 1, Len(txtColonia.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtColonia.Text = txtColonia.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub
    ''' <summary>
    ''' Passes the colonia keys from the labels to cliente.BuscarCP, then copies cliente's
    ''' codigopostal and localidad into the postal code box and the locality combo.
    ''' </summary>
    Public Sub BuscarCP()
        With cliente
            .id_colonia = lblIDColonia.Text
            .id_coloniasucursal = lblIDColoniaSuc.Text
            .formulario = "FormAltaCliente"
            .BuscarCP()
            txtCP.Text = .codigopostal
            cmbLocalidad.SelectedValue = .localidad
        End With
    End Sub

    Private Sub txtEmail_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEmail.KeyPress
        funciones.TAB(e)
        funciones.SinComillas(txtEmail.Text, e)
        ' Enter in the e-mail box from a sales caller presses Insertar when no customer id is
        ' loaded and Actualizar when one is. This happens only while txtColonia's AccessibleName
        ' is 1.
        If e.KeyChar = Chr(13) Then
            If (formularioRetorna = "FormVenta" Or formularioRetorna = "FormVentaNew") And Trim(lblIDCliente.Text = "") Then
                If txtColonia.AccessibleName = 1 Then
                    TSInsertar.PerformClick()
                End If
            ElseIf (formularioRetorna = "FormVenta" Or formularioRetorna = "FormVentaNew") And Trim(Not lblIDCliente.Text = "") Then
                If txtColonia.AccessibleName = 1 Then
                    TSActualizar.PerformClick()
                End If
            End If
        End If
    End Sub

    Private Sub txtnumInt_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtColonia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtColonia.KeyPress
        funciones.TAB(e)
        funciones.SinComillas(txtColonia.Text, e)
    End Sub

    Private Sub txtTelefono_TextChanged(sender As Object, e As EventArgs) Handles txtTelefono.TextChanged

    End Sub

    ''' <summary>
    ''' Returns a new table with dt's columns that holds only the rows matching filter, in the given
    ''' sort order. For example, filter "id_cliente &gt; 5" with sort "NOMBRE" keeps those rows
    ''' sorted by name. dt itself is not changed.
    ''' </summary>
    Public Function SelectDataTable(ByVal dt As DataTable, ByVal filter As String, ByVal sort As String) As DataTable
        Dim sortedDT As DataTable = dt.Clone()
        Dim rows As DataRow() = dt.Select(filter, sort)
        For Each row As DataRow In rows
            sortedDT.ImportRow(row)
        Next
        Return sortedDT
    End Function
    ''' <summary>
    ''' Lets typing continue while the phone grid has focus. Digits are appended to the phone box,
    ''' and Backspace removes the last digit and then loads whichever customer the labels hold at
    ''' that moment.
    ''' </summary>
    Private Sub DataGridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GridBuscaTelefono.KeyPress
        Try
            If Char.IsNumber(e.KeyChar) Then
                txtTelefono.Text = txtTelefono.Text & e.KeyChar
            ElseIf e.KeyChar = Chr(Keys.Escape) Then
                ' Escape clears cliente and both id labels before calling Buscarcliente. With the
                ' labels just emptied, Buscarcliente returns False at once.
                With cliente
                    .limpiaVariablesCliente()
                    lblIDCliente.Text = ""
                    lblIDClienteSuc.Text = ""
                    Buscarcliente()
                End With
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then 'Hago que se borre 
                If txtTelefono.Text.Length > 0 Then
                    txtTelefono.Text = Microsoft.VisualBasic.Mid(txtTelefono.Text, 1, Len(txtTelefono.Text) - 1)
                    busquedaGrid = False
                    Buscarcliente()
                End If
            ElseIf e.KeyChar = Chr(Keys.Enter) Then
                ' Enter sets busquedaGrid to True before loading, so the colonia write during
                ' loading does not open the colonia grid.
                busquedaGrid = True
                Buscarcliente()
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "gridTelefono_KeyPress")
        End Try
    End Sub
    Private Sub cmbLocalidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbLocalidad.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtNumero_KeyPress_1(sender As Object, e As KeyPressEventArgs) Handles txtNumero.KeyPress
        funciones.TAB(e)
        funciones.SinPunto(txtNumero.Text, e)
        funciones.SinComillas(txtNumero.Text, e)
    End Sub

    Private Sub txtnumInt_KeyPress_1(sender As Object, e As KeyPressEventArgs) Handles txtnumInt.KeyPress
        funciones.TAB(e)
        funciones.SinComillas(txtnumInt.Text, e)
    End Sub

    Private Sub txtExtension_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtExtension.KeyPress
        funciones.TAB(e)
        funciones.SinComillas(txtExtension.Text, e)
    End Sub

    Private Sub txtTarjetaPuntos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTarjetaPuntos.KeyPress
        ' Enter in the card box moves on to the street box. Otherwise only digits without a point
        ' are accepted.
        If e.KeyChar = Chr(13) Then
            txtCalle.Focus()
        End If
        funciones.SinPunto(txtTarjetaPuntos.Text, e)
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Runs on every close, including the Me.Close calls after saving. It clears the caller state
    ''' and fields, so the next time this form is shown it starts empty.
    ''' </summary>
    Private Sub FormAltaClientes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        TarjetaPuntos = ""
        formularioRetorna = ""
        IdCLiente = 0
        IdClienteSuc = 0
        nombreCliente = ""
        Limpiar()
    End Sub
    Private Sub FormAltaClientes_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape works like Salir. F9 saves through whichever of Insertar or Actualizar is
            ' visible and enabled, and Insertar is tried first.
            If e.KeyCode = Keys.Escape Then
                TSSalir_Click(sender, e)
            ElseIf e.KeyCode = Keys.F9 Then
                If TSInsertar.Visible And TSInsertar.Enabled Then
                    TSInsertar_Click(sender, e)
                ElseIf TSActualizar.Visible And TSActualizar.Enabled Then
                    TSActualizar_Click(sender, e)
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormCargarComprasManual_KeyDown")
        End Try
    End Sub
    ''' <summary>
    ''' Gives each data text box the empty strip from contextmenusts, in place of its default
    ''' right-click menu.
    ''' </summary>
    Private Sub quitarClickDerecho()
        txtTelefono.ContextMenuStrip = contextmenusts
        txtDetalles.ContextMenuStrip = contextmenusts
        txtComentarios.ContextMenuStrip = contextmenusts
        txtNombre.ContextMenuStrip = contextmenusts
        txtApellido.ContextMenuStrip = contextmenusts
        txtCalle.ContextMenuStrip = contextmenusts
        txtColonia.ContextMenuStrip = contextmenusts
        txtNumero.ContextMenuStrip = contextmenusts
        txtExtension.ContextMenuStrip = contextmenusts
        txtCP.ContextMenuStrip = contextmenusts
        txtTarjetaPuntos.ContextMenuStrip = contextmenusts
        txtEmail.ContextMenuStrip = contextmenusts
        txtnumInt.ContextMenuStrip = contextmenusts
    End Sub


    Private Sub FormAltaClientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tablaImagen As New DataTable
        ' Each active imagen row is converted in turn, so with several rows the last one read
        ' becomes the logo. With no rows, imglogo keeps its previous value.
        tablaImagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each i In tablaImagen.Rows()
            imglogo = funciones.Bytes_Imagen(i(0))
        Next
        PictureBox1.BackgroundImage = imglogo
        quitarClickDerecho()
    End Sub
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' The id boxes are cleared first, so a non-empty id after the list closes means a row was
        ' picked.
        lblIDCliente.Text = ""
        txtIDClienteSuc.Text = ""
        lblIDClienteSuc.Text = ""
        ' Indexes 4 and 5 are the ID and SUC columns of this query (TELEFONO, NOMBRE, DOMICILIO,
        ' EMAIL, ID, SUC), and they go with lblIDCliente and txtIDClienteSuc. Rows come newest id
        ' first.
        ClassBusquedas.MuestraArticulo(cnx.DataTable(
                                    " select t.TELEFONO," &
                                    "concat(UPPER(cli.NOMBRE),' ',ifnull(UPPER(cli.APELLIDO),'')) as NOMBRE," &
                                    " concat(ifnull(cli.CALLE,''),' ',ifnull(cli.NUMERO,''),' ',ifnull(cli.INTERIOR,''), ' ',ifnull(UPPER(CO.NOMBRE),''),' ', ifnull(upper(concat('REFERENCIAS:',cli.DETALLES)),'')) AS DOMICILIO, " &
                                    " cli.EMAIL, id_cliente as ID,cli.id_sucursal as SUC " &
                                    " FROM cliente CLI " &
                                    " INNER JOIN TELEFONO T ON (T.ID_TELEFONO = CLI.ID_TELEFONO AND t.id_sucursal = cli.id_telefonosucursal)" &
                                    " LEFT JOIN COLONIA CO ON (CLI.ID_COLONIA = CO.ID_COLONIA AND cli.id_coloniasucursal = co.id_sucursal)" &
                                    " WHERE CLI.STATUS=1 order by cli.id_cliente desc"), lblIDCliente, txtIDClienteSuc, 4, 5, Me, 0, Nothing, 0)
        ' A customer is loaded only when both the id and the sucursal were filled. Otherwise focus
        ' goes back to the phone box.
        If Trim(lblIDCliente.Text).Length > 0 And Trim(txtIDClienteSuc.Text).Length > 0 Then
            lblIDClienteSuc.Text = txtIDClienteSuc.Text
            Buscarcliente()
        Else
            txtTelefono.Focus()
        End If
    End Sub

End Class
