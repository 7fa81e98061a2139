Imports MySql.Data.MySqlClient
''' <summary>
''' Holds one purchase, service expense, internal purchase or contrarecibo at a time in public
''' fields. Callers fill the fields, then call an Alta, Actualiza or Cancela method. That method
''' writes the rows with SQL through the connection helper and keeps stock in step through the
''' shared ClassInventario object. Ids produced by earlier calls are kept in fields and read by
''' later calls, so the order of calls on one instance matters: for example, AltaCompra runs before
''' AltaDetalleCompra and AltaCuentaPorPagar.
''' </summary>
Public Class ClassCompra
    ''' <summary>
    ''' Connection helper used by every method for queries, inserts and logging. Readers taken from
    ''' it are closed and followed by Desconectar before the next query runs.
    ''' </summary>
    Private cnx As ClassConexion ' Creamos un objeto de tipo conexión
    ''' <summary>
    ''' Single inventory helper reused by all stock operations. Its fields are set just before each
    ''' call and keep whatever value they last received, so a field not set before a call carries
    ''' over from the previous operation.
    ''' </summary>
    Private Inventario As ClassInventario
    'Estas son las variables generales de la compra
    Public iID_COMPRA As Integer
    ''' <summary>
    ''' Header total written to compra, cuentaporpagar, compragasto, contrarecibo and
    ''' contrarecibodetalles; loaded back by CargarCompra, MostrarCompraGASTO and
    ''' CargarContraRecibo.
    ''' </summary>
    Public dTotal As Decimal
    ''' <summary>
    ''' Branch of the current record. Most updates and lookups filter on both the record id and this
    ''' branch.
    ''' </summary>
    Public iID_SUCURSAL As Integer
    Public iID_PROVEEDOR As Integer
    Public sNOMBREPROVEEDOR As String
    Public sFACTURA As String
    Public daFECHACOMPRA As String
    Public sFOLIO As String
    Public sOBSERVACIONES As String
    ''' <summary>
    ''' Written as-is by AltaCompra, AltaCompraGasto and ModificaCompraGasto. ActualizarCompra with
    ''' FACTURADO True writes 1 without reading this field.
    ''' </summary>
    Public iFACTURADO As Integer ' 0 = No 1 = Si
    ''' <summary>
    ''' AltaCompraGasto leaves fechapago unset when this is 1. DevolverPagoEfectivo checks the
    ''' contado flag of this payment type.
    ''' </summary>
    Public iID_TIPOPAGOCOMPRA As Integer

    'Estas son las variables para la compra de servicios 
    Public iID_CompraGasto As Integer
    Public iID_CompraGastoDetalle As Integer
    Public iID_GastoEmpresa As Integer
    Public dFechaPago As String
    Public GastoEmpresa As String

    'Estas son las variables del detalle de la compra o articulo
    Public iID_COMPRADETALLE As Integer
    Public iID_ARTICULO As Integer
    ''' <summary>
    ''' Line quantity. Written as compradetalle.cantidadtotal and compraprecioarticulo.cantidad, and
    ''' passed to the inventory helper as the amount moved.
    ''' </summary>
    Public dCANTIDADTOTAL As Decimal
    ''' <summary>
    ''' Running subtotal. CalcularTotales and CalculaSumaContraRecibo add to it without clearing it,
    ''' so a caller zeroes it before summing a fresh set of lines.
    ''' </summary>
    Public dSUBTOTAL As Decimal
    ''' <summary>
    ''' IVA total accumulated by CalcularTotales and written as the header iva. The compra gasto
    ''' line inserts also use it as the line iva.
    ''' </summary>
    Public dIVA As Decimal
    ''' <summary>
    ''' Discount total accumulated by CalcularTotales, in money, after percentage discounts are
    ''' turned into amounts.
    ''' </summary>
    Public dDESCUENTO As Decimal
    ''' <summary>
    ''' Percentage used by AltaPrecioArticulo to raise dPRECIOUNITARIO. Zero leaves the price
    ''' unchanged.
    ''' </summary>
    Public dPORCENTAJEIVAARTICULO As Decimal
    ''' <summary>
    ''' Line IVA amount written to compradetalle.iva; kept apart from the header total dIVA.
    ''' </summary>
    Public dIVAARTICULO As Decimal
    ''' <summary>
    ''' Unit price. AltaPrecioArticulo replaces it with the IVA-inclusive value, and
    ''' BuscarPrecioUnitario overwrites it with the last stored price.
    ''' </summary>
    Public dPRECIOUNITARIO As Decimal
    ''' <summary>
    ''' Line amount written to compradetalle.importe and the gasto line tables.
    ''' ActualizaTotalesCuentaPorPagar also writes it as the payable importe.
    ''' </summary>
    Public dIMPORTE As Decimal
    Public iID_IVA As Integer
    Public iID_TIPODESCUENTO As Integer
    Public iSTATUS As Integer ' 0 = cancelar 1 = Vigente
    ''' <summary>
    ''' Line discount written to compradetalle.descuento, separate from the accumulated dDESCUENTO.
    ''' </summary>
    Public dDESCUENTOARTICULO As Decimal

    Public sNombre As String
    Public sUnidad As String
    Public sUnidadSecundaria As String


    Public iID_GASTO As Integer

    'ABONO
    Public dAnticipo As Decimal

    'Estas son las variables de las unidades del articulo


    Public iID_COMPRAUNIDAD As Integer
    ''' <summary>
    ''' Written to compradetalle.cantidad only when greater than zero; otherwise the column is left
    ''' out of the statement.
    ''' </summary>
    Public dCANTIDADART As Decimal

    ''' <summary>
    ''' Each of these unit values is left out of the compradetalle and compraunidad statements when
    ''' it is zero or negative, so zero means "not given". The one exception is rango in
    ''' AltaUnidadesCompra, which is always written.
    ''' </summary>
    Public iID_UNIDAD As Integer
    Public dPIEZAS As Decimal
    Public iID_UNIDADPIEZAS As Integer
    Public dRANGO As Decimal


    'compraprecio
    Private iID_MOVIMIENTOINVENTARIO As Integer
    ''' <summary>
    ''' Set by AltaCuentaPorPagar. Read by AltaContraReciboDetalles, PagaCuentaPorPagar and the two
    ''' contrarecibo flag helpers.
    ''' </summary>
    Public iID_CUENTAPORPAGAR As Integer
    ''' <summary>
    ''' Branch of the payable, written into contrarecibodetalles.id_cuentaporpagarsucursal.
    ''' </summary>
    Public iID_CUENTAPORPAGARSUCURSAL As Integer

    ''' <summary>
    ''' Written as cuentaporpagar.id_tipocompra.
    ''' </summary>
    Public iTIPOCOMPRA As Integer

    'Servicios

    Public FechaInicio As Date
    ''' <summary>
    ''' Together with FechaInicio, filled by CargarContraRecibo from contrarecibo.fechaalta and
    ''' fechapago.
    ''' </summary>
    Public FechaFin As Date
    ''' <summary>
    ''' Number of days added to now() for the contrarecibo fechapago in AltaContraRecibo.
    ''' </summary>
    Public DiasAumenta As Integer
    ''' <summary>
    ''' Receives configuraciones.horarecepcion in AltaContraRecibo and is copied into the new
    ''' contrarecibo.
    ''' </summary>
    Private HoraInicio As String
    Private HoraFin As String

    'variables para detalle para una compra interna y alta de venta interna
    Public dCANTIDADENTRADA As Decimal
    Public iID_PROVEEDORINTERNO As Integer
    ''' <summary>
    ''' Branch of the ventainterna that feeds an internal purchase. Paired with iID_VENTAINTERNA in
    ''' AltaCompraInterna, AltaCompraInternaDetalle and ActualizarVentaSurtido.
    ''' </summary>
    Public iID_SUCURSALVENTA As Integer
    Public sDETALLE As String
    ''' <summary>
    ''' Set by AltaCompraInterna and required by AltaCompraInternaDetalle. CargarCompraInterna also
    ''' filters ventainternadetalle.id_ventainterna with this field.
    ''' </summary>
    Public iID_COMPRAINTERNA As Integer
    Public iID_VENTAINTERNA As Integer
    Public iID_COMPRAINTERNADETALLE As Integer
    'Estas son las variables del datagrid de venta
    Public CompraTable As New DataTable("Compra") ' Le pasamos un nombre a la tabla
    Public CompraRow As DataRow = CompraTable.NewRow ' Creamos una fila de la tabla

    Public CompraServiciosTable As New DataTable("Compra") ' Le pasamos un nombre a la tabla
    Public CompraServiciosRow As DataRow = CompraTable.NewRow ' Creamos una fila de la tabla

    Public ContraReciboTable As New DataTable("Compra") ' Le pasamos un nombre a la tabla
    Public ContraReciboRow As DataRow = ContraReciboTable.NewRow ' Creamos una fila de la tabla

    'Estas son las variables del detalle de precio para articulo para modificar fecha
    Private ArticuloVentaPrecioTable As New DataTable("ArticuloVentaPrecioTable")


    'Variables de la compra Unidad
    Public UnidadTable As New DataTable("Unidad")
    ''' <summary>
    ''' Like UnidadTable, bound to a combo by LlenarCombosUnidades once CrearDataTableUnidadPiezas
    ''' has defined its two columns.
    ''' </summary>
    Public UnidadPiezasTable As New DataTable("UnidadPiezas")

    'contrarecibo
    Public iID_RazonSocial As Integer

    ''' <summary>
    ''' Set by AltaContraRecibo or by the caller. Every contrarecibo update, cancel and load filters
    ''' on it.
    ''' </summary>
    Public iID_CONTRARECIBO As Integer

    'Variables compraprecioarticulo
    Public iID_COMPRAPRECIOARTICULO As Integer


    'Imagen
    Public Imag() As Byte

    ''' <summary>
    ''' Written to compradetalle.ID_AUTORIZACIONCOSTO by AltaDetalleCompra. It keeps its last value
    ''' between lines unless the caller resets it.
    ''' </summary>
    Public iID_AUTORIZACIONCOSTO As Integer = 0
    ''' <summary>
    ''' Builds the connection and inventory helpers that every other method relies on.
    ''' </summary>
    Public Sub New()
        Try
            cnx = New ClassConexion
            Inventario = New ClassInventario
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "Sub New()")
        End Try
    End Sub
    ''' <summary>
    ''' Shared runner for statements with parameters. It builds the command from cnx, attaches the
    ''' parameters, opens the connection and executes. When DevolverID is True it returns the id
    ''' generated by the insert; otherwise it returns 0. The Finally closes the connection on
    ''' success and on error, and any exception goes on to the caller's own Catch.
    ''' </summary>
    Private Function EjecutarSentencia(Sentencia As String, DevolverID As Boolean, ParamArray Parametros() As MySqlParameter) As Integer
        Dim Comando As MySqlCommand = cnx.creadorSentencia(Sentencia)
        Comando.Parameters.AddRange(Parametros)
        cnx.Conectar()
        Try
            Comando.ExecuteNonQuery()
            If DevolverID Then
                ' The id is read before Desconectar because MySQL keeps the last insert id per
                ' connection.
                Return CInt(cnx.GetLastInsertId())
            End If
            Return 0
        Finally
            cnx.Desconectar()
        End Try
    End Function

    ''' <summary>
    ''' Wraps a text value as a parameter and turns Nothing into an empty string, so an unset
    ''' sFACTURA, for example, is stored as '' rather than NULL.
    ''' </summary>
    Private Function Parametro(Nombre As String, Valor As String) As MySqlParameter
        Return New MySqlParameter(Nombre, If(Valor, ""))
    End Function

    ''' <summary>
    ''' The first call defines nineteen text columns; later calls keep the columns and only clear
    ''' the rows, since adding a column that already exists throws. The column order matches the
    ''' values CargarCompra adds to a grid row, ending with EDITADO, ELIMINADO and BD.
    ''' </summary>
    Public Sub CrearDataTableCompra()
        Try

            If CompraTable.Columns.Contains("ID_ARTICULO") Then 'Este if se agregó para que siempre nos filtre el articulo 
                CompraTable.Rows.Clear()
            Else
                With CompraTable
                    .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                    .Columns.Add("ARTICULO", Type.GetType("System.String"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                    .Columns.Add("UNIDAD", Type.GetType("System.String"))
                    .Columns.Add("ID_UNIDAD", Type.GetType("System.String")) ' id_UNIDAD
                    .Columns.Add("PIEZAS", Type.GetType("System.String"))
                    .Columns.Add("UNIDADPIEZAS", Type.GetType("System.String")) ' UNIDAD
                    .Columns.Add("ID_UNIDADPIEZAS", Type.GetType("System.String")) ' ID_UNIDAD
                    .Columns.Add("RANGO", Type.GetType("System.String"))
                    .Columns.Add("TOTAL", Type.GetType("System.String"))
                    .Columns.Add("PRECIOUNITARIO", Type.GetType("System.String"))
                    .Columns.Add("IVA", Type.GetType("System.String"))
                    .Columns.Add("DESCUENTO", Type.GetType("System.String"))
                    .Columns.Add("IMPORTE", Type.GetType("System.String"))
                    .Columns.Add("TIPODESCUENTO", Type.GetType("System.String"))
                    .Columns.Add("ID_IVA", Type.GetType("System.String"))
                    .Columns.Add("EDITADO", Type.GetType("System.String"))
                    .Columns.Add("ELIMINADO", Type.GetType("System.String"))
                    .Columns.Add("BD", Type.GetType("System.String"))
                End With
            End If

        Catch ex As Exception

            cnx.Log(ex.Message, "ClassCompra", "CrearDataTableCompra")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the contrarecibo list: six columns on the first call, with FACTURA as the
    ''' marker column, and row clearing on later calls.
    ''' </summary>
    Public Sub CrearDataTableContraRecibo()
        Try
            If ContraReciboTable.Columns.Contains("FACTURA") Then
                ContraReciboTable.Rows.Clear()
            Else
                With ContraReciboTable
                    .Columns.Add("FOLIO", Type.GetType("System.String"))
                    .Columns.Add("FACTURA", Type.GetType("System.String"))
                    .Columns.Add("FECHAALTA", Type.GetType("System.String"))
                    .Columns.Add("TOTAL", Type.GetType("System.String"))
                    .Columns.Add("ID_CUENTAPORPAGAR", Type.GetType("System.String"))
                    .Columns.Add("ID_COMPRA", Type.GetType("System.String"))

                End With
            End If


        Catch ex As Exception

            cnx.Log(ex.Message, "ClassCompra", "CrearDataTableCompra")
        End Try
    End Sub

    ''' <summary>
    ''' Service expense table: eight columns on the first call, detected through ID_GASTO, and rows
    ''' cleared on later calls.
    ''' </summary>
    Public Sub CrearDataTableCompraServicios()
        Try


            If CompraServiciosTable.Columns.Contains("ID_GASTO") Then 'Este if se agregó para que siempre nos filtre el articulo 
                CompraServiciosTable.Rows.Clear()
            Else
                With CompraServiciosTable
                    .Columns.Add("ID_GASTO", Type.GetType("System.String"))
                    .Columns.Add("GASTO", Type.GetType("System.String"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                    .Columns.Add("IVA", Type.GetType("System.String"))
                    .Columns.Add("ID_IVA", Type.GetType("System.String"))
                    .Columns.Add("ID_TIPODESCUENTO", Type.GetType("System.String"))
                    .Columns.Add("DESCUENTO", Type.GetType("System.String"))
                    .Columns.Add("IMPORTE", Type.GetType("System.String"))
                End With
            End If


        Catch ex As Exception

            cnx.Log(ex.Message, "ClassCompra", "CrearDataTableCompraServicios")
        End Try
    End Sub

    ''' <summary>
    ''' Used by AltaPrecio, which calls it first so each run starts with an empty table. The first
    ''' column is Int32 and the rest are text; AltaPrecio converts CANTIDAD and PRECIOUNITARIO to
    ''' Decimal as it reads them.
    ''' </summary>
    Public Sub CrearArticuloVentaPrecioTable()
        Try
            If ArticuloVentaPrecioTable.Columns.Contains("ID_COMPRAPRECIOARTICULO") Then
                ArticuloVentaPrecioTable.Rows.Clear()
            Else
                With ArticuloVentaPrecioTable
                    .Columns.Add("ID_VENTAINTERNADETALLE", Type.GetType("System.Int32"))
                    .Columns.Add("ID_COMPRAPRECIOARTICULO", Type.GetType("System.String"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                    .Columns.Add("PRECIOUNITARIO", Type.GetType("System.String"))
                    .Columns.Add("PRECIOTOTAL", Type.GetType("System.String"))
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                End With
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, "CrearArticuloVentaPrecioTable", "CrearArticuloVentaPrecioTable")
        Catch ex As Exception
            cnx.Log(ex.Message, "CrearArticuloVentaPrecioTable", "CrearArticuloVentaPrecioTable")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the table builders above, a repeat call leaves existing rows in place, so rows
    ''' appended by LlenarCombosUnidades stay until the caller removes them.
    ''' </summary>
    Public Sub CrearDataTableUnidad()
        Try
            If UnidadTable.Columns.Contains("ID_UNIDAD") Then

            Else
                With UnidadTable
                    .Columns.Add("ID_UNIDAD", Type.GetType("System.String"))
                    .Columns.Add("UNIDAD", Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "CrearDataTableUnidad()")
        End Try

    End Sub
    ''' <summary>
    ''' Same as CrearDataTableUnidad, for the secondary-unit table.
    ''' </summary>
    Public Sub CrearDataTableUnidadPiezas()
        Try
            If UnidadPiezasTable.Columns.Contains("ID_UNIDAD") Then

            Else
                With UnidadPiezasTable
                    .Columns.Add("ID_UNIDAD", Type.GetType("System.String"))
                    .Columns.Add("UNIDAD", Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "CrearDataTableUnidadPiezas()")
        End Try

    End Sub
    ''' <summary>
    ''' Divides the amount by the quantity and rounds the result to four decimals through Format.
    ''' Example: 10 and 3 give 3.33333…, returned as 3.3333. A Total of zero raises a division
    ''' error, which is logged and answered with 0.
    ''' </summary>
    Public Function CalcularImporteUnitario(Importe As Decimal, Total As Decimal) As Decimal
        Try
            Dim ImporteUnitario As Decimal = Importe / Total
            ImporteUnitario = CDec(Format(ImporteUnitario, "##,####0.0000"))
            Return ImporteUnitario
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "CalcularImporteUnitario")
            Return 0.0
        End Try

    End Function

    ''' <summary>
    ''' Adds one line to the running totals: the amount goes to dSUBTOTAL, the IVA percentage of the
    ''' amount to dIVA, and the discount to dDESCUENTO. Whether the discount is money or a
    ''' percentage comes from tipodescuento.dinero. Example: amount 200, IVA 16 and discount 10 add
    ''' 32 to IVA, and add 10 to the discount when dinero is 1 or 20 otherwise. IVA is taken on the
    ''' amount before discount.
    ''' </summary>
    Public Sub CalcularTotales(tmpImporte As Decimal, tmpIva As Decimal, TipoDescuento As Integer, tmpDescuento As Decimal)
        Try 'Estoy validando siempre que este bien los calculos que sean mayores a cero mi iva y mis descuentos
            dSUBTOTAL = dSUBTOTAL + tmpImporte
            If tmpIva > 0 Then
                dIVA = dIVA + (tmpImporte * (tmpIva / 100))
            End If


            If tmpDescuento > 0 Then
                ' One database lookup per discounted line. If it fails, the exception is logged
                ' after dSUBTOTAL and dIVA have already grown, so only that line's discount is
                ' missing from the totals.
                If CInt(cnx.DevolverCAMPO("classcompra", "select dinero from tipodescuento where id_tipodescuento= " & TipoDescuento & "")) = 1 Then
                    dDESCUENTO = dDESCUENTO + tmpDescuento
                Else
                    dDESCUENTO = dDESCUENTO + (tmpImporte * (tmpDescuento / 100))
                End If
            End If

        Catch ex As MySqlException
            cnx.Log(ex.Message, "Classcompra", "CalcularTotales")
        Catch ex As Exception
            cnx.Log(ex.Message, "Classcompra", "CalcularTotales")
        End Try

    End Sub

    ''' <summary>
    ''' Adds one receipt amount to dSUBTOTAL; IVA and discount are not touched.
    ''' </summary>
    Public Sub CalculaSumaContraRecibo(tmpImporte As Decimal)
        Try  'Estoy validando siempre que este bien los calculos que sean mayores a cero mi iva y mis descuentos


            dSUBTOTAL = dSUBTOTAL + tmpImporte

        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "CalculaSumaContraRecibo")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the two caption labels from the two unit combos and the range text box, with four
    ''' cases depending on which combos have a selection. Example: range text 12, secondary unit B
    ''' and main unit A give "12 X  B" and "B X A". With no selection in either combo, the range
    ''' label shows only the text and the pieces label is cleared.
    ''' </summary>
    Public Sub ModificarTitulos(cComboUnidad As ComboBox, cComboUnidadPieza As ComboBox, lLblRango As Label, lLblPiezas As Label, tTxtUnidadRango As TextBox)

        'Para mostrar el titulo de las cantidades secunadrias en el datagrid
        If cComboUnidad.SelectedIndex > -1 Then
            If cComboUnidadPieza.SelectedIndex > -1 Then
                lLblRango.Text = tTxtUnidadRango.Text & " X  " & cComboUnidadPieza.Text
                lLblPiezas.Text = cComboUnidadPieza.Text & " X " & cComboUnidad.Text
            Else
                lLblRango.Text = tTxtUnidadRango.Text & " X  " & cComboUnidad.Text
                lLblPiezas.Text = ""
            End If
        Else

            If cComboUnidadPieza.SelectedIndex > -1 Then
                lLblRango.Text = tTxtUnidadRango.Text & " X  " & cComboUnidadPieza.Text
                lLblPiezas.Text = cComboUnidadPieza.Text
            Else
                lLblRango.Text = tTxtUnidadRango.Text
                lLblPiezas.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts the compra header from the fields and stores the new id in iID_COMPRA. It then opens
    ''' the inventory movement for the compra, using the movement type flagged compra = 1. Returns
    ''' the new id, or 0 when a MySqlException is logged. Other exceptions, such as a failed
    ''' conversion of the movement type, reach the caller.
    ''' </summary>
    Public Function AltaCompra(FechaAlta As String, Optional Estatus As Integer = 1) As Integer
        Try
            Dim Fecha As String = ""

            ' An empty FechaAlta means the database clock is used; otherwise the text goes in
            ' through the @fechaalta parameter.
            If FechaAlta.Length > 0 Then
                Fecha = " fechaalta = @fechaalta, "
            Else
                Fecha = " fechaalta = now(), "
            End If
            ' Text fields go in as parameters, while numbers and ids are placed in the statement
            ' text. The @fechaalta parameter is attached even when the statement uses now(). The
            ' user ids record who created the row.
            iID_COMPRA = EjecutarSentencia(" insert into compra set " & Fecha & " total = '" & dTotal & "', id_sucursal = '" & iID_SUCURSAL & "', id_proveedor = '" & iID_PROVEEDOR & "', factura = @factura , subtotal = '" & dSUBTOTAL & "' , descuento =  ' " & dDESCUENTO & "  ' , iva = '" & dIVA & " ', observaciones =  @observaciones , status = " & Estatus & ", id_tipopagocompra = " & iID_TIPOPAGOCOMPRA & " , folio = @folio,  facturado = " & iFACTURADO & ",  id_usuarioalta = '" & IDUsuario & "', id_usuarioaltasucursal = '" & IDUsuarioSucursal & "'; ", True,
                                           Parametro("@fechaalta", FechaAlta), Parametro("@factura", sFACTURA), Parametro("@observaciones", sOBSERVACIONES), Parametro("@folio", sFOLIO))
            Dim iID_TIPOMOVIMIENTOINVENTARIO As String = cnx.DevolverCAMPO("classcompra", "select id_tipomovimientoinventario from tipomovimientoinventario where compra = 1; ")
            ' The movement is only created when the lookup found a movement type with an id above
            ' zero.
            If CDbl(iID_TIPOMOVIMIENTOINVENTARIO) > 0 Then
                With Inventario
                    .iID_SUCURSAL = iID_SUCURSAL
                    .iID_TIPOMOVIMIENTOINVENTARIO = CInt(iID_TIPOMOVIMIENTOINVENTARIO)
                    .sDETALLES = sOBSERVACIONES
                    ' The movement id is kept in iID_MOVIMIENTOINVENTARIO so that
                    ' AltaDetalleCompra can attach each line to it.
                    iID_MOVIMIENTOINVENTARIO = .AltaMovimientoInventario("", "COMPRA", iID_COMPRA, FechaAlta, Estatus, 0)
                End With
            End If

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaCompra")
            Return 0
        End Try

        Return iID_COMPRA
    End Function

    ''' <summary>
    ''' Adds one article line to the current compra, together with its related records, in this
    ''' order: the compradetalle row; an inventario row if the article has none in this branch; the
    ''' unit setup; the price row; and finally the movement detail that links line, price and
    ''' movement. Needs iID_COMPRA and the movement id from AltaCompra on the same instance. Returns
    ''' False only after a logged MySqlException.
    ''' </summary>
    Public Function AltaDetalleCompra(Optional FechaAlta As String = "", Optional Estatus As Integer = 1) As Boolean
        Try

            Dim Cantidad As String = ""
            Dim IDUnidad As String = ""
            Dim Pieza As String = ""
            Dim IDUnidadPieza As String = ""
            Dim Rango As String = ""
            Dim Fecha As String = ""
            Dim IDTipoArticulo As String
            Dim ID_COMPRAPRECIOARTICULO As Integer

            '----------------UnidadPrincipal , UnidadSecundaria 
            If dCANTIDADART > 0 Then
                ' Each optional fragment ends in a comma so the fragments can be chained before
                ' the fixed columns; a field at zero leaves its column out.
                Cantidad = " cantidad = " & dCANTIDADART & ", "
            End If

            If iID_UNIDAD > 0 Then
                IDUnidad = " id_unidadcantidad = " & iID_UNIDAD & ", "
            End If

            If dPIEZAS > 0 Then
                Pieza = " pieza = " & dPIEZAS & ", "
            End If

            If iID_UNIDADPIEZAS > 0 Then
                IDUnidadPieza = " id_unidadpieza = " & iID_UNIDADPIEZAS & ", "
            End If

            If dRANGO > 0 Then
                Rango = " rango = " & dRANGO & ",  "
            End If
            '----------------Fin Unidades Precio
            If FechaAlta.Length > 0 Then
                ' A given FechaAlta fills the line's actualizacion column; otherwise now() is
                ' used.
                Fecha = " actualizacion = '" & FechaAlta & "', "
            Else
                Fecha = " actualizacion = now(), "
            End If
            ' The article type is looked up and copied onto the line at insert time.
            IDTipoArticulo = cnx.DevolverCAMPO("classcompra", "select id_tipoarticulo from articulo where id_articulo= " & iID_ARTICULO & ";")
            ' The new id is kept in iID_COMPRADETALLE and later passed as the source row of the
            ' movement detail.
            iID_COMPRADETALLE = cnx.manipuladorDatos(" insert into compradetalle set  id_sucursal= '" & iID_SUCURSAL & " '  , id_compra = '" & iID_COMPRA & " ',   id_comprasucursal = '" & iID_SUCURSAL & " ',   id_articulo = '" & iID_ARTICULO & "',  cantidadtotal='" & dCANTIDADTOTAL & "' , preciounitario = '" & dPRECIOUNITARIO & " ',   importe = '" & dIMPORTE & "',  id_iva = " & iID_IVA & ",  iva = " & dIVAARTICULO & ",  descuento = '" & dDESCUENTOARTICULO & "',  id_tipodescuento = " & iID_TIPODESCUENTO & ",  status = " & Estatus & " , ID_AUTORIZACIONCOSTO = " & iID_AUTORIZACIONCOSTO & " ," & Cantidad & IDUnidad & Pieza & IDUnidadPieza & Rango & Fecha & " id_tipoarticulo= '" & IDTipoArticulo & "'  ;", True)

            With Inventario
                .iID_ARTICULO = iID_ARTICULO
                .dCANTIDADTOTAL = dCANTIDADTOTAL
                ' Makes sure the article has a stock row in this branch. When none exists, one is
                ' created with zero stock and default levels so the movement below has a row to
                ' act on.
                If cnx.devolverRegistro("classcompra", "select id_articulo from inventario where id_articulo = " & iID_ARTICULO & " and id_sucursal=" & iID_SUCURSAL & "; ") Then
                    .iID_SUCURSAL = iID_SUCURSAL
                Else
                    cnx.manipuladorDatos(" insert into inventario set  id_articulo= " & iID_ARTICULO & ",  id_sucursal=" & iID_SUCURSAL & ", fechaalta=now(), existencia= 0,id_tiposalida=1,reorden=1,minimo=1,maximo=1,status=1,recordar=0 ;", False)
                End If

            End With

            ' The unit setup and the price row are stored with now() even when FechaAlta is given,
            ' because both are called without a date.
            AltaUnidadesCompra()
            ' AltaPrecioArticulo may raise dPRECIOUNITARIO by the IVA percentage, so the price
            ' passed to the movement below is the IVA-inclusive one. Example: 100 at 16 percent
            ' becomes 116.
            ID_COMPRAPRECIOARTICULO = AltaPrecioArticulo("", Estatus)

            With Inventario
                .iID_INVENTARIOMOVIMIENTO = iID_MOVIMIENTOINVENTARIO
                .iID_SUCURSAL = iID_SUCURSAL
                .iID_ARTICULO = iID_ARTICULO
                .dCANTIDAD = dCANTIDADTOTAL
                .iID_COMPRAPRECIOARTICULO = ID_COMPRAPRECIOARTICULO
                .dPRECIOUNITARIO = dPRECIOUNITARIO

                ' Links the line to the header movement, with its quantity and the id of the price
                ' row just created.
                .AltaDetallesMovimientoInventario("compradetalle", iID_COMPRADETALLE, False, "", "", Estatus, "", "")
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaDetalleCompra")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Records a purchase price for the article and returns the new compraprecioarticulo id, or 0
    ''' after a logged MySqlException. The supplier column is id_proveedor when a provider is set.
    ''' Otherwise it is id_proveedorsucursal, taking iID_SUCURSAL, or IDSucursal when iID_SUCURSAL
    ''' is also zero.
    ''' </summary>
    Public Function AltaPrecioArticulo(Optional Fecha As String = "", Optional EstatusPrecio As Integer = 1) As Integer
        Try
            Dim Fechas As String = ""
            Dim sPARAMETRO As String
            Dim IDCompraPrecio As Integer

            'Revisamos si utiliza precio unitario con iva
            If iID_PROVEEDOR > 0 Then
                sPARAMETRO = " id_proveedor = " & iID_PROVEEDOR & ", "
            Else
                If iID_SUCURSAL > 0 Then
                    sPARAMETRO = " id_proveedorsucursal= " & iID_SUCURSAL & ", "
                Else
                    sPARAMETRO = " id_proveedorsucursal= " & IDSucursal & ", "
                End If
            End If

            ' An empty Fecha uses now() for fechaalta.
            If Fecha.Length > 0 Then
                Fechas = " fechaalta = '" & Fecha & "',"
            Else
                Fechas = " fechaalta = now(), "
            End If

            ' A price from 0 to 0.01 inclusive stores status 4 instead of the requested status.
            ' Example: 0.005 gives 4, while 0.02 or a negative price keeps the given status.
            If Convert.ToDouble(dPRECIOUNITARIO) <= 0.01 And dPRECIOUNITARIO >= 0 Then
                EstatusPrecio = 4 'Aqui le cambie el estatus al codigo del proveedor para que no nos marque como vigente 

            End If
            ' This changes the field itself, so a second call with the same values adds IVA again:
            ' 100 becomes 116, then 134.56.
            If dPORCENTAJEIVAARTICULO <> 0 Then
                dPRECIOUNITARIO = dPRECIOUNITARIO + (dPRECIOUNITARIO * (dPORCENTAJEIVAARTICULO / 100))
            End If

            IDCompraPrecio = cnx.manipuladorDatos("  insert into compraprecioarticulo set " & Fechas & " id_articulo = " & iID_ARTICULO & ", " & sPARAMETRO & " preciounitario = " & dPRECIOUNITARIO & ",  cantidad = " & dCANTIDADTOTAL & ",  status = " & EstatusPrecio & ",  id_sucursal = " & iID_SUCURSAL & " ; ", True)
            Return IDCompraPrecio
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra()", "AltaPrecioArticulo")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Records the unit setup of the current article in this branch with status 1. COMPRAUNIDAD
    ''' later reads the newest such row, and LlenarCombosUnidades lists the distinct units. Returns
    ''' False after a logged MySqlException.
    ''' </summary>
    Public Function AltaUnidadesCompra(Optional FechaAlta As String = "") As Boolean
        Try
            Dim Fecha As String = ""
            Dim UnidadCompra As String = ""
            Dim PiezaCompra As String = ""
            Dim UnidadPiezaCompra As String = ""

            If iID_UNIDAD > 0 Then
                UnidadCompra = " id_unidad = " & iID_UNIDAD & ", "
            End If

            If dPIEZAS > 0 Then
                PiezaCompra = " piezas = " & dPIEZAS & ", "
            End If

            If iID_UNIDADPIEZAS > 0 Then
                UnidadPiezaCompra = " id_unidadpiezas = " & iID_UNIDADPIEZAS & ", "
            End If

            If FechaAlta.Length > 0 Then
                Fecha = " fechaalta = '" & FechaAlta & "', "
            Else
                Fecha = " fechaalta = now(), "
            End If

            cnx.manipuladorDatos(" insert into compraunidad set  id_sucursal = " & iID_SUCURSAL & ", id_articulo = " & iID_ARTICULO & " ," & UnidadCompra & PiezaCompra & UnidadPiezaCompra & " rango = " & dRANGO & ", " & Fecha & " actualizacion = now(), status = 1; ", False)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaUnidadesCompra")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates the payable for a purchase (CompraProveedor True) or for a compra gasto (False). In
    ''' both cases the parent id comes from iID_COMPRA, so for a gasto the caller puts the gasto id
    ''' there first. Amounts come from dSUBTOTAL, dDESCUENTO, dIVA and dTotal, and the row is marked
    ''' as authorized now by the current user. The new id is stored in iID_CUENTAPORPAGAR and
    ''' returned, or 0 after a logged MySqlException.
    ''' </summary>
    Public Function AltaCuentaPorPagar(CompraProveedor As Boolean, Optional Fechaalta As String = "", Optional estatus As Integer = 1) As Integer
        Try
            Dim StrParametro As String
            Dim Proveedor As String = ""
            Dim Fecha As String = ""

            If CompraProveedor = True Then
                StrParametro = " id_compra = " & iID_COMPRA & ",  id_sucursal = " & iID_SUCURSAL & ", id_comprasucursal = " & iID_SUCURSAL & ", "
            Else
                StrParametro = " id_compragasto = " & iID_COMPRA & ",  id_sucursal = " & iID_SUCURSAL & ", id_compragastosucursal = " & iID_SUCURSAL & ", "
            End If

            ' The provider column is left out when no provider is set.
            If iID_PROVEEDOR > 0 Then
                Proveedor = " id_proveedor = " & iID_PROVEEDOR & " ,"
            End If

            If Fechaalta.Length > 0 Then
                Fecha = " fechaalta = '" & Fechaalta & "',"
            Else
                Fecha = " fechaalta = now() , "
            End If

            iID_CUENTAPORPAGAR = cnx.manipuladorDatos(" insert into cuentaporpagar set " & StrParametro & " importe= " & dSUBTOTAL & ", descuento =  ' " & dDESCUENTO & "  ' , iva = " & dIVA & " , total  = " & dTotal & " , id_tipopagocompra=" & iID_TIPOPAGOCOMPRA & ", status = " & estatus & " ," & Proveedor & Fecha & " id_usuarioautoriza = " & IDUsuario & " , id_usuarioautorizasucursal = " & IDUsuarioSucursal & ",  fechaautoriza = now(),  id_tipocompra = " & iTIPOCOMPRA & "  ;", True)
            Return iID_CUENTAPORPAGAR

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaCuentaPorPagar")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Creates the internal purchase that receives a ventainterna, then opens its inventory
    ''' movement with the type flagged comprainterna = 1. Returns the new id, which is also kept in
    ''' iID_COMPRAINTERNA for AltaCompraInternaDetalle, or 0 after a logged MySqlException.
    ''' </summary>
    Public Function AltaCompraInterna() As Integer
        Try
            iID_COMPRAINTERNA = EjecutarSentencia("insert into comprainterna set id_ventainterna = '" & iID_VENTAINTERNA & "',  fechaalta=now(), id_ventainternasucursal = '" & iID_SUCURSALVENTA & "', id_sucursal = " & iID_SUCURSAL & ", pagototal= " & dTotal & ",   status=1, detalle = @detalle, id_usuariocompra = " & IDUsuario & ",  id_usuariocomprasucursal = " & IDUsuarioSucursal & "  ;", True,
                                                  Parametro("@detalle", sDETALLE))
            With Inventario
                .iID_SUCURSAL = 0

                .iID_SUCURSAL = iID_SUCURSAL
                ' The lookup result is converted with CInt. A conversion failure is not a
                ' MySqlException, so it goes to the caller.
                .iID_TIPOMOVIMIENTOINVENTARIO = CInt(cnx.DevolverCAMPO("classventa", "select id_tipomovimientoinventario from tipomovimientoinventario where comprainterna=1;"))
                .AltaMovimientoInventario("", "COMPRAINTERNA", iID_COMPRAINTERNA, "", 1, 0)
            End With

            Return iID_COMPRAINTERNA
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaCompraInterna()")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Adds one internal purchase line under iID_COMPRAINTERNA, storing dCANTIDADTOTAL as cantidad
    ''' and dCANTIDADENTRADA as cantidadtotal. It then records the movement detail and raises stock
    ''' by dCANTIDADENTRADA. Declared without a return type, so it returns a boxed Boolean: True, or
    ''' False after any logged exception.
    ''' </summary>
    Public Function AltaCompraInternaDetalle()
        Try
            iID_COMPRAINTERNADETALLE = cnx.manipuladorDatos("insert into comprainternadetalle set  id_articulo = " & iID_ARTICULO & ", id_comprainterna= " & iID_COMPRAINTERNA & ",  cantidad=" & dCANTIDADTOTAL & ", cantidadtotal = " & dCANTIDADENTRADA & ",  id_sucursal=" & iID_SUCURSAL & ", status=1;", True)
            With Inventario
                ' The helper's fields are cleared and then set, so this line's values replace
                ' whatever the previous operation left.
                .iID_SUCURSAL = 0
                .iID_ARTICULO = 0
                .dCANTIDAD = Nothing
                .dCANTIDADTOTAL = Nothing
                .iID_VENTAINTERNA = 0
                .iID_SUCURSALVENTA = 0

                .iID_SUCURSAL = iID_SUCURSAL
                .iID_ARTICULO = iID_ARTICULO
                .dCANTIDAD = dCANTIDADENTRADA
                .dCANTIDADTOTAL = dCANTIDADENTRADA
                .iPRODUCCION = 0
                .iCONVERSION = 0
                ' Marks the movement as coming from an internal purchase, together with the source
                ' sale ids. Nothing in this class sets the flag back to False, so it stays on for
                ' later operations on the same helper.
                .bCompraInterna = True
                .iID_VENTAINTERNA = iID_VENTAINTERNA
                .iID_SUCURSALVENTA = iID_SUCURSALVENTA
                .AltaDetallesMovimientoInventario("comprainternadetalle", iID_COMPRAINTERNADETALLE, False, "", "", 1, "", "")
                ' Stock is raised after the movement detail is recorded.
                .ActualizaAumentaInventario()
            End With


            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaCompraInternaDetalle")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "AltaCompraInternaDetalle")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads the price rows of one internal-sale detail. When CompraInternaMovInv is True, it
    ''' writes one inventariomovimientodetalleprecio row per price row, linking movement detail
    ''' iID_DETALLESMOVIMIENTOINVENTARIO to that row with its quantity and the iMovimientoEntrada
    ''' flag. With the default False, the rows are read but nothing is written. Errors are logged
    ''' and not reported to the caller.
    ''' </summary>
    Public Sub AltaPrecio(IDArticulo As Integer, ID_VENTAINTERNADETALLE As Integer, IDSucursal As Integer, Optional CompraInternaMovInv As Boolean = False, Optional iID_DETALLESMOVIMIENTOINVENTARIO As Integer = 0, Optional iMovimientoEntrada As Integer = 0)

        Try
            CrearArticuloVentaPrecioTable()

            ' The IDSucursal parameter chooses which branch's price rows are read.
            Dim reader As MySqlDataReader = cnx.consulta(" select id_ventainternadetalle, id_compraprecioarticulo, cantidad, preciounitario, preciototal, id_sucursal  from ventainternadetalleprecio where id_sucursal=" & IDSucursal & "  and id_ventainternadetalle = " & ID_VENTAINTERNADETALLE & " ;")
            If reader.HasRows Then
                While reader.Read
                    ArticuloVentaPrecioTable.Rows.Add(reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3), reader.GetValue(4), reader.GetValue(5))
                End While
            End If
            ' The reader is closed and the connection released before the inserts below use the
            ' helper again.
            reader.Close()
            cnx.Desconectar()

            For Each row As DataRow In ArticuloVentaPrecioTable.Rows() ' Ponemos un ciclo para que nos pase por todas las filas de la tabla
                ' Price and quantity come from text columns of the buffer and are converted to
                ' Decimal here.
                Dim PRECIO As Decimal = row(3)
                Dim Cantidad As Decimal = row(2)
                If CompraInternaMovInv = False Then

                Else
                    ' The branch written is qualified with ModuloVariablesGlobales because the
                    ' parameter named IDSucursal hides the global of the same name inside this
                    ' method.
                    cnx.manipuladorDatos(" insert into inventariomovimientodetalleprecio set  id_inventariomovimientodetalle = " & iID_DETALLESMOVIMIENTOINVENTARIO & ", " &
                                         " id_articulo = " & IDArticulo & ", " &
                                         " cantidad = " & Cantidad & ", " &
                                         " id_sucursal = " & ModuloVariablesGlobales.IDSucursal & ", " &
                                         " id_ventainternadetalleprecio = " & row(0) & ", " &
                                         " actualizacion = now(), " &
                                         " movimientoentrada = " & iMovimientoEntrada & " " &
                                         " ;", False)
                End If
            Next
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaPrecio")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "AltaPrecio")
        End Try

    End Sub

    ''' <summary>
    ''' Creates a contrarecibo for the provider with total dTotal and a payment date DiasAumenta
    ''' days after now; for example, 15 gives a date fifteen days ahead. It also stores the
    ''' configured reception hour and iID_RazonSocial as the invoicing branch. Stores and returns
    ''' the new id, or 0 after a logged MySqlException.
    ''' </summary>
    Public Function AltaContraRecibo() As Integer
        Try
            HoraInicio = cnx.DevolverCAMPO("classcompra", "select horarecepcion from configuraciones;")
            iID_CONTRARECIBO = cnx.manipuladorDatos(" insert into contrarecibo set  id_proveedor = " & iID_PROVEEDOR & ",  total = " & dTotal & " , fechaalta = now(),  fechapago = date_add(now(), interval " & DiasAumenta & " day), horarecepcion = '" & HoraInicio & "',  id_sucursalfactura = " & iID_RazonSocial & ",  id_usuario = " & IDUsuario & ",  id_usuariosucursal = " & IDUsuarioSucursal & " ;", True)

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaContraRecibo")
            Return 0
        End Try
        Return iID_CONTRARECIBO
    End Function

    ''' <summary>
    ''' Adds the current payable to the current contrarecibo with the invoice number and total, then
    ''' flags that payable as being on a contrarecibo. Unlike most methods here, a MySqlException is
    ''' logged and thrown again, so the caller sees the failure.
    ''' </summary>
    Public Sub AltaContraReciboDetalles()

        Try
            EjecutarSentencia(" insert into contrarecibodetalles set  id_contrarecibo = " & iID_CONTRARECIBO & ",  id_cuentaporpagar = " & iID_CUENTAPORPAGAR & " ,  id_cuentaporpagarsucursal = '" & iID_CUENTAPORPAGARSUCURSAL & "',  fechaalta = now(),  factura = @factura,  total = " & dTotal & " ;", False,
                              Parametro("@factura", sFACTURA))
            ContraReciboCuentaPorPagar()
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaContraReciboDetalles")
            Throw
        End Try
    End Sub

    ''=================================COMPRA GASTO============================================

    Public Function AltaCompraGasto(Optional Fecha As String = "") As Integer
        ' Inserts the compragasto header from the fields with status 1 and returns the new id,
        ' which is also stored in iID_CompraGasto, or 0 after any logged exception. Text fields
        ' and the date go in as parameters; the same @fecha parameter feeds fechaalta and, when
        ' used, fechapago.
        Try
            Dim strProveedor As String = ""
            Dim strFechaAlta As String = ""
            Dim strFachaPago As String = ""
            Dim strQuery As String = ""

            If iID_PROVEEDOR > 0 Then
                strProveedor = " id_proveedor = " & iID_PROVEEDOR & ", "
            End If

            If Fecha.Length > 0 Then
                strFechaAlta = " fechaalta = @fecha, "
                ' Payment type 1 leaves fechapago out; any other type gets a payment date equal to
                ' the alta date. Example: an empty Fecha with type 2 gives fechaalta = now() and
                ' fechapago = now().
                If iID_TIPOPAGOCOMPRA = 1 Then
                    strFachaPago = ""
                Else
                    strFachaPago = " fechapago = @fecha, "
                End If
            Else
                strFechaAlta = " fechaalta = now() , "
                If iID_TIPOPAGOCOMPRA = 1 Then
                    strFachaPago = ""
                Else
                    strFachaPago = " fechapago = now() , "
                End If
            End If

            strQuery = "insert into compragasto set  " & strProveedor & " folio = @folio," & strFechaAlta & " factura = " &
                "@factura , id_sucursal = " & iID_SUCURSAL & ",  id_gastoempresa=" & iID_GastoEmpresa & ",  total = " &
                    dTotal & ",  subtotal = " & dSUBTOTAL & ",  descuento = " & dDESCUENTO & ",  iva = " & dIVA & ",  observaciones = " &
                    "@observaciones,  id_tipopagocompra = " & iID_TIPOPAGOCOMPRA & ", " & strFachaPago & " facturado = " & iFACTURADO & ",  status = 1 /*,*/  ;"

            iID_CompraGasto = EjecutarSentencia(strQuery, True, Parametro("@folio", sFOLIO), Parametro("@fecha", Fecha),
                                                Parametro("@factura", sFACTURA), Parametro("@observaciones", sOBSERVACIONES))
            Return iID_CompraGasto
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaCompraServicio")
            Return 0
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "AltaCompraServicio")
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Same insert as AltaCompraGasto, into compragastosucursal, except that fechapago is always
    ''' set to the alta date whatever the payment type. The command runs here directly rather than
    ''' through EjecutarSentencia. The new id goes to iID_CompraGasto and is returned, or 0 after a
    ''' logged exception.
    ''' </summary>
    Public Function AltaCompraGastoSucursal(Optional Fecha As String = "") As Integer
        Try
            Dim strProveedor As String = ""
            Dim strFechaAlta As String = ""
            Dim strFachaPago As String = ""
            Dim strQuery As String = ""
            Dim Comando As MySqlCommand
            If iID_PROVEEDOR > 0 Then
                strProveedor = " id_proveedor = " & iID_PROVEEDOR & ", "
            End If

            If Fecha.Length > 0 Then
                strFechaAlta = " fechaalta = @fecha, "
                strFachaPago = " fechapago = @fecha, "
            Else
                strFechaAlta = " fechaalta = now() , "
                strFachaPago = " fechapago = now() , "
            End If

            strQuery = "insert into compragastosucursal set  " & strProveedor & " folio = @folio," & strFechaAlta & " factura = @factura , id_sucursal = " & iID_SUCURSAL &
                                                        ",  id_gastoempresa=" & iID_GastoEmpresa & ",  total = " & dTotal & ",  subtotal = " & dSUBTOTAL & ",  descuento = " & dDESCUENTO & ",  iva = " & dIVA & ",  observaciones = @observaciones" &
                                                        ",  id_tipopagocompra = " & iID_TIPOPAGOCOMPRA & ", " & strFachaPago & " facturado = " & iFACTURADO & ",  status = 1 /*,*/  ;"

            Comando = cnx.creadorSentencia(strQuery)
            Comando.Parameters.Add(Parametro("@folio", sFOLIO))
            Comando.Parameters.Add(Parametro("@fecha", Fecha))
            Comando.Parameters.Add(Parametro("@factura", sFACTURA))
            Comando.Parameters.Add(Parametro("@observaciones", sOBSERVACIONES))
            cnx.Conectar()
            Comando.ExecuteNonQuery()
            ' The last insert id is read on the same open connection before it is closed.
            iID_CompraGasto = CInt(cnx.GetLastInsertId())
            cnx.Desconectar()
            Return iID_CompraGasto
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaCompraServicio")
            Return 0
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "AltaCompraServicio")
            Return 0
        End Try
    End Function



    ''' <summary>
    ''' Adds one line to the compragasto in iID_CompraGasto. The branch columns take IDSucursal
    ''' rather than iID_SUCURSAL. The line's iva and descuento come from the header-named dIVA and
    ''' dDESCUENTO, so the caller sets those per line. Errors are only logged; the caller gets no
    ''' result.
    ''' </summary>
    Public Sub AltaCompraGastoDetalle(Optional Fecha As String = "")
        Dim Fechas As String = ""
        Try
            If Fecha.Length > 0 Then
                Fechas = " actualizacion = '" & Fecha & "', "
            Else
                Fechas = " actualizacion = now(), "
            End If
            cnx.manipuladorDatos(" insert into compragastodetalle set  id_compragasto = " & iID_CompraGasto & ",  id_gastoempresa = " & iID_GastoEmpresa & ",  id_sucursal = " & IDSucursal &
                ", id_compragastosucursal = " & IDSucursal & ",  id_gasto = " & iID_GASTO & ",  cantidad = " & dCANTIDADENTRADA & " , iva = " & dIVA & ",  id_iva = " & iID_IVA & ",  descuento = " & dDESCUENTO &
                ",  id_tipodescuento = " & iID_TIPODESCUENTO & ",  importe = " & dIMPORTE & ", " & Fechas & " status = 1  ;", False)
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaCompraGastoDetalle")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "AltaCompraGastoDetalle")
        End Try
    End Sub


    ''' <summary>
    ''' Line insert into compragastosucursaldetalle, linked through id_compragastosucursal to the
    ''' iID_CompraGasto set by AltaCompraGastoSucursal; otherwise the same as
    ''' AltaCompraGastoDetalle.
    ''' </summary>
    Public Sub AltaCompraGastoSucursalDetalle(Optional Fecha As String = "")
        Dim Fechas As String = ""
        Try
            If Fecha.Length > 0 Then
                Fechas = " actualizacion = '" & Fecha & "', "
            Else
                Fechas = " actualizacion = now(), "
            End If
            cnx.manipuladorDatos(" insert into compragastosucursaldetalle set  id_compragastosucursal = " & iID_CompraGasto & ",  id_gastoempresa = " & iID_GastoEmpresa & ",  id_sucursal = " & IDSucursal &
                ", id_compragastosucursalalta = " & IDSucursal & ",  id_gasto = " & iID_GASTO & ",  cantidad = " & dCANTIDADENTRADA & " , iva = " & dIVA & ",  id_iva = " & iID_IVA & ",  descuento = " & dDESCUENTO &
                ",  id_tipodescuento = " & iID_TIPODESCUENTO & ",  importe = " & dIMPORTE & ", " & Fechas & " status = 1  ;", False)
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaCompraGastoDetalle")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "AltaCompraGastoDetalle")
        End Try
    End Sub


    ''' <summary>
    ''' Rewrites the compragasto row matching iID_CompraGasto and iID_SUCURSAL from the fields,
    ''' always setting status 1 and taking fechapago from daFECHACOMPRA. Returns iID_CompraGasto
    ''' whether or not a row matched, or 0 after a logged exception.
    ''' </summary>
    Public Function ModificaCompraGasto() As Integer
        Dim strProveedor As String = ""
        Try
            If iID_PROVEEDOR > 0 Then
                strProveedor = " id_proveedor = " & iID_PROVEEDOR & ", "
            End If
            EjecutarSentencia("update compragasto set  " & strProveedor & " folio = @folio,  factura = @factura , " &
                                 "id_gastoempresa=" & iID_GastoEmpresa & ",  total = " & dTotal & ",  subtotal = " & dSUBTOTAL &
                                 ",  descuento = " & dDESCUENTO & ",  iva = " & dIVA & ",  observaciones = @observaciones,  id_tipopagocompra = " & iID_TIPOPAGOCOMPRA &
                                 ",  fechapago = @fechapago,  facturado = " & iFACTURADO & ",  status = 1  where id_sucursal = " & iID_SUCURSAL & "  and id_compragasto = " & iID_CompraGasto & "  ;", False,
                                 Parametro("@folio", sFOLIO), Parametro("@factura", sFACTURA), Parametro("@observaciones", sOBSERVACIONES), Parametro("@fechapago", daFECHACOMPRA))
            Return iID_CompraGasto
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaCompraServicio")
            Return 0
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "AltaCompraServicio")
            Return 0
        End Try
    End Function
    '===================================COMPRA GASTO=================================

    Public Sub ActualizarFolioProveedor()
        ' Raises the provider's folio counter by one and stamps fechafolio; GenerarHomoclave reads
        ' this counter.
        Try
            cnx.manipuladorDatos(" update proveedor set  folio = folio + 1,  fechafolio = now()  where id_proveedor = " & iID_PROVEEDOR & " ; ", False)
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "ActualizarFolioProveedor()")
        End Try

    End Sub

    ''' <summary>
    ''' Updates the compra header amounts and notes. Only when FACTURADO is True does it also set
    ''' facturado = 1 and the invoice number; otherwise those columns keep their stored values. It
    ''' then updates the header's inventory movement. Calls with a Boolean first argument reach this
    ''' overload; calls with no argument or a text argument reach the other ActualizarCompra.
    ''' </summary>
    Public Function ActualizarCompra(FACTURADO As Boolean, Optional Fecha As String = "") As Boolean
        Try
            'Primero actualizo la compra
            Dim Facturas As String = ""
            If FACTURADO = True Then
                Facturas = " facturado = 1 , factura = @factura , "
            End If

            EjecutarSentencia(" update compra set  actualizacion = now(), total= " & dTotal & " , subtotal= " & dSUBTOTAL & " , descuento= " & dDESCUENTO & " , iva = " & dIVA & " , observaciones = @observaciones , " & Facturas & " id_usuarioactualiza = " & IDUsuario & ", id_usuarioactualizasucursal = " & IDUsuarioSucursal & ", id_sucursalactualiza = " & iID_SUCURSAL & "    where id_compra = " & iID_COMPRA & " and id_sucursal= " & iID_SUCURSAL & " ;", False,
                              Parametro("@observaciones", sOBSERVACIONES), Parametro("@factura", sFACTURA))
            With Inventario
                .iID_SUCURSAL = iID_SUCURSAL
                .sDETALLES = sOBSERVACIONES
                Dim Id_Movimiento As String = .ActualizaMovimientoInventario("COMPRA", iID_COMPRA)
                ' An empty result leaves iID_MOVIMIENTOINVENTARIO as it was.
                If Id_Movimiento.Length > 0 Then
                    iID_MOVIMIENTOINVENTARIO = CInt(Id_Movimiento)
                End If
            End With

            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "Classcompra", "AutorizarCompra")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Soft cancel: the contrarecibo keeps its row with status 0, which is what
    ''' ExisteContraReciboCancelado and CargarContraRecibo check.
    ''' </summary>
    Public Function BajaContraRecibo() As Boolean
        Try


            cnx.manipuladorDatos(" update contrarecibo set  actualizacion = now(),  status=0  where id_contrarecibo = " & iID_CONTRARECIBO & " ;", False)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaContraRecibo")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Turns off every detail of the contrarecibo, then clears the contrarecibo flag only on the
    ''' payable held in iID_CUENTAPORPAGAR. Other payables on the same contrarecibo keep their flag.
    ''' </summary>
    Public Sub BajaContraReciboDetalles()
        Try

            'Cuenta por Pagar
            cnx.manipuladorDatos(" update contrarecibodetalles set  actualizacion = now(),  status = 0  where id_contrarecibo = " & iID_CONTRARECIBO & "  ; ", False)
            BajaContraReciboCuentaPorPagar()

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AltaContraReciboDetalles")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the stored line for the current article in the current compra and moves stock by
    ''' the difference. The old quantity is taken out, the line is updated, the new quantity is put
    ''' back, the movement detail is updated, and the price row's quantity is adjusted. Example: old
    ''' 10 and new 14 give stock −10 then +14, a net +4, and price quantity cantidad − 10 + 14. A
    ''' MySqlException is logged and shown to the user in a message box.
    ''' </summary>
    Public Sub ActualizarCompraArticulos()

        Dim Cantidad As String = ""
        Dim IDUnidad As String = ""
        Dim Pieza As String = ""
        Dim IDUnidadPieza As String = ""
        Dim Rango As String = ""
        Dim CantidadCompraDetalleAT As Decimal
        Try
            'Generamos los datos para insertarlo como en la insercion

            If dCANTIDADART > 0 Then
                Cantidad = " cantidad = " & dCANTIDADART & ", "
            End If

            If iID_UNIDAD > 0 Then
                IDUnidad = " id_unidadcantidad = " & iID_UNIDAD & ", "
            End If

            If dPIEZAS > 0 Then
                Pieza = " pieza = " & dPIEZAS & ", "
            End If

            If iID_UNIDADPIEZAS > 0 Then
                IDUnidadPieza = " id_unidadpieza = " & iID_UNIDADPIEZAS & ", "
            End If

            If dRANGO > 0 Then
                Rango = " rango = " & dRANGO & ",  "
            End If

            'Buscamos la cantidad de la compra
            CantidadCompraDetalleAT = cnx.DevolverCAMPO("classcompra", " select cantidadtotal from compradetalle where id_articulo = " & iID_ARTICULO & "  and id_compra = " & iID_COMPRA & " and id_sucursal = " & iID_SUCURSAL & " ;")

            'Disminullimos inventario para evitar errores
            With Inventario
                .iID_ARTICULO = iID_ARTICULO
                .iID_SUCURSAL = iID_SUCURSAL
                .dCANTIDADTOTAL = CantidadCompraDetalleAT

                ' The old quantity read above is removed first, which keeps stock right whether
                ' the new quantity is larger or smaller.
                .ActualizaDisminuyeInventario()
            End With

            cnx.manipuladorDatos(" update compradetalle set  preciounitario = '" & dPRECIOUNITARIO & "',   importe = '" & dIMPORTE & "',  id_iva = " & iID_IVA & ",  iva = " & dIVAARTICULO & ",  descuento = '" & dDESCUENTOARTICULO & "',  id_tipodescuento = " & iID_TIPODESCUENTO & ",  cantidadtotal = " & dCANTIDADTOTAL & ", " & Cantidad & IDUnidad & Pieza & IDUnidadPieza & Rango & " actualizacion = now() where  id_compra = " & iID_COMPRA & "  and id_articulo = " & iID_ARTICULO & "  and id_sucursal = " & iID_SUCURSAL & "  ;", False)

            ' The line id is looked up by article, branch and compra so that its movement detail
            ' and price link can be found.
            iID_COMPRADETALLE = cnx.DevolverCAMPO("classcompra", "select id_compradetalle from compradetalle  where id_articulo = " & iID_ARTICULO & "  and id_sucursal = " & iID_SUCURSAL & "  and id_compra= " & iID_COMPRA & " ;")
            'Aqui comprobamos que ya exista, de ser asi actualizamos el inventario 
            With Inventario
                .iID_ARTICULO = iID_ARTICULO
                .dCANTIDADTOTAL = dCANTIDADTOTAL
                ' The branch was already set on the helper above, so raising stock here uses the
                ' same branch.
                .ActualizaAumentaInventario()
                .iID_SUCURSAL = iID_SUCURSAL
                .ActualizaDetallesMovimientoInventario("compradetalle", iID_COMPRADETALLE)
            End With

            'Actualizamos la compra precio arituculo
            Dim ID_COMPRAPRECIOARTICULO As String = ""
            ' The price row is found through the price link of this line's movement detail.
            ID_COMPRAPRECIOARTICULO = cnx.DevolverCAMPO("classcompra", " select id_compraprecioarticulo from inventariomovimientodetalleprecio imdp " & _
                                                                         " inner join inventariomovimientodetalle imd on " & _
                                                                         " (imd.id_inventariomovimientodetalle = imdp.id_inventariomovimientodetalle and imdp.id_sucursal = imd.id_sucursal) " & _
                                                                         " where id_tabla=" & iID_COMPRADETALLE & " and tabla='compradetalle' and imd.id_sucursal=" & iID_SUCURSAL & " ;")

            ' The price quantity is adjusted by the difference rather than overwritten.
            cnx.manipuladorDatos(" update compraprecioarticulo set cantidad = cantidad - " & CantidadCompraDetalleAT & " + " & dCANTIDADTOTAL & " ,  actualizacion=now() where id_compraprecioarticulo=" & ID_COMPRAPRECIOARTICULO & "  and id_sucursal = " & iID_SUCURSAL & " ; ", False)

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "AutorizarCompraArticulos")
            MsgBox("No se ha modificado correctamente la compra.Favor de reportarlo al Departamento de Sistemas.", MsgBoxStyle.OkOnly, "Puro Pollo")
        End Try
    End Sub

    ''' <summary>
    ''' Writes importe from dIMPORTE, together with dIVA and dTotal, to the payable of the current
    ''' compra and records the updating user. Returns False after a logged MySqlException.
    ''' </summary>
    Public Function ActualizaTotalesCuentaPorPagar() As Boolean
        Try
            cnx.manipuladorDatos(" update cuentaporpagar set  importe = " & dIMPORTE & ",  iva = " & dIVA & ",  total = " & dTotal & ",  actualizacion = now(), id_usuarioactualiza = " & IDUsuario & ", id_usuarioactualizasucursal = " & IDUsuarioSucursal & "  where id_compra = " & iID_COMPRA & "  and id_sucursal = " & iID_SUCURSAL & "  ; ", False)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "ActualizaCuentaPorPagar")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Marks the payable in iID_CUENTAPORPAGAR as paid by the current user, with Fecha as
    ''' fechapago, or now() when Fecha is empty.
    ''' </summary>
    Public Function PagaCuentaPorPagar(Optional Fecha As String = "") As Boolean
        Dim Fechapago As String = ""
        Try
            If Fecha.Length > 0 Then
                Fechapago = " fechapago = '" & Fecha & "',"
            Else
                Fechapago = " fechapago = now(), "
            End If
            cnx.manipuladorDatos(" update cuentaporpagar set  id_usuariopaga = " & IDUsuario & ",  id_usuariopagasucursal = " & IDUsuarioSucursal & ", " & Fechapago & " pagado = 1  where id_cuentaporpagar = " & iID_CUENTAPORPAGAR & "  and id_sucursal = " & iID_SUCURSAL & " ;", False)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "PagaCuentaPorPagar")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Records a partial payment of dAnticipo against payable IDCxP, with dTotal as the total,
    ''' under IDSucursal. Both dates take Fecha, or now() when it is empty. Returns False after any
    ''' logged exception.
    ''' </summary>
    Public Function AbonoCuentaPorPagar(IDCxP As Integer, Optional Fecha As String = "") As Boolean
        Try
            Dim StrFechas As String = ""
            If Fecha.Length > 0 Then
                StrFechas = " fechaalta = '" & Fecha & "', fechaabono =  '" & Fecha & "',  "
            Else
                StrFechas = " fechaalta = now(), fechaabono = now(), "
            End If

            cnx.manipuladorDatos(" insert into cuentaporpagarabono set  id_sucursal = " & IDSucursal & ",  total = " & dTotal & ",  abono = " & dAnticipo & ", " & StrFechas & " id_cuentaporpagar  = " & IDCxP & ",  id_cuentaporpagarsucursal = " & IDSucursal & ",  id_usuario = " & IDUsuario & ",  id_usuariosucursal = " & IDUsuarioSucursal & ",  status = 1 /*,  fechaalta=now()*/  ;", False)
            Return True
        Catch ex As MySqlException

            cnx.Log(ex.Message, "ClassCompra", "AbonoCuentaPorPagar")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "AbonoCuentaPorPagar")
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Flags the payable in iID_CUENTAPORPAGAR as being on a contrarecibo. Declared without a
    ''' return type, so the Boolean comes back boxed. The update filters on the payable id alone,
    ''' not the branch.
    ''' </summary>
    Private Function ContraReciboCuentaPorPagar()
        Try
            cnx.manipuladorDatos(" update cuentaporpagar set contrarecibo = 1,  id_usuarioactualiza = " & IDUsuario & ",  id_usuarioactualizasucursal = " & IDUsuarioSucursal & ",  actualizacion = now() where  id_cuentaporpagar = " & iID_CUENTAPORPAGAR & ";", False)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "ContraReciboCuentaPorPagar")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Reverse of ContraReciboCuentaPorPagar: clears the flag on the same payable.
    ''' </summary>
    Private Function BajaContraReciboCuentaPorPagar()
        Try
            cnx.manipuladorDatos(" update cuentaporpagar set contrarecibo = 0,  id_usuarioactualiza = " & IDUsuario & ",  id_usuarioactualizasucursal = " & IDUsuarioSucursal & ",  actualizacion = now() where  id_cuentaporpagar = " & iID_CUENTAPORPAGAR & ";", False)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "ContraReciboCuentaPorPagar")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Marks the source ventainterna as supplied (surtido = 1) and records which user received it.
    ''' The sale is identified by iID_VENTAINTERNA and its branch iID_SUCURSALVENTA.
    ''' </summary>
    Public Function ActualizarVentaSurtido() As Boolean
        Try
            'Actualizamos la ventainterna
            cnx.manipuladorDatos(" update ventainterna  set  id_usuariocompra = " & IDUsuario & ", id_usuariocomprasucursal = " & IDUsuarioSucursal & " , actualizacion = now(),  surtido = 1  where id_ventainterna = " & iID_VENTAINTERNA & "  and id_sucursal = " & iID_SUCURSALVENTA & "  ; ", False)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "ActualizarVentaSurtido")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the provider, total and invoicing branch of the contrarecibo in iID_CONTRARECIBO;
    ''' the payment date is not recalculated. Returns a boxed Boolean.
    ''' </summary>
    Public Function ActualizaContraRecibo()
        Try
            cnx.manipuladorDatos(" update contrarecibo set  id_proveedor = " & iID_PROVEEDOR & ",  total = " & dTotal & " , actualizacion = now(),  id_sucursalfactura = " & iID_RazonSocial & ",  id_usuarioactualiza = " & IDUsuario & ",  id_usuarioactualizasucursal = " & IDUsuarioSucursal & "  where  id_contrarecibo = " & iID_CONTRARECIBO & " ;", False)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "ActualizaContraRecibo")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the whole compra header from the fields and sets its status back to 1. If the
    ''' compra has a payable, it then updates that payable's importe and total from dSUBTOTAL and
    ''' dTotal. Finally it updates the compra's inventory movement. Returns False after a logged
    ''' MySqlException.
    ''' </summary>
    Public Function ActualizarCompra(Optional Motivo As String = "") As Boolean
        Try
            'Actualizamos la compra
            EjecutarSentencia(" Update compra set  total = '" & dTotal & "', id_sucursal = '" & iID_SUCURSAL & "', id_proveedor = '" & iID_PROVEEDOR & "', factura = @factura , subtotal = '" & dSUBTOTAL & "' , descuento =  ' " & dDESCUENTO & "  ' , iva = '" & dIVA & " ', observaciones =  @observaciones , status = 1, actualizacion = now(),  id_usuarioactualiza = '" & IDUsuario & "', id_usuarioactualizasucursal = '" & IDUsuarioSucursal & "' where id_compra = " & iID_COMPRA & "  and id_sucursal = " & iID_SUCURSAL & " ; ", False,
                              Parametro("@factura", sFACTURA), Parametro("@observaciones", sOBSERVACIONES))
            Dim IDCUENTAPORPAGAR As String
            'Actualizamos la cuenta por pagar
            IDCUENTAPORPAGAR = cnx.DevolverCAMPO("classcompra", "select id_cuentaporpagar from cuentaporpagar where  id_compra = " & iID_COMPRA & " and id_sucursal  = " & iID_SUCURSAL & " limit 1;  ")
            If IDCUENTAPORPAGAR.Length > 0 Then
                ' The id text is converted to Integer on the call; the length check above skips
                ' the call when no payable exists.
                Call ActualizaCuentaPorPagar(IDCUENTAPORPAGAR, dSUBTOTAL, dTotal)
            End If


            'Actualizamos el movimiento
            With Inventario
                .iID_SUCURSAL = iID_SUCURSAL
                .ActualizarMovimientoInventarioCompra("COMPRA", iID_COMPRA)
            End With
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "ActualizarCompra")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets the importe and total of a payable and sets its status to 1, which also reactivates a
    ''' previously cancelled one.
    ''' </summary>
    Public Function ActualizaCuentaPorPagar(ID_CUENTAPORPAGAR As Integer, Importe As Double, Total As Double) As Boolean
        Try

            cnx.manipuladorDatos(" update cuentaporpagar set  id_usuarioactualiza = " & IDUsuario & ",  id_usuarioactualizasucursal = " & IDUsuarioSucursal & ",  actualizacion = now(),  status = 1,  importe = " & Importe & ",  total = " & Total & " where id_cuentaporpagar= " & ID_CUENTAPORPAGAR & "  and id_sucursal = " & iID_SUCURSAL & "  ; ", False)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "ActualizaCuentaPorPagar")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Saves one article line while a compra is being edited. Stock first loses the old quantity,
    ''' or the new dCANTIDADTOTAL when no old quantity is found. Then the line is updated if an
    ''' active row with iID_COMPRADETALLE exists, or inserted otherwise. Finally the compra's
    ''' movement detail is updated with the result. Returns False after a logged MySqlException.
    ''' </summary>
    Public Function ActualizaDetalleCompra(estatus As Integer) As Boolean
        Try
            Dim Cantidad As String = ""
            Dim IDUnidad As String = ""
            Dim Pieza As String = ""
            Dim IDUnidadPieza As String = ""
            Dim Rango As String = ""
            Dim StatusCompraDetalleAT As Integer
            Dim CantidadCompraDetalleAT As Decimal
            Dim ExisteCompraDetalle As Boolean
            If dCANTIDADART > 0 Then
                Cantidad = " cantidad = " & dCANTIDADART & ", "
            End If

            If iID_UNIDAD > 0 Then
                IDUnidad = " id_unidadcantidad = " & iID_UNIDAD & ", "
            End If

            If dPIEZAS > 0 Then
                Pieza = " pieza = " & dPIEZAS & ", "
            End If

            If iID_UNIDADPIEZAS > 0 Then
                IDUnidadPieza = " id_unidadpieza = " & iID_UNIDADPIEZAS & ", "
            End If

            If dRANGO > 0 Then
                Rango = " rango = " & dRANGO & ",  "
            End If

            ' The argument is inverted for the line: estatus 1 stores status 0, and any other
            ' value stores 1.
            If estatus = 1 Then
                StatusCompraDetalleAT = 0
            Else
                StatusCompraDetalleAT = 1
            End If

            'Buscamos la cantidad de la compra
            CantidadCompraDetalleAT = IIf(cnx.DevolverCAMPO("classcompra", "select cantidadtotal from compradetalle where id_articulo = " & iID_ARTICULO & " and id_compra = " & iID_COMPRA & " and id_sucursal = " & iID_SUCURSAL & " ;") = "", 0,
                                          cnx.DevolverCAMPO("classcompra", "select cantidadtotal from compradetalle where id_articulo = " & iID_ARTICULO & " and id_compra = " & iID_COMPRA & " and id_sucursal = " & iID_SUCURSAL & " ;"))

            'Disminullimos inventario para evitar errores
            With Inventario
                .iID_ARTICULO = iID_ARTICULO
                ' The old quantity is looked up twice above, once for the empty test and once for
                ' the value; an empty result becomes 0, so the new quantity is taken out instead.
                .dCANTIDADTOTAL = IIf(CantidadCompraDetalleAT = 0, dCANTIDADTOTAL, CantidadCompraDetalleAT)
                .ActualizaDisminuyeInventario()
            End With
            ' Only an active line (status 1) counts as existing; the result also tells the
            ' movement update whether the line was new.
            ExisteCompraDetalle = cnx.devolverRegistro("ClassCompra", "Select id_articulo From compradetalle where id_compradetalle = " & iID_COMPRADETALLE & " and id_sucursal = " & iID_SUCURSAL & " and id_articulo = " & iID_ARTICULO & " and status = 1")
            If ExisteCompraDetalle = True Then
                cnx.manipuladorDatos(" update compradetalle set  id_sucursal= '" & iID_SUCURSAL & " '  , id_compra = '" & iID_COMPRA & " ',   id_comprasucursal = '" & iID_SUCURSAL & " ',   id_articulo = '" & iID_ARTICULO & "',  cantidadtotal='" & dCANTIDADTOTAL & "' , preciounitario = '" & dPRECIOUNITARIO & " ',   importe = '" & dIMPORTE & "',  id_iva = " & iID_IVA & ",  iva = " & dIVAARTICULO & ",  descuento = '" & dDESCUENTOARTICULO & "',  id_tipodescuento = " & iID_TIPODESCUENTO & ",  status = " & StatusCompraDetalleAT & " ," & Cantidad & IDUnidad & Pieza & IDUnidadPieza & Rango & " actualizacion = now() where id_compradetalle = " & iID_COMPRADETALLE & "  and id_sucursal = " & iID_SUCURSAL & " ;", False)
            Else
                cnx.manipuladorDatos(" Insert into compradetalle set  id_sucursal= '" & iID_SUCURSAL & " '  , id_compra = '" & iID_COMPRA & " ',   id_comprasucursal = '" & iID_SUCURSAL & " ',   id_articulo = '" & iID_ARTICULO & "',  cantidadtotal='" & dCANTIDADTOTAL & "' , preciounitario = '" & dPRECIOUNITARIO & " ',   importe = '" & dIMPORTE & "',  id_iva = " & iID_IVA & ",  iva = " & dIVAARTICULO & ",  descuento = '" & dDESCUENTOARTICULO & "',  id_tipodescuento = " & iID_TIPODESCUENTO & ",  status = " & StatusCompraDetalleAT & " ," & Cantidad & IDUnidad & Pieza & IDUnidadPieza & Rango & " actualizacion = now() ;", False)
            End If


            'BuscaMovimientoInventario
            iID_MOVIMIENTOINVENTARIO = cnx.DevolverCAMPO("ClassCompra", " select id_inventariomovimiento From inventariomovimiento  where  tabla = 'COMPRA'  and id_tabla = " & iID_COMPRA & " and  id_sucursal = " & iID_SUCURSAL & "  ;")

            ' The compra's movement was looked up again by tabla COMPRA and id, so this works even
            ' when AltaCompra has not run on this instance.
            With Inventario

                .iID_INVENTARIOMOVIMIENTO = iID_MOVIMIENTOINVENTARIO
                .iID_SUCURSAL = iID_SUCURSAL
                .iID_ARTICULO = iID_ARTICULO
                .dCANTIDAD = dCANTIDADTOTAL
                .dPRECIOUNITARIO = dPRECIOUNITARIO
                .ActualizaDetallesMovimientoInventarioCompra("compradetalle", iID_COMPRADETALLE, StatusCompraDetalleAT, .iID_INVENTARIOMOVIMIENTO, ExisteCompraDetalle, .dCANTIDAD)
            End With

            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "CancelaDetalleCompra")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Cancels the compra with Motivo as the reason, then its payable if it has one, then its
    ''' inventory movement through the helper. Returns False after a logged MySqlException.
    ''' </summary>
    Public Function CancelarCompra(Optional Motivo As String = "") As Boolean
        Try
            'Cancelamos la compra
            EjecutarSentencia(" update compra  set status = 0 , motivocancelacion = @motivo,  id_usuariocancela = " & IDUsuario & ",  id_usuariocancelasucursal = " & IDUsuarioSucursal & ",  fechacancela = now()  where id_compra = " & iID_COMPRA & "  and id_sucursal = " & iID_SUCURSAL & "  ; ", False,
                              Parametro("@motivo", Motivo))
            Dim IDCUENTAPORPAGAR As String
            'Cancelamos la cuenta por pagar
            IDCUENTAPORPAGAR = cnx.DevolverCAMPO("classcompra", "select id_cuentaporpagar from cuentaporpagar where  id_compra = " & iID_COMPRA & " and id_sucursal  = " & iID_SUCURSAL & " limit 1;  ")
            If IDCUENTAPORPAGAR.Length > 0 Then
                Call CancelarCuentaPorPagar(IDCUENTAPORPAGAR)
            End If

            'Cancelamos el movimiento
            With Inventario
                .iID_SUCURSAL = iID_SUCURSAL
                .CancelarMovimientoInventarioCompra("COMPRA", iID_COMPRA)
            End With

            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "CancelarCompra")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Cancels a payable and also clears its contrarecibo flag, so a cancelled payable no longer
    ''' counts as being on a contrarecibo.
    ''' </summary>
    Public Function CancelarCuentaPorPagar(ID_CUENTAPORPAGAR As Integer) As Boolean
        Try
            cnx.manipuladorDatos(" update cuentaporpagar set  id_usuariocancela = " & IDUsuario & ",  id_usuariocancelasucursal = " & IDUsuarioSucursal & ",  fechacancela = now(),  status = 0,  contrarecibo=0  where id_cuentaporpagar= " & ID_CUENTAPORPAGAR & "  and id_sucursal = " & iID_SUCURSAL & "  ; ", False)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "CancelarCuentaPorPagar")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Cancels one compra line. Stock loses the line's stored quantity, the line with
    ''' iID_COMPRADETALLE gets status 0, and its movement detail is cancelled. Every price row
    ''' linked to that movement detail is then set to quantity 0 and status 0. The quantity lookup
    ''' uses article and compra, while the cancel uses iID_COMPRADETALLE, so both must point at the
    ''' same line.
    ''' </summary>
    Public Function CancelaDetalleCompra() As Boolean
        Try

            'Buscamos la cantidad de la compra
            Dim CantidadCompraDetalle As Decimal = cnx.DevolverCAMPO("classcompra", "select cantidadtotal from compradetalle where id_articulo = " & iID_ARTICULO & " and id_compra = " & iID_COMPRA & " and id_sucursal = " & iID_SUCURSAL & " ;")

            'Disminullimos inventario para evitar errores
            With Inventario
                .iID_ARTICULO = iID_ARTICULO
                .dCANTIDADTOTAL = CantidadCompraDetalle
                .iID_SUCURSAL = iID_SUCURSAL
                .ActualizaDisminuyeInventario()
            End With

            'actualizamos el detalle de la compra
            cnx.manipuladorDatos(" update compradetalle  set status = 0 , actualizacion = now()  where id_compradetalle = " & iID_COMPRADETALLE & "  and id_sucursal = " & iID_SUCURSAL & "; ", False)

            'Cancelamos el detalle del movimiento

            With Inventario
                .dCANTIDADTOTAL = 0 ' Esto es raro, le puse esto para que no se me vaya a facturar al borrar sin darme cuenta y se genere esto en el movimiento
                .iID_SUCURSAL = iID_SUCURSAL
                .BajaDetallesMovimientoInventario("COMPRADETALLE", iID_COMPRADETALLE)
            End With

            'Eliminamos el precio de compra

            cnx.manipuladorDatos(" update compraprecioarticulo set cantidad = 0, actualizacion = now(), status=0 where id_sucursal=" & iID_SUCURSAL & "  and id_compraprecioarticulo in (  select ID_COMPRAPRECIOARTICULO from inventariomovimientodetalleprecio where id_sucursal=" & iID_SUCURSAL & " and id_inventariomovimientodetalle in   (select ID_INVENTARIOMOVIMIENTODETALLE from inventariomovimientodetalle where id_sucursal=" & iID_SUCURSAL & " and tabla='compradetalle' and id_tabla =" & iID_COMPRADETALLE & "))", False)

            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "CancelaDetalleCompra")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Cancels the compragasto in iID_CompraGasto for this branch and, when it has a payable,
    ''' cancels that too. Its lines are not touched here.
    ''' </summary>
    Public Function CancelarCompraGasto() As Boolean
        Try
            cnx.manipuladorDatos(" update compragasto set  status = 0,  fechacancela = now(), id_usuariocancela = " & IDUsuario & ",  id_usuariocancelasucursal=" & IDUsuarioSucursal & " where  id_compragasto = " & iID_CompraGasto & "  and id_sucursal = " & iID_SUCURSAL & "  ; ", False)
            Dim IDCuentaPorPagar As String = cnx.DevolverCAMPO("classcompra", "select id_cuentaporpagar from cuentaporpagar where  id_compragasto = " & iID_CompraGasto & " and id_sucursal = " & iID_SUCURSAL & " ;  ")
            If IDCuentaPorPagar.Length > 0 Then
                Call CancelarCuentaPorPagar(IDCuentaPorPagar)
            End If

            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "CancelarCompraGasto")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Cancels one gasto line by its id and gasto; the branch is not part of the filter.
    ''' </summary>
    Public Function CancelarCompraGastoDetalle() As Boolean
        Try
            cnx.manipuladorDatos(" update compragastodetalle set  status = 0, actualizacion = now() where  id_compragastodetalle = " & iID_CompraGastoDetalle & "  and id_gasto = " & iID_GASTO & " ;", False)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "CancelarCompraGastoDetalle")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Removes an article from the current compra, keyed by article rather than by line id. Stock
    ''' loses the stored quantity, the line gets status 0, its id is read back for the movement
    ''' detail cancel, and its price row gets status 0. Unlike CancelaDetalleCompra, the price row
    ''' keeps its quantity.
    ''' </summary>
    Public Function EliminarArticuloCompra() As Boolean
        Dim CantidadCompraDetalle As Decimal
        Dim IDCOMPRAPRECIO As String
        Try

            CantidadCompraDetalle = cnx.DevolverCAMPO("classcompra", "select cantidadtotal from compradetalle where id_articulo = " & iID_ARTICULO & " and id_compra = " & iID_COMPRA & " and id_sucursal = " & iID_SUCURSAL & ";")

            'Disminullimos inventario para evitar errores
            With Inventario
                .iID_ARTICULO = iID_ARTICULO
                .dCANTIDADTOTAL = CantidadCompraDetalle
                .iID_SUCURSAL = iID_SUCURSAL
                .ActualizaDisminuyeInventario()
            End With

            cnx.manipuladorDatos(" update compradetalle  set status = 0 , actualizacion = now()  where id_compra = " & iID_COMPRA & "  and id_articulo =  " & iID_ARTICULO & "  and id_sucursal = " & iID_SUCURSAL & "; ", False)

            iID_COMPRADETALLE = cnx.DevolverCAMPO("classcompra", "select id_compradetalle from compradetalle  where id_articulo = " & iID_ARTICULO & "  and id_sucursal = " & iID_SUCURSAL & "  and id_compra= " & iID_COMPRA & " ;")

            With Inventario
                ' The quantity is zeroed before the movement detail cancel, as in
                ' CancelaDetalleCompra.
                .dCANTIDADTOTAL = 0
                .BajaDetallesMovimientoInventario("compradetalle", iID_COMPRADETALLE)
            End With

            IDCOMPRAPRECIO = cnx.DevolverCAMPO("classcompra", " select id_compraprecioarticulo from inventariomovimientodetalleprecio imdp " & _
                                                                " inner join inventariomovimientodetalle imd on " & _
                                                                " (imd.id_inventariomovimientodetalle = imdp.id_inventariomovimientodetalle and imdp.id_sucursal = imd.id_sucursal) " & _
                                                                " where id_tabla=" & iID_COMPRADETALLE & " and tabla='compradetalle' and imd.id_sucursal=" & iID_SUCURSAL & " ;")

            cnx.manipuladorDatos(" update compraprecioarticulo set status=0,  actualizacion=now() where id_compraprecioarticulo=" & IDCOMPRAPRECIO & "  and id_sucursal = " & iID_SUCURSAL & " ; ", False)

            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "classCompra()", "EliminarArticuloCompra")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the display key: the provider's homoclave, a dash, then month-day-folio from the
    ''' database clock. Example: homoclave ABC, month 03, day 05 and folio 12 give ABC-03-05-12.
    ''' Returns "0" after a logged MySqlException, because the numeric 0 is turned into text.
    ''' </summary>
    Public Function GenerarHomoclave() As String
        Try

            Dim HomoclaveAMostrar As String
            Dim MesDia As String
            Dim FolioProveedor As String = cnx.DevolverCAMPO("classcompra", "select homoclave from proveedor where id_proveedor = " & iID_PROVEEDOR & " ;")
            MesDia = cnx.DevolverCAMPO("classcompra", "select concat(date_format(now(), '%m'), '-',  date_format(now(), '%d'), '-' ,folio) from proveedor where id_proveedor = " & iID_PROVEEDOR & "; ")
            HomoclaveAMostrar = FolioProveedor & "-" & MesDia


            Return HomoclaveAMostrar
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "GenerarHomoclave()")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' True when the stored compra has facturado = 1; False otherwise or after a logged
    ''' MySqlException.
    ''' </summary>
    Public Function DevolverCuentaPorPagar() As Boolean
        Try
            If cnx.DevolverCAMPO("classcompra", "select facturado from compra where id_compra = " & iID_COMPRA & "  and id_sucursal = " & iID_SUCURSAL & "; ") = 1 Then
                Return True
            Else
                Return False
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "DevolverCuentaPorPagar")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Looks up the provider's stored prices for the article, newest first, and puts the value
    ''' returned into dPRECIOUNITARIO. With no row, the field keeps its previous value, and that
    ''' value is returned.
    ''' </summary>
    Public Function BuscarPrecioUnitario() As Decimal
        Dim valor As String
        Try

            valor = cnx.DevolverCAMPO("classcompra", "select preciounitario from compraprecioarticulo where id_articulo=" & iID_ARTICULO & "  and id_proveedor = " & iID_PROVEEDOR & " order by fechaalta desc; ")
            If valor.Length > 0 Then
                dPRECIOUNITARIO = CDec(valor)

            End If
            Return dPRECIOUNITARIO
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "BuscarPrecioUnitario")
            Return 0.0
        End Try
    End Function

    ''' <summary>
    ''' True only when the provider's factura column is 1; a null column gives False. The same query
    ''' runs twice, once for the null test and once for the value.
    ''' </summary>
    Public Function UtilizaFactura() As Boolean
        Dim iFactura As Integer = Nothing
        Try
            If Not cnx.DevolverCAMPO("classcompra", "select factura from proveedor where id_proveedor = " & iID_PROVEEDOR & ";") Is DBNull.Value Then
                iFactura = CInt(cnx.DevolverCAMPO("classcompra", "select factura from proveedor where id_proveedor = " & iID_PROVEEDOR & ";"))
                If iFactura = 1 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "UtilizarFactura")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "UtilizarFactura")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Loads the newest unit setup of the current article in this branch, optionally for one
    ''' provider, into iID_COMPRAUNIDAD, iID_UNIDAD, iID_UNIDADPIEZAS, dPIEZAS and dRANGO. Null
    ''' columns and a missing row both give zeros, which the Alta methods treat as "not given".
    ''' </summary>
    Public Sub COMPRAUNIDAD(Optional IDProveedor As String = "")
        Dim StrIDPROV As String = ""
        Try
            If IDProveedor.Length > 0 Then
                StrIDPROV = " and id_proveedor = " & IDProveedor & " "
            End If
            Dim readerUnidad As MySqlDataReader = cnx.consulta(" select id_compraunidad,id_unidad,id_unidadpiezas,piezas,rango from compraunidad   where id_articulo = " & iID_ARTICULO & " " & StrIDPROV & " and id_sucursal=" & iID_SUCURSAL & " order by fechaalta desc   ;")
            ' Read moves to the first row; HasRows still reports whether the query returned any
            ' rows.
            readerUnidad.Read()
            If readerUnidad.HasRows Then
                If Not readerUnidad.GetValue(0) Is DBNull.Value Then
                    iID_COMPRAUNIDAD = CInt(readerUnidad.GetValue(0))
                Else
                    iID_COMPRAUNIDAD = 0
                End If
                If Not readerUnidad.GetValue(1) Is DBNull.Value Then
                    iID_UNIDAD = CInt(readerUnidad.GetValue(1))
                Else
                    iID_UNIDAD = 0
                End If
                If Not readerUnidad.GetValue(2) Is DBNull.Value Then
                    iID_UNIDADPIEZAS = CInt(readerUnidad.GetValue(2))
                Else
                    iID_UNIDADPIEZAS = 0
                End If

                If Not readerUnidad.GetValue(3) Is DBNull.Value Then
                    dPIEZAS = CDec(readerUnidad.GetValue(3))
                Else
                    ' Assigning Nothing to a Decimal stores 0.
                    dPIEZAS = Nothing
                End If

                If Not readerUnidad.GetValue(4) Is DBNull.Value Then
                    dRANGO = CDec(readerUnidad.GetValue(4))
                Else
                    dRANGO = Nothing
                End If

            Else

                iID_COMPRAUNIDAD = 0
                iID_UNIDAD = 0
                iID_UNIDADPIEZAS = 0
                dPIEZAS = Nothing
                dRANGO = Nothing

            End If

            readerUnidad.Close()
            cnx.Desconectar()
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "GenerarHomoclave()")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the name of the article's main unit through articulo.id_unidad, or an empty string
    ''' after a logged MySqlException.
    ''' </summary>
    Public Function DevolverUnidadPrincipal() As String
        Try
            Return cnx.DevolverCAMPO("classcompra", "select unidad from articulo a  " & _
                                                      "inner join unidad u on (a.id_unidad = u.id_unidad)  " & _
                                                      "where id_articulo = " & iID_ARTICULO & "; ")

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "DevolverUnidadPrincipal")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' True when an active compra (status 1, 2 or 3) of the same provider already carries the
    ''' invoice number in sFACTURA. The invoice goes in as a parameter. ExecuteScalar gives the
    ''' first id or nothing, and the Finally releases the connection even on error.
    ''' </summary>
    Public Function ComprobarFolioFactura() As Boolean
        Dim ID_COMPRA As String
        Try
            ID_COMPRA = ""
            Dim Comando As MySqlCommand = cnx.creadorSentencia(" select id_compra from compra where factura = @factura  and id_proveedor = " & iID_PROVEEDOR & " and  (status=1 or status=2 or status=3); ")
            Comando.Parameters.Add(Parametro("@factura", sFACTURA))
            Dim Resultado As Object
            cnx.Conectar()
            Try
                Resultado = Comando.ExecuteScalar()
            Finally
                cnx.Desconectar()
            End Try
            If Resultado IsNot Nothing AndAlso Not Resultado Is DBNull.Value Then
                ID_COMPRA = CStr(Resultado)
            End If
            If ID_COMPRA.Length > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "ComprobarFolioFactura")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' True when the payment type in iID_TIPOPAGOCOMPRA has contado = 1; any error gives False.
    ''' </summary>
    Public Function DevolverPagoEfectivo() As Boolean
        Try
            If cnx.DevolverCAMPO("classcompra", "select contado from  tipopagocompra  where id_tipopagocompra= " & iID_TIPOPAGOCOMPRA & "; ") = 1 Then
                Return True
            Else
                Return False
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "DevolverPagoEfectivo")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "DevolverPagoEfectivo")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Loads compra iID_COMPRA of branch iID_SUCURSAL into the header fields, or resets them when
    ''' it is not found. It then adds the compra's lines with status 1, 2 or 3 to the grid and
    ''' returns whether the header exists. The grid gets rows through Rows.Add, so it must not be
    ''' data-bound and needs nineteen columns in CrearDataTableCompra's order.
    ''' </summary>
    Public Function CargarCompra(DataGrid As DataGridView, DataCompra As DataTable) As Boolean
        Try
            Dim ExisteCompra As Boolean = False 'Variable para devolver la existencia de q no exista la compra
            ' The header query uses an inner join on proveedor, so a compra whose provider row is
            ' missing is reported as not found and its fields are reset.
            Dim readerCompra As MySqlDataReader = cnx.consulta("select c.id_compra,date(c.fechaalta),c.total,c.id_sucursal,c.id_proveedor,c.subtotal,c.descuento,c.iva,c.observaciones,  c.id_tipopagocompra, c.folio, c.facturado, c.factura, p.nombre, c.status  from compra c  inner join proveedor p on (p.id_proveedor = c.id_proveedor)  where /*c.folio= '" & sFOLIO & " '*/ c.id_compra = " & iID_COMPRA & "  and c.id_sucursal = " & iID_SUCURSAL & "   ;")
            readerCompra.Read()

            If readerCompra.HasRows Then
                ExisteCompra = True
                If Not readerCompra.GetValue(0) Is DBNull.Value Then
                    iID_COMPRA = CInt(readerCompra.GetValue(0))
                Else
                    iID_COMPRA = 0
                End If
                If Not readerCompra.GetValue(1) Is DBNull.Value Then
                    daFECHACOMPRA = readerCompra.GetValue(1)
                Else
                    daFECHACOMPRA = Nothing
                End If
                If Not readerCompra.GetValue(2) Is DBNull.Value Then
                    dTotal = CDec(readerCompra.GetValue(2))
                Else
                    dTotal = Nothing
                End If
                If Not readerCompra.GetValue(3) Is DBNull.Value Then
                    iID_SUCURSAL = CInt(readerCompra.GetValue(3))
                Else
                    iID_SUCURSAL = 0
                End If
                If Not readerCompra.GetValue(4) Is DBNull.Value Then
                    iID_PROVEEDOR = CInt(readerCompra.GetValue(4))
                Else
                    iID_PROVEEDOR = 0
                End If
                If Not readerCompra.GetValue(5) Is DBNull.Value Then
                    dSUBTOTAL = CDec(readerCompra.GetValue(5))
                Else
                    dSUBTOTAL = Nothing
                End If
                If Not readerCompra.GetValue(6) Is DBNull.Value Then
                    dDESCUENTO = CDec(readerCompra.GetValue(6))
                Else
                    dDESCUENTO = Nothing
                End If
                If Not readerCompra.GetValue(7) Is DBNull.Value Then
                    dIVA = CDec(readerCompra.GetValue(7))
                Else
                    dIVA = Nothing
                End If

                If Not readerCompra.GetValue(8) Is DBNull.Value Then
                    sOBSERVACIONES = readerCompra.GetValue(8)
                Else
                    sOBSERVACIONES = Nothing
                End If

                If Not readerCompra.GetValue(9) Is DBNull.Value Then

                    iID_TIPOPAGOCOMPRA = CInt(readerCompra.GetValue(9))

                Else
                    iID_TIPOPAGOCOMPRA = 0
                End If
                If Not readerCompra.GetValue(10) Is DBNull.Value Then
                    sFOLIO = readerCompra.GetValue(10)
                Else
                    sFOLIO = Nothing
                End If
                If Not readerCompra.GetValue(11) Is DBNull.Value Then
                    iFACTURADO = CInt(readerCompra.GetValue(11))
                Else
                    iFACTURADO = 0
                End If
                If Not readerCompra.GetValue(12) Is DBNull.Value Then
                    sFACTURA = readerCompra.GetValue(12)
                Else
                    sFACTURA = Nothing
                End If
                If Not readerCompra.GetValue(13) Is DBNull.Value Then
                    sNOMBREPROVEEDOR = readerCompra.GetValue(13)
                Else
                    sNOMBREPROVEEDOR = Nothing
                End If
                'iSTATUS
                If Not readerCompra.GetValue(14) Is DBNull.Value Then
                    iSTATUS = CInt(readerCompra.GetValue(14))
                Else
                    iSTATUS = 0
                End If
            Else
                ExisteCompra = False
                iID_COMPRA = 0
                daFECHACOMPRA = Nothing
                dTotal = Nothing
                iID_SUCURSAL = 0
                iID_PROVEEDOR = 0
                dSUBTOTAL = Nothing
                dDESCUENTO = Nothing
                dIVA = Nothing
                sOBSERVACIONES = Nothing
                iID_TIPOPAGOCOMPRA = 0
                sFOLIO = Nothing
                sFACTURA = Nothing
                sNOMBREPROVEEDOR = Nothing
                iSTATUS = 0
            End If

            readerCompra.Close()
            cnx.Desconectar()

            'Empezamos a llenar los articulos de la compra
            Dim readerArticulo As MySqlDataReader = cnx.consulta(" select c.id_articulo, a.nombre as articulo, cantidadtotal as total, preciounitario, importe, " & _
                                                                 " c.id_iva, i.iva, descuento, id_tipodescuento as tipodescuento,    cantidad,u.unidad, id_unidadcantidad," & _
                                                                 "pieza,un.unidad,id_unidadpieza, rango   from compradetalle c  inner join articulo a on (a.id_articulo = c.id_articulo)  left join unidad u " & _
                                                                 "on (u.id_unidad = c.id_unidadcantidad)  left join unidad un on (un.id_unidad = c.id_unidadpieza)  left join" & _
                                                                 " iva i on  (i.id_iva = c.id_iva)   where id_compra= " & iID_COMPRA & " and c.id_sucursal = " & iID_SUCURSAL & "  and (c.status=1 or c.status=3 or c.status=2) ;")
            ' The query's column order differs from the grid's, and the loop below maps one to the
            ' other; for example, query column 9, cantidad, goes to grid position 2.
            While readerArticulo.Read

                Dim strId_Articulo As String = ""
                Dim strArticulo As String = ""
                Dim strTotal As String = ""
                Dim strPrecioUnitario As String = ""
                Dim strImporte As String = ""
                Dim strId_iva As String = ""
                Dim strIva As String = ""
                Dim strDescuento As String = ""
                Dim strTipoDescuento As String = ""
                Dim strCantidad As String = ""
                Dim strUnidad As String = ""
                Dim strId_Unidad As String = ""
                Dim strPieza As String = ""
                Dim strUnidadPieza As String = ""
                Dim strId_UnidadPieza As String = ""
                Dim strRango As String = ""
                If Not readerArticulo.GetValue(0) Is DBNull.Value Then
                    strId_Articulo = readerArticulo.GetValue(0)
                End If
                If Not readerArticulo.GetValue(1) Is DBNull.Value Then
                    strArticulo = readerArticulo.GetValue(1)
                End If
                If Not readerArticulo.GetValue(2) Is DBNull.Value Then
                    strTotal = readerArticulo.GetValue(2)
                End If
                If Not readerArticulo.GetValue(3) Is DBNull.Value Then
                    strPrecioUnitario = readerArticulo.GetValue(3)
                End If
                If Not readerArticulo.GetValue(4) Is DBNull.Value Then
                    strImporte = readerArticulo.GetValue(4)
                End If
                If Not readerArticulo.GetValue(5) Is DBNull.Value Then
                    strId_iva = readerArticulo.GetValue(5)
                End If
                If Not readerArticulo.GetValue(6) Is DBNull.Value Then
                    strIva = readerArticulo.GetValue(6)
                End If
                If Not readerArticulo.GetValue(7) Is DBNull.Value Then
                    strDescuento = readerArticulo.GetValue(7)
                End If
                If Not readerArticulo.GetValue(8) Is DBNull.Value Then
                    strTipoDescuento = readerArticulo.GetValue(8)
                End If
                If Not readerArticulo.GetValue(9) Is DBNull.Value Then
                    strCantidad = readerArticulo.GetValue(9)
                End If
                If Not readerArticulo.GetValue(10) Is DBNull.Value Then
                    strUnidad = readerArticulo.GetValue(10)
                End If
                If Not readerArticulo.GetValue(11) Is DBNull.Value Then
                    strId_Unidad = readerArticulo.GetValue(11)
                End If
                If Not readerArticulo.GetValue(12) Is DBNull.Value Then
                    strPieza = readerArticulo.GetValue(12)
                End If
                If Not readerArticulo.GetValue(13) Is DBNull.Value Then
                    strUnidadPieza = readerArticulo.GetValue(13)
                End If
                If Not readerArticulo.GetValue(14) Is DBNull.Value Then
                    strId_UnidadPieza = readerArticulo.GetValue(14)
                End If
                If Not readerArticulo.GetValue(15) Is DBNull.Value Then
                    strRango = readerArticulo.GetValue(15)
                End If

                ' The last three values mark the row as not edited, not removed and already in the
                ' database, matching EDITADO, ELIMINADO and BD.
                DataGrid.Rows.Add(strId_Articulo, strArticulo, strCantidad, strUnidad, strId_Unidad, strPieza, strUnidadPieza, strId_UnidadPieza, strRango, strTotal, strPrecioUnitario, strIva, strDescuento, strImporte, strTipoDescuento, strId_iva, 0, 0, 1)
            End While
            readerArticulo.Close()
            cnx.Desconectar()
            Return ExisteCompra
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "Cargarcompra")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "Cargarcompra")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Same as CargarCompra, for the credit-note screen: amounts are truncated rather than loaded
    ''' raw, and each line adds four more grid values. A header value with a fraction is truncated
    ''' to four decimals. A whole value is truncated to two decimals for total and to none for
    ''' subtotal and descuento. Example: total 150.125678 becomes 150.1256, and subtotal 150 stays
    ''' 150.
    ''' </summary>
    Public Function CargarCompraNotaCredito(DataGrid As DataGridView, DataCompra As DataTable) As Boolean
        Try
            Dim ExisteCompra As Boolean = False 'Variable para devolver la existencia de q no exista la compra
            Dim readerCompra As MySqlDataReader = cnx.consulta("select c.id_compra,date(c.fechaalta), if(mod(c.total,1) > 0 ,truncate(c.total,4),truncate(c.total,2)) as total,c.id_sucursal,c.id_proveedor,if(mod(c.subtotal,1) > 0 ,truncate(c.subtotal,4),truncate(c.subtotal,0)) as subtotal, if(mod(c.descuento,1) > 0 ,truncate(c.descuento,4),truncate(c.descuento,0)) as descuento,c.iva,c.observaciones,  c.id_tipopagocompra, c.folio, c.facturado, c.factura, p.nombre, c.status  from compra c  inner join proveedor p on (p.id_proveedor = c.id_proveedor)  where c.id_compra = " & iID_COMPRA & "  and c.id_sucursal = " & iID_SUCURSAL & "   ;")
            readerCompra.Read()

            If readerCompra.HasRows Then
                ExisteCompra = True
                If Not readerCompra.GetValue(0) Is DBNull.Value Then
                    iID_COMPRA = CInt(readerCompra.GetValue(0))
                Else
                    iID_COMPRA = 0
                End If
                If Not readerCompra.GetValue(1) Is DBNull.Value Then
                    daFECHACOMPRA = readerCompra.GetValue(1)
                Else
                    daFECHACOMPRA = Nothing
                End If
                If Not readerCompra.GetValue(2) Is DBNull.Value Then
                    dTotal = CDec(readerCompra.GetValue(2))
                Else
                    dTotal = Nothing
                End If
                If Not readerCompra.GetValue(3) Is DBNull.Value Then
                    iID_SUCURSAL = CInt(readerCompra.GetValue(3))
                Else
                    iID_SUCURSAL = 0
                End If
                If Not readerCompra.GetValue(4) Is DBNull.Value Then
                    iID_PROVEEDOR = CInt(readerCompra.GetValue(4))
                Else
                    iID_PROVEEDOR = 0
                End If
                If Not readerCompra.GetValue(5) Is DBNull.Value Then
                    dSUBTOTAL = CDec(readerCompra.GetValue(5))
                Else
                    dSUBTOTAL = Nothing
                End If
                If Not readerCompra.GetValue(6) Is DBNull.Value Then
                    dDESCUENTO = CDec(readerCompra.GetValue(6))
                Else
                    dDESCUENTO = Nothing
                End If
                If Not readerCompra.GetValue(7) Is DBNull.Value Then
                    dIVA = CDec(readerCompra.GetValue(7))
                Else
                    dIVA = Nothing
                End If

                If Not readerCompra.GetValue(8) Is DBNull.Value Then
                    sOBSERVACIONES = readerCompra.GetValue(8)
                Else
                    sOBSERVACIONES = Nothing
                End If

                If Not readerCompra.GetValue(9) Is DBNull.Value Then

                    iID_TIPOPAGOCOMPRA = CInt(readerCompra.GetValue(9))

                Else
                    iID_TIPOPAGOCOMPRA = 0
                End If
                If Not readerCompra.GetValue(10) Is DBNull.Value Then
                    sFOLIO = readerCompra.GetValue(10)
                Else
                    sFOLIO = Nothing
                End If
                If Not readerCompra.GetValue(11) Is DBNull.Value Then
                    iFACTURADO = CInt(readerCompra.GetValue(11))
                Else
                    iFACTURADO = 0
                End If
                If Not readerCompra.GetValue(12) Is DBNull.Value Then
                    sFACTURA = readerCompra.GetValue(12)
                Else
                    sFACTURA = Nothing
                End If
                If Not readerCompra.GetValue(13) Is DBNull.Value Then
                    sNOMBREPROVEEDOR = readerCompra.GetValue(13)
                Else
                    sNOMBREPROVEEDOR = Nothing
                End If
                'iSTATUS
                If Not readerCompra.GetValue(14) Is DBNull.Value Then
                    iSTATUS = CInt(readerCompra.GetValue(14))
                Else
                    iSTATUS = 0
                End If
            Else
                ExisteCompra = False
                iID_COMPRA = 0
                daFECHACOMPRA = Nothing
                dTotal = Nothing
                iID_SUCURSAL = 0
                iID_PROVEEDOR = 0
                dSUBTOTAL = Nothing
                dDESCUENTO = Nothing
                dIVA = Nothing
                sOBSERVACIONES = Nothing
                iID_TIPOPAGOCOMPRA = 0
                sFOLIO = Nothing
                sFACTURA = Nothing
                sNOMBREPROVEEDOR = Nothing
                iSTATUS = 0
            End If

            readerCompra.Close()
            cnx.Desconectar()

            'Empezamos a llenar los articulos de la compra
            Dim readerArticulo As MySqlDataReader = cnx.consulta(" select c.id_articulo, a.nombre as articulo, if(mod(cantidadtotal,1) > 0 ,truncate(cantidadtotal,4),truncate(cantidadtotal,0)) as total, preciounitario, if(mod(importe,1) > 0 ,truncate(importe,4),truncate(importe,2)) as importe, c.id_iva, i.iva, if(mod(descuento,1) > 0 ,truncate(descuento,4),truncate(descuento,2)) as descuento, id_tipodescuento as tipodescuento,   if(mod(cantidad,1) > 0 ,truncate(cantidad,4),truncate(cantidad,0)) as cantidad, u.unidad, id_unidadcantidad,pieza,un.unidad,id_unidadpieza, rango,c.id_compradetalle,c.id_sucursal,   (select cantidad from notacreditodetalle where id_compradetalle = c.id_compradetalle and id_compradetallesucursal=c.id_sucursal and status=1 limit 1) as devolucion  from compradetalle c  inner join articulo a on (a.id_articulo = c.id_articulo)  left join unidad u on (u.id_unidad = c.id_unidadcantidad)  left join unidad un on (un.id_unidad = c.id_unidadpieza)  left join iva i on  (i.id_iva = c.id_iva)   where id_compra= " & iID_COMPRA & " and c.id_sucursal = " & iID_SUCURSAL & "  and (c.status=1 or c.status=3 or c.status=2) ;")
            ' The devolucion column holds the quantity of an active credit-note line for the
            ' compra line, or null when there is none.
            While readerArticulo.Read

                Dim strId_Articulo As String = ""
                Dim strArticulo As String = ""
                Dim strTotal As String = ""
                Dim strPrecioUnitario As String = ""
                Dim strImporte As String = ""
                Dim strId_iva As String = ""
                Dim strIva As String = ""
                Dim strDescuento As String = ""
                Dim strTipoDescuento As String = ""
                Dim strCantidad As String = ""
                Dim strUnidad As String = ""
                Dim strId_Unidad As String = ""
                Dim strPieza As String = ""
                Dim strUnidadPieza As String = ""
                Dim strId_UnidadPieza As String = ""
                Dim strRango As String = ""
                Dim idCompraDetalle As String = ""
                If Not readerArticulo.GetValue(0) Is DBNull.Value Then
                    strId_Articulo = readerArticulo.GetValue(0)
                End If
                If Not readerArticulo.GetValue(1) Is DBNull.Value Then
                    strArticulo = readerArticulo.GetValue(1)
                End If
                If Not readerArticulo.GetValue(2) Is DBNull.Value Then
                    strTotal = readerArticulo.GetValue(2)
                End If
                If Not readerArticulo.GetValue(3) Is DBNull.Value Then
                    strPrecioUnitario = readerArticulo.GetValue(3)
                End If
                If Not readerArticulo.GetValue(4) Is DBNull.Value Then
                    strImporte = readerArticulo.GetValue(4)
                End If
                If Not readerArticulo.GetValue(5) Is DBNull.Value Then
                    strId_iva = readerArticulo.GetValue(5)
                End If
                If Not readerArticulo.GetValue(6) Is DBNull.Value Then
                    strIva = readerArticulo.GetValue(6)
                End If
                If Not readerArticulo.GetValue(7) Is DBNull.Value Then
                    strDescuento = readerArticulo.GetValue(7)
                End If
                If Not readerArticulo.GetValue(8) Is DBNull.Value Then
                    strTipoDescuento = readerArticulo.GetValue(8)
                End If
                If Not readerArticulo.GetValue(9) Is DBNull.Value Then
                    strCantidad = readerArticulo.GetValue(9)
                End If
                If Not readerArticulo.GetValue(10) Is DBNull.Value Then
                    strUnidad = readerArticulo.GetValue(10)
                End If
                If Not readerArticulo.GetValue(11) Is DBNull.Value Then
                    strId_Unidad = readerArticulo.GetValue(11)
                End If
                If Not readerArticulo.GetValue(12) Is DBNull.Value Then
                    strPieza = readerArticulo.GetValue(12)
                End If
                If Not readerArticulo.GetValue(13) Is DBNull.Value Then
                    strUnidadPieza = readerArticulo.GetValue(13)
                End If
                If Not readerArticulo.GetValue(14) Is DBNull.Value Then
                    strId_UnidadPieza = readerArticulo.GetValue(14)
                End If
                If Not readerArticulo.GetValue(15) Is DBNull.Value Then
                    strRango = readerArticulo.GetValue(15)
                End If

                ' idCompraDetalle receives column 18, the devolucion quantity, and goes to grid
                ' position 20. Columns 16 and 17, the line id and its branch, follow it, and the
                ' discount is repeated at the end.
                If Not readerArticulo.GetValue(18) Is DBNull.Value Then
                    idCompraDetalle = readerArticulo.GetValue(18)
                End If

                DataGrid.Rows.Add(strId_Articulo, strArticulo, strCantidad, strUnidad, strId_Unidad, strPieza, strUnidadPieza, strId_UnidadPieza, strRango, strTotal, strPrecioUnitario, strIva, strDescuento, strImporte, strTipoDescuento, strId_iva, 0, 0, 1, Nothing, idCompraDetalle, readerArticulo.GetValue(16), readerArticulo.GetValue(17), strDescuento)
            End While
            readerArticulo.Close()
            cnx.Desconectar()
            Return ExisteCompra
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "Cargarcompra")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "Cargarcompra")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Fills the two unit combos with the distinct units already recorded in compraunidad for the
    ''' current article, optionally for one provider. Main units are filtered by branch; secondary
    ''' units are not. Rows are appended to the given tables, which are then bound with unit names
    ''' as the display text and ids as the values.
    ''' </summary>
    Public Sub LlenarCombosUnidades(ComboUnidad As ComboBox, DataUnidad As DataTable, ComboUnidadPieza As ComboBox,
                                    DataUnidadPieza As DataTable, Optional IDProveedor As String = "")
        Dim StrIDPROV As String = ""
        Try
            If IDProveedor.Length > 0 Then
                StrIDPROV = " and c.id_proveedor = " & IDProveedor & " "
            End If
            Dim readerunidad As MySqlDataReader = cnx.consulta(" select u.id_unidad,unidad from compraunidad c  inner join unidad u on (c.id_unidad = u.id_unidad) where id_articulo= " & iID_ARTICULO & " and  id_sucursal=" & iID_SUCURSAL & " " & StrIDPROV & "  group by u.id_unidad;")
            Do While readerunidad.Read
                DataUnidad.Rows.Add(readerunidad.GetValue(0), readerunidad.GetValue(1))

            Loop

            readerunidad.Close()
            cnx.Desconectar()
            ComboUnidad.DataSource = DataUnidad
            ComboUnidad.DisplayMember = "unidad"
            ComboUnidad.ValueMember = "id_unidad"

            Dim readerUnidadpieza As MySqlDataReader = cnx.consulta(" select un.id_unidad,unidad from compraunidad c  inner join unidad un on (un.id_unidad = c.id_unidadpiezas) where id_articulo= " & iID_ARTICULO & "  /*and id_sucursal= " & iID_SUCURSAL & "*/ " & StrIDPROV & " group by un.id_unidad;")
            Do While readerUnidadpieza.Read
                DataUnidadPieza.Rows.Add(readerUnidadpieza.GetValue(0), readerUnidadpieza.GetValue(1))

            Loop

            readerUnidadpieza.Close()
            cnx.Desconectar()
            ComboUnidadPieza.DataSource = DataUnidadPieza
            ComboUnidadPieza.DisplayMember = "UNIDAD"
            ComboUnidadPieza.ValueMember = "ID_UNIDAD"
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "LlenarCombosUnidades")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "LlenarCombosUnidades")
        End Try
    End Sub

    ''' <summary>
    ''' Binds the grid to the active lines of the ventainterna whose id is in iID_COMPRAINTERNA, so
    ''' the caller puts the sale id in that field before calling. The unit shown is the article's
    ''' main unit.
    ''' </summary>
    Public Sub CargarCompraInterna(GRID As DataGridView)
        Try
            GRID.DataSource = cnx.DataTable("select v.id_articulo,a.nombre, cantidadtotal as cantidad, u.unidad ,preciototal, v.id_ventainternadetalle  from ventainternadetalle v  inner join articulo a on (v.id_articulo = a.id_articulo)  inner join unidad u on (u.id_unidad = a.id_unidad)  where id_ventainterna= " & iID_COMPRAINTERNA & "  and v.id_sucursal = " & iID_SUCURSAL & " and v.status=1;")
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClasCompra", "CargarCompraInterna")
        End Try
    End Sub

    ''' <summary>
    ''' Loads an active contrarecibo into the header fields. Only when it is found, binds the grid
    ''' to its active details, with the compra or gasto folio of each payable. A null column leaves
    ''' that field's previous value in place. Returns whether the contrarecibo was found.
    ''' </summary>
    Public Function CargarContraRecibo(DataGrid As DataGridView) As Boolean

        Dim ExisteContraRecibo As Boolean

        Try
            Dim readerContraRecibo As MySqlDataReader = cnx.consulta(" select c.id_proveedor, c.total, c.fechaalta, c.fechapago,c.id_sucursalfactura,p.nombre  from contrarecibo c inner join proveedor p on (c.id_proveedor = p.id_proveedor)  where id_contrarecibo  = " & iID_CONTRARECIBO & " and c.status=1;")
            readerContraRecibo.Read()
            If readerContraRecibo.HasRows Then
                ExisteContraRecibo = True
                If Not readerContraRecibo.GetValue(0) Is DBNull.Value Then
                    iID_PROVEEDOR = CInt(readerContraRecibo.GetValue(0))
                End If
                If Not readerContraRecibo.GetValue(1) Is DBNull.Value Then
                    dTotal = CDec(readerContraRecibo.GetValue(1))
                End If
                If Not readerContraRecibo.GetValue(2) Is DBNull.Value Then
                    FechaInicio = CDate(readerContraRecibo.GetValue(2))
                End If
                If Not readerContraRecibo.GetValue(3) Is DBNull.Value Then
                    FechaFin = CDate(readerContraRecibo.GetValue(3))
                End If
                If Not readerContraRecibo.GetValue(4) Is DBNull.Value Then
                    iID_RazonSocial = CInt(readerContraRecibo.GetValue(4))
                End If
                If Not readerContraRecibo.GetValue(5) Is DBNull.Value Then
                    sNOMBREPROVEEDOR = CStr(readerContraRecibo.GetValue(5))
                End If
            End If

            readerContraRecibo.Close()
            cnx.Desconectar()
            If ExisteContraRecibo = True Then
                ' ifnull takes the compra id and folio when the payable belongs to a compra, and
                ' the compragasto ones otherwise.
                DataGrid.DataSource = cnx.DataTable("select  ifnull(c.id_compra,g.ID_compraGASTO) as id_compra,cp.fechaalta,cr.total,ifnull(c.folio,g.FOLIO) as folio,cr.factura, cr.id_cuentaporpagar,cr.id_cuentaporpagarsucursal, cp.pagado   from contrarecibodetalles  cr    inner join cuentaporpagar cp on cp.id_cuentaporpagar  = cr.id_cuentaporpagar and cp.ID_SUCURSAL = cr.ID_CUENTAPORPAGARSUCURSAL   left join compra  c on (c.id_compra = cp.id_compra and c.id_sucursal = cp.ID_SUCURSAL)  left join compragasto g on (g.id_compragasto = cp.id_compragasto and g.id_sucursal = cp.ID_SUCURSAL)   where id_contrarecibo = " & iID_CONTRARECIBO & " and cr.status=1; ")
            End If
            Return ExisteContraRecibo
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "CargarContraRecibo")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCompra", "CargarContraRecibo")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' True when iID_CONTRARECIBO names a cancelled (status 0) contrarecibo.
    ''' </summary>
    Public Function ExisteContraReciboCancelado() As Boolean
        Dim ExisteContraRecibo As Boolean
        Try

            ExisteContraRecibo = cnx.devolverRegistro("classcompra", "select c.id_proveedor, c.total, c.fechaalta, c.fechapago,c.id_sucursalfactura,p.nombre  from contrarecibo c  inner join proveedor p on (c.id_proveedor = p.id_proveedor)  where id_contrarecibo  = " & iID_CONTRARECIBO & " and c.status=0;")
            If ExisteContraRecibo = True Then
                Return True
            Else
                Return False
            End If

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "ExisteContraReciboCancelado")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the active compragasto iID_CompraGasto into the header fields and its lines into the
    ''' grid. The fields are cleared first, so a missing or cancelled header leaves them empty;
    ''' iID_CompraGasto and iID_GastoEmpresa are not cleared. The grid is emptied before lines are
    ''' added.
    ''' </summary>
    Public Sub MostrarCompraGASTO(DataGrid As DataGridView)
        Dim readercompra As MySqlDataReader
        Try
            sFOLIO = Nothing
            sFACTURA = Nothing
            dTotal = Nothing
            dSUBTOTAL = Nothing
            dDESCUENTO = Nothing
            dIVA = Nothing
            iID_PROVEEDOR = 0
            iID_TIPOPAGOCOMPRA = 0
            sNOMBREPROVEEDOR = Nothing
            dFechaPago = Nothing
            GastoEmpresa = Nothing
            readercompra = cnx.consulta(" select  c.id_proveedor,c.folio,c.factura,c.total,c.subtotal,c.descuento,c.iva,  c.id_compragasto,c.id_tipopagocompra, c.id_sucursal, p.nombre, date(c.fechapago) as fechapago,ge.id_gastoempresa " &
                                        "from compragasto c  " &
                                        "left join proveedor p on (c.id_proveedor = p.id_proveedor)  left join gastoempresa ge on (c.id_gastoempresa = ge.id_gastoempresa )  " &
                                        "where c.id_compragasto =  " & iID_CompraGasto & " and c.id_sucursal = " & iID_SUCURSAL & "  and c.status = 1; ")
            readercompra.Read()

            If readercompra.HasRows Then

                If Not readercompra.GetValue(0) Is DBNull.Value Then
                    iID_PROVEEDOR = CInt(readercompra.GetValue(0))
                End If
                If Not readercompra.GetValue(1) Is DBNull.Value Then
                    sFOLIO = readercompra.GetValue(1)
                End If
                If Not readercompra.GetValue(2) Is DBNull.Value Then
                    sFACTURA = readercompra.GetValue(2)
                End If
                If Not readercompra.GetValue(3) Is DBNull.Value Then
                    dTotal = CDec(readercompra.GetValue(3))
                End If
                If Not readercompra.GetValue(4) Is DBNull.Value Then
                    dSUBTOTAL = CDec(readercompra.GetValue(4))
                End If
                If Not readercompra.GetValue(5) Is DBNull.Value Then
                    dDESCUENTO = CDec(readercompra.GetValue(5))
                End If
                If Not readercompra.GetValue(6) Is DBNull.Value Then
                    dIVA = CDec(readercompra.GetValue(6))
                End If
                If Not readercompra.GetValue(7) Is DBNull.Value Then
                    iID_CompraGasto = CInt(readercompra.GetValue(7))
                End If
                If Not readercompra.GetValue(8) Is DBNull.Value Then
                    iID_TIPOPAGOCOMPRA = CInt(readercompra.GetValue(8))
                End If
                If Not readercompra.GetValue(9) Is DBNull.Value Then
                    iID_SUCURSAL = CInt(readercompra.GetValue(9))
                End If
                If Not readercompra.GetValue(10) Is DBNull.Value Then
                    sNOMBREPROVEEDOR = readercompra.GetValue(10)
                End If
                If Not readercompra.GetValue(11) Is DBNull.Value Then
                    dFechaPago = readercompra.GetValue(11)
                End If
                If Not readercompra.GetValue(12) Is DBNull.Value Then
                    iID_GastoEmpresa = CInt(readercompra.GetValue(12))
                End If


            End If
            readercompra.Close()
            cnx.Desconectar()

            readercompra = cnx.consulta(" select c.cantidad, c.id_gasto,g.gasto,c.iva,c.id_iva,c.id_tipodescuento,c.descuento,c.importe,c.id_gastoempresa,ge.empresa  " &
                                            "from compragastodetalle  c  inner join gasto g on (c.id_gasto = g.id_gasto)  inner join gastoempresa ge on (ge.id_gastoempresa = c.id_gastoempresa)  " &
                                            "where c.id_compragasto = " & iID_CompraGasto & " and c.id_sucursal=" & iID_SUCURSAL & " ;")

            DataGrid.Rows.Clear()
            If readercompra.HasRows Then
                Do While readercompra.Read
                    ' Each row gets the fixed values 1, 0, 0 between the amount and the gasto
                    ' company columns.
                    DataGrid.Rows.Add(readercompra.GetValue(0), readercompra.GetValue(1), readercompra.GetValue(2), readercompra.GetValue(3), readercompra.GetValue(4), readercompra.GetValue(5), readercompra.GetValue(6), readercompra.GetValue(7), 1, 0, 0, readercompra.GetValue(8), readercompra.GetValue(9))
                Loop
            End If
            readercompra.Close()
            cnx.Desconectar()


        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassCompra", "MostrarCompraGASTO")
        End Try

    End Sub

    ''' <summary>
    ''' Takes a compra off its contrarecibo. If the contrarecibo has more than one active detail,
    ''' only this compra's detail is turned off and its payable's flag is cleared. If it has exactly
    ''' one, the whole contrarecibo and its details get status 0. Example: with three compras, the
    ''' other two stay; with one, the contrarecibo is cancelled. Returns True unless an exception is
    ''' logged.
    ''' </summary>
    Public Function cancelarContraReciboCompra(idCompra As String, idCompraSuc As String) As Boolean


        Dim idContraRecibo As String = ""
        Dim valor As String = ""

        Try

            ' Both ids must be non-blank; otherwise nothing is changed and True is returned.
            If Trim(idCompra).Length > 0 And Trim(idCompraSuc).Length > 0 Then
                ' Buscamos si hay algun contra recibo de esa compra

                idContraRecibo = cnx.DevolverCAMPO("ClassCompra", "select ID_CONTRARECIBO from compra c inner join cuentaporpagar cxp on (cxp.id_compra=c.id_compra and cxp.id_comprasucursal=c.id_sucursal) inner join contrarecibodetalles crd on (crd.id_cuentaporpagar=cxp.id_cuentaporpagar and crd.id_cuentaporpagarsucursal=cxp.id_sucursal ) where c.id_compra='" & idCompra & "' and c.id_sucursal='" & idCompraSuc & "' limit 1;")
                If Trim(idContraRecibo).Length > 0 Then

                    ' Ya que tiene si le hacemos todo lo demas en el contra recibo


                    ' Empezamos a buscar si el contra recibo tiene mas de una cuenta por pagar o menos
                    valor = cnx.DevolverCAMPO("ClassCompra", "select count(*) from contrarecibodetalles where id_contrarecibo='" & idContraRecibo & "' and status=1 limit 1;")
                    If Trim(valor).Length > 0 Then
                        If CInt(valor) > 1 Then
                            ' The joins limit this update to the rows of this compra; the
                            ' contrarecibo itself only gets the updating user.
                            cnx.manipuladorDatos("update compra c inner join cuentaporpagar cxp on (cxp.id_compra=c.id_compra and cxp.id_comprasucursal=c.id_sucursal) inner join contrarecibodetalles crd on (crd.id_cuentaporpagar=cxp.id_cuentaporpagar and crd.id_cuentaporpagarsucursal=cxp.id_sucursal) inner join contrarecibo cr on (crd.id_contrarecibo=cr.id_contrarecibo) set cxp.contrarecibo=0,cxp.actualizacion=now(), cxp.fechacancela=now(),crd.status=0,crd.actualizacion=now(),cr.id_usuarioactualiza='" & ModuloVariablesGlobales.IDUsuario & "', cr.id_usuarioactualizasucursal='" & ModuloVariablesGlobales.IDUsuarioSucursal & "' where c.id_compra='" & idCompra & "' and c.id_sucursal='" & idCompraSuc & "';", False)
                        Else
                            If CInt(valor) = 1 Then
                                cnx.manipuladorDatos("update contrarecibo cr inner join contrarecibodetalles crd on (crd.id_contrarecibo=cr.id_contrarecibo) set cr.actualizacion=now(),cr.status=0,crd.status=0,crd.actualizacion=now(), cr.id_usuarioactualiza='" & ModuloVariablesGlobales.IDUsuario & "', cr.id_usuarioactualizasucursal='" & ModuloVariablesGlobales.IDUsuarioSucursal & "' where cr.ID_CONTRARECIBO='" & idContraRecibo & "';", False)
                            End If
                        End If

                    End If

                End If

            End If

            Return True
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCOmpra", "cancelarContraReciboCompra")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Reactivates this compra's detail on its contrarecibo (status 1) and records the updating
    ''' user. A count of one or more active details runs the same statement; a count of zero, or no
    ''' contrarecibo at all, changes nothing. Returns True unless an exception is logged.
    ''' </summary>
    Public Function ActualizarContraReciboCompra(idCompra As String, idCompraSuc As String) As Boolean


        Dim idContraRecibo As String = ""
        Dim valor As String = ""

        Try

            If Trim(idCompra).Length > 0 And Trim(idCompraSuc).Length > 0 Then
                ' Buscamos si hay algun contra recibo de esa compra

                idContraRecibo = cnx.DevolverCAMPO("ClassCompra", "select ID_CONTRARECIBO from compra c inner join cuentaporpagar cxp on (cxp.id_compra=c.id_compra and cxp.id_comprasucursal=c.id_sucursal) inner join contrarecibodetalles crd on (crd.id_cuentaporpagar=cxp.id_cuentaporpagar and crd.id_cuentaporpagarsucursal=cxp.id_sucursal ) where c.id_compra='" & idCompra & "' and c.id_sucursal='" & idCompraSuc & "' limit 1;")
                If Trim(idContraRecibo).Length > 0 Then

                    ' Ya que tiene si le hacemos todo lo demas en el contra recibo


                    ' Empezamos a buscar si el contra recibo tiene mas de una cuenta por pagar o menos
                    valor = cnx.DevolverCAMPO("ClassCompra", "select count(*) from contrarecibodetalles where id_contrarecibo='" & idContraRecibo & "' and status=1 limit 1;")
                    If Trim(valor).Length > 0 Then
                        If CInt(valor) > 1 Then
                            cnx.manipuladorDatos("update compra c inner join cuentaporpagar cxp on (cxp.id_compra=c.id_compra and cxp.id_comprasucursal=c.id_sucursal) inner join contrarecibodetalles crd on (crd.id_cuentaporpagar=cxp.id_cuentaporpagar and crd.id_cuentaporpagarsucursal=cxp.id_sucursal) inner join contrarecibo cr on (crd.id_contrarecibo=cr.id_contrarecibo) set cxp.actualizacion=now(), crd.status=1,crd.actualizacion=now(),cr.id_usuarioactualiza='" & ModuloVariablesGlobales.IDUsuario & "', cr.id_usuarioactualizasucursal='" & ModuloVariablesGlobales.IDUsuarioSucursal & "' where c.id_compra='" & idCompra & "' and c.id_sucursal='" & idCompraSuc & "';", False)
                        Else
                            If CInt(valor) = 1 Then
                                cnx.manipuladorDatos("update compra c inner join cuentaporpagar cxp on (cxp.id_compra=c.id_compra and cxp.id_comprasucursal=c.id_sucursal) inner join contrarecibodetalles crd on (crd.id_cuentaporpagar=cxp.id_cuentaporpagar and crd.id_cuentaporpagarsucursal=cxp.id_sucursal) inner join contrarecibo cr on (crd.id_contrarecibo=cr.id_contrarecibo) set cxp.actualizacion=now(), crd.status=1,crd.actualizacion=now(),cr.id_usuarioactualiza='" & ModuloVariablesGlobales.IDUsuario & "', cr.id_usuarioactualizasucursal='" & ModuloVariablesGlobales.IDUsuarioSucursal & "' where c.id_compra='" & idCompra & "' and c.id_sucursal='" & idCompraSuc & "';", False)
                            End If
                        End If

                    End If

                End If

            End If

            Return True
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCOmpra", "cancelarContraReciboCompra")
            Return False
        End Try

    End Function
End Class
