' Wraps one MySQL connection to a server given by IP address, with helpers that run SQL text on
' it: statements that change data, readers, filled tables and single-value lookups. Most helpers
' open the shared connection through Conecta before running and close it through Desconecta
' afterwards. The reader-returning methods leave it open, so the caller must close the reader and
' then call Desconecta. Audit, error-log and authorization records are written through
' manipuladorDatos, and the permission methods read profile rows to enable buttons or menu items.
' Failures are reported by message box, by the MySqlError event, or by sentinel return values.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data
Public Class ClassConexionRemota
    Dim funciones As New ClassFunciones
    ''Declara objeto tipo conexion
    Friend conexion As MySqlConnection
    ''' <summary>
    ''' Raised only by GetLastInsertId, with the VB Err object, the exception, and the SQL text,
    ''' which is empty for non-MySQL errors.
    ''' </summary>
    Public Event MySqlError(Err As ErrObject, Ex As Exception, Sql As String)
    Dim db As String

    ''' <summary>
    ''' Returns an empty string for Nothing, so concatenating into a quoted SQL literal still gives
    ''' ''; otherwise quotes and special characters are escaped by MySqlHelper.EscapeString.
    ''' </summary>
    Private Function Escapar(valor As String) As String
        If valor Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(valor)
    End Function

    ''' <summary>
    ''' The window name has "Form" replaced by a space and is upper-cased, so "FormVentas" is stored
    ''' as " VENTAS". False comes only from exceptions raised while building the text, such as
    ''' sistema or movimiento being Nothing. Errors inside manipuladorDatos are handled there and do
    ''' not change the result.
    ''' </summary>
    Public Function auditoriaSystem(ventana As String, sistema As String, movimiento As String) As Boolean
        Try
            manipuladorDatos("insert into auditoria set id_sucursal='" & IDSucursal & "', id_usuario='" & IDUsuario & "', id_usuariosucursal='" & IDUsuarioSucursal & "', fechaalta=now(), ventana='" & Escapar(Replace(ventana, "Form", " ").ToUpper) & "', sistema='" & Escapar(sistema.ToUpper) & "', movimiento='" & Escapar(movimiento.ToUpper) & "';")
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Only builds the connection string, which sets user variables on and a default command
    ''' timeout of 3600 seconds; nothing is opened until Conecta.
    ''' </summary>
    Public Sub New(ByVal ip As String)
        ''creamos la cadena de conexion con los tres parametros establecidos
        Try
            conexion = New MySqlConnection
            conexion.ConnectionString = "User ID=lannenex;Password=YOUR_PASSWORD;Host=" + ip + "; Database=lannenex; allow user variables = true; default command timeout=3600; "

        Catch ex As MySqlException
            ShowMessage.ShowMsg("NO SE HA PODIDO CONECTAR AL SERVIDOR", ShowMsgImage.Critical)

        End Try
    End Sub
    ''' <summary>
    ''' Opens only when the state is Closed, so an already open connection returns True unchanged.
    ''' Shows a message and returns False on a MySqlException; other exceptions propagate. There is
    ''' no declared return type, so callers compare the result with True.
    ''' </summary>
    Public Function Conecta()
        Try

            If conexion.State = ConnectionState.Closed Then

                conexion.Open()
            End If

        Catch ex As MySqlException
            ShowMessage.ShowMsg("ERROR EN CONEXIÓN." & vbCrLf & "CONTÁCTE A SISTEMAS, POR FAVOR.", ShowMsgImage.Critical)
            Return False
        End Try
        Return True
    End Function

    Public Sub Desconecta()
        If conexion.State = ConnectionState.Open Then
            conexion.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the ExecuteNonQuery row count, or the new id when EsInsert is set. For example, a
    ''' one-row insert that gets id 57 returns 1, or 57 with EsInsert. GetLastInsertId must run
    ''' before Desconecta because LAST_INSERT_ID belongs to the connection session. Returns -1 when
    ''' Conecta fails, and -2 after showing the message for any exception.
    ''' </summary>
    Public Function manipuladorDatos(ByVal sentenciaSql As String, Optional ByVal EsInsert As Boolean = False) As Integer

        Dim iResultado As Integer

        Try
            If Conecta() = True Then
                iResultado = creadorSentencia(sentenciaSql).ExecuteNonQuery()

                If EsInsert Then
                    iResultado = GetLastInsertId()
                End If

                Desconecta()

                Return iResultado
            Else
                Return -1
            End If

        Catch ex As Exception
            ShowMessage.ShowMsg("error " & ex.Message)
            Return -2
        End Try

    End Function
 
    ''' <summary>
    ''' Binds to the shared connection without opening it. A CommandTimeout of 0 means no time limit
    ''' and replaces the connection string's default for this command.
    ''' </summary>
    Public Function creadorSentencia(ByVal sentenciaSql As String) As MySqlCommand
        Dim sentencia As New MySqlCommand
        sentencia.CommandText = sentenciaSql
        sentencia.CommandTimeout = 0
        sentencia.CommandType = CommandType.Text
        sentencia.Connection = conexion
        Return sentencia
    End Function

    ''' <summary>
    ''' Leaves the connection open for the returned reader. The caller closes the reader and then
    ''' calls Desconecta, as devolverRegistro does.
    ''' </summary>
    Public Function consulta(ByVal sentenciaSql As String) As MySqlDataReader
        Conecta()
        Return creadorSentencia(sentenciaSql).ExecuteReader()
    End Function


    ''' <summary>
    ''' Only the first result set is returned, from Tables(0); the connection is closed after Fill.
    ''' </summary>
    Public Function DataTable(SentenciaSQL As String) As DataTable
        ''Creamos dataset
        Dim oDataSet As New DataSet
        ''Creamos data adapter vacio
        Dim oDataAdapter As New MySqlDataAdapter
        Dim sql As String = SentenciaSQL
        ''Abrimos conexion
        Conecta()
        ''Asignamos el select command al data adapter
        oDataAdapter.SelectCommand = creadorSentencia(SentenciaSQL)
        ''Llenamos el dataset con el data adapter
        oDataAdapter.Fill(oDataSet)
        Dim oDatatable As DataTable
        oDatatable = oDataSet.Tables(0)
        ''Cerramos conexion
        Desconecta()
        Return oDatatable
    End Function

    ''' <summary>
    ''' The adapter keeps a reference to the connection. Closing it here is harmless because a data
    ''' adapter's Fill opens a closed connection itself and closes it again.
    ''' </summary>
    Public Function DataAdapter(SentenciaSQL As String) As MySqlDataAdapter
        Conecta()
        Dim da As MySqlDataAdapter
        da = New MySqlDataAdapter(SentenciaSQL, conexion)
        Desconecta()
        Return da
    End Function

    ''' <summary>
    ''' Runs on the current connection without opening it, so it only gives the right id while the
    ''' session that did the insert is still open. Returns -1 when no row comes back, and 0 after
    ''' raising MySqlError on any exception.
    ''' </summary>
    Public Function GetLastInsertId() As Long
        Dim dr As MySqlDataReader
        Dim cmd As New MySqlCommand
        Dim id As Long = 0

        Try
            cmd.Connection = conexion
            cmd.CommandText = "select last_insert_id()"
            cmd.CommandTimeout = 0
            cmd.CommandType = CommandType.Text

            dr = cmd.ExecuteReader

            If dr.Read Then
                id = dr(0)

            Else
                id = -1
            End If
            dr.Close()

            Return id
        Catch ex As MySqlException
            RaiseEvent MySqlError(Err, ex, "SELECT LAST_INSERT_ID()")
            Return 0
        Catch ex As Exception
            RaiseEvent MySqlError(Err, ex, "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Reads the table's AUTO_INCREMENT, which is the next value to be assigned, not the last one
    ''' used. If ids 1 to 10 were used, it returns 11. The schema and table names are passed as
    ''' parameters, and this db parameter hides the class field. Returns 0 when no row matches.
    ''' </summary>
    Public Function ultimo_id(ByVal tabla As String, Optional ByVal db As String = "lannenex") As Integer
        Dim comando As New MySqlCommand
        Dim resultado As MySqlDataReader
        Dim ultimo As Integer
        Conecta()
        With comando
            .Connection = conexion
            .CommandText = "select auto_increment from information_schema.tables where TABLE_SCHEMA=@db and TABLE_NAME=@tabla"
            .Parameters.AddWithValue("@db", db)
            .Parameters.AddWithValue("@tabla", tabla)
            .CommandType = CommandType.Text
        End With
        resultado = comando.ExecuteReader
        ' Exit Do makes this read at most one row.
        Do While resultado.Read
            ultimo = resultado.GetString("auto_increment")
            Exit Do
        Loop
        resultado.Close()
        Desconecta()
        Return ultimo
    End Function

    ''' <summary>
    ''' Closes the connection first so manipuladorDatos starts from a closed state. Apostrophes
    ''' become * before escaping. Errors inside manipuladorDatos are shown there and never reach
    ''' this Catch.
    ''' </summary>
    Public Sub Log(Excepcion As String, Forma As String, Procedimiento As String)
        Dim SQL As String = ""
        Dim resultado As String = ""
        Try
            Desconecta()
            Excepcion = Replace(Excepcion, "'", "*")
            Procedimiento = Replace(Procedimiento, "'", "*")
            SQL = "Insert into log set " & _
                 " FECHA = NOW(), " & _
                 " EXCEPCION = '" & Escapar(Excepcion) & "', " & _
                 " FORMA = '" & Escapar(Forma) & "', " & _
                 " PROCEDIMIENTO = '" & Escapar(Procedimiento) & "', " & _
                 " ID_USUARIO = '" & IDUsuario & "', " & _
                 " ID_SUCURSAL = '" & IDSucursal & "' ; "
            manipuladorDatos(SQL)

        Catch ex As MySqlException
            Desconecta()
            resultado = "SQL: " & SQL & vbCrLf & " EXCEPCION: " & ex.Message

        End Try

    End Sub

#Region "Sentencias para functions"

    ''' <summary>
    ''' Does not call Conecta, so the connection must already be open.
    ''' </summary>
    Public Function consultaFUNCTION(ByVal sentenciaSql As String) As MySqlDataReader
        Return creadorSentencia(sentenciaSql).ExecuteReader()
    End Function

#End Region

    ''' <summary>
    ''' Finds the current user's profile flags for the form named Forma.Name. Columns 2 to 5
    ''' (INSERTAR, GUARDAR, ELIMINAR, EXCEL) each enable their button only when equal to 1. With no
    ''' row, the buttons keep their current state; only the first row is read.
    ''' </summary>
    Public Sub PermisosBotones(Forma As Form, Insertar As ToolStripButton, Guardar As ToolStripButton, Eliminar As ToolStripButton, Excel As ToolStripButton)
        Dim comandoPermisos As MySqlCommand = creadorSentencia(" Select F.ID_FORMA, ENTRAR, INSERTAR, GUARDAR, ELIMINAR, EXCEL from forma f  " & _
                                                " inner join perfildetalle p on (f.ID_FORMA = p.ID_FORMA)  " & _
                                                " inner join usuario u on (U.ID_PERFIL = p.ID_PERFIL) " & _
                                                " where FORMA = @forma and ID_USUARIO = " & IDUsuario & "  ;")
        comandoPermisos.Parameters.AddWithValue("@forma", Forma.Name)
        Conecta()
        Dim leer As MySqlDataReader = comandoPermisos.ExecuteReader()
        
        If leer.HasRows Then

            leer.Read()

            If leer.GetValue(2) = 1 Then
                Insertar.Enabled = True
            Else
                Insertar.Enabled = False
            End If
            If leer.GetValue(3) = 1 Then
                Guardar.Enabled = True
            Else
                Guardar.Enabled = False
            End If
            If leer.GetValue(4) = 1 Then
                Eliminar.Enabled = True
            Else
                Eliminar.Enabled = False
            End If
            If leer.GetValue(5) = 1 Then
                Excel.Enabled = True
            Else
                Excel.Enabled = False
            End If


        End If
        leer.Close()
        Desconecta()
    End Sub

    ''' <summary>
    ''' The same profile join, fixed to FormAltaPerfiles; the ENTRAR column alone decides whether
    ''' the button is enabled.
    ''' </summary>
    Public Sub BotonActivarPerfil(boton As Button)
        Dim leer As MySqlDataReader = consulta("Select F.ID_FORMA, ENTRAR from forma f  " & _
                                                " inner join perfildetalle p on (f.ID_FORMA = p.ID_FORMA)  " & _
                                                " inner join usuario u on (U.ID_PERFIL = p.ID_PERFIL) " & _
                                                " where FORMA = 'FormAltaPerfiles' and ID_USUARIO = " & IDUsuario & "  ;")
        If leer.HasRows Then
            leer.Read()
            If leer.GetValue(1) = 1 Then
                boton.Enabled = True
            Else
                boton.Enabled = False
            End If
       

        End If

        leer.Close()
        Desconecta()
    End Sub
    ''' <summary>
    ''' First finds the user's profile id, which is 0 when the user has no row. Then, for each
    ''' perfildetalle row of that profile, it passes ID_FORMA as Menu and ENTRAR as IdForma to
    ''' cambiarPermisos, with True.
    ''' </summary>
    Sub ValidaPermisos(MenuStrip As MenuStrip)
        funciones = New ClassFunciones
        Dim IDperfil As Integer
        Dim Menu As String
        Dim IdForma As Integer
        Dim pRead As MySqlDataReader = consulta("select U.NOMBRE, P.ID_PERFIL from usuario U" & _
        " inner join perfil P on (p.ID_PERFIL = U.ID_PERFIL)" & _
" where U.ID_USUARIO=" & IDUsuario & ";")
        If pRead.HasRows Then
            pRead.Read()
            IDperfil = pRead.GetValue(1)
        Else
            IDperfil = 0
        End If
        pRead.Close()
        ' Closes the connection between the two queries; the next consulta reopens it.
        Desconecta()
        pRead = consulta("select ID_FORMA, ENTRAR from perfildetalle where ID_PERFIL=" & IDperfil & " order by ID_FORMA;")
        If pRead.HasRows Then
            While pRead.Read
                Menu = pRead.GetValue(0)
                IdForma = pRead.GetValue(1)
                funciones.cambiarPermisos(MenuStrip, Menu, True, IdForma)
            End While
        End If
        pRead.Close()
        Desconecta()
    End Sub


#Region "Recuperar resultados"

    ''' <summary>
    ''' True when the query yields at least one row. On a MySqlException it closes the reader and
    ''' writes a log row; Log itself closes the connection.
    ''' </summary>
    Public Function devolverRegistro(ByVal form As String, ByVal sentenciaConsulta As String) As Boolean
        ''*** Esta función devuelve si el registro consultado existe o no
        Dim leer As MySqlDataReader = Nothing

        Dim resultado As Boolean = False
        Try
            leer = consulta(sentenciaConsulta)

            If (leer.HasRows) Then
                leer.Read()
                resultado = True
            End If

            leer.Close()
            Desconecta()

            Return resultado
        Catch ex As MySqlException
            If leer IsNot Nothing Then leer.Close()
            Log(ex.Message, form, "devolverRegistro(" & sentenciaConsulta & ")")
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Returns the first column of the first row converted to String. An empty string means either
    ''' no rows or a NULL value.
    ''' </summary>
    Public Function DevolverCAMPO(ByVal form As String, ByVal sentenciaConsulta As String) As String
        ''*** Esta función devuelve el primer campo del registro consultado
        Dim leer As MySqlDataReader = Nothing

        Try

            Dim campo As String = ""
            leer = consulta(sentenciaConsulta)

            If (leer.HasRows) Then
                leer.Read()
                If Not leer.GetValue(0) Is DBNull.Value Then
                    campo = leer.GetValue(0)
                End If
            End If
            leer.Close()
            Desconecta()

            Return campo
        Catch ex As MySqlException
            If leer IsNot Nothing Then leer.Close()
            Log(ex.Message, form, "DevolverCAMPO(" & sentenciaConsulta & ")")
            ShowMessage.ShowMsg("NO SE PUEDE REALIZAR LA BUSQUEDA " & vbCrLf & _
                        "DEL CAMPO ESPECIFICADO. 'DEVOLVERCAMPO'", ShowMsgImage.Critical)
            Return ""
        End Try


    End Function

#End Region

    ''' <summary>
    ''' texto and id are column names of the query result, used as the combo's display and value
    ''' fields.
    ''' </summary>
    Public Sub LlenarCombo(ByVal consulta As String, ByVal combo As ComboBox, ByVal texto As String, ByVal id As String)
        combo.DataSource = DataTable(consulta)
        combo.DisplayMember = texto
        combo.ValueMember = id
    End Sub

    ''' <summary>
    ''' Numeric ids are concatenated directly, while the string values pass through Escapar.
    ''' </summary>
    Public Sub Autorizaciones(ByVal id_autoriza As Integer, ByVal id_sucursalautoriza As Integer, ByVal id As Integer, ByVal tabla As String, ByVal motivo As String, ByVal usuario As String, ByVal usuariosuc As String)
        manipuladorDatos("Insert into autorizaciones set " & _
                      " ID_SUCURSAL = '" & IDSucursal & "'," & _
                      " ID_USUARIO = '" & Escapar(usuario) & "', " & _
                      " ID_USUARIOSUCURSAL = '" & Escapar(usuariosuc) & "', " & _
                      " ID_USUARIOAUTORIZA = '" & id_autoriza & "', " & _
                      " ID_USUARIOAUTORIZASUCURSAL = '" & id_sucursalautoriza & "', " & _
                      " FORMA = '" & Escapar(tabla) & "', " & _
                      " FOLIOCONSULTA = '" & id & "', " & _
                      " DESCRIPCION = '" & Escapar(motivo) & "', " & _
                      " FECHAALTA =NOW() ; ")
    End Sub


    ''' <summary>
    ''' Any exception from My.Computer.Network.Ping, such as an unresolvable host, also yields
    ''' False.
    ''' </summary>
    Public Function dame_ping(ByVal ip As String) As Boolean
        Try

            If My.Computer.Network.Ping(ip) = True Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try


    End Function

End Class
