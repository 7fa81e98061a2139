' Wraps one MySQL connection per branch host, which callers open, query and close through this
' class. Reads go through consulta, which opens the connection itself and hands its reader to
' devolverRegistro and DevolverCAMPO. Writes go through manipuladorDatos, Log and GuardarSuceso,
' which run only when the connection is already open. Every command is built by creadorSentencia
' so it shares the same connection. Transactions follow Conectar, iniciarTransaccion, the writes,
' then finalizarTransaccion or deshacerTransaccion, with the transaction kept in a field between
' those calls.
Imports MySql.Data.MySqlClient

Public Class ClassConexionSucursal

    ''' <summary>
    ''' Shared by every command this class builds, so all queries, transactions and LAST_INSERT_ID
    ''' calls run in one MySQL session.
    ''' </summary>
    Friend conexion As MySqlConnection 'Almacena el componente
    ''' <summary>
    ''' Set by iniciarTransaccion and read later by finalizarTransaccion and deshacerTransaccion, so
    ''' those two need a begun transaction first.
    ''' </summary>
    Dim Transaccion As MySqlTransaction
    ''' <summary>
    ''' Runs a single update on its own connection, separate from the shared one. It commits on
    ''' success and rolls back on a MySqlException, reporting each step to the console.
    ''' </summary>
    Private Sub sbtransaccion()
        Dim cn As New MySqlConnection("cadena_conexion")
        Dim sql As String = "UPDATE alumnos SET alumno='Ana Lopez'  WHERE id=1"
        Dim comando As New MySqlCommand(sql, cn)
        Dim trans As MySqlTransaction
        cn.Open()
        ' The transaction starts only after Open succeeds, because BeginTransaction needs an open
        ' connection.
        trans = cn.BeginTransaction()
        Try
            Dim affected = comando.ExecuteNonQuery()
            Console.WriteLine("Filas afectadas: " + affected.ToString())

            trans.Commit() 'código para agregar la transacción
            Console.WriteLine("Transacción finalizada")
        Catch ex As MySqlException
            Console.WriteLine("Error en la transacción: ")
            Console.WriteLine(ex.Message)
            ' Rollback has its own Try because it can also fail, for example on a broken
            ' connection, and that error must not escape the outer handler.
            Try
                trans.Rollback() 'Se cancela la transacción generada
                Console.WriteLine("Transaction no realizada")
            Catch ex1 As MySqlException
                Console.WriteLine("Rollback fallido:")
                Console.WriteLine(ex1.Message)
            End Try
        Finally
            ' Runs on success and on failure, so the connection is released either way.
            cn.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Only builds the connection string and does not open it, so Conectar or consulta must run
    ''' before any query.
    ''' </summary>
    Public Sub New(Host As String, Optional ByVal BD As String = "lannenex") 'Constructor Inicializa el componente
        Try
            ' Crea la la conexion con los valores de la base de datos
            falloConexion = 0
            conexion = New MySqlConnection
            ' default command timeout=3600 gives commands a one-hour limit unless a command sets
            ' its own, as creadorSentencia does with 0.
            conexion.ConnectionString = "User ID=lannenex;Password=<password>;Host= " & Host & "; Database=" & BD & "; allow user variables = true;default command timeout=3600; CharSet=utf8;"
        Catch ex As MySqlException 'Atrapa los errores basados en mysql (servidor no encontrado, aplicacion no registrada, etc)
            MsgBox("No se ha podido conectar a la sucursal", MsgBoxStyle.OkOnly, "Puro Pollo")
            bandera_cnx = False
        End Try
    End Sub
    Public Sub Conectar()
        Try
            ' Opens only from Closed, so repeated calls on an open connection do nothing. Any
            ' exception is swallowed, leaving the caller to check the state.
            If conexion.State = ConnectionState.Closed Then
                'Abre la conexion
                conexion.Open()
                bandera_cnx = True
            End If
        Catch Exc As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Closes and disposes only when the connection is Open, so calling it on a closed connection
    ''' does nothing.
    ''' </summary>
    Public Sub Desconectar()
        'Cierra la conexion
        If conexion.State = ConnectionState.Open Then
            conexion.Close()
            conexion.Dispose()
            bandera_cnx = False
        End If
    End Sub

    ''' <summary>
    ''' Errors are caught and shown in a message box rather than thrown, so callers cannot tell
    ''' whether Transaccion was set.
    ''' </summary>
    Public Sub iniciarTransaccion() 'Esta funcion se usara siempre para iniciar una transacion
        Try
            Transaccion = conexion.BeginTransaction 'con este codigo se inicia una transaccion
        Catch ex As Exception
            MsgBox("No se ha podido iniciar la transacción (begin)", MsgBoxStyle.OkOnly, "Puro Pollo")
            bandera_cnx = False
        End Try
    End Sub
    Public Sub finalizarTransaccion() 'Esta funcion se usara siempre para finalizar la transacion
        Try
            ' Commits only while the transaction's connection is still open. A Nothing Transaccion
            ' raises an exception, which lands in the Catch.
            If Transaccion.Connection.State = ConnectionState.Open Then
                Transaccion.Commit()
            End If
        Catch ex As Exception
            MsgBox("No se ha podido finalizar la transacción (commit)", MsgBoxStyle.OkOnly, "Puro Pollo")
            bandera_cnx = False
        End Try
    End Sub
    Public Sub deshacerTransaccion() 'Esta funcion se usara siempre para hacer Rollback y deshacer una transacion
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
    ''' LAST_INSERT_ID is kept per MySQL session, so this must run on the same connection as the
    ''' insert. It returns -1 when no row is read and 0 after an error.
    ''' </summary>
    Public Function GetLastInsertId() As Long
        Try
            Dim id As Long = 0
            'nos preparamos la ejecucion de la consulta
            Dim Cmd As New MySqlCommand
            Cmd.Connection = conexion
            Cmd.CommandText = "select last_insert_id()"
            ' A CommandTimeout of 0 removes the time limit for this command.
            Cmd.CommandTimeout = 0
            Cmd.CommandType = CommandType.Text


            'ejecutamos la sentencia y accedemos a los datos
            Dim reader As MySqlDataReader = Cmd.ExecuteReader
            ' CLng converts the unsigned value MySQL returns. The reader is closed before
            ' returning so the shared connection can run the next command.
            If reader.Read() Then
                id = CLng(reader(0))
            Else
                id = -1
            End If

            'cerramos el reader
            reader.Close()

            Return id
        Catch ex As MySqlException
            ' Passes the failing SQL to subscribers of MySqlError instead of throwing.
            RaiseEvent MySqlError(Err, ex, "select last_insert_id()")
            Return 0
        Catch ex As Exception
            RaiseEvent MySqlError(Err, ex, "")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Raised by GetLastInsertId with the VB Err object, the exception, and the SQL text, which is
    ''' empty for non-MySQL errors.
    ''' </summary>
    Public Event MySqlError(ByVal Err As ErrObject, ByVal Ex As Exception, _
  ByVal Sql As String)

    Public Function creadorSentencia(sentenciaSql As String) As MySqlCommand
        ' variables locales
        Dim nuevoComando As New MySqlCommand
        ' se define el CommandText que será SQL
        nuevoComando.CommandText = sentenciaSql
        ' se define el commandType que en este caso es text
        nuevoComando.CommandType = CommandType.Text
        ' 0 means no time limit, which overrides the connection string's 3600 seconds for every
        ' command built here.
        nuevoComando.CommandTimeout = 0
        ' se establece la conexión que va a usar nuevoComando        
        nuevoComando.Connection = conexion
        ' retornar el comando para usarlo
        Return nuevoComando

    End Function

    ''' <summary>
    ''' Returns 0 without running anything when the connection is not open. MySQL errors from
    ''' ExecuteNonQuery are not caught here.
    ''' </summary>
    Public Function manipuladorDatos(ByVal sentenciaSql As String, Optional ByVal retornarID As Boolean = False) As Integer
        ' Esta función será la que use para realizar manipulación de datos (inserts, updates, deletes)
        ' se define la variable que tendrá el objeto MySqlCommand 
        Dim comandoManipulador As MySqlCommand
        Dim Retorno As Integer
        ' Se crea el comando usando la función creadorSentencia y la sentencia a tratar
        ' Primero se verifica que la conexión esté abierta
        If conexion.State = ConnectionState.Open Then
            comandoManipulador = creadorSentencia(sentenciaSql)
            Retorno = comandoManipulador.ExecuteNonQuery
            ' With retornarID, the affected-row count is replaced by the new row's id. For
            ' example, an insert affecting 1 row that creates id 57 returns 57.
            If retornarID = True Then Retorno = CInt(GetLastInsertId())
        End If
        ' retornar un número que indicará la cantidad de filas afectadas
        Return Retorno
    End Function


    ''' <summary>
    ''' Returns True when the query yields at least one row. It logs and returns False on a
    ''' MySqlException.
    ''' </summary>
    Public Function devolverRegistro(form As String, Consulta As String) As Boolean

        Dim ret As Boolean
        ret = False

        Dim dar As MySqlDataReader = Nothing
        Try
            dar = Me.consulta(Consulta)
            ' Read is called before HasRows, but HasRows reflects the whole result, so an empty
            ' result still gives False.
            dar.Read()
            If dar.HasRows = True Then ret = True
        Catch ex As MySqlException
            If dar IsNot Nothing Then dar.Close()

            Log(ex.Message, form, "devolverRegistro(" + Consulta + ")")
            Return False
        End Try

        dar.Close()
        Return ret
    End Function

    ''' <summary>
    ''' Opens the connection first so reads work without an explicit Conectar. The open reader holds
    ''' the connection until the caller closes it.
    ''' </summary>
    Public Function consulta(sentenciaSql As String) As MySqlDataReader
        ' primero conectamos.
        Conectar()
        'crear el comando        
        Return creadorSentencia(sentenciaSql).ExecuteReader
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as text, or "" when there are no rows, the value
    ''' is NULL, or a MySqlException occurs.
    ''' </summary>
    Public Function DevolverCAMPO(form As String, Consulta As String) As String
        Dim dar As MySqlDataReader
        Dim Retorno As String

        dar = Nothing
        Try

            Retorno = ""
            dar = Me.consulta(Consulta)

            If dar.HasRows = True Then
                dar.Read()
                ' A NULL column comes back as DBNull.Value, which CStr cannot convert, so it is
                ' skipped and "" is returned.
                If dar.GetValue(0) IsNot DBNull.Value Then
                    Retorno = CStr(dar.GetValue(0))
                End If
            End If
            'Se realiza el resultado mediante reader y posteriormente se lee
            dar.Close()
            Return Retorno

        Catch ex As MySqlException
            If dar IsNot Nothing Then dar.Close()

            Log(ex.Message, form, "DevolverCAMPO(" + Consulta + ")")
            ShowMessage.ShowMsg("NO SE PUEDE REALIZAR LA BUSQUEDA " & vbCrLf &
                                       "DEL CAMPO ESPECIFICADO. 'DEVOLVERCAMPO'", ShowMsgImage.Critical)

            Return ""

        End Try

    End Function

    ''' <summary>
    ''' Writes one row to the log table, but only when the connection is open. Its own failures are
    ''' shown in a message box and never rethrown.
    ''' </summary>
    Public Sub Log(Excepcion As String, Forma As String, Procedimiento As String)

        Try

            ' Single quotes become asterisks, so "it's" is stored as "it*s".
            Excepcion = Replace(Excepcion, "'", "*")
            Procedimiento = Replace(Procedimiento, "'", "*")

            ' The values themselves are sent as parameters, with Nothing replaced by "".
            If conexion.State = ConnectionState.Open Then
                Dim comandoLog As MySqlCommand = creadorSentencia("insert into log set " &
                                        " fecha = now(), " &
                                        " excepcion = @excepcion, " &
                                        " forma = @forma, " &
                                        " procedimiento = @procedimiento, " &
                                        " id_usuario = @id_usuario, " &
                                        " id_sucursal = @id_sucursal ; ")
                comandoLog.Parameters.AddWithValue("@excepcion", If(Excepcion, ""))
                comandoLog.Parameters.AddWithValue("@forma", If(Forma, ""))
                comandoLog.Parameters.AddWithValue("@procedimiento", If(Procedimiento, ""))
                comandoLog.Parameters.AddWithValue("@id_usuario", CStr(IDUsuario))
                comandoLog.Parameters.AddWithValue("@id_sucursal", CStr(IDSucursal))
                comandoLog.ExecuteNonQuery()
            End If

        Catch ex As MySqlException

            MsgBox("ERROR LOG. REPORTALO INMEDIATAMENTE AL DEPARTAMENTO DE SISTEMAS: '" & ex.Message & "'")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Fill opens and closes the connection itself when it is closed. ds.Tables(0) is the first
    ''' result set of the query.
    ''' </summary>
    Public Function DataTable(ByVal SentenciaSQL As String) As DataTable

        Dim ds As New DataSet, da As New MySqlDataAdapter
        Dim DT As DataTable

        da.SelectCommand = creadorSentencia(SentenciaSQL)
        da.Fill(ds)

        DT = ds.Tables(0)

        Return DT

    End Function

    ''' <summary>
    ''' Inserts an event row, reads back its new id, then uses that id to look up the alert type and
    ''' the event's joined details.
    ''' </summary>
    Public Sub GuardarSuceso(ByVal IDSucursal As Integer, Sistema As String, Forma As String,
    Procedimiento As String, IDCriterioAceptacion As Integer, IDMotivo As Integer,
    Detalles As String, IDUsuario As Integer, IDUsuarioSucursal As Integer)
        Dim ObjCorreo As New ClassCorreoSucesos
        Dim ID_Suceso As String
        ' The numeric ids are joined into the SQL text, while the text fields are passed as
        ' parameters.
        Dim comandoSuceso As MySqlCommand = creadorSentencia("Insert Into Sucesos(id_sucursal,sistema,forma,procedimiento, id_criterioaceptacion, id_motivo,detalles,fechaalta,id_usuario,id_usuariosucursal,status) Values (" & IDSucursal & ", @sistema, @forma, @procedimiento, " & IDCriterioAceptacion & " ," & IDMotivo & ",@detalles,now()," & IDUsuario & "," & IDUsuarioSucursal & ",1)")
        comandoSuceso.Parameters.AddWithValue("@sistema", If(Sistema, ""))
        comandoSuceso.Parameters.AddWithValue("@forma", If(Forma, ""))
        comandoSuceso.Parameters.AddWithValue("@procedimiento", If(Procedimiento, ""))
        comandoSuceso.Parameters.AddWithValue("@detalles", If(Detalles, ""))
        Dim IDNuevo As Integer
        If conexion.State = ConnectionState.Open Then
            comandoSuceso.ExecuteNonQuery()
            ' When the connection is not open, nothing is inserted and IDNuevo stays 0, so the
            ' later lookup filters on id_suceso = 0.
            IDNuevo = CInt(GetLastInsertId())
        End If
        ID_Suceso = CStr(IDNuevo)
        Dim TipoAlerta As String

        ' DevolverCAMPO gives "" when the acceptance criterion has no tipo_informe row.
        TipoAlerta = (DevolverCAMPO("ClassConexion", "Select tipo_informe from criterios_aceptacion where id_criterioaceptacion = " & IDCriterioAceptacion))

        ' The joins drop the event if no user matches both id_usuario and id_usuariosucursal.
        Dim DT As DataTable = DataTable("Select ID_Suceso, su.ID_Sucursal, Sistema, s.nombre as Sucursal, procedimiento, detalles, u.nombre as Usuario From Sucesos su inner join sucursal s on su.id_sucursal = s.id_sucursal inner join usuario u on su.id_usuario = u.id_usuario and su.id_usuariosucursal = u.id_sucursal Where id_suceso = " & ID_Suceso & " and su.id_sucursal = " & IDSucursal)
    End Sub

End Class
