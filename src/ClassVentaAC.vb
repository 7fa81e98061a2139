Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
''' <summary>
''' Records internal sales and their inventory movements, reloads a pending order into a sale grid,
''' saves a grid back as a new pending order, checks and closes the cash box, and fills and prints
''' Crystal Reports tickets. Most methods build MySQL statements from this instance's public fields
''' and from session globals such as IDSucursal, IDUsuario, IDCaja and IDcajaSuc, then run them
''' through the cnx wrapper, so callers assign fields first and call second. VentaTable and
''' VentaTableSub share a column order. BuscarVentaPendiente, colorearGrid and VentasPendientes
''' depend on that order when they read rows and grid cells by position. A single ticket DataSet is
''' reset and refilled by the two llenarDataSet methods before a report is bound to it. Failures
''' inside the Try blocks are caught and turned into a fallback return such as 0, False, an empty
''' string or an empty table, usually after a cnx.Log entry.
''' </summary>
Public Class ClassVentaAC
    Private cnx As ClassConexion  'Enlace de la conexion con la cbase de datoss
    Private Inventario As ClassInventario  'Enlace de la clase inventario
    ''' <summary>
    ''' In the methods here it is used only to ask the user for a printer before a ticket is
    ''' printed; a blank answer means no copy is printed.
    ''' </summary>
    Private funciones As New ClassFunciones
    Private Parametros As New CrystalDecisions.Shared.ParameterFields


    '===============INSERTAR VENTA INTERNA =========================
    Public iID_ARTICULOSPRECIOSUCURSAL As Integer   'ID_ARTICULOPRECIOSUCURSAL    (Creado Automaticamente) NOT NULL      INT(11) 
    ''' <summary>
    ''' Inputs for the internal-sale methods. InsertarVentaInterna, InsertarVentaInternaDetalle,
    ''' InsertarVentaInternaDetallePrecio, CancelarVenta and CancelarVentaDetalle read these public
    ''' fields while building their SQL, so the caller must assign them before each call.
    ''' InsertarVentaInterna also writes the new sale id back into iID_VENTAINTERNA. The Decimal and
    ''' Integer values are concatenated into the statements without quotes.
    ''' </summary>
    Public dPRECIOVENTA As Decimal   'PRECIOVENTA    (Creado Automaticamente) NOT NULL      DECIMAL(22,2) 
    Public iID_ARTICULOSUNIDADESVENTA As Integer   'ID_ARTICULOUNIDADESVENTA    (Creado Automaticamente) NOT NULL      INT(11) 
    Public dPAGOTOTAL As Decimal
    Public iID_ARTICULO As Integer  'IDARTICULO    (Creado Automaticamente) NOT NULL      INT(11) 
    ''' <summary>
    ''' dCANTIDAD goes to the detail's CANTIDAD column and to the price row. dCANTIDADTOTAL goes to
    ''' CANTIDADTOTAL and is what the inventory helper receives, for both its quantity and its
    ''' total, when a detail is added or cancelled.
    ''' </summary>
    Public dCANTIDAD As Decimal   'CANTIDAD    (Creado Automaticamente) NOT NULL      INT(11) 
    Public iID_UNIDADARTICULO As Integer   'ID_UNIDADARTICULO    (Creado Automaticamente) NOT NULL      INT(11) 
    Public iID_PRECIOARTICULO As Integer   'ID_PRECIOARTICULO    (Creado Automaticamente) NOT NULL      INT(11) 
    Public iID_ARTICULODETALLE As Integer   'ID_ARTICULODETALLE    (Creado Automaticamente) NOT NULL      INT(11) 
    Public dCANTIDADENTRADA As Decimal   'CANTIDADENTRADA    (Creado Automaticamente)      INT(11) 
    Public sUNIDADNOMBRE As String        'UNIDADNOMBRE    (Creado Automaticamente)      VARCHAR(100) 
    Public dRANGOENTRADA As Decimal    'RANGOENTRADA    (Creado Automaticamente)      INT(11) 
    Public sUNIDADSECUNDARIANOMBRE As String 'UNIDADSECUNDARIANOMBRE    (Creado Automaticamente)      VARCHAR(100)
    Public iID_SUCURSALVENTA As Integer
    Public iID_VENTAINTERNA As Integer
    Public sDETALLE As String
    Public dPRECIOUNITARIO As Decimal
    Public dPRECIOTOTAL As Decimal
    Public iID_COMPRAPRECIOARTICULO As Integer 'INVDP
    Public dCANTIDADTOTAL As Decimal
    Public iID_PEDIDOSUCURSAL As Integer
    Public iID_VENTAINTERNADETALLE As Integer
    ''' <summary>
    ''' Scratch buffer used only by CancelarVentaDetalle. Its four String columns are created lazily
    ''' by CrearBDArticuloPrecioTable, and its rows are cleared at the start of every cancellation,
    ''' so it never holds price rows from a previous detail.
    ''' </summary>
    Private PrecioArticuloTable As New DataTable("PrecioArticulo")
    ''' <summary>
    ''' Data source of the sale grid. BuscarVentaPendiente fills it with parent lines, each followed
    ''' by its sub-lines, plus an optional points-discount line. colorearGrid and VentasPendientes
    ''' then read its cells by column name or by index, so its column order is part of the contract.
    ''' </summary>
    Public VentaTable As New DataTable("Venta")
    ''' <summary>
    ''' Staging table holding only parent lines. BuscarVentaPendiente stores each line's
    ''' ID_VENTADETALLE in its CANTIDAD_EXTRA column, reads it back to fetch that line's sub-lines,
    ''' and then copies the row into VentaTable with CANTIDAD_EXTRA emptied.
    ''' </summary>
    Public VentaTableSub As New DataTable("VentaSub")
    ''' <summary>
    ''' Parent lines used while building a ticket. Whichever of detallesSubdetalles or
    ''' detallesSubdetallesTicketVentaTmp runs first on an instance defines the columns. The first
    ''' declares cantidad as Decimal and the second as Int32.
    ''' </summary>
    Public VentaTableDetalles As New DataTable("VentaDetalles")
    ''' <summary>
    ''' Promotion, article and quantity rows. ArticulosDePromocion creates the typed columns on
    ''' first use and empties the rows on every later call.
    ''' </summary>
    Public ArticulosPromocion As New DataTable("ArticulosPromocion")
    ''' <summary>
    ''' One DataSet shared by all ticket methods of the instance. llenarDataSetTicket and
    ''' llenarDataSetTicketVentaTmp Reset it before filling, and the detail helpers append to its
    ''' ventadetalle table, so rows from an earlier ticket are gone by the time a new ticket is
    ''' bound.
    ''' </summary>
    Private ticket As DataSet = New DataSetTicketVenta

    Public iID_PEDIDO As Integer

    ''' <summary>
    ''' Filled by BuscarTarjeta from the matching points card. The ids are kept as strings. On a
    ''' miss, the ids and name become empty strings, dSALDO becomes 0 and sNUMTARJETA becomes "0".
    ''' </summary>
    Public iID_tarjeta As String
    Public iID_tarjetaSuc As String
    Public iID_Cliente As String
    Public iID_ClienteSuc As String
    Public sNOMBRE As String
    Public dSALDO As Decimal
    Public sNUMTARJETA As String
    Public bEncontro As Boolean
    Public fechaAltaTarjeta As Date
    Public sSUCURSALTARJETA As String

    Public cortesia_id As String
    Public cortesia_cantidad As Double
    Public cortesia_empresa As String
    Public cortesia_autoriza As String
    Public cortesia_idsucursal As String

    Friend WithEvents BOTON As System.Windows.Forms.Button
    Public BotonArticulo(,) As String
    Public formulario As String
    Public id_venta As String,
           id_cliente As String,
          id_clientesucursal As String,
          id_ventasucursal As String,
          id_clienteremoto As String,
          totalVenta As Decimal,
          efectivo As Decimal,
          nombreCompleto As String,
          nombreCliente As String,
          apellido As String,
          tipoVenta As String,
          existeVenta As Boolean = False,
          pGenerados As Integer,
          pGastados As Integer,
          id_tipoVenta As Integer,
          todopagado As Integer,
          enviadoPorTelefono As Integer,
          fechaVenta As String,
          horaCierreSucursal As String,
          fechaActualizacion As String,
          datagridVenta As DataGridView,
          consumo As Integer,
          pasoporel As Integer,
          id_caja As Integer,
          id_cajasucursal As Integer,
          id_tipopagoventa As Integer,
          observacionVenta As String,
          FolioConfirmacion As String,
          SucursalTodoPagado As String,
          id_sucursalTodopagado As Integer,
          MotivoCancela As String


    'Constructor
    Public Sub New()
        ' Each instance creates its own connection wrapper and its own inventory helper. Every
        ' query this class issues directly goes through cnx, and inventory movements go through
        ' Inventario, whose fields are reused from one call to the next.
        cnx = New ClassConexion
        Inventario = New ClassInventario
    End Sub

    ''' <summary>
    ''' Turns Nothing into an empty string and escapes the text with MySqlHelper.EscapeString, so it
    ''' can be placed inside a single-quoted SQL literal. Numeric fields and session globals are
    ''' concatenated without passing through here.
    ''' </summary>
    Private Function EscaparTexto(ByVal valor As String) As String
        Return MySqlHelper.EscapeString(If(valor, ""))
    End Function

    ''' <summary>
    ''' Adds the four columns only when ID_COMPRAPRECIOARTICULO is missing, so calling it before
    ''' every cancellation is harmless. All columns are String, so values read from the database are
    ''' stored as text and converted back implicitly when they are assigned to the inventory
    ''' helper's typed fields.
    ''' </summary>
    Private Sub CrearBDArticuloPrecioTable()
        Dim sc As DataColumnCollection = PrecioArticuloTable.Columns
        If Not sc.Contains("ID_COMPRAPRECIOARTICULO") Then
            With PrecioArticuloTable
                .Columns.Add("ID_VENTAINTERNADETALLEPRECIO", System.Type.GetType("System.String")) 'ID_VENTAINTERNADETALLEPRECIO
                .Columns.Add("ID_COMPRAPRECIOARTICULO", System.Type.GetType("System.String")) 'ID_COMPRAPRECIOARTICULO
                .Columns.Add("CANTIDAD", System.Type.GetType("System.String")) 'CANTIDAD
                .Columns.Add("PRECIOUNITARIO", System.Type.GetType("System.String")) 'PRECIOUNITARIO
            End With
        End If
    End Sub

    ''' <summary>
    ''' Uses the presence of ID_PROMOCION as the sign that the schema exists. The first call creates
    ''' the three typed columns, and later calls only drop the rows, so the table is empty whenever
    ''' this returns.
    ''' </summary>
    Private Sub ArticulosDePromocion()
        Dim sc As DataColumnCollection = ArticulosPromocion.Columns
        If Not sc.Contains("ID_PROMOCION") Then
            With ArticulosPromocion
                .Columns.Add("ID_PROMOCION", System.Type.GetType("System.Int32"))
                .Columns.Add("ID_ARTICULO", System.Type.GetType("System.Int32"))
                .Columns.Add("CANTIDAD", System.Type.GetType("System.Decimal")) 'CANTIDAD
            End With
        Else
            ArticulosPromocion.Rows.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Builds both grid tables once, keyed on the ID_ARTICULO column. The first sixteen columns of
    ''' VentaTable and VentaTableSub are the same and in the same order, which lets
    ''' BuscarVentaPendiente copy a VentaTableSub row into VentaTable by position. VentaTable has
    ''' ten more columns, which those copies leave null. This must run before BuscarVentaPendiente,
    ''' because Rows.Add with more values than the table has columns throws.
    ''' </summary>
    Public Sub CrearDataTableVenta()
        Try
            If Not VentaTable.Columns.Contains("ID_ARTICULO") Then
                With VentaTable
                    .Columns.Add("CANTIDAD", System.Type.GetType("System.Decimal"))
                    .Columns.Add("CANTIDAD_EXTRA", System.Type.GetType("System.Decimal"))
                    .Columns.Add("ID_ARTICULO", System.Type.GetType("System.Int32"))
                    .Columns.Add("ARTICULO", System.Type.GetType("System.String"))
                    .Columns.Add("PRECIO", System.Type.GetType("System.Decimal")) 'COSTO PARA LUGO
                    .Columns.Add("PRECIOUNITARIO", System.Type.GetType("System.Decimal")) 'PRECIO UNITARIO PARA EL TICKET
                    .Columns.Add("COMPUESTO", System.Type.GetType("System.String")) 'COMPUESTO
                    .Columns.Add("ID_DEPENDE", System.Type.GetType("System.Int32"))
                    .Columns.Add("ID_CAMBIO", System.Type.GetType("System.Int32"))
                    .Columns.Add("cantidadProducto", System.Type.GetType("System.Decimal")) 'Cantidad de producto que le toca en caso de los compuestos
                    .Columns.Add("PUNTOS", System.Type.GetType("System.Int32"))
                    .Columns.Add("promo", System.Type.GetType("System.Int32"))
                    .Columns.Add("id_promocion", System.Type.GetType("System.String"))
                    .Columns.Add("OBSERVACION", System.Type.GetType("System.String"))
                    .Columns.Add("COMPRAMINIMA", System.Type.GetType("System.String"))
                    .Columns.Add("APLICA", System.Type.GetType("System.String"))
                    .Columns.Add("Cortesia_Promo", System.Type.GetType("System.String"))
                    .Columns.Add("IDUserConsumo", System.Type.GetType("System.Int32"))
                    .Columns.Add("IDUserConsumoSuc", System.Type.GetType("System.Int32"))
                    .Columns.Add("EXISTENCIA", System.Type.GetType("System.Decimal"))
                    .Columns.Add("ESPECIAL", System.Type.GetType("System.Int32"))
                    .Columns.Add("CANTIDADESPECIAL", System.Type.GetType("System.Decimal"))
                    .Columns.Add("CANTIDAD_EXTRA_DETALLE", System.Type.GetType("System.Decimal"))
                    .Columns.Add("ID_DEPENDE_EXTRA", System.Type.GetType("System.Int32"))
                    .Columns.Add("CANTIDADXTICKET", System.Type.GetType("System.Int32"))
                    .Columns.Add("SOLOMOST", System.Type.GetType("System.Int32"))
                End With
            End If
            If Not VentaTableSub.Columns.Contains("ID_ARTICULO") Then
                With VentaTableSub
                    .Columns.Add("CANTIDAD", System.Type.GetType("System.Decimal"))
                    .Columns.Add("CANTIDAD_EXTRA", System.Type.GetType("System.Decimal"))
                    .Columns.Add("ID_ARTICULO", System.Type.GetType("System.Int32"))
                    .Columns.Add("ARTICULO", System.Type.GetType("System.String"))
                    .Columns.Add("PRECIO", System.Type.GetType("System.Decimal")) 'COSTO PARA LUGO
                    .Columns.Add("PRECIOUNITARIO", System.Type.GetType("System.Decimal")) 'PRECIO UNITARIO PARA EL TICKET
                    .Columns.Add("COMPUESTO", System.Type.GetType("System.String")) 'COMPUESTO
                    .Columns.Add("ID_DEPENDE", System.Type.GetType("System.Int32"))
                    .Columns.Add("ID_CAMBIO", System.Type.GetType("System.Int32"))
                    .Columns.Add("cantidadProducto", System.Type.GetType("System.Decimal")) 'Cantidad de producto que le toca en caso de los compuestos
                    .Columns.Add("PUNTOS", System.Type.GetType("System.Int32"))
                    .Columns.Add("promo", System.Type.GetType("System.Int32"))
                    .Columns.Add("id_promocion", System.Type.GetType("System.String"))
                    .Columns.Add("OBSERVACION", System.Type.GetType("System.String"))
                    .Columns.Add("COMPRAMINIMA", System.Type.GetType("System.String"))
                    .Columns.Add("APLICA", System.Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, formulario, "CrearDataTableVenta()")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts an internal sale header, then registers its inventory movement. Consulta is spliced
    ''' between DETALLE and ID_USUARIOVENTA, so it must be empty or a run of "COLUMN = value, "
    ''' assignments ending with a comma to keep the SET list valid. Returns the new id, or 0 when a
    ''' MySqlException occurs before the id is assigned. Exception types other than MySqlException
    ''' are not caught here.
    ''' </summary>
    Public Function InsertarVentaInterna(ByVal Consulta As String) As Integer
        Try
            ' Reset first so that a failed insert returns 0 instead of the id left over from the
            ' previous call on this instance.
            iID_VENTAINTERNA = 0
            ' The True argument asks the wrapper for an id, and its return value is kept as the
            ' new VENTAINTERNA id that the inventory movement is linked to. The row is written
            ' with STATUS 1 and TRASPASO 1, and both FECHAALTA and ACTUALIZACION come from the
            ' server's NOW().
            iID_VENTAINTERNA = cnx.manipuladorDatos("insert into VENTAINTERNA set  " &
                                         "FECHAALTA = NOW(), " &
                                         "ID_SUCURSAL = " & IDSucursal & ", " &
                                         " ID_SUCURSALVENTA = " & iID_SUCURSALVENTA & ", " &
                                         " PAGOTOTAL = " & dPAGOTOTAL & ", " &
                                         " ACTUALIZACION = NOW(), STATUS = 1, DETALLE='" & EscaparTexto(sDETALLE) & "'," &
                                         Consulta &
                                         " ID_USUARIOVENTA = " & IDUsuario & ", " &
                                         "ID_USUARIOVENTASUCURSAL = " & IDUsuarioSucursal & ", " &
                                         "   TRASPASO = 1  ; ", True)
            With Inventario
                ' The movement type is looked up by its flags, TRASPASO = 1 and TIPOOPERACION = 2,
                ' rather than by a fixed id. It is handed to the helper before the header movement
                ' is created for table VENTAINTERNA and the new id. An exception in the insert
                ' skips this block, so no movement is created without a header.
                .iID_TIPOMOVIMIENTOINVENTARIO = CInt(cnx.DevolverCAMPO("ClassVenta", " select ID_TIPOMOVIMIENTOINVENTARIO  from TIPOMOVIMIENTOINVENTARIO WHERE TRASPASO=1 AND TIPOOPERACION=2;"))
                .AltaMovimientoInventario("", "VENTAINTERNA", iID_VENTAINTERNA, "", 1, 0)
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "InsertarVenta")
            MsgBox(ex.Message & " : InsertarVenta")
        End Try
        Return iID_VENTAINTERNA
    End Function

    ''' <summary>
    ''' Writes one detail line of the sale in iID_VENTAINTERNA, so InsertarVentaInterna must have
    ''' run first. It then registers the matching inventory detail movement. Returns False only on
    ''' MySqlException. The new detail id stays in the local idDetalle and is not stored in
    ''' iID_VENTAINTERNADETALLE.
    ''' </summary>
    Public Function InsertarVentaInternaDetalle() As Boolean
        Dim idDetalle As Integer
        Try
            ' Both ID_VENTAINTERNASUCURSAL and ID_SUCURSAL take the session branch. CANTIDAD and
            ' CANTIDADTOTAL come from separate fields, so the entered quantity and the total
            ' stored beside it can differ.
            idDetalle = cnx.manipuladorDatos("insert into VENTAINTERNADETALLE set  " & _
                                       "ID_VENTAINTERNA = " & iID_VENTAINTERNA & ", " &
                                       " ID_VENTAINTERNASUCURSAL = " & IDSucursal & ", " &
                                       " ID_ARTICULO = " & iID_ARTICULO & ", " &
                                       " CANTIDAD = " & dCANTIDAD & ", " &
                                       " CANTIDADTOTAL = " & dCANTIDADTOTAL & ", " &
                                       " ID_SUCURSAL = " & IDSucursal & ", " &
                                       " STATUS = 1, ACTUALIZACION = NOW(); ", True)
            With Inventario
                .iID_ARTICULO = iID_ARTICULO
                ' The helper gets dCANTIDADTOTAL as both quantity and total. PRODUCCION and
                ' CONVERSION are zeroed each time so that flags left by an earlier movement on the
                ' same reused helper do not carry into this one.
                .dCANTIDAD = dCANTIDADTOTAL
                .dCANTIDADTOTAL = dCANTIDADTOTAL
                .iPRODUCCION = 0
                .iCONVERSION = 0
                ' Links the inventory detail to the VENTAINTERNADETALLE row just inserted and
                ' names ventainternadetalleprecio as the table holding its price rows.
                .AltaDetallesMovimientoInventario("VENTAINTERNADETALLE", idDetalle, False, "ventainternadetalleprecio", "", 1, "", "")
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "InsertarVentaDetalle")
            Return False
        End Try
        Return True
    End Function

#Region "Precio de Articulo DETALLE"

    ''' <summary>
    ''' Writes one price row for a detail. The caller sets iID_VENTAINTERNADETALLE,
    ''' iID_COMPRAPRECIOARTICULO, dCANTIDAD, dPRECIOUNITARIO and dPRECIOTOTAL beforehand.
    ''' PRECIOTOTAL is stored as given, not computed here: 3 units at 12.50 need dPRECIOTOTAL =
    ''' 37.50 from the caller. Returns False on MySqlException.
    ''' </summary>
    Public Function InsertarVentaInternaDetallePrecio() As Boolean
        Try
            cnx.manipuladorDatos(" INSERT INTO ventainternadetalleprecio SET " &
                                      "ID_VENTAINTERNADETALLE = " & iID_VENTAINTERNADETALLE & ", " &
                                      " ID_COMPRAPRECIOARTICULO = " & iID_COMPRAPRECIOARTICULO & ", " &
                                      " CANTIDAD = " & dCANTIDAD & ", " &
                                      " PRECIOUNITARIO = " & dPRECIOUNITARIO & ", " &
                                      " PRECIOTOTAL = " & dPRECIOTOTAL & ", " &
                                      " STATUS = 1 ;", False)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "InsertarVentaInternaDetallePrecio")
            Return False
        End Try
    End Function

#End Region

    '**************************************************************************************
    Public Sub CancelarVenta()
        ' Cancels the internal sale by setting STATUS = 0 instead of deleting it. The row is
        ' matched on the id and both branch columns, so a sale with the same number from another
        ' branch is untouched. It then switches off the inventory movement InsertarVentaInterna
        ' created. The two updates are separate statements, so if the second fails the header
        ' stays cancelled.
        Try
            cnx.manipuladorDatos(" UPDATE VENTAINTERNA SET " &
                                 "STATUS = 0, " &
                                 "ACTUALIZACION = NOW(), ID_SUCURSALACTUALIZA='" & IDSucursal & "' " &
                                 " WHERE ID_VENTAINTERNA= " & iID_VENTAINTERNA & " " &
                                 " and ID_SUCURSAL = " & IDSucursal &
                                 "  AND ID_SUCURSALVENTA = " & iID_SUCURSALVENTA & " ;", False)
            With Inventario
                ' Movements are found by TABLA = 'VENTAINTERNA' together with ID_TABLA, the same
                ' pair that AltaMovimientoInventario received when the sale was inserted, limited
                ' to the session branch.
                cnx.manipuladorDatos(" UPDATE INVENTARIOMOVIMIENTO SET " &
                                 " STATUS = 0, " &
                                 "ACTUALIZACION = NOW() " &
                                 " WHERE ID_TABLA = " & iID_VENTAINTERNA & " " &
                                 " AND TABLA = 'VENTAINTERNA' " &
                                 " AND ID_SUCURSAL = " & IDSucursal & " " & " ;", False)
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "CancelarVenta")
        End Try
    End Sub

#Region "Cancelar Precio de Articulo DETALLE"
    ''' <summary>
    ''' Reverses one detail line. It marks the detail and its inventory detail movement inactive and
    ''' hands dCANTIDADTOTAL of iID_ARTICULO to ActualizaAumentaInventario. It then passes each
    ''' price row recorded for the detail to CancelarPrecioArticulo. Callers set
    ''' iID_VENTAINTERNADETALLE, iID_ARTICULO and dCANTIDADTOTAL first.
    ''' </summary>
    Public Sub CancelarVentaDetalle()
        Dim ConsultaPrecio As MySqlDataReader, RowComprasPrecio As DataRow
        Try
            CrearBDArticuloPrecioTable()
            PrecioArticuloTable.Rows.Clear()
            ' Filtering on ID_ARTICULO as well as the detail id means a mismatch between the two
            ' fields updates no detail row, while the inventory and price steps below still run.
            cnx.manipuladorDatos("UPDATE VENTAINTERNADETALLE SET " &
                             " STATUS = 0, " &
                             "ACTUALIZACION = NOW(), ID_SUCURSALACTUALIZA='" & IDSucursal & "' " &
                             " WHERE ID_VENTAINTERNADETALLE = " & iID_VENTAINTERNADETALLE & " " &
                             " AND ID_ARTICULO = " & iID_ARTICULO & " " & " ;", False)
            With Inventario
                cnx.manipuladorDatos(" UPDATE inventariomovimientodetalle SET " &
                                    " ACTUALIZACION = NOW(), " &
                                    " STATUS = 0 " &
                                    " WHERE  TABLA ='VENTAINTERNADETALLE' " &
                                    " AND ID_TABLA = " & Me.iID_VENTAINTERNADETALLE & " " &
                                    " and ID_SUCURSAL = " & IDSucursal & "  ;", False)
                .iID_ARTICULO = Me.iID_ARTICULO
                .dCANTIDADTOTAL = dCANTIDADTOTAL
                .ActualizaAumentaInventario()
                ' The price rows are copied into PrecioArticuloTable, and the reader is closed and
                ' the connection released before the loop. As a result, CancelarPrecioArticulo
                ' never runs while this reader is still open.
                ConsultaPrecio = cnx.consulta(" select " &
                                            "ID_VENTAINTERNADETALLEPRECIO, " &
                                            "ID_COMPRAPRECIOARTICULO, " &
                                            "CANTIDAD, " &
                                            "PRECIOUNITARIO " &
                                            " from ventainternadetalleprecio " &
                                            " WHERE " & _
                                            " ID_VENTAINTERNADETALLE= " & iID_VENTAINTERNADETALLE & " " &
                                            " and ID_SUCURSAL = " & IDSucursal & "  ;")
                Do While ConsultaPrecio.Read
                    PrecioArticuloTable.Rows.Add(ConsultaPrecio.GetValue(0),
                                                 ConsultaPrecio.GetValue(1),
                                                 ConsultaPrecio.GetValue(2),
                                                 ConsultaPrecio.GetValue(3))
                Loop
                ConsultaPrecio.Close()
                cnx.Desconectar()
                ' Item(1) is ID_COMPRAPRECIOARTICULO and Item(2) is the quantity taken at that
                ' purchase price. Each row becomes its own call: a detail split as 4 + 6 across
                ' two purchase prices produces two calls, with 4 and with 6.
                For Each RowComprasPrecio In PrecioArticuloTable.Rows
                    .iID_COMPRAPRECIOARTICULO = RowComprasPrecio.Item(1)
                    .CancelarPrecioArticulo(RowComprasPrecio.Item(2))
                Next
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "CancelarVentaDetalle")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Reads INVENTARIO.EXISTENCIA for iID_ARTICULO in the session branch. Forma goes into
    ''' DevolverCAMPO's first argument, the slot other calls fill with a class name. A
    ''' MySqlException yields -100 instead of a stock figure, and the Decimal read is widened to
    ''' Double on return.
    ''' </summary>
    Public Function ObtenerExistencia(ByVal Forma As String) As Double
        Dim DEC_ExistenciaActual As Decimal
        Try
            DEC_ExistenciaActual = cnx.DevolverCAMPO(Forma, "SELECT EXISTENCIA FROM INVENTARIO where ID_ARTICULO = '" & iID_ARTICULO & "'" &
                               "  and ID_SUCURSAL=" & IDSucursal & ";")
            Return DEC_ExistenciaActual
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "ObtenerExistencia")
            Return -100
        End Try

    End Function

    ''' <summary>
    ''' Returns the branch's active inventory with id, name, key, stock and unit. The left join
    ''' keeps articles without a unit, while the inner join to articulodetalle drops articles that
    ''' have no detail row. On MySqlException an empty table with no columns is returned.
    ''' </summary>
    Public Function DataInventario() As DataTable
        Dim dt2 As New DataTable
        Try
            Return cnx.DataTable("SELECT   i.ID_ARTICULO AS NUM, NOMBRE, CLAVE,   EXISTENCIA, U.UNIDAD  FROM  articulo a  inner join  inventario i on  (a.ID_ARTICULO = i.ID_ARTICULO)    inner join articulodetalle d on (d.ID_ARTICULO = a.ID_ARTICULO)    left join unidad u on (u.ID_UNIDAD = a.ID_UNIDAD)  where i.STATUS = 1 and  i.ID_SUCURSAL=" & IDSucursal & " ;")
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassVenta", "DataInventario")
            Return dt2
        End Try
    End Function

    'Buscar tarjeta de puntos
    Public Function BuscarTarjeta(ByVal numero As String) As Boolean
        Try
            Dim resultados As MySqlDataReader

            ' Cleared before the query, so any path that fails before a row is read leaves the
            ' card marked as not found.
            bEncontro = False

            ' Looks the card up by its trimmed, escaped number and requires the card, its client
            ' and its issuing branch to be active. The client join matches id and branch together.
            ' LIMIT 0,1 returns at most one row.
            resultados = cnx.consulta(" SELECT concat(c.NOMBRE,' ',c.apellido) as nombre, tp.SALDO, tp.ID_CLIENTE, tp.ID_TARJETAPUNTOS, tp.NUMERO, tp.fechaalta, s.nombre, " & _
                                      " tp.id_clientesucursal, tp.id_sucursal FROM tarjetapuntos tp " &
                                     " INNER JOIN cliente c ON (tp.ID_CLIENTE = c.ID_CLIENTE AND tp.ID_CLIENTESUCURSAL = C.ID_SUCURSAL) " &
                                      " INNER JOIN sucursal s on (tp.ID_SUCURSAL = s.ID_SUCURSAL) " &
                                     " WHERE tp.NUMERO = '" & MySqlHelper.EscapeString(Trim(numero)) & "' AND c.status=1 AND tp.status=1 And s.status=1 LIMIT 0,1; ")

            ' Read is called once, so only the first row matters. HasRows then chooses between
            ' copying the columns and blanking the fields.
            resultados.Read()
            If resultados.HasRows Then
                sNOMBRE = resultados.GetValue(0)
                dSALDO = resultados.GetValue(1)
                ' The field order differs from the column order: ordinal 7 is the client's branch
                ' and 8 the card's branch. They come after the issuing branch name at 6 and pair
                ' with the client id at 2 and the card id at 3.
                iID_Cliente = resultados.GetValue(2)
                iID_ClienteSuc = resultados.GetValue(7)
                iID_tarjeta = resultados.GetValue(3)
                iID_tarjetaSuc = resultados.GetValue(8)
                sNUMTARJETA = resultados.GetValue(4)
                bEncontro = True
                fechaAltaTarjeta = resultados.GetValue(5)
                sSUCURSALTARJETA = resultados.GetValue(6)
            Else
                ' On a miss the name and all four ids are blanked, dSALDO is set to 0 and
                ' sNUMTARJETA to "0", so callers can test either bEncontro or the card number.
                sNOMBRE = ""
                dSALDO = 0
                iID_Cliente = ""
                iID_ClienteSuc = ""
                iID_tarjeta = ""
                iID_tarjetaSuc = ""
                sNUMTARJETA = "0"
                bEncontro = False
            End If
            resultados.Close()
            cnx.Desconectar()
            Return bEncontro
        Catch ex As MySqlException
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    'Realizar Venta 


    Public Sub colorearGrid(columna As String, ByRef grid As DataGridView)
        ' Walks every grid row. The named column, which callers pass as "cantidad", is filled only
        ' on parent lines, so parents are painted light blue and sub-lines light yellow. Sub-lines
        ' carry their quantity in cantidad_extra, and those at 0 or below are hidden. A parent's
        ' cantidad_extra is empty, so parents skip the visibility step entirely.
        For Each row In grid.Rows
            Dim textBox As Object
            textBox = row.Cells(columna)
            ' Se pone en conndicion si es tipo producto
            If textBox.value.ToString() <> "" Then
                row.DefaultCellStyle.BackColor = Color.LightBlue
            Else
                row.DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            End If
            ' Se pone en conndicion si es tipo producto
            If row.Cells("cantidad_extra").Value.ToString() <> "" Then
                If (row.Cells("cantidad_extra").Value <= 0) Then
                    ' The current cell is cleared first because a DataGridView will not hide the
                    ' row that holds the current cell.
                    grid.CurrentCell = Nothing
                    grid.Rows(row.Index).Visible = False
                Else
                    grid.Rows(row.Index).Visible = True
                End If
                ' After each change the current cell moves to the row just handled if it is still
                ' visible, and otherwise to the first cell of the grid, so the grid always ends
                ' the step with a current cell.
                If grid.Rows(row.Index).Visible Then
                    grid.CurrentCell = grid.Item(0, row.Index)
                Else
                    grid.CurrentCell = grid.Item(0, 0)
                End If

            End If
            ' Fin
        Next
    End Sub

    ''' <summary>
    ''' Collects the distinct article ids in grid column 2, which is ID_ARTICULO in VentaTable's
    ''' layout, and returns them as a quoted, comma-separated list seeded with '0'. Ids are
    ''' prepended, so rows with 5, 7, 5 give '7','5','0'. An empty grid gives just '0', so the list
    ''' is never empty.
    ''' </summary>
    Public Function arregloArticulosVenta(ByRef grid As DataGridView) As String
        Dim contador As Integer
        Dim arreglo As ArrayList
        Dim id_articulo As String = ""
        Dim cadena As String = "'0'"
        arreglo = New ArrayList
        Try
            If grid.RowCount > 0 Then

                For x As Integer = 0 To grid.Rows.Count - 1
                    id_articulo = grid.Rows(x).Cells(2).Value.ToString()
                    ' IndexOf on the ArrayList compares the cell text, so each id is kept only
                    ' once no matter how many rows repeat it.
                    contador = arreglo.IndexOf(id_articulo)

                    If contador = -1 Then
                        arreglo.Add(id_articulo)
                    End If

                Next
            End If
            For Each elemento In arreglo
                cadena = "'" & elemento & "'," & cadena
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return cadena
    End Function

    ''' <summary>
    ''' Spells an amount in Spanish words for tickets: "215" gives "DOSCIENTOS QUINCE  PESOS 0/100
    ''' M.N ". It works on the text, not on a numeric value. It strips a leading minus and leading
    ''' zeros, splits at the point into integer and cent digits, and walks the integer digits from
    ''' left to right, choosing each word from the digit's power of ten. Amounts above 999,999,999
    ''' return an empty string.
    ''' </summary>
    Public Function CantidadALetras(ByVal numero As String) As String
        Dim num As String = ""
        Dim cadenaEntero As String = ""
        Dim cadenaCentavos As String = ""
        Dim Estado As String = "N"

        ' Revisamos si el numero es negativo
        If Mid(numero, 1, 1) = "-" Then
            ' Drops the sign and starts the result with "menos ": "-40" continues as "40", and the
            ' words come out starting with MENOS.
            numero = Mid(numero, 2, numero.ToString.Length - 1).ToString
            num = "menos "
        End If

        ' Strips leading zeros one at a time, so "0075" becomes "75". If nothing is left, any
        ' "menos " prefix is dropped as well, so "-0" has no sign word.
        For i As Integer = 1 To numero.ToString.Length
            If Mid(numero, 1, 1) = "0" Then
                numero = Trim(Mid(numero, 2, numero.ToString.Length).ToString)
                If Trim(numero.ToString.Length) = 0 Then num = ""
            Else
                Exit For
            End If
        Next

        ' Buscamos los centavos
        For t As Integer = 1 To Len(numero)
            If Mid(numero, t, 1) = "." Then
                Estado = "S"
            Else
                ' Revismos si fue encontrado el punto para guardar los centavos en una variable, sino los guardamos en la parte entera
                If Estado = "N" Then
                    cadenaEntero = cadenaEntero & Mid(numero, t, 1)
                Else
                    cadenaCentavos = cadenaCentavos & Mid(numero, t, 1)
                End If
            End If
        Next

        ' En caso de que solo se haya ingresado un digito decimal, se concatena con cero; por ejemplo: 1.5 = 1.50
        If Len(cadenaCentavos) = 1 Then
            cadenaCentavos = cadenaCentavos & "0"
        End If

        ' Iniciamos la conversión
        Estado = "N"
        ' The limit is checked on Val of the stripped text, so the cents count too: "999999999.99"
        ' already exceeds it and produces an empty string.
        If Val(numero) <= 999999999 Then
            ' Vemos de derecha a izquierda

            For w As Integer = Len(cadenaEntero) To 1 Step -1

                ' Inicializamos la posicion on el entero
                Dim p As Integer = Len(cadenaEntero) - (w - 1)

                ' digitamos la posicion dela cifera
                Select Case (w - 1)
                    ' Se revisan las centenas
                    Case 2, 5, 8
                        ' w - 1 is the digit's power of ten and p its position from the left. In
                        ' "1250", w = 3 gives p = 2, the digit 2, which falls into this hundreds
                        ' case and writes DOSCIENTOS.
                        Select Case Mid(cadenaEntero, p, 1)
                            Case "1"
                                ' A 1 in the hundreds place reads "cien" only when both following
                                ' digits are 0. "100" gives CIEN, while "105" gives CIENTO CINCO.
                                If Mid(cadenaEntero, p + 1, 1) = "0" And Mid(cadenaEntero, p + 2, 1) = "0" Then
                                    num = num & "cien "
                                Else
                                    num = num & "ciento "
                                End If
                            Case "2"
                                num = num & "doscientos "
                            Case "3"
                                num = num & "trescientos "
                            Case "4"
                                num = num & "cuatrocientos "
                            Case "5"
                                num = num & "quinientos "
                            Case "6"
                                num = num & "seiscientos "
                            Case "7"
                                num = num & "setecientos "
                            Case "8"
                                num = num & "ochocientos "
                            Case "9"
                                num = num & "novecientos "
                        End Select
                        ' Se revisan las decenas
                    Case 1, 4, 7
                        ' Estado records whether the tens word already includes the units. Ten to
                        ' fifteen and whole tens such as 20 or 30 set it to S, so the units case
                        ' adds nothing. Other tens leave it at N: "17" writes "dieci" and then
                        ' "siete ", giving DIECISIETE, and "34" gives TREINTA Y CUATRO.
                        Select Case Mid(cadenaEntero, p, 1)
                            Case "1"
                                If Mid(cadenaEntero, p + 1, 1) = "0" Then
                                    Estado = "S"
                                    num = num & "diez "
                                End If
                                If Mid(cadenaEntero, p + 1, 1) = "1" Then
                                    Estado = "S"
                                    num = num & "once "
                                End If
                                If Mid(cadenaEntero, p + 1, 1) = "2" Then
                                    Estado = "S"
                                    num = num & "doce "
                                End If
                                If Mid(cadenaEntero, p + 1, 1) = "3" Then
                                    Estado = "S"
                                    num = num & "trece "
                                End If
                                If Mid(cadenaEntero, p + 1, 1) = "4" Then
                                    Estado = "S"
                                    num = num & "catorce "
                                End If
                                If Mid(cadenaEntero, p + 1, 1) = "5" Then
                                    Estado = "S"
                                    num = num & "quince "
                                End If
                                ' Comparing single-digit strings with > works here because "6" to
                                ' "9" sort after "5", so sixteen to nineteen take the "dieci"
                                ' prefix.
                                If Mid(cadenaEntero, p + 1, 1) > "5" Then
                                    Estado = "N"
                                    num = num & "dieci"
                                End If
                            Case "2"
                                If Mid(cadenaEntero, p + 1, 1) = "0" Then
                                    num = num & "veinte "
                                    Estado = "S"
                                Else
                                    num = num & "veinti"
                                    Estado = "N"
                                End If
                            Case "3"
                                If Mid(cadenaEntero, p + 1, 1) = "0" Then
                                    num = num & "treinta "
                                    Estado = "S"
                                Else
                                    num = num & "treinta y "
                                    Estado = "N"
                                End If
                            Case "4"
                                If Mid(cadenaEntero, p + 1, 1) = "0" Then
                                    num = num & "cuarenta "
                                    Estado = "S"
                                Else
                                    num = num & "cuarenta y "
                                    Estado = "N"
                                End If
                            Case "5"
                                If Mid(cadenaEntero, p + 1, 1) = "0" Then
                                    num = num & "cincuenta "
                                    Estado = "S"
                                Else
                                    num = num & "cincuenta y "
                                    Estado = "N"
                                End If
                            Case "6"
                                If Mid(cadenaEntero, p + 1, 1) = "0" Then
                                    num = num & "sesenta "
                                    Estado = "S"
                                Else
                                    num = num & "sesenta y "
                                    Estado = "N"
                                End If
                            Case "7"
                                If Mid(cadenaEntero, p + 1, 1) = "0" Then
                                    num = num & "setenta "
                                    Estado = "S"
                                Else
                                    num = num & "setenta y "
                                    Estado = "N"
                                End If
                            Case "8"
                                If Mid(cadenaEntero, p + 1, 1) = "0" Then
                                    num = num & "ochenta "
                                    Estado = "S"
                                Else
                                    num = num & "ochenta y "
                                    Estado = "N"
                                End If
                            Case "9"
                                If Mid(cadenaEntero, p + 1, 1) = "0" Then
                                    num = num & "noventa "
                                    Estado = "S"
                                Else
                                    num = num & "noventa y "
                                    Estado = "N"
                                End If
                            ' A zero in the tens place sets Estado back to N, so a following units
                            ' digit is still spoken, as with the 5 in "105".
                            Case "0"
                                Estado = "N"
                        End Select
                        ' Se revisan las unidades
                    Case 0, 3, 6
                        ' Units are written only while Estado is N. A 1 reads "uno" only in the
                        ' last position (w = 1); in the thousands or millions position it reads
                        ' "un". So "21" gives VEINTIUNO, while "1000000" starts with UN.
                        Select Case Mid(cadenaEntero, p, 1)
                            Case "1"
                                If Estado = "N" Then
                                    If w = 1 Then
                                        num = num & "uno "
                                    Else
                                        num = num & "un "
                                    End If
                                End If
                            Case "2"
                                If Estado = "N" Then
                                    num = num & "dos "
                                End If
                            Case "3"
                                If Estado = "N" Then
                                    num = num & "tres "
                                End If
                            Case "4"
                                If Estado = "N" Then
                                    num = num & "cuatro "
                                End If
                            Case "5"
                                If Estado = "N" Then
                                    num = num & "cinco "
                                End If
                            Case "6"
                                If Estado = "N" Then
                                    num = num & "seis "
                                End If
                            Case "7"
                                If Estado = "N" Then
                                    num = num & "siete "
                                End If
                            Case "8"
                                If Estado = "N" Then
                                    num = num & "ocho "
                                End If
                            Case "9"
                                If Estado = "N" Then
                                    num = num & "nueve "
                                End If
                        End Select
                End Select

                ' Revismos si estamos on el primer digito de los miles; si hay mas digitos, lo ponemos on singular si solo es un digito
                If w = 4 Then

                    ' "mil" follows the thousands digit only if the thousands group is not all
                    ' zeros or the number has at most six digits. For "1000000" the group is
                    ' "000", so the result reads UN MILLÓN with no MIL, while "5000" still gets
                    ' CINCO MIL.
                    If Val(Right(Mid(cadenaEntero, 1, p), 3)) <> 0 Or Len(cadenaEntero) <= 6 Then
                        num = num & "mil "
                    End If
                End If

                ' Revisamos si estamos on el primer digito de los millones; si hay mas digitos, lo ponemos on singular si solo es un digito
                If w = 7 Then
                    ' The singular is used only for exactly seven digits starting with 1.
                    ' "1500000" gives UN MILLÓN QUINIENTOS MIL, and "2500000" gives DOS MILLONES
                    ' QUINIENTOS MIL.
                    If Len(cadenaEntero) = 7 And Mid(cadenaEntero, 1, 1) = "1" Then
                        num = num & "millón "
                    Else
                        num = num & "millones "
                    End If
                End If
            Next
            ' Con la variable num se toman las cifras enteras convertidas a letra y con c los centavos; se imprime la cantidad en letra
            If cadenaCentavos <> "" Then
                CantidadALetras = num & " pesos " & cadenaCentavos & "/100 M.N "
            Else
                CantidadALetras = num & " pesos 0/100 M.N "
            End If

        Else
            ' Sino el número es mayor al indicado se guarda vacía la variable
            CantidadALetras = ""
        End If

        ' The whole result is upper-cased before it is returned, including the "menos" prefix and
        ' the currency ending.
        CantidadALetras = UCase(CantidadALetras)
        Return CantidadALetras
    End Function

    ''' <summary>
    ''' Loads a pending order into VentaTable and binds it to grid. Only the ventaPendiente = True
    ''' path reads data, from the ventatmp tables; False shows a support message and exits. The
    ''' method clears both tables and stages the order's lines in VentaTableSub. It copies each line
    ''' into VentaTable followed by its sub-lines, then reads the header into the public sale
    ''' fields. CrearDataTableVenta must already have run.
    ''' </summary>
    Public Sub BuscarVentaPendiente(folio As String, Sucursal As String, ByRef grid As DataGridView, ventaPendiente As Boolean, Optional IDRemoto As String = "", Optional ID_VentaWeb As String = "")
        Dim tpm, wfdvt, transVentaTmp As String
        Dim resultados As MySqlDataReader
        Dim id As String
        Dim agrearVenta As Boolean
        Dim contador As Integer = 0
        Dim observacion As String = ""
        Dim puntosTarjeta As String = ""
        Dim puntosGastados As Decimal = 0
        Dim puntosGenerados As Decimal = 0
        Dim encontro As Boolean = False
        Dim idGasto As New ArrayList
        Dim id_detalle As String
        Dim id_vta As String = ""
        Dim id_detalleventa As Integer
        Try
            ' Clear removes rows only. The columns created by CrearDataTableVenta stay, so
            ' positional Rows.Add calls keep working.
            VentaTable.Clear()
            VentaTableSub.Clear()

            If ventaPendiente = False Then
                transVentaTmp = "venta"
                wfdvt = "ventadetalle"
                tpm = "ventadetallesub"
                id_detalle = ""
                MsgBox("Contacte a Sistemas, porfavor. BUCANDO VENTA PENDIENTE.", MsgBoxStyle.Critical, "Soporte Sistemas")
                Exit Sub
            Else
                transVentaTmp = "ventatmp"
                wfdvt = "ventatmpdetalle"
                tpm = "ventatmpdetallesub"
                ' id_detalle adds two header columns, the delivery date and the update time. They
                ' appear at ordinals 32 and 33, so the later reads of MotivoCancela,
                ' ID_CLIENTEREMOTO and enviado_por_telefono at ordinals 34 to 36 depend on them
                ' being present.
                id_detalle = ", fechaentrega, date_format(v.actualizacion,'%r') as horaActualiza "
            End If

            If IDRemoto <> "" Then
                ' When IDRemoto is given it replaces the folio as the filter for the parent lines.
                ' The header query further down still filters by folio.
                id = "vd.id_remoto = '" & EscaparTexto(IDRemoto) & "' "
            Else
                id = "vd.ID_VENTA ='" & EscaparTexto(folio) & "' "
            End If

            ' A blank folio leaves both tables cleared and the grid untouched, even when IDRemoto
            ' is given.
            If Trim(folio).Length > 0 Then
                ' Parent lines. Ordinal 0 is ID_VENTADETALLE and 2 the quantity. Ordinal 3 is the
                ' promotion name when the line belongs to one, otherwise the article name. Ordinal
                ' 4 is the cost formatted to two decimals. Ordinals 9 and 10 are the promotion's
                ' minimum purchase and the comma-joined ids of the articles it applies to. Ordinal
                ' 11 is the promo article id, falling back to the article id.
                resultados = cnx.consulta(" SELECT vd.ID_VENTADETALLE, vd.id_articulo, vd.cantidad, " &
                                            " case  " &
                                            " when vd.id_promocion is null then a.nombre " &
                                            " else (select nombre from promocion where id_promocion=vd.id_promocion and status=1)  " &
                                            " end as articulo, " &
                                            " format(vd.costo,2), a.puntos, if(vd.id_promocion is null,0,1) as promocion,  " &
                                            " vd.id_promocion as id_promocion, vd.observacion, " &
                                            " if(vd.id_promocion is not null, (SELECT compraminima FROM promocion where id_promocion=vd.id_promocion), vd.id_promocion) as compraminima, " &
                                            " if(vd.id_promocion is not null, (SELECT GROUP_CONCAT(id_articulo) FROM promocionaplica where id_promocion=vd.id_promocion), vd.id_promocion) " &
                                            " as aplica, if(vd.id_articulopromo is null,vd.id_articulo,vd.id_articulopromo) " &
                                            " FROM " & wfdvt & " vd " &
                                            " inner join articulo a on (vd.id_articulo = a.ID_ARTICULO) " &
                                            " where " & id &
                                            " AND vd.id_sucursal='" & EscaparTexto(Sucursal) & "' AND a.STATUS=1;")

                If resultados.HasRows Then
                    Do While resultados.Read
                        idGasto.Add(resultados.GetValue(0))
                        ' Values map to VentaTableSub's columns in order. ID_VENTADETALLE is
                        ' parked in CANTIDAD_EXTRA, and PRECIO is quantity times unit cost, so 2
                        ' at 35.00 gives 70. COMPUESTO is "padre", ID_DEPENDE takes ordinal 11,
                        ' ID_CAMBIO is empty and cantidadProducto is 1.
                        VentaTableSub.Rows.Add(resultados.GetValue(2), resultados.GetValue(0), resultados.GetValue(1), _
                                            resultados.GetValue(3), resultados.GetValue(2) * resultados.GetValue(4), _
                                            resultados.GetValue(4), "padre", resultados.GetValue(11), Nothing, 1, _
                                            resultados.GetValue(5), resultados.GetValue(6), resultados.GetValue(7), _
                                            resultados.GetValue(8), resultados.GetValue(9), resultados.GetValue(10))
                    Loop
                End If
                resultados.Close()
                cnx.Desconectar()

                ' Each staged parent is copied into VentaTable with CANTIDAD_EXTRA emptied, and
                ' its sub-lines are queried and added right after it. Every parent is therefore
                ' followed by its own children, the grid order VentasPendientes depends on when it
                ' saves.
                For Each rownext As DataRow In VentaTableSub.Rows
                    id_detalleventa = rownext(1)
                    VentaTable.Rows.Add(rownext(0), Nothing, rownext(2), rownext(3), rownext(4), rownext(5),
                                        rownext(6), rownext(7), rownext(8), rownext(9), rownext(10), rownext(11),
                                        rownext(12), rownext(13), rownext(14), rownext(15))
                    ' Sub-line quantity comes back as text that keeps decimals only when there is
                    ' a fractional part, so 2.00 becomes 2. COMPUESTO is "hijo" for plain
                    ' sub-lines and "hijoCambio" when cambio is non-zero. A cambio of 0 is
                    ' returned as NULL for ID_CAMBIO.
                    resultados = cnx.consulta(" SELECT vsd.ID_articulo, if(mod(vsd.cantidad,1) > 0,concat(vsd.cantidad,''),truncate(vsd.cantidad,0)) as cantidad, " &
                                            " a.nombre, vd.id_articulo, 0 as cantidad, if(vsd.cambio=0,null,vsd.cambio) as cambio, " &
                                            " if(vd.id_promocion is null,0,1) as promocion, vd.id_promocion, vsd.observacion, " &
                                            " if(vd.id_promocion is not null, " &
                                            " (SELECT compraminima FROM promocion where id_promocion=vd.id_promocion), vd.id_promocion) as compraminima, " &
                                            " if(vd.id_promocion is not null, " &
                                            " (SELECT GROUP_CONCAT(id_articulo) FROM promocionaplica where id_promocion=vd.id_promocion), vd.id_promocion) as aplica, " &
                                            " if(vsd.cambio=0,'hijo','hijoCambio') as compuesto, 0 as id_articulocompuesto,0 as id_compuestodetalle " &
                                            " FROM " & tpm & " vsd " &
                                            " inner join articulo a on (vsd.id_articulo = a.ID_ARTICULO) " &
                                            " inner join " & wfdvt & " vd on (vd.id_ventadetalle = vsd.ID_VENTADETALLE AND vd.id_sucursal = vsd.id_ventadetallesucursal) " &
                                            " where vsd.ID_VENTAdetalle ='" & id_detalleventa & "' AND vsd.STATUS = 1 AND a.STATUS=1  AND vsd.id_sucursal='" & EscaparTexto(Sucursal) & "'  ;")

                    If resultados.HasRows Then
                        Do While resultados.Read
                            ' Sub-lines leave CANTIDAD empty and carry their quantity in
                            ' CANTIDAD_EXTRA, with PRECIO and PRECIOUNITARIO set to 0. ID_DEPENDE
                            ' holds the parent line's article id. The empty CANTIDAD is what
                            ' colorearGrid and VentasPendientes use to tell children from parents.
                            VentaTable.Rows.Add(Nothing, resultados.GetValue(1), resultados.GetValue(0),
                                                resultados.GetValue(2), 0, 0, resultados.GetValue(11),
                                                resultados.GetValue(3), resultados.GetValue(5), resultados.GetValue(4), 0,
                                                resultados.GetValue(6), resultados.GetValue(7), resultados.GetValue(8),
                                                resultados.GetValue(9), resultados.GetValue(10))
                        Loop
                    End If

                    resultados.Close()
                    cnx.Desconectar()
                Next

                ' Reads the order header. Client data comes from cliente when the ID_VentaWeb
                ' column is 0, with cliente_app as a fallback for name, street and branch;
                ' otherwise it comes from cliente_web and its principal address and phone. The
                ' where clause keeps card movements of this folio, or orders with none, and LIMIT
                ' 1 keeps a single row. efectivo falls back to the payment row's importe when the
                ' header stores 0.
                resultados = cnx.consulta("SELECT v.id_venta, v.fechaalta, v.id_tipoventa, " &
                                          "v.pagototal, if(v.efectivo = 0,vdp.importe,v.efectivo) as efectivo, " &
                                          "a.nombre, if (ID_VentaWeb = 0,concat(if(c.nombre is null,c2.nombre,c.nombre),' ',if(c.apellido is null, '', c.apellido)),CONCAT(c3.nombre,' ',c3.apellido)) as nombreCliente, " &
                                          "tp.numero, tpm.cantidad, tpm.PUNTOSGENERADOS, tpm.PUNTOSCANJEADOS, tv.tipo, s.nombre, " &
                                          "v.ALIAS_CLIENTE, tpm.costo, tpm.id_articulo, v.todopagado, " &
                                          "if (ID_VentaWeb = 0,c.id_cliente,c3.id_cliente_web) id_cliente, if (ID_VentaWeb = 0,c.id_telefono,(SELECT ID_TELEFONO_WEB FROM telefono_web WHERE ID_Cliente_Web = c3.ID_CLIENTE_WEB AND telefono_principal = 1)) id_telefono, if (ID_VentaWeb = 0,c.extension,'') extension, " &
                                          "if (ID_VentaWeb = 0,if(c.nombre is null,c2.nombre,c.nombre),c3.nombre) as nombre, if (ID_VentaWeb = 0,c.apellido,c3.apellido) apellido, " &
                                          "if (ID_VentaWeb = 0,if(c.calle is null, c2.calle, c.calle), (SELECT calle FROM direccion_web WHERE ID_Cliente_Web = c3.ID_CLIENTE_WEB AND direccion_principal = 1)) as calle, " &
                                          "if (ID_VentaWeb = 0,if(c.numero is null, '', c.numero), (SELECT numexterior FROM direccion_web WHERE ID_Cliente_Web = c3.ID_CLIENTE_WEB AND direccion_principal = 1)) as numero, " &
                                          "if (ID_VentaWeb = 0,if(c.interior is null, '', c.interior), (SELECT numinterior FROM direccion_web WHERE ID_Cliente_Web = c3.ID_CLIENTE_WEB AND direccion_principal = 1)) as interior, " &
                                          "if (ID_VentaWeb = 0,if(c.id_colonia is null, '0', c.id_colonia),d.id_sis_colonia) as id_colonia, " &
                                          "if (ID_VentaWeb = 0,if(c.detalles is null, '', c.detalles), (SELECT etiqueta FROM direccion_web WHERE ID_Cliente_Web = c3.ID_CLIENTE_WEB AND direccion_principal = 1)) as detalles, " &
                                          "v.id_tipoventa, if (ID_VentaWeb = 0,if(c.id_sucursal is null,c2.id_sucursal,c.id_sucursal),c3.id_sucursal) as id_sucursal, " &
                                          "concat(ifnull(v.observacion, ''),' ',ifnull(v.DETALLE, '')) as observacion, v.pasoporel, " &
                                          "v.id_tipopagoventa " &
                                          id_detalle & ", v.MotivoCancela, c2.ID_CLIENTEREMOTO, " &
                                          "v.enviado_por_telefono AS enviado_por_telefono " &
                                          " FROM " & transVentaTmp & " v " &
                                          " left join ventatmpdetallepago vdp on (v.id_venta = vdp.id_ventatmp and v.id_sucursal = vdp.id_sucursal) " &
                                          " left join cliente c on (c.ID_CLIENTE = v.ID_CLIENTE and c.id_sucursal = v.id_clientesucursal) " &
                                          " left join cliente_app c2 on (c2.ID_CLIENTEREMOTO = v.ID_CLIENTEREMOTO and c2.id_sucursal = v.id_clientesucursal) " &
                                          " LEFT JOIN cliente_web c3 ON c3.id_cliente_web = v.id_cliente and c3.id_sucursal = v.ID_CLIENTESUCURSAL " &
                                          " left join direccion_web d on (d.id_cliente_web = c3.id_cliente_web and direccion_principal = 1) " &
                                          " left join tarjetapuntos tp on (tp.id_tarjetapuntos = v.id_tarjetapuntos and tp.id_sucursal = v.id_tarjetapuntossucursal) " &
                                          " left join tarjetapuntosmovimiento tpm on (tpm.ID_TARJETAPUNTOS = tp.ID_TARJETAPUNTOS and tpm.id_tarjetapuntossucursal = tp.id_sucursal) " &
                                          " left join articulo a on (a.id_articulo = tpm.ID_ARTICULO) " &
                                          " inner join tipoventa tv on (tv.id_tipoventa=v.id_tipoventa) " &
                                          " inner join sucursal s on (v.id_sucursal = s.ID_SUCURSAL) " &
                                          " where v.id_venta='" & EscaparTexto(folio) & "' and if(tpm.id_venta is null,v.id_venta,tpm.id_venta) = '" & EscaparTexto(folio) & "' " &
                                          "  and v.id_sucursal = '" & EscaparTexto(Sucursal) & "' limit 1 ;")


                If resultados.HasRows Then
                    Do While resultados.Read
                        If resultados.GetValue(0) IsNot DBNull.Value Then
                            id_venta = resultados.GetValue(0)
                        Else
                            id_venta = ""
                        End If

                        ' On this path fechaVenta takes the delivery date at ordinal 32 and
                        ' fechaActualizacion the update time at 33. The fechaalta branch is used
                        ' only when id_detalle is empty.
                        If id_detalle <> "" Then
                            If resultados.GetValue(32) IsNot DBNull.Value Then
                                fechaVenta = resultados.GetValue(32)
                            End If
                            If resultados.GetValue(33) IsNot DBNull.Value Then
                                fechaActualizacion = resultados.GetValue(33)
                            End If
                        Else
                            If resultados.GetValue(1) IsNot DBNull.Value Then
                                fechaVenta = resultados.GetValue(1)
                            End If
                        End If

                        totalVenta = resultados.GetValue(3)

                        If resultados.GetValue(4) IsNot DBNull.Value Then
                            'Revisamos si el cmaop efectivo es menor al pago total, si es asi significa que metio tarjete
                            efectivo = resultados.GetValue(4)
                        End If

                        ' When the card movement has both an article name and spent points, a
                        ' negative "puntos" line is added. For 2 items at a points cost of 15.00,
                        ' PRECIO gets -30.00, ID_ARTICULO receives the card number, ID_DEPENDE the
                        ' article id and PUNTOS the points spent. Its CANTIDAD and CANTIDAD_EXTRA
                        ' are both empty, so VentasPendientes writes nothing for it.
                        If resultados.GetValue(5) IsNot DBNull.Value And resultados.GetValue(10) IsNot DBNull.Value Then
                            'Primero si se utilizo algun punto
                            observacion = "DESCUENTO DE PUNTOS " & resultados.GetValue(5)
                            VentaTable.Rows.Add(Nothing, Nothing, resultados.GetValue(7), observacion, -(resultados.GetValue(8) * resultados.GetValue(14)), _
                                                      resultados.GetValue(14), "puntos", resultados.GetValue(15), Nothing, _
                                                      resultados.GetValue(8), resultados.GetValue(10), 0, Nothing, _
                                                      Nothing, Nothing, Nothing)
                            '2= articulo, producto en la cual se el cual se gastaron los puntos, 3 = id_articulo del producto
                            '4 = nombre del producto  5 = puntos, 6 = tipo(puntos),7 = float generador de puntos, 8=costo promedio de los puntos
                        End If
                        ' Ordinal 6 is the computed full name. When it is present, the name and
                        ' surname at 20 and 21 are kept separately and joined. Otherwise the typed
                        ' alias at 13 becomes nombreCompleto.
                        If resultados.GetValue(6) IsNot DBNull.Value Then
                            If resultados.GetValue(20) IsNot DBNull.Value Then
                                nombreCliente = resultados.GetValue(20)
                            Else
                                nombreCliente = ""
                            End If
                            If resultados.GetValue(21) IsNot DBNull.Value Then
                                apellido = resultados.GetValue(21)
                            Else
                                apellido = ""
                            End If
                            nombreCompleto = nombreCliente & " " & apellido
                        Else
                            If resultados.GetValue(13) IsNot DBNull.Value Then
                                nombreCompleto = resultados.GetValue(13)
                            Else
                                nombreCompleto = ""
                            End If
                        End If

                        'Sacamos el numero de tarjeta si es que esta encontro
                        If resultados.GetValue(7) IsNot DBNull.Value Then
                            sNUMTARJETA = resultados.GetValue(7)
                        Else
                            sNUMTARJETA = ""
                        End If

                        'si la venta tiene tarjeta.....
                        If resultados.GetValue(9) IsNot DBNull.Value Then
                            'puntos a generar
                            puntosGenerados = puntosGenerados + resultados.GetValue(9)
                        End If

                        If resultados.GetValue(10) IsNot DBNull.Value Then
                            'puntos a gastados
                            puntosGastados = puntosGastados + resultados.GetValue(10)
                        End If
                        ' These columns are assigned without a DBNull check, so they must be
                        ' non-null. A NULL here throws, the outer handler logs it, and the grid is
                        ' not rebound.
                        tipoVenta = resultados.GetValue(11)
                        id_tipoVenta = resultados.GetValue(27)
                        todopagado = resultados.GetValue(16)
                        pasoporel = resultados.GetValue(30)
                        id_tipopagoventa = resultados.GetValue(31)

                        If resultados.GetValue(17) IsNot DBNull.Value Then
                            id_cliente = resultados.GetValue(17)
                        Else
                            id_cliente = ""
                        End If

                        If resultados.GetValue(35) IsNot DBNull.Value Then
                            id_clienteremoto = resultados.GetValue(35)
                        Else
                            id_clienteremoto = ""
                        End If

                        If resultados.GetValue(28) IsNot DBNull.Value Then
                            id_clientesucursal = resultados.GetValue(28)
                        Else
                            id_clientesucursal = ""
                        End If

                        If resultados.GetValue(29) IsNot DBNull.Value Then
                            observacionVenta = resultados.GetValue(29)
                        Else
                            observacionVenta = ""
                        End If
                        If resultados.GetValue(34) IsNot DBNull.Value Then
                            MotivoCancela = resultados.GetValue(34)
                        Else
                            MotivoCancela = ""
                        End If

                        enviadoPorTelefono = resultados.GetValue(36)
                    Loop

                    ' After the loop, the folio argument overwrites id_venta, the cancel reason is
                    ' pushed to FormDetallesVentas, and existeVenta becomes True. None of this
                    ' happens when the header query returns nothing, so existeVenta keeps its
                    ' previous value.
                    FormDetallesVentas.MotivoCancela = MotivoCancela
                    id_venta = folio

                    pGenerados = puntosGenerados
                    pGastados = puntosGastados
                    existeVenta = True
                End If

                resultados.Close()
                cnx.Desconectar()

                ' Binding happens even when no header row was found, so the grid shows whatever
                ' lines were loaded. colorearGrid then paints parents and children and hides
                ' zero-quantity sub-lines.
                grid.DataSource = VentaTable
                colorearGrid("cantidad", grid)
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, formulario, "ClassVenta - BuscaVenta()")
        End Try
    End Sub


    ''' <summary>
    ''' Saves the current grid as a new pending order and returns its id as text. It returns "" when
    ''' the header insert yields no id or anything fails. The header is written with STATUS 0,
    ''' followed by one ventatmpdetalle row per parent line, one ventatmpdetallesub row per sub-line
    ''' and one ventatmpdetallepago row per row of FormPagoVenta.gridPagos. Only then is STATUS set
    ''' to 1, so an order interrupted midway stays at 0.
    ''' </summary>
    Public Function VentasPendientes(idTipoPago As Integer, idTarjeta As String, numTarjeta As String,
                                     idTarjetaSuc As String, idCliente As String, idClienteSuc As String,
                                     nombreCliente As String, totalVenta As String, efectivo As String,
                                     saldo As String, pGenerados As Integer, pGastados As Integer,
                                     tipoVenta As Integer, numCortesia As String, ByRef grid As DataGridView,
                                     Form As String, fechaHoraPedido As String, idSucursal As Integer,
                                     todoPagado As Integer, Optional iPedido_Mas_Tarde As Integer = 0, Optional idPlataforma As Integer = 2) As String
        Dim id_ventatmp As String = ""
        Dim agregarNombre, actualizarDatos, actualizarTemporales, actualizarCliente2, actualizarObs, actualizarTarjeta, efectivoPagadoVenta, campoPedido, id_departamento, id_departamentovigia, id_detallepromo As String
        Dim regresar As String = ""
        Dim VentaGuardada, id_detallevta, id_cat As Integer

        Try
            ' Both branches write ALIAS_CLIENTE, and only a non-blank idCliente adds the client id
            ' and client branch to the SET list. Each fragment ends with ", " so it can be dropped
            ' in ahead of the next column.
            If Trim(idCliente) <> "" Then
                agregarNombre = " ALIAS_CLIENTE = '" & MySqlHelper.EscapeString(If(nombreCliente, "")) & "', "
                actualizarCliente2 = " ID_CLIENTE =  '" & EscaparTexto(Trim(idCliente)) & "', " &
                                            "ID_CLIENTESUCURSAL='" & EscaparTexto(Trim(idClienteSuc)) & "', "
            Else
                agregarNombre = " ALIAS_CLIENTE = '" & MySqlHelper.EscapeString(If(nombreCliente, "")) & "', "
                actualizarCliente2 = ""
            End If
            If Trim(idTarjeta) <> "" And Trim(numTarjeta) <> "" Then
                actualizarTarjeta = ""
            Else
                actualizarTarjeta = ""
            End If
            If Trim(numCortesia) <> "" Then
                actualizarObs = "OBSERVACION ='" & MySqlHelper.EscapeString(If(observacionVenta, "")) & "', "
            Else
                actualizarObs = "OBSERVACION ='" & MySqlHelper.EscapeString(If(observacionVenta, "")) & "', "
            End If
            ' The incoming idTipoPago is replaced. A non-blank fechaHoraPedido gives 3 and stores
            ' it as FECHAENTREGA; otherwise the value is 0 and FECHAENTREGA = now().
            If Trim(fechaHoraPedido).Length > 0 Then
                actualizarDatos = " FECHAENTREGA='" & EscaparTexto(fechaHoraPedido) & "' "
                idTipoPago = 3
            Else
                actualizarDatos = " FECHAENTREGA=now() "
                idTipoPago = 0
            End If

            ' se inserta el pedido
            id_ventatmp = "INSERT into ventatmp SET  " &
                                           "FECHAALTA = now(),  " &
                                           "ID_TIPOVENTA = '" & tipoVenta & "', " &
                                           " ID_TIPOPAGOVENTA = '" & idTipoPago & "', " &
                                           actualizarCliente2 &
                                           " ID_SUCURSAL = '" & ModuloVariablesGlobales.IDSucursal & "' , " &
                                           actualizarTarjeta &
                                           " PAGOTOTAL = '" & Format(CDec(totalVenta), "###0.00") & "', " &
                                           " STATUS = 0, " &
                                           " EFECTIVO = '" & Format(CDec(efectivo), "###0.00") & "', " &
                                           " DESCUENTOPUNTOS = '" & pGastados & "', " &
                                           agregarNombre &
                                           " ID_USUARIO = '" & IDUsuario & "', " &
                                           " ID_USUARIOSUCURSAL = '" & IDUsuarioSucursal & "', " &
                                           " SALDOPUNTOS = '" & CDbl(saldo) + pGenerados & "', " &
                                          actualizarObs &
                                           " TODOPAGADO='" & todoPagado & "', " &
                                           " ID_SUCURSALENVIA='" & idSucursal & "', " &
                                           " PASOPOREL='" & pasoporel & "', " &
                                           " PEDIDO_MAS_TARDE='" & iPedido_Mas_Tarde & "', " &
                                           " ID_PLATAFORMA = " & idPlataforma & ", " &
                                           actualizarDatos & " ; "
            ' The True argument asks the wrapper for an id. A result of 0 or below is treated as a
            ' failed save, and the method then returns "" without writing any lines.
            VentaGuardada = cnx.manipuladorDatos(id_ventatmp, True)

            If VentaGuardada > 0 Then
                regresar = VentaGuardada
                ' Rows are walked in grid order, and id_detallevta holds the id of the last parent
                ' inserted, so each sub-line must come after its parent. A sub-line that appears
                ' before any parent is written with detail id 0.
                For x As Integer = 0 To grid.Rows.Count - 1
                    'validamos que el grid.rows
                    If grid.Rows(x).Cells(0).Value.ToString() <> "" Then
                        ' Column 12 is id_promocion in VentaTable's layout. When it is set, the
                        ' line stores the promotion and column 7, ID_DEPENDE, as ID_ARTICULOPROMO.
                        ' The other indexes used are 0 for CANTIDAD, 2 for ID_ARTICULO, 5 for
                        ' PRECIOUNITARIO (stored as COSTO) and 13 for OBSERVACION.
                        If grid.Rows(x).Cells(12).Value.ToString() <> "" Then
                            actualizarTemporales = "ID_PROMOCION='" & EscaparTexto(Convert.ToString(grid.Rows(x).Cells(12).Value)) & "', "
                            campoPedido = "ID_ARTICULOPROMO='" & grid.Rows(x).Cells(7).Value & "', "
                        Else
                            actualizarTemporales = ""
                            campoPedido = ""
                        End If
                        id_ventatmp = " INSERT into ventatmpdetalle SET  " &
                                                   "ID_VENTA = '" & VentaGuardada & "', " &
                                                   " ID_VENTASUCURSAL='" & ModuloVariablesGlobales.IDSucursal & "', " &
                                                   " ID_ARTICULO = '" & grid.Rows(x).Cells(2).Value.ToString() & "', " &
                                                   " CANTIDAD = '" & grid.Rows(x).Cells(0).Value & "', " &
                                                   " COSTO = '" & grid.Rows(x).Cells(5).Value & "', " &
                                                   " ID_SUCURSAL = '" & ModuloVariablesGlobales.IDSucursal & "', " &
                                                   " OBSERVACION='" & MySqlHelper.EscapeString(Convert.ToString(grid.Rows(x).Cells(13).Value)) & "', " &
                                                   " STATUS = 1, " & actualizarTemporales & campoPedido &
                                                   " FECHAALTA = now(); "
                        ' id_detallevta is kept because the sub-line inserts that follow use it as
                        ' their ID_VENTADETALLE.
                        id_detallevta = cnx.manipuladorDatos(id_ventatmp, True)
                    Else
                        ' A sub-line is a row with an empty CANTIDAD and a CANTIDAD_EXTRA above 0.
                        ' Zero quantities, the rows colorearGrid hides, are not saved. CAMBIO
                        ' takes id_cambio, or 0 when that cell is empty.
                        If grid.Rows(x).Cells(0).Value.ToString() = "" And grid.Rows(x).Cells(1).Value.ToString() <> "" Then
                            If grid.Rows(x).Cells(1).Value > 0 Then
                                If grid.Rows(x).Cells("id_cambio").Value.ToString() <> "" Then
                                    id_cat = grid.Rows(x).Cells("id_cambio").Value.ToString()
                                Else
                                    id_cat = 0
                                End If
                                id_ventatmp = " INSERT into ventatmpdetallesub SET  " &
                                                          "ID_VENTADETALLE = '" & id_detallevta & "', " &
                                                          " ID_VENTADETALLESUCURSAL = '" & ModuloVariablesGlobales.IDSucursal & "', " &
                                                          " ID_ARTICULO = '" & grid.Rows(x).Cells(2).Value.ToString() & "', " &
                                                          " CANTIDAD = '" & grid.Rows(x).Cells(1).Value & "', " &
                                                          " COSTO = '" & grid.Rows(x).Cells(5).Value & "', " &
                                                          " ID_SUCURSAL = '" & ModuloVariablesGlobales.IDSucursal & "', " &
                                                          " STATUS = 1, " &
                                                          " CAMBIO = '" & id_cat & "', " &
                                                          " FECHAALTA = now(); "
                                cnx.manipuladorDatos(id_ventatmp, False)
                            End If

                        End If
                    End If
                Next
                ' Payment rows are read straight from FormPagoVenta's grid by column name, so that
                ' form's grid must hold this order's payments when this runs. Each row records the
                ' type, label, amount and real amount.
                For pago = 0 To FormPagoVenta.gridPagos.Rows.Count - 1
                    id_ventatmp = "insert into ventatmpdetallepago set " &
                         "id_ventatmp='" & regresar & "'," &
                         "id_sucursal='" & ModuloVariablesGlobales.IDSucursal & "', " &
                         "id_ventatmpsucursal='" & ModuloVariablesGlobales.IDSucursal & "', " &
                         "id_tipopagoventa='" & FormPagoVenta.gridPagos.Rows(pago).Cells("ID_TIPOPAGOVENTA").Value & "', " &
                         "detalle='" & EscaparTexto(Convert.ToString(FormPagoVenta.gridPagos.Rows(pago).Cells("FORMADEPAGO").Value)) & "', " &
                         "importe='" & FormPagoVenta.gridPagos.Rows(pago).Cells("IMPORTE").Value & "', " &
                         "importereal='" & FormPagoVenta.gridPagos.Rows(pago).Cells("IMPORTEREAL").Value & "', " &
                         "status=1, fechaalta=now();"
                    cnx.manipuladorDatos(id_ventatmp, False)
                Next
                ' The order is activated only after all lines and payments are written.
                ' ID_TIPOPAGOVENTA is reset to 0 here, whatever value was set at insert.
                id_ventatmp = "UPDATE VENTATMP SET STATUS=1, " &
                             "ID_TIPOPAGOVENTA=0, " &
                             "id_sucursalactualiza='" & ModuloVariablesGlobales.IDSucursal & "' " &
                             " WHERE ID_VENTA='" & VentaGuardada & "' AND " &
                             "ID_SUCURSAL='" & ModuloVariablesGlobales.IDSucursal & "' " & " ;"
                cnx.manipuladorDatos(id_ventatmp, False)

                Return regresar
            Else
                VentasPendientes = ""
            End If
        Catch ex As MySqlException
            ' On failure the connection is released, and the last SQL text built is logged with
            ' the error, which shows which step was running.
            cnx.Desconectar()
            cnx.Log(ex.Message & " CONSULTA: " & id_ventatmp, Form, "VentasPendientes()")
            VentasPendientes = ""
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message & " CONSULTA: " & id_ventatmp, Form, "VentasPendientes()")
            VentasPendientes = ""
        End Try
    End Function

    ''' <summary>
    ''' Parses the text with the current culture and keeps only the 24-hour hour and minutes, so a
    ''' value at 14:05:33 becomes "14:05". Text that cannot be parsed throws, because nothing is
    ''' caught here.
    ''' </summary>
    Public Function soloHora(fecha As String) As String
        Dim date1 As Date = Convert.ToDateTime(fecha)
        fecha = String.Format("{0:HH:mm}", date1)
        Return fecha
    End Function

    ''' <summary>
    ''' Records one relacionventas row tying a sale of the session branch to a medium id, with the
    ''' session user. A blank idVenta writes nothing.
    ''' </summary>
    Public Sub guardarTipoVenta(idVenta As String, idTipoMedio As String)
        Try
            If Trim(idVenta).Length > 0 Then
                cnx.manipuladorDatos("insert into relacionventas set " &
                                 "id_sucursal='" & IDSucursal & "', " &
                                 "id_tipomedio='" & EscaparTexto(idTipoMedio) & "', " &
                                 " id_venta='" & EscaparTexto(idVenta) & "', " &
                                 "id_ventasucursal='" & IDSucursal & "', " & _
                                 "fechaalta=now(), status=1, " &
                                 " id_usuario='" & IDUsuario & "', " &
                                 "id_usuariosucursal='" & IDUsuarioSucursal & "';", False)
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, "ClassVenta", "guardarTipoVenta(" & idVenta & ")")
        End Try
    End Sub

    Public Sub ActualizarVentaPendiente(Optional ByVal tabla As String = "", Optional ByVal id_tabla As String = "",
                                        Optional ByVal id_tablasuc As String = "", Optional ByVal detalle As String = "")
        Dim condicion2 As String = ""
        Try
            If Trim(id_venta) <> "" Then
                ' The optional reference to another record is stored only when tabla or id_tabla
                ' is given. All four values are then written together, including blank ones.
                If Trim(tabla) <> "" Or Trim(id_tabla) <> "" Then
                    condicion2 = ", vt.tabla='" & EscaparTexto(tabla) & "', vt.id_tabla='" & EscaparTexto(id_tabla) & "', vt.id_tablasucursal='" & EscaparTexto(id_tablasuc) & "', vt.detalle='" & EscaparTexto(detalle) & "' "
                End If
                If todopagado = 0 Then
                    ' The LEFT JOINs let the header be updated even when it has no lines or
                    ' sub-lines. Every joined row gets the same status and timestamps.
                    cnx.manipuladorDatos(" UPDATE ventatmp vt " &
                                           " LEFT JOIN ventatmpdetalle vtd ON (vt.ID_VENTA = vtd.ID_VENTA AND vt.id_sucursal = vtd.id_sucursal) " &
                                           " LEFT JOIN ventatmpdetallesub vtds ON (vtds.id_ventadetalle = vtd.id_ventadetalle AND vtds.id_ventadetallesucursal = vtd.id_sucursal) " &
                                           " SET vt.status=0, vt.recibido=1, vtd.status=0, vtds.status=0, vt.actualizacion=now(), " &
                                           " vtd.actualizacion=now(), vtds.actualizacion=now(), " &
                                           " vt.ID_SUCURSALACTUALIZA='" & IDSucursal & "', " &
                                           " vtd.ID_SUCURSALACTUALIZA='" & IDSucursal & "', " &
                                           "  vtds.ID_SUCURSALACTUALIZA='" & IDSucursal & "', VT.ID_USUARIO='" & IDUsuario & "', " &
                                           " VT.ID_USUARIOSUCURSAL='" & IDUsuarioSucursal & "' " &
                                           condicion2 &
                                           " WHERE vt.id_venta='" & EscaparTexto(id_venta) & "' AND vt.id_sucursal='" & EscaparTexto(id_ventasucursal) & "' " &
                                           " and vt.id_sucursalenvia='" & IDSucursal & "';", False)
                Else
                    cnx.manipuladorDatos(" UPDATE ventatmp vt " &
                                           " LEFT JOIN ventatmpdetalle vtd ON (vt.ID_VENTA = vtd.ID_VENTA AND vt.id_sucursal = vtd.id_sucursal) " &
                                           " LEFT JOIN ventatmpdetallesub vtds ON (vtds.id_ventadetalle = vtd.id_ventadetalle AND vtds.id_ventadetallesucursal = vtd.id_sucursal) " &
                                           " SET vt.status=0, vt.recibido=1, VT.cobrado=1, vtd.status=0, vtds.status=0, vt.actualizacion=now(), " &
                                           " vtd.actualizacion=now(), vtds.actualizacion=now(), " &
                                           " vt.ID_SUCURSALACTUALIZA='" & IDSucursal & "', " &
                                           " vtd.ID_SUCURSALACTUALIZA='" & IDSucursal & "', " &
                                           "  vtds.ID_SUCURSALACTUALIZA='" & IDSucursal & "', VT.ID_USUARIO='" & IDUsuario & "', " &
                                           " VT.ID_USUARIOSUCURSAL='" & IDUsuarioSucursal & "' " &
                                           condicion2 &
                                           " WHERE vt.id_venta='" & EscaparTexto(id_venta) & "' AND vt.id_sucursal='" & EscaparTexto(id_ventasucursal) & "' " &
                                           " and vt.id_sucursalenvia='" & IDSucursal & "';", False)
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVenta", "ActualizarVentaPendiente()")
        End Try
    End Sub

    ''' <summary>
    ''' Same cascade as ActualizarVentaPendiente but without recibido or cobrado, so the order and
    ''' its lines are only switched off. The optional reference is stored in the same way.
    ''' </summary>
    Public Sub EliminarVentaPendiente(Optional ByVal tabla As String = "", Optional ByVal id_tabla As String = "",
                                        Optional ByVal id_tablasuc As String = "", Optional ByVal detalle As String = "")
        Dim condicion2 As String = ""
        Try
            If Trim(id_venta) <> "" Then
                If Trim(tabla) <> "" Or Trim(id_tabla) <> "" Then
                    condicion2 = ", vt.tabla='" & EscaparTexto(tabla) & "', vt.id_tabla='" & EscaparTexto(id_tabla) & "', vt.id_tablasucursal='" & EscaparTexto(id_tablasuc) & "', vt.detalle='" & EscaparTexto(detalle) & "' "
                End If
                cnx.manipuladorDatos(" UPDATE ventatmp vt " &
                                     " LEFT JOIN ventatmpdetalle vtd ON (vt.ID_VENTA = vtd.ID_VENTA AND vt.id_sucursal = vtd.id_sucursal) " &
                                     " LEFT JOIN ventatmpdetallesub vtds ON (vtds.id_ventadetalle = vtd.id_ventadetalle AND vtds.id_ventadetallesucursal = vtd.id_sucursal) " &
                                     " SET vt.status=0, vtd.status=0, vtds.status=0, vt.actualizacion=now(), " &
                                     "  vt.ID_SUCURSALACTUALIZA='" & IDSucursal & "', " &
                                     " vtd.ID_SUCURSALACTUALIZA='" & IDSucursal & "', " &
                                     "  vtds.ID_SUCURSALACTUALIZA='" & IDSucursal & "'," &
                                     "  vtd.actualizacion=now(), vtds.actualizacion=now(), VT.ID_USUARIO='" & IDUsuario & "', " &
                                     " VT.ID_USUARIOSUCURSAL='" & IDUsuarioSucursal & "' " &
                                     condicion2 &
                                     " WHERE vt.id_venta='" & EscaparTexto(id_venta) & "' AND vt.id_sucursal='" & EscaparTexto(id_ventasucursal) & "' " &
                                     " and vt.id_sucursalenvia='" & IDSucursal & "';", False)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVenta", "EliminarVentaPendiente()")
        End Try
    End Sub

    ''' <summary>
    ''' True when any active tesoreriacaja row exists, optionally restricted to a date compared with
    ''' date(fechacaja). Also False on any error.
    ''' </summary>
    Public Function VerificarExisteCaja(Optional ByVal fecha As String = "") As Boolean
        Dim cond As String = ""
        Try
            If Trim(fecha).Length > 0 Then
                cond = " and date(fechacaja)='" & EscaparTexto(fecha) & "' "
            End If
            If cnx.devolverRegistro("ClassVentaAC", "select id_tesoreriacaja from tesoreriacaja where status=1 " & cond) = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVentaAc", "VerificarExisteCaja()")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks for an active box not yet closed (corte = 0). When one is found, its id and branch go
    ''' into the globals IDCaja and IDcajaSuc, which corteCaja and the cash-total queries below
    ''' filter on, so this must run before them.
    ''' </summary>
    Public Function VerificarCaja(Optional ByVal fecha As String = "") As Boolean
        Dim cond As String = ""
        Try
            If Trim(fecha).Length > 0 Then
                cond = " and date(fechacaja)='" & EscaparTexto(fecha) & "' "
            End If
            If cnx.devolverRegistro("ClassVentaAC", "select id_tesoreriacaja from tesoreriacaja where corte=0 and status=1 " & cond) = True Then
                IDCaja = cnx.DevolverCAMPO("ClassVentaAC", "select id_tesoreriacaja from tesoreriacaja where corte=0 and status=1 " & cond)
                IDcajaSuc = cnx.DevolverCAMPO("ClassVentaAC", "select id_sucursal from tesoreriacaja where corte=0 and status=1 " & cond)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVentaAc", "VerificarCaja()")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True when an active box already has corte = 1, the mark corteCaja sets when closing. The
    ''' check can be limited to one date.
    ''' </summary>
    Public Function VerificarCorteDia(Optional ByVal fecha As String = "") As Boolean
        Dim cond As String = ""
        Try
            If Trim(fecha).Length > 0 Then
                cond = " and date(fechacaja)='" & EscaparTexto(fecha) & "' "
            End If
            Return cnx.devolverRegistro("ClassVentaAC", "select id_tesoreriacaja from tesoreriacaja where corte=1 and status=1 " & cond & ";")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVentaAc", "VerificarCorteDia()")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closes the cash box in IDCaja/IDcajaSuc, so VerificarCaja must have run. With idCuenta above
    ''' 0 it records an ENT movement of importe on the principal = 1 account and adds importe to
    ''' that account's open balance. It logs a SAL box movement when importe is positive, marks the
    ''' box corte = 1 and zeroes the open balance of the principal = 2 account. With idCuenta at 0
    ''' or below nothing is written and True is still returned.
    ''' </summary>
    Public Function corteCaja(idCuenta As Integer, fecha As String, Optional importe As Decimal = Nothing, Optional detalle As String = "") As Boolean
        Dim existeCorte, dineroEnCaja As Double
        Dim cuenta, sistemaCaptura As String
        Dim tipoMovEnt, tipoMovSal, cuentaPrincipal As Integer
        Dim idSistema = ""

        tipoMovEnt = 0
        tipoMovSal = 0
        cuentaPrincipal = 0
        ' Read before the Try, so an error fetching the principal = 2 account propagates out of
        ' this method instead of returning False.
        cuenta = cnx.DevolverCAMPO("ClassVentaAC", "select id_tesoreriacuenta from tesoreriacuenta where status = 1 and principal = 2")
        Try
            If idCuenta > 0 Then
                tipoMovEnt = cnx.DevolverCAMPO("CLassVentaAC", "select id_tesoreriatipomovimiento from tesoreriatipomovimiento where clave = 'ENT';")
                tipoMovSal = cnx.DevolverCAMPO("CLassVentaAC", "select id_tesoreriatipomovimiento from tesoreriatipomovimiento where clave = 'SAL';")
                ' Movement type ids are resolved by their clave, "ENT" and "SAL", on every call
                ' instead of being fixed numbers.
                cuentaPrincipal = cnx.DevolverCAMPO("ClassVentaAc", "SELECT id_tesoreriacuenta,cuenta FROM tesoreriacuenta where status=1 and principal=1 limit 1;")
                ' Descontamos el monto del dinero que deja para el dia siguiente de la cuenta principal
                cnx.manipuladorDatos(" insert into tesoreriamovimientocuenta set " &
                                     " ID_TESORERIATIPOMOVIMIENTO = " & tipoMovEnt & ", " &
                                     " ID_SUCURSAL = " & IDSucursal & ", " &
                                     " ID_USUARIO = " & IDUsuario & ", " &
                                     " ID_USUARIOSUCURSAL = " & IDUsuarioSucursal & ", " &
                                     "  ID_TESORERIACUENTAMOVIMIENTO = " & cuentaPrincipal & ", " &
                                     " IMPORTE = '" & importe & "', " &
                                     " STATUS = 1, " &
                                     " FECHAALTA = '" & EscaparTexto(fecha) & "', " &
                                     " FECHAREAL = NOW()  ;", False)
                ' Aumenatmos a la tabla tesoreriasaldo el importe del corte 
                cnx.manipuladorDatos("update tesoreriasaldo set importe = importe + " & importe & " where " &
                                     "id_tesoreriacuenta = " & cuentaPrincipal & " and corte = 0 and status = 1", False)
                ' The box movement is skipped for a zero amount. The account movement and balance
                ' update above run regardless.
                If importe > 0 Then
                    'Ahora si entrammos a la tabla de cortes
                    cnx.manipuladorDatos("insert into tesoreriacajamovimiento set " &
                                          "id_tesoreriacaja='" & IDCaja & "', " &
                                          "id_tesoreriacajasucursal='" & IDcajaSuc & "', " &
                                          "id_sucursal='" & IDSucursal & "', " &
                                          "status=1,fechaalta=NOW(), fechamovimiento='" & EscaparTexto(fecha) & "', " &
                                          "id_usuario='" & IDUsuario & "', " &
                                          "id_usuariosucursal='" & IDUsuarioSucursal & "', " &
                                          "detalle='" & MySqlHelper.EscapeString(If(detalle, "")) & "', " &
                                          "importe='" & importe & "'," & "id_tesoreriatipomovimiento='" & tipoMovSal & "';", False)
                End If
                ' Setting corte = 1 is what VerificarCorteDia later finds and what makes
                ' VerificarCaja stop returning this box.
                cnx.manipuladorDatos("update tesoreriacaja set " &
                                     "id_usuarioactualiza='" & IDUsuario & "', " &
                                     "id_usuarioactualizasucursal='" & IDUsuarioSucursal & "', " &
                                     "importe='" & importe & "',corte=1,fechacorte=now(), " &
                                     "actualizacion=now() where id_tesoreriacaja='" & IDCaja & "' and id_sucursal='" & IDcajaSuc & "';", False)
                '################## SE ACTULIZA SALDOS DE CUENTAS ################
                Dim saldoCuenta As Decimal
                Dim idExis As Integer
                cnx.manipuladorDatos("update tesoreriasaldo set importe = 0 Where id_tesoreriacuenta = " & cuenta & " and corte = 0", False)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVentaAc", "corteCaja()")
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Adds up one expected-cash figure per active selling branch for the date, counting only boxes
    ''' already closed. Per branch, TOTAL = (sales − cortesias) + sobrante − faltante − deposito −
    ''' gastos − card payments. For example, 1000 in sales with 100 in cortesias, 20 over, 30 short,
    ''' 50 in expenses and 300 by card give 900 + 20 − 30 − 50 − 300 = 540.
    ''' </summary>
    Public Function cantidadCortesSucursal(fecha As String) As Decimal
        Dim consulta As MySqlDataReader
        Dim total, ventaSistema, sobrante, faltante, ventaReal, cortesias, gastos, depositos, tarjeta As Decimal

        total = 0
        fecha = EscaparTexto(fecha)
        Try
            ' Each column assigns a MySQL user variable that later columns of the same row reuse,
            ' so the column order carries the arithmetic. faltante and deposito subtract what was
            ' already paid on the same day. PAGOTARJETA adds card-flagged sobrantes to the
            ' payments of type 2. The cortesias column counts sales with id_tipoventa 6.
            consulta = cnx.consulta("select s.id_sucursal,s.nombre, " &
                                    " @venta := ifnull((select sum(pagototal) from venta v " &
                                    " inner join caja c on (c.id_caja=v.id_caja and c.id_sucursal=v.id_cajasucursal) " &
                                    " where v.status=1 and date(v.fechaalta)='" & fecha & "' and v.id_sucursal=s.id_sucursal " &
                                    " and c.corte=1 and c.status=1),0) as ventaSistema, " &
                                    " @cortesia := (select sum(pagototal) from venta v " &
                                    " inner join caja c on (c.id_caja=v.id_caja and c.id_sucursal=v.id_cajasucursal) " &
                                    " where v.status=1 and date(v.fechaalta)='" & fecha & "' and v.id_sucursal=s.id_sucursal " &
                                    " and v.id_tipoventa=6  and c.corte=1 and c.status=1) as cortesias, " &
                                    " @ventareal := ifnull(@venta,0) - ifnull(@cortesia,0) as ventaReal, " &
                                    " @sobrante := (select sum(cantidad) from faltante where sobrante=1 and status=1 " &
                                    " and date(fechafaltante)='" & fecha & "' and id_sucursalfaltante=s.id_sucursal) AS SOBRANTE, " &
                                    " @faltante := (select ifnull(sum(f.cantidad), 0) - ifnull(sum(fp.cantidad), 0) " &
                                    "from faltante f " &
                                    "left join faltantedetallepago fp ON f.id_faltante = fp.ID_FALTANTE " &
                                    " and f.ID_SUCURSALFALTANTE = fp.id_faltantesucursal " &
                                    "and date(f.fechafaltante) = date(fp.fechacobro) " &
                                    "and fp.status = 1 " &
                                    "where sobrante=0 and f.status=1 " &
                                    " and date(fechafaltante)='" & fecha & "' " &
                                    "and id_sucursalfaltante=s.id_sucursal and tipofaltante=1) AS FALTANTE, " &
                                    " @deposito := (select ifnull(sum(f.cantidad), 0) - ifnull(sum(fdp.cantidad), 0) from faltante f  " &
                                    "Left Join faltantedetallepago fdp ON (f.id_faltante = fdp.id_faltante " &
                                    "and f.id_sucursalfaltante = fdp.id_faltantesucursal " &
                                    " and date(f.fechafaltante) = date(fdp.fechacobro) and fdp.status = 1) " &
                                    "where sobrante = 0 And f.status = 1 " &
                                    " and date(fechafaltante) = '" & fecha & "' and id_sucursalfaltante = s.id_sucursal" &
                                    " and (tipofaltante = 3 or tipofaltante = 4)) AS DEPOSITO, " &
                                    " @gasto := (select sum(co.gasto) from caja c " &
                                    " inner join corte co on (co.id_caja = c.id_caja and co.id_sucursal=c.id_sucursal) " &
                                    " where c.status=1 and co.status=1 and c.corte=1 and date(c.fechaalta)='" & fecha & "' " &
                                    " and c.id_sucursal=s.id_sucursal) as GASTOS, " &
                                    " @tarjeta := ifnull((select sum(importereal) + (ifnull((select sum(cantidad) " &
                                    " from faltante where sobrante = 1 And status = 1 and date(fechafaltante) = '" & fecha & "' " &
                                    " and id_sucursalfaltante = s.id_sucursal and tarjeta = 1), 0)) from venta v " &
                                    " inner Join ventadetallepago vdp ON (vdp.id_venta = v.id_venta " &
                                    "and vdp.id_ventasucursal = v.id_sucursal) " &
                                    " inner Join caja c ON (c.id_caja = v.id_caja and c.id_sucursal = v.id_cajasucursal) " &
                                    "where  v.status = 1 And vdp.status = 1 and date(v.fechaalta) = '" & fecha & "' " &
                                    "and v.id_sucursal = s.id_sucursal  and vdp.ID_TIPOPAGOVENTA = 2 and c.corte = 1 and c.status = 1), 0) as PAGOTARJETA, " &
                                    " @total := ifnull(@ventareal,0) + ifnull(@sobrante,0) - ifnull(@faltante,0) - ifnull(@deposito,0) " &
                                    " - ifnull(@gasto,0) - ifnull(@tarjeta,0) as TOTAL " &
                                    " from sucursal s " &
                                    " where s.status=1 and s.venta=1;")
            total = 0
            If consulta.HasRows Then
                Do While consulta.Read
                    ' Only ordinal 10, TOTAL, is summed across branches. A branch whose TOTAL is
                    ' NULL adds nothing.
                    If consulta.GetValue(10) Is DBNull.Value Then
                        total = total + 0
                    Else
                        total = total + consulta.GetValue(10)
                    End If
                Loop
            End If
            consulta.Close()
            cnx.Desconectar()
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVentaAc", "cantidadCortesSucursal()")
            Return 0
        End Try
        Return total
    End Function

    ''' <summary>
    ''' Total paid on shortages (sobrante = 0) whose collection date equals fecha, across all
    ''' branches since there is no branch filter. An empty result leaves 0.
    ''' </summary>
    Public Function faltantesCobrados(fecha As String) As Decimal
        Dim resultado As String = ""
        Dim cantidad As Decimal = 0
        Try
            resultado = cnx.DevolverCAMPO("ClassVentaAC", "select ifnull(sum(fdp.cantidad), 0) as cantidad from faltante f " &
                                          " inner join faltantedetallepago fdp on (fdp.id_faltante=f.id_faltante " &
                                          "and fdp.id_faltantesucursal=f.id_sucursalfaltante) " &
                                          "where f.status=1 and fdp.status=1 and date(fdp.fechacobro)= '" & EscaparTexto(fecha) & "' " &
                                          "and f.sobrante=0 ;")
            If Trim(resultado) <> "" Then
                cantidad = resultado
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVentaAC", "faltantesCobrados")
            Return cantidad
        End Try
        Return cantidad
    End Function

    ''' <summary>
    ''' Opening amount of the current box: the sum of active INI movements of IDCaja/IDcajaSuc dated
    ''' fecha. GROUP BY the movement type yields at most one row, and an empty result returns 0.
    ''' </summary>
    Public Function inicialCaja(fecha As String) As Decimal
        Dim resultado As String = ""
        Dim cantidad As Decimal = 0
        Try
            resultado = cnx.DevolverCAMPO("ClassVentaAC", "SELECT sum(ifnull(tm.importe,0)) as importe " &
                                          "FROM tesoreriatipomovimiento t " &
                                          "inner join tesoreriacajamovimiento tm on (tm.id_tesoreriatipomovimiento = t.id_tesoreriatipomovimiento) " &
                                          "where t.clave ='INI' and tm.status=1 and " &
                                          "t.status=1 and tm.id_tesoreriacaja='" & IDCaja & "' and tm.id_tesoreriacajasucursal='" & IDcajaSuc & "' " &
                                          "and date(tm.fechamovimiento)='" & EscaparTexto(fecha) & "' group by t.id_tesoreriatipomovimiento;")
            If Trim(resultado) <> "" Then
                cantidad = resultado
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVentaAC", "entradasEfectivo")
            Return cantidad
        End Try
        Return cantidad
    End Function

    ''' <summary>
    ''' Same query as inicialCaja with clave ENT, giving the cash entries of the current box on that
    ''' date.
    ''' </summary>
    Public Function entradasEfectivo(fecha As String) As Decimal
        Dim resultado As String = ""
        Dim cantidad As Decimal = 0
        Try
            resultado = cnx.DevolverCAMPO("ClassVentaAC", "SELECT sum(ifnull(tm.importe,0)) as importe " &
                                          "FROM tesoreriatipomovimiento t " &
                                          "inner join tesoreriacajamovimiento tm on (tm.id_tesoreriatipomovimiento = t.id_tesoreriatipomovimiento) " &
                                          "where t.clave ='ENT' and tm.status=1 and " &
                                          "t.status=1 and tm.id_tesoreriacaja='" & IDCaja & "' and tm.id_tesoreriacajasucursal='" & IDcajaSuc & "' " &
                                          "and date(tm.fechamovimiento)='" & EscaparTexto(fecha) & "' group by t.id_tesoreriatipomovimiento;")
            If Trim(resultado) <> "" Then
                cantidad = resultado
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVentaAC", "entradasEfectivo")
            Return cantidad
        End Try
        Return cantidad
    End Function

    ''' <summary>
    ''' Same query as inicialCaja with clave SAL, giving the cash withdrawals of the current box on
    ''' that date.
    ''' </summary>
    Public Function salidasEfectivo(fecha As String) As Decimal
        Dim resultado As String = ""
        Dim cantidad As Decimal = 0
        Try
            resultado = cnx.DevolverCAMPO("ClassVentaAC", "SELECT sum(ifnull(tm.importe,0)) as importe " &
                                          "FROM tesoreriatipomovimiento t " &
                                          "inner join tesoreriacajamovimiento tm on (tm.id_tesoreriatipomovimiento = t.id_tesoreriatipomovimiento) " &
                                          "where t.clave ='SAL' and tm.status=1 and " &
                                          "t.status=1 and tm.id_tesoreriacaja='" & IDCaja & "' and tm.id_tesoreriacajasucursal='" & IDcajaSuc & "' " &
                                          "and date(tm.fechamovimiento)='" & EscaparTexto(fecha) & "' group by t.id_tesoreriatipomovimiento;")
            If Trim(resultado) <> "" Then
                cantidad = resultado
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVentaAC", "salidasEfectivo")
            Return cantidad
        End Try
        Return cantidad
    End Function

    ''' <summary>
    ''' True when the session profile IDPerfil has an active perfildetalle row for the window whose
    ''' formname matches. Only rows with a null id_ventanadetalle count. False on error.
    ''' </summary>
    Public Function tienePermisoForm(nombreForm As String) As Boolean
        Try
            Return cnx.devolverRegistro("ClassVentaAc", "select id_perfildetalle from perfildetalle pd " &
                                        "inner join ventana v on (v.id_ventana = pd.id_ventana) where " &
                                        "id_perfil='" & IDPerfil & "' " &
                                        "and v.formname='" & EscaparTexto(nombreForm) & "' and pd.status=1 and pd.id_ventanadetalle is null")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVentaAC", "abrirForm")
            Return False
        End Try
    End Function

#Region "Reimpresión de Tickets"

    ''' <summary>
    ''' Reprints a purchase ticket. It fills the COMPRA and COMPRADETALLE tables of a typed DataSet,
    ''' binds the DataSet to the report and to FormReporte's viewer, and sets the first parameter to
    ''' the reprint banner. It prints one copy if the user picks a printer. Returns the printer
    ''' name, or "" when an id is blank, no printer is chosen, or an error occurs.
    ''' </summary>
    Public Function reimprimirCompra(idCompra As String, idCompraSuc As String) As String
        Dim reporte As New ticketCompraSucursal
        Dim dtsTicketCompra As New DataSetTicketCompraProveedor
        Dim parametroTipoTicket As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim impresora As String = ""

        Try
            If Trim(idCompra).Length > 0 And Trim(idCompraSuc).Length > 0 Then
                parametroTipoTicket.Value = "REIMPRESION DE TICKET"
                cnx.DataAdapter(" select " &
                                "C.id_compra,C.id_sucursal,C.fechaalta,TRUNCATE(C.total,2) AS TOTAL," &
                                "C.id_proveedor,C.folio,P.NOMBRE AS PROVEEDOR,S.NOMBRE AS SUCURSAL  " &
                                " from compra c inner join sucursal s on (c.ID_SUCURSAL = S.ID_SUCURSAL)  INNER JOIN PROVEEDOR P ON (P.ID_PROVEEDOR = C.ID_PROVEEDOR)" &
                                " WHERE   C.id_compra='" & EscaparTexto(Trim(idCompra)) & "' and c.id_sucursal='" & EscaparTexto(Trim(idCompraSuc)) & "'; ").Fill(dtsTicketCompra, "COMPRA")

                cnx.DataAdapter(" SELECT ID_COMPRADETALLE,ID_SUCURSAL,ID_COMPRA,ID_COMPRASUCURSAL,A.ID_ARTICULO, " &
                                 " TRUNCATE(CANTIDADTOTAL,2) AS CANTIDAD,PRECIOUNITARIO,TRUNCATE(IMPORTE,2) AS IMPORTE,A.NOMBRE AS ARTICULO FROM COMPRADETALLE CD " &
                                 " INNER JOIN ARTICULO A ON (CD.ID_ARTICULO = A.ID_ARTICULO)" &
                                 " WHERE Cd.id_compra='" & EscaparTexto(Trim(idCompra)) & "' " &
                                " and cd.id_comprasucursal='" & EscaparTexto(Trim(idCompraSuc)) & "'; ").Fill(dtsTicketCompra, "COMPRADETALLE")

                'Llamamos a la compra
                reporte.SetDataSource(dtsTicketCompra)
                FormReporte.CrystalReportViewer1.ReportSource = reporte
                reporte.SetParameterValue(0, parametroTipoTicket)
                'Imprimir
                impresora = funciones.selecImpresora(Nothing)
                If Trim(impresora).Length > 0 Then
                    reporte.PrintOptions.PrinterName = impresora
                    reporte.PrintToPrinter(1, False, 0, 0)
                End If
                Parametros.Clear()
                reporte.Refresh()
                reporte.Dispose()
                dtsTicketCompra.Dispose()
                reporte.Close()
            Else
                reporte.Close()
                reporte.Dispose()
            End If
            Return impresora
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVentaAC", "reimprimirCompra")
            reporte.Close()
            reporte.Dispose()
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reprints a cash-movement ticket from one active cajamovimiento row. Branch, date, time, type
    ''' with its description, the amount in figures and in words via CantidadALetras, cashier and
    ''' supervisor are passed as named report parameters. If no row matches, the parameters are set
    ''' without values. Returns the chosen printer name, or "".
    ''' </summary>
    Public Function reimprimirRetiro(idRetiro As String, idRetiroSuc As String) As String
        Dim parameNomSucursal As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim parameFecha As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim parameHora As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim parameTipoMovimiento As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim parameCantidad As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim parameCantidadLetras As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim parameCajero As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim parameSupervisor As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim parameTipoVenta As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim parameTipoTicket As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim tipoMovimiento As String = ""
        Dim reporteRetiro As New ticketRetiro
        Dim resultadosRetiro As MySqlDataReader
        Dim impresora As String = ""
        Try
            reporteRetiro.Refresh()
            parameTipoTicket.Value = "REIMPRESIÓN DEL TICKET"
            resultadosRetiro = cnx.consulta(" SELECT s.nombre, date(cm.fechaalta) as fecha, DATE_FORMAT(cm.FECHAALTA, '%H:%i') as hora, " &
                                            " concat(tv.tipo,' (',tm.descripcion,')') as tipo, cm.cantidad, concat(u.nombre,' ',if(u.apellido is null,'',u.apellido)) as cajero, " &
                                            " concat(u2.nombre,' ',if(u2.apellido is null,'',u2.apellido)) as supervisor " &
                                            " FROM cajamovimiento cm " &
                                            " inner join sucursal s on (s.id_sucursal = cm.id_sucursal) " &
                                            " inner join usuario u on (u.id_usuario = cm.id_usuario AND u.id_sucursal = cm.id_usuariosucursal) " &
                                            " INNER JOIN USUARIO U2 ON (U2.ID_USUARIO=CM.ID_AUTORIZA AND U2.ID_SUCURSAL=CM.ID_AUTORIZASUCURSAL) " &
                                            " inner join tipoventa tv on (tv.id_tipoventa = cm.id_tipoventa) " &
                                            " inner join tipomovimientocaja tm on (tm.id_tipomovimientocaja = cm.id_tipomovimientocaja) WHERE cm.id_movimientocaja='" _
                                            & EscaparTexto(idRetiro) & "' " &
                                            "AND cm.status=1  AND cm.ID_SUCURSAL='" & EscaparTexto(idRetiroSuc) & "';")
            resultadosRetiro.Read()
            If resultadosRetiro.HasRows Then
                parameNomSucursal.Value = resultadosRetiro.GetValue(0)
                parameFecha.Value = resultadosRetiro.GetValue(1)
                parameHora.Value = resultadosRetiro.GetValue(2)
                tipoMovimiento = resultadosRetiro.GetValue(3)
                parameTipoVenta.Value = resultadosRetiro.GetValue(3)
                parameCantidad.Value = resultadosRetiro.GetValue(4)
                ' The amount's text form is what CantidadALetras spells. With a dot as decimal
                ' separator, 350.00 gives TRESCIENTOS CINCUENTA  PESOS 00/100 M.N.
                parameCantidadLetras.Value = CantidadALetras(resultadosRetiro.GetValue(4))
                parameCajero.Value = resultadosRetiro.GetValue(5)
                ' When the supervisor name comes back NULL, the ticket prints a caption for a name
                ' and signature instead.
                If Not resultadosRetiro.GetValue(6) Is DBNull.Value Then
                    parameSupervisor.Value = resultadosRetiro.GetValue(6)
                Else
                    parameSupervisor.Value = "NOMBRE Y FIRMA DEL SUPERVISOR"
                End If
            End If
            resultadosRetiro.Close()
            cnx.Desconectar()
            'Pasamos los valores al reporte
            reporteRetiro.SetParameterValue("nombreSucursal", parameNomSucursal)
            reporteRetiro.SetParameterValue("fecha", parameFecha)
            reporteRetiro.SetParameterValue("tipoventa", parameTipoVenta)
            reporteRetiro.SetParameterValue("cantidad", parameCantidad)
            reporteRetiro.SetParameterValue("cantidad_letra", parameCantidadLetras)
            reporteRetiro.SetParameterValue("cajero", parameCajero)
            reporteRetiro.SetParameterValue("supervisor", parameSupervisor)
            reporteRetiro.SetParameterValue("hora", parameHora)
            reporteRetiro.SetParameterValue("tipoTicket", parameTipoTicket)
            'Imprimimos


            impresora = funciones.selecImpresora(Nothing)
            If Trim(impresora).Length > 0 Then
                reporteRetiro.PrintOptions.PrinterName = impresora
                reporteRetiro.PrintToPrinter(1, False, 0, 0)
            End If

            reporteRetiro.Refresh()
            reporteRetiro.Dispose()
            ticket.Dispose()
            reporteRetiro.Close()
            Return impresora
        Catch ex As Exception
            cnx.Log(ex.Message, "classVenta", "ImprimirTicketRetiro")
            reporteRetiro.Close()
            reporteRetiro.Dispose()
            Return ""
        End Try
    End Function

    Public Sub imprimirTicketVentaInterna(idVentaInterna As String, idVentaInternaSuc As String)
        Try

        Catch ex As Exception
            cnx.Log(ex.Message, "classVenta", "imprimirTicketVentaInterna")
        End Try
    End Sub

    ''' <summary>
    ''' Appends a finished sale's ticket lines to ticket's ventadetalle table. It loads the active
    ''' parent lines into VentaTableDetalles, then for each one queues a query for that line and one
    ''' query per substituted sub-line (cambio != 0), and finally one for the sale's observation.
    ''' The queued queries are run in order with Fill, so each parent is followed by its
    ''' substitutions and the observation comes last.
    ''' </summary>
    Public Sub detallesSubdetalles(ID_venta As String, ID_ventaSuc As String)
        Dim resultados As MySqlDataReader
        ID_venta = EscaparTexto(ID_venta)
        ID_ventaSuc = EscaparTexto(ID_ventaSuc)
        Dim listaID_detvta As New ArrayList 'Almacena todos los ID de VENTADETALLE
        Dim id_detvta As Integer
        Dim cadena As String = ""
        Try

            listaID_detvta.Clear()

            If VentaTableDetalles.Columns.Contains("id_ventadetalle") = False Then
                With VentaTableDetalles
                    .Columns.Add("id_ventadetalle", System.Type.GetType("System.Int32"))
                    .Columns.Add("cantidad", System.Type.GetType("System.Decimal"))
                    .Columns.Add("articulo", System.Type.GetType("System.String"))
                    .Columns.Add("costo", System.Type.GetType("System.Decimal"))
                End With
            End If
            VentaTableDetalles.Clear()
            'Obtenemos los ID de todos los articulos padres
            resultados = cnx.consulta(" select vd.id_ventadetalle, vd.cantidad, " &
                                      " case  " &
                                      " when vd.id_promocion is null then concat(a.nombre,' ',if(vd.observacion is null,'',vd.observacion)) " &
                                      " else concat((select nombre from promocion where id_promocion=vd.id_promocion and status=1),' ',if(vd.observacion is null,'',vd.observacion)) " &
                                      " end as articulo, (vd.cantidad*vd.costo) as costo  " &
                                      " from ventadetalle vd  " &
                                      " inner join articulo a on (a.id_articulo = vd.id_articulo)  " &
                                      " inner join venta v on (v.id_venta = vd.id_venta AND v.ID_SUCURSAL = vd.ID_VENTASUCURSAL)" &
                                      " WHERE vd.id_venta='" & ID_venta &
                                      "' AND vd.status=1 and vd.id_sucursal='" & ID_ventaSuc & "' and v.status=1;")
            If resultados.HasRows Then
                Do While resultados.Read
                    VentaTableDetalles.Rows.Add(resultados.GetValue(0), resultados.GetValue(1),
                                            resultados.GetValue(2), resultados.GetValue(3))
                Loop
            End If
            'Aqui le pasamos los ID del data del tipo VentaTable para insertar los articulos decentendientes
            resultados.Close()
            cnx.Desconectar()
            'Aqui se pasan los articulos
            For Each rownext As DataRow In VentaTableDetalles.Rows
                id_detvta = rownext(0)
                cadena = ""
                ' The parent's query is stored, not run now. Only the sub-line lookup below runs
                ' inside the loop, and its reader is closed before the next parent.
                cadena = " select vd.id_ventadetalle, vd.cantidad, " &
                                      " case  " &
                                      " when vd.id_promocion is null then concat(a.nombre,' ',if(vd.observacion is null,'',vd.observacion)) " &
                                      " else concat((select nombre from promocion where id_promocion=vd.id_promocion and status=1),' ',if(vd.observacion is null,'',vd.observacion)) " &
                                      " end as articulo, (vd.cantidad*vd.costo) as costo  " &
                                      " from ventadetalle vd  " &
                                      " inner join articulo a on (a.id_articulo=vd.id_articulo)  " &
                                      " inner join venta v on (v.id_venta = vd.id_venta AND v.ID_SUCURSAL = vd.ID_VENTASUCURSAL)" &
                                    " WHERE vd.id_venta='" & ID_venta &
                                    "' AND vd.status=1 and vd.id_sucursal='" & ID_ventaSuc & "' and v.status=1 and vd.id_ventadetalle='" & id_detvta & "';"
                listaID_detvta.Add(cadena)
                resultados = cnx.consulta(" select vsd.id_ventadetalle, vsd.cantidad, a.nombre as articulo, " &
                                          "vsd.costo, vsd.idventasubdetalle from ventadetallesub vsd " &
                                          " inner join ventadetalle vd on (vd.id_ventadetalle = vsd.id_ventadetalle AND vd.ID_SUCURSAL = vsd.ID_VENTADETALLESUCURSAL) " &
                                          " inner join venta v on (v.id_venta = vd.id_venta AND v.ID_SUCURSAL = vd.ID_VENTASUCURSAL) " &
                                          " inner join articulo a on (a.id_articulo = vsd.id_articulo) " &
                                          " where v.id_venta='" & ID_venta & "' and vsd.id_ventadetalle='" & id_detvta &
                                          "' and vsd.status=1 ANd vsd.cambio!=0 and  vsd.id_sucursal='" & ID_ventaSuc & "';")
                If resultados.HasRows Then
                    Do While resultados.Read
                        cadena = ""
                        ' A substitution row shows quantity 0 and moves the amount into the name
                        ' as a whole number, so 2.00 of article X reads "2 - X". It filters on its
                        ' own idventasubdetalle, so each queued query yields one row.
                        cadena = " select vsd.id_ventadetalle, truncate(if(vsd.cantidad != 0.00,0.00,0.00),0) as cantidad, concat(truncate(vsd.cantidad,0),' - ',a.nombre) as articulo, " &
                                         "vsd.costo, vsd.idventasubdetalle from ventadetallesub vsd " &
                                         " inner join ventadetalle vd on (vd.id_ventadetalle = vsd.id_ventadetalle AND vd.ID_SUCURSAL = vsd.ID_VENTADETALLESUCURSAL) " &
                                         " inner join venta v on (v.id_venta = vd.id_venta AND v.ID_SUCURSAL = vd.ID_VENTASUCURSAL) " &
                                         " inner join articulo a on (a.id_articulo = vsd.id_articulo) " &
                                         " where v.id_venta='" & ID_venta & "' and vsd.id_ventadetalle='" & id_detvta &
                                         "' and vsd.status=1 ANd vsd.cambio!=0 and " &
                                         " vsd.id_sucursal='" & ID_ventaSuc & "' and vsd.idventasubdetalle='" & resultados.GetValue(4) & "';"
                        listaID_detvta.Add(cadena)
                    Loop
                End If
                resultados.Close()
                cnx.Desconectar()
            Next

            '/////////////////////////////////////////////////////////////////////////////////
            '/////////////////////INICIA PROMOCIONES ////////////////////////////////////////
            If cnx.DevolverCAMPO("ClassVenta", "select observacion from venta where id_venta='" & ID_venta & "' and id_sucursal='" & ID_ventaSuc & "' ;") <> "" Then
                cadena = ""
                cadena = " select " & id_detvta & " as id_ventadetalle, 0 as cantidad, v.observacion as articulo,0 as costo, " & id_detvta & " as idventasubdetalle from venta v " &
                                        " where v.id_venta='" & ID_venta &
                                        "' AND v.status=1 and v.id_sucursal='" & ID_ventaSuc & "';"
                listaID_detvta.Add(cadena)
            End If

            ' All rows go into ticket's ventadetalle table, which the first Fill creates if it is
            ' missing. Nothing clears that table here; llenarDataSetTicket's Reset is what keeps
            ' one ticket's rows from mixing with the next.
            For Each tipo In listaID_detvta
                cnx.DataAdapter(tipo).Fill(ticket, "ventadetalle")
            Next tipo

        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVenta", "detallesSubdetalles()")
        End Try

    End Sub

    ''' <summary>
    ''' Prepares the DataSet for a finished sale's ticket. After a Reset, it fills separate tables
    ''' with the branch header and its built address line, the sale totals, the lines via
    ''' detallesSubdetalles, the client's name, phone and address, and the loyalty points. Every
    ''' query requires the sale to be active (status = 1). The shared ticket is returned even if a
    ''' step failed, possibly only partly filled.
    ''' </summary>
    Public Function llenarDataSetTicket(ID_venta As String, ID_ventaSuc As String) As DataSet
        ' The venta query computes cambio as efectivo − pagototal, so 500 paid on 430 gives 70.
        ' For id_tipoventa 6 it shows efectivo 0 and only the type name; otherwise it appends the
        ' distinct payment types. Its inner join to ventadetallepago means a sale with no payment
        ' rows produces no venta row.
        Try
            'Se limpia la tabla en caso de tner algun valor
            ticket.Reset()
            'Llena la tabla sucursal
            cnx.DataAdapter(" select s.id_sucursal, s.nombre, " &
                            "UPPER(concat(s.calle,' ',s.numero,' ', if(s.NUMEROINT is null,' ',concat(' INT. ',s.numeroint)),' ',co.NOMBRE,'  CP  ',cod.cp,'  ',c.ciudad, ', ', e.estado, ' TEl. ', s.telefono)) as direccion, " &
                            "s.telefono from venta v " &
                            " inner join sucursal s on (v.id_sucursal = s.id_sucursal) " &
                            "inner join colonia co on (s.id_colonia = co.ID_COLONIA AND s.ID_COLONIASUCURSAL = co.id_sucursal) " &
                            "inner join cp cod on (cod.id_cp = co.id_cp AND co.ID_CPSUCURSAL = cod.id_sucursalalta) " &
                            "inner join ciudad c on (cod.id_ciudad = c.id_ciudad) " &
                            "inner join estado e on(e.id_estado = c.id_estado) " &
                            "where v.id_venta='" & EscaparTexto(ID_venta) & "' and v.status=1 and v.id_sucursal='" & EscaparTexto(ID_ventaSuc) & "'; ").Fill(ticket, "sucursal")
            'Llena la tabala venta
            cnx.DataAdapter(" select LPAD(v.id_venta,8,'0') as id_venta, DATE_FORMAT(v.FECHAALTA, '%d/%m/%Y') as FECHAALTA, DATE_FORMAT(v.FECHAALTA, '%H:%i') as hora, " &
                            " if(v.id_cliente is null,0,v.id_cliente) as id_cliente, if(v.id_sucursal is null,0,v.id_sucursal) as id_sucursal," &
                            "  v.pagototal as totalpago, " &
                            " if(tv.id_tipoventa=6,0,v.efectivo) as efectivo, if(v.ID_TARJETAPUNTOS is null,0,v.ID_TARJETAPUNTOS) as id_tarjetapuntos," &
                            " (v.efectivo-v.pagototal) as cambio, " &
                            " (select format(sum(cantidad*costo),2) from ventadetalle where id_venta='" & EscaparTexto(ID_venta) & "' " &
                            " AND id_sucursal='" & EscaparTexto(ID_ventaSuc) & "' and status=1) as subtotal, " &
                            " if(tv.id_tipoventa = 6,tv.tipo, concat(tv.tipo,' ',group_concat(DISTINCT tp.tipo))) as tipoventa " &
                            " from venta v " &
                            " INNER JOIN tipoventa tv ON (tv.id_tipoventa=v.id_tipoventa) " &
                            " inner join ventadetallepago vdp on (vdp.id_venta=v.id_venta and vdp.id_ventasucursal=v.id_sucursal) " &
                            " inner join tipopagoventa tp on (tp.id_tipopagoventa=vdp.ID_TIPOPAGOVENTA) " &
                            " where v.id_venta='" & EscaparTexto(ID_venta) & "' " &
                            "AND v.status=1 and v.id_sucursal='" & EscaparTexto(ID_ventaSuc) & "';").Fill(ticket, "venta")

            'Llena la tabla ventadetalle
            detallesSubdetalles(ID_venta, ID_ventaSuc)

            'Llena la talbla cliente
            cnx.DataAdapter(" SELECT if(v.ALIAS_CLIENTE is null,if(v.ID_VENTAWEB = 0,concat(c.nombre, ' ', c.apellido),concat(c3.nombre, ' ', c3.apellido)),v.ALIAS_CLIENTE) as nombre, " &
                            " if(v.ID_VENTAWEB = 0,if(v.id_cliente is null,if(t.telefono is null,'',t.telefono),concat(if(t.telefono is null, '', t.telefono),'',if(c.extension is null or c.extension = '','',concat(' Ext.', ' ', c.extension)))),t3.TELEFONO) as telefono, " &
                            " if(v.ID_VENTAWEB = 0,if(v.id_cliente is null,if(v.id_clienteremoto is null,'',v.direccion),(SELECT concat(if(c2.calle is null or c2.calle = '','',UPPER(c2.calle)),'',if(c2.numero is null or c2.numero = '','', concat(' ', c2.numero)), '', if(c2.interior is null or c2.interior = '', '', concat(' ', c2.interior)), '',if(co2.nombre is null or co2.nombre = '','', concat(' ', UPPER(co2.nombre))),'', if(c2.detalles is null or c2.detalles = '', '', concat(' ', UPPER(c2.detalles)))) FROM cliente c2 left join colonia as co2 ON (co2.id_colonia = c2.id_colonia and co2.id_sucursal = c2.id_coloniasucursal) where c2.id_cliente = v.id_cliente and c2.id_sucursal = v.id_clientesucursal)),UPPER(CONCAT(d3.ETIQUETA,' CALLE:',d3.CALLE,' INT:',d3.NUMINTERIOR,' EXT:',d3.NUMEXTERIOR,' COL:',d3.COLFRACC,' CP:',d3.CP))) as direccion " &
                            " FROM venta v " &
                            " left join cliente c on (v.id_cliente=c.id_cliente and v.id_clientesucursal = c.id_sucursal) " &
                            " LEFT JOIN telefono t on (t.id_telefono=c.id_telefono and c.id_telefonosucursal = t.id_sucursal) " &
                            " left join cliente_web c3 ON (v.id_cliente = c3.id_cliente_web and v.id_clientesucursal = c3.id_sucursal) " &
                            " left join telefono_web t3 ON (t3.id_cliente_web = c3.id_cliente_web AND t3.TELEFONO_PRINCIPAL = 1) " &
                            " left join direccion_web d3 ON (d3.id_cliente_web = c3.id_cliente_web AND d3.DIRECCION_PRINCIPAL = 1) " &
                            " WHERE v.id_venta ='" & EscaparTexto(ID_venta) & "' and v.status=1 and v.id_sucursal='" & EscaparTexto(ID_ventaSuc) & "';").Fill(ticket, "cliente")
            ' The inner join to tarjetapuntosmovimiento means a sale without card movements
            ' produces no tarjetapuntos row. ahorropuntos is the sum of quantity times cost, and
            ' saldo is SALDOPUNTOS only when the sale has a card.
            cnx.DataAdapter("" &
                            " select if(tpm.PUNTOSCANJEADOS is null,0,sum(tpm.PUNTOSCANJEADOS)) as puntosgastados, " &
                            " if(tpm.PUNTOSGENERADOS is null,0,sum(tpm.PUNTOSGENERADOS)) as puntosgenerados, " &
                            " if(tp.numero is null,null,tp.numero) as tarjetapuntos, " &
                            " if(sum(tpm.cantidad*tpm.costo) is null,0,sum(tpm.cantidad*tpm.costo)) as ahorropuntos, " &
                            " if(v.id_tarjetapuntos is null,0,v.SALDOPUNTOS)/*if(v.SALDOPUNTOS is null,0,v.SALDOPUNTOS)*/ as saldo from venta v " &
                            " inner join tarjetapuntosmovimiento tpm on (tpm.id_venta = v.id_venta and tpm.id_ventasucursal = v.id_sucursal) " &
                            " inner join tarjetapuntos tp on (tpm.id_tarjetapuntos = tp.id_tarjetapuntos AND tpm.id_tarjetapuntossucursal = tp.id_sucursal) " &
                            " where v.id_venta='" & EscaparTexto(ID_venta) & "' AND tpm.id_venta='" & EscaparTexto(ID_venta) & "'  AND v.status=1 and v.id_sucursal='" & EscaparTexto(ID_ventaSuc) & "';").Fill(ticket, "tarjetapuntos")

        Catch ex As Exception
            cnx.Log(ex.Message, "classVenta", "llenarDataSetTicket()")
        End Try
        Return ticket
    End Function

    Public Function reimprimirTicketVenta(idVenta As String, idVentaSuc As String) As String
        Dim parame As New CrystalDecisions.Shared.ParameterField
        Dim parameTipoTicket As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim cancelado As Boolean = False
        Dim impresora As String = ""
        Dim todoPagado As String = ""
        Dim resp As String = ""
        Dim ticketVenta As New ticketVentas
        Try
            ticketVenta.Refresh()
            todoPagado = cnx.DevolverCAMPO("ClassVentaAC", "select " &
                                           "concat('TODO PAGADO EN ',s.nombre) as todopagado " &
                                           "from venta v " &
                                           "inner join sucursal s on " &
                                           "(s.id_sucursal=v.id_suctodopagado) " &
                                           "where v.id_venta='" & EscaparTexto(idVenta) & "' " &
                                           "and v.id_sucursal='" & EscaparTexto(idVentaSuc) & "' " &
                                           "and v.todopagado=1;")
            If Trim(todoPagado).Length > 0 Then
                parameTipoTicket.Value = "REIMPRESION DE TICKET" & vbNewLine & Trim(todoPagado)
            Else
                parameTipoTicket.Value = "REIMPRESION DE TICKET"
            End If
            'Llamamos a la venta
            ticketVenta.SetDataSource(llenarDataSetTicket(idVenta, idVentaSuc))
            FormReporte.CrystalReportViewer1.ReportSource = ticketVenta
            ticketVenta.SetParameterValue(0, parameTipoTicket)
            'Imprimir
            impresora = funciones.selecImpresora(Nothing)
            If Trim(impresora).Length > 0 Then
                ticketVenta.PrintOptions.PrinterName = impresora
                ticketVenta.PrintToPrinter(1, False, 0, 0)
            End If
            Parametros.Clear()
            ticketVenta.Refresh()
            ticketVenta.Dispose()
            ticket.Dispose()
            ticketVenta.Close()
            resp = impresora
        Catch ex As Exception
            cnx.Log(ex.Message, "FormVenta", "ImprimirTicketVentaTelefono")
            ticketVenta.Close()
            ticketVenta.Dispose()
            resp = ""
        End Try
        Return resp
    End Function

#End Region

#Region "TICKETS DE VENTAS OPTIMIZADOS"

    ''' <summary>
    ''' Same construction as detallesSubdetalles, but over ventatmp, ventatmpdetalle and
    ''' ventatmpdetallesub. Substitution rows put the quantity into the name as stored, without
    ''' truncating it, and the trailing observation row reads ventatmp.
    ''' </summary>
    Public Sub detallesSubdetallesTicketVentaTmp(idVenta As String, idVentaSuc As String)
        Dim resultados As MySqlDataReader
        idVenta = EscaparTexto(idVenta)
        idVentaSuc = EscaparTexto(idVentaSuc)
        Dim listaID_detvta As New ArrayList 'Almacena todos los ID de VENTADETALLE
        Dim id_detvta As Integer
        Dim cadena As String = ""
        Try

            listaID_detvta.Clear()

            If VentaTableDetalles.Columns.Contains("id_ventadetalle") = False Then
                With VentaTableDetalles
                    .Columns.Add("id_ventadetalle", System.Type.GetType("System.Int32"))
                    ' When this method is the one that creates the columns, cantidad is Int32, so
                    ' a fractional parent quantity is converted to a whole number as it is added.
                    .Columns.Add("cantidad", System.Type.GetType("System.Int32"))
                    .Columns.Add("articulo", System.Type.GetType("System.String"))
                    .Columns.Add("costo", System.Type.GetType("System.Decimal"))
                End With
            End If
            VentaTableDetalles.Clear()
            'Obtenemos los ID de todos los articulos padres
            resultados = cnx.consulta(" select vd.id_ventadetalle, vd.cantidad, " &
                                      " case  " &
                                      " when vd.id_promocion is null then concat(a.nombre,' ',if(vd.observacion is null,'',vd.observacion)) " &
                                      " else concat((select nombre from promocion where id_promocion=vd.id_promocion and status=1),' ',if(vd.observacion is null,'',vd.observacion)) " &
                                      " end as articulo, (vd.cantidad*vd.costo) as costo  " &
                                      " from ventatmpdetalle vd  " &
                                      " inner join articulo a on (a.id_articulo=vd.id_articulo)  " &
                                      " inner join ventatmp v on (v.id_venta = vd.id_venta AND v.id_sucursal = vd.id_ventasucursal)" &
                                     " WHERE v.id_venta='" & idVenta &
                                     "' and v.id_sucursal='" & idVentaSuc & "'  AND vd.status=1 and v.status=1;")
            If resultados.HasRows Then
                Do While resultados.Read
                    VentaTableDetalles.Rows.Add(resultados.GetValue(0), resultados.GetValue(1),
                                            resultados.GetValue(2), resultados.GetValue(3))
                Loop
            End If
            'Aqui le pasamos los ID del data del tipo VentaTable para insertar los articulos decentendientes
            resultados.Close()
            cnx.Desconectar()


            'Aqui se pasan los articulos                
            For Each rownext As DataRow In VentaTableDetalles.Rows
                id_detvta = rownext(0)
                cadena = ""
                cadena = " select vd.id_ventadetalle, vd.cantidad, " &
                                      " case  " &
                                      " when vd.id_promocion is null then concat(a.nombre,' ',if(vd.observacion is null,'',vd.observacion)) " &
                                      " else concat((select nombre from promocion where id_promocion=vd.id_promocion and status=1),' ',if(vd.observacion is null,'',vd.observacion)) " &
                                      " end as articulo, (vd.cantidad*vd.costo) as costo  " &
                                      " from ventatmpdetalle vd  " &
                                      " inner join articulo a on (a.id_articulo=vd.id_articulo)  " &
                                      " inner join ventatmp v on (v.id_venta = vd.id_venta and v.id_sucursal = vd.id_ventasucursal)" &
                                    " WHERE v.id_venta='" & idVenta &
                                    "' and v.id_sucursal='" & idVentaSuc & "' AND vd.status=1  and v.status=1 and vd.id_ventadetalle='" & id_detvta & "';"
                listaID_detvta.Add(cadena)
                resultados = cnx.consulta(" select vsd.id_ventadetalle, vsd.cantidad, a.nombre as articulo, " &
                                        "vsd.costo, vsd.idventasubdetalle " &
                                         " from ventatmpdetallesub vsd " &
                                         " inner join ventatmpdetalle vd on (vd.id_ventadetalle = vsd.id_ventadetalle and vd.id_sucursal = vsd.id_ventadetallesucursal) " &
                                         " inner join ventatmp v on (v.id_venta=vd.id_venta and v.id_sucursal = vd.id_ventasucursal) " &
                                         " inner join articulo a on (a.id_articulo = vsd.id_articulo) " &
                                         " where v.id_venta='" & idVenta & "' AND v.id_sucursal ='" & idVentaSuc & "'  and vsd.id_ventadetalle='" & id_detvta &
                                         "' and vsd.status=1 ANd vsd.cambio!=0 ;")

                If resultados.HasRows Then
                    Do While resultados.Read
                        cadena = ""
                        cadena = " select vsd.id_ventadetalle, if(vsd.cantidad != 0.00,0.00,0.00) as cantidad, concat(vsd.cantidad,' - ',a.nombre) as articulo, vsd.costo, vsd.idventasubdetalle " &
                                " from ventatmpdetallesub vsd " &
                                " inner join ventatmpdetalle vd on (vd.id_ventadetalle = vsd.id_ventadetalle AND vd.id_sucursal = vsd.id_ventadetallesucursal) " &
                                " inner join ventatmp v on (v.id_venta=vd.id_venta and v.id_sucursal = vd.id_ventasucursal) " &
                                " inner join articulo a on (a.id_articulo = vsd.id_articulo) " &
                                " where v.id_venta='" & idVenta & "' and v.id_sucursal ='" & idVentaSuc & "' " &
                                " and vsd.id_ventadetalle='" & id_detvta & "' and vsd.status=1 " &
                                "ANd vsd.cambio!=0 and vsd.idventasubdetalle='" & resultados.GetValue(4) & "';"
                        listaID_detvta.Add(cadena)
                    Loop
                End If
                resultados.Close()
                cnx.Desconectar()
            Next
            '/////////////////////INICIA PROMOCIONES ////////////////////////////////////////
            If cnx.DevolverCAMPO("ClassVenta", "select observacion from ventatmp where id_venta='" & idVenta & "' and id_sucursal='" & idVentaSuc & "' ;") <> "" Then
                cadena = ""
                cadena = " select " & id_detvta & " as id_ventadetalle, 0 as cantidad, v.observacion as articulo,0 as costo, " & id_detvta & "  as idventasubdetalle from ventatmp v " &
                                        " where v.id_venta='" & idVenta &
                                        "' AND v.status=1 and v.id_sucursal='" & idVentaSuc & "';"
                listaID_detvta.Add(cadena)
            End If

            For Each tipo In listaID_detvta
                cnx.DataAdapter(tipo).Fill(ticket, "ventadetalle")
            Next tipo


        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVentaAC", "detallesSubdetallesTicketVentaTmp()")
        End Try

    End Sub

    ''' <summary>
    ''' The ventatmp counterpart of llenarDataSetTicket. It differs in four ways: efectivo is shown
    ''' as stored for every sale type, payment types are joined without DISTINCT, the client block
    ''' reads only cliente and not web clients, and a missing card number comes back as "" rather
    ''' than NULL.
    ''' </summary>
    Public Function llenarDataSetTicketVentaTmp(idVenta As Integer, idVentaSuc As Integer) As DataSet

        Try
            'Se limpia la tabla en caso de tner algun valor
            ticket.Reset()
            'Llena la tabla sucursal
            cnx.DataAdapter(" select s.id_sucursal, s.nombre, " &
                            "UPPER(concat(s.calle,' #', s.numero,' ', if(s.NUMEROINT is null,'',concat(' INT. ',s.numeroint)),' ',co.NOMBRE,'  CP ',cod.cp,' ',c.ciudad, ', ', e.estado, ' TEl. ', s.telefono)) as direccion, " &
                            "s.telefono from ventatmp v " &
                            " inner join sucursal s on (v.id_sucursal = s.id_sucursal) " &
                            "inner join colonia co on (s.id_colonia = co.ID_COLONIA AND s.ID_COLONIASUCURSAL = co.id_sucursal) " &
                            "inner join cp cod on (cod.id_cp = co.id_cp AND cod.id_sucursalalta = co.id_cpsucursal) " &
                            "inner join ciudad c on (cod.id_ciudad = c.id_ciudad) " &
                            "inner join estado e on(e.id_estado = c.id_estado) " &
                            "where v.id_venta='" & idVenta & "' and v.status=1 and v.id_sucursal='" & idVentaSuc & "'; ").Fill(ticket, "sucursal")

            'Llena la tabala venta
            cnx.DataAdapter(" select LPAD(v.id_venta,8,'0') as id_venta, DATE_FORMAT(v.FECHAALTA, '%d/%m/%Y') as FECHAALTA, DATE_FORMAT(v.FECHAALTA, '%H:%i') as hora, " &
                            " if(v.id_cliente is null,0,v.id_cliente) as id_cliente, if(v.id_sucursal is null,0,v.id_sucursal) as id_sucursal," &
                             "  v.pagototal as totalpago, " &
                             " v.efectivo, if(v.ID_TARJETAPUNTOS is null,0,v.ID_TARJETAPUNTOS) as id_tarjetapuntos," &
                             " (v.efectivo-v.pagototal) as cambio, " &
                             " (select format(sum(cantidad*costo),2) from ventatmpdetalle where id_venta='" & idVenta & "' and id_sucursal='" & idVentaSuc & "' " &
                             " and status=1) as subtotal, " &
                             " concat(tv.tipo,' ',group_concat(tp.tipo)) as tipoventa " &
                             " from ventatmp v " &
                             " INNER JOIN tipoventa tv ON (tv.id_tipoventa=v.id_tipoventa) " &
                             " inner join ventatmpdetallepago vdp on (vdp.id_ventatmp=v.id_venta and vdp.id_ventatmpsucursal=v.id_sucursal) " &
                             " inner join tipopagoventa tp on (tp.id_tipopagoventa=vdp.ID_TIPOPAGOVENTA) " &
                             " where v.id_venta='" & idVenta & "' " &
                             "AND v.status=1 and v.id_sucursal='" & idVentaSuc & "';").Fill(ticket, "venta")

            'Llena la tabla ventadetalle
            detallesSubdetallesTicketVentaTmp(idVenta, idVentaSuc)

            'Llena la talbla cliente
            cnx.DataAdapter(" SELECT if(v.ALIAS_CLIENTE is null,concat(c.nombre,' ',c.apellido),v.ALIAS_CLIENTE) as nombre, " &
                            " if (v.id_cliente is null,if(t.telefono is null,'',t.telefono), " &
                            " concat(if(t.telefono is null,'',t.telefono),'',if(c.extension is null or c.extension = '','',concat(' Ext.',' ',c.extension)))) " &
                            " as telefono, " &
                            " if (v.id_cliente is null,'', " &
                            " (SELECT concat(if(c2.calle is null or c2.calle = '','',UPPER(c2.calle)),' ', " &
                            " if(c2.numero is null or c2.numero = '','',c2.numero),' ', " &
                            " if(c2.interior is null or c2.interior='','',c2.interior),' ', " &
                            " if(co2.nombre is null or co2.nombre='','',UPPER(co2.nombre)),' ', " &
                            " if(c2.detalles is null or c2.detalles='','',UPPER(c2.detalles))) FROM cliente c2 " &
                            " left join colonia as co2 on (co2.id_colonia = c2.id_colonia AND co2.id_sucursal = c2.id_coloniasucursal) " &
                            " where c2.id_cliente=v.id_cliente and c2.id_sucursal = v.id_clientesucursal)) " &
                            " as direccion " &
                            " FROM ventatmp v " &
                            " left join cliente c on (v.id_cliente=c.id_cliente and v.id_clientesucursal = c.id_sucursal) " &
                            " LEFT JOIN telefono t on (t.id_telefono=c.id_telefono and t.id_sucursal = c.id_telefonosucursal) " &
                            " WHERE v.id_venta ='" & idVenta & "' and v.status=1 and v.id_sucursal='" & idVentaSuc & "';").Fill(ticket, "cliente")
            cnx.DataAdapter("" &
                            " select if(tpm.PUNTOSCANJEADOS is null,0,sum(tpm.PUNTOSCANJEADOS)) as puntosgastados, " &
                            " if(tpm.PUNTOSGENERADOS is null,0,sum(tpm.PUNTOSGENERADOS)) as puntosgenerados, " &
                            " if(tp.numero is null,'',tp.numero) as tarjetapuntos, " &
                            " if(sum(tpm.cantidad*tpm.costo) is null,0,sum(tpm.cantidad*tpm.costo)) as ahorropuntos, " &
                            " if(v.id_tarjetapuntos is null,0,v.SALDOPUNTOS)/*if(v.SALDOPUNTOS is null,0,v.SALDOPUNTOS)*/ as saldo from ventatmp v " &
                            " inner join tarjetapuntosmovimiento tpm on (tpm.id_venta = v.id_venta and tpm.id_ventasucursal = v.id_sucursal) " &
                            " inner join tarjetapuntos tp on (tpm.id_tarjetapuntos = tp.id_tarjetapuntos AND tpm.id_tarjetapuntossucursal = tp.id_sucursal) " &
                            " where v.id_venta='" & idVenta & "' AND tpm.id_venta='" & idVenta & "' AND v.status=1 and v.id_sucursal='" & idVentaSuc & "';").Fill(ticket, "tarjetapuntos")

        Catch ex As Exception
            cnx.Log(ex.Message, "classVentaAC", "llenarDataSetTicketVentaTmp()")
        End Try
        Return ticket
    End Function

    ''' <summary>
    ''' Prints the pending-order ticket with the banner "VENTA ESPECIAL" and no printer prompt.
    ''' PrinterName is left unset, so the report's own printer settings apply. idVentaSuc is
    ''' converted to Integer for llenarDataSetTicketVentaTmp, so non-numeric text raises an error
    ''' that is logged here.
    ''' </summary>
    Public Sub ImprimirTicketVentaTmp(idVenta As Integer, idVentaSuc As String)
        Dim parame As New CrystalDecisions.Shared.ParameterField
        Dim parameTipoTicket As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim cancelado As Boolean = False
        Dim regreso As String = ""
        Try
            Dim ticketVenta As New ticketVentas
            ticketVenta.Refresh()
            parameTipoTicket.Value = "VENTA ESPECIAL"
            'Llamamos a la venta
            ticketVenta.SetDataSource(llenarDataSetTicketVentaTmp(idVenta, idVentaSuc))
            FormReporte.CrystalReportViewer1.ReportSource = ticketVenta
            ticketVenta.SetParameterValue(0, parameTipoTicket)
            'Imprimir
            ticketVenta.PrintToPrinter(1, False, 0, 0)
            Parametros.Clear()
            ticketVenta.Refresh()
            ticketVenta.Dispose()
            ticket.Dispose()
            ticketVenta.Close()
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassVentaAC", "ImprimirTicketVentaTmp")
        End Try
    End Sub

#End Region

End Class
