Imports MySql.Data.MySqlClient
Imports System.Net
Imports System.Net.Mail
Imports System.Text

''' <summary>
''' Lets a user raise a service order against a branch area and a department, and later record a
''' diagnosis and status for an existing order. Load fills the department combo and proposes the
''' next order number, and Shown binds the incremental branch search to txtProblema before limpiar
''' puts the form in new-order mode. btnBuscar picks an open order and buscarOrden loads it,
''' switching to edit mode with allow set to True. TSGenerar inserts a new order and emails the
''' department; TSModificar updates the loaded order once authorization is given. The allow flag is
''' shared state: it stops the branch search and blocks typing in the requested-work box while a
''' loaded order is shown, and limpiar clears it.
''' </summary>
Public Class FormOrdenServicio
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' When set True, the next change to txtProblema skips the grid search; txtProblema_TextChanged
    ''' resets it to False after each change, so the suppression lasts one change.
    ''' </summary>
    Public BusquedaArt As Boolean = False
    ''' <summary>
    ''' Created in the Shown handler; txtProblema_TextChanged reads it, so branch searching depends
    ''' on Shown having run.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    Dim InventarioTable As New DataTable("Inventario")
    Dim ArticuloTable As New DataTable("Articulo")
    ''' <summary>
    ''' True only while an order loaded by buscarOrden is shown; limpiar sets it back to False.
    ''' </summary>
    Dim allow As Boolean = False
    ''' <summary>
    ''' Checked by TSModificar after FormAutorizaciones closes and reset to False after each update.
    ''' Nothing in this form sets it to True.
    ''' </summary>
    Public autorizacion As Boolean = False
    Public usuarioEjectura As String = ""

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormOrdenServicio_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs)
        Me.Height = 639

    End Sub

    ''' <summary>
    ''' Orders with status 3 are excluded; that is the status TSModificar writes for a finished
    ''' order, so only open orders can be picked, newest first. Columns 0 and 1 (id_sucursal,
    ''' id_ordenservicio) match the indexes passed with lblIdOrden and txtOrden. TSModificar later
    ''' uses lblIdOrden as the order's id_sucursal, so it is cleared first.
    ''' </summary>
    Private Sub btnBuscar_Click_1(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Try
            lblIdOrden.Text = ""
            Dim query As String = "SELECT o.id_sucursal,o.id_ordenservicio,u.nombre AS 'SOLICITA',s.nombre AS 'AREA CON PROBLEMA',d.nombre AS 'DEPARTAMENTO' FROM ordenservicio o INNER JOIN sucursal s ON s.id_sucursal = o.id_sucursalrealiza INNER JOIN departamentos d ON d.id_departamentos = o.id_departamentos INNER JOIN usuario u ON u.id_usuario = o.ID_USUARIOSOLICITA WHERE o.status <>3 AND u.status = 1 order by o.id_ordenservicio DESC"

            ClassBusquedas.MuestraArticulo(cnx.DataTable(query), lblIdOrden, txtOrden, 0, 1, Me, 5, Nothing, 0)
            If txtOrden.Text.Length > 0 Then
                buscarOrden()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click_1")
        End Try
    End Sub

    ''' <summary>
    ''' Builds an HTML notice for the current order and sends it over SMTP on port 465 with SSL. It
    ''' returns False when sending throws and True otherwise. Addresses come from configuration row
    ''' 15 as Bcc and from the selected department's mail column as To.
    ''' </summary>
    Public Function Envia_Correo(ByVal CorreoMensaje As String) As Boolean

        Dim emailClient As New SmtpClient()
        Dim message As New MailMessage()
        ' The SMTP host is read from the audit configuration table, not fixed in code.
        Dim server As String = cnx.DevolverCAMPO("ClassCorreoSucesos", "Select valor from configuracionesauditoria where configuracion = 'IP o HOST CORREO ELECTRONICO'")
        With emailClient
            .Credentials = New System.Net.NetworkCredential("notificaciones@empresa.example", "SMTP_PASSWORD")
            .Host = server
            .Port = 465
            .EnableSsl = True
        End With
        With message

            Dim mydr As MySqlDataReader = cnx.consulta("SELECT valor FROM configuracionesauditoria WHERE id_configuracionesauditoria = 15")
            mydr.Read()
            If mydr.HasRows = True Then
                ' The stored value is a comma-separated list, so "a@x,b@y" adds two Bcc
                ' recipients.
                Dim correo() As String = Split(mydr(0), ",")
                For a As Integer = 0 To correo.Length - 1
                    .Bcc.Add(correo(a))
                Next
            End If
            mydr.Close()
            cnx.Desconectar()
            ' COALESCE turns a NULL address into an empty string, so the comparison below never
            ' sees DBNull.
            mydr = cnx.consulta("SELECT COALESCE(correo, '') AS correo FROM departamentos WHERE id_departamentos = '" & cmbDepartamento.SelectedValue & "'")
            mydr.Read()
            If mydr(0) <> "" Then
                .To.Add(mydr(0))
            Else
                ' Only a message is shown here; the mail is still built and sent to the Bcc list.
                ShowMsg("No se ha configurado ningun correo para su envio, Favor de consultar con su administrador de sistemas")
            End If
            mydr.Close()
            cnx.Desconectar()
            .From = New MailAddress("notificaciones@empresa.example", "Notificaciones Empresa", System.Text.Encoding.UTF8)
            .Subject = "Orden de servicio"
            .SubjectEncoding = System.Text.Encoding.UTF8
            ' The requester's full name comes from the global IDUsuario, not from the order row.
            Dim consultanombre As String = " SELECT concat(nombre,' ',apellido) from usuario WHERE id_usuario = '" & IDUsuario & "' AND status = 1"
            Dim nombreUsuario As String = cnx.DevolverCAMPO(Me.Name, consultanombre)
            ' TSGenerar calls this before limpiar, so txtOrden still holds the number proposed by
            ' obtenerId when the heading is built. The description is inserted as passed.
            .Body = " <!DOCTYPE html> <html language='es'>   <head>    <meta http-equiv='Content-Type' content='text/html; charset=UTF-8'/>    <title>Correo electronico</title>    <meta name='viewport' content='width=device-width, initial-scale=1.0'/> </head> <body style='margin: 0; padding: 0; color: #153643; font-family: Arial, sans-serif; font-size: 14px;'>   <table border='0' cellpadding='0' cellspacing='0' width='100%'>   <tr>   <td>   <table align='center' border='1' cellpadding='0' cellspacing='0' width='600' style='border-collapse: collapse;'>   <tr>   <td align='center' style='padding: 5px;' bgcolor='#2A3F54'>   <table border='0' cellpadding='0' cellspacing='0' width='100%'>   <tr>   <td width='25%' align='center'>   <img src='http://empresa.example/supervision/images/logo.png' alt='Empresa' style='display: block; margin:auto;'/>   </td>   <td width='75%' align='center'>   <h2 style='color:#fff;  margin-bottom:5px;'>  ORDEN DE SERVICIO # " & IDSucursal & "-" & txtOrden.Text & "  </h2>   </td>   </tr>   </table>   </td>   </tr>   <tr>   <td bgcolor='#ffffff' style='padding: 10px 5px 10px 5px;'>   <table border='0' cellpadding='0' cellspacing='0' width='100%'>   <tr>   <td style='padding: 20px 10px;'><b>SOLICITANTE:</b></td>   <td><b>FECHA DE SOLICITUD:</b></td> </tr>   <tr> <td style='padding: 0px 10px;'>" & nombreUsuario & "</td> <td>" & txtFecha.Text & "</td> </tr> <tr> <td style='padding: 20px 10px;'><b>AREA DEL PROBLEMA:</b></td> </tr> <tr> <td style='padding: 0px 10px;'>" & txtProblema.Text & "</td> </tr> <tr> <td style='padding: 20px 10px;'><b>DESCRIPCION DEL PROBLEMA:</b></td> </tr> <tr> <td style='padding: 0px 10px;' colspan=2> " & CorreoMensaje & "   </td> </tr> <tr>    <td align='right' style='padding: 5px;'>   </td>   </tr>   </table>   </td>   </tr>   <tr>   <td bgcolor='#2A3F54' style='padding: 10px; color:#fff;'>   <table border='0' cellpadding='0' cellspacing='0' width='100%'>   <tr>   <td width='75%' align='right' style='color:#fff;'>   &reg; <a style='color:#fff; text-decoration:none;' href='www.empresa.example'>Empresa</a><br/>   Dise&ntilde;ado por el Departamento de Sistemas   </td>   </tr>   </table>   </td>   </tr>   </table>   </td>   </tr>   </table>   </body>   </html> "
            .IsBodyHtml = True
            .BodyEncoding = System.Text.Encoding.UTF8
            .Priority = MailPriority.Normal
        End With

        Try
            ' The callback is set on the process-wide ServicePointManager, so it governs
            ' certificate checks for every later connection, not just this message.
            ServicePointManager.ServerCertificateValidationCallback = AddressOf CompruebaCertificado 'Se ejecuta por cada mensaje
            emailClient.Send(message)
        Catch ex As SmtpException
            cnx.Log(ex.Message, Me.Name, "Envia_Correo - Problema con el enviador de correo")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Envia_Correo")
            Return False
        Finally
            ' Both objects are disposed on success and on failure. The True result is reached only
            ' when Send did not throw.
            message.Dispose()
            emailClient.Dispose()
        End Try

        message = Nothing
        Return True
    End Function
    ''' <summary>
    ''' Loads the order named in txtOrden by column position. A status of 2 means pending, so its
    ''' saved diagnosis is restored and rbPendiente is checked. If no row matches, only the
    ''' diagnosis and status buttons are cleared.
    ''' </summary>
    Private Sub buscarOrden()
        txtDiagnostico.Text = ""
        rbPendiente.Checked = False
        rbTerminado.Checked = False
        Dim mydr As MySqlDataReader
        Dim query As String = ""
        query = "SELECT  o.fechaalta, s.nombre AS 'AREA CON PROBLEMA', o.id_departamentos AS 'DEPARTAMENTO', o.descripcionsolicitado, o.status, o.descripcionejecutado FROM ordenservicio o INNER JOIN sucursal s ON s.id_sucursal = o.id_sucursalrealiza WHERE o.id_ordenservicio = '" & txtOrden.Text & "';"
        mydr = cnx.consulta(query)
        mydr.Read()
        If mydr.HasRows Then
            txtFecha.Text = mydr(0)
            ' Must be set before txtProblema is filled. Otherwise txtProblema_TextChanged would
            ' run a branch search and pop the list for the loaded name.
            allow = True
            txtProblema.Text = mydr(1)
            ' The raw id_departamentos selects the matching combo entry loaded in
            ' FormOrdenServicio_Load.
            cmbDepartamento.SelectedValue = mydr(2)
            txtTrabajoSolicitado.Text = mydr(3)
            If mydr(4) = 2 Then
                txtDiagnostico.Text = mydr(5)
                rbPendiente.Checked = True
            End If
            cmbDepartamento.Enabled = False
            txtProblema.Enabled = False
            txtDiagnostico.Enabled = True
            gbStatus.Enabled = True
            TSGenerar.Visible = False
            TSModificar.Visible = True
            TSModificar.Enabled = True
            mydr.Close()
            cnx.Desconectar()
        End If
        mydr.Close()
        cnx.Desconectar()

    End Sub

    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click
        Try
            ' limpiar calls obtenerId itself, so the number is fetched twice here.
            obtenerId()
            limpiar()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnLimpiar_Click")

        End Try
    End Sub
    ''' <summary>
    ''' Returns the form to new-order mode. A SelectedValue of 0 selects the placeholder row added
    ''' by the Load query, which TSGenerar rejects.
    ''' </summary>
    Private Sub limpiar()
        ' DateTime.Now is converted to text in the current culture's format.
        txtFecha.Text = DateTime.Now
        txtProblema.Text = ""
        txtDiagnostico.Text = ""
        txtProblema.Text = ""
        txtTrabajoSolicitado.Text = ""
        cmbDepartamento.SelectedValue = 0

        rbPendiente.Checked = False
        rbTerminado.Checked = False
        TSModificar.Visible = False
        TSGenerar.Visible = True
        txtProblema.Enabled = True
        txtTrabajoSolicitado.Enabled = True
        txtDiagnostico.Enabled = False
        cmbDepartamento.Enabled = True
        gbStatus.Enabled = False
        allow = False
        obtenerId()

    End Sub

    Private Sub FormOrdenServicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The UNION adds a placeholder row with id 0 ahead of the active service departments; 0 is
        ' the value used as "nothing selected".
        cnx.LlenarCombo("SELECT 0 AS id_departamentos,'SELECCIONE UN DEPAR.' AS nombre union SELECT id_departamentos,nombre FROM departamentos WHERE status = 1 and servicio = 1", cmbDepartamento, "nombre", "id_departamentos")
        obtenerId()
        txtFecha.Text = DateTime.Now
    End Sub
    Private Sub obtenerId()
        ' Proposes MAX+1, or 1 on an empty table; with 41 as the highest id it shows 42. The
        ' INSERT in TSGenerar does not write this value, so it is only a display.
        Dim query As String = "SELECT IFNULL((SELECT MAX(id_ordenservicio) FROM ordenservicio ) + 1,1) AS ORDEN;"
        txtOrden.Text = cnx.DevolverCAMPO(Me.Name, query)
    End Sub
    ''' <summary>
    ''' Returns the active branches. With Filtrar, the escaped txtProblema text becomes a contains
    ''' match, so "CENT" gives LIKE '%CENT%'. On a MySqlException it logs and returns an empty
    ''' table.
    ''' </summary>
    Private Function DataTableSucursal(Optional Filtrar As Boolean = False) As DataTable

        Dim dtResult As New DataTable
        Dim strSql As String
        Dim strFiltro As String = ""
        Try
            If (Filtrar) Then
                strFiltro = " AND nombre LIKE '%" & MySqlHelper.EscapeString(txtProblema.Text) & "%'"
            Else
                strFiltro = ""
            End If

            strSql = "SELECT id_sucursal,nombre,clave FROM sucursal WHERE status = 1 " & strFiltro & ";"
            Return cnx.DataTable(strSql)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableSucursal")
            Return dtResult
        End Try

    End Function

    Private Sub FormOrdenServicio_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            ' Binds the search list to txtProblema and DataGridBusquedaCodigo. This must happen
            ' before txtProblema_TextChanged can fill the grid.
            mClassArticulo = New BusquedaGrid
            With mClassArticulo
                .Iniciar(txtProblema, DataGridBusquedaCodigo)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 65
            End With
            limpiar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormOrdenServicio_Shown")
        End Try
    End Sub

    ''' <summary>
    ''' Forwards keys typed while the grid has focus back to txtProblema, so the user can keep
    ''' refining the search. Letters, digits and space are appended and Backspace drops the last
    ''' character. Each edit raises txtProblema_TextChanged, which refilters the list.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If (Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar)) Then
                txtProblema.Text = txtProblema.Text & e.KeyChar

            ElseIf (e.KeyChar = Convert.ToChar(Keys.Back)) Then
                If txtProblema.Text.Length > 0 Then
                    txtProblema.Text = Mid(txtProblema.Text, 1, Len(txtProblema.Text) - 1)
                End If

            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtProblema.Text = txtProblema.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub
    Private Sub btnProblema_Click(sender As Object, e As EventArgs) Handles btnProblema.Click
        Try
            lblIdSucursal.Text = ""
            ' Passes the full unfiltered branch list, unlike the text-driven search, which filters
            ' by the typed name.
            ClassBusquedas.MuestraArticulo(DataTableSucursal(False), lblIdSucursal, txtProblema, 0, 1, Me, 5, Nothing, 0)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnProblema_Click")
        End Try
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            Dim query As String
            Dim id_sucursal As String
            Dim mensaje As Integer = 0
            ' Checks run in a fixed order and stop at the first failure. The 25-character minimum
            ' is checked last, so an empty description gets the specific prompt instead.
            If txtTrabajoSolicitado.TextLength = 0 Then
                ShowMsg("PORFAVOR,ESCRIBA EL DETALLADO DEL PROBLEMA")
                txtTrabajoSolicitado.Focus()
                Exit Sub
            ElseIf txtProblema.TextLength = 0 Then
                ShowMsg("PORFAVOR,SELECCIONE EL AREA QUE TIENE EL PROBLEMA")
                txtProblema.Focus()
                Exit Sub
            ElseIf cmbDepartamento.SelectedValue = 0 Then
                ShowMsg("PORFAVOR,SELECCIONE UN DEPARTAMENTO")
                cmbDepartamento.Focus()
                Exit Sub
            ElseIf txtTrabajoSolicitado.Text.Length < 25 Then
                ShowMsg("SE DEBE ESCRIBIR MINIMO 25 CARACTERES", ShowMsgImage.Alert)
                txtTrabajoSolicitado.Focus()
                Exit Sub
            End If

            ' The area is resolved by exact branch name. Text typed but not picked from the list
            ' yields an empty id and is rejected.
            query = "SELECT id_sucursal FROM sucursal WHERE nombre = '" & MySqlHelper.EscapeString(txtProblema.Text) & "'"
            id_sucursal = cnx.DevolverCAMPO(Me.Name, query)
            If id_sucursal = "" Then
                ShowMsg("PORFAVOR SELECCIONE UNA SUCURSAL VALIDA")
                txtProblema.Focus()
                Exit Sub
            End If

            If (ShowMsg("ORDEN DE SERVICIO", "¿DESEA HACER LA SOLICITUD DE SERVICIO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes) Then
                query = "INSERT INTO ordenservicio " &
                       "SET fechaalta = NOW()," &
                       "id_sucursal = '" & IDSucursal & "' ," &
                       "id_usuariosolicita = " & IDUsuario & " ," &
                       "id_usuariosucursalsolicita = " & IDUsuarioSucursal & " ," &
                       "id_sucursalrealiza = '" & MySqlHelper.EscapeString(id_sucursal) & "'" & " ,descripcionsolicitado = '" & MySqlHelper.EscapeString(txtTrabajoSolicitado.Text) & "' ," &
                       "id_departamentos =  " & cmbDepartamento.SelectedValue & ";"
                ' The True argument and the integer result are specific to ClassConexion; any
                ' value above 0 is treated as a successful insert.
                mensaje = cnx.manipuladorDatos(query, True)

                If mensaje > 0 Then
                    Envia_Correo(txtTrabajoSolicitado.Text)
                    ShowMsg("LA ORDEN DE SERVICIO HA SIDO REGISTRADA", ShowMsgImage.Info)
                    ' Resetting here also proposes the next order number for another request.
                    limpiar()
                Else
                    ShowMsg("EL DATO NO HA SIDO REGISTRADO", ShowMsgImage.Alert)
                End If
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub txtTrabajoSolicitado_TextChanged(sender As Object, e As EventArgs)
        If allow Then
        Else


            txtTrabajoSolicitado.Text = UCase(txtTrabajoSolicitado.Text)
            txtTrabajoSolicitado.Select(txtTrabajoSolicitado.TextLength, 0)
        End If

    End Sub
    ''' <summary>
    ''' Validates the diagnosis and status, then requires authorization through FormAutorizaciones
    ''' before writing. Status 2 marks the order pending and 3 finished. If both radio buttons were
    ''' checked, the later assignment, 3, would be used.
    ''' </summary>
    Private Sub TSModificar_Click(sender As Object, e As EventArgs) Handles TSModificar.Click
        Try
            Dim query, status As String
            query = ""
            status = ""
            If txtDiagnostico.Text.Length = 0 Then
                ShowMsg("PORFAVOR,ESCRIBA EL DIAGNOSTICO DEL PROBLEMA")
                txtDiagnostico.Focus()
                Exit Sub
            ElseIf txtDiagnostico.Text.Length < 25 Then
                ShowMsg("SE DEBE ESCRIBIR MINIMO 25 CARACTERES", ShowMsgImage.Alert)
                txtDiagnostico.Focus()
                Exit Sub
            ElseIf rbPendiente.Checked = False And rbTerminado.Checked = False Then
                ShowMsg("PORFAVOR, SELECCIONE UN STATUS PARA EL SERVICIO")
                Exit Sub
            End If

            FormAutorizaciones.ShowDialog()
            If Not autorizacion Then
                Exit Sub
            End If

            If rbPendiente.Checked Then
                status = " ,status = 2"
            End If

            If rbTerminado.Checked Then
                status = " ,status = 3"

            End If
            ' tiempoejecucion stores whole days since fechaalta as text; an order created three
            ' days ago gets "3 DIAS". The row is matched on both the order number and the
            ' id_sucursal taken from the picker into lblIdOrden.
            query = "UPDATE ordenservicio SET id_usuarioejecuta = '" & IDUsuario & "', id_usuariosucursalejecuta = '" & IDUsuarioSucursal & "', descripcionejecutado = '" & MySqlHelper.EscapeString(txtDiagnostico.Text) & "', actualizacion = NOW(),id_sucursalactualiza = '" & IDSucursal & "', fecharealizacion = NOW(), tiempoejecucion = CONCAT(DATEDIFF(NOW(),fechaalta),' DIAS')" & status & " WHERE id_ordenservicio = '" & txtOrden.Text & "' and id_sucursal = '" & lblIdOrden.Text & "'"
            cnx.manipuladorDatos(query, False)
            ShowMsg("LA ORDEN HA SIDO ACTUALIZADA", ShowMsgImage.Info)
            ' Reset so each later modification needs a new authorization.
            autorizacion = False
            limpiar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSModificar_Click")
        End Try
    End Sub
    Private Shared Function CompruebaCertificado(ByVal s As Object, _
                                      ByVal certificate As System.Security.Cryptography.X509Certificates.X509Certificate, _
                                      ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain, _
                                      ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        ' Accepts the server certificate only when the SSL check reported no policy errors.
        Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
    End Function

    Private Sub txtTrabajoSolicitado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTrabajoSolicitado.KeyDown

    End Sub

    Private Sub txtTrabajoSolicitado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTrabajoSolicitado.KeyPress
        ' While a loaded order is shown, keystrokes are marked handled, so its requested-work text
        ' cannot be edited by typing.
        If allow Then
            e.Handled = True
        End If
        funciones.nom_KeyPress(sender, e)

    End Sub

    Private Sub txtProblema_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProblema.KeyPress

        funciones.nom_KeyPress(sender, e)

    End Sub

    Private Sub txtDiagnostico_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiagnostico.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub

    Private Sub txtTrabajoSolicitado_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTrabajoSolicitado.TextChanged
        ' Reassigning Text would move the caret to the start, so it is moved back to the end after
        ' uppercasing.
        txtTrabajoSolicitado.Text = UCase(txtTrabajoSolicitado.Text)
        txtTrabajoSolicitado.Select(txtTrabajoSolicitado.TextLength, 0)
    End Sub

    Private Sub txtDiagnostico_TextChanged(sender As Object, e As EventArgs) Handles txtDiagnostico.TextChanged
        txtDiagnostico.Text = UCase(txtDiagnostico.Text)
        txtDiagnostico.Select(txtDiagnostico.TextLength, 0)
    End Sub

    ''' <summary>
    ''' Refreshes the branch list as the user types. Nothing happens while a loaded order is shown,
    ''' when BusquedaArt asked to skip this one change, or when the box is empty.
    ''' </summary>
    Private Sub txtProblema_TextChanged(sender As Object, e As EventArgs) Handles txtProblema.TextChanged
        Dim ClassArticulo As BusquedaGrid
        Try
            If allow Then Exit Sub
            ArticuloTable.Rows.Clear()
            InventarioTable.Rows.Clear()

            If Not BusquedaArt Then
                ClassArticulo = mClassArticulo
                If txtProblema.Text.Length > 0 Then
                    With ClassArticulo
                        ' Filters by the current text, so each keystroke narrows the list.
                        .LlenarGrid(DataTableSucursal(True))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .m_DataGridView.Focus()
                        .showList()
                    End With
                End If
            End If
            BusquedaArt = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtNombreArticulo_TextChanged")
        End Try
    End Sub

End Class
