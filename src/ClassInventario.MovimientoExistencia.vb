' Records inventory movements and keeps branch stock, lot stock, negative-stock logs, branch
' orders and production entries in step, all through SQL text sent over the shared cnx connection,
' or over cnxTransaccion for the transactional stock updates. Most methods take their filters and
' amounts from class fields such as iID_SUCURSAL, iID_ARTICULO, iID_INVENTARIOMOVIMIENTO and
' dCANTIDADTOTAL, so callers must set those fields before calling. Cancelling a movement's details
' chains into one of two price-reversal methods. Each of those reads the movement's price links
' into a local DataTable, closes the reader and disconnects, and only then sends its updates. Most
' methods catch MySQL errors, log them through cnx.Log and sometimes show a message box instead of
' rethrowing.
Imports MySql.Data.MySqlClient
Partial Public Class ClassInventario

    ''' <summary>
    ''' Soft-deletes detail rows by setting status 0, matching the source table name and record id
    ''' plus the current branch and article fields. A Nothing Tabla becomes an empty string before
    ''' escaping. Only MySqlException is caught; any other exception reaches the caller.
    ''' </summary>
    Sub BajaDetallesMovimientoInventario(Tabla As String, ID_Tabla As Integer)
        Try
            cnx.manipuladorDatos(" update inventariomovimientodetalle set  status=0, actualizacion = now()   where  tabla = '" & MySqlHelper.EscapeString(If(Tabla, "")) & "'  and id_tabla = " & ID_Tabla & " and id_sucursal = " & iID_SUCURSAL & "  and id_articulo = " & iID_ARTICULO & "  ;", False)
        Catch myex As MySqlException
            cnx.Log(myex.Message, "ClassInventario", "BajaDetallesMovimientoInventario()")
            MsgBox(myex.Message & " :BajaDetallesMovimientoInventario")
        End Try
    End Sub
    ''' <summary>
    ''' Sets status 0 on the movement header only. Its detail rows are left as they are and are
    ''' handled by CancelarMovimientoInventarioDetalle.
    ''' </summary>
    Sub CancelarMovimientoInventario()
        Try
            cnx.manipuladorDatos(" update inventariomovimiento set  status = 0,  actualizacion = now()  where  id_inventariomovimiento = " & iID_INVENTARIOMOVIMIENTO & "   and  id_sucursal = " & iID_SUCURSAL & "  ;", False)
        Catch myex As MySqlException
            cnx.Log(myex.Message, "ClassInventario", "CancelarMovimientoInventario")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassInventario", "CancelarMovimientoInventario")
        End Try

    End Sub
    ''' <summary>
    ''' Refreshes only the timestamp of the headers linked to the given source table and id, leaving
    ''' their status unchanged. Its log entries carry the CancelarMovimientoInventario label.
    ''' </summary>
    Sub ActualizarMovimientoInventarioCompra(Tabla As String, ID_Tabla As Integer)
        Try
            cnx.manipuladorDatos(" update inventariomovimiento set  actualizacion = now()  where  tabla = '" & MySqlHelper.EscapeString(If(Tabla, "")) & "'  and id_tabla = " & ID_Tabla & " and  id_sucursal = " & iID_SUCURSAL & "  ;", False)
        Catch myex As MySqlException
            cnx.Log(myex.Message, "ClassInventario", "CancelarMovimientoInventario")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassInventario", "CancelarMovimientoInventario")
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same filter as ActualizarMovimientoInventarioCompra but also sets status 0. It
    ''' cancels every header in the branch that shares Tabla and ID_Tabla, not just one.
    ''' </summary>
    Sub CancelarMovimientoInventarioCompra(Tabla As String, ID_Tabla As Integer)
        Try
            cnx.manipuladorDatos(" update inventariomovimiento set  status = 0,  actualizacion = now()  where  tabla = '" & MySqlHelper.EscapeString(If(Tabla, "")) & "'  and id_tabla = " & ID_Tabla & " and  id_sucursal = " & iID_SUCURSAL & "  ;", False)
        Catch myex As MySqlException
            cnx.Log(myex.Message, "ClassInventario", "CancelarMovimientoInventario")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassInventario", "CancelarMovimientoInventario")
        End Try

    End Sub
    ''' <summary>
    ''' The detail rows are soft-deleted first. If that update throws, the price reversal is
    ''' skipped. With True, the purchase price rows linked to the movement are disabled. With False,
    ''' the quantities the movement drew are handed back to those rows.
    ''' </summary>
    Sub CancelarMovimientoInventarioDetalle(Optional EntradaInventario As Boolean = True)
        Try
            cnx.manipuladorDatos(" update inventariomovimientodetalle set  actualizacion = now(),  status = 0  where id_inventariomovimiento = " & iID_INVENTARIOMOVIMIENTO & "  and  id_sucursal = " & iID_SUCURSAL & "  ;", False)
            If EntradaInventario Then
                CancelarCompraPrecioArticulo()
            Else
                CancelarMermaPrecioArticulo()
            End If
        Catch myex As MySqlException
            cnx.Log(myex.Message, "ClassInventario", "CancelarMovimientoInventarioDetalle")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassInventario", "CancelarMovimientoInventarioDetalle")
        End Try

    End Sub
    ''' <summary>
    ''' Reverses an outgoing movement by adding each price link's quantity back to the
    ''' compraprecioarticulo row it drew from. For example, a detail that took 3 units from price
    ''' row 17 raises row 17's cantidad by 3.
    ''' </summary>
    Sub CancelarMermaPrecioArticulo()
        Dim PrecioTable As New DataTable("PrecioTable")
        If Not PrecioTable.Columns.Contains("ID_COMPRAPRECIOARTICULO") Then
            With PrecioTable
                .Columns.Add("ID_COMPRAPRECIOARTICULO", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.String"))
            End With
        Else
            PrecioTable.Rows.Clear()
        End If

        ' The joins go from price links through details to the header and match the branch at
        ' every step, so only links of iID_INVENTARIOMOVIMIENTO in iID_SUCURSAL are read.
        Dim Reader As MySqlDataReader = cnx.consulta(" select id_compraprecioarticulo,imdp.cantidad  from inventariomovimientodetalleprecio imdp  inner join inventariomovimientodetalle imd on (imdp.id_inventariomovimientodetalle = imd.id_inventariomovimientodetalle and imdp.id_sucursal=imd.id_sucursal)  inner join inventariomovimiento im on (im.id_inventariomovimiento  = imd.id_inventariomovimiento and imd.id_sucursal = im.id_sucursal)  where im.id_inventariomovimiento = " & iID_INVENTARIOMOVIMIENTO & " and im.id_sucursal = " & iID_SUCURSAL & " ;")
        If Reader.HasRows Then
            While Reader.Read
                PrecioTable.Rows.Add(Reader.GetValue(0), Reader.GetValue(1))

            End While
        End If
        ' All rows are buffered, the reader is closed and the connection released before any
        ' update is sent through the same cnx object.
        Reader.Close()
        cnx.Desconectar()
        For Each dr As DataRow In PrecioTable.Rows
            ' Each quantity is concatenated as stored. There is no Try block here, so a failing
            ' update escapes to the caller, such as CancelarMovimientoInventarioDetalle, which
            ' logs it.
            cnx.manipuladorDatos("update compraprecioarticulo set cantidad = cantidad + " & dr.Item(1) & " ,  " & " actualizacion=now() where id_compraprecioarticulo=" & dr.Item(0) & " and id_sucursal=" & iID_SUCURSAL & "; ", False)
        Next
    End Sub
    ''' <summary>
    ''' Runs the same lookup as CancelarMermaPrecioArticulo but reads only the ids. It disables each
    ''' linked purchase price row with status 0 instead of changing its quantity.
    ''' </summary>
    Sub CancelarCompraPrecioArticulo()
        Dim PrecioTable As New DataTable("PrecioTable")
        If Not PrecioTable.Columns.Contains("ID_COMPRAPRECIOARTICULO") Then
            With PrecioTable
                .Columns.Add("ID_COMPRAPRECIOARTICULO", Type.GetType("System.String"))
            End With
        Else
            PrecioTable.Rows.Clear()
        End If

        Dim Reader As MySqlDataReader = cnx.consulta(" select id_compraprecioarticulo from inventariomovimientodetalleprecio imdp  inner join inventariomovimientodetalle imd on (imdp.id_inventariomovimientodetalle = imd.id_inventariomovimientodetalle and imdp.id_sucursal=imd.id_sucursal)  inner join inventariomovimiento im on (im.id_inventariomovimiento  = imd.id_inventariomovimiento and imd.id_sucursal = im.id_sucursal)  where im.id_inventariomovimiento = " & iID_INVENTARIOMOVIMIENTO & " and im.id_sucursal = " & iID_SUCURSAL & " ;")
        If Reader.HasRows Then
            While Reader.Read
                PrecioTable.Rows.Add(Reader.GetValue(0))

            End While
        End If
        Reader.Close()
        cnx.Desconectar()
        For Each dr As DataRow In PrecioTable.Rows
            cnx.manipuladorDatos("update compraprecioarticulo set status=0, actualizacion=now() where id_compraprecioarticulo=" & dr.Item(0) & " and id_sucursal=" & iID_SUCURSAL & "; ", False)
        Next
    End Sub

    ''' <summary>
    ''' The branch is iID_SUCURSAL when positive and otherwise the global IDSucursal. For example,
    ''' iID_SUCURSAL = 0 with IDSucursal = 4 updates branch 4. The subtraction of dCANTIDADTOTAL is
    ''' not checked against zero in the SQL, so existencia can drop below it.
    ''' </summary>
    Sub ActualizaDisminuyeInventario()
        Dim IDSuc As Integer
        Try
            If iID_SUCURSAL > 0 Then
                IDSuc = iID_SUCURSAL
            Else
                IDSuc = IDSucursal
            End If
            ' The article id is sent quoted, and MySQL compares it against the column after
            ' conversion.
            cnx.manipuladorDatos(" update inventario set existencia = existencia - " & dCANTIDADTOTAL & ",actualizacion = now()  where id_articulo = '" & iID_ARTICULO & "' and id_sucursal= " & IDSuc & " ;", True)
        Catch myex As MySqlException
            cnx.Log(myex.Message, "ClassInventario", "DisminuyeInventario")
            MsgBox(myex.Message & " :DisminuyeInventario")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors ActualizaDisminuyeInventario with the same branch fallback, but adds dCANTIDADTOTAL
    ''' to existencia.
    ''' </summary>
    Sub ActualizaAumentaInventario()
        Dim IDSuc As Integer
        Try
            If iID_SUCURSAL > 0 Then
                IDSuc = iID_SUCURSAL
            Else
                IDSuc = IDSucursal
            End If
            cnx.manipuladorDatos(" update inventario set existencia = existencia + " & dCANTIDADTOTAL & ",actualizacion = now()  where id_articulo = '" & iID_ARTICULO & "' and id_sucursal= " & IDSuc & ";", True)
        Catch myex As MySqlException
            cnx.Log(myex.Message, "ClassInventario", "AumentaInventario")
            MsgBox(myex.Message & " :AumentaInventario")
        End Try
    End Sub
    ''' <summary>
    ''' Subtracts dCANTIDADTOTAL from a lot's stock. The rows are selected by article and IDLote
    ''' alone.
    ''' </summary>
    Sub ActualizaDisminuyeInventarioLote(ByVal IDLote As Integer)
        Dim IDSuc As Integer
        Try
            If iID_SUCURSAL > 0 Then
                IDSuc = iID_SUCURSAL
            Else
                IDSuc = IDSucursal
            End If
            ' The message box shows the DisminuyeInventario label while the log uses the method's
            ' own name.
            cnx.manipuladorDatos(" update existencialote set existencia = existencia - " & dCANTIDADTOTAL & ",actualizacion = now()  where id_articulo = '" & iID_ARTICULO & "' and id_lote= " & IDLote & " ;", True)
        Catch myex As MySqlException
            cnx.Log(myex.Message, "ClassInventario", "ActualizaDisminuyeInventarioLote")
            MsgBox(myex.Message & " :DisminuyeInventario")
        End Try
    End Sub

    ''' <summary>
    ''' Adds dCANTIDADTOTAL to a lot's stock, again selecting rows by article and IDLote only.
    ''' </summary>
    Sub ActualizaAumentaInventarioLote(ByVal IDLote As Integer)
        Dim IDSuc As Integer
        Try
            If iID_SUCURSAL > 0 Then
                IDSuc = iID_SUCURSAL
            Else
                IDSuc = IDSucursal
            End If
            cnx.manipuladorDatos(" update existencialote set existencia = existencia + " & dCANTIDADTOTAL & ",actualizacion = now()  where id_articulo = '" & iID_ARTICULO & "' and id_lote= " & IDLote & ";", True)
        Catch myex As MySqlException
            cnx.Log(myex.Message, "ClassInventario", "ActualizaAumentaInventarioLote")
            MsgBox(myex.Message & " :AumentaInventario")
        End Try
    End Sub


    ''' <summary>
    ''' Same subtraction and branch fallback as ActualizaDisminuyeInventario, but sent through
    ''' cnxTransaccion. It has no Try block, so any failure reaches the caller instead of being
    ''' logged here.
    ''' </summary>
    Sub ActualizaDisminuyeInventarioTransaccion()
        Dim IDSuc As Integer
        If iID_SUCURSAL > 0 Then
            IDSuc = iID_SUCURSAL
        Else
            IDSuc = IDSucursal
        End If
        cnxTransaccion.manipuladorDatosConTransaccion(" update inventario set existencia = existencia - " & dCANTIDADTOTAL & ",actualizacion = now()  where id_articulo = '" & iID_ARTICULO & "' and id_sucursal= " & IDSuc & " ;", False)
    End Sub

    ''' <summary>
    ''' Transactional counterpart of ActualizaAumentaInventario. Like the subtraction version, it
    ''' lets exceptions propagate.
    ''' </summary>
    Sub ActualizaAumentaInventarioTransaccion()
        Dim IDSuc As Integer
        If iID_SUCURSAL > 0 Then
            IDSuc = iID_SUCURSAL
        Else
            IDSuc = IDSucursal
        End If
        cnxTransaccion.manipuladorDatosConTransaccion(" update inventario set existencia = existencia + " & dCANTIDADTOTAL & ",actualizacion = now()  where id_articulo = '" & iID_ARTICULO & "' and id_sucursal= " & IDSuc & ";", False)
    End Sub

    ''' <summary>
    ''' Logs that a movement used more than was in stock: dEXISTENCIA is stored as the existing
    ''' amount and dCANTIDAD as the amount used, together with the escaped sDETALLES and the current
    ''' user, branch and movement. It returns False only when a MySqlException is thrown.
    ''' </summary>
    Function AltaInventarioNegativo() As Boolean

        Try
            cnx.manipuladorDatos(" insert into inventarionegativo set  id_usuario = '" & IDUsuario & "', articulo = '" & iID_ARTICULO & "',  existente= '" & dEXISTENCIA & "', utilizado='" & dCANTIDAD & "', observaciones='" & MySqlHelper.EscapeString(If(sDETALLES, "")) & "', id_sucursal='" & IDSucursal & "',  fechaalta = now(), actualizacion = now(),  id_inventariomovimiento = '" & iID_INVENTARIOMOVIMIENTO & "' ;", False)


        Catch myex As MySqlException
            cnx.Log(myex.Message, "ClassInventario", "InventarioNegativo")
            MsgBox(myex.Message & " :InventarioNegativo")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Inserts an order from the global IDSucursal to iID_SUCURSAL, which is stored as
    ''' id_sucursalpedido. The value manipuladorDatos returns with True is kept in
    ''' iID_PEDIDOSUCURSAL and returned. A MySQL error returns 0.
    ''' </summary>
    Function AltaPedido() As Integer
        Try
            iID_PEDIDOSUCURSAL = cnx.manipuladorDatos(" insert into pedidosucursal set  id_sucursal = " & IDSucursal & ",   fechaalta=now(),  id_usuario=" & IDUsuario & ",  status = 1,  actualizacion = now(),  id_sucursalpedido = " & iID_SUCURSAL & "  ;", True)
            Return iID_PEDIDOSUCURSAL
        Catch myex As MySqlException
            cnx.Log(myex.Message, "ClassInventario", "Procedimiento")
            MsgBox(myex.Message & " :Procedimiento")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Status 2 marks the movement as filled. The ids are sent quoted. It returns True whenever no
    ''' MySqlException is thrown, even if no row matched.
    ''' </summary>
    Function SurtirInventarioMovimiento() As Boolean
        Try
            cnx.manipuladorDatos(" update inventariomovimiento set status = 2, actualizacion = now() where id_inventariomovimiento = '" & iID_INVENTARIOMOVIMIENTO & "'  and id_sucursal = '" & iID_SUCURSAL & "';", False)
            Return True
        Catch myex As MySqlException
            cnx.Log(myex.Message, "ClassInventario", "SurtirInventarioMovimiento")
            MsgBox(myex.Message & " :SurtirInventarioMovimiento")
            Return False
        End Try
    End Function


    'produccion

    'Guardar Produccion

    Function GuardarProduccion(ByVal Extra As Integer) As Integer
        Dim ID As Integer

        Try
            ' Stores dCANTIDAD as total along with dRango and the caller's Extra, and returns the
            ' value from manipuladorDatos as the new id. Any exception is logged without a message
            ' box and gives 0.
            ID = cnx.manipuladorDatos(" insert into produccion  set  id_sucursal = " & iID_SUCURSAL & ",  id_articulo = " & iID_ARTICULO & ",  id_usuario = " & ModuloVariablesGlobales.IDUsuario & ",  id_usuariosucursal = " & ModuloVariablesGlobales.IDUsuarioSucursal & ",  total = " & dCANTIDAD & ",  rango = " & dRango & ",  fechaalta = now(), status = 1, extra = " & Extra & " ; ", True)

            Return ID

        Catch ex As Exception
            cnx.Log(ex.Message, "ClassInventario", "GuardarProduccion")
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Safe to call repeatedly: the ID_ARTICULO check stops the columns being added twice, which
    ''' would throw a duplicate-name error. Every column is string-typed, so numeric values must be
    ''' converted when read.
    ''' </summary>
    Sub CrearDataTableArticulo()
        If ArticuloTable.Columns.Contains("ID_ARTICULO") Then
            Exit Sub
        End If
        With ArticuloTable
            .Columns.Add("ID_COMPUESTODETALLE", Type.GetType("System.String"))
            .Columns.Add("ID_ARTICULOCOMPUESTO", Type.GetType("System.String"))
            .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
            .Columns.Add("NOMBRE", Type.GetType("System.String"))
            .Columns.Add("CANTIDAD", Type.GetType("System.String"))
            .Columns.Add("UNIDAD", Type.GetType("System.String"))
            .Columns.Add("COSTO", Type.GetType("System.String"))
            .Columns.Add("COMPUESTO", Type.GetType("System.String"))
        End With
    End Sub

    ''' <summary>
    ''' Gives CompuestosTable the same eight string columns as ArticuloTable, with the same guard
    ''' against adding them twice.
    ''' </summary>
    Sub CrearDataTableCompuestos()
        If CompuestosTable.Columns.Contains("ID_ARTICULO") Then
            Exit Sub
        End If
        With CompuestosTable
            .Columns.Add("ID_COMPUESTODETALLE", Type.GetType("System.String"))
            .Columns.Add("ID_ARTICULOCOMPUESTO", Type.GetType("System.String"))
            .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
            .Columns.Add("NOMBRE", Type.GetType("System.String"))
            .Columns.Add("CANTIDAD", Type.GetType("System.String"))
            .Columns.Add("UNIDAD", Type.GetType("System.String"))
            .Columns.Add("COSTO", Type.GetType("System.String"))
            .Columns.Add("COMPUESTO", Type.GetType("System.String"))
        End With
    End Sub

End Class
