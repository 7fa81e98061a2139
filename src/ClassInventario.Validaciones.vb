' Checks that inventory screens run before letting a user continue, plus code that expands an
' article or promotion into the rows whose stock will be deducted. The compras and VentasSinRuta
' checks query through cnx and return True when a blocking record exists, optionally showing an
' alert. The fn checks return True when the user may continue. ArticulosDescuentoInventario and
' InventarioPromocion share the fields dCANTIDADTOTAL, iID_ARTICULO and sNombreArticulo and the
' tables articuloInventario and articulosPromocion. A promotion first fills articulosPromocion,
' then sends each row through ArticulosDescuentoInventario in promo mode, so the expanded lines
' collect in articuloInventario before the grid is bound once.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class ClassInventario
    ''' <summary>
    ''' Returns True when the branch has at least one ventainterna row with status 1 and surtido 0
    ''' as selling branch. The check only runs for branches listed as active in
    ''' sucursalhorariooperacion; any other branch returns False without querying ventainterna.
    ''' </summary>
    Public Function comprasPendientes(ByVal formulario As String, ByVal idSucursal As Integer, Optional mostrarMsj As Boolean = True) As Boolean
        Dim bandera As Boolean = False
        Dim TienesComprasPendientes As Boolean = False
        Dim dtSucursalesComprasPendientes As New DataTable("sucursales")
        Dim bandera2 As Boolean = False

        Try
            dtSucursalesComprasPendientes.Rows.Clear()
            ' The result table replaces the empty one created above, and its rows become the set
            ' of branch ids that are subject to this check.
            dtSucursalesComprasPendientes = cnx.DataTable("select id_sucursal from sucursalhorariooperacion where status=1;")
            For Each dr As DataRow In dtSucursalesComprasPendientes.Rows
                ' dr.Item(0) is an Object, so this is a late-bound comparison against the Integer
                ' id. Exit For stops at the first match.
                If idSucursal = dr.Item(0) Then
                    bandera2 = True
                    Exit For
                End If
            Next

            If bandera2 = True Then
                ' LIMIT 1 is enough because only the presence of a row matters. The Boolean from
                ' devolverRegistro is taken directly as "has pending purchases".
                TienesComprasPendientes = cnx.devolverRegistro(formulario,
                "select id_ventainterna from ventainterna where id_sucursalventa='" & idSucursal & "' and status=1 and surtido=0 limit 1;")
                If TienesComprasPendientes Then
                    bandera = True
                Else
                    bandera = False
                End If

                ' The alert needs both a pending record and mostrarMsj, so callers that pass False
                ' get the same result silently.
                If bandera And mostrarMsj Then
                    ShowMessage.ShowMsg("TIENE COMPRAS PENDIENTES POR ACEPTAR", ShowMsgImage.Alert)
                End If
                Return bandera
            Else
                Return False
            End If

        Catch ex As Exception
            ' The error is logged under the caller's form name, and False is returned. An
            ' exception therefore reads the same as "nothing pending".
            cnx.Log(ex.Message, formulario, "pararOperaciones()")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds rows (id, quantity, name) to articuloInventario for one sold article. A composite
    ''' article that is not produced is replaced by its components, each scaled by cantidad. Any
    ''' other article is added as a single row. In promo mode the table setup and grid binding are
    ''' skipped, because InventarioPromocion does both around its loop.
    ''' </summary>
    Public Sub ArticulosDescuentoInventario(ByVal idArticulo As String, ByVal cantidad As Decimal, ByVal grid As DataGridView, Optional promo As Boolean = False)
        Try
            Dim compuesto As Integer
            Dim produccion As Integer
            Dim articulosCompuesto(,) As String
            ' Outside promo mode the table is prepared with
            ' CrearArticuloDescuentoInventario(False) before each single article.
            ' InventarioPromocion calls it with True once instead.
            If promo = False Then
                Me.CrearArticuloDescuentoInventario(False)
            End If

            ' These fields are set before the lookup so that the single-row branches below add the
            ' caller's id and quantity unchanged.
            Me.dCANTIDADTOTAL = cantidad
            Me.iID_ARTICULO = idArticulo

            ' A Nothing id becomes an empty string before escaping, so the query is still built
            ' and simply matches no article.
            Dim idArticuloConsulta As String = If(idArticulo Is Nothing, "", MySqlHelper.EscapeString(idArticulo))
            Dim lector_compuesto As MySqlDataReader = Me.cnx.consulta("SELECT compuesto, produccion,nombre FROM articulo WHERE id_articulo='" & idArticuloConsulta & "' and status=1;")
            Me.sNombreArticulo = ""
            ' If several rows came back, the last one would win. If the article is missing or
            ' inactive, compuesto and produccion keep their default 0 and the name stays "", so
            ' the article falls to the plain single-row branch.
            Do While lector_compuesto.Read
                compuesto = lector_compuesto.GetValue(0)
                produccion = lector_compuesto.GetValue(1)
                Me.sNombreArticulo = lector_compuesto.GetValue(2)
            Loop
            lector_compuesto.Close()
            Me.cnx.Desconectar()

            ' Only composite articles with produccion 0 are broken into components. A composite
            ' with produccion 1 is deducted as itself.
            If compuesto = 1 And produccion = 0 Then

                ' Lists the active compuestodetalle components of the article, with each
                ' component's per-unit quantity and name, ordered by component name.
                Dim lector_articulos_compuesto As MySqlDataReader = Me.cnx.consulta(" SELECT cd.id_articulo,  cd.cantidad, a2.nombre, a2.compuesto,a2.venta, a2.produccion " &
                                                                                    "FROM articulo a " &
                                                                                    " inner join compuestodetalle cd on (cd.id_articulocompuesto = a.id_articulo) " &
                                                                                    " inner join articulo a2 on (a2.id_articulo = cd.id_articulo) " &
                                                                                    " where a.id_articulo='" & idArticuloConsulta & "' and cd.status=1 /*and a2.venta=0*/ order by a2.nombre;")
                Dim indice As Integer = 0
                ' The array is 3 x (indice+1), with the component index in the second dimension.
                ' ReDim Preserve can only grow the last dimension, so that dimension must be the
                ' one that grows per row.
                ReDim articulosCompuesto(2, indice)
                Do While lector_articulos_compuesto.Read
                    ReDim Preserve articulosCompuesto(2, indice)
                    articulosCompuesto(0, indice) = lector_articulos_compuesto.GetValue(0)
                    ' The quantity is scaled by the units sold. For example, cantidad 3 and a
                    ' component quantity of 0.5 store 1.5. The value is kept as a String in the
                    ' array.
                    articulosCompuesto(1, indice) = cantidad * lector_articulos_compuesto.GetValue(1)
                    articulosCompuesto(2, indice) = lector_articulos_compuesto.GetValue(2)
                    indice += 1
                Loop
                lector_articulos_compuesto.Close()
                Me.cnx.Desconectar()

                ' Only indice filled columns are read. With no component rows the loop runs zero
                ' times and nothing is added for this article. The shared fields are left holding
                ' the last component's values.
                For i As Integer = 0 To indice - 1
                    Me.dCANTIDADTOTAL = articulosCompuesto(1, i)
                    Me.iID_ARTICULO = articulosCompuesto(0, i)
                    Me.sNombreArticulo = articulosCompuesto(2, i)
                    Me.articuloInventario.Rows.Add(Me.iID_ARTICULO, Me.dCANTIDADTOTAL, Me.sNombreArticulo)
                Next
            ElseIf compuesto = 1 And produccion = 1 Then
                Me.articuloInventario.Rows.Add(Me.iID_ARTICULO, Me.dCANTIDADTOTAL, Me.sNombreArticulo)
            Else
                Me.articuloInventario.Rows.Add(Me.iID_ARTICULO, Me.dCANTIDADTOTAL, Me.sNombreArticulo)
            End If

            ' In promo mode binding is deferred, so the grid is refreshed once after every
            ' promotion article has been added.
            If promo = False Then
                grid.DataSource = Me.articuloInventario
            End If
        Catch ex As Exception
            ' The connection is closed first, because an exception may occur while a reader is
            ' still open.
            Me.cnx.Desconectar()
            Me.cnx.Log(ex.Message, "ClassInventario", "aumentaDisminuyeInventario()")
        End Try
    End Sub
    ''' <summary>
    ''' Expands a promotion into deduction rows. Each promociondetalle article is multiplied by the
    ''' promotion quantity and then run through ArticulosDescuentoInventario in promo mode, so
    ''' composite components are also expanded. The grid is bound to articuloInventario at the end.
    ''' </summary>
    Public Sub InventarioPromocion(ByVal idPromo As String, ByVal cantidad As Decimal, ByVal grid As DataGridView)
        Try
            ' Prepares the tables once for the whole promotion. Per-article calls skip this step
            ' because they run with promo True.
            Me.CrearArticuloDescuentoInventario(True)
            Dim lector_promo = Me.cnx.consulta("SELECT ID_ARTICULO, CANTIDAD from promociondetalle where id_promocion='" & If(idPromo Is Nothing, "", MySqlHelper.EscapeString(idPromo)) & "';")
            If lector_promo.HasRows Then
                Do While lector_promo.Read
                    ' Each promotion line is scaled by the promotions sold. For example, a line
                    ' with CANTIDAD 2 and cantidad 3 adds 6. The name column is left "" at this
                    ' stage; ArticulosDescuentoInventario sets sNombreArticulo from the article
                    ' lookup for the row it adds.
                    Me.articulosPromocion.Rows.Add(lector_promo.GetValue(0), cantidad * lector_promo.GetValue(1), "")
                Loop
            End If
            lector_promo.Close()
            Me.cnx.Desconectar()

            ' The reader is closed and disconnected before this loop, because each
            ' ArticulosDescuentoInventario call opens its own queries through cnx.
            For Each r As DataRow In Me.articulosPromocion.Rows
                Me.ArticulosDescuentoInventario(r.Item(0), r.Item(1), grid, True)
            Next
            ' The grid is bound a single time, after all promotion articles have added their rows.
            grid.DataSource = Me.articuloInventario
        Catch ex As Exception
            Me.cnx.Desconectar()
            Me.cnx.Log(ex.Message, "ClassInventario", "InventarioPromocion()")
        End Try
    End Sub

    Public Sub DisminuyeInventarioSucursal()
        Dim queryInventario As String = ""
        Try
        Catch myex As MySqlException
            cnx.Desconectar()
            cnx.Log(myex.Message, "ClassInventario", "DisminuyeInventarioSucursal")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when any compra with status 3 exists for a branch whose VENTA is 0. The query
    ''' is not filtered by idSucursal.
    ''' </summary>
    Public Function comprassinrevisar(formulario As String, idSucursal As Integer, Optional mostrarMsj As Boolean = True) As Boolean
        Dim bandera As Boolean = False
        Dim TienesComprasPendientes As Boolean = False


        Try
            ' Only branch id 16 runs this check; for every other id the function returns False
            ' without querying.
            If idSucursal = 16 Then
                TienesComprasPendientes = cnx.devolverRegistro(formulario, " select ID_COMPRA " &
                                                               " FROM compra c inner join proveedor p on (c.id_proveedor = p.id_proveedor) " &
                                                               " inner join sucursal s on (s.ID_SUCURSAL = c.id_sucursal) and s.VENTA=0 and c.status=3 limit 1; ")

                If TienesComprasPendientes Then
                    bandera = True
                Else
                    bandera = False
                End If

                ' The alert is shown only when a record was found and mostrarMsj is True.
                If bandera And mostrarMsj Then
                    ShowMessage.ShowMsg("TIENE COMPRAS PENDIENTES POR REVISAR", ShowMsgImage.Alert)
                End If
            End If

            Return bandera
        Catch ex As Exception
            cnx.Log(ex.Message, formulario, "comprassinrevisar()")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same structure as comprassinrevisar, but it looks for compras with status 2. It also runs
    ''' only when idSucursal is 16 and returns False for other branches.
    ''' </summary>
    Public Function comprassinautorizar(formulario As String, idSucursal As Integer, Optional mostrarMsj As Boolean = True) As Boolean
        Dim bandera As Boolean = False
        Dim TienesComprasPendientes As Boolean = False


        Try
            If idSucursal = 16 Then
                TienesComprasPendientes = cnx.devolverRegistro(formulario, " select ID_COMPRA " &
                                                               " FROM compra c inner join proveedor p on (c.id_proveedor = p.id_proveedor) " &
                                                               " inner join sucursal s on (s.ID_SUCURSAL = c.id_sucursal) and s.VENTA=0 and c.status=2 limit 1; ")

                If TienesComprasPendientes Then
                    bandera = True
                Else
                    bandera = False
                End If

                If bandera And mostrarMsj Then
                    ShowMessage.ShowMsg("TIENE COMPRAS PENDIENTES POR AUTORIZAR", ShowMsgImage.Alert)
                End If
            End If

            Return bandera
        Catch ex As Exception
            cnx.Log(ex.Message, formulario, "comprassinautorizar()")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when at least one active selling branch has ventainterna rows from the caller's
    ''' branch that match the date filters and are not attached to any ruta with status 1 or 2. Only
    ''' ids 16, 17 and 36 are checked; any other id returns False.
    ''' </summary>
    Public Function VentasSinRuta(formulario As String, idSucursal As Integer, Optional mostrarMsj As Boolean = True) As Boolean
        Dim bandera As Boolean = False

        Try
            If idSucursal = 16 Then
                ' The query lists sucursal rows with status 1 and venta 1. Each per-source column
                ' holds the unrouted folio list or 'NO HAY VENTA'. The final AND keeps only
                ' branches whose list from source 16 is not null, because GROUP_CONCAT yields NULL
                ' when no row matches.
                Dim tienesVentasSinRuta As MySqlDataReader = cnx.consulta(" select id_sucursal,nombre, " &
                                                                            " ifnull((select group_concat( ID_VENTAINTERNA)" &
                                                                            " from ventainterna where id_sucursal=16 and status = 1" &
                                                                            " and (date(fechaalta)=   date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day)) )" &
                                                                            " and id_sucursalventa=s.id_sucursal /*)*/ " &
                                                                            " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd" &
                                                                            " on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " &
                                                                            " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL)" &
                                                                            " where (r.status=1 or r.status=2))) ,'NO HAY VENTA') as folioalmacen, " &
                                                                            " ifnull((select group_concat( ID_VENTAINTERNA)" &
                                                                            " from ventainterna where id_sucursal=17 and status = 1" &
                                                                            " and (date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day)))" &
                                                                            " and id_sucursalventa=s.id_sucursal /*)*/ " &
                                                                            " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd" &
                                                                            " on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " &
                                                                            " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL)" &
                                                                            " where (r.status=1 or r.status=2)))  ,'NO HAY VENTA') as foliocomisariato, " &
                                                                            "  ifnull((select group_concat( ID_VENTAINTERNA)" &
                                                                            " from ventainterna where id_sucursal=36 and status = 1" &
                                                                            " and (date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day)))" &
                                                                            " and id_sucursalventa=s.id_sucursal /*)*/ " &
                                                                            " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd" &
                                                                            " on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " &
                                                                            " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL)" &
                                                                            " where (r.status=1 or r.status=2)))  ,'NO HAY VENTA') as foliocomisariato  " &
                                                                            " from sucursal s where status=1 and venta=1 " &
                                                                            " /*AND ID_SUCURSAL NOT IN " &
                                                                            " (select ID_SUCURSAL from ruta r inner join rutadetalle rd on (r.id_rutasucursal = rd.id_rutasucursal and r.id_ruta = rd.id_ruta) " &
                                                                            " where r.status=1) */ " &
                                                                            " and " &
                                                                            " (select group_concat( ID_VENTAINTERNA)" &
                                                                            " from ventainterna where id_sucursal=16 and status = 1" &
                                                                            " and (date(fechaalta)=   date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day)))" &
                                                                            " and id_sucursalventa=s.id_sucursal /*)*/ " &
                                                                            " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd" &
                                                                            " on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " &
                                                                            " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL)" &
                                                                            " where (r.status=1 or r.status=2))) " &
                                                                            " is not null  ; ")

                ' Any returned row means some branch still has unrouted sales from this source.
                ' The reader is closed and the connection released before the early return.
                If tienesVentasSinRuta.HasRows Then
                    bandera = True
                    tienesVentasSinRuta.Close()
                    cnx.Desconectar()
                    Return bandera
                End If
                tienesVentasSinRuta.Close()

                cnx.Desconectar()

            ElseIf idSucursal = 17 Then


                ' Same query as the 16 branch, except that the final filter tests the list from
                ' source 17.
                Dim tienesVentasSinRuta As MySqlDataReader = cnx.consulta(" select id_sucursal,nombre, " &
                                                                            " ifnull((select group_concat( ID_VENTAINTERNA)" &
                                                                            " from ventainterna where id_sucursal=16 and status = 1" &
                                                                            " and (date(fechaalta)=   date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day)) )" &
                                                                            " and id_sucursalventa=s.id_sucursal /*)*/ " &
                                                                            " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd" &
                                                                            " on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " &
                                                                            " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL)" &
                                                                            " where (r.status=1 or r.status=2))) ,'NO HAY VENTA') as folioalmacen, " &
                                                                            " ifnull((select group_concat( ID_VENTAINTERNA)" &
                                                                            " from ventainterna where id_sucursal=17 and status = 1" &
                                                                            " and (date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day)))" &
                                                                            " and id_sucursalventa=s.id_sucursal /*)*/ " &
                                                                            " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd" &
                                                                            " on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " &
                                                                            " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL)" &
                                                                            " where (r.status=1 or r.status=2)))  ,'NO HAY VENTA') as foliocomisariato, " &
                                                                            "  ifnull((select group_concat( ID_VENTAINTERNA)" &
                                                                            " from ventainterna where id_sucursal=36 and status = 1" &
                                                                            " and (date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day)))" &
                                                                            " and id_sucursalventa=s.id_sucursal /*)*/ " &
                                                                            " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd" &
                                                                            " on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " &
                                                                            " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL)" &
                                                                            " where (r.status=1 or r.status=2)))  ,'NO HAY VENTA') as foliocomisariato  " &
                                                                            " from sucursal s where status=1 and venta=1 " &
                                                                            " /*AND ID_SUCURSAL NOT IN " &
                                                                            " (select ID_SUCURSAL from ruta r inner join rutadetalle rd on (r.id_rutasucursal = rd.id_rutasucursal and r.id_ruta = rd.id_ruta) " &
                                                                            " where r.status=1) */ " &
                                                                            " and " &
                                                                            " (select group_concat( ID_VENTAINTERNA)" &
                                                                            " from ventainterna where id_sucursal=17 and status = 1" &
                                                                            " and (date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day)))" &
                                                                            " and id_sucursalventa=s.id_sucursal /*)*/ " &
                                                                            " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd" &
                                                                            " on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " &
                                                                            " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL)" &
                                                                            " where (r.status=1 or r.status=2))) " &
                                                                            "  is not null   ; ")

                If tienesVentasSinRuta.HasRows Then
                    bandera = True
                    tienesVentasSinRuta.Close()
                    cnx.Desconectar()
                    Return bandera
                End If
                tienesVentasSinRuta.Close()

                cnx.Desconectar()

            ElseIf idSucursal = 36 Then


                ' Same query again, but the final filter tests source 36 and joins sucursal
                ' through ID_SUCURSALVENTA with venta 1.
                Dim tienesVentasSinRuta As MySqlDataReader = cnx.consulta(" select id_sucursal,nombre, " &
                                                                            " ifnull((select group_concat( ID_VENTAINTERNA)" &
                                                                            " from ventainterna where id_sucursal=16 and status = 1" &
                                                                            " and (date(fechaalta)=   date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day)) )" &
                                                                            " and id_sucursalventa=s.id_sucursal /*)*/ " &
                                                                            " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd" &
                                                                            " on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " &
                                                                            " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL)" &
                                                                            " where (r.status=1 or r.status=2))) ,'NO HAY VENTA') as folioalmacen, " &
                                                                            " ifnull((select group_concat( ID_VENTAINTERNA)" &
                                                                            " from ventainterna where id_sucursal=17 and status = 1" &
                                                                            " and (date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day)))" &
                                                                            " and id_sucursalventa=s.id_sucursal /*)*/ " &
                                                                            " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd" &
                                                                            " on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " &
                                                                            " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL)" &
                                                                            " where (r.status=1 or r.status=2)))  ,'NO HAY VENTA') as foliocomisariato, " &
                                                                            "  ifnull((select group_concat( ID_VENTAINTERNA)" &
                                                                            " from ventainterna where id_sucursal=36 and status = 1" &
                                                                            " and (date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day)))" &
                                                                            " and id_sucursalventa=s.id_sucursal /*)*/ " &
                                                                            " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd" &
                                                                            " on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " &
                                                                            " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL)" &
                                                                            " where (r.status=1 or r.status=2)))  ,'NO HAY VENTA') as foliocomisariato  " &
                                                                            " from sucursal s where status=1 and venta=1 " &
                                                                            " /*AND ID_SUCURSAL NOT IN " &
                                                                            " (select ID_SUCURSAL from ruta r inner join rutadetalle rd on (r.id_rutasucursal = rd.id_rutasucursal and r.id_ruta = rd.id_ruta) " &
                                                                            " where r.status=1) */ " &
                                                                            " and " &
                                                                            " (select group_concat( ID_VENTAINTERNA)" &
                                                                            " from ventainterna v inner join sucursal s ON s.id_sucursal = v.ID_SUCURSALVENTA where v.id_sucursal=36 and v.status = 1" &
                                                                            " and s.venta = 1 and (date(v.fechaalta)=  date(now()) or (v.status=2 and date(v.fechaalta)= date_add(date(now()), interval  - 1 day)))" &
                                                                            " and v.id_sucursalventa=s.id_sucursal /*)*/ " &
                                                                            " and v.ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd" &
                                                                            " on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " &
                                                                            " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL)" &
                                                                            " where (r.status=1 or r.status=2))) " &
                                                                            "  is not null   ; ")

                If tienesVentasSinRuta.HasRows Then
                    bandera = True
                    tienesVentasSinRuta.Close()
                    cnx.Desconectar()
                    Return bandera
                End If
                tienesVentasSinRuta.Close()

                cnx.Desconectar()

            End If
            ' False is returned when no branch matched, or when idSucursal is not 16, 17 or 36.
            Return bandera

        Catch myex As MySqlException
            ' Neither catch returns a value, so execution reaches End Function and returns the
            ' Boolean default, False.
            cnx.Log(myex.Message, formulario, "VentasSinRuta()")

        Catch ex As Exception
            cnx.Log(ex.Message, formulario, "VentasSinRuta()")
        End Try

    End Function

    '**INICIO FUNCTION DE VALIDACIONES AL REALIZAR LOS INVENTARIOS FISICOS**
    'FUNCTION PARA VALIDAR SI TIENES COMPRAS PENDIENTES POR AUTORIZAR EN EL ALMACEN**
    Public Function compraspendientesautorizar(formulario As String, idSucursal As Integer, Optional mostrarMsj As Boolean = True) As Boolean
        ' Returns True when a ventainterna row with STATUS 3 exists today for idSucursal as
        ' selling branch. Today is judged by the server's CURDATE().
        Dim bandera As Boolean = False
        Dim TienesComprasPendientes As Boolean = False

        Try
            '1° REVISAMOS QUE EXISTAN COMPRAS PENDIENTES POR AUTORIZAR EN EL ALMACEN
            TienesComprasPendientes = cnx.devolverRegistro(formulario,
            "SELECT ID_VENTAINTERNA FROM ventainterna WHERE STATUS = 3 AND ID_SUCURSALVENTA = " & idSucursal & " AND DATE(FECHAALTA) = CURDATE(); ")

            '2° SI NOS REGRESA UN DATO EN LAS VENTAS INTERNAS BLOQUEAMOS EL SISTEMA
            If TienesComprasPendientes Then
                bandera = True
            Else
                bandera = False
            End If

            ' The alert needs both a found record and mostrarMsj. The return value does not depend
            ' on the message.
            If bandera And mostrarMsj Then
                ShowMessage.ShowMsg("TIENE COMPRAS PENDIENTES POR AUTORIZAR EN ALMACEN", ShowMsgImage.Alert)
            End If
            Return bandera
        Catch ex As Exception
            cnx.Log(ex.Message, formulario, "compraspendientesautorizar()")
            Return False
        End Try
    End Function


    '**HORARIO PARA LA CAPTURA DE INVENTARIO FISICO**
    Public Function fnHorarioCapturaInventarioFisico(formulario As String) As Boolean
        ' Returns True once the database server's current time has reached the configured capture
        ' time for the current branch. The setting key is the fixed text followed by
        ' ModuloVariablesGlobales.NombreSucursal.
        Dim horaAfectacion As TimeSpan
        Dim horaactual As TimeSpan
        Dim resultado As Boolean = False

        Try

            '1° VALIDAMOS QUE SE ENCUENTRE UNA HORA DE AFECTACIÓN CORRECTA
            horaAfectacion = TimeSpan.Parse(cnx.DevolverCAMPO("ClassInventario", "SELECT VALOR FROM configuracionesauditoria WHERE CONFIGURACION = 'HORARIO CAPTURA INVENTARIO FISICO " & If(ModuloVariablesGlobales.NombreSucursal Is Nothing, "", MySqlHelper.EscapeString(ModuloVariablesGlobales.NombreSucursal)) & "';"))

            '2° VALIDAMOS QUE LA HORA DE SISTEMA LLEGUE A LA HORA CORRECTA
            horaactual = TimeSpan.Parse(cnx.DevolverCAMPO("ClassInventario", "SELECT CONCAT(TIME(NOW())) HORA;"))

            ' For example, a setting of 18:00:00 gives False at server time 17:59:59 and True from
            ' 18:00:00. If either value cannot be parsed, TimeSpan.Parse throws and the catch
            ' returns False.
            If horaactual >= horaAfectacion Then resultado = True

            Return resultado
        Catch ex As Exception
            cnx.Log(ex.Message, formulario, "fnHorarioCapturaInventarioFisico")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when capture may proceed, meaning no inventariofisico with status 2 exists
    ''' today for idsucursal. When one exists it shows a message naming nombresuc and returns False.
    ''' </summary>
    Public Function fnInventarioCapturado(formulario As String, idsucursal As Integer, nombresuc As String) As Boolean
        Try
            ' LIMIT 1 is enough because only the existence of a matching record decides the
            ' result.
            If cnx.devolverRegistro(formulario, "select id_inventariofisico from inventariofisico where id_sucursal='" & idsucursal & "' and date(fechaalta)=date(now()) and status=2 limit 1") Then
                ShowMessage.ShowMsg("Ya se a capturado el inventario diario del área: " & nombresuc)
                Return False
            End If
            Return True
        Catch ex As Exception
            cnx.Log(ex.Message, formulario, "fnInventarioCapturado()")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Applies only when the current branch is 17 and the setting is non-empty. Returns False and
    ''' names every configured active area that has no inventariomovimiento of type 20 today;
    ''' otherwise it returns True.
    ''' </summary>
    Public Function fnareasevaluarinvcomisariato(formulario As String) As Boolean
        Dim areas As String = ""
        Dim listaareas As String = ""
        Dim dtareas As New DataTable
        Try
            ' The setting holds the area ids that are placed directly into the IN (...) list
            ' below, such as 3,5.
            areas = cnx.DevolverCAMPO(formulario, "SELECT VALOR FROM configuracionesauditoria WHERE CONFIGURACION = 'AREAS EVALUAR INV COMISARIATO';")
            If areas <> "" And ModuloVariablesGlobales.IDSucursal = 17 Then
                ' The LEFT JOIN combined with IS NULL keeps only areas with no type-20 movement
                ' today. For example, with areas 3,5 where only area 5 has a movement, only area 3
                ' is returned.
                dtareas = cnx.DataTable("SELECT s.ID_SUCURSAL,s.NOMBRE
FROM sucursal s
LEFT JOIN inventariomovimiento i on i.id_sucursal = s.id_sucursal AND date(i.fechaalta) = curdate() AND i.ID_TIPOMOVIMIENTOINVENTARIO = 20
WHERE s.STATUS = 1 AND s.id_Sucursal IN (" & areas & ") AND i.ID_INVENTARIOMOVIMIENTO IS NULL;")

                ' Area names are joined with commas and no spaces, starting without a leading
                ' comma.
                If dtareas.Rows.Count > 0 Then
                    For i As Integer = 0 To dtareas.Rows.Count - 1
                        If listaareas = "" Then
                            listaareas = listaareas & dtareas.Rows(i).Item("NOMBRE")
                        Else
                            listaareas = listaareas & "," & dtareas.Rows(i).Item("NOMBRE")
                        End If
                    Next
                    ' One missing area gets the singular wording; two or more get the plural
                    ' wording.
                    If dtareas.Rows.Count = 1 Then
                        listaareas = "EL ÁREA DE " & listaareas & " NO HA REALIZADO SU CORTE."
                    Else
                        listaareas = "LAS ÁREA DE " & listaareas & " NO HAN REALIZADO SU CORTE."
                    End If
                    ShowMessage.ShowMsg(listaareas)
                    Return False
                End If
                Return True
            End If
            ' When the setting is empty or the branch is not 17, nothing is checked and the user
            ' may continue.
            Return True
        Catch ex As Exception
            cnx.Log(ex.Message, formulario, "fnInventarioCapturado()")
            Return False
        End Try
    End Function
End Class
