' Keeps per-purchase-price stock batches in compraprecioarticulo in step with inventory movements,
' and records which batch, quantity and unit price each movement used.
' MovimientoInventarioPrecioSucursal works directly against the database, reading through cnx and
' writing through cnxSucursal, and recurses across batches newest first until the quantity is
' covered. PrecioArticuloBD loads the latest batch into BDArticuloPrecioTable, and PrecioArticulo
' splits a quantity over it in memory into ArticuloPrecioTable without touching the database.
' Every method reads class fields such as iID_ARTICULO, iID_SUCURSAL and iID_COMPRAPRECIOARTICULO,
' so these must be set before calling, and the batch methods overwrite iID_COMPRAPRECIOARTICULO
' and dCANTIDADNECESARIA. The remaining methods update or insert rows in inventariomovimiento and
' inventariomovimientodetalle, keyed by source table name, source id and branch.
Imports WindowsApplication1.ModuloControlInventario
Imports MySql.Data.MySqlClient

Partial Public Class ClassInventario
#Region "Campos"
#End Region

#Region "Metodos"

    ''' <summary>
    ''' Records one inventory movement against price batches. With iMovimientoEntrada = 0 it takes
    ''' stock out of the newest batch that still has quantity and recurses with the remainder. With
    ''' any other value it inserts a single incoming price row. When bCompraInterna is set, it
    ''' instead copies the price rows of the internal sale iID_VENTAINTERNA. sTabla, iID_Tabla and
    ''' sTablaDetallePrecio add a second detail row in the caller's own table, but only when sTabla
    ''' is non-empty and iID_Tabla is positive.
    ''' </summary>
    Private Sub MovimientoInventarioPrecioSucursal(ByVal dCantidadTotal As Decimal,
           Optional ByVal sTabla As String = "", Optional ByVal iID_Tabla As Integer = 0, Optional ByVal sTablaDetallePrecio As String = "",
           Optional ByVal iMovimientoEntrada As Integer = 1, Optional ByVal FechaAlta As String = "")
        Dim reader As MySqlDataReader
        Dim IDSuc As Integer

        Dim dCompraPrecioArticulo As Decimal
        Dim dCANTIDADNECESARIA2 As Decimal = 0
        ' dCANTIDADNECESARIA is a class field, not a local. Each recursion level resets it and
        ' then overwrites it, so after the call it holds the quantity read at the deepest level.
        dCANTIDADNECESARIA = 0
        Dim strFechaAlta As String = ""

        ' The branch id falls back to IDSucursal whenever iID_SUCURSAL is zero or negative.
        If iID_SUCURSAL > 0 Then IDSuc = iID_SUCURSAL Else IDSuc = IDSucursal

        'Si se define la fechaalta, se actualiza en los movimientos
        If FechaAlta.Length > 0 Then
            ' The fragment ends with a comma so it can be spliced between other assignments inside
            ' every SET list below. Without a date, the server's now() is used.
            strFechaAlta = " fechaalta = '" & MySqlHelper.EscapeString(FechaAlta) & "', "
        Else
            strFechaAlta = " fechaalta = now(), "
        End If

        If bCompraInterna = False Then
            'Rebaja inventario fisico (Almacen)
            If iMovimientoEntrada = 0 Then
                ' The dCantidadTotal > 0 test returns at once for a zero or negative quantity.
                ' This is also the guard on each recursive call.
                If dCantidadTotal > 0.0 Then

                    ' Batches are read newest first by id, only for this article and branch and
                    ' only those with cantidad > 0. Only the first row returned is used.
                    reader = cnx.consulta(" select id_compraprecioarticulo, id_articulo, cantidad, preciounitario " &
                    " from compraprecioarticulo  where id_articulo = " & iID_ARTICULO &
                    "  and cantidad > 0 " &
                    " and id_sucursal=" & IDSuc &
                    "  order by id_compraprecioarticulo desc; ")

                    If reader.HasRows Then
                        reader.Read()
                        iID_COMPRAPRECIOARTICULO = reader.GetValue(0)
                        dCANTIDADNECESARIA = reader.GetValue(2)
                        dCompraPrecioArticulo = reader.GetValue(3)
                        ' This is the stock left in the batch after taking the full request. A
                        ' negative value means the batch cannot cover the request alone.
                        dCANTIDADNECESARIA2 = (dCANTIDADNECESARIA - dCantidadTotal)
                    Else
                        ' With no batch holding stock, the method closes the reader and returns
                        ' without writing anything, so any quantity still owed is not recorded.
                        reader.Close()
                        cnx.Desconectar()
                        Exit Sub
                    End If
                    reader.Close()
                    cnx.Desconectar()

                    ' Here the batch covers the whole request. It is reduced by dCantidadTotal,
                    ' and the detail rows carry that quantity at the batch's unit price.
                    If (dCANTIDADNECESARIA2 >= 0.0) Then
                        'Actualiza movimiento de precio
                        cnxSucursal.manipuladorDatos(" update compraprecioarticulo set cantidad = cantidad - " & dCantidadTotal &
                                       ",  actualizacion=now() " &
                                       " where id_articulo = " & iID_ARTICULO & "  " &
                                       " and id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO &
                                       "  and id_sucursal=" & IDSuc & "; ", False)

                        'inserta detalle de precio articulo
                        cnxSucursal.manipuladorDatos(" insert into inventariomovimientodetalleprecio set " &
                        " id_inventariomovimientodetalle = " & iID_DETALLESMOVIMIENTOINVENTARIO & "," &
                        " id_inventariomovimientodetallesucursal = " & IDSuc & "," &
                        " id_articulo = " & iID_ARTICULO & "," &
                        " cantidad = " & dCantidadTotal & "," &
                        " id_sucursal = " & IDSuc & "," &
                        " id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & "," &
                        " id_compraprecioarticulosucursal = " & IDSuc & "," &
                        strFechaAlta &
                        " movimientoentrada = " & iMovimientoEntrada & "," &
                        " preciounitario = " & dCompraPrecioArticulo & "  ;", False)

                        'Actualiza movimiento de precio
                        If (sTabla.Length > 0 And iID_Tabla > 0) Then
                            Dim dTotalPrecio As Decimal
                            ' The caller-table row stores the line total as unit price times
                            ' quantity, e.g. 12.50 × 3 = 37.50.
                            dTotalPrecio = dCompraPrecioArticulo * dCantidadTotal
                            'Inserta detalle
                            cnxSucursal.manipuladorDatos(" insert into " & sTablaDetallePrecio & " set " & strFechaAlta & " status = 1 , " &
                                                          " id_" & sTabla & " = " & iID_Tabla & "," &
                                                          " id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & "," &
                                                          " id_compraprecioarticulosucursal = " & IDSuc & "," &
                                                          " cantidad = " & dCantidadTotal & "," &
                                                          " preciounitario = " & dCompraPrecioArticulo & "," &
                                                          " preciototal = " & dTotalPrecio & "," &
                                                          "  id_sucursal=" & IDSuc & " ;", False)
                        End If

                    Else

                        'Actualiza movimiento de precio
                        cnxSucursal.manipuladorDatos(" update compraprecioarticulo set cantidad = cantidad - " & dCANTIDADNECESARIA &
                                       ",  actualizacion=now() " &
                                       " where id_articulo = " & iID_ARTICULO & "  " &
                                       " and id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO &
                                       "  and id_sucursal=" & IDSuc & "; ", False)

                        'inserta detalle de precio articulo
                        cnxSucursal.manipuladorDatos(" insert into inventariomovimientodetalleprecio set " &
                        " id_inventariomovimientodetalle = " & iID_DETALLESMOVIMIENTOINVENTARIO & "," &
                        " id_inventariomovimientodetallesucursal = " & IDSuc & "," &
                        " id_articulo = " & iID_ARTICULO & "," &
                        " cantidad = " & dCANTIDADNECESARIA & "," &
                        " id_sucursal = " & IDSuc & "," &
                        " id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & "," &
                        " id_compraprecioarticulosucursal = " & IDSuc & ", " &
                        strFechaAlta &
                        " movimientoentrada = " & iMovimientoEntrada & "," &
                        " preciounitario = " & dCompraPrecioArticulo & " ;", False)

                        'Actualiza movimiento de precio
                        If (sTabla.Length > 0 And iID_Tabla > 0) Then
                            'Inserta detalle
                            Dim dTotalPrecio As Decimal
                            ' Here the batch is short, so all of its remaining quantity is
                            ' consumed and priced. For example, a request of 10 against a batch
                            ' holding 4 updates the batch by −4, writes rows for 4 and then
                            ' recurses with 6.
                            dTotalPrecio = dCompraPrecioArticulo * dCANTIDADNECESARIA
                            cnxSucursal.manipuladorDatos(" insert into " & sTablaDetallePrecio & " set " & strFechaAlta & " status = 1 , " &
                                                          " id_" & sTabla & " = " & iID_Tabla & "," &
                                                          " id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & "," &
                                                          " id_compraprecioarticulosucursal = " & IDSuc & "," &
                                                          " cantidad = " & dCANTIDADNECESARIA & "," &
                                                          " preciounitario = " & dCompraPrecioArticulo & "," &
                                                          " preciototal = " & dTotalPrecio & "," &
                                                          " id_sucursal=" & IDSuc & "  ;", False)
                        End If


                        'Si existe una sucursals o quedo articulo liquidado (0) entonces
                        dCANTIDADNECESARIA2 = (dCantidadTotal - dCANTIDADNECESARIA)
                        ' The recursive call passes the same arguments with only the quantity
                        ' changed. Since the emptied batch now has cantidad 0, the next query
                        ' picks the next newest batch with stock.
                        MovimientoInventarioPrecioSucursal(dCANTIDADNECESARIA2, sTabla, iID_Tabla, sTablaDetallePrecio, iMovimientoEntrada, FechaAlta)
                    End If
                Else
                    Exit Sub
                End If
            Else
                'Guarda la cantidad Total de Producciòn
                If (dCANTIDADTOTALPRODUCCION > 0.0) Then
                    ' For an incoming movement, a positive production total replaces the quantity
                    ' passed in. The row uses the current iID_COMPRAPRECIOARTICULO and
                    ' dPRECIOUNITARIO fields and leaves compraprecioarticulo quantities unchanged.
                    dCantidadTotal = dCANTIDADTOTALPRODUCCION
                End If

                'Aumenta el Saldo de Articulo
                cnxSucursal.manipuladorDatos(" insert into inventariomovimientodetalleprecio set " &
                " id_inventariomovimientodetalle = " & iID_DETALLESMOVIMIENTOINVENTARIO & "," &
                " id_inventariomovimientodetallesucursal = " & IDSuc & "," &
                " id_articulo = " & iID_ARTICULO & "," &
                " cantidad = " & dCantidadTotal & "," &
                " id_sucursal = " & IDSuc & "," &
                " id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & "," &
                " id_compraprecioarticulosucursal = " & IDSuc & "," &
                " preciounitario = " & dPRECIOUNITARIO & ", " &
                strFechaAlta &
                " movimientoentrada = " & iMovimientoEntrada & "  ;", False)
            End If
        Else
            'Obtenemos el precio unitario y la cantidad asignados anteriormente
            reader = cnx.consulta(" select vd.id_articulo,vdp.id_ventainternadetalleprecio," &
           " vdp.cantidad,vdp.preciounitario  " &
           " from ventainternadetalleprecio vdp" &
           " inner join ventainternadetalle vd on (vd.id_ventainternadetalle = vdp.id_ventainternadetalle) " &
           " where id_ventainterna = " & iID_VENTAINTERNA & " and vd.id_sucursal = " & iID_SUCURSALVENTA & "  ")

            ' ArticuloPrecioTable receives one row per price line of the internal sale, with
            ' columns in the order article id, sale price-detail id, cantidad, preciounitario.
            CrearArticuloPrecioTable()
            If reader.HasRows Then
                While reader.Read()
                    ArticuloPrecioTable.Rows.Add(reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3))
                End While
            End If
            reader.Close()
            cnx.Desconectar()


            ' Each row becomes an incoming price detail with its own article, quantity and unit
            ' price. The batch id, however, is always the iID_COMPRAPRECIOARTICULO field, not a
            ' value from the row.
            For Each row As DataRow In ArticuloPrecioTable.Rows()
                'Decrementa el saldo del Articulo 
                cnxSucursal.manipuladorDatos(" insert into inventariomovimientodetalleprecio set " &
               " id_inventariomovimientodetalle = " & iID_DETALLESMOVIMIENTOINVENTARIO & ", " &
               " id_inventariomovimientodetallesucursal = " & IDSuc & ", " &
               " id_articulo = " & row(0) & ", " &
               " cantidad = " & row(2) & ", " &
               " id_sucursal = " & IDSuc & ", " &
               " id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & ", " &
               " id_compraprecioarticulosucursal = " & IDSuc & ", " & strFechaAlta &
               " movimientoentrada = " & iMovimientoEntrada & ", " &
               " preciounitario = " & row(3) & " " &
               " ;", False)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Loads the most recent active price batch for iID_ARTICULO, splits CantidadTotal over it with
    ''' PrecioArticulo, and appends the resulting rows to data. The column order is batch id,
    ''' article id, cantidad, preciounitario, so data must accept four values in that order. If no
    ''' active batch exists, data is left unchanged.
    ''' </summary>
    Public Sub PrecioArticuloBD(ByVal CantidadTotal As Decimal, ByVal data As DataTable)
        Dim RegPrecio As Boolean

        CrearBDArticuloPrecioTable()
        CrearArticuloPrecioTable()

        Dim reader As MySqlDataReader
        ' The branch and quantity conditions sit inside an SQL comment. Only status = 1 and the
        ' article filter apply, and limit 1 keeps only the batch with the latest fechaalta, even
        ' if its cantidad is zero.
        reader = cnx.consulta(" select id_compraprecioarticulo, id_articulo, cantidad,preciounitario" &
                          " from compraprecioarticulo  where id_articulo = " & iID_ARTICULO &
                          " /*and cantidad > 0 and id_sucursal=" & iID_SUCURSAL & "*/" &
                          " and status=1 " &
                          " order by /*id_compraprecioarticulo*/ fechaalta desc limit 1; ")
        While reader.Read()
            BDArticuloPrecioTable.Rows.Add(reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3))
            RegPrecio = True
        End While
        reader.Close()
        cnx.Desconectar()

        'Si existe el registro de precio 
        If RegPrecio = True Then

            ' PrecioArticulo reads BDArticuloPrecioTable, which was just filled above, and writes
            ' its split into ArticuloPrecioTable.
            PrecioArticulo(CantidadTotal)

            'Una vez recorrido y actualizado los precios del inventario . 
            'Obtenemos los registros de ArticuloPrecioTable y los guardamos en la tabla que se manda
            For Each row As DataRow In ArticuloPrecioTable.Rows()
                data.Rows.Add(row(0), row(1), row(2), row(3))
            Next


        End If
    End Sub

    ''' <summary>
    ''' Splits a requested quantity across the in-memory batches in BDArticuloPrecioTable, lowest
    ''' batch id first, and adds one ArticuloPrecioTable row per batch used. Only the DataTables
    ''' change. A zero or negative quantity, or no batch with stock, adds nothing.
    ''' </summary>
    Public Sub PrecioArticulo(ByVal CantidadTotal As Decimal)
        Dim dCANTIDADCLIENTE As Decimal
        dCANTIDADNECESARIA = 0.0

        'Cuando resto inventario
        If CantidadTotal > 0.0 Then
            Dim rows() As DataRow
            ' Only batches with positive stock are selected, sorted by id ascending. rows(0) is
            ' therefore the oldest batch that still has stock.
            rows = BDArticuloPrecioTable.Select("CANTIDAD>0.0000", "ID_COMPRAPRECIOARTICULO")
            If rows.Length > 0 Then
                iID_COMPRAPRECIOARTICULO = rows(0)(0)
                dCANTIDADNECESARIA = rows(0)(2)
                dCANTIDADCLIENTE = (dCANTIDADNECESARIA - CantidadTotal)

                'Stock es mayor al inventario Necesito
                If dCANTIDADCLIENTE >= 0.0 Then
                    ' Column 2 is cantidad. Lowering it in the DataRow is what lets a later Select
                    ' skip or shrink this batch.
                    rows(0)(2) = rows(0)(2) - CantidadTotal
                    'Añade Articulo
                    ArticuloPrecioTable.Rows.Add(iID_COMPRAPRECIOARTICULO, rows(0)(1), CantidadTotal, rows(0)(3))
                Else

                    ' The batch is short, so it is emptied to 0 and the rest is carried over. For
                    ' example, a request of 7 against 5 records 5 and recurses with 2. If no other
                    ' batch has stock, the 2 is not recorded.
                    rows(0)(2) = rows(0)(2) - dCANTIDADNECESARIA
                    'Añade Articulo
                    ArticuloPrecioTable.Rows.Add(iID_COMPRAPRECIOARTICULO, rows(0)(1), dCANTIDADNECESARIA, rows(0)(3))

                    dCANTIDADCLIENTE = (CantidadTotal - dCANTIDADNECESARIA)

                    ' The recursion ends when a batch covers the remainder or when the Select
                    ' finds no batch with stock.
                    PrecioArticulo(dCANTIDADCLIENTE)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns CantidadTotal to the batch iID_COMPRAPRECIOARTICULO for this article and branch,
    ''' reversing a stock deduction. A MySqlException is logged and swallowed. Other exceptions
    ''' propagate to the caller.
    ''' </summary>
    Public Sub CancelarPrecioArticulo(ByVal CantidadTotal As Decimal)
        Try
            cnx.manipuladorDatos(" update compraprecioarticulo set cantidad = cantidad + " & CantidadTotal &
                           ", actualizacion=now() " &
                           " where id_articulo = " & iID_ARTICULO & "  " &
                           " and id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO &
                           "  and id_sucursal=" & iID_SUCURSAL & "; ", False)
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "CancelarPrecioArticulo(ByVal " & CantidadTotal & " As Decimal)")
        End Try

    End Sub

    ''' <summary>
    ''' Finds the inventariomovimiento id for the given source table and id in this branch, then
    ''' stamps actualizacion and replaces detalles with sDETALLES on the matching rows. It returns
    ''' the id as a string, or "" after logging and showing a message box on a MySqlException.
    ''' </summary>
    Public Function ActualizaMovimientoInventario(ByVal Tabla As String, ByVal ID_Tabla As Integer) As String
        Dim Id As String

        Try
            Id = ""
            ' The lookup runs before the update. A Nothing table name is treated as empty in both
            ' statements, so the lookup and the update match the same rows.
            Id = cnx.DevolverCAMPO("classinventario",
                    " select id_inventariomovimiento from inventariomovimiento " &
                    " where  tabla = '" & MySqlHelper.EscapeString(If(Tabla, "")) & "' " &
                    " and id_tabla = " & ID_Tabla & " and id_sucursal = " & iID_SUCURSAL &
                    "  ;")
            cnx.manipuladorDatos(" update inventariomovimiento set  actualizacion = now(), " &
                                    " detalles = '" & MySqlHelper.EscapeString(If(sDETALLES, "")) & "' " &
                                    " where  tabla = '" & MySqlHelper.EscapeString(If(Tabla, "")) & "' " &
                                    " and id_tabla = " & ID_Tabla & " and id_sucursal = " & iID_SUCURSAL &
                                    "  ;", False)

            Return Id
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "ActualizaMovimientoInventario()")
            MsgBox(ex.Message & " :" & "ActualizaMovimientoInventario")
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Sets cantidad to the class field dCANTIDADTOTAL on this article's detail rows for the given
    ''' source table, id and branch. A MySqlException is logged and shown in a message box, not
    ''' rethrown.
    ''' </summary>
    Public Sub ActualizaDetallesMovimientoInventario(ByVal Tabla As String, ByVal ID_Tabla As Integer)
        Try

            cnx.manipuladorDatos(" update inventariomovimientodetalle set  cantidad = " & dCANTIDADTOTAL &
                                    ", actualizacion = now() " &
                                    " where  tabla = '" & MySqlHelper.EscapeString(If(Tabla, "")) & "' " &
                                    " and id_tabla = " & ID_Tabla & " and id_sucursal = " & iID_SUCURSAL &
                                    "  and id_articulo = " & iID_ARTICULO &
                                    "  ;", False)


        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "ActualizaMovimientoInventario()")
            MsgBox(ex.Message & " :" & "ActualizaDetallesMovimientoInventario")
        End Try
    End Sub

    ''' <summary>
    ''' With EsUpdate, it rewrites cantidad and status on the existing detail row that matches the
    ''' movement ID, source table, id, branch and article. Otherwise it inserts a new detail row
    ''' with those keys. The quantity always comes from dCANTIDADTOTAL.
    ''' </summary>
    Public Sub ActualizaDetallesMovimientoInventarioCompra(ByVal Tabla As String, ByVal ID_Tabla As Integer, ByVal Status As Integer, ByVal ID As Integer, ByVal EsUpdate As Boolean, Optional ByVal cantidad As Double = 0)
        Try
            If EsUpdate Then

                cnx.manipuladorDatos(" update inventariomovimientodetalle set  cantidad = " & dCANTIDADTOTAL &
                                        ", actualizacion = now(), status = " & Status &
                                        "  where  id_inventariomovimiento = " & ID & " and tabla = '" & MySqlHelper.EscapeString(If(Tabla, "")) & "' " &
                                        " and id_tabla = " & ID_Tabla & " and id_sucursal = " & iID_SUCURSAL &
                                        "  and id_articulo = " & iID_ARTICULO &
                                        "  ;", False)

            Else
                ' The insert sets tabla and id_tabla, so later calls with EsUpdate match
                ' the row through id_inventariomovimiento together with those columns.
                cnx.manipuladorDatos(" insert into inventariomovimientodetalle set " &
                            " tabla = '" & MySqlHelper.EscapeString(If(Tabla, "")) & "', id_tabla = " & ID_Tabla & "," &
                            " cantidad = '" & dCANTIDADTOTAL & "'," &
                            " id_sucursal = " & iID_SUCURSAL & "," &
                            "id_inventariomovimiento = " & ID & " ," &
                            "fechaalta = now(), status = " & Status & "," &
                            "  id_inventariomovimientosucursal = " & iID_SUCURSAL & " ," &
                           "id_articulo = " & iID_ARTICULO & " ;", False)
            End If


        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "ActualizaMovimientoInventario()")
            MsgBox(ex.Message & " :" & "ActualizaDetallesMovimientoInventario")
        End Try
    End Sub

#End Region


End Class
