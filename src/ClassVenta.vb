' Records internal sales between branches in MySQL, keeps inventory in step with them, updates the
' branch orders they fill, cancels them, and prints their tickets. Callers first set the public
' fields, then call a method; each method builds its SQL from the fields at the moment of the call
' and sends it through the shared cnx connection. Sale lines need the header's id, so
' InsertarVentaInterna runs before InsertarVentaInternaDetalle. Price rows need
' iID_VENTAINTERNADETALLE, which the caller copies from the detail method's return value.
' Inventario is one ClassInventario instance reused across calls, so values set on it by one
' method stay there for the next.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Public Class ClassVenta

    Dim cnx As ClassConexion
    ''' <summary>
    ''' Shared by the insert and cancel methods; fields such as the movement type set in
    ''' InsertarVentaInterna are still set when InsertarVentaInternaDetalle runs on the same
    ''' instance.
    ''' </summary>
    Dim Inventario As ClassInventario
    Dim funciones As New ClassFunciones

    ''' <summary>
    ''' Public state read by the SQL methods; nothing is reset between calls, so a value left from
    ''' an earlier sale is used again unless the caller sets it.
    ''' </summary>
    Public iID_ARTICULOSPRECIOSUCURSAL As Integer
    Public dPRECIOVENTA As Decimal
    Public iID_ARTICULOSUNIDADESVENTA As Integer
    Public dPAGOTOTAL As Decimal
    Public iID_ARTICULO As Integer
    Public dCANTIDAD As Decimal
    Public sUnidad As String

    Public dRango As Decimal
    Public iID_UNIDADARTICULO As Integer
    Public iID_PRECIOARTICULO As Integer
    Public iID_ARTICULODETALLE As Integer
    Public dCANTIDADENTRADA As Decimal
    Public sUNIDADNOMBRE As String
    Public dRANGOENTRADA As Decimal
    Public sUNIDADSECUNDARIANOMBRE As String

    ''' <summary>
    ''' Header and order keys: iID_SUCURSAL is the branch that owns the rows, and iID_SUCURSALVENTA
    ''' is the other branch of the sale and the branch key of the order updates.
    ''' </summary>
    Public iID_SUCURSALVENTA As Integer
    Public iID_VENTAINTERNA As Integer
    Public sDETALLE As String
    Public dPRECIOUNITARIO As Decimal
    Public dPRECIOTOTAL As Decimal
    Public iID_COMPRAPRECIOARTICULO As Integer
    Public iSUPERVISOR As Integer
    Public sIDUNICO As String
    Public dCANTIDADTOTAL As Decimal
    Public iID_PEDIDOSUCURSAL As Integer
    Public iID_VENTAINTERNADETALLE As Integer
    Public iID_PEDIDO As Integer
    Public iID_SUCURSALSURTE As Integer
    Public iID_SUCURSAL As Integer
    Public iSurtido As Integer
    Public iID_INVENTARIOMOVIMIENTO As Integer


    ''' <summary>
    ''' Kept on the instance and reused by CancelarVentaDetalle; CrearBDArticuloPrecioTable builds
    ''' its columns once and empties it on later calls.
    ''' </summary>
    Dim PrecioArticuloTable As New DataTable("PrecioArticulo")
    ''' <summary>
    ''' Written as-is into the MANANATARDE column of the sale header.
    ''' </summary>
    Public imananaTarde As Integer

    Public Sub New()
        cnx = New ClassConexion()
        Inventario = New ClassInventario()

    End Sub

    ''' <summary>
    ''' Nothing becomes an empty string, so a missing text value is stored as '' and not as NULL.
    ''' </summary>
    Private Function EscaparTexto(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(valor)
    End Function

    ''' <summary>
    ''' All four columns are strings, so the ids and amounts read into them are converted again when
    ''' CancelarVentaDetalle passes them on.
    ''' </summary>
    Private Sub CrearBDArticuloPrecioTable()
        With PrecioArticuloTable
            ' The check on ID_COMPRAPRECIOARTICULO tells the first call from later ones: the first
            ' adds the columns, later ones only drop rows left from the previous cancellation.
            If Not .Columns.Contains("ID_COMPRAPRECIOARTICULO") Then
                .Columns.Add("ID_VENTAINTERNADETALLEPRECIO", Type.GetType("System.String"))
                .Columns.Add("ID_COMPRAPRECIOARTICULO", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                .Columns.Add("PRECIOUNITARIO", Type.GetType("System.String"))
            Else
                .Rows.Clear()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the new ventainterna id, or 0 when a MySqlException is caught; other exception types
    ''' are not caught and reach the caller. Consulta is put into the SET list just before
    ''' id_usuarioventa, so it must end with a comma, e.g. "id_cliente = 4, ".
    ''' </summary>
    Public Function InsertarVentaInterna(Optional ByVal Consulta As String = "", Optional ByVal VentaInternaManual As Boolean = False, Optional ByVal Estatus As Integer = 1) As Integer
        Dim Resultado As Integer
        Dim StringPedido As String = ""
        Try

            '----Guardar Encabezado de Venta
            If iID_PEDIDO > 0 Then
                StringPedido = " foliopedido = " & iID_PEDIDO & ", id_sucursalsurte=" & iID_SUCURSALSURTE & ","
            Else
                StringPedido = " id_sucursalsurte= " & iID_SUCURSAL & ","
            End If

            ' The second argument True makes the value returned by manipuladorDatos the new sale
            ' id, which is stored in iID_VENTAINTERNA for the detail and cancel methods.
            iID_VENTAINTERNA = cnx.manipuladorDatos("insert into ventainterna set  id_sucursal = " & iID_SUCURSAL & ",  id_sucursalventa = " & iID_SUCURSALVENTA & ",  pagototal = " & dPAGOTOTAL & ",  detalle='" & EscaparTexto(sDETALLE) & "', surtido = '" & iSurtido & "', " & StringPedido & Consulta & " id_usuarioventa = " & IDUsuario & ", id_usuarioventasucursal = " & IDUsuarioSucursal & ",  traspaso = 0, fechaalta = now(), status = " & Estatus & ", MANANATARDE = " & imananaTarde & "  ; ", True)


            ' Manual sales get only the header row; no inventory movement is written and
            ' iID_INVENTARIOMOVIMIENTO keeps its old value.
            If Not VentaInternaManual Then

                'Guarda el movimiento de la venta interna en inventariomovimiento
                With Inventario
                    ' The movement type is the first active type flagged ventainterna=1; it stays
                    ' on Inventario and the detail lines later use it.
                    .iID_TIPOMOVIMIENTOINVENTARIO = cnx.DevolverCAMPO("classventa", " select id_tipomovimientoinventario  from tipomovimientoinventario where ventainterna=1 and status=1 limit 1;")
                    .iID_SUCURSAL = iID_SUCURSAL
                    ' The movement is linked to the sale through the table name VENTAINTERNA and
                    ' the sale id; CancelarVenta later finds it by the same pair.
                    iID_INVENTARIOMOVIMIENTO = .AltaMovimientoInventario("", "VENTAINTERNA", iID_VENTAINTERNA, "", Estatus, iID_SUCURSALVENTA)
                End With

            End If

            Resultado = iID_VENTAINTERNA 'Id de la venta Interna.


        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "InsertarVenta")
            MsgBox(ex.Message & " : InsertarVenta")
            Resultado = 0
        End Try

        Return Resultado
    End Function

    ''' <summary>
    ''' Writes one sale line under the header in iID_VENTAINTERNA and, unless VentaManual, records
    ''' its inventory detail and lowers stock. Returns the new line id or 0 on a MySqlException, and
    ''' does not store that id in iID_VENTAINTERNADETALLE.
    ''' </summary>
    Public Function InsertarVentaInternaDetalle(Optional ByVal VentaManual As Boolean = False, _
                                                Optional ByVal idMov As Integer = 0, _
                                                Optional ByVal idTipoMov As Integer = 0, _
                                                Optional ByVal Estatus As Integer = 1, _
                                                Optional ByVal IDCodigoBarra As String = "", _
                                                Optional ByVal IDLote As String = "") As Integer
        Dim IDLoteString As String
        Dim CodigoBarraString As String
        Dim IDVentaInternaDetalle As Integer
        Dim Resultado As Integer
        Dim Consulta As String = ""
        IDLoteString = ""
        CodigoBarraString = ""
        Try

            ' Barcode and lot go into the line only when both are given; with just one of them
            ' neither column is written, though both are still passed to the inventory call below.
            If IDCodigoBarra <> "" And IDLote <> "" Then
                CodigoBarraString = " ID_CODIGOBARRA= '" & EscaparTexto(IDCodigoBarra) & "', "
                IDLoteString = " ID_LOTE= '" & EscaparTexto(IDLote) & "', "
            End If


            ' cantidad is the quantity as entered and cantidadtotal the quantity that drives
            ' stock; the inventory call below uses only dCANTIDADTOTAL.
            Consulta = "insert into ventainternadetalle set  id_ventainterna = " & iID_VENTAINTERNA & ", " & " id_sucursal = " & iID_SUCURSAL & ",  id_ventainternasucursal = " & iID_SUCURSAL & ",  id_articulo = " & iID_ARTICULO & ",  cantidad = " & dCANTIDAD & ",  cantidadtotal = " & dCANTIDADTOTAL & ",  preciounitario='" & dPRECIOUNITARIO & "',  preciototal = " & dPRECIOTOTAL & ", " & CodigoBarraString & IDLoteString & " status = 1, fechaalta = now(); "
            IDVentaInternaDetalle = cnx.manipuladorDatos(Consulta, True)

            If Not VentaManual Then
                With Inventario

                    ' A positive idMov ties the line to an existing movement; with 0 Inventario
                    ' keeps the movement and type it already holds, e.g. those set by
                    ' InsertarVentaInterna on this same instance.
                    If idMov > 0 Then
                        .iID_INVENTARIOMOVIMIENTO = idMov
                        .iID_TIPOMOVIMIENTOINVENTARIO = idTipoMov
                    End If

                    .iID_ARTICULO = iID_ARTICULO
                    ' Both quantities on Inventario take dCANTIDADTOTAL, so for 2 boxes of 12
                    ' (dCANTIDAD = 2, dCANTIDADTOTAL = 24) stock moves by 24.
                    .dCANTIDAD = dCANTIDADTOTAL
                    .dCANTIDADTOTAL = dCANTIDADTOTAL
                    .iID_SUCURSAL = iID_SUCURSAL

                    .iPRODUCCION = 0
                    .iCONVERSION = 0


                    ' The detail must be written before stock is lowered;
                    ' ActualizaDisminuyeInventario runs after it on the same Inventario values.
                    .AltaDetallesMovimientoInventario("ventainternadetalle", IDVentaInternaDetalle, False, "ventainternadetalleprecio", "", Estatus, IDCodigoBarra, IDLote)
                    .ActualizaDisminuyeInventario()

                End With

            End If

            Resultado = IDVentaInternaDetalle 'Id de venta interna detalle.


        Catch ex As MySqlException
            ' The failing SQL text is logged with the message, unlike the other methods, to help
            ' trace the line that failed.
            cnx.Log(ex.Message & " consulta: " & Consulta, "ClassVenta", "InsertarVentaDetalle")
            MsgBox(ex.Message & " : VENTADETALLE")
            Resultado = 0
        End Try
        Return Resultado
    End Function

    ''' <summary>
    ''' Writes one price row for iID_VENTAINTERNADETALLE, which the caller must set from
    ''' InsertarVentaInternaDetalle's return value; iID_COMPRAPRECIOARTICULO names the purchase
    ''' price the quantity was taken from. Returns False when a MySqlException is caught.
    ''' </summary>
    Public Function InsertarVentaInternaDetallePrecio() As Boolean
        Dim Resultado As Boolean
        Try
            cnx.manipuladorDatos(" insert into ventainternadetalleprecio set id_sucursal = " & iID_SUCURSAL & ",  id_ventainternadetalle = " & iID_VENTAINTERNADETALLE & ",  id_ventainternadetallesucursal = " & iID_SUCURSAL & ",  id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & ",  cantidad = " & dCANTIDAD & ",  preciounitario = " & dPRECIOUNITARIO & ",  preciototal = " & dPRECIOTOTAL & ",  status = 1 ;", False)
            Resultado = True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "InsertarVentaInternaDetallePrecio")
            MsgBox(ex.Message & " : VENTADETALLEPRECIO")
            Resultado = False
        End Try
        Return Resultado
    End Function

    ''' <summary>
    ''' Marks the whole order header iID_PEDIDOSUCURSAL of branch iID_SUCURSALVENTA as supplied and
    ''' records the current IDSucursal as the updating branch.
    ''' </summary>
    Public Sub ActualizarPedido()
        Try
            cnx.manipuladorDatos(" update pedidosucursal set surtido = 1 , actualizacion=now(), fechasurtido=now(),  ID_SUCURSALACTUALIZA = " & IDSucursal & "  where  id_sucursal = " & iID_SUCURSALVENTA & "  and id_pedidosucursal = " & iID_PEDIDOSUCURSAL & "  ; ", False)
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "ActualizarPedido")
            MsgBox(ex.Message & " : ActualizarPedido")
        End Try
    End Sub

    ''' <summary>
    ''' Marks as supplied only the order lines for iID_ARTICULO that also match the supervisor flag
    ''' and the IDUNICO key; if none match, nothing changes and no error is raised.
    ''' </summary>
    Public Sub ActualizarPedidoDetalle()
        Try
            cnx.manipuladorDatos(" update pedidosucursaldetalle set surtido = 1 , actualizacion=now(),   ID_SUCURSALACTUALIZA = " & IDSucursal & "  where  id_sucursal = " & iID_SUCURSALVENTA & "  and id_pedidosucursal = " & iID_PEDIDOSUCURSAL & "  and id_articulo = " & iID_ARTICULO & " AND SUPERVISOR = " & iSUPERVISOR & " AND IDUNICO = '" & EscaparTexto(sIDUNICO) & "' ; ", False)
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "ActualizarPedidoDetalle")
            MsgBox(ex.Message & " : ActualizarPedidoDetalle")
        End Try
    End Sub

    Public Sub ActualizarSurtidoPedidoDetalleCongelado()
        'Ejecuta solo si el articulo que se está surtiendo es congelado.
        Try
            ' Unlike ActualizarPedidoDetalle this ignores iID_ARTICULO: every line of the order
            ' with the same supervisor and IDUNICO whose article has CONGELADO = 1 is marked
            ' supplied in one statement.
            cnx.manipuladorDatos("UPDATE pedidosucursaldetalle pd
INNER JOIN articulo a ON a.ID_ARTICULO = pd.ID_ARTICULO
SET SURTIDO = 1, pd.actualizacion=now(), pd.ID_SUCURSALACTUALIZA = " & IDSucursal & "
WHERE pd.ID_PEDIDOSUCURSAL = " & iID_PEDIDOSUCURSAL & " AND pd.ID_SUCURSAL = " & iID_SUCURSALVENTA & " AND pd.SUPERVISOR = " & iSUPERVISOR & " AND pd.IDUNICO = '" & EscaparTexto(sIDUNICO) & "' AND a.CONGELADO = 1;", False)
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "ActualizarPedidoDetalleCongelado")
            MsgBox(ex.Message & " : ActualizarPedidoDetalleCongelado")
        End Try
    End Sub

    ''' <summary>
    ''' Cancels by setting status 0 on the header and on the inventory movements linked with tabla
    ''' VENTAINTERNA; rows are kept. A failure is only logged, with no message box, so the caller is
    ''' not told.
    ''' </summary>
    Public Sub CancelarVenta()

        Try
            ' The header is matched on the sale id and both branch ids, so iID_SUCURSAL and
            ' iID_SUCURSALVENTA must match the values used when it was inserted.
            cnx.manipuladorDatos(" update ventainterna set status = 0, actualizacion = now(),  id_sucursalactualiza = " & IDSucursal & "  where id_ventainterna= " & iID_VENTAINTERNA & "  and id_sucursal = " & iID_SUCURSAL & "  and id_sucursalventa = " & iID_SUCURSALVENTA & "  ;", False)

            'Inventario
            With Inventario
                ' The movement detail rows and stock are not touched here; CancelarVentaDetalle
                ' handles those line by line.
                cnx.manipuladorDatos(" update inventariomovimiento set  status = 0, actualizacion = now()  where id_tabla = " & iID_VENTAINTERNA & "  and tabla = 'VENTAINTERNA'  and id_sucursal = " & iID_SUCURSAL & "  ;", False)
            End With

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "CancelarVenta")
        End Try

    End Sub

    '2017.Julio.- Cancela todos los detalles de una sola venta
    Public Sub CancelarVentaDetalle()

        Dim reader As MySqlDataReader
        Try

            ' Empties the table before reading, so only this line's price rows are cancelled.
            CrearBDArticuloPrecioTable()

            'Febrero-2020
            cnx.manipuladorDatos("update ventainternadetalle set  status = 0, actualizacion = now()  where id_ventainternadetalle = " & iID_VENTAINTERNADETALLE & "  and id_articulo = " & iID_ARTICULO & "  and id_sucursal= " & iID_SUCURSAL & ";", False)
            With Inventario
                ' Voids the inventory detail rows written for this line by
                ' AltaDetallesMovimientoInventario, found through tabla 'ventainternadetalle'.
                cnx.manipuladorDatos(" update inventariomovimientodetalle set  actualizacion = now(),  status = 0  where  tabla ='ventainternadetalle'  and id_tabla = " & iID_VENTAINTERNADETALLE & "  and id_sucursal = " & iID_SUCURSAL & "  ;", False)

                .iID_ARTICULO = iID_ARTICULO
                ' Inventario needs the article and total quantity before the price cancellations
                ' below run.
                .dCANTIDADTOTAL = dCANTIDADTOTAL
                'Los precios de la venta interna detalle.
                '(consulta de precios detalle)
                reader = cnx.consulta(" select id_ventainternadetalleprecio, id_compraprecioarticulo, cantidad, preciounitario  from ventainternadetalleprecio  where  id_ventainternadetalle= " & iID_VENTAINTERNADETALLE & "  and id_sucursal = " & iID_SUCURSAL & "  ;")
                ' Price rows are copied into the table and the reader is closed before the loop,
                ' so the cancellation calls run after the reader has been released.
                While reader.Read
                    PrecioArticuloTable.Rows.Add(reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3))
                End While
                reader.Close()
                cnx.Desconectar()

                .iID_SUCURSAL = iID_SUCURSAL
                ' One call per price row: each purchase price gets back the quantity this line
                ' took from it, e.g. 10 units from one price and 5 from another give two calls.
                For Each fila As DataRow In PrecioArticuloTable.Rows
                    .iID_COMPRAPRECIOARTICULO = fila(1)
                    .CancelarPrecioArticulo(fila(2)) 'Cancela los precios de los articulos
                Next

            End With

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "CancelarVentaDetalle")
        End Try

    End Sub

    ''' <summary>
    ''' Returns active stock rows (id, name, key, existing stock, unit) for iID_SUCURSAL, or an
    ''' empty table on a MySqlException. Consulta comes after the WHERE clause, so it must start
    ''' with AND or ORDER BY, e.g. " and a.nombre like '%pan%'".
    ''' </summary>
    Public Function DataInventario(Optional ByVal Consulta As String = "") As DataTable
        Dim Tabla As New DataTable
        Dim consult As String
        Try

            ' The commented-out join is kept in the SQL text as a comment and has no effect on the
            ' query.
            consult = "select   i.id_articulo as num, nombre, clave,   existencia, u.unidad  from  articulo a  inner join  inventario i on  (a.id_articulo = i.id_articulo)  " & "  /* inner join articulodetalle d on (d.id_articulo = a.id_articulo)  */ " & " left join unidad u on (u.id_unidad = a.id_unidad)  where i.status = 1 and  i.id_sucursal=" & iID_SUCURSAL & " " & Consulta & " ;"
            Tabla = cnx.DataTable(consult)

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "DataInventario")
            Return Tabla
        End Try
        Return Tabla
    End Function


#Region "RelacionVentaColonias"
    ''' <summary>
    ''' Links a sale to a neighbourhood (colonia) for the current IDSucursal. All values are written
    ''' as quoted strings. Returns True when the insert runs and False on any exception, which is
    ''' only logged.
    ''' </summary>
    Function ventaColonia(ByVal idVenta As String, _
                          ByVal suc As String, _
                          ByVal idCol As String, _
                          ByVal idColSuc As String) As Boolean
        Dim cadena As String

        Try
            cadena = "insert into relacionventacolonia set " & _
                     "id_sucursal='" & IDSucursal & "', " & _
                     "id_venta='" & EscaparTexto(idVenta) & "', " & _
                     "id_ventasucursal='" & EscaparTexto(suc) & "', " & _
                     "id_colonia='" & EscaparTexto(idCol) & "', " & _
                     "id_coloniasucursal='" & EscaparTexto(idColSuc) & "', " & _
                     "status=1, " & _
                     "fechaalta=now();"

            cnx.manipuladorDatos(cadena, False)

            Return True

        Catch ex As Exception
            cnx.Log(ex.Message, "classVenta", "RelacionVentaCortesia()")
            Return False
        End Try

    End Function

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs)
        Dim documento As New System.Drawing.Printing.PrintDocument
        Dim impresora As String = documento.PrinterSettings.PrinterName
    End Sub

#End Region
    ''' <summary>
    ''' Loads the sale header and its active lines into the dataset and prints the ticket on the
    ''' default printer. opcion 1 prints every line; opcion 2 adds whereCongelados to both halves of
    ''' the detail query. Returns True only when a default printer name was found; any other opcion,
    ''' an empty printer name or any exception returns False.
    ''' </summary>
    Public Function ImprimirTicketVentaInterna(ByVal ID_VENTAINTERNA As Integer, ByVal ID_SUCURSAL As Integer, Optional ByVal opcion As Integer = 1, Optional ByVal whereCongelados As String = "") As Boolean
        Dim dsVentaPublico As New DSVentasInternas
        Dim impresora As String = ""
        Dim strDetalle As String = ""
        Dim imprimir As Boolean
        Dim num_copiasCongelado, num_copiasNoCongelado As Integer

        Try
            ' The starting value of 1 is overwritten at once by the two configuration values read
            ' below.
            num_copiasCongelado = 1
            num_copiasNoCongelado = 1
            num_copiasCongelado = cnx.DevolverCAMPO("ClassVenta", "Select valor from configuracionesauditoria where configuracion = 'IMPRIMIR COPIA TICKET CONGELADOS EN VENTA INTERNA';")
            num_copiasNoCongelado = cnx.DevolverCAMPO("ClassVenta", "Select valor from configuracionesauditoria where configuracion = 'IMPRIMIR COPIA TICKET NO CONGELADOS EN VENTA INTERNA';")
            ' Branch 17 takes the article range from articulorango and every other branch from
            ' articulorangoproduccion; the ticket shows rango, or 1 when no range row joins.
            If ID_SUCURSAL = 17 Then
                strDetalle = "left join articulorango ar ON ar.ID_ARTICULO = a.ID_ARTICULO"
            Else
                strDetalle = "left join articulorangoproduccion ar ON ar.ID_ARTICULO = a.ID_ARTICULO"
            End If
            If opcion = 1 Then
                ' The header table is filled first, under the name VENTAINTERNA that the report
                ' uses; limit 1 keeps one row, and a whole pagototal such as 150.00 is shown as
                ' 150.
                cnx.DataAdapter(" SELECT vi.id_ventainterna, vi.id_ventainterna, s.nombre AS SUCURSALVENDE, s2.nombre AS SUCURSALRECIBE, CONCAT(u.nombre, ' ', u.APELLIDO) AS VENDEDOR, " & _
                                " if(mod(vi.pagototal,1) > 0,vi.pagototal,truncate(vi.pagototal,0)) as pagototal, vi.FECHAALTA" & _
                                " FROM ventainterna vi " & _
                                " inner join sucursal s2 on (s2.id_sucursal = vi.ID_SUCURSALVENTA ) " & _
                                " inner join sucursal s on (s.id_sucursal = vi.id_sucursal  ) " & _
                                " inner join usuario u on (u.id_usuario = vi.ID_USUARIOVENTA and vi.ID_USUARIOVENTASUCURSAL = u.id_sucursal) " & _
                                " where vi.ID_VENTAINTERNA = " & ID_VENTAINTERNA & " and vi.ID_SUCURSAL =" & ID_SUCURSAL & " limit 1; ").Fill(dsVentaPublico, "VENTAINTERNA")

                ' Lines with a shelf (ID_ANAQUEL) come first, sorted by shelf and
                ' ORDENCONCENTRADO, then lines without one, sorted by name. Quantities keep three
                ' decimals only when fractional: 2.5000 shows as 2.500 and 4.0000 as 4. Lines with
                ' status 0 or cantidadtotal 0 are left out.
                cnx.DataAdapter("SELECT id_ventainternadetalle,nombre,cantidadtotal,cantidad,observaciones,IFNULL(rango,1) rango FROM (" & _
                                "select vid.id_ventainternadetalle, a.nombre," & _
                                "if(mod(vid.cantidadtotal,1) > 0,truncate(vid.cantidadtotal,3),truncate(vid.cantidadtotal,0)) as cantidadtotal," & _
                                "if(mod(vid.cantidad,1) > 0,truncate(vid.cantidad,3),truncate(vid.cantidad,0)) as cantidad,v.DETALLE as observaciones,ar.rango" & _
                                " from ventainterna v" & _
                                " inner join ventainternadetalle vid on vid.ID_VENTAINTERNA = v.ID_VENTAINTERNA" & _
                                " inner join articulo a on (a.id_articulo = vid.id_articulo)" & _
                                " " & strDetalle & _
                                " where v.id_sucursal = " & ID_SUCURSAL & " and vid.status = 1 And vid.id_ventainterna = " & ID_VENTAINTERNA & " And vid.id_ventainternasucursal = " & ID_SUCURSAL & " And Not a.ID_ANAQUEL Is NULL and vid.cantidadtotal > 0 " & _
                                " order by a.ID_ANAQUEL,a.ORDENCONCENTRADO" & _
                                ") T" & _
                                " UNION ALL" & _
                                " SELECT id_ventainternadetalle,nombre,cantidadtotal,cantidad,observaciones,IFNULL(rango,1) rango FROM (" & _
                                "select vid.id_ventainternadetalle, a.nombre," & _
                                "if(mod(vid.cantidadtotal,1) > 0,truncate(vid.cantidadtotal,3),truncate(vid.cantidadtotal,0)) as cantidadtotal," & _
                                "if(mod(vid.cantidad,1) > 0,truncate(vid.cantidad,3),truncate(vid.cantidad,0)) as cantidad,v.DETALLE as observaciones,ar.rango" & _
                                " from ventainterna v" & _
                                " inner join ventainternadetalle vid on vid.ID_VENTAINTERNA = v.ID_VENTAINTERNA" & _
                                " inner join articulo a on (a.id_articulo = vid.id_articulo)" & _
                                " " & strDetalle & _
                                " where v.id_sucursal = " & ID_SUCURSAL & " and vid.status = 1 And vid.id_ventainterna = " & ID_VENTAINTERNA & " And vid.id_ventainternasucursal = " & ID_SUCURSAL & " And a.ID_ANAQUEL Is NULL and vid.cantidadtotal > 0 " & _
                                " order by a.nombre" & _
                                ") T2" & _
                               ";").Fill(dsVentaPublico, "VENTAINTERNADETALLE")

                Dim documento As New CRTicketVentasInternas

                documento.SetDataSource(dsVentaPublico)
                FormReporte.CrystalReportViewer1.ReportSource = documento
                Dim documentPrint As New System.Drawing.Printing.PrintDocument
                ' The printer is the system default printer read from a new PrintDocument; if its
                ' name is blank nothing is printed and the method returns False.
                impresora = documentPrint.PrinterSettings.PrinterName

                If Trim(impresora).Length > 0 Then
                    documento.PrintOptions.PrinterName = impresora

                    ' On the opcion 1 path branch 17 gets two copies and every other branch one.
                    If ID_SUCURSAL = 17 Then
                        documento.PrintToPrinter(1, False, 0, 0)
                        documento.PrintToPrinter(1, False, 0, 0)
                    Else
                        documento.PrintToPrinter(1, False, 0, 0)
                    End If

                End If

                documento.Refresh()
                documento.Dispose()
                dsVentaPublico.Dispose()
                documento.Close()
            Else
                ' Same queries as opcion 1 except that whereCongelados is added to both WHERE
                ' clauses, so it must start with AND.
                If opcion = 2 Then
                    cnx.DataAdapter(" SELECT vi.id_ventainterna, vi.id_ventainterna, s.nombre AS SUCURSALVENDE, s2.nombre AS SUCURSALRECIBE, CONCAT(u.nombre, ' ', u.APELLIDO) AS VENDEDOR, " & _
                                " if(mod(vi.pagototal,1) > 0,vi.pagototal,truncate(vi.pagototal,0)) as pagototal, vi.FECHAALTA" & _
                                " FROM ventainterna vi " & _
                                " inner join sucursal s2 on (s2.id_sucursal = vi.ID_SUCURSALVENTA ) " & _
                                " inner join sucursal s on (s.id_sucursal = vi.id_sucursal  ) " & _
                                " inner join usuario u on (u.id_usuario = vi.ID_USUARIOVENTA and vi.ID_USUARIOVENTASUCURSAL = u.id_sucursal) " & _
                                " where vi.ID_VENTAINTERNA = " & ID_VENTAINTERNA & " and vi.ID_SUCURSAL =" & ID_SUCURSAL & " limit 1; ").Fill(dsVentaPublico, "VENTAINTERNA")

                    cnx.DataAdapter("SELECT id_ventainternadetalle,nombre,cantidadtotal,cantidad,observaciones,IFNULL(rango,1) rango FROM (" & _
                                    "select vid.id_ventainternadetalle, a.nombre," & _
                                    "if(mod(vid.cantidadtotal,1) > 0,truncate(vid.cantidadtotal,3),truncate(vid.cantidadtotal,0)) as cantidadtotal," & _
                                    "if(mod(vid.cantidad,1) > 0,truncate(vid.cantidad,3),truncate(vid.cantidad,0)) as cantidad,v.DETALLE as observaciones,ar.rango" & _
                                    " from ventainterna v" & _
                                    " inner join ventainternadetalle vid on vid.ID_VENTAINTERNA = v.ID_VENTAINTERNA" & _
                                    " inner join articulo a on (a.id_articulo = vid.id_articulo)" & _
                                    " " & strDetalle & _
                                    " where v.id_sucursal = " & ID_SUCURSAL & " and vid.status = 1 And vid.id_ventainterna = " & ID_VENTAINTERNA & " And vid.id_ventainternasucursal = " & ID_SUCURSAL & " And Not a.ID_ANAQUEL Is NULL and vid.cantidadtotal > 0 " & _
                                    whereCongelados & _
                                    " order by a.ID_ANAQUEL,a.ORDENCONCENTRADO" & _
                                    ") T" & _
                                    " UNION ALL" & _
                                    " SELECT id_ventainternadetalle,nombre,cantidadtotal,cantidad,observaciones,IFNULL(rango,1) rango FROM (" & _
                                    "select vid.id_ventainternadetalle, a.nombre," & _
                                    "if(mod(vid.cantidadtotal,1) > 0,truncate(vid.cantidadtotal,3),truncate(vid.cantidadtotal,0)) as cantidadtotal," & _
                                    "if(mod(vid.cantidad,1) > 0,truncate(vid.cantidad,3),truncate(vid.cantidad,0)) as cantidad,v.DETALLE as observaciones,ar.rango" & _
                                    " from ventainterna v" & _
                                    " inner join ventainternadetalle vid on vid.ID_VENTAINTERNA = v.ID_VENTAINTERNA" & _
                                    " inner join articulo a on (a.id_articulo = vid.id_articulo)" & _
                                    " " & strDetalle & _
                                    " where v.id_sucursal = " & ID_SUCURSAL & " and vid.status = 1 And vid.id_ventainterna = " & ID_VENTAINTERNA & " And vid.id_ventainternasucursal = " & ID_SUCURSAL & " And a.ID_ANAQUEL Is NULL and vid.cantidadtotal > 0 " & _
                                    whereCongelados & _
                                    " order by a.nombre" & _
                                    ") T2" & _
                                   ";").Fill(dsVentaPublico, "VENTAINTERNADETALLE")

                    Dim documento As New CRTicketVentasInternas

                    documento.SetDataSource(dsVentaPublico)
                    FormReporte.CrystalReportViewer1.ReportSource = documento
                    Dim documentPrint As New System.Drawing.Printing.PrintDocument
                    impresora = documentPrint.PrinterSettings.PrinterName

                    If Trim(impresora).Length > 0 Then
                        documento.PrintOptions.PrinterName = impresora

                        ' At branch 17 the final print always runs, and an extra copy is printed
                        ' before it depending on the filter: with "AND a.CONGELADO = 1" the extra
                        ' copy prints only when num_copiasCongelado is 1, so one or two copies
                        ' come out. With "AND a.CONGELADO = 0" num_copiasNoCongelado decides in
                        ' the same way. Any other filter text, such as an empty one, always gives
                        ' two copies.
                        If ID_SUCURSAL = 17 Then
                            ' The filter is compared as exact text, so different spacing or case
                            ' counts as any other filter.
                            If whereCongelados = "AND a.CONGELADO = 1" Then
                                If num_copiasCongelado = 1 Then
                                    documento.PrintToPrinter(1, False, 0, 0)
                                End If
                            Else
                                If whereCongelados = "AND a.CONGELADO = 0" Then
                                    If num_copiasNoCongelado = 1 Then
                                        documento.PrintToPrinter(1, False, 0, 0)
                                    End If
                                Else
                                    documento.PrintToPrinter(1, False, 0, 0)
                                End If
                            End If

                            documento.PrintToPrinter(1, False, 0, 0)
                        Else
                            documento.PrintToPrinter(1, False, 0, 0)
                        End If

                    End If

                    documento.Refresh()
                    documento.Dispose()
                    dsVentaPublico.Dispose()
                    documento.Close()
                End If
            End If
            ' The result reflects only whether a printer name was found, not whether the print
            ' jobs worked; an error while printing is caught below and returns False.
            If Trim(impresora).Length > 0 Then
                imprimir = True
            Else
                imprimir = False
            End If
        Catch ex As MySqlException

            imprimir = False
        Catch ex As Exception

            imprimir = False
        End Try

        Return imprimir

    End Function

End Class
