' Builds SQL for purchase reports and writes branch orders, with every failure logged through
' cnx.Log instead of being raised. ConsultaComprasSucursales only assembles and returns a pivot
' query string, leaving execution to the caller. mostrarDetallesdeComprasSucursales runs its own
' query and fills a grid. The order methods take most of their values from shared variables, not
' parameters. AltaPedido stores the new order id in iID_PEDIDOSUCURSAL, and the detail and update
' methods read that id afterwards, so AltaPedido must run before them.
Imports WindowsApplication1.ModuloVariablesGlobales
Imports System.Data
Imports MySql.Data.MySqlClient

Partial Public Class ClassInventario


    ''' <summary>
    ''' Walks every day from fechainicio to fechaFin inclusive and adds two columns per branch for
    ''' each day: purchased quantity, and amount as quantity times unit price. A three-day range
    ''' gives six day columns plus TOTAL and TOTALEFECTIVO. Returns "" when the dates are reversed
    ''' or anything throws.
    ''' </summary>
    Public Function ConsultaComprasSucursales(fechainicio As String, fechaFin As String, idProveedor As String, Optional todos As Boolean = False) As String

        Dim selectgroup2 As String = "" ' para vas concatenando las consultas
        Dim fecha, fechaactual As Date
        Dim fechat As String = ""
        Dim salida As String = ""
        Dim subtotal1 As String = ""
        Dim subtotal2 As String = ""
        Dim signo1, SIGNO2 As String
        signo1 = ""
        SIGNO2 = ""
        Try
            ' A Nothing provider becomes an empty string before escaping.
            Dim proveedorSql As String = MySqlHelper.EscapeString(If(idProveedor, ""))
            ' Convert.ToDateTime throws on unparseable text, which lands in the Catch and yields
            ' "".
            If Convert.ToDateTime(fechainicio) <= Convert.ToDateTime(fechaFin) Then
                fecha = Convert.ToDateTime(fechainicio)
                fechaactual = Convert.ToDateTime(fechaFin)
                Do While fecha <= fechaactual
                    ' fechat serves as the column alias, the user variable name and the day
                    ' filter, so all three stay in step.
                    fechat = funciones.ConvertirFechaaMysql(Convert.ToString(fecha))


                    If todos = False Then
                        ' Keeps two decimals only when the sum has a fraction. On a day with no
                        ' purchases, sum is NULL and the truncate yields NULL. The subquery is
                        ' correlated to the outer sucursal row through s.id_sucursal.
                        selectgroup2 = selectgroup2 & ", @'" & fechat & "':=  (select if(mod(ifnull(sum(cd.cantidadtotal),0),1) > 0,truncate(sum(cd.cantidadtotal),2),truncate(sum(cd.cantidadtotal),0)) as cantidad  from compra c " &
                                " inner join compradetalle cd on (cd.id_compra=c.id_compra and cd.id_comprasucursal=c.id_sucursal) " &
                                " where c.status = 1 And cd.status = 1 And c.ID_PROVEEDOR ='" & proveedorSql & "' " &
                                " and date(c.fechaalta)='" & fechat & "' and c.id_sucursal=s.id_sucursal) as '" & fechat & "'"

                        ' The "$" prefix separates the amount column and variable from the
                        ' quantity one for the same day.
                        selectgroup2 = selectgroup2 & ", @'$" & fechat & "':=  (select if(mod(ifnull(sum(cd.cantidadtotal*cd.preciounitario),0),1) > 0,truncate(sum(cd.cantidadtotal*cd.preciounitario),2),truncate(sum(cd.cantidadtotal*cd.preciounitario),0)) as cantidad  from compra c " &
                               " inner join compradetalle cd on (cd.id_compra=c.id_compra and cd.id_comprasucursal=c.id_sucursal) " &
                               " where c.status = 1 And cd.status = 1 And c.ID_PROVEEDOR ='" & proveedorSql & "' " &
                               " and date(c.fechaalta)='" & fechat & "' and c.id_sucursal=s.id_sucursal) as '$" & fechat & "'"
                    Else
                        selectgroup2 = selectgroup2 & ", @'" & fechat & "':=  (select if(mod(ifnull(sum(cd.cantidadtotal),0),1) > 0,truncate(sum(cd.cantidadtotal),2),truncate(sum(cd.cantidadtotal),0)) as cantidad  from compra c " &
                            " inner join compradetalle cd on (cd.id_compra=c.id_compra and cd.id_comprasucursal=c.id_sucursal) " &
                            " inner join proveedor p on (p.id_proveedor=c.id_proveedor) " &
                            " where c.status = 1 And cd.status = 1 /*And c.ID_PROVEEDOR ='" & proveedorSql & "'*/ " &
                            " and p.status=1 and p.proveedorsucursal=1 and p.insumo=1 " &
                            " and date(c.fechaalta)='" & fechat & "' and c.id_sucursal=s.id_sucursal) as '" & fechat & "'"

                        selectgroup2 = selectgroup2 & ", @'$" & fechat & "':=  (select if(mod(ifnull(sum(cd.cantidadtotal*cd.preciounitario),0),1) > 0,truncate(sum(cd.cantidadtotal*cd.preciounitario),2),truncate(sum(cd.cantidadtotal*cd.preciounitario),0)) as cantidad  from compra c " &
                               " inner join compradetalle cd on (cd.id_compra=c.id_compra and cd.id_comprasucursal=c.id_sucursal) " &
                                " inner join proveedor p on (p.id_proveedor=c.id_proveedor) " &
                               " where c.status = 1 And cd.status = 1 /*And c.ID_PROVEEDOR ='" & proveedorSql & "'*/ " &
                               " and p.status=1 and p.proveedorsucursal=1 and p.insumo=1 " &
                               " and date(c.fechaalta)='" & fechat & "' and c.id_sucursal=s.id_sucursal) as '$" & fechat & "'"
                    End If


                    ' The separator stays empty on the first day, so the sum has no leading "+",
                    ' and stays " + " once set.
                    If subtotal1.Length > 0 Then
                        signo1 = "  + "
                    End If
                    If subtotal2.Length > 0 Then
                        SIGNO2 = " + "
                    End If
                    ' Maps the NULL of a day without purchases to 0 so the running sum never turns
                    ' NULL.
                    subtotal1 = subtotal1 & signo1 & " if(@'" & fechat & "' is null, 0,  @'" & fechat & "')"
                    subtotal2 = subtotal2 & SIGNO2 & " if(@'$" & fechat & "' is null, 0,  @'$" & fechat & "')"

                    fecha = fecha.AddDays(1)
                Loop
                If subtotal1.Length > 0 Then
                    ' The day sum is repeated three times: in mod, truncate 2 and truncate 0. A
                    ' fractional total is wrapped in concat, so it comes back as text. The TOTAL
                    ' columns read variables assigned earlier in the same select list, which is
                    ' why they are appended after the day columns.
                    subtotal1 = ", @total := if(mod(" & subtotal1 & ",1) > 0, concat(truncate(" & subtotal1 & ",2),''),truncate(" & subtotal1 & ",0))  as TOTAL "
                End If
                If subtotal2.Length > 0 Then
                    subtotal2 = ", @totalefectivo := if(mod(" & subtotal2 & ",1) > 0, concat(truncate(" & subtotal2 & ",2),''),truncate(" & subtotal2 & ",0))  as TOTALEFECTIVO "
                End If
                ' Produces one row per branch with status=1 and venta=1.
                salida = " select s.id_sucursal as NUM,s.nombre as SUCURSAL " & selectgroup2 & subtotal1 & subtotal2 & " from sucursal s " &
                " where s.status=1 and s.venta=1;"
            Else
                ' Warns the user and returns an empty query instead of raising.
                ShowMessage.ShowMsg("LA FECHA INICIAL NO PUEDE SER MAYOR A LA FINAL." & vbNewLine &
                                     "SELECCIONE CORRECTAMENTE LAS FECHAS POR FAVOR", ShowMsgImage.Critical)
                salida = ""
            End If
        Catch ex As Exception
            salida = ""
            cnx.Log(ex.Message, "ClassInventario", "ConsultaInventarioNuevo()")
        End Try
        Return salida
    End Function

    ''' <summary>
    ''' Lists purchase detail lines whose date falls between fecha1 and fecha2 inclusive. Only
    ''' active sales branches and active proveedorsucursal/insumo providers are included, ordered by
    ''' branch then date. Blank sucursal or proveedor means no filter on it.
    ''' </summary>
    Public Sub mostrarDetallesdeComprasSucursales(grid As DataGridView, fecha1 As String, fecha2 As String, Optional sucursal As String = "", Optional proveedor As String = "")
        Dim dr As MySqlDataReader
        Dim query1, queryhaving As String
        queryhaving = ""
        query1 = ""
        Try

            If Trim(sucursal).Length > 0 Then
                ' Both filter values are trimmed and escaped before being embedded in the query.
                queryhaving = " and s.id_sucursal='" & MySqlHelper.EscapeString(Trim(sucursal)) & "' "
            End If
            If Trim(proveedor).Length > 0 Then
                query1 = " and p.id_proveedor='" & MySqlHelper.EscapeString(Trim(proveedor)) & "' "
            End If

            ' The grid is cleared before querying, so a failed query leaves it empty.
            grid.Rows.Clear()
            dr = cnx.consulta("select a.nombre as ARTICULO,cd.cantidadtotal AS CANTIDAD,cd.preciounitario AS PRECIO,cd.IMPORTE,c.FECHAALTA as FECHA,s.nombre as SUCURSAL,p.nombre as PROVEEDOR,c.id_compra,c.id_sucursal as id_comprasucursal,cd.id_compradetalle,cd.id_sucursal as id_compradetallesucursal,cd.id_articulo, cd.cantidadtotal AS cantidadanterior,cd.preciounitario AS precioanterior from compra c " &
                           "inner join compradetalle cd on (cd.id_compra=c.id_compra and cd.id_comprasucursal=c.id_sucursal) inner join articulo a on (a.id_articulo=cd.id_articulo) inner join sucursal s on (s.id_sucursal=c.id_sucursal) inner join proveedor p on (p.id_proveedor=c.id_proveedor) where s.venta=1 and s.status=1 and p.status=1 and p.PROVEEDORSUCURSAL=1 and p.insumo=1 " & queryhaving & query1 & "and date(c.fechaalta) between date('" & MySqlHelper.EscapeString(If(fecha1, "")) & "') and date('" & MySqlHelper.EscapeString(If(fecha2, "")) & "') order by s.nombre,c.fechaalta asc;")
            If dr.HasRows Then
                Do While dr.Read
                    ' The leading Nothing fills the grid's first column. The 14 query columns
                    ' follow in select order, and the last two repeat CANTIDAD and PRECIO.
                    grid.Rows.Add(Nothing, dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7), dr.GetValue(8), dr.GetValue(9), dr.GetValue(10), dr.GetValue(11), dr.GetValue(12), dr.GetValue(13))
                Loop
            End If
            ' The reader is closed and the connection released before the grid columns are
            ' touched.
            dr.Close()
            cnx.Desconectar()

            With grid
                ' These column names must exist in the grid. A missing one throws after the rows
                ' are loaded, and the Catch only logs it.
                .Columns("id_compra").Visible = False
                .Columns("id_comprasucursal").Visible = False
                .Columns("id_compradetalle").Visible = False
                .Columns("id_compradetallesucursal").Visible = False
                .Columns("id_articulo").Visible = False
                .Columns("cantidadanterior").Visible = False
                .Columns("precioanterior").Visible = False
            End With


        Catch ex As Exception
            cnx.Log(ex.Message, "ClassInventario", "mostrarDetallesdeComprasSucursales()")

        End Try
    End Sub

    ''' <summary>
    ''' Inserts an order header from the shared branch, user and target-branch variables. Whatever
    ''' cnx.manipuladorDatos returns with True is stored in iID_PEDIDOSUCURSAL for the later detail
    ''' calls. On MySqlException it returns 0 and leaves the previous iID_PEDIDOSUCURSAL untouched.
    ''' </summary>
    Public Function AltaPedido(iEnviado As Integer, Optional extra As Integer = 0) As Integer
        Try
            ' extra is written as a quoted literal, while the other values are written unquoted.
            iID_PEDIDOSUCURSAL = cnx.manipuladorDatos(" insert into pedidosucursal set  id_sucursal = " & idSucPedido & ",   fechaalta=now(),  enviado = " & iEnviado & ",  id_usuario=" & IDUsuario & ",  id_usuariosucursal=" & IDUsuarioSucursal & ",  id_sucursalpedido = " & iID_sucursalpedido & ",  extra='" & extra & "',  status = 1  ;", True)
            Return iID_PEDIDOSUCURSAL
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario-AltaPedido()", "Procedimiento")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Adds one article line to the order in iID_PEDIDOSUCURSAL, so AltaPedido must have set that
    ''' id first. Both id_pedidosucursalsucursal and id_sucursal take idSucPedido.
    ''' </summary>
    Public Sub AltaPedidoDetalle(iEnviado As Integer)
        Try
            cnx.manipuladorDatos(" insert into pedidosucursaldetalle set id_pedidosucursal =  " & iID_PEDIDOSUCURSAL & ",  id_pedidosucursalsucursal = " & idSucPedido & ",  id_articulo =" & iID_ARTICULO & ",  cantidad = " & dCANTIDAD & ",  cantidadsugerida = " & dCantidadSugerida & ",  unidad = '" & MySqlHelper.EscapeString(If(sUnidad, "")) & "',  fechaalta = now(), id_sucursal = " & idSucPedido & ", enviado = " & iEnviado & ",  rango = " & dRango & ",  total = " & dCANTIDADTOTAL & "  ;", False)
        Catch ex As MySqlException
            ' The connection is dropped and the error logged but not rethrown, so the caller
            ' cannot tell the insert failed.
            cnx.Desconectar()
            cnx.Log(ex.Message, "ClassInventario-AltaPedidoDetalle()", ":AltaPedidoDetalle()")
        End Try
    End Sub

    ''' <summary>
    ''' Updates the line matched by order id, IDSucursal and article, stamping ACTUALIZACION from
    ''' fechaHora and ID_SUCURSALACTUALIZA from IDSucursal.
    ''' </summary>
    Public Sub ActualizarPedidoDetalle(iEnviado As Integer)
        Try
            cnx.manipuladorDatos(" UPDATE PEDIDOSUCURSALDETALLE SET CANTIDAD = " & dCANTIDAD & ",  UNIDAD = '" & MySqlHelper.EscapeString(If(sUnidad, "")) & "',  ACTUALIZACION = '" & funciones.ConvertirFechaHoraaMysql(fechaHora) & "', ENVIADO = " & iEnviado & ",  RANGO = " & dRango & ",  TOTAL = " & dCANTIDADTOTAL & ",  ID_SUCURSALACTUALIZA = '" & IDSucursal & "'  WHERE  ID_PEDIDOSUCURSAL =  " & iID_PEDIDOSUCURSAL & " AND  ID_SUCURSAL =  " & IDSucursal & "  AND ID_ARTICULO =" & iID_ARTICULO & "  ;", False)
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, "ClassInventario", ":AltaPedidoDetalle()")
        End Try
    End Sub

    ''' <summary>
    ''' Updates only the header's timestamp, sent flag and updating branch; the flag defaults to 0
    ''' when no argument is given.
    ''' </summary>
    Public Sub ActualizarPedido(Optional iEnviando As Integer = 0)
        Try
            cnx.manipuladorDatos(" UPDATE PEDIDOSUCURSAL SET  ACTUALIZACION = '" & funciones.ConvertirFechaHoraaMysql(fechaHora) & "',  ENVIADO = " & iEnviando & ",   ID_SUCURSALACTUALIZA = '" & IDSucursal & "'  WHERE ID_PEDIDOSUCURSAL= " & iID_PEDIDOSUCURSAL & "  and ID_SUCURSAL = " & IDSucursal & "  ;", False)
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, "ClassInventario", "ActualizarPedidoDetalle")
        End Try
    End Sub

End Class
