Imports MySql.Data.MySqlClient

''' <summary>
''' Holds one client's data in public fields. Callers fill them before AltaCliente or
''' ModificarCliente, and BusquedaCliente fills them from the database. Each Alta function reuses a
''' matching active record and inserts only when none exists, and each insert or update is recorded
''' with Bitacora.
''' </summary>
Public Class ClassClientesAC

    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones

    'Atributos de Clase Cliente'
    Public id_cliente As String
    Public nombre, apellido As String
    Public calle, numero, telefono, detalles, email, comentario As String
    Public id_colonia, colonia, num_interior, extension As String
    Public id_coloniasucursal As String
    Public id_clientesucursal As String
    Public tarjetaPuntos As String
    Public codigopostal As String
    Public formulario As String
    Public horaCierreSucursal As String
    Public status As Integer
    Public localidad As Integer
    Public idSucursal As Integer
    Public encontro As Boolean
    Public encontroColonia As Boolean

    ''' <summary>
    ''' Returns a two-element list: the CP id and the branch that first registered it. An existing
    ''' active CP keeps its original branch. A new row records this terminal's branch as
    ''' id_sucursalalta and the serving branch as id_sucursal. On a MySqlException the list comes
    ''' back empty after the error is logged and shown.
    ''' </summary>
    Public Function AltaCP(ByVal cp As String, ByVal sucursal As Integer, ByVal ciudad As Integer, ByVal form As String) As ArrayList
        Dim idcp As String = ""
        Dim dp As MySqlDataReader
        'recibe datos de la clase de sqlconnection es un datareader
        Dim sql As String
        Dim datos As ArrayList = New ArrayList
        sql = ""
        Try
            datos.Clear()
            sql = "select id_cp, id_sucursalalta from cp where cp='" & EscaparSql(cp) & "' and status=1 limit 1;"
            dp = cnx.consulta(sql)
            If (dp.HasRows = True) Then
                While dp.Read()
                    datos.Add(dp.GetValue(0))
                    'Identificador de Cp #'s'
                    datos.Add(dp.GetValue(1))
                    'ID de Sucursal donde se dio de alta el Cp
                End While
            End If
            ' The reader is closed and the connection released before the insert runs as a
            ' separate command.
            dp.Close()
            cnx.Desconectar()
            If (datos.Count <= 0) Then
                'Inserta el codigo postal nuevo, se da de alta en la sucursal en la que se encuentra. 
                'Recuerda que el codigo postal esta ligado a la sucursal donde se da de alta por parte de una colonia.
                sql = " insert into cp set cp = '" & EscaparSql(cp) & "', " & _
                      " id_sucursalalta = '" & ModuloVariablesGlobales.IDSucursal & "', " & _
                      " id_sucursal = '" & sucursal & "', " & _
                      " id_ciudad = " & ciudad & ", " & _
                      " status=1, " & _
                      " fechaalta = now()  ;"
                'Obtiene los datos
                idcp = cnx.manipuladorDatos(sql, True)
                datos.Add(idcp)
                datos.Add(ModuloVariablesGlobales.IDSucursal)
                'guarda en bitacora el alta de codigo postal numero.
                cnx.Bitacora(datos(0), "CP", "INSERT")
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            'retorna datos en blanco para ser evaluado como registro problematico
            cnx.Desconectar()
            datos.Clear()
            'guarda en el archivo Log.txt el mensaje de error
            cnx.Log(ex.Message + " " + sql, form, "AltaCP")
            MsgBox("No se pudo dar de alta correctamente el Codigo Postal", , "Rosticeria Ejemplo")
        End Try
        Return datos
    End Function

    ''' <summary>
    ''' Phones are matched on the trimmed number among active rows only. An existing phone keeps the
    ''' branch that first registered it. Element 0 is the id and element 1 that branch, and an empty
    ''' list means the MySqlException path ran.
    ''' </summary>
    Public Function AltaTelefono(ByVal tel As String, ByVal sucursal As Integer, ByVal form As String) As ArrayList
        Dim dp As MySqlDataReader                  'recibe datos de la clase de sqlconnection es un datareader
        Dim idtel As String
        Dim sql As String
        Dim datos As ArrayList = New ArrayList
        idtel = ""
        sql = ""
        Try
            datos.Clear()
            sql = "select id_telefono, id_sucursal from telefono where telefono='" & EscaparSql(Trim(tel)) & "' and status=1 limit 1;"
            dp = cnx.consulta(sql)
            If (dp.HasRows = True) Then
                While dp.Read()
                    datos.Add(dp.GetValue(0))
                    'Identificador de telefono #'s'
                    datos.Add(dp.GetValue(1))
                    'ID de Sucursal donde se dio de alta el telefono
                End While
            End If
            dp.Close()
            cnx.Desconectar()
            If datos.Count <= 0 Then
                'Inserta el telefono nuevo, se da de alta en la sucursal en la que se encuentra. 
                'Recuerda que el telefono esta ligado a la sucursal donde se da de alta por parte del primer cliente que lo registra.
                sql = " insert into telefono set ID_TELEFONOREMOTO = '0', " & _
                      " telefono = '" & EscaparSql(Trim(tel)) & "', " & _
                      " id_sucursal = '" & ModuloVariablesGlobales.IDSucursal & "', " & _
                      " status=1, " & _
                      " fechaalta = now()  ;"
                'Obtiene los datos
                idtel = cnx.manipuladorDatos(sql, True)
                datos.Add(idtel)
                datos.Add(ModuloVariablesGlobales.IDSucursal)
                'guarda en bitacora el alta de telefono numero.
                cnx.Bitacora(datos(0), "TELEFONO", "INSERT")
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            'retorna datos en blanco para ser evaluado como registro problematico
            cnx.Desconectar()
            datos.Clear()
            'guarda en el archivo Log.txt el mensaje de error
            cnx.Log(ex.Message + " " + sql, form, "AltaTelefono")
            MsgBox("No se pudo dar de alta correctamente el Telefono", , "Rosticeria Ejemplo")
        End Try
        Return datos
    End Function

    ''' <summary>
    ''' Looks up an active colonia by name and inserts it under this CP only when none exists. It
    ''' returns the id and the branch pairs the same way AltaCP does, and returns an empty list on a
    ''' MySqlException.
    ''' </summary>
    Public Function AltaColonia(ByVal col As String, ByVal cp As Integer, ByVal form As String, ByVal sucursal As String, ByVal cpSucursal As String) As ArrayList
        Dim idCol As String = ""
        Dim dp As MySqlDataReader
        'recibe datos de la clase de sqlconnection es un datareader
        Dim sql As String
        Dim datos As ArrayList = New ArrayList
        sql = ""
        Try
            datos.Clear()
            ' Unlike the phone and CP lookups this has no LIMIT, so several active colonias with
            ' this name add one id/branch pair each, and callers only read the first pair. The
            ' name is matched untrimmed and only among colonias of this CP.
            sql = "select id_colonia, id_sucursal from colonia where nombre='" & EscaparSql(col) & "' and id_cp='" & cp & "' and id_cpsucursal='" & EscaparSql(cpSucursal) & "' and status=1;"
            dp = cnx.consulta(sql)
            If (dp.HasRows = True) Then
                While dp.Read()
                    datos.Add(dp.GetValue(0))
                    'Identificador de Col #'s'
                    datos.Add(dp.GetValue(1))
                    'ID de Sucursal donde se dio de alta el Col
                End While
            End If
            dp.Close()
            cnx.Desconectar()
            If datos.Count <= 0 Then
                'Inserta la colonia nueva, se da de alta en la sucursal en la que se encuentra. 
                'Recuerda que el colonia esta ligado a la sucursal donde se da de alta por parte del primer cliente que lo registra.
                sql = " insert into colonia set  nombre = '" & EscaparSql(Trim(col)) & "', " & _
                      " id_cp = '" & cp & "', " & _
                      " id_cpsucursal='" & EscaparSql(cpSucursal) & "'," & _
                      " status=1, " & _
                      " fechaalta = now(), " & _
                      " id_sucursal = '" & ModuloVariablesGlobales.IDSucursal & "' ;"
                'Obtiene los datos
                idCol = cnx.manipuladorDatos(sql, True)
                datos.Add(idCol)
                datos.Add(ModuloVariablesGlobales.IDSucursal)
                'guarda en bitacora el alta de la colonia.
                cnx.Bitacora(datos(0), "COLONIA", "INSERT")
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            'retorna datos en blanco para ser evaluado como registro problematico
            cnx.Desconectar()
            datos.Clear()
            'guarda en el archivo Log.txt el mensaje de error
            cnx.Log(ex.Message + " " + sql, form, "AltaColonia")
            MsgBox("No se pudo dar de alta correctamente la Colonia", , "Rosticeria Ejemplo")
        End Try
        Return datos
    End Function

    ''' <summary>
    ''' An existing active card with this number is left untouched, so it stays linked to whatever
    ''' client it already had. Only an unknown number is inserted, with a zero balance, for this
    ''' client.
    ''' </summary>
    Public Function AltaMonedero(ByVal numero As String, ByVal id_cliente As Integer, ByVal id_clientesucursal As Integer, ByVal form As String) As String
        Dim dp As MySqlDataReader
        Dim sql As String = ""
        Dim identificador As String = ""
        Dim datos As ArrayList = New ArrayList
        Dim tabla As String = ""
        Try
            datos.Clear()
            tabla = "SELECT id_tarjetapuntos, id_sucursal FROM tarjetapuntos WHERE numero='" & EscaparSql(numero) & "' AND status=1;"
            dp = cnx.consulta(tabla)
            If dp.HasRows = True Then
                While dp.Read()
                    datos.Add(dp.GetValue(0))
                    'Identificador de Tarjeta de Puntos #'s'
                    datos.Add(dp.GetValue(1))
                    'ID de Sucursal donde se dio de alta la Tarjeta de Puntos
                End While
            End If
            dp.Close()
            cnx.Desconectar()
            If datos.Count <= 0 Then
                'Inserta la Tarjeta de Puntos, se da de alta en la sucursal en la que se encuentra. 
                'Recuerda que el Tarjeta de Puntos esta ligada a la sucursal donde se da de alta por parte de un cliente.
                tabla = " INSERT INTO tarjetapuntos SET NUMERO = '" & EscaparSql(numero) & "', " & _
                      " ID_CLIENTE = '" & id_cliente & "', " & _
                      " ID_CLIENTESUCURSAL='" & id_clientesucursal & "', " & _
                      " SALDO=0, STATUS=1, " & _
                      " ID_SUCURSAL='" & ModuloVariablesGlobales.IDSucursal & "', " & _
                      " FECHAALTA = NOW(), fechamovimiento=now()  ;"
                'Obtiene los datos
                identificador = cnx.manipuladorDatos(tabla, True)
                datos.Add(identificador)
                datos.Add(ModuloVariablesGlobales.IDSucursal)
                'guarda en bitacora el alta de tarjeta puntos con respecto al Cliente.
                cnx.Bitacora(datos(0), "TARJETAPUNTOS", "INSERT")
            End If

            ' The return value is the card number read back from the table, not its id. It is the
            ' same for a new or an existing card, and stays "" if the exception path runs first.
            sql = cnx.DevolverCAMPO(form, "SELECT numero FROM tarjetapuntos WHERE numero='" & EscaparSql(numero) & "' AND status=1;")

        Catch ex As MySql.Data.MySqlClient.MySqlException
            'retorna datos en blanco para ser evaluado como registro problematico
            cnx.Desconectar()
            datos.Clear()
            'guarda en el archivo Log.txt el mensaje de error
            cnx.Log(ex.Message + " " + tabla, form, "AltaMonedero")
            MsgBox("No se pudo dar de alta correctamente la Tarjeta de Puntos", , "Rosticeria Ejemplo")
        End Try
        Return sql
    End Function

    Public Function AltaCliente(ByVal conDomicilio As Boolean, ByVal formularioRetorna As String) As String
        Dim datosCP, datosCliente, datosTel As ArrayList
        Dim queryDom, identCP, datosCol As String
        datosCliente = New ArrayList
        datosCP = New ArrayList
        datosTel = New ArrayList
        Dim sql As String = ""
        Dim retornaMonedero As String = ""
        Try
            'Posiciona sobre nada todas las estructuras para los datos 
            datosCliente.Clear()
            datosCP.Clear()
            datosTel.Clear()

            'Da de alta el telefono y captura el ID Y la SUCURSAL que es donde se da de alta el telefono
            datosTel = AltaTelefono(Trim(telefono), idSucursal, formulario)
            If datosTel.Count < 2 Then Return ""
            identCP = datosTel(0)
            'ID de Telefono
            datosCol = datosTel(1)
            'ID de Sucursal donde se dio de alta el telefono

            If conDomicilio = True Then
                'Da de alta el codigo postal y captura el ID y la SUCURSAL que es donde se da de alta el codigo postal
                datosCP = AltaCP(Trim(codigopostal), idSucursal, localidad, formulario)
                identCP = datosCP(0)
                'ID de Codigo Postal
                datosCol = datosCP(1)
                'ID de Sucursal donde se dio de alta el codigo postal

                If Trim(id_colonia) = "" Then
                    'si se capturo una colonia se da de alta como nueva colonia
                    If Trim(colonia).Length > 0 Then
                        ' A colonia typed without an id is looked up by name or created under this
                        ' CP, and the client stores the returned pair. With neither id nor name,
                        ' no colonia columns are written.
                        datosCliente = AltaColonia(Trim(colonia), identCP, formulario, idSucursal, datosCol)
                        ' queryDom ends with a comma because it is spliced in just before
                        ' fechaalta; an empty queryDom leaves the statement valid.
                        queryDom = "id_colonia = '" & datosCliente(0) & "', id_coloniasucursal='" & datosCliente(1) & "', "
                    Else
                        queryDom = ""
                    End If
                Else
                    queryDom = "id_colonia = '" & EscaparSql(Trim(id_colonia)) & "',  id_coloniasucursal='" & EscaparSql(id_coloniasucursal) & "',"
                End If
            Else
                identCP = ""
                datosCol = ""
                queryDom = ""
            End If
            sql = " insert into cliente set  ID_CLIENTEREMOTO = '0', " & _
                " nombre = '" & EscaparSql(Trim(nombre)) & "', " & _
                " apellido = '" & EscaparSql(Trim(apellido)) & "', " & _
                " calle = '" & EscaparSql(Trim(calle)) & "', " & _
                " numero =  '" & EscaparSql(Trim(numero)) & "'," & _
                " interior =  '" & EscaparSql(Trim(num_interior)) & "'," & _
                " id_telefono = '" & datosTel(0) & "', " & _
                " id_telefonosucursal = '" & datosTel(1) & "', " & _
                " extension = '" & EscaparSql(extension) & "', " & _
                " detalles = '" & EscaparSql(Trim(detalles)) & "', " & _
                " comentario='" & EscaparSql(Trim(comentario)) & "', " & _
                " email = '" & EscaparSql(Trim(email)) & "', " & queryDom & _
                " fechaalta = now(), " & _
                " id_sucursal = '" & ModuloVariablesGlobales.IDSucursal & "';"
            ' The client row is tagged with this terminal's branch, and id_clientesucursal mirrors
            ' it so later updates and lookups can match the id/branch pair.
            id_cliente = cnx.manipuladorDatos(sql, True)
            id_clientesucursal = ModuloVariablesGlobales.IDSucursal
            If Trim(tarjetaPuntos) <> "" Then
                retornaMonedero = AltaMonedero(Trim(tarjetaPuntos), id_cliente, id_clientesucursal, formulario)
            Else
                retornaMonedero = ""
            End If
            'Inserta el identificador del cliente a la bitacora con el status 1 = Alta
            cnx.Bitacora(id_cliente, "CLIENTE", "INSERT")

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message + " " + sql, formulario, "Alta()")
            MsgBox("No se guardó correctamente el Cliente.", , "Rosticeria Ejemplo")
        End Try
        ' Returns the card number from AltaMonedero, or "" when no card was given or the insert
        ' failed.
        Return retornaMonedero
    End Function

    Public Function ModificarCliente(ByVal conDomicilio As Boolean) As Boolean
        Dim sql, queryColestado As String
        Dim idTelefono, idTelefonoSucursal, idCP, idCPSucursal As String
        Dim datosCP, datosTel, datosCol As ArrayList
        datosTel = New ArrayList
        datosCP = New ArrayList
        datosCol = New ArrayList
        sql = ""
        queryColestado = ""
        Try
            datosTel.Clear()
            datosCP.Clear()
            datosCol.Clear()
            ' The phone is looked up or registered before the id check, so a new number is stored
            ' even when no client gets updated.
            datosTel = AltaTelefono(Trim(telefono), idSucursal, formulario)
            If datosTel.Count < 2 Then Return False
            idTelefono = datosTel(0)
            'ID de Telefono
            idTelefonoSucursal = datosTel(1)
            'ID de Sucursal donde se dio de alta el telefono

            If Trim(id_cliente) <> "" And Trim(id_clientesucursal) <> "" Then
                ' Runs only when both halves of the client key are set; with either blank nothing
                ' is updated and the function still returns True.
                If conDomicilio = True Then
                    'Da de alta el codigo postal y captura el ID y la SUCURSAL que es donde se da de alta el codigo postal
                    datosCP = AltaCP(Trim(codigopostal), idSucursal, localidad, formulario)
                    idCP = datosCP(0)
                    'ID de Codigo Postal
                    idCPSucursal = datosCP(1)
                    'ID de Sucursal donde se dio de alta el codigo postal

                    If Trim(id_colonia) = "" Then
                        'si se capturo una colonia se da de alta como nueva colonia
                        If Trim(colonia).Length > 0 Then
                            datosCol = AltaColonia(Trim(colonia), idCP, formulario, idSucursal, idCPSucursal)
                            queryColestado = "id_colonia = '" & datosCol(0) & "', id_coloniasucursal='" & datosCol(1) & "', "
                        Else
                            queryColestado = ""
                        End If
                    Else
                        queryColestado = "id_colonia = '" & EscaparSql(Trim(id_colonia)) & "',  id_coloniasucursal='" & EscaparSql(id_coloniasucursal) & "',"
                    End If
                Else
                    idCP = ""
                    idCPSucursal = ""
                    queryColestado = ""
                End If
                ' Unlike AltaCliente, the values are not trimmed here. The WHERE has no status
                ' filter, so a deactivated client can still be updated.
                sql = " update cliente set  nombre = '" & EscaparSql(Me.nombre) & "', " & _
                    " apellido = '" & EscaparSql(Me.apellido) & "', " & _
                    " id_telefono = '" & idTelefono & "', " & _
                    " id_telefonosucursal='" & idTelefonoSucursal & "', " & _
                    " calle = '" & EscaparSql(Me.calle) & "', " & _
                    " numero =  '" & EscaparSql(Me.numero) & "'," & _
                    " interior =  '" & EscaparSql(Me.num_interior) & "'," & _
                    " detalles = '" & EscaparSql(Me.detalles) & "', " & _
                    " comentario='" & EscaparSql(Me.comentario) & "', " & _
                    " email = '" & EscaparSql(Me.email) & "', " & _
                    queryColestado & _
                    " extension = '" & EscaparSql(Me.extension) & "', " & _
                    " actualizacion = now(), " & _
                    " id_sucursalactualiza ='" & ModuloVariablesGlobales.IDSucursal & "' " & _
                    " where  id_cliente = '" & EscaparSql(Trim(id_cliente)) & "' " & _
                    " and id_sucursal='" & EscaparSql(Trim(id_clientesucursal)) & "'  ; "
                cnx.manipuladorDatos(sql, False)
                'Registra en la bitacora la actualizacion del cliente
                cnx.Bitacora(id_cliente, "CLIENTE", "UPDATE")
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message + " " + sql, formulario, "Modificar()")
            MsgBox("No se guardo correctamente el Cliente.", , "Rosticeria Ejemplo")
            Return False
        End Try
        ' False is returned only for a MySqlException.
        Return True
    End Function

    Public Function BajaCliente() As Boolean
        Dim sql As String = ""
        Try
            'Si la busqueda devuelve un identificador diferente de blancos el cliente se da de baja
            If Trim(id_cliente).Length > 0 Then
                'Da de baja al cliente relacionado con el identificador.
                sql = " UPDATE CLIENTE SET " & _
                          " STATUS = 0, " & _
                          " ACTUALIZACION = NOW(), " & _
                          " ID_SUCURSALACTUALIZA = '" & ModuloVariablesGlobales.IDSucursal & "' " & _
                          " WHERE ID_CLIENTE='" & EscaparSql(Trim(id_cliente)) & "' AND ID_SUCURSAL='" & EscaparSql(Trim(id_clientesucursal)) & "' AND STATUS=1  ; "
                ' This is a soft delete: status goes to 0 and the row stays. The STATUS=1
                ' condition makes a repeated call change nothing, though a bitacora entry is still
                ' written. A blank id does nothing and returns True.
                cnx.manipuladorDatos(sql, False)
                'Actualiza los datos el identificador del cliente a la bitacora con el status 0 = Baja
                cnx.Bitacora(id_cliente, "CLIENTE", "UPDATE")
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message + " " + sql, formulario, "Baja()")
            MsgBox("No se dio de baja correctamente el Cliente.", , "Rosticeria Ejemplo")
            Return False
        End Try
        Return True
    End Function

    Public Sub BusquedaCliente()
        Dim dp As MySqlDataReader
        Try
            'Realiza busqueda por identificador de Cliente, esta, debe traer el mas reciente, que su status diferente de cero
            If Trim(id_cliente).Length > 0 Then
                ' Only active clients (status=1) are returned. The inner join on the phone
                ' id/branch pair drops a client whose phone row is missing, while the left join
                ' keeps clients without a colonia. The select order fixes the GetValue indexes 0
                ' to 15 below.
                dp = cnx.consulta( _
                " select cli.id_cliente," & _
                "cli.NOMBRE , " & _
                "cli.APELLIDO , " & _
                "cli.CALLE , " & _
                "cli.NUMERO , " & _
                "t.TELEFONO , " & _
                " cli.DETALLES , " & _
                "  cli.EMAIL ,  " & _
                "cli.ID_COLONIA ," & _
                "CO.NOMBRE AS COLONIA, " & _
                " cli.INTERIOR," & _
                " cli.STATUS, " & _
                "cli.extension, " & _
                " cli.ID_SUCURSAL, " & _
                "IFNULL(cli.ID_COLONIASUCURSAL,0) ID_COLONIASUCURSAL," & _
                " cli.comentario " & _
                " from cliente cli " & _
                " inner join telefono t on (t.id_telefono=cli.id_telefono AND t.id_sucursal = cli.ID_TELEFONOSUCURSAL) " & _
                " left join colonia co on (cli.ID_COLONIA = CO.ID_COLONIA AND cli.ID_COLONIASUCURSAL = Co.id_sucursal) " & _
                " WHERE cli.id_cliente='" & EscaparSql(Trim(id_cliente)) & "' AND cli.id_sucursal='" & EscaparSql(Trim(id_clientesucursal)) & "' and cli.status=1 limit 1; ")
                ' Read runs before HasRows is checked. limpiaVariablesCliente also clears
                ' id_cliente and id_clientesucursal, so it must stay after the query has used
                ' them.
                dp.Read()
                'Limpia las variables para llenarlas con los datos encontrados en la busqueda
                limpiaVariablesCliente()
                If dp.HasRows = True Then
                    If dp.GetValue(0) IsNot DBNull.Value Then id_cliente = dp.GetValue(0)
                    If dp.GetValue(1) IsNot DBNull.Value Then nombre = dp.GetValue(1)
                    If dp.GetValue(2) IsNot DBNull.Value Then apellido = dp.GetValue(2)
                    If dp.GetValue(3) IsNot DBNull.Value Then calle = dp.GetValue(3)
                    If dp.GetValue(4) IsNot DBNull.Value Then numero = dp.GetValue(4)
                    If dp.GetValue(5) IsNot DBNull.Value Then telefono = dp.GetValue(5)
                    If dp.GetValue(6) IsNot DBNull.Value Then detalles = dp.GetValue(6)
                    If dp.GetValue(7) IsNot DBNull.Value Then email = dp.GetValue(7)
                    If dp.GetValue(8) IsNot DBNull.Value Then id_colonia = dp.GetValue(8)
                    If dp.GetValue(9) IsNot DBNull.Value Then colonia = dp.GetValue(9)
                    If dp.GetValue(10) IsNot DBNull.Value Then num_interior = dp.GetValue(10)
                    If dp.GetValue(11) IsNot DBNull.Value Then status = dp.GetValue(11)
                    If dp.GetValue(12) IsNot DBNull.Value Then extension = dp.GetValue(12)
                    If dp.GetValue(13) IsNot DBNull.Value Then id_clientesucursal = dp.GetValue(13)
                    If dp.GetValue(14) IsNot DBNull.Value Then id_coloniasucursal = dp.GetValue(14)
                    If dp.GetValue(15) IsNot DBNull.Value Then comentario = dp.GetValue(15)

                    'Demostramos que el cliente tiene una Colonia asociada
                    If Trim(id_colonia) <> "" Then
                        encontroColonia = True
                    End If
                    encontro = True
                Else
                    limpiaVariablesCliente()
                End If
                dp.Close()
                cnx.Desconectar()
                'si encontro Colonia
                If encontroColonia = True And Trim(id_colonia) <> "" Then
                    BuscarCP()
                    horaCierreSucursal = HorarioCierreSucursal()
                ElseIf encontroColonia = False Then
                    'si no encontro Codigo postal el horario de cierre de sucursal debe ser el de la sucursal del CLIENTE
                    idSucursal = ModuloVariablesGlobales.IDSucursal
                    horaCierreSucursal = HorarioCierreSucursal()
                End If
            Else
                limpiaVariablesCliente()
            End If
        Catch ex As Exception
            ' Any exception here is only logged, with no message shown, and the fields keep
            ' whatever state they had reached.
            cnx.Desconectar()
            cnx.Log(ex.Message, "ClassCliente", "BusquedaCliente()")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the client fields. codigopostal becomes "0" rather than blank and idSucursal returns
    ''' to this terminal's branch. tarjetaPuntos and formulario are not touched.
    ''' </summary>
    Public Sub limpiaVariablesCliente()
        id_cliente = ""
        id_clientesucursal = ""
        nombre = ""
        apellido = ""
        calle = ""
        numero = ""
        telefono = ""
        detalles = ""
        email = ""
        id_colonia = ""
        id_coloniasucursal = ""
        colonia = ""
        codigopostal = "0"
        num_interior = ""
        status = 0
        extension = ""
        localidad = 0
        encontro = False
        encontroColonia = False
        idSucursal = ModuloVariablesGlobales.IDSucursal
        horaCierreSucursal = ""
        comentario = ""
    End Sub

    Public Sub BuscarCP()
        Dim dp As MySqlDataReader
        Try
            If id_colonia.Length > 0 Then
                ' A CP row is referenced by the pair of its id and the branch that registered it,
                ' and a colonia by its id and its own branch. Both joins and the WHERE therefore
                ' match on the pair, never on the id alone.
                dp = cnx.consulta("SELECT CP.CP, CP.ID_CIUDAD, CP.ID_SUCURSAL, " & _
                                  "CAST(S.HORASALIDA as CHAR(10)) FROM cp " & _
                                  " INNER JOIN COLONIA C ON (CP.ID_CP = C.ID_CP " & _
                                  "AND CP.ID_SUCURSALALTA = C.ID_CPSUCURSAL) " & _
                                  " LEFT JOIN SUCURSAL S ON (S.ID_SUCURSAL = CP.ID_SUCURSAL) " & _
                                  "WHERE  C.ID_COLONIA ='" & EscaparSql(id_colonia) & "' AND c.ID_SUCURSAL='" & EscaparSql(id_coloniasucursal) & "';")
                dp.Read()
                If dp.HasRows = True Then
                    ' Null columns fall back to CP "0", locality 1 and this terminal's branch. A
                    ' null closing time leaves horaCierreSucursal as it was, and with no row every
                    ' field keeps its previous value.
                    If dp.GetValue(0) IsNot DBNull.Value Then codigopostal = dp.GetValue(0) Else codigopostal = "0"
                    If dp.GetValue(1) IsNot DBNull.Value Then localidad = dp.GetValue(1) Else localidad = 1 ' localidad por default de sistema
                    If dp.GetValue(2) IsNot DBNull.Value Then idSucursal = dp.GetValue(2) Else idSucursal = ModuloVariablesGlobales.IDSucursal ' Sucursal a la que pertenece el cliente
                    If dp.GetValue(3) IsNot DBNull.Value Then horaCierreSucursal = dp.GetValue(3) ' Hora de Cierre
                End If
                dp.Close()
                cnx.Desconectar()
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, "ClassCliente", "BuscarCP()")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the closing time of idSucursal, only for an active branch, and both stores and returns
    ''' it. On an exception the previous value is returned.
    ''' </summary>
    Public Function HorarioCierreSucursal() As String
        Try
            'Busca horario de cierre de sucursal por Id_sucursal
            horaCierreSucursal = cnx.DevolverCAMPO("ClassVenta - HorarioCierreSucursal()", "SELECT CAST(HORASALIDA as CHAR(10)) AS CIERRE FROM sucursal WHERE id_sucursal='" & idSucursal & "' AND status=1 limit 1;")
        Catch ex As Exception
            cnx.Desconectar()
        End Try
        Return horaCierreSucursal
    End Function

    ''' <summary>
    ''' Values are escaped for use inside single-quoted SQL literals. Nothing becomes "" so unset
    ''' fields can still be concatenated.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(valor)
    End Function

End Class
