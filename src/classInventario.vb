Imports WindowsApplication1.ClassConexion
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports System.Data.DataTableExtensions
Imports System
Partial Public Class ClassInventario
    ''' <summary>
    ''' Not created in this class; AltaMovimientoInventarioSucursal writes through it, so a caller
    ''' must assign it before calling that method.
    ''' </summary>
    Public cnxSucursal As ClassConexionSucursal
    ''' <summary>
    ''' Private connection used by every query and insert in this class except the movement insert
    ''' in AltaMovimientoInventarioSucursal.
    ''' </summary>
    Dim cnx As New ClassConexion
    Public cnxTransaccion As ClassConexion
    Dim Articulo As New ClassArticulo
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' The public fields below are the inputs to the insert and update methods. A caller sets the
    ''' article, branch, quantities and type ids first, then calls the method, which reads the
    ''' values as they stand at that moment.
    ''' </summary>
    Public iID_ARTICULO As Integer
    Public dEXISTENCIA As Decimal
    Public iID_TIPOSALIDA As Integer
    Public dREORDEN As Decimal
    Public dMINIMO As Decimal
    Public dMAXIMO As Decimal
    ''' <summary>
    ''' Set by AltaMovimientoInventario or AltaMovimientoInventarioSucursal to the value their
    ''' insert returns. AltaDetallesMovimientoInventario then writes it as id_inventariomovimiento,
    ''' so the header insert has to run before its detail rows.
    ''' </summary>
    Public iID_INVENTARIOMOVIMIENTO As Integer
    Public iSUCURSAL As Integer
    Public iFOLIOTRASPASO As Integer
    Public dCANTIDAD As Decimal
    Public dPRECIOUNITARIO As Decimal
    ''' <summary>
    ''' Must be greater than zero for a movement header to be inserted.
    ''' AltaDetallesMovimientoInventario also uses it to look up the tipooperacion that decides the
    ''' argument passed to the price call.
    ''' </summary>
    Public iID_TIPOMOVIMIENTOINVENTARIO As Integer
    ''' <summary>
    ''' Passed through MySqlHelper.EscapeString before being placed in quotes, with Nothing turned
    ''' into an empty string first.
    ''' </summary>
    Public sDETALLES As String

    Public iID_PRODUCCION As Integer
    Public dUTILIZADO As Decimal
    Public dCANTIDADNECESARIA As Decimal
    ''' <summary>
    ''' When above zero it is written as the branch of movement headers and detail rows; zero or a
    ''' negative value falls back to the session value IDSucursal.
    ''' </summary>
    Public iID_SUCURSAL As Integer
    Public iID_PEDIDOSUCURSAL As Integer

    Public dCANTIDADTOTAL As Decimal
    Public dCANTIDADTOTALPRODUCCION As Decimal

    ''' <summary>
    ''' Both values are concatenated unquoted into the produccion and conversion columns of each
    ''' detail row.
    ''' </summary>
    Public iPRODUCCION As Integer
    Public iCONVERSION As Integer

    'RANGO
    Public dRango As Decimal
    ''' <summary>
    ''' Receives the value returned by the detail insert in AltaDetallesMovimientoInventario.
    ''' </summary>
    Public iID_DETALLESMOVIMIENTOINVENTARIO As Integer

    Public iSTATUS As Integer

    Public sNombreArticulo As String
    Public iCantidadArticulosProduccion As Integer
    Public iCantidadArticulosProduccionInventario As Integer
    Public ID_UNIDAD As Integer
    Public iID_COMPRAPRECIOARTICULO As Integer
    ''' <summary>
    ''' Mapped to 1 or 0 for the recordar column by both the insert and the update of inventario.
    ''' </summary>
    Public bRECORDAR As Boolean
    Public bCompraInterna As Boolean = False
    Public iID_VENTAINTERNA As Integer
    Public iID_SUCURSALVENTA As Integer


    ''' <summary>
    ''' Gets its four string columns from CrearBDArticuloPrecioTable; the row below is created from
    ''' this table when the field is initialized.
    ''' </summary>
    Public BDArticuloPrecioTable As New DataTable("BDArticuloPrecio")
    Public BDArticuloPrecioRow As DataRow = BDArticuloPrecioTable.NewRow
    ''' <summary>
    ''' Columns come from CrearArticuloPrecioTable, which also empties the table on every later
    ''' call.
    ''' </summary>
    Public ArticuloPrecioTable As New DataTable("ArticuloPrecioTable")
    Public ArticuloPrecioTableRow As DataRow = ArticuloPrecioTable.NewRow

    ''' <summary>
    ''' Holds one ID_PROVEEDOR per row during llenarGridProveedor; its column is added by
    ''' CrearProveedorPrecioTable.
    ''' </summary>
    Dim IDProveedorTable As New DataTable("Articulo")
    ''' <summary>
    ''' Filled by llenarGridProveedor with name, price and date for each supplier and returned as
    ''' is. The caller therefore gets this shared instance, which the next call clears. Its columns
    ''' are added by CrearArticuloVentaPrecioTable.
    ''' </summary>
    Dim ProveedorPrecioTable As New DataTable("Articulo")
    Public idSucPedido As String
    Public sUnidad As String
    Public iID_sucursalpedido As Integer
    Public dCantidadSugerida As Decimal
    ''' <summary>
    ''' Written unquoted into the compra and venta columns of inventario by the insert and the
    ''' update.
    ''' </summary>
    Public esDeCompra As Integer
    Public esDeVenta As Integer

    ''' <summary>
    ''' Adds the four columns only when ID_COMPRAPRECIOARTICULO is missing, so repeat calls leave
    ''' the schema and any existing rows unchanged.
    ''' </summary>
    Public Sub CrearBDArticuloPrecioTable()
        If BDArticuloPrecioTable.Columns.Contains("ID_COMPRAPRECIOARTICULO") = False Then
            With BDArticuloPrecioTable
                .Columns.Add("ID_COMPRAPRECIOARTICULO", Type.GetType("System.String"))
                .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                .Columns.Add("PRECIOUNITARIO", Type.GetType("System.String"))
            End With
        End If
    End Sub

    ''' <summary>
    ''' The first call builds the schema. Every later call finds the column already there and clears
    ''' the rows instead, so the table is either set up or reset, never both in one call.
    ''' </summary>
    Public Sub CrearArticuloPrecioTable()

        If ArticuloPrecioTable.Columns.Contains("ID_COMPRAPRECIOARTICULO") = False Then
            With ArticuloPrecioTable
                .Columns.Add("ID_COMPRAPRECIOARTICULO", Type.GetType("System.String"))
                .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                .Columns.Add("PRECIOUNITARIO", Type.GetType("System.String"))
            End With

        Else
            ArticuloPrecioTable.Rows.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Adds the single integer ID_PROVEEDOR column once; the Contains check keeps a second call
    ''' from failing on a duplicate column name.
    ''' </summary>
    Public Sub CrearProveedorPrecioTable()
        Try
            If IDProveedorTable.Columns.Contains("ID_PROVEEDOR") = False Then
                With IDProveedorTable
                    .Columns.Add("ID_PROVEEDOR", Type.GetType("System.Int32"))

                End With
            End If
        Catch ex As MySqlException
            ' Errors here are only logged, so a failed setup shows up later, when
            ' llenarGridProveedor adds rows.
            cnx.Log(ex.Message, "ClassInventario", "CrearArticuloVentaPrecioTable")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassInventario", "CrearArticuloVentaPrecioTable")
        End Try
    End Sub

    ''' <summary>
    ''' Adds NOMBRE, PRECIO and FECHA in that order, matching the three values llenarGridProveedor
    ''' places in each row by position.
    ''' </summary>
    Public Sub CrearArticuloVentaPrecioTable()
        Try
            If ProveedorPrecioTable.Columns.Contains("ID_COMPRAPRECIOARTICULO") = False Then
                With ProveedorPrecioTable
                    .Columns.Add("NOMBRE", Type.GetType("System.String"))
                    .Columns.Add("PRECIO", Type.GetType("System.Decimal"))
                    .Columns.Add("FECHA", Type.GetType("System.String"))
                End With
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "CrearArticuloVentaPrecioTable")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassInventario", "CrearArticuloVentaPrecioTable")
        End Try
    End Sub
    Public dataDiferenciasInv As New DataTable("Inventarios")
    ''' <summary>
    ''' Within this method both tables are emptied on each call and get their three columns only the
    ''' first time. articulosPromocion is touched only when promo is True; otherwise its rows remain
    ''' as they were.
    ''' </summary>
    Public Sub CrearArticuloDescuentoInventario(Optional promo As Boolean = False)
        Try
            articuloInventario.Rows.Clear()
            If Not articuloInventario.Columns.Contains("ID_ARTICULO") Then
                With articuloInventario
                    .Columns.Add("ID_ARTICULO", Type.GetType("System.Int32"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.Decimal"))
                    .Columns.Add("NOMBRE", Type.GetType("System.String"))
                End With
            End If

            If promo = True Then
                articulosPromocion.Rows.Clear()
                If Not articulosPromocion.Columns.Contains("ID_ARTICULO") Then
                    With articulosPromocion
                        .Columns.Add("ID_ARTICULO", Type.GetType("System.Int32"))
                        .Columns.Add("CANTIDAD", Type.GetType("System.Decimal"))
                        .Columns.Add("NOMBRE", Type.GetType("System.String"))
                    End With
                End If
            End If

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "CrearArticuloDescuentoInventario")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassInventario", "CrearArticuloDescuentoInventario")
        End Try
    End Sub

    Public articuloInventario As New DataTable("articuloInventario")
    Public articulosPromocion As New DataTable("articulosPromocion")
    Dim ArticuloTable As New DataTable("Articulo")
    Dim CompuestosTable As New DataTable("Articulo")

    ''' <summary>
    ''' Works in two passes. First it collects each supplier that has a purchase line for the
    ''' article, then for each supplier it fetches the latest purchase line to get the name, unit
    ''' price and date. CrearProveedorPrecioTable and CrearArticuloVentaPrecioTable must have run
    ''' first, because rows are added by position.
    ''' </summary>
    Public Function llenarGridProveedor(ByVal IDArticulo As Integer) As DataTable
        Dim tieneProveedores As Boolean
        ' Both tables are cleared so results from a previous article never mix with this one.
        IDProveedorTable.Rows.Clear()
        ProveedorPrecioTable.Rows.Clear()

        ' The group by yields one row per supplier, so a supplier with purchases on several dates
        ' appears only once.
        Dim readerproveedor = cnx.consulta(" select c.id_proveedor from compradetalle cd " _
                                            & " inner join compra c on (c.id_compra = cd.id_compra) " _
                                            & " inner join proveedor p on (p.id_proveedor = c.id_proveedor) " _
                                            & " inner join articulo a on ( a.id_articulo = cd.id_articulo) " _
                                            & " where cd.id_articulo = " & IDArticulo & " " _
                                            & " group by c.id_proveedor " _
                                            & " order by c.fechaalta desc ;")

        If readerproveedor.HasRows = True Then
            Do While readerproveedor.Read()
                IDProveedorTable.Rows.Add(readerproveedor.GetValue(0))
            Loop
            tieneProveedores = True
        End If
        ' The first reader is closed and the connection released before the loop, because each
        ' pass opens its own reader through the same connection object.
        readerproveedor.Close()
        cnx.Desconectar()

        ' When the first query returns no rows the flag stays False, and an empty
        ' ProveedorPrecioTable is returned.
        If tieneProveedores Then
            Dim dr As DataRow
            For Each dr In IDProveedorTable.Rows
                ' Ordering by fechaalta descending with limit 1 keeps only the most recent
                ' purchase line. For example, a supplier who sold at 10.50 and later at 12.00
                ' contributes one row, with 12.00.
                Dim readerPrecio = cnx.consulta(" select p.nombre,cd.preciounitario,c.fechaalta from compradetalle cd " _
                                                & " inner join compra c on (c.id_compra = cd.id_compra) " _
                                                & " inner join proveedor p on (p.id_proveedor = c.id_proveedor) " _
                                                & " inner join articulo a on ( a.id_articulo = cd.id_articulo) " _
                                                & " where cd.id_articulo = " & IDArticulo & " " _
                                                & " and c.id_proveedor = " & dr.Item(0) & " " _
                                                & " order by c.fechaalta desc limit 1;")
                If readerPrecio.HasRows = True Then
                    Do While readerPrecio.Read()
                        ProveedorPrecioTable.Rows.Add(readerPrecio.GetValue(0), readerPrecio.GetValue(1), readerPrecio.GetValue(2))
                    Loop
                End If
                ' Closed and disconnected on every iteration so the next supplier's query starts
                ' on a fresh reader.
                readerPrecio.Close()
                cnx.Desconectar()
            Next
        End If

        Return ProveedorPrecioTable
    End Function

    ''' <summary>
    ''' Creates the inventario row for one article in one branch, starting existencia at 0 and
    ''' status at 1. Reorder, minimum, maximum and the flags are copied from the public fields.
    ''' </summary>
    Public Sub AltaArticuloInventario()
        Dim Recordar As Integer
        ' Only MySqlException is caught, where it is logged and shown; any other exception reaches
        ' the caller.
        Try
            If bRECORDAR = True Then
                Recordar = 1
            Else
                Recordar = 0
            End If
            cnx.manipuladorDatos(" insert into inventario set  id_articulo ='" & iID_ARTICULO & "', " _
                                 & " existencia = '0', " _
                                 & " id_sucursal='" & iID_SUCURSAL & "', " _
                                 & "id_tiposalida= '" & iID_TIPOSALIDA & "', " _
                                 & "reorden='" & dREORDEN & "', " _
                                 & "minimo='" & dMINIMO & "', " _
                                 & "maximo='" & dMAXIMO & "', " _
                                 & "actualizacion=now(), " _
                                 & "status=1, " _
                                 & "recordar = " & Recordar & ", " _
                                 & "compra = " & esDeCompra & ", " _
                                 & "venta = " & esDeVenta & ", " _
                                 & " fechaalta=now() ; ", False)
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "AltaArticuloInventario")
            MsgBox(ex.Message & " :AltaArticuloInventario")
        End Try
    End Sub

    ''' <summary>
    ''' Sets status back to 1 for the row matching both iID_ARTICULO and iID_SUCURSAL, so rows for
    ''' the same article in other branches are untouched.
    ''' </summary>
    Public Sub ActivaArticuloInventario()
        Try
            cnx.manipuladorDatos(" update inventario set " _
                                  & " status = 1, " _
                                  & " actualizacion = now() " _
                                  & " where id_articulo='" & iID_ARTICULO & "' and id_sucursal = " & iID_SUCURSAL & " ; ", False)

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "ActivaArticuloInventario")
            MsgBox(ex.Message & " :ActivaArticuloInventario")
        End Try
    End Sub
    ''' <summary>
    ''' Counterpart of ActivaArticuloInventario: it uses the same article and branch filter, sets
    ''' status 0 and refreshes the timestamp.
    ''' </summary>
    Public Sub DesactivaArticuloInventario()
        Try
            cnx.manipuladorDatos(" update inventario set " _
                                  & " status = 0, " _
                                  & " actualizacion = now() " _
                                  & " where id_articulo='" & iID_ARTICULO & "' and id_sucursal = " & iID_SUCURSAL & " ; ", False)

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "ActivaArticuloInventario")
            MsgBox(ex.Message & " :ActivaArticuloInventario")
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites reorden, minimo, maximo and the flags for the matching article and branch;
    ''' existencia and status are left as they are.
    ''' </summary>
    Public Sub ActualizarArticuloInventario()
        Dim Recordar As Integer
        Dim iIDACTUALIZADO As Integer
        Try

            If bRECORDAR = True Then
                Recordar = 1
            Else
                Recordar = 0
            End If
            cnx.manipuladorDatos("update inventario set reorden = '" & dREORDEN & "', " _
                                 & " minimo = '" & dMINIMO & "', " _
                                 & "maximo = '" & dMAXIMO & "', " _
                                 & "recordar = " & Recordar & ", " _
                                 & "compra= " & esDeCompra & ", " _
                                 & "venta = " & esDeVenta & ", " _
                                 & " actualizacion = now() where id_articulo = '" & iID_ARTICULO & "' and  id_sucursal = '" & iID_SUCURSAL & "' ;", False)

            iIDACTUALIZADO = cnx.GetLastInsertId()

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "ActualizarArticuloInventario")
            MsgBox(ex.Message & " :ActualizarArticuloInventario")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one inventariomovimiento header and returns its id. It returns 0 when no type id is
    ''' set or MySQL raises an error, so callers can treat 0 as failure. The SET list is built from
    ''' fragments that each end with a comma, and detalles comes last without one.
    ''' </summary>
    Public Function AltaMovimientoInventario(ByVal consulta As String, Optional ByVal Tabla As String = "", Optional ByVal ID_Tabla As Integer = 0, Optional ByVal FechaAlta As String = "", Optional Estatus As Integer = 1, Optional ByVal ID_SucursalMovto As Integer = 0) As Integer

        Dim usaEscaner As String = Me.cnx.DevolverCAMPO("ClassInventario", "select usaEscaner from sucursal where id_sucursal = " & IDSucursal)
        Try
            Dim sTabla, sID_Tabla, sIDSucursal, sFecha, sIDSucursalMovimiento As String
            Dim sIDSucursalVariable As Integer
            sTabla = ""
            sID_Tabla = ""

            ' Optional fragments stay empty when not given. For example, Tabla "venta" with
            ' ID_Tabla 15 adds " tabla= 'venta',  id_tabla = '15', ", while "" and 0 leave both
            ' columns out.
            If Not Tabla = "" Then sTabla = " tabla= '" & Tabla & "', "

            If Not ID_Tabla = 0 Then sID_Tabla = " id_tabla = '" & ID_Tabla & "', "

            If iID_SUCURSAL > 0 Then
                sIDSucursalVariable = iID_SUCURSAL
            Else
                sIDSucursalVariable = IDSucursal
            End If

            ' An explicit date is quoted exactly as given; an empty string lets the server stamp
            ' now().
            If FechaAlta.Length > 0 Then
                sFecha = " fechaalta = '" & FechaAlta & "', "
            Else
                sFecha = " fechaalta = now(), "
            End If

            If Not ID_SucursalMovto = 0 Then
                sIDSucursalMovimiento = " id_sucursalreferencia = " & ID_SucursalMovto & ", "
            Else
                sIDSucursalMovimiento = ""
            End If

            ' Without a movement type nothing is inserted: the user sees a critical message and
            ' the caller receives 0.
            If iID_TIPOMOVIMIENTOINVENTARIO > 0 Then

                ' consulta is placed just before detalles, so it must be empty or a set of
                ' assignments ending in ", " to keep the separator. The value manipuladorDatos
                ' returns for this call is stored as the movement's id.
                iID_INVENTARIOMOVIMIENTO = cnx.manipuladorDatos(" insert into inventariomovimiento set " _
                                                        & " id_tipomovimientoinventario = '" & iID_TIPOMOVIMIENTOINVENTARIO & "', " _
                                                        & sFecha _
                                                        & " id_sucursal = '" & sIDSucursalVariable & "', " _
                                                        & " id_usuario = '" & IDUsuario & "', " _
                                                        & " id_usuariosucursal = '" & IDUsuarioSucursal & "', " _
                                                        & "status = " & Estatus & ", " _
                                                        & " /*actualizacion = now(),*/ " _
                                                        & sIDSucursalMovimiento _
                                                        & sTabla _
                                                        & sID_Tabla _
                                                        & consulta _
                                                        & " detalles = '" & MySqlHelper.EscapeString(If(sDETALLES, "")) & "' ;", True)

                Return iID_INVENTARIOMOVIMIENTO
            Else
                ShowMessage.ShowMsg("No se pudo dar de alta el movimiento de inventario", ShowMsgImage.Critical)
                Return 0
            End If

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "AltaMovimientoInventario")
            MsgBox(ex.Message & " :MovimientoInventario")
            Return 0
        End Try

    End Function


    ''' <summary>
    ''' Inserts one inventariomovimientodetalle row for iID_ARTICULO and dCANTIDAD under the current
    ''' iID_INVENTARIOMOVIMIENTO. It then calls MovimientoInventarioPrecio with an argument chosen
    ''' from the movement type. Call it after a header insert so the header id is already set.
    ''' </summary>
    Public Sub AltaDetallesMovimientoInventario(Optional ByVal Tabla As String = "",
                Optional ByVal ID_Tabla As Integer = 0,
                Optional ByVal ProduccionConversion As Boolean = False,
                Optional ByVal TablaDetallePrecio As String = "",
                Optional ByVal FechaAlta As String = "",
                Optional ByVal Estatus As Integer = 1,
                Optional ByVal IDCodigoBarra As String = "",
                Optional ByVal IDLote As String = "")
        Dim FechaString As String = ""
        Dim sIDSUCURSALVARIABLE As Integer
        Dim CONSULTA As String = ""

        Try
            Dim sIDSucursal, sFecha, sIDTabla, sTabla As String


            sTabla = ""
            sIDTabla = ""

            If Not Tabla = "" Then sTabla = " tabla= '" & Tabla & "', "

            If Not ID_Tabla = 0 Then sIDTabla = " id_tabla = '" & ID_Tabla & "', "

            ' Uses the same branch fallback as the header insert, and the value fills both
            ' id_sucursal and id_inventariomovimientosucursal.
            If iID_SUCURSAL > 0 Then
                sIDSUCURSALVARIABLE = iID_SUCURSAL
            Else
                sIDSUCURSALVARIABLE = IDSucursal
            End If

            ' The parameters are reused to hold their SQL fragment. Values are written unquoted,
            ' so IDLote "7", for example, becomes " ID_Lote = 7, " and must be numeric text.
            If Not IDCodigoBarra = "" Then
                IDCodigoBarra = " id_codigobarra = " & IDCodigoBarra & ", "
            End If

            If Not IDLote = "" Then
                IDLote = " ID_Lote = " & IDLote & ", "
            End If
            ' This fragment has no trailing comma because it closes the SET list; a given date
            ' fills both fechaalta and actualizacion.
            If FechaAlta.Length > 0 Then
                FechaString = " fechaalta = '" & FechaAlta & "'  ,actualizacion = '" & FechaAlta & "'"
            Else
                FechaString = " fechaalta = now(), actualizacion = now() "
            End If
            CONSULTA = " insert into inventariomovimientodetalle set " _
                 & " id_sucursal = '" & sIDSUCURSALVARIABLE & "', " _
                 & " id_inventariomovimiento = '" & iID_INVENTARIOMOVIMIENTO & "', " _
                & " id_inventariomovimientosucursal = '" & sIDSUCURSALVARIABLE & "'," _
                & " id_articulo = '" & iID_ARTICULO & "', " _
                & " cantidad = " & dCANTIDAD & ", " _
                & " produccion = " & iPRODUCCION & ", " _
                & " conversion = " & iCONVERSION & ", " _
                & " status = " & Estatus & ", " _
                & IDCodigoBarra _
                & IDLote _
                & sTabla _
                & sIDTabla _
                & FechaString & " ;"
            ' The value returned by the insert is stored in iID_DETALLESMOVIMIENTOINVENTARIO.
            iID_DETALLESMOVIMIENTOINVENTARIO = cnx.manipuladorDatos(CONSULTA, True)

            ' Reads the operation kind of the movement type currently held in
            ' iID_TIPOMOVIMIENTOINVENTARIO.
            Dim tipoOperacion As String = cnx.DevolverCAMPO("classinventario", " select tipooperacion from tipomovimientoinventario where " _
                                                            & " id_tipomovimientoinventario = " & iID_TIPOMOVIMIENTOINVENTARIO & " ;")
            If Not tipoOperacion Is DBNull.Value Or ProduccionConversion = True Then
                ' Operation 2, or any production or conversion, passes 0 as the fifth argument;
                ' every other operation passes 1. The quantity, table, id, price detail table and
                ' date are forwarded unchanged.
                If tipoOperacion = 2 Or ProduccionConversion = True Then
                    Me.MovimientoInventarioPrecio(dCANTIDAD, Tabla, ID_Tabla, TablaDetallePrecio, 0, FechaAlta)
                Else
                    Me.MovimientoInventarioPrecio(dCANTIDAD, Tabla, ID_Tabla, TablaDetallePrecio, 1, FechaAlta)
                End If
            End If

        Catch ex As MySqlException
            ' The logged message includes the full statement held in CONSULTA, showing exactly
            ' what was sent.
            cnx.Log(ex.Message & " consulta: " & CONSULTA, "ClassInventario", "DetallesMovimientoInventario")
            MsgBox(ex.Message & " :DetallesMovimientoInventario")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same header statement as AltaMovimientoInventario but runs it through cnxSucursal
    ''' instead of the local connection. It has no Try block, so database errors reach the caller
    ''' instead of being logged and turned into 0.
    ''' </summary>
    Public Function AltaMovimientoInventarioSucursal(ByVal consulta As String, Optional ByVal Tabla As String = "", Optional ByVal ID_Tabla As Integer = 0, Optional ByVal FechaAlta As String = "", Optional Estatus As Integer = 1, Optional ByVal ID_SucursalMovto As Integer = 0) As Integer

        Dim usaEscaner As String = Me.cnx.DevolverCAMPO("ClassInventario", "select usaEscaner from sucursal where id_sucursal = " & ModuloVariablesGlobales.IDSucursal)

        Dim sTabla, sID_Tabla, sIDSucursal, sFecha, sIDSucursalMovimiento As String
        Dim sIDSucursalVariable As Integer
        sTabla = ""
        sID_Tabla = ""

        If Not Tabla = "" Then sTabla = " tabla= '" & Tabla & "', "

        If Not ID_Tabla = 0 Then sID_Tabla = " id_tabla = '" & ID_Tabla & "', "

        If iID_SUCURSAL > 0 Then
            sIDSucursalVariable = iID_SUCURSAL
        Else
            sIDSucursalVariable = IDSucursal
        End If

        If FechaAlta.Length > 0 Then
            sFecha = " fechaalta = '" & FechaAlta & "', "
        Else
            sFecha = " fechaalta = now(), "
        End If

        If Not ID_SucursalMovto = 0 Then
            sIDSucursalMovimiento = " id_sucursalreferencia = " & ID_SucursalMovto & ", "
        Else
            sIDSucursalMovimiento = ""
        End If

        ' When no movement type is set it shows the same critical message and returns 0 without
        ' inserting.
        If iID_TIPOMOVIMIENTOINVENTARIO > 0 Then

            iID_INVENTARIOMOVIMIENTO = cnxSucursal.manipuladorDatos(" insert into inventariomovimiento set " _
                                                    & " id_tipomovimientoinventario = '" & iID_TIPOMOVIMIENTOINVENTARIO & "', " _
                                                    & sFecha _
                                                    & " id_sucursal = '" & sIDSucursalVariable & "', " _
                                                    & " id_usuario = '" & IDUsuario & "', " _
                                                    & " id_usuariosucursal = '" & IDUsuarioSucursal & "', " _
                                                    & "status = " & Estatus & ", " _
                                                    & " /*actualizacion = now(),*/ " _
                                                    & sIDSucursalMovimiento _
                                                    & sTabla _
                                                    & sID_Tabla _
                                                    & consulta _
                                                    & " detalles = '" & MySqlHelper.EscapeString(If(sDETALLES, "")) & "' ;", True)

            Return iID_INVENTARIOMOVIMIENTO
        Else
            ShowMessage.ShowMsg("No se pudo dar de alta el movimiento de inventario", ShowMsgImage.Critical)
            Return 0
        End If
    End Function


End Class
