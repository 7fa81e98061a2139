' Wraps two MySQL connections to one database, built from a global host address. One is opened and
' closed around each helper call, and the other is kept open across a transaction the caller
' drives. Query helpers return readers, tables, single values or adapters. The write helper can
' also return the new row's id from the same session, and log, audit, session and event records
' all go through it with global user and branch ids. A transaction runs ConectarTransaccion,
' iniciarTransaccion, any number of manipuladorDatosConTransaccion calls, finalizarTransaccion or
' deshacerTransaccion, then DesconectarTransaccion. A global flag is set or cleared each time
' either connection opens or closes.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Configuration

''' <summary>
''' Each instance owns its two connections. A MySQL connection runs one command at a time while a
''' reader is open, which is why DLookup reads through a new instance.
''' </summary>
Public Class ClassConexion

    Dim mUser As String
    Dim mDatabase As String
    Dim mPassword As String
    Dim funciones As ClassFunciones
    ''' <summary>
    ''' Used by every non-transactional helper. Conectar and Desconectar open and close it around
    ''' each call, and Desconectar also disposes it.
    ''' </summary>
    Friend conexion As MySqlConnection
    ''' <summary>
    ''' Only ConectarTransaccion and DesconectarTransaccion open and close this one, so the per-call
    ''' Desconectar of the other helpers never ends an open transaction.
    ''' </summary>
    Friend conexionTransaccion As MySqlConnection

    ''' <summary>
    ''' Set by iniciarTransaccion and Nothing until then, so calling finalizarTransaccion or
    ''' deshacerTransaccion first throws inside their Try and shows their message.
    ''' </summary>
    Dim Transaccion As MySqlTransaction
    ''' <summary>
    ''' Raised only by the two last-insert-id readers, with the SQL text, or an empty string for
    ''' errors that are not MySQL errors.
    ''' </summary>
    Public Event MySqlError(ByVal Err As ErrObject, ByVal Ex As Exception, ByVal Sql As String)
    ''' <summary>
    ''' Only builds connection strings; the server is first reached by Conectar or
    ''' ConectarTransaccion. The global failure counter is reset on every new instance, including
    ''' the one DLookup creates.
    ''' </summary>
    Public Sub New()
        Try
            ModuloVariablesGlobales.falloConexion = 0
            Dim ip As String

            ip = ModuloVariablesGlobales.IP_System

            conexion = New MySqlConnection
            conexionTransaccion = New MySqlConnection
            ' User variables are allowed so statements can use @names. The timeout in the string
            ' is overridden per command, because the command builders set CommandTimeout to 0,
            ' which means no limit.
            conexion.ConnectionString = "User ID=lannenex;Password=<password>;Host= " & ip & _
                "; Database=lannenexadministrativo; allow user variables = true;default command timeout=3600; CharSet=utf8;"
            ' Same settings as conexion but a separate session, so last_insert_id and transaction
            ' state here are independent of conexion.
            conexionTransaccion.ConnectionString = "User ID=lannenex;Password=<password>;Host= " & ip & _
                "; Database=lannenexadministrativo; allow user variables = true;default command timeout=3600; CharSet=utf8;"
        Catch ex As MySqlException
            MsgBox("No se ha podido conectar al servidor", MsgBoxStyle.OkOnly, "Puro Pollo")
            bandera_cnx = False
        End Try

    End Sub

    ''' <summary>
    ''' Win32 call used by FlushMemory. Passing -1 for both sizes asks Windows to trim the process
    ''' working set.
    ''' </summary>
    Private Declare Function SetProcessWorkingSetSize Lib "kernel32.dll" ( _
        ByVal process As IntPtr, _
        ByVal minimumWorkingSetSize As Integer, _
        ByVal maximumWorkingSetSize As Integer) As Integer


    ''' <summary>
    ''' Toggles protection of the connectionStrings section in the named executable's config and
    ''' saves the file. Traced: protected with Desencriptar True is unprotected; an unprotected
    ''' section is protected whatever Desencriptar says; protected with Desencriptar False is left
    ''' as it is but still saved. The DPAPI provider ties the encryption to the machine. Errors go
    ''' only to the console.
    ''' </summary>
    Public Sub ConfigEncryption(ByVal exeConfigName As String, Optional ByVal Desencriptar As Boolean = False)
        Try
            Dim config As System.Configuration.Configuration = ConfigurationManager.OpenExeConfiguration(exeConfigName)
            Dim section As ConnectionStringsSection = DirectCast(config.GetSection("connectionStrings"), ConnectionStringsSection)

            If section.SectionInformation.IsProtected And Desencriptar Then
                section.SectionInformation.UnprotectSection()
            Else
                If Not section.SectionInformation.IsProtected Then
                    section.SectionInformation.ProtectSection("DataProtectionConfigurationProvider")
                End If
            End If

            config.Save()

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when the newest active update for this branch is greater than the running
    ''' version (tipo 'A', both statuses 1, highest id first). An empty result leaves
    ''' VersionSiguiente unchanged, so a value stored earlier can still make this True. Any
    ''' exception gives False. A MySQL error inside DevolverCAMPO is logged, shown and read as
    ''' empty.
    ''' </summary>
    Public Function actualizarSistema() As Boolean
        Dim resp As String = ""
        Try
            resp = DevolverCAMPO("ClassConexion", "select  a.version from actualizacion a inner join actualizacionsucursal ac on (ac.id_actualizacion=a.id_actualizacion) where a.tipo='A' AND a.status=1 AND ac.ID_SUCURSAL='" & IDSucursal & "' and ac.status=1 ORDER BY a.id_actualizacion desc limit 1;")

            If Trim(resp).Length > 0 Then
                VersionSiguiente = resp
            End If

            ' Versions compare part by part, numerically where both parts are numbers: "1.10" > "1.9".
            If Trim(VersionSiguiente).Length > 0 AndAlso CompararVersion(VersionSiguiente, Version_System) > 0 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns negative, zero or positive, as CompareTo does, and the first part that differs
    ''' decides. A missing trailing part counts as "0", so "2" equals "2.0". A part that isn't a
    ''' whole number on either side compares as ordinal text: "1.b" &gt; "1.a", and "1.10a" &lt;
    ''' "1.9a" because '1' sorts before '9'.
    ''' </summary>
    Private Shared Function CompararVersion(ByVal a As String, ByVal b As String) As Integer
        Dim pa() As String = Trim(a).Split("."c)
        Dim pb() As String = Trim(b).Split("."c)
        For i As Integer = 0 To Math.Max(pa.Length, pb.Length) - 1
            Dim x As String = If(i < pa.Length, pa(i), "0")
            Dim y As String = If(i < pb.Length, pb(i), "0")
            Dim nx As Long
            Dim ny As Long
            Dim r As Integer
            If Long.TryParse(x, nx) AndAlso Long.TryParse(y, ny) Then
                r = nx.CompareTo(ny)
            Else
                r = String.CompareOrdinal(x, y)
            End If
            If r <> 0 Then Return r
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Opens only from Closed, so calls made while the connection is open do nothing. Errors reach
    ''' the caller unchanged.
    ''' </summary>
    Public Sub Conectar()

        Try

            If conexion.State = ConnectionState.Closed Then
                conexion.Open()
                bandera_cnx = True
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Closes and disposes only when Open; any other state leaves the connection untouched.
    ''' </summary>
    Public Sub Desconectar()
        If conexion.State = ConnectionState.Open Then
            conexion.Close()
            conexion.Dispose()
            bandera_cnx = False
        End If
    End Sub
    ''' <summary>
    ''' Must run before iniciarTransaccion, because BeginTransaction needs an open connection.
    ''' </summary>
    Public Sub ConectarTransaccion()

        Try

            If conexionTransaccion.State = ConnectionState.Closed Then
                conexionTransaccion.Open()
                bandera_cnx = True
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub
    Public Sub DesconectarTransaccion()
        If conexionTransaccion.State = ConnectionState.Open Then
            conexionTransaccion.Close()
            conexionTransaccion.Dispose()
            bandera_cnx = False
        End If
    End Sub
    ''' <summary>
    ''' Failures are not rethrown: the caller sees only the message box and the cleared flag, and
    ''' Transaccion keeps any earlier value.
    ''' </summary>
    Public Sub iniciarTransaccion()
        Try
            Transaccion = conexionTransaccion.BeginTransaction

        Catch ex As Exception
            MsgBox("No se ha podido iniciar la transacción (begin)", MsgBoxStyle.OkOnly, "Puro Pollo")
            bandera_cnx = False
        End Try
    End Sub

    ''' <summary>
    ''' Commits only while the transaction's connection is open, and otherwise does nothing. Errors
    ''' show a message box and are not rethrown, so the caller can't detect a failed commit.
    ''' </summary>
    Public Sub finalizarTransaccion()
        Try
            If Transaccion.Connection.State = ConnectionState.Open Then
                Transaccion.Commit()
            End If
        Catch ex As Exception
            MsgBox("No se ha podido finalizar la transacción (commit)", MsgBoxStyle.OkOnly, "Puro Pollo")
            bandera_cnx = False
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the commit, using Rollback.
    ''' </summary>
    Public Sub deshacerTransaccion()
        Try
            If Transaccion.Connection.State = ConnectionState.Open Then
                Transaccion.Rollback()
            End If
        Catch ex As Exception
            MsgBox("No se ha podido deshacer la transacción (rollback)", MsgBoxStyle.OkOnly, "Puro Pollo")
            bandera_cnx = False
        End Try
    End Sub
    ''' <summary>
    ''' Runs one statement on conexion and returns the affected row count, or the new auto-increment
    ''' id when retornarID is True. last_insert_id is per session, so the id is read before this
    ''' method's Desconectar, while the insert's session is still open. GetLastInsertId then closes
    ''' the connection itself, and the Desconectar below finds it already closed. An exception from
    ''' the statement propagates with conexion still open.
    ''' </summary>
    Public Function manipuladorDatos(ByVal sentenciaSql As String, ByVal retornarID As Boolean) As Integer
        Dim NumRegistros As Integer
        Conectar()
        Dim sdr As MySqlCommand = creadorSentencia(sentenciaSql)
        NumRegistros = sdr.ExecuteNonQuery()

        If retornarID Then
            'traer ultimo insert
            NumRegistros = GetLastInsertId()
        End If

        Desconectar()
        Return NumRegistros
    End Function

    ''' <summary>
    ''' Uses the transaction connection as it is and neither opens nor closes it, so
    ''' ConectarTransaccion must run first and the caller closes it afterwards. The id comes from
    ''' the same session, so it is this transaction's last insert.
    ''' </summary>
    Public Function manipuladorDatosConTransaccion(ByVal sentenciaSql As String, ByVal retornarID As Boolean) As Integer
        Dim NumRegistros As Integer
        Dim sdr As MySqlCommand = creadorSentenciaTransaccion(sentenciaSql)
        NumRegistros = sdr.ExecuteNonQuery()

        If retornarID Then
            'traer ultimo insert
            NumRegistros = GetLastInsertIdTransaccion()
        End If

        Return NumRegistros
    End Function

    ''' <summary>
    ''' Builds the command without opening the connection or running anything. CommandTimeout 0 lets
    ''' the statement run with no time limit.
    ''' </summary>
    Public Function creadorSentencia(ByVal sentenciaSql As String) As MySqlCommand

        Dim comando As New MySqlCommand
        comando.CommandText = sentenciaSql
        comando.CommandType = CommandType.Text
        comando.CommandTimeout = 0
        comando.Connection = conexion

        Return comando

    End Function
    ''' <summary>
    ''' Bound to conexionTransaccion; the command's Transaction property is not set here.
    ''' </summary>
    Public Function creadorSentenciaTransaccion(ByVal sentenciaSql As String) As MySqlCommand

        Dim comando As New MySqlCommand
        comando.CommandText = sentenciaSql
        comando.CommandType = CommandType.Text
        comando.CommandTimeout = 0
        comando.Connection = conexionTransaccion

        Return comando

    End Function
    ''' <summary>
    ''' Returns an open reader and leaves conexion open. The caller must close the reader and call
    ''' Desconectar, as devolverRegistro and DevolverCAMPO do.
    ''' </summary>
    Public Function consulta(ByVal sentenciaSql As String) As MySqlDataReader
        Conectar()
        Dim sdr As MySqlDataReader

        sdr = creadorSentencia(sentenciaSql).ExecuteReader() 'ejecuta consulta'
        Return sdr
    End Function
    ''' <summary>
    ''' Doesn't call Conectar, because Fill opens a closed connection itself and closes it
    ''' afterwards. Desconectar here only acts if conexion was already open. Returns the first
    ''' result set through the function-name assignment.
    ''' </summary>
    Public Function DataTable(ByVal SentenciaSQL As String) As DataTable
        Dim dSet As New DataSet
        Dim dAdapt As New MySqlDataAdapter
        Dim Consulta As String = SentenciaSQL

        dAdapt.SelectCommand = creadorSentencia(SentenciaSQL)
        dAdapt.Fill(dSet)

        DataTable = dSet.Tables(0)
        Desconectar()
    End Function
    ''' <summary>
    ''' Opens and closes only around creating the adapter. The adapter keeps a reference to conexion
    ''' and opens it on its own when filled later.
    ''' </summary>
    Public Function DataAdapter(ByVal SentenciaSQL As String) As MySqlDataAdapter

        Conectar()
        Dim dAdapt As New MySqlDataAdapter(SentenciaSQL, conexion)
        Desconectar()
        Return dAdapt

    End Function
    ''' <summary>
    ''' Reads last_insert_id on conexion and returns -1 if no row comes back. On any exception it
    ''' raises MySqlError and returns 0. Conectar leaves an open connection as it is, so this must
    ''' run while the session that did the insert is still open.
    ''' </summary>
    Public Function GetLastInsertId() As Long
        Try
            Dim Id As Long = 0
            Dim ls As New MySqlCommand()
            Conectar()
            ls.Connection = conexion
            ls.CommandText = "select last_insert_id()"
            ls.CommandTimeout = 0
            ls.CommandType = CommandType.Text
            Dim lr As MySqlDataReader = ls.ExecuteReader
            If lr.Read Then
                Id = CLng(lr(0))
            Else
                Id = -1
            End If

            lr.Close()
            Desconectar()

            Return Id

        Catch ex As MySqlException
            RaiseEvent MySqlError(Err, ex, "select last_insert_id()")
            Return 0
        Catch ex As Exception
            RaiseEvent MySqlError(Err, ex, "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Same read on the transaction connection, without opening or closing it, so
    ''' ConectarTransaccion must have run.
    ''' </summary>
    Public Function GetLastInsertIdTransaccion() As Long
        Try
            Dim Id As Long = 0
            Dim ls As New MySqlCommand()
            ls.Connection = conexionTransaccion
            ls.CommandText = "select last_insert_id()"
            ls.CommandTimeout = 0
            ls.CommandType = CommandType.Text
            Dim lr As MySqlDataReader = ls.ExecuteReader
            If lr.Read Then
                Id = CLng(lr(0))
            Else
                Id = -1
            End If

            lr.Close()

            Return Id
        Catch ex As MySqlException
            RaiseEvent MySqlError(Err, ex, "select last_insert_id()")
            Return 0
        Catch ex As Exception
            RaiseEvent MySqlError(Err, ex, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Reads the table's AUTO_INCREMENT counter, the id the next insert would get rather than the
    ''' last one used: a table whose highest id is 41 with counter 42 returns 42. Only the first row
    ''' is read, and an unknown table gives 0. The schema defaults to the one in the connection
    ''' string.
    ''' </summary>
    Public Function ultimo_id(ByVal tabla As String, Optional ByVal db As String = "lannenexadministrativo") As Integer
        Dim id As Integer
        Dim comando As New MySqlCommand
        Conectar()
        comando.Connection = conexion
        comando.CommandText = "select auto_increment from information_schema.tables where TABLE_SCHEMA='" & Escapar(db) & "' and TABLE_NAME='" + Escapar(tabla) + "'"
        comando.CommandType = CommandType.Text

        Dim dr As MySqlDataReader
        dr = comando.ExecuteReader()

        While dr.Read()
            id = dr.GetString("auto_increment")
            Exit While
        End While

        dr.Close()
        Desconectar()
        Return id
    End Function
    ''' <summary>
    ''' Escapes quotes and backslashes for use inside single-quoted SQL literals. Nothing becomes an
    ''' empty string.
    ''' </summary>
    Private Shared Function Escapar(ByVal valor As String) As String
        Return MySqlHelper.EscapeString(If(valor, ""))
    End Function
    ''' <summary>
    ''' Writes one bitacora row for record id of Tabla, stamped with the global user, branch and the
    ''' server's now(). Failures propagate to the caller.
    ''' </summary>
    Public Sub Bitacora(ByVal id As Integer, ByVal Tabla As String, ByVal Accion As String)

        manipuladorDatos("insert into bitacora set id_usuario = '" & IDUsuario & "', id_usuariosucursal='" & IDUsuarioSucursal & "', " & _
            " usuario = '" & Escapar(Usuario) & "', " & _
            " fecha = now(), " & _
            " accion = '" & Escapar(Accion) & "', " & _
            " tabla = '" & Escapar(Tabla) & "', " & _
            " id_registro = " & id & ", " & _
            " id_sucursal = " & IDSucursal & "; ", False)

    End Sub

    ''' <summary>
    ''' Closes conexion first, so a reader or failed statement left open by the caller doesn't block
    ''' the insert; the other helpers call Log from their catch blocks. Apostrophes in the message
    ''' and procedure become '*' before escaping, so "can't" is stored as "can*t". Only MySQL errors
    ''' are caught here, and they are shown rather than logged.
    ''' </summary>
    Public Sub Log(ByVal Excepcion As String, ByVal Forma As String, ByVal Procedimiento As String)

        Try
            Desconectar()
            Excepcion = Replace(Excepcion, "'", "*")
            Procedimiento = Replace(Procedimiento, "'", "*")
            manipuladorDatos("insert into log set " & _
            " fecha = now(), " & _
            " excepcion = '" & Escapar(Excepcion) & "', " & _
            " forma = '" & Escapar(Forma) & "', " & _
            " procedimiento = '" & Escapar(Procedimiento) & "', " & _
            " id_usuario = '" & IDUsuario & "', " & _
            " id_sucursal = '" & IDSucursal & "' ; ", False)

        Catch se As MySqlException
            MsgBox("ERROR LOG. REPORTALO INMEDIATAMENTE AL DEPARTAMENTO DE SISTEMAS: '" & se.Message & "'")
        End Try

    End Sub
    ''' <summary>
    ''' Unlike consulta it doesn't call Conectar, so conexion must already be open. The reader and
    ''' the connection are left open for the caller.
    ''' </summary>
    Public Function consultaFUNCTION(ByVal sentenciaSql As String) As MySqlDataReader

        Dim sdr As MySqlDataReader

        sdr = creadorSentencia(sentenciaSql).ExecuteReader() 'ejecuta consulta'

        Return sdr

    End Function
    ''' <summary>
    ''' True when the query returns at least one row; HasRows is set whether or not Read found a
    ''' row. On a MySQL error it logs, closes the connection and returns False.
    ''' </summary>
    Public Function devolverRegistro(ByVal form As String, ByVal Consulta As String) As Boolean
        Dim resp As Boolean = False
        Dim dr As MySqlDataReader
        Try

            dr = Me.consulta(Consulta)
            dr.Read() ' que siempre se vaya al primer registro
            If dr.HasRows Then
                resp = True
            End If

        Catch se As MySqlException
            Log(se.Message, form, "devolverRegistro(" & Consulta & ")")
            Desconectar()
            Return False
        End Try
        dr.Close()
        Desconectar()
        Return resp

    End Function
    ''' <summary>
    ''' Returns the first column of the first row, converted to String, so a number 12 comes back as
    ''' "12". An empty string can mean no row, NULL, an empty value, or a MySQL error that was
    ''' logged and shown in a message box.
    ''' </summary>
    Public Function DevolverCAMPO(ByVal form As String, ByVal Consulta As String) As String
        Dim campo As String
        Try

            campo = ""
            Dim dr As MySqlDataReader
            dr = Me.consulta(Consulta)
            dr.Read() ' que siempre se vaya al primer registro

            If dr.HasRows Then
                If dr.GetValue(0) IsNot DBNull.Value Then
                    campo = dr.GetValue(0)
                End If
            End If

            dr.Close()
            Desconectar()
            Return campo
        Catch se As MySqlException
            Desconectar()
            Log(se.Message, form, "DevolverCAMPO(" & Consulta & ")")
            MsgBox("No se puede realizar la busqueda del Campo especificado. 'DevolverCAMPO' : " & se.Message, MsgBoxStyle.Critical, "Puro Pollo")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' First column of the first row, read on a connection of its own, so that it can run while a reader of this
    ''' instance is open. Returns valorDefault when there is no row, the value is NULL, or the query fails.
    ''' </summary>
    Public Function DLookup(ByVal sentenciaSql As String, ByVal valorDefault As Object) As Object
        ' A new instance means a separate connection, so this works while this instance's conexion
        ' holds an open reader. An empty-string value also maps to valorDefault. Any other value
        ' is returned as a String, not in the column's type.
        Dim valor As String = New ClassConexion().DevolverCAMPO("DLookup", sentenciaSql)
        Return If(valor = "", valorDefault, valor)
    End Function
    ''' <summary>
    ''' Reads through DataTable and keeps the last non-NULL first-column value across all rows. Rows
    ''' 5, NULL, 7 give "7"; rows 5, NULL give "5"; no rows give "". Errors are handled as in
    ''' DevolverCAMPO, with the same procedure label in the log.
    ''' </summary>
    Public Function DevolverCAMPO2(ByVal form As String, ByVal Consulta As String) As String
        Dim campo As String
        Try

            campo = ""
            Dim dr As DataTable = DataTable(Consulta)
            If dr.Rows.Count > 0 Then
                For Each reg As DataRow In dr.Rows
                    If Not (reg(0) Is DBNull.Value) Then
                        campo = reg(0)
                    End If
                Next
            End If

            Desconectar()
            Return campo
        Catch se As MySqlException
            Desconectar()
            Log(se.Message, form, "DevolverCAMPO(" & Consulta & ")")
            MsgBox("No se puede realizar la busqueda del Campo especificado. 'DevolverCAMPO' : " & se.Message, MsgBoxStyle.Critical, "Puro Pollo")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Binds the result with column texto shown and column id as the value, so both names must
    ''' match columns of the query. A MySQL error is logged, and the combo keeps its previous
    ''' source.
    ''' </summary>
    Public Sub LlenarCombo(ByVal consulta As String, ByVal combo As ComboBox, ByVal texto As String, ByVal id As String)
        Try
            combo.DataSource = DataTable(consulta)
            combo.DisplayMember = texto
            combo.ValueMember = id
        Catch se As MySqlException
            Log(se.Message, "ClassConexion", "LlenarCombo")
        End Try

    End Sub
    ''' <summary>
    ''' Same binding for a list box, but errors are not caught and reach the caller.
    ''' </summary>
    Public Sub LlenarList(ByVal consulta As String, ByVal list As ListBox, ByVal texto As String, ByVal id As String)
        list.DataSource = DataTable(consulta)
        list.DisplayMember = texto
        list.ValueMember = id
    End Sub
    ''' <summary>
    ''' cierra la sesion por cualquier motivo
    ''' definido dentro del cuerpo
    ''' </summary>
    ''' <remarks></remarks>
    Sub cerrarSesion()
        Try
        Catch ex As Exception
            Log(ex.Message, "ClassConexion", "cerrarSesion")
        End Try
    End Sub
    ''' <summary>
    ''' inicia la sesion de la forma formPrincipal
    ''' se inicano venta para que trabaje la
    ''' actualizacion
    ''' </summary>
    ''' <remarks></remarks>
    Sub iniciarSesion(ByVal idSuc As String)
        Try

            ' Records an active session row for the global user, with the local address from getIp
            ' and the given branch. Any failure, including the address lookup, is logged instead
            ' of thrown.
            manipuladorDatos("insert into usuariosesion set id_usuario='" & IDUsuario & "', " & _
                             "id_usuariosucursal='" & IDUsuarioSucursal & "', activo=1,fechaalta=now(), ip='" & getIp() & "', id_sucursal='" & Escapar(idSuc) & "';", False)
        Catch ex As Exception
            Log(ex.Message, "ClassConexion", "iniciarSesion")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first address the host name resolves to, which may be IPv6 or IPv4 depending on
    ''' the order returned. With no addresses it falls back to the user name. Lookup errors are not
    ''' caught here.
    ''' </summary>
    Public Function getIp() As String
        Dim ipha As Net.IPHostEntry = Net.Dns.GetHostEntry(My.Computer.Name)
        Dim ips() As Net.IPAddress = ipha.AddressList
        If ips.Length > 0 Then
            Return ips(0).ToString
        End If
        Return Usuario
    End Function

    ''' <summary>
    ''' True only when the host answers the ping. A timeout, an unresolvable name or any other
    ''' exception gives False.
    ''' </summary>
    Public Function dame_pi(ByVal ip As String) As Boolean
        Try
            If My.Computer.Network.Ping(ip) Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' audtoriar el sistema global
    ''' </summary>
    ''' <param name="ventana">nombre de la forma</param>
    ''' <param name="sistema">contabilidad.forma</param>
    ''' <param name="movimiento">actualizar</param>
    ''' <returns>true/false ok.</returns>
    ''' <remarks>actualizar,guardar,cancelar,eliminar,etc</remarks>
    Public Function auditoriaSystem(ByVal ventana As String, ByVal sistema As String, ByVal movimiento As String) As Boolean
        Try
            ' Each "Form" in the window name becomes a space and all three texts are upper-cased,
            ' so "FormVentas" is stored as " VENTAS". The match is case-sensitive, so "form" is
            ' kept. Any exception gives False with no other report.
            manipuladorDatos("insert into auditoria set id_sucursal='" & IDSucursal & "'," & _
                             " id_usuario='" & IDUsuario & "', id_usuariosucursal='" & IDUsuarioSucursal & "', " & _
                             "fechaalta=now(), ventana='" & Escapar(Replace(ventana, "Form", " ").ToUpper) & "', sistema='" & Escapar(sistema.ToUpper) & _
                             "', movimiento='" & Escapar(movimiento.ToUpper) & "';", False)
        Catch ex As Exception
            Return False

        End Try
        Return True
    End Function
    Public Function TipoUsuario() As Integer
        ' Profile id of the global user in that user's branch. No row, NULL or a MySQL error gives
        ' 0, while a non-numeric value makes CInt throw.
        Dim campo As String = DevolverCAMPO("ClassConexion", "select ID_PERFIL from usuario WHERE ID_USUARIO=" & IDUsuario & " AND ID_SUCURSAL=" & IDUsuarioSucursal & ";")
        Dim tipo As Integer
        If Trim(campo).Length > 0 Then
            tipo = CInt(campo)
        End If
        Return tipo
    End Function
    ''' <summary>
    ''' detiene la espera despues de terminar 
    ''' el proceso
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub detenerEspera()
        ' CancelAsync only sets a request that the worker must check, and it throws when
        ' cancellation isn't supported, hence the second test.
        If FormPrincipal.bgwEspera.IsBusy Then
            If FormPrincipal.bgwEspera.WorkerSupportsCancellation Then
                FormPrincipal.bgwEspera.CancelAsync()
            End If
        End If
    End Sub
    ''' <summary>
    '''elimina la bitacora de mas 
    ''' de 5 dias
    ''' </summary>
    ''' <returns>true si se realizo el proceso 
    ''' sin problemas</returns>
    ''' <remarks></remarks>
    Public Function eliminarBitacora() As Boolean
        Try
            ' Only dates are compared, so a row stays while its day is within five days of today.
            ' With today as day 10, rows from day 5 remain and rows from day 4 or earlier are
            ' deleted.
            manipuladorDatos("delete from bitacora where date(fecha) < date_add(date(now()), interval -5 day);", False)
            Return True
        Catch ex As Exception
            Log(ex.Message, "ClassConexion", "eliminarBitacora()")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' limpiar la memoria
    ''' pendiente en hilo
    ''' constante o al entra
    ''' al sistema para eliminar
    ''' basura
    ''' </summary>
    ''' <returns>true si fue posible 
    ''' eliminar</returns>
    ''' <remarks></remarks>
    Public Function FlushMemory()
        Try
            ' Waits for finalizers after collecting, so objects they release are freed before the
            ' working set is trimmed. The function has no declared type, so it returns a boxed
            ' Boolean.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            ' The trim call exists only on NT-based Windows.
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                SetProcessWorkingSetSize(Process.GetCurrentProcess().Handle, -1, -1)
            End If
            Return True
        Catch ex As Exception
            Log(ex.Message, "ClassConexion", "FlushMemory")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Generar suceso global a insertar
    ''' </summary>
    ''' <param name="IDSucursal">id de la sucursal</param>
    ''' <param name="Sistema">nombre del sistema</param>
    ''' <param name="Forma">forma de donde se genera el error</param>
    ''' <param name="Procedimiento">procedimiento de donde viene el error</param>
    ''' <param name="IDCriterioAceptacion">criterio de aceptacion del error</param>
    ''' <param name="IDMotivo">id del motivo del sistema</param>
    ''' <param name="Detalles">detalles sobre el fallo causante</param>
    ''' <param name="IDUsuario">id usuario del sistema</param>
    ''' <param name="IDUsuarioSucursal">id usuario dentro de </param>
    ''' <remarks></remarks>
    Public Sub GuardarSuceso(ByVal IDSucursal As Integer, ByVal Sistema As String, ByVal Forma As String, ByVal Procedimiento As String, _
            ByVal IDCriterioAceptacion As Integer, ByVal IDMotivo As Integer, ByVal Detalles As String, ByVal IDUsuario As Integer, _
            ByVal IDUsuarioSucursal As Integer)

        ' The parameters IDSucursal, IDUsuario and IDUsuarioSucursal hide globals with the same
        ' names, so the insert and the select below use the values passed in.
        Dim Correo As New ClassCorreoSucesos
        Dim Tabla As DataTable
        Dim Resp As String
        Dim TipoInforme As String
        Try
            ' With retornarID True, Resp receives the new id_suceso as text, and the select below
            ' uses it to read the row back with branch and user names. If reading the id failed,
            ' Resp is "0" and the select looks for id 0.
            Resp = manipuladorDatos("Insert Into Sucesos(id_sucursal,sistema,forma,procedimiento, id_criterioaceptacion, id_motivo,detalles,fechaalta,id_usuario,id_usuariosucursal,status) Values (" & _
                IDSucursal & ", " & _
                "'" & Escapar(Sistema) & "', " & _
                "'" & Escapar(Forma) & "', " & _
                "'" & Escapar(Procedimiento) & "', " & _
                IDCriterioAceptacion & " ," & _
                IDMotivo & ",'" & _
                Escapar(Detalles) & "',now()," & _
                IDUsuario & "," & _
                IDUsuarioSucursal & ",1)", True)

            ' Mail is sent only when tipo_informe is exactly "INMEDIATO". An unknown criterion
            ' gives "" and no mail.
            TipoInforme = DevolverCAMPO("ClassConexion", "Select tipo_informe from criterios_aceptacion where id_criterioaceptacion = " & IDCriterioAceptacion)

            ' The inner joins drop the event when its branch or user has no match, which leaves
            ' the table empty.
            Tabla = DataTable("Select ID_Suceso, su.ID_Sucursal, Sistema, s.nombre as Sucursal, procedimiento, detalles, u.nombre as Usuario, su.fechaalta From Sucesos su inner join sucursal s on su.id_sucursal = s.id_sucursal inner join usuario u on su.id_usuario = u.id_usuario and su.id_usuariosucursal = u.id_sucursal Where id_suceso = " & Resp & " and su.id_sucursal = " & IDSucursal)

            If TipoInforme = "INMEDIATO" Then
                'Enviar correo
                Correo.ArmarCorreo("Informacion de sucesos Inmediatos", Tabla, False)
            End If
        Catch ex As Exception
            ' Any failure, including in the mail step, is logged and not rethrown.
            Log(ex.Message, "ClassConexion", "GuardarSuceso")
        End Try

    End Sub
End Class
