Imports MySql.Data.MySqlClient
Partial Public Class ClassInventario

    'conexion

    'campos de tabla
    'Variables Temporales

#Region "Funciones para Producción"

    'Desarrollo: Produccion
    'Descripcion: Funcion principal, se manda llamar cuando se da click en el boton "Producir"
    Public Function Producir(ByVal IdArticulo As Integer, ByVal Cantidad As Decimal, ByVal IDInventarioMovimiento As Integer, ByVal IDArtBase As Integer) As Decimal
        ' Producir returns the summed cost of the components needed for Cantidad units of
        ' IdArticulo. It first calls GuardarProduccion and AltaMovimientoInventario, then scales
        ' each recipe line, prices it through EsCompuesto and calls
        ' AltaDetallesMovimientoInventario for every component except IDArtBase. Any exception is
        ' logged and 0 is returned, so a zero result can also mean failure.
        Dim IdMovInv As Integer
        Dim idProd As String = ""
        Try
            Dim cl As Integer
            Dim dr As MySqlDataReader
            Dim CostoTotal As Decimal = 0
            Dim ProduccionTable As DataTable
            ' All three columns are typed String, so quantities and costs are converted when they
            ' are multiplied and summed below.
            ProduccionTable = New DataTable("ProduccionTable")
            If Not ProduccionTable.Columns.Contains("ID_ARTICULO") Then
                With ProduccionTable
                    .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                    .Columns.Add("PRECIO", Type.GetType("System.String"))
                End With
            Else
                ProduccionTable.Rows.Clear()
            End If
            ' DevolverIDproduccion also stores the same id in iID_PRODUCCION, and a database error
            ' there yields 0.
            iID_TIPOMOVIMIENTOINVENTARIO = DevolverIDproduccion()
            ' When the article has a linked article in articuloproduccionligado, that id becomes
            ' iID_ARTICULO for GuardarProduccion and the movement. The recipe query below still
            ' uses IdArticulo.
            idProd = cnx.DevolverCAMPO("ClassInventario-Producir", "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & IdArticulo & " ")
            If idProd.Length > 0 Then
                iID_ARTICULO = idProd
            Else
                iID_ARTICULO = IdArticulo
            End If
            iID_SUCURSAL = iID_SUCURSAL
            dCANTIDAD = Trim(Cantidad)
            ' The range is how many units one recipe yields. The left join and ifnull give 1 when
            ' the article has no active range row.
            Dim ipRango As Decimal = cnx.DevolverCAMPO("ClassInventario-Producir", "select ifnull(rango,1) from articulo a left join articulorangoproduccion ar on (a.id_articulo = ar.id_Articulo) where a.id_articulo=" & IdArticulo & " and ifnull(ar.status,1)=1 ")
            dRango = Trim(ipRango)

            cl = GuardarProduccion(0)
            ' The text goes into the shared field sDETALLES just before the movement is created.
            ' ActualizaMovimientoInventario writes the same field into detalles.
            sDETALLES = "PRODUCCIÓN DE CONVERSION CON ID: " & IDInventarioMovimiento & " DEL ARTICULO: " & IdArticulo
            IdMovInv = AltaMovimientoInventario("", "produccion", cl, "", 1, 0)

            ' Each component quantity is the recipe amount divided by the range, then multiplied
            ' by Cantidad. For example, a recipe line of 2 with range 4 and Cantidad 10 gives (2 /
            ' 4) * 10 = 5. The base article is not filtered here, so it is still costed. It is
            ' skipped only when details are written.
            dr = cnx.consulta(" select c.id_articulo,  (cantidad / " & ipRango & ") * " & Cantidad & " as cantidad from compuestodetalle c " &
                              "    inner join  articulo a on (a.id_articulo = c.id_articulo)   " &
                              " where c.id_articulocompuesto =" & IdArticulo & "   and c.status=1 /*and c.id_articulo<>" & IDArtBase & "*/;")
            If dr.HasRows Then
                While dr.Read()
                    ProduccionTable.Rows.Add(dr.GetValue(0), dr.GetValue(1), 0)
                End While
            End If
            dr.Close()
            cnx.Desconectar()
            Dim dRow As DataRow

            For Each dRow In ProduccionTable.Rows
                ' EsCompuesto gives a unit cost: the recipe cost for composites, or the newest lot
                ' price for simple articles. For example, 5 units at 1.5 make 7.5.
                dRow(2) = EsCompuesto(dRow(0)) * dRow(1)
            Next
            Dim dRow2 As DataRow
            For Each dRow2 In ProduccionTable.Rows
                CostoTotal = CostoTotal + dRow2(2)
            Next
            Dim dRow3 As DataRow
            For Each dRow3 In ProduccionTable.Rows
                iID_ARTICULO = dRow3(0)
                ' A zero-stock inventory row is created for any component the branch does not yet
                ' track, so every component has an inventory row in iID_SUCURSAL before its detail
                ' call.
                If Not cnx.devolverRegistro("ClassInventario-Producir", " select * from inventario where id_articulo = " & dRow3(0) & " " & " and id_sucursal = " & iID_SUCURSAL & " limit 1;") Then
                    cnx.manipuladorDatos(" insert into inventario set  id_articulo = " & dRow3(0) & ", " & " id_sucursal = " & iID_SUCURSAL & ", " & " existencia= 0,id_tiposalida=1,reorden=1,minimo=1,maximo=1,status=1,fechaalta=now(),recordar=0 ;", False)
                End If
                ' The shared fields are reassigned for each component before the detail call. Each
                ' call therefore gets this component's movement, quantity and iPRODUCCION = 0
                ' rather than the previous row's values.
                iID_INVENTARIOMOVIMIENTO = IdMovInv
                dCANTIDAD = dRow3(1)
                dCANTIDADTOTAL = dCANTIDAD
                iPRODUCCION = 0
                ' The check runs after iID_ARTICULO is reassigned, so it compares the component,
                ' not the produced article.
                If iID_ARTICULO <> IDArtBase Then
                    Call AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                End If
            Next
            Producir = CostoTotal
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "Producir")
            Producir = 0
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassInventario", "Producir")
            Producir = 0
        End Try
    End Function

    'Desarrollo: Produccion
    'Descripcion: Funcion usada para obtener el precio y la producción de un compuesto
    Private Function EsCompuesto(ByVal IDArticulo As Integer) As Decimal
        ' Composites are costed per unit through their recipe. The active range is used when one
        ' exists, and 1 otherwise.
        If cnx.DevolverCAMPO("Clasinventario-EsCompuesto", "select compuesto from articulo where id_articulo = " & IDArticulo & "; ") = 1 Then
            Dim idProd As String = cnx.DevolverCAMPO("Clasinventario-EsCompuesto", "select rango from articulorangoproduccion where id_articulo  = " & IDArticulo & " and status=1;")
            If idProd.Length > 0 Then
                EsCompuesto = RecorrerCompuestos(IDArticulo, idProd)
            Else
                EsCompuesto = RecorrerCompuestos(IDArticulo)
            End If
        Else
            ' Simple articles take the unit price of the newest status=1 lot by fechaalta, from
            ' any branch and whether or not stock remains. No lot, or a null price, gives 0.
            Dim Costo23 As String = cnx.DevolverCAMPO("Clasinventario-EsCompuesto", "select  if(preciounitario is null, 0, preciounitario) as costo from compraprecioarticulo cpa where cpa.id_articulo = " & IDArticulo & "  /*and  cantidad >0*/ and status = 1 order by fechaalta desc limit 1  ; ")
            If Costo23.Length > 0 Then
                EsCompuesto = Costo23
            Else
                EsCompuesto = 0.0
            End If
        End If
    End Function

    'Desarrollo: Produccion
    'Descripcion: Llena los datatables, calcula los costos, rangos y producción.
    Private Function RecorrerCompuestos(ByVal iID_ARTICULO As Integer, Optional ByVal Rango As Decimal = 1) As Decimal
        ' The parameter iID_ARTICULO hides the class field of the same name, so the queries use
        ' the argument and the field keeps its value. The result is the cost of one produced unit,
        ' summed only over simple leaf components.
        Dim conta As Integer = 0
        Dim tot As Decimal = 0.0
        Dim dr As MySqlDataReader
        CrearDataTableArticulo()
        CrearDataTableCompuestos()
        ' Quantity and cost are per single unit, because both are divided by Rango. For example, a
        ' component listed at 2 with a lot price of 3.00 under range 4 gives quantity 0.5 and cost
        ' 6 / 4 = 1.5. A component with no status=1 lot costs 0.
        dr = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, c.cantidad / " & Rango & " as cantidad, u.unidad, " & _
                          " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo /*and  cantidad >0*/ and status = 1 order by fechaalta desc limit 1) is null, 0.00, " & _
                          "(select preciounitario from  compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo   and status = 1 order by fechaalta desc limit 1) * c.cantidad) / " & Rango & " as costo, a.compuesto " & _
                          "  from compuestodetalle c " & _
                          " inner join articulo a on (a.id_articulo = c.id_articulo)   " & _
                          "left join unidad u on (a.id_unidad = u.id_unidad)  " & _
                          "where c.id_articulocompuesto=" & iID_ARTICULO & " and a.status=1 and c.status=1;")
        If dr.HasRows Then
            While dr.Read()
                ' Column 7 is the compuesto flag. Simple components go to ArticuloTable, and
                ' nested composites go to CompuestosTable for expansion.
                If dr.GetValue(7) = 0 Then
                    ArticuloTable.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7))
                Else
                    CompuestosTable.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7))
                End If
            End While
        End If
        dr.Close()
        cnx.Desconectar()
        ' TieneCompuesto appends the leaves of every nested composite to ArticuloTable, so the sum
        ' below covers the whole recipe tree. Composites themselves add no cost to the total.
        TieneCompuesto()

        'Devolver el costo total

        Dim dRow3 As DataRow
        For Each dRow3 In ArticuloTable.Rows
            tot = tot + dRow3(6)
        Next
        ' Both tables are shared and TieneCompuesto only appends to them, so they are emptied
        ' here. EsCompuesto calls this once per component in Producir.
        ArticuloTable.Rows.Clear()
        CompuestosTable.Rows.Clear()
        Return tot
    End Function

    'Desarrollo: Produccion
    'Descripcion: Llena todos los datatables que se ocuparon para el cálculo de costos, existencias y producciones
    Private Sub TieneCompuesto(Optional ByVal Inicio As Integer = 0)
        ' Expands CompuestosTable level by level, starting at row Inicio. The bound conta is fixed
        ' before the loop, so composites appended during it are handled by the recursive call
        ' starting at conta. For example, two composites where the first contains another
        ' composite leave three rows, and the method recurses with Inicio = 2.
        Dim conta As Integer = 0
        Dim dr As MySqlDataReader
        If CompuestosTable.Rows.Count > 0 Then
            conta = CompuestosTable.Rows.Count
            For i = Inicio To conta - 1
                ' The recipe of this composite yields its own range, and the parent needs Item(4) of it per unit.
                Dim rangoCompuesto As String = cnx.DevolverCAMPO("Clasinventario-TieneCompuesto", "select rango from articulorangoproduccion where id_articulo  = " & CompuestosTable.Rows(i).Item(2) & " and status=1;")
                ' For example, a parent needing 0.5 of a composite whose recipe yields 2 gives a
                ' factor of 0.25, so a child line of 4 becomes 1.
                Dim factor As Decimal = CDec(CompuestosTable.Rows(i).Item(4)) / If(rangoCompuesto.Length > 0, CDec(rangoCompuesto), 1D)
                ' Cost here is the newest lot price times the recipe amount times factor, so leaf
                ' costs are already scaled to one unit of the top article.
                dr = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, c.cantidad * " & factor & " as cantidad, u.unidad, " & _
                                  " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo /*and  cantidad >0*/ and status = 1 order by fechaalta desc limit 1) is null, 0.00, " & _
                                  "(select preciounitario from  compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo /*and  cantidad >0*/ and status = 1 order by fechaalta desc limit 1) * c.cantidad) * " & factor & " as costo, a.compuesto " & _
                                  "  from compuestodetalle c " & _
                                  " inner join articulo a on (a.id_articulo = c.id_articulo)   " & _
                                  "left join unidad u on (a.id_unidad = u.id_unidad)  " & _
                                  "where c.id_articulocompuesto=" & CompuestosTable.Rows(i).Item(2) & " and a.status=1 and c.status=1;")
                If dr.HasRows Then
                    While dr.Read()
                        ' Here only flag 1 counts as composite, and rows with any other flag
                        ' become leaves.
                        If dr.GetValue(7) = 1 Then
                            CompuestosTable.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7))
                        Else
                            ArticuloTable.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7))
                        End If
                    End While
                End If
                dr.Close()
                cnx.Desconectar()
            Next
            If conta < CompuestosTable.Rows.Count Then
                TieneCompuesto(conta)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a temporalventa row of type 2 for IDSucursal and the current user, with quantity
    ''' cantidad * rango. For example, 3 with range 4 stores 12. Errors are only logged.
    ''' </summary>
    Public Sub produccionTemporalVenta(ByVal id_area As Integer, ByVal idCompuesto As Integer, _
                                ByVal cantidad As Decimal, ByVal rango As Decimal)
        Try
            cnx.manipuladorDatos("insert into temporalventa " & _
                                 "set ID_SUCURSAL = " & IDSucursal & ", " & _
                                 " id_area = " & id_area & ", " & _
                                 " ID_USUARIO = " & IDUsuario & ", ID_ARTICULO = " & idCompuesto & ", " & _
                                 " CANTIDAD = " & cantidad * rango & ", FECHAALTA = now(), " & _
                                 " STATUS = 1, TIPOARTICULO=2, RANGO = " & rango & ", ID_USUARIOSUCURSAL = " & IDUsuarioSucursal & ";", False)
        Catch ex As Exception
            cnx.Log(ex.Message, "classinventario", "produccionTemporalVenta")
        End Try
    End Sub

    ''' <summary>
    ''' Same insert with type 3, but the quantity is stored unscaled and rango is only recorded.
    ''' </summary>
    Public Sub produccionExtraTemporalVenta(ByVal id_area As Integer, ByVal idCompuesto As Integer, _
                               ByVal cantidad As Decimal, ByVal rango As Decimal)
        Try
            cnx.manipuladorDatos("insert into temporalventa " & _
                                 "set ID_SUCURSAL = " & IDSucursal & ", " & _
                                 " id_area = " & id_area & ", " & _
                                 " ID_USUARIO = " & IDUsuario & ", ID_ARTICULO = " & idCompuesto & ", " & _
                                 " CANTIDAD = " & cantidad & ", FECHAALTA = now(), " & _
                                 " STATUS = 1, TIPOARTICULO=3, RANGO = " & rango & ", ID_USUARIOSUCURSAL = " & IDUsuarioSucursal & ";", False)
        Catch ex As Exception
            cnx.Log(ex.Message, "classinventario", "produccionExtraTemporalVenta")
        End Try
    End Sub
    ''' <summary>
    ''' Binds the grid to the recipe lines of iID_ARTICULO, with quantities multiplied by
    ''' CANTIDADNECESARIA, alongside branch stock. mayor is 0 when the need exceeds stock: a line of
    ''' 3 with CANTIDADNECESARIA 2 needs 6, and stock of 5 gives 0. The inner join leaves out
    ''' components with no inventory row in iID_SUCURSAL.
    ''' </summary>
    Sub CargarProduccion(ByVal DataGrid As DataGridView, Optional ByVal CANTIDADNECESARIA As Integer = 1)

        Try
            DataGrid.DataSource = cnx.DataTable(" select c.id_articulo,a.nombre, cantidad * " & CANTIDADNECESARIA & " as cantidad, existencia, " &
                                                "if(cantidad * " & CANTIDADNECESARIA & " > existencia,0,1)  as mayor from compuestodetalle c " &
                                                " inner join  articulo a on (a.id_articulo = c.id_articulo)   " &
                                                "inner join inventario i on (i.id_articulo = c.id_articulo and i.id_sucursal = " & iID_SUCURSAL & ") " &
                                                " where c.id_articulocompuesto =" & iID_ARTICULO & ";")
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "CargarProduccion")
            MsgBox(ex.Message & " :CargarProduccion")
        End Try
    End Sub

    ''' <summary>
    ''' Reads existencia for iID_ARTICULO in iID_SUCURSAL. A database error is logged, shown, and
    ''' returns 0.
    ''' </summary>
    Function DevolverExistencia(ByVal Formulario As String) As Double
        Try
            DevolverExistencia = cnx.DevolverCAMPO(Formulario, "select existencia from inventario " &
                           "where id_articulo='" & iID_ARTICULO & "' and id_sucursal = " & iID_SUCURSAL & ";")
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "DevolverExistencia")
            MsgBox(ex.Message & " :DevolverExistencia")
            DevolverExistencia = 0
        End Try
    End Function

    ''' <summary>
    ''' True only when the article is flagged both compuesto and produccion. A database error gives
    ''' False.
    ''' </summary>
    Function DevolverProduccion() As Boolean
        Try
            DevolverProduccion = cnx.devolverRegistro("classinventario", "select * from articulo where id_articulo = " & iID_ARTICULO & " and compuesto = 1 and produccion = 1; ")
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "DevolverProduccion")
            DevolverProduccion = False
        End Try
    End Function

    ''' <summary>
    ''' Sets iID_PRODUCCION as a side effect as well as returning the id.
    ''' </summary>
    Function DevolverIDproduccion() As Integer
        Try
            iID_PRODUCCION = cnx.DevolverCAMPO("classinventario", "select id_tipomovimientoinventario from tipomovimientoinventario where produccion = 1;")
            DevolverIDproduccion = iID_PRODUCCION
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "DevolverIDproduccion")
            MsgBox(ex.Message & " :DevolverIDproduccion")
            DevolverIDproduccion = 0
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Consulta is appended after the fixed filters, so it must be a condition fragment that starts
    ''' with an operator such as and.
    ''' </summary>
    Public Function DataInventarioProduccion(Optional ByVal Consulta As String = "") As DataTable
        Dim data As New DataTable 'Esto se agrego para evitar que en caso de que se interrumpa la conexcion con el servidor, y pida una consulta, no se caiga el sistema
        Try
            DataInventarioProduccion = cnx.DataTable(" select  i.id_articulo,nombre/*,clave,   u.unidad */" &
                                                     " from  articulo a  " &
                                                     "inner join  inventario i on  (a.id_articulo = i.id_articulo)   " &
                                                     " inner join unidad u on (u.id_unidad = a.id_unidad)   where i.status = 1 " &
                                                     " and i.id_sucursal = " & iID_SUCURSAL & "  and a.compuesto=1 " &
                                                     " and a.produccion=1 " & Consulta & " ;")
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "DataInventario")
            MsgBox(ex.Message & " :DataInventario")
            DataInventarioProduccion = data 'Esto se agrego para evitar que en caso de que se interrumpa la conexcion con el servidor, y pida una consulta, no se caiga el sistema
        End Try
    End Function

    ''' <summary>
    ''' Lists each article with an active conversion whose source and target both have active
    ''' inventory rows in iID_SUCURSAL. The group by leaves one row per article even when it has
    ''' several targets. Consulta goes before the group by, so it must be a where fragment. A
    ''' database error returns the empty table.
    ''' </summary>
    Public Function DataArticuloConversion(Optional ByVal Consulta As String = "") As DataTable
        Dim data As New DataTable
        Try
            data = cnx.DataTable(" select a.id_articulo,nombre/*,clave*/ " &
                                 " from articuloconversion ac " &
                                 " inner join articulo a on (a.id_articulo = ac.id_articulo) " &
                                 " inner join inventario i on (a.id_articulo = i.id_articulo) " &
                                 " inner join inventario i2 on (ac.id_articuloconvertir = i2.id_articulo) " &
                                 " where ac.status = 1 and a.status=1 and i.id_sucursal='" & iID_SUCURSAL & "'" &
                                 "  and i2.id_sucursal='" & iID_SUCURSAL & "' and i.status=1 and i2.status=1 " & Consulta & " group by ac.id_articulo ; ")
            DataArticuloConversion = data
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "DataArticuloConversion")
            DataArticuloConversion = data
        End Try
    End Function

End Class
