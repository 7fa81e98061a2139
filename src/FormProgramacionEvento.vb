Imports System.Data.OleDb
Imports System.Text
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports BarcodeLib.Barcode
Imports Newtonsoft
Imports Newtonsoft.Json.Linq
Imports System.Net.Mail
Imports System.Net
''' <summary>
''' Form for creating, looking up, modifying and soft-deleting scheduled events for a client, each
''' saved change followed by an HTML notification email. The toolbar has two modes: in new mode
''' TSGenerar inserts a row. buscarEvento loads an existing row and switches the toolbar to
''' TSModificar/TSEliminar, which only open panelDetalles. The database write then happens in
''' btnGuardar_Click, driven by the shared action field.
''' </summary>
Public Class FormProgramacionEvento
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Mode chosen in the details panel: TSModificar sets 1, TSEliminar sets 2, and
    ''' btnGuardar_Click reads it and resets it to "" once it finishes. The integers are stored as
    ''' their string form and compared back against 1 and 2.
    ''' </summary>
    Dim action As String = ""
    ''' <summary>
    ''' Escape works in two steps: first it closes the open details panel, and only a second Escape
    ''' with the panel hidden closes the form.
    ''' </summary>
    Private Sub FormProgramacionEvento_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape And panelDetalles.Visible = True Then
            panelDetalles.Visible = False
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Acts only when a client id is loaded. The client id and its branch are written into
    ''' FormAltaClientesAdministrativo's labels, and then Buscarcliente is called on that form.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Try
            If lblIdCliente.Text.Length > 0 Then 
                Dim query = " SELECT t.telefono FROM cliente c INNER JOIN telefono t ON t.id_telefono = c.id_telefono AND t.id_sucursal = c.id_sucursal WHERE c.status = 1 AND t.status = 1 and id_cliente = '" & lblIdCliente.Text & "' and c.id_sucursal = '" & txtSucursal.Text & "';"
                Dim resultado = cnx.DevolverCAMPO(Me.Name, query)
                FormAltaClientesAdministrativo.Show()
                FormAltaClientesAdministrativo.lblIDCliente.Text = lblIdCliente.Text
                FormAltaClientesAdministrativo.lblIDClienteSuc.Text = txtSucursal.Text
                FormAltaClientesAdministrativo.Buscarcliente()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click_1")
        End Try
    End Sub

    ''' <summary>
    ''' Checks the required fields in order (client, address, package); the first empty one shows a
    ''' message, gets focus and stops the save. Answering No to the confirmation also stops it.
    ''' </summary>
    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try

            If txtCliente.Text = "" Then
                ShowMessage.ShowMsg("PORFAVOR ESCOJA UN CLIENTE")
                txtCliente.Focus()
                Exit Sub
            ElseIf txtDireccion.Text = "" Then
                ShowMessage.ShowMsg("PORFAVOR ESCRIBA UNA DIRECCION DEL EVENTO")
                txtDireccion.Focus()
                Exit Sub
            ElseIf txtPaquete.Text = "" Then
                ShowMessage.ShowMsg("PORFAVOR ESCRIBA LA INFORMACION SOBRE EL PAQUETE")
                txtPaquete.Focus()
                Exit Sub
            Else
                If ShowMessage.ShowMsg("GUARDAR EVENTO", "¿DESEA GUARDAR LA ALTA DEL EVENTO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                ' Free-text fields pass through MySqlHelper.EscapeString. diaevento joins the date
                ' picker's converted date, a space and the time picker's converted time into one
                ' value. fechaalta comes from the server's NOW().
                Dim query As String = " INSERT INTO programacionevento SET id_cliente = '" & Me.lblIdCliente.Text & "',id_clientesucursal = '" & txtSucursal.Text & "',fechaalta = NOW(),informacion = '" & MySqlHelper.EscapeString(txtInfo.Text) & "', paquete = '" & MySqlHelper.EscapeString(txtPaquete.Text) & "',anticipo = '" & MySqlHelper.EscapeString(txtAnticipo.Text) & "',direccion = '" & MySqlHelper.EscapeString(txtDireccion.Text) & "' ,diaevento = '" & funciones.ConvertirFechaaMysql(CStr(dtDia.Value)) & " " & funciones.ConvertirHoraaMysql(CStr(dtHora.Value)) & "' ,id_usuario = '" & IDUsuario & "',id_usuariosucursal = '" & IDUsuarioSucursal & "'"
                ' The returned string is used twice: as a Boolean test and as the event id for the
                ' email. A numeric result such as "57" converts to True, and the mail is then
                ' built for event 57.
                Dim resultado As String = cnx.manipuladorDatos(query, True)
                If resultado Then
                    ShowMessage.ShowMsg("EL EVENTO HA SIDO REGISTRADO", ShowMsgImage.Info)
                    Envia_Correo(resultado, "SE HA PROGRAMADO UN EVENTO")
                    ' After a successful insert the form is reset to new mode, ready for the next
                    ' event.
                    limpiar(Me)
                End If

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub btnEvento_Click(sender As Object, e As EventArgs) Handles btnEvento.Click
        Try
            buscarEvento()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnEvento_Click")
        End Try
    End Sub
    
    ''' <summary>
    ''' Sends a notification for event id evento, with titulo in the header. Recipients are read as
    ''' a comma-separated list from configuration row 18 and added as Bcc; the SMTP host comes from
    ''' configuration as well. With accion True, the body also gets the current user's name, the
    ''' current time and txtRazon. The function returns False when sending fails and True otherwise.
    ''' Exceptions raised earlier, such as from the configuration queries, are not caught here and
    ''' reach the caller.
    ''' </summary>
    Public Function Envia_Correo(evento As String, titulo As String, Optional accion As Boolean = False) As Boolean
        Dim mensaje As String = ""
        Dim clienteSmtp As New SmtpClient
        Dim emailSmtp As New MailMessage
        ' The SMTP host is read from the audit configuration table, so changing that row redirects
        ' mail without touching this code.
        Dim urlSMTP = cnx.DevolverCAMPO("ClassCorreoSucesos", "Select valor from configuracionesauditoria where configuracion = 'IP o HOST CORREO ELECTRONICO'")
        With clienteSmtp
            .Credentials = New NetworkCredential("notificaciones@empresa.example", "CONTRASENA_SMTP")
            .Host = urlSMTP
            .Port = 465
            .EnableSsl = True
        End With
        With emailSmtp
            ' Read is called before HasRows is tested. Each comma-separated entry becomes a
            ' separate Bcc recipient, so a value with two entries yields two recipients.
            Dim lector As MySqlDataReader = cnx.consulta("SELECT valor FROM configuracionesauditoria WHERE id_configuracionesauditoria = 18")
            lector.Read()
            If lector.HasRows Then
                Dim correoEnvio() = Split(lector.Item(0), ",")
                For ind = 0 To correoEnvio.Length - 1
                    .Bcc.Add(correoEnvio(ind))
                Next
            End If
            ' The reader is closed and the connection released before the next queries on cnx are
            ' issued.
            lector.Close()
            cnx.Desconectar()
            .From = New MailAddress("notificaciones@empresa.example", "Notificaciones Empresa Ejemplo", System.Text.Encoding.UTF8)
            .Subject = "PROGRAMACION DE EVENTO PARA EL FOODTRUCK"
            .SubjectEncoding = System.Text.Encoding.UTF8
            Dim accionSql = ""
            Dim nombre = ""
            ' Only change and delete notifications look up the acting user's uppercased full name
            ' for the extra header block.
            If accion Then
                accionSql = "SELECT UPPER(CONCAT(nombre,' ',apellido)) FROM usuario WHERE id_usuario = '" & IDUsuario & "'"
                nombre = cnx.DevolverCAMPO(Me.Name, accionSql)
            End If
            ' The telephone table is LEFT JOINed, so a client without a phone still returns a row.
            ' The null phone then becomes an empty string through Convert.ToString. The query does
            ' not filter on status, so a row just soft-deleted by btnGuardar is still found.
            Dim query = " SELECT upper(concat(c.nombre,' ',c.apellido)) as apellido,t.telefono,pv.direccion,pv.diaevento,pv.paquete,pv.informacion FROM programacionevento pv INNER JOIN cliente c ON c.id_cliente = pv.id_cliente AND c.id_sucursal = pv.id_Clientesucursal LEFT JOIN telefono t ON t.id_telefono = c.id_telefono AND t.id_sucursal = c.id_sucursal WHERE pv.id_programacionevento = '" & evento & "' "
            Dim datos = cnx.consulta(query)
            ' If no row matches, Body stays empty, but the message is still sent with its subject.
            If datos.HasRows() Then
                datos.Read()
                ' This block becomes extra table rows inserted between the header and the event
                ' details; with accion False, mensaje stays "" and adds nothing.
                If accion Then
                    mensaje = "<tr><td style='text-align:center; padding: 10px 5px 10px 5px;'><b>USUARIO QUIEN REALIZO EL CAMBIO EN EL EVENTO</b></td></tr><tr><td bgcolor='#ffffff' style='padding: 10px 5px 10px 5px;'><table border='0' cellpadding='0' cellspacing='0' width='100%'><tr><td style='padding: 0px 10px;'><b>USUARIO:</b></td><td style='padding: 0px 10px;'><b>FECHA:</b></td></tr><tr><td style='padding: 20px 10px;'> " & WebUtility.HtmlEncode(Convert.ToString(nombre)) & " </td> <td style='padding: 20px 10px;'> " & Date.Now() & " </td> </tr><tr><td style='padding: 20px 10px;'><b>RAZON:</b></td></tr><tr><td style='padding: 0px 10px;' colspan=2> " & WebUtility.HtmlEncode(txtRazon.Text) & " </td> </tr><tr><td align='right' style='padding: 5px;'>   </td></tr></table></td></tr><tr><td style='text-align:center; padding: 10px 5px 10px 5px'><b>INFORMACION SOBRE EL EVENTO</b></td> </tr>"
                End If
                ' Every database value and the reason are HTML-encoded before insertion, while
                ' titulo is inserted as given. Column order follows the SELECT: 0 name, 1 phone, 2
                ' address, 3 date, 4 package, 5 information.
                .Body = "<!DOCTYPE html> " & _
                        "<html language='es'>" & _
                        "<head>" & _
                        "<meta http-equiv='Content-Type' content='text/html; charset=UTF-8'/>" & _
                        "<title>Correo electronico</title>" & _
                        "<meta name='viewport' content='width=device-width, initial-scale=1.0'/>" & _
                        " </head> " & _
                        "<body style='margin: 0; padding: 0; color: #153643; font-family: Arial, sans-serif; font-size: 14px;'>" & _
                        "<table border='0' cellpadding='0' cellspacing='0' width='100%'>" & _
                        "<tr>" & _
                        "<td>" & _
                        "<table align='center' border='1' cellpadding='0' cellspacing='0' width='600' style='border-collapse: collapse;'>" & _
                        "   <tr>" & _
                        "<td align='center' style='padding: 5px;' bgcolor='#2A3F54'>" & _
                        "<table border='0' cellpadding='0' cellspacing='0' width='100%'>" & _
                        "<tr>" & _
                        "<td width='25%' align='center'>" & _
                        "<img src='http://empresa.example/supervision/images/logo.png' alt='Empresa Ejemplo' style='display: block; margin:auto;'/>" & _
                        "   </td> " & _
                        "<td width='75%' align='center'>" & _
                        "<h2 style='color:#fff;  margin-bottom:5px;'>  " & titulo & " </h2>" & _
                        "</td>" & _
                        "</tr>" & _
                        "</table>" & _
                        "</td>" & _
                        "</tr>" & _
                        mensaje & _
                        "<tr>" & _
                        "<td bgcolor='#ffffff' style='padding: 10px 5px 10px 5px;'>   " & _
                        "<table border='0' cellpadding='0' cellspacing='0' width='100%'>" & _
                        "<tr>" & _
                        "<td style='padding: 0px 10px;'><b>CLIENTE:</b></td>" & _
                        "<td style='padding: 0px 10px;'><b>TELEFONO:</b></td>" & _
                        "</tr>" & _
                         "<tr>" & _
                        "<td style='padding: 20px 10px;'> " & WebUtility.HtmlEncode(Convert.ToString(datos.GetValue(0))) & "</td> " & _
                         "<td style='padding: 20px 10px;'> " & WebUtility.HtmlEncode(Convert.ToString(datos.GetValue(1))) & "</td> " & _
                        "</tr>" & _
                        "<tr>" & _
                        "<td style='padding: 20px 10px;'><b>DIRECCION DEL EVENTO:</b></td> " & _
                        "<td style='padding: 20px 10px;'><b>FECHA EVENTO:</b></td> " & _
                         "</tr> " & _
                        "<tr>" & _
                        "<td style='padding: 0px 10px;'> " & WebUtility.HtmlEncode(Convert.ToString(datos.GetValue(2))) & "</td> " & _
                        "<td style='padding: 0px 10px;'> " & WebUtility.HtmlEncode(Convert.ToString(datos.GetValue(3))) & "</td> " & _
                        "</tr>" & _
                        "<tr>" & _
                        "<td style='padding: 20px 10px;'><b>PAQUETE:</b></td>" & _
                        "</tr>" & _
                        "<tr>" & _
                        "<td style='padding: 0px 10px;' colspan=2> " & WebUtility.HtmlEncode(Convert.ToString(datos.GetValue(4))) & " </td> " & _
                        "</tr>" & _
                        "<tr>" & _
                        "<td style='padding: 20px 10px;'><b>INFORMACION SOBRE EL EVENTO:</b></td>" & _
                        "</tr>" & _
                        "<tr>" & _
                        "<td style='padding: 0px 10px;' colspan=2> " & WebUtility.HtmlEncode(Convert.ToString(datos.GetValue(5))) & " </td> " & _
                         "</tr>" & _
                         "<tr>" & _
                        "<td align='right' style='padding: 5px;'>   </td>   " & _
                        "</tr>" & _
                        "</table>" & _
                        "</td>" & _
                        "</tr>" & _
                        "<tr>" & _
                        "<td bgcolor='#2A3F54' style='padding: 10px; color:#fff;'>   " & _
                        "<table border='0' cellpadding='0' cellspacing='0' width='100%'>   " & _
                        "<tr>" & _
                        "<td width='75%' align='right' style='color:#fff;'>   &reg; <a style='color:#fff; text-decoration:none;' href='www.empresa.example'>Empresa Ejemplo</a><br/>   Dise&ntilde;ado por el Departamento de Sistemas</td>" & _
                        "</tr>" & _
                        "</table>" & _
                        "</td>" & _
                        "</tr>" & _
                        "</table>" & _
                        "</td>" & _
                        "</tr>" & _
                        "</table>" & _
                        "</body>" & _
                        "</html>"
            End If

            ' The details reader is closed and the connection released before sending, so the
            ' network send does not keep the query open.
            datos.Close()
            cnx.Desconectar()
            .IsBodyHtml = True
            .BodyEncoding = System.Text.Encoding.UTF8
            .Priority = MailPriority.Normal
            Try
                ' ServicePointManager is process-wide, so this callback affects every later TLS
                ' connection in the application. It accepts a certificate only when no SSL policy
                ' errors are reported.
                System.Net.ServicePointManager.ServerCertificateValidationCallback = Function(s, certificate, chain, sslPolicyErrors) sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
                clienteSmtp.Send(emailSmtp)
            Catch ex As SmtpException
                cnx.Log(ex.Message, Me.Name, "Envia_Correo - Problema con el enviador de correo")
                Return False
            Catch ex As Exception
                cnx.Log(ex.Message, Me.Name, "Envia_Correo")
                Return False
            Finally
                emailSmtp.Dispose()
                clienteSmtp.Dispose()
            End Try
        End With
        Return True
    End Function
    
    ''' <summary>
    ''' With busqueda True, a picker is shown over active events (status = 1) and fills lblIdEvento
    ''' and txtEvento. With False, the picker is skipped and whatever id is already in lblIdEvento
    ''' is reloaded. A matching row fills the fields and switches the toolbar to edit mode; if there
    ''' is no match, the fields keep their previous values.
    ''' </summary>
    Sub buscarEvento(Optional ByVal busqueda As Boolean = True)
        Try
            Dim consulta As MySqlDataReader
            Dim query = "SELECT id_programacionevento,c.nombre,c.apellido,IFNULL(t.telefono,'S/N') AS Telefono,diaevento AS 'dia evento',direccion FROM programacionevento pv INNER JOIN cliente c ON c.id_cliente = pv.id_cliente AND c.id_sucursal = pv.id_clientesucursal LEFT JOIN telefono t ON t.id_telefono = c.id_telefono AND t.id_sucursal = c.id_sucursal WHERE pv.status = 1;"
            If busqueda Then
                ClassBusquedas.MuestraArticulo(cnx.DataTable(query), Me.lblIdEvento, Me.txtEvento, 0, 1, Me, 5)
            End If
            ' The detail query does not filter by status; only the picker list above is limited to
            ' active events.
            query = "SELECT CONCAT(c.nombre,' ' , c.apellido),diaevento,direccion,anticipo,paquete,informacion,pv.id_cliente,pv.id_clientesucursal from programacionevento pv INNER JOIN cliente c on c.id_cliente = pv.id_cliente and c.id_sucursal = pv.id_clientesucursal where id_programacionevento = '" & Me.lblIdEvento.Text & "'"
            consulta = cnx.consulta(query)
            If consulta.HasRows Then
                Dim temp As String()
                consulta.Read()
                txtCliente.Text = consulta.GetValue(0)
                ' The stored datetime is converted to text and split on spaces, so its date
                ' portion lands in temp(0) for the date picker. The time picker receives the full
                ' value and displays its time part.
                temp = Split(consulta.GetValue(1), " ")
                dtDia.Value = temp(0)
                dtHora.Value = consulta.GetValue(1)
                txtDireccion.Text = consulta.GetValue(2)
                txtAnticipo.Text = consulta.GetValue(3)
                txtPaquete.Text = consulta.GetValue(4)
                txtInfo.Text = consulta.GetValue(5)
                lblIdCliente.Text = consulta.GetValue(6)
                txtSucursal.Text = consulta.GetValue(7)
                ' Edit mode: Generar is hidden, Modificar and Eliminar are shown, and the client
                ' lookup button is enabled because a client id is now loaded.
                TSModificar.Visible = True
                TSGenerar.Visible = False
                TSModificar.Visible = True
                TSEliminar.Visible = True
                btnBuscar.Enabled = True
            End If
            consulta.Close()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "buscarEvento")
        End Try
    End Sub
    
    ''' <summary>
    ''' This only confirms and opens the reason panel with action = 1; the UPDATE runs when
    ''' btnGuardar is pressed.
    ''' </summary>
    Private Sub TSModificar_Click(sender As Object, e As EventArgs) Handles TSModificar.Click
        Try
            If ShowMessage.ShowMsg("MODIFICAR EVENTO", "¿DESEA MODIFICAR EL EVENTO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            panelDetalles.Visible = True
            action = 1
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSModificar_Click")
        End Try
    End Sub

    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click
        limpiar(Me)
    End Sub

    ''' <summary>
    ''' Recurses into every container and clears each TextBox at any depth. Labels such as
    ''' lblIdEvento are not TextBoxes, so they are left alone. The toolbar reset after the loop runs
    ''' at each recursion level, and the form always ends in new mode with the details panel hidden.
    ''' </summary>
    Private Sub limpiar(ByVal formulario As Control)
        Try
            For Each ctrl As Control In formulario.Controls
                If TypeOf ctrl Is TextBox Then
                    ctrl.Text = ""
                End If
                If ctrl.Controls.Count > 0 Then limpiar(ctrl)
            Next ctrl
            dtDia.Value = DateTime.Now
            lblIdCliente.Text = ""
            TSGenerar.Visible = True
            TSModificar.Visible = False
            TSEliminar.Visible = False
            btnBuscar.Enabled = False
            panelDetalles.Visible = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiar")
        End Try
    End Sub
    
    ''' <summary>
    ''' This form's name is recorded in formularioRetorna before the client form is opened modally.
    ''' </summary>
    Private Sub btnAgregarCliente_Click_1(sender As Object, e As EventArgs) Handles btnAgregarCliente.Click
        FormAltaClientesAdministrativo.formularioRetorna = Me.Name
        FormAltaClientesAdministrativo.ShowDialog()
    End Sub
    
    ''' <summary>
    ''' Each active image row overwrites imglogo, so with several rows the last one is shown. With
    ''' no rows, imglogo keeps its previous value.
    ''' </summary>
    Private Sub FormProgramacionEvento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim dtTabla As New DataTable
            dtTabla = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
            For Each row As Object In dtTabla.Rows
                imglogo = funciones.Bytes_Imagen(row(0))
            Next
            PictureBox1.Image = imglogo
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormProgramacionEvento_Load")
        End Try
    End Sub

    ''' <summary>
    ''' Like TSModificar, but it sets action = 2 so that btnGuardar performs the soft delete.
    ''' </summary>
    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Try
            If ShowMessage.ShowMsg("ELIMINAR EVENTO", "¿DESEA ELIMINAR EL EVENTO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            panelDetalles.Visible = True
            action = 2
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSEliminar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Enables the client lookup only if a client name was already filled in before the form
    ''' appeared.
    ''' </summary>
    Private Sub FormProgramacionEvento_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If txtCliente.Text <> "" Then
            btnBuscar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing on close means a reopened instance starts empty and in new mode.
    ''' </summary>
    Private Sub FormProgramacionEvento_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        limpiar(Me)
    End Sub

    Private Sub txtPaquete_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPaquete.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub

    Private Sub txtInfo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInfo.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub

    Private Sub txtDireccion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDireccion.KeyPress
        ' Keys in this list are swallowed, which blocks punctuation and symbols including the
        ' period, comma, hyphen and double quote (Chr(34)). Letters, digits and spaces still pass.
        Dim caracteresNoPermitidos() As Char = {">", "<", ".", ",", ";", ":", "^", "[", "`", "+", "*", "]", "ç", "}", "{", "´", "¨", "º", "\", "!", "|", "=", "?", "'", "?", "¡", ")", "%", "&", "$", "/", "-", "_", "@", "(", "¿", Chr(34)}
        If caracteresNoPermitidos.Contains(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCliente.KeyPress
        ' Both filters see the same key event: SoloLetras runs first, then nom_KeyPress.
        funciones.SoloLetras(e)
        funciones.nom_KeyPress(sender, e)
    End Sub

    Private Sub txtAnticipo_KeyPress_1(sender As Object, e As KeyPressEventArgs) Handles txtAnticipo.KeyPress
        funciones.SoloNumeros(e)
        ' SoloUnPunto receives the text as it stands before the pressed key is applied.
        funciones.SoloUnPunto(txtAnticipo.Text, e)
    End Sub

    Private Sub txtAnticipo_TextChanged_1(sender As Object, e As EventArgs) Handles txtAnticipo.TextChanged

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        panelDetalles.Visible = False
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        panelDetalles.Visible = False
    End Sub

    ''' <summary>
    ''' Dispatches on action: 1 updates the event and 2 soft-deletes it, and both require a reason.
    ''' Any other value skips both branches and only clears the form.
    ''' </summary>
    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        If action = 1 Then
            If txtRazon.Text = "" Then
                ShowMessage.ShowMsg("PORFAVOR ESPECIFIQUE UNA RAZON PARA EL CAMBIO.")
                txtRazon.Focus()
                Exit Sub
            Else
                ' The update rewrites every editable field and the client link. actualizacion is
                ' stamped with the server's NOW(), and the editing user and branch are recorded.
                Dim query = "UPDATE programacionevento SET diaevento = '" & funciones.ConvertirFechaaMysql(CStr(dtDia.Value)) & " " & funciones.ConvertirHoraaMysql(CStr(dtHora.Value)) & "',direccion = '" & MySqlHelper.EscapeString(txtDireccion.Text) & "', anticipo = '" & MySqlHelper.EscapeString(txtAnticipo.Text) & "',paquete = '" & MySqlHelper.EscapeString(txtPaquete.Text) & "',informacion = '" & MySqlHelper.EscapeString(txtInfo.Text) & "',actualizacion = NOW(), id_cliente = '" & lblIdCliente.Text & "', id_clientesucursal = '" & txtSucursal.Text & "', id_usuarioactualiza = '" & IDUsuario & "',id_sucursalactualiza = '" & IDSucursal & "' where id_programacionevento = '" & Me.lblIdEvento.Text & "'"
                cnx.manipuladorDatos(query, False)
                ShowMessage.ShowMsg("SE HA MODIFICADO CORRECTAMENTE EL EVENTO", ShowMsgImage.Info)
                ' The mail is built after the UPDATE, so it shows the new values together with the
                ' reason.
                Envia_Correo(lblIdEvento.Text, "MODIFICACION DE EVENTO", True)
            End If
        End If
        If action = 2 Then
            If txtRazon.Text = "" Then
                ShowMessage.ShowMsg("PORFAVOR ESCRIBA LA RAZON.")
                txtRazon.Focus()
                Exit Sub
            Else
                ' This is a soft delete: status 0 removes the event from buscarEvento's picker,
                ' but the row remains, so Envia_Correo can still read it.
                Dim query = "UPDATE programacionevento SET status = 0,id_sucursalactualiza = '" & IDSucursal & "', id_usuarioactualiza = '" & IDUsuario & "' WHERE id_programacionevento = '" & lblIdEvento.Text & "'"
                cnx.manipuladorDatos(query, False)
                TSGenerar.Visible = True
                TSModificar.Visible = False
                TSEliminar.Visible = False
                ShowMessage.ShowMsg("SE HA ELIMINADO CORRECTAMENTE EL EVENTO", ShowMsgImage.Info)
                Envia_Correo(lblIdEvento.Text, "SE HA ELIMINADO UN EVENTO", True)
            End If
        End If
        ' limpiar clears only TextBoxes and lblIdCliente, so the event id label and action are
        ' reset here explicitly. A later Guardar will then not reuse the last event.
        limpiar(Me)
        action = ""
        lblIdCliente.Text = ""
        lblIdEvento.Text = ""
    End Sub

    Private Sub txtRazon_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRazon.KeyPress
        ' Uses the same blocked-character list as the address box, applied here to the reason text
        ' that is included in the notification email.
        Dim caracteresNoPermitidos() As Char = {">", "<", ".", ",", ";", ":", "^", "[", "`", "+", "*", "]", "ç", "}", "{", "´", "¨", "º", "\", "!", "|", "=", "?", "'", "?", "¡", ")", "%", "&", "$", "/", "-", "_", "@", "(", "¿", Chr(34)}
        If caracteresNoPermitidos.Contains(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
End Class
