' Records one inventory movement detail for an article in a branch and attaches purchase-price
' information to it. AltaDetallesMovimientoInventarioSucursal inserts the detail row and keeps its
' returned id in iID_DETALLESMOVIMIENTOINVENTARIO. It then looks up the movement type and hands
' the quantity on as an output (flag 0) or an input (flag 1). MovimientoInventarioPrecio consumes
' purchase-price lots in id order for outputs, records a single priced row for inputs, and copies
' price rows of an internal sale for internal purchases. All of them read shared class fields such
' as iID_ARTICULO, dCANTIDAD and iID_COMPRAPRECIOARTICULO, so callers must set those first.
Imports MySql.Data.MySqlClient
Imports WindowsApplication1.ModuloVariablesGlobales
Imports System.Data.SqlClient
Imports System.Data
Partial Public Class ClassInventario

    ''' <summary>
    ''' Builds each optional column as a fragment ending in ", " so it can sit before the date
    ''' fragment, which is always last and has no trailing comma. Empty strings and a zero ID_Tabla
    ''' leave their column out of the insert.
    ''' </summary>
    Public Sub AltaDetallesMovimientoInventarioSucursal(Optional Tabla As String = "", Optional ID_Tabla As Integer = 0, Optional ProduccionConversion As Boolean = False, Optional TablaDetallePrecio As String = "", Optional FechaAlta As String = "", Optional Estatus As Integer = 1, Optional IDCodigoBarra As String = "", Optional IDLote As String = "")
        Dim sql As String
        Dim iIDSucursal As Integer
        Dim sql3 As String
        Dim STabla As String
        Dim SID As String
        sql = ""
        STabla = ""
        SID = ""

        If Tabla <> "" Then
            STabla = " tabla= '" & MySqlHelper.EscapeString(Tabla) & "', "
        End If
        If ID_Tabla <> 0 Then
            SID = " id_tabla = '" & ID_Tabla & "', "
        End If
        ' A positive iID_SUCURSAL takes priority; otherwise IDSucursal is used. The chosen value
        ' fills both id_sucursal and id_inventariomovimientosucursal.
        If iID_SUCURSAL > 0 Then
            iIDSucursal = iID_SUCURSAL
        Else
            iIDSucursal = IDSucursal
        End If
        ' IDCodigoBarra and IDLote are overwritten with their SQL fragments. From here on they no
        ' longer hold the raw values.
        If IDCodigoBarra <> "" Then
            IDCodigoBarra = " id_codigobarra = '" & MySqlHelper.EscapeString(IDCodigoBarra) & "', "
        End If
        If IDLote <> "" Then
            IDLote = " ID_Lote = '" & MySqlHelper.EscapeString(IDLote) & "', "
        End If
        ' A given FechaAlta is written to both fechaalta and actualizacion. Without one, the
        ' server's now() is used for both.
        If FechaAlta.Length > 0 Then
            sql = " fechaalta = '" & MySqlHelper.EscapeString(FechaAlta) & "'  ,actualizacion = '" & MySqlHelper.EscapeString(FechaAlta) & "'"
        Else
            sql = " fechaalta = now(), actualizacion = now() "
        End If
        ' sql still holds the date fragment at this point and is appended last before being
        ' replaced by the full statement. Putting any fragment after it would leave a dangling
        ' comma.
        sql = " insert into inventariomovimientodetalle set  id_sucursal = '" & iIDSucursal & "', " & _
              " id_inventariomovimiento = '" & iID_INVENTARIOMOVIMIENTO & "', " & _
              " id_inventariomovimientosucursal = '" & iIDSucursal & "'," & _
              " id_articulo = '" & iID_ARTICULO & "', " & _
              " cantidad = " & dCANTIDAD & ", " & _
              " produccion = " & iPRODUCCION & ", " & _
              " conversion = " & iCONVERSION & ", " & _
              " status = " & Estatus & ", " & _
              IDCodigoBarra & _
              IDLote & _
              STabla & _
              SID & _
              sql & " ;"
        ' The value returned by manipuladorDatos with True is kept as the detail id, which every
        ' price row written afterwards references. This insert must therefore run before any price
        ' call.
        iID_DETALLESMOVIMIENTOINVENTARIO = cnxSucursal.manipuladorDatos(sql, True)
        ' BUSCO QUE TIPO DE MOVIMIENTO ES PARA HACER LAS OPERACIONES DE ENTRADA O SALIDA.
        sql3 = cnx.DevolverCAMPO("classinventario", " select tipooperacion from tipomovimientoinventario where " & _
                            " id_tipomovimientoinventario = " & iID_TIPOMOVIMIENTOINVENTARIO & " ;")  ' SI ES SALIDA HAGO LO SIGUIENTE

        ' Pricing happens when the movement type was found or when the caller forces it with
        ' ProduccionConversion.
        If Not sql3 Is DBNull.Value Or ProduccionConversion Then

            ' Operation type 2, or a forced production/conversion, is passed on with movement flag
            ' 0 (output). Any other type is passed on with flag 1 (input).
            If sql3 = 2 Or ProduccionConversion Then ' SI ES TIPO SALIDA
                MovimientoInventarioPrecioSucursal(dCANTIDAD, Tabla, ID_Tabla, TablaDetallePrecio, 0, FechaAlta)

            Else ' SI ES ENTRADA
                MovimientoInventarioPrecioSucursal(dCANTIDAD, Tabla, ID_Tabla, TablaDetallePrecio, 1, FechaAlta)

            End If

        End If

    End Sub

    ''' <summary>
    ''' For outputs (flag 0), the quantity is taken from the lowest-id compraprecioarticulo lot of
    ''' this article and branch that still has stock. If the lot is short, the method calls itself
    ''' for the remainder. For example, needing 5 from a lot holding 3 takes all 3, then recurses
    ''' with 2. Because the emptied lot now has cantidad 0, the "cantidad &gt; 0" filter skips it on
    ''' the next pass.
    ''' </summary>
    Private Sub MovimientoInventarioPrecio(ByVal dCantidadTotal As Decimal, Optional sTabla As String = "", Optional iID_Tabla As Integer = 0, Optional sTablaDetallePrecio As String = "", Optional iMovimientoEntrada As Integer = 1, Optional FechaAlta As String = "")
        Dim Rs As MySqlDataReader
        Dim SDCantidadDiferencia As Decimal
        Dim SDPreciounitarioSalida As Decimal
        Dim iIDSucursal As Integer
        Dim FechaAltaSQL As String = ""
        Dim bHayLote As Boolean = False

        Dim SDPrecioTotal As Decimal
        SDCantidadDiferencia = 0
        ' dCANTIDADNECESARIA is a class field. It is reset here and overwritten on every recursive
        ' call, so it only means the current lot's stock within one pass.
        dCANTIDADNECESARIA = 0

        If iID_SUCURSAL > 0 Then
            iIDSucursal = iID_SUCURSAL
        Else
            iIDSucursal = IDSucursal
        End If
        ' The fragment ends with ", " because it is always followed by another column in the
        ' inserts below.
        If FechaAlta.Length > 0 Then
            FechaAltaSQL = " fechaalta = '" & MySqlHelper.EscapeString(FechaAlta) & "', "
        Else
            FechaAltaSQL = " fechaalta = now(), "
        End If
        Try
            ' bCompraInterna selects between the normal sale/purchase path and the
            ' internal-purchase path further down.
            If bCompraInterna = False Then    ' SI ES VENTA O DEVOLUCION HAGO LO SIGUIENTE
                If iMovimientoEntrada = 0 Then
                    If dCantidadTotal > 0 Then
                        Rs = cnx.consulta(" select id_compraprecioarticulo, id_articulo, cantidad, preciounitario  from compraprecioarticulo  where id_articulo = " & iID_ARTICULO & " " & _
                                          " and cantidad > 0 " & _
                                          " and id_sucursal=" & iIDSucursal & " " & _
                                          " order by id_compraprecioarticulo; ")
                        ' Only the first row is read, i.e. the oldest lot by id.
                        If Rs.HasRows Then 'SI REGRESO RENGLONES
                            Rs.Read()
                            bHayLote = True
                            iID_COMPRAPRECIOARTICULO = Rs.GetValue(0)
                            dCANTIDADNECESARIA = Rs.GetValue(2)
                            SDPreciounitarioSalida = Rs.GetValue(3)
                            SDCantidadDiferencia = dCANTIDADNECESARIA - dCantidadTotal
                        End If
                        Rs.Close()
                        cnx.Desconectar()
                        ' When no lot has stock, the method returns without writing anything. Any
                        ' quantity still outstanding at that point is left without a price row.
                        If Not bHayLote Then
                            Exit Sub
                        End If
                        ' A difference of zero or more means this lot covers everything. For
                        ' example, a lot of 8 with 5 needed leaves 3 in the lot and records 5 at
                        ' its unit price.
                        If SDCantidadDiferencia >= 0 Then    'SI LA CANTIDAD NECESARIA SALE TOTALMENTE DE ESTE PRECIO
                            cnx.manipuladorDatos(" update compraprecioarticulo set cantidad = cantidad - " & dCantidadTotal & ", " & _
                                                 " actualizacion=now() " & _
                                                 " where id_articulo = " & iID_ARTICULO & _
                                                 "   and id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & _
                                                 "  and id_sucursal=" & iIDSucursal & "; ", False)

                            ' AGREGO LA INFORMACION DEL PRECIO CON QUE SE REALIZO LA VENTA
                            cnx.manipuladorDatos(" insert into inventariomovimientodetalleprecio set  id_inventariomovimientodetalle = " & iID_DETALLESMOVIMIENTOINVENTARIO & ", " & _
                                                    " id_inventariomovimientodetallesucursal = " & iIDSucursal & ", " & _
                                                    " id_articulo = " & iID_ARTICULO & ", " & _
                                                    " cantidad = " & dCantidadTotal & ", " & _
                                                    " id_sucursal = " & iIDSucursal & ", " & _
                                                    " id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & ", " & _
                                                    " id_compraprecioarticulosucursal = " & iIDSucursal & ", " & _
                                                    FechaAltaSQL & _
                                                    " movimientoentrada = " & iMovimientoEntrada & ", " & _
                                                    " preciounitario = " & SDPreciounitarioSalida & "  ;", False)
                            ' The extra row in the caller's detail-price table is written only
                            ' when both a table name and a positive id are given. The column name
                            ' is formed as "id_" plus the table name.
                            If sTabla.Length > 0 And iID_Tabla > 0 Then
                                SDPrecioTotal = SDPreciounitarioSalida * dCantidadTotal
                                cnx.manipuladorDatos(" insert into " & CitarIdentificador(sTablaDetallePrecio) & " set " & FechaAltaSQL & " status = 1 ,  " & CitarIdentificador("id_" & sTabla) & " = " & iID_Tabla & ", " & _
                                                     " id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & ", " & _
                                                     " id_compraprecioarticulosucursal = " & iIDSucursal & ", " & _
                                                     " cantidad = " & dCantidadTotal & ", " & _
                                                     " preciounitario = " & SDPreciounitarioSalida & ", " & _
                                                     " preciototal = " & SDPrecioTotal & ", " & _
                                                     "  id_sucursal=" & iIDSucursal & " ;", False)
                            End If
                        Else    'SI LA CANTIDAD NECESARIA NO SALE TOTALMENTE DE ESTE PRECIO
                            ' The whole remaining stock of the lot is consumed here, so the lot
                            ' ends at zero.
                            cnx.manipuladorDatos(" update compraprecioarticulo set cantidad = cantidad - " & dCANTIDADNECESARIA & ", " & _
                                                 " actualizacion=now() " & _
                                                 " where id_articulo = " & iID_ARTICULO & _
                                                 "   and id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & _
                                                 "  and id_sucursal=" & iIDSucursal & "; ", False)

                            ' AGREGO LA INFORMACION DEL PRECIO CON QUE SE REALIZO LA VENTA
                            cnx.manipuladorDatos(" insert into inventariomovimientodetalleprecio set  id_inventariomovimientodetalle = " & iID_DETALLESMOVIMIENTOINVENTARIO & ", " & _
                                                    " id_inventariomovimientodetallesucursal = " & iIDSucursal & ", " & _
                                                    " id_articulo = " & iID_ARTICULO & ", " & _
                                                    " cantidad = " & dCANTIDADNECESARIA & ", " & _
                                                    " id_sucursal = " & iIDSucursal & ", " & _
                                                    " id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & ", " & _
                                                    " id_compraprecioarticulosucursal = " & iIDSucursal & ", " & _
                                                    FechaAltaSQL & _
                                                    " movimientoentrada = " & iMovimientoEntrada & ", " & _
                                                    " preciounitario = " & SDPreciounitarioSalida & " ;", False)

                            If sTabla.Length > 0 And iID_Tabla > 0 Then
                                SDPrecioTotal = SDPreciounitarioSalida * dCANTIDADNECESARIA
                                cnx.manipuladorDatos(" insert into " & CitarIdentificador(sTablaDetallePrecio) & " set " & FechaAltaSQL & " status = 1 ,  " & CitarIdentificador("id_" & sTabla) & " = " & iID_Tabla & ", " & _
                                                     " id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & ", " & _
                                                     " id_compraprecioarticulosucursal = " & iIDSucursal & ", " & _
                                                     " cantidad = " & dCANTIDADNECESARIA & ", " & _
                                                     " preciounitario = " & SDPreciounitarioSalida & ", " & _
                                                     " preciototal = " & SDPrecioTotal & ", " & _
                                                     " id_sucursal=" & iIDSucursal & "  ;", False)
                            End If
                            ' The remainder is computed as needed minus taken and priced against
                            ' the next lot on the recursive call. The same table and date settings
                            ' are passed through.
                            SDCantidadDiferencia = dCantidadTotal - dCANTIDADNECESARIA
                            MovimientoInventarioPrecio(SDCantidadDiferencia, sTabla, iID_Tabla, sTablaDetallePrecio, iMovimientoEntrada, FechaAlta)
                        End If
                    Else

                        ' A zero or negative quantity ends the recursion.
                        Exit Sub
                    End If
                Else    'LA CANTIDAD VIENE DE UNA COMPRA
                    ' For inputs, a positive dCANTIDADTOTALPRODUCCION replaces the passed
                    ' quantity. The unit price and lot id come from the fields dPRECIOUNITARIO and
                    ' iID_COMPRAPRECIOARTICULO rather than from a lookup.
                    Dim CanFinDetallePrecio As Decimal
                    If dCANTIDADTOTALPRODUCCION > 0 Then
                        CanFinDetallePrecio = dCANTIDADTOTALPRODUCCION
                    Else
                        CanFinDetallePrecio = dCantidadTotal
                    End If

                    cnx.manipuladorDatos(" insert into inventariomovimientodetalleprecio set  id_inventariomovimientodetalle = " & iID_DETALLESMOVIMIENTOINVENTARIO & ", " & _
                                        " id_inventariomovimientodetallesucursal = " & iIDSucursal & ", " & _
                                        " id_articulo = " & iID_ARTICULO & ", " & _
                                        " cantidad = " & CanFinDetallePrecio & ", " & _
                                        " id_sucursal = " & iIDSucursal & ", " & _
                                        " id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & ", " & _
                                        " id_compraprecioarticulosucursal = " & iIDSucursal & ", " & _
                                        " preciounitario = " & dPRECIOUNITARIO & ", " & _
                                        FechaAltaSQL & _
                                        " movimientoentrada = " & iMovimientoEntrada & "  ;", False)

                End If
            Else
                'BUSCO EL PRECIO PARA HACER LA COMPRA EN VENTAINTERNADETALLEPRECIO
                Rs = cnx.consulta(" select vd.id_articulo,vdp.id_ventainternadetalleprecio, vdp.cantidad,vdp.preciounitario  " & _
                                                 " from ventainternadetalleprecio vdp inner join ventainternadetalle vd on (vd.id_ventainternadetalle = vdp.id_ventainternadetalle) " & _
                                                " where id_ventainterna = " & iID_VENTAINTERNA & _
                                                " and vd.id_sucursal = " & iID_SUCURSALVENTA & "  ")
                ' Rows of the internal sale are first copied into ArticuloPrecioTable. Column 0 is
                ' the article, 2 the quantity and 3 the unit price.
                CrearArticuloPrecioTable()
                If Rs.HasRows Then 'SI REGRESO RENGLONES
                    While Rs.Read
                        ArticuloPrecioTable.Rows.Add(Rs.GetValue(0), Rs.GetValue(1), Rs.GetValue(2), Rs.GetValue(3))
                    End While
                End If
                ' The reader is drained and closed, and the connection released, before any insert
                ' runs. That way no write is issued while the reader is still open.
                Rs.Close()

                cnx.Desconectar()

                Dim rowMovimiento As DataRow
                ' One price row is written per price row of the internal sale. Each uses that
                ' row's article, quantity and unit price, but the same iID_COMPRAPRECIOARTICULO
                ' for all of them.
                For Each rowMovimiento In ArticuloPrecioTable.Rows
                    cnx.manipuladorDatos(" insert into inventariomovimientodetalleprecio set " & _
                                            " id_inventariomovimientodetalle = " & iID_DETALLESMOVIMIENTOINVENTARIO & ", " & _
                                            " id_inventariomovimientodetallesucursal = " & iIDSucursal & ", " & _
                                            " id_articulo = " & rowMovimiento(0) & ", " & _
                                            " cantidad = " & rowMovimiento(2) & ", " & _
                                            " id_sucursal = " & iIDSucursal & ", " & _
                                            " id_compraprecioarticulo = " & iID_COMPRAPRECIOARTICULO & ", " & _
                                            " id_compraprecioarticulosucursal = " & iIDSucursal & ", " & FechaAltaSQL & _
                                            " movimientoentrada = " & iMovimientoEntrada & ", " & _
                                            " preciounitario = " & rowMovimiento(3) & " " & _
                                            " ;", False)


                Next rowMovimiento
                Exit Sub
            End If


        Catch ex As MySqlException
            ' Errors are only logged with the quantity being priced. Writes that already ran,
            ' including those from earlier recursion levels, stay in place, and the caller is not
            ' told.
            cnx.Log(ex.Message, "ClassInventario", "MovimientoInventarioPrecio(" & dCantidadTotal & ")")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassInventario", "MovimientoInventarioPrecio(" & dCantidadTotal & ")")
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a name in backticks and doubles any backtick inside it. For example, "a`b" becomes
    ''' "`a``b`", so the name is read as a single identifier.
    ''' </summary>
    Private Shared Function CitarIdentificador(ByVal nombre As String) As String
        Return "`" & nombre.Replace("`", "``") & "`"
    End Function
End Class
