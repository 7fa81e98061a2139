Imports System.IO
''' <summary>
''' Login window that resolves a database server address, authenticates a user against a chosen
''' branch, then fills the main form and hands control to it. lectura_ip takes the address from the
''' server box or, when the box is empty, through Classlogin's text file. It checks the address with
''' dame_pi, connects, and fills the branch combo. escritura_ip runs when Enter is pressed in the
''' server box and re-runs that check with the typed address. btbaceptar relies on the cnx that
''' lectura_ip created; on success it sets the shared session globals, starts FormPrincipal and
''' hides this form.
''' </summary>
Public Class FormLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Nothing until lectura_ip reaches a server that dame_pi accepts; Load checks for
    ''' Nothing before querying the logo.
    ''' </summary>
    Private cnx As ClassConexion
    ''' <summary>
    ''' Replaced on every escritura_ip and lectura_ip call; Load uses the latest instance for
    ''' Bytes_Imagen.
    ''' </summary>
    Private funciones As ClassFunciones
    ''' <summary>
    ''' Also replaced on each of those calls, so Bandera_Server and IDSuc always come from the most
    ''' recent lectura_ip pass.
    ''' </summary>
    Private login As Classlogin

    Public UpdateKey As New ClassWebService

    Private count As Integer

    ''' <summary>
    ''' Holds the dame_pi result for the current address.
    ''' </summary>
    Private Bandera As Boolean
    Private _pin_ip As Boolean

    Private Property pin_ip(ByVal p1 As String) As Boolean
        Get
            Return _pin_ip
        End Get
        Set(ByVal value As Boolean)
            _pin_ip = value
        End Set
    End Property

    Private Sub escritura_ip()
        Try
            ' These instances are discarded when lectura_ip creates its own.
            funciones = New ClassFunciones
            login = New Classlogin
            ' With an empty box nothing happens and focus stays where it was.
            If ServerTextBox.Text <> "" Then
                ' Creates the folder before the file path is handed to Genera_TXT.
                IO.Directory.CreateDirectory("C:\ipserver\")
                login.Genera_TXT("C:\ipserver\Server_IP.txt")
                ' The box is non-empty here, so lectura_ip uses the typed text and sets
                ' Bandera_Server directly instead of reading the file.
                Call lectura_ip()

                ' Clears the credentials so the user logs in against the newly chosen server.
                UsernameTextBox.Text = ""
                PasswordTextBox.Text = ""
                UsernameTextBox.Focus()
            End If

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "FormCompraProveedores_Load")
            ServerTextBox.Text = ""
            ServerTextBox.Focus()
        End Try
    End Sub

    Private Sub lectura_ip()

        Try
            funciones = New ClassFunciones
            login = New Classlogin
            ' Only an empty box triggers Consulta_TXT. Every later step reads ServerTextBox, so
            ' nothing else runs if the box is still empty afterwards.
            If ServerTextBox.Text = "" Then
                login.Consulta_TXT("C:\ipserver\Server_IP.txt")
            Else
                login.Bandera_Server = True
            End If

            ' Removes every space, not just the outer ones, so " srv 01 " becomes "srv01".
            ServerTextBox.Text = Replace(ServerTextBox.Text, " ", "")
            If ServerTextBox.Text <> "" Then
                ' When dame_pi returns False, no connection is tried and the "server not
                ' responding" message is shown.
                Bandera = login.dame_pi(ServerTextBox.Text)

                If Bandera Then
                    ' Typing an address always sets this flag; when the box was empty, the flag
                    ' depends on what Consulta_TXT left.
                    If login.Bandera_Server Then
                        ' The global address is set before ClassConexion is created and Conectar
                        ' is called.
                        IP_System = Replace(ServerTextBox.Text, " ", "")
                        cnx = New ClassConexion
                        Try
                            cnx.Conectar()
                        Catch ex As MySql.Data.MySqlClient.MySqlException
                            ' A database that refuses the connection shows the server box again.
                            bandera_cnx = False
                        End Try
                        UsernameTextBox.Focus()
                        ' The failure path blanks the server box and shows image 0. The success
                        ' path hides the box and shows image 2.
                        If bandera_cnx = False Then

                            ServerTextBox.Visible = True
                            StatusPicture.Image = FormAltaSucursales.ImageList.Images(0)
                            ServerTextBox.Text = ""
                            ServerTextBox.Focus()

                        Else
                            ServerTextBox.Visible = False
                            StatusPicture.Image = FormAltaSucursales.ImageList.Images(2)
                            SucursalCombobox.Enabled = True
                            cnx.Desconectar()
                            Dim sql As String
                            Dim IDSucursalServer As String

                            Try
                                ' Compares the address with the IP of the active server branch. A
                                ' match lists every active non-sales branch and leaves the combo
                                ' selectable; any other address lists only branches with that IP
                                ' and locks the combo.
                                sql = cnx.DevolverCAMPO(Me.Name, "select ip from sucursal where servidor = 1 and status=1;")

                                If (ServerTextBox.Text = sql) Then
                                    cnx.LlenarCombo("select id_sucursal,nombre from sucursal where status=1 and venta=0 order by nombre asc",
                                                    SucursalCombobox, "nombre", "id_sucursal")

                                    SucursalCombobox.Enabled = True
                                    IDSucursalServer = cnx.DevolverCAMPO(Me.Name, "select id_sucursal from sucursal where servidor = 1 and status=1;")

                                    ' A positive IDSuc from Classlogin wins. With IDSuc 0, the
                                    ' server branch's own id is selected instead.
                                    If login.IDSuc > 0 Then
                                        SucursalCombobox.SelectedValue = login.IDSuc
                                    Else
                                        SucursalCombobox.SelectedValue = CInt(IDSucursalServer)
                                    End If
                                Else
                                    cnx.LlenarCombo("select id_sucursal,nombre from sucursal where ip= '" + MySql.Data.MySqlClient.MySqlHelper.EscapeString(ServerTextBox.Text) + "' order by nombre asc", SucursalCombobox, "nombre", "id_sucursal")
                                    SucursalCombobox.Enabled = False
                                End If
                                StatusPicture.Image = FormAltaSucursales.ImageList.Images(2)
                            Catch ex As Exception
                                ServerTextBox.Visible = True
                                StatusPicture.Image = FormAltaSucursales.ImageList.Images(0)
                                ServerTextBox.Focus()
                            End Try

                        End If
                    Else
                        ServerTextBox.Visible = True
                        StatusPicture.Image = FormAltaSucursales.ImageList.Images(0)
                        ServerTextBox.Focus()
                    End If
                Else
                    MessageBox.Show("El servidor de Base de Datos no responde favor de revisar con el administrador...")
                End If
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            ServerTextBox.Text = ""
            ServerTextBox.Focus()
        End Try
    End Sub

    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btbaceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btbaceptar.Click

        Dim encontrado As Boolean = False
        Dim resultado As Boolean = False
        Dim existe As Boolean
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader
        Dim resp As String

        Try
            ' A fixed username and password pair reveals the server box instead of logging in. A
            ' blank username does nothing.
            If Trim(UsernameTextBox.Text) = "ROOT" And Trim(PasswordTextBox.Text) = "MASTER" Then
                ServerTextBox.Visible = True
                ServerTextBox.Focus()

            ElseIf Trim(UsernameTextBox.Text) <> "" Then

                Try
                ' Needs at least one branch listed; otherwise the user is asked to pick one.
                If SucursalCombobox.Items.Count > 0 Then

                    ' Existence check first. The same filter is then repeated to fetch the
                    ' columns. The trimmed password is hashed with MySQL's md5 and compared with
                    ' the stored value, and the user must be active both globally and in the
                    ' selected branch.
                    existe = cnx.devolverRegistro(Me.Name, "select * from usuario us, usuariosucursal i " +
                                                     "where us.id_usuario=i.id_usuario " +
                                                     " and us.status = 1 and i.status=1 and i.id_sucursal=" & SucursalCombobox.SelectedValue &
                                                     " and us.usuario = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(UsernameTextBox.Text)) &
                                                     "' and us.password = md5('" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(PasswordTextBox.Text)) &
                                                     "') ")
                    If (existe) Then
                        dr = cnx.consulta("select us.id_usuario,us.id_sucursal,usuario,nombre,id_perfil from usuario us, usuariosucursal i " +
                                          "where us.id_usuario=i.id_usuario " +
                                          " and us.status = 1 and i.status=1 and i.id_sucursal=" & SucursalCombobox.SelectedValue &
                                          " and us.usuario = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(UsernameTextBox.Text)) &
                                          "' and us.password = md5('" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(PasswordTextBox.Text)) &
                                          "') ")

                            ' Only the first matching row is read into the session globals.
                            If dr.HasRows Then
                                dr.Read()
                                encontrado = True
                                IDUsuario = dr.GetValue(0)
                                IDUsuarioSucursal = dr.GetValue(1)
                                Usuario = dr.GetValue(2)
                                Nombre = dr.GetValue(3)
                                IDPerfil = dr.GetValue(4)
                            End If

                            ' The reader is closed before disconnecting and before the following
                            ' single-value queries.
                            dr.Close()

                            cnx.Desconectar()

                            resultado = cnx.actualizarSistema()

                            IP_System = ServerTextBox.Text
                            IDSucursal = CInt(SucursalCombobox.SelectedValue)
                            ' Servidor is the selected branch's server flag, converted with CInt.
                            Servidor = CInt(cnx.DevolverCAMPO(Me.Name, "select servidor from sucursal where id_sucursal=" & IDSucursal & ";"))
                            ApiKey = cnx.DevolverCAMPO("", "SELECT key_string FROM service_api")
                            fechaHora = cnx.DevolverCAMPO(Me.Name, "select curdate();")
                            FormPrincipal.ToolStripFecha.Text = fechaHora
                            NombreSucursal = SucursalCombobox.Text
                            FormPrincipal.ToolStripNombreSucursal.Text = NombreSucursal
                            FormPrincipal.ToolStripNombreUsuario.Text = Nombre
                            resp = ""
                            ' Greeting comes from the database clock. Hours 2 to 11 give "Buenos
                            ' Días", and any other hour (for example 1 or 12) gives "Buenas
                            ' Tardes". An empty result falls back to a generic greeting.
                            resp = cnx.DevolverCAMPO(Me.Name, "select if(hour(now()) > 1 and hour(now()) < 12 ,'Buenos Días','Buenas Tardes') AS SALUDO;")

                            If resp.Length > 0 Then
                                FormPrincipal.lblSaludo.Text = " Hola " + Nombre + ", " + resp + "!"
                            Else
                                FormPrincipal.lblSaludo.Text = " Hola " + Nombre + ", que tengas un buen día!"
                            End If

                            ' Profiles 7 and 17 get the reminder; every other profile has the
                            ' payments grid hidden.
                            If IDPerfil = 7 Or IDPerfil = 17 Then
                                FormPrincipal.MostrarRecordatorio()
                            Else
                                FormPrincipal.DataGridPagos.Visible = False
                            End If

                            ' iniciar runs before Show. This form is then hidden rather than
                            ' closed, so the application keeps running.
                            FormPrincipal.iniciar()

                            FormPrincipal.Show()

                            Me.Hide()
                        End If
                    ' A failed login resets the user globals and hides the accept button until
                    ' Enter is pressed in the password box again.
                    If Not existe Then
                        MessageBox.Show("Usuario o contraseña incorrectos")
                        IDUsuario = 0
                        IDUsuarioSucursal = 0
                        Usuario = Nothing
                        Nombre = Nothing
                        UsernameTextBox.Text = ""
                        PasswordTextBox.Text = ""
                        UsernameTextBox.Focus()
                        btbaceptar.Visible = False
                    End If
                Else
                    MsgBox("Seleccione una sucursal para conectarse.")
                End If

                Catch mye As MySql.Data.MySqlClient.MySqlException
                MsgBox("Hubo un error con la base de datos, favor de contactar al Departamento de Sistemas Ext 110.")

                Catch ex As Exception
                    cnx.Log(ex.Message, Me.Name, "btbaceptar_Click")
                    MsgBox("Ocurrió un error al iniciar sesión, favor de contactar al Departamento de Sistemas Ext 110.")
            End Try
        End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btbaceptar_Click")
        End Try
    End Sub

    Private Sub btbcancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btbcancelar.Click
        ' Cancelling ends the whole application, not just this form.
        Application.Exit()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Needs login to exist, which lectura_ip guarantees. The server box shows only if the flag
        ' was already set, and every path leaves the flag True.
        If login.Bandera_Server Then
            ServerTextBox.Visible = True
            UsernameTextBox.Focus()
            login.Bandera_Server = True
        End If
        UsernameTextBox.Focus()
        login.Bandera_Server = True
    End Sub

    Private Sub ServerTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ServerTextBox.KeyPress
        Dim key As Integer
        key = Asc(e.KeyChar)
        ' Key code 13 is Enter; pressing it commits the typed address.
        If key = 13 Then
            escritura_ip()
        End If
    End Sub

    Private Sub FormLogin_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim data As New DataTable
        Lversion.Text = "Versión " + Version_System
        ' Resolves the server before the logo query, because that query needs the cnx created
        ' there.
        Call lectura_ip()

        If cnx IsNot Nothing Then
            data = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

            For Each img In data.Rows

                ' Each row overwrites imglogo, so with rows A, B and C the picture shows C. With
                ' no rows, imglogo keeps its previous value.
                imglogo = funciones.Bytes_Imagen(img(0))

            Next
            PictureBox5.BackgroundImage = imglogo
        End If
    End Sub

    Private Sub FormLogin_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus goes to the server box only when no address was resolved. The credentials are
        ' cleared every time the form is shown.
        If ServerTextBox.Text = "" Then
            ServerTextBox.Focus()
        Else
            UsernameTextBox.Focus()
        End If
        UsernameTextBox.Text = ""
        PasswordTextBox.Text = ""
    End Sub


    Private Sub UsernameTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles UsernameTextBox.KeyPress
        Dim key As Integer
        key = Asc(e.KeyChar)
        ' Enter with an empty username shows a prompt; otherwise focus moves to the password box.
        If key = 13 Then
            If UsernameTextBox.Text = "" Then
                MsgBox("Favor de Ingresar su usuario")
            Else
                PasswordTextBox.Focus()
            End If
        End If
    End Sub

    Private Sub PasswordTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PasswordTextBox.KeyPress
        Dim key As Integer
        key = Asc(e.KeyChar)
        ' A non-empty password plus Enter is how the accept button becomes visible again after a
        ' failed attempt hid it.
        If key = 13 Then
            If PasswordTextBox.Text = "" Then
                MsgBox("Favor de Ingresar su contraseña")
            Else
                btbaceptar.Visible = True
                btbaceptar.Focus()
            End If
        End If
    End Sub

    Private Sub SucursalCombobox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SucursalCombobox.SelectedIndexChanged
        ' Picking a branch sends focus back to the username box.
        UsernameTextBox.Focus()
    End Sub


End Class
