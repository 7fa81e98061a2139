' Records a conversion or a production of a composite article in one branch area. It deducts raw
' material and component articles from inventory, adds the finished article, writes a header row
' and detail rows, registers a new unit cost for the finished article and prints a ticket. In
' conversion mode the user picks a final article, one raw material and a quantity for each
' component. In production mode (chkProduccion checked) the components come from the final
' article's recipe, scaled by the final quantity. TSInsertar_Click drives the save: inventory
' capture check, fnValidar, fnValidarMaximos with optional authorization, header insert, then
' sbConvertir or sbProducir, ticket printing and clearing. The Busqueda flag and the two
' BusquedaGrid helpers link each search text box to its drop-down grid, and dtCompuestos is the
' table bound to grdCompuestos.
Imports MySql.Data.MySqlClient

Public Class FormConversionPorCompuesto
    ''' <summary>
    ''' Connection helper used for every query, insert, combo fill and error log in this form.
    ''' </summary>
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    ''' <summary>
    ''' InventarioArtFinal serves the final-article searches and InventarioMatPrim the raw-material
    ''' searches, so each keeps its own iID_SUCURSAL and, for the raw material, the final article ID
    ''' that filters its list.
    ''' </summary>
    Private InventarioArtFinal As New ClassInventario
    Private InventarioMatPrim As New ClassInventario
    ''' <summary>
    ''' Component list of the chosen final article in conversion mode, bound to grdCompuestos.
    ''' sbObtenerDetalle replaces it with a fresh table, and sbLimpiar empties it.
    ''' </summary>
    Private dtCompuestos As New DataTable
    ''' <summary>
    ''' Carries the movement header and each detail line. sbConvertir and sbProducir set its
    ''' properties before every AltaDetallesMovimientoInventario call, and values set for one line
    ''' stay in place for the next line unless reassigned.
    ''' </summary>
    Private Inventario As New ClassInventario
    Private compra As New ClassCompra
    ''' <summary>
    ''' Mirrors chkProduccion: the check box handler sets it and a successful save resets it, while
    ''' the save path itself reads chkProduccion directly.
    ''' </summary>
    Private EsProduccion As Boolean = False
    Private AutorizadoMaximos As Boolean = False
    ''' <summary>
    ''' Used by Autorizar to validate the authorizing user when the LECTOR_HUELLA_PLANTA audit
    ''' setting has value 1.
    ''' </summary>
    Private huella As New ClassHuella
    ''' <summary>
    ''' Created in the Load handler; each one ties a search text box to its drop-down grid.
    ''' </summary>
    Private WithEvents mClassArticuloFinal As BusquedaGrid
    Private WithEvents mClassArticuloMateriaPrima As BusquedaGrid
    ''' <summary>
    ''' When True, the next TextChanged on a search box skips the search; both TextChanged handlers
    ''' set it back to False at the end.
    ''' </summary>
    Public Busqueda As Boolean = False

    ''' <summary>
    ''' Builds the form, fills the area combo and clears the fields. When Servidor is 1 the combo
    ''' lists every active sucursal with venta = 0; otherwise it lists only the current IDSucursal.
    ''' Errors are logged rather than raised, so the form still opens with an empty combo.
    ''' </summary>
    Public Sub New()
        Try
            ' Llamada necesaria para el diseñador.
            InitializeComponent()

            'LLENAR COMBO SUCURSALES--------------------------------------------- 
            If ModuloVariablesGlobales.Servidor = 1 Then
                cnx.LlenarCombo("select * from sucursal where venta = 0 and status=1;", cmbArea, "nombre", "id_sucursal")
            Else
                cnx.LlenarCombo("select * from sucursal where id_sucursal=" & ModuloVariablesGlobales.IDSucursal & ";", cmbArea, "nombre", "id_sucursal")
            End If
            'fin llanado de combo sucursales-------------------------------------

            'LIMPIAR LAS VARIABLES NECESARIAS PARA LA BUSQUEDA POR CODIGO
            sbLimpiar()

        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "New()")
        End Try
    End Sub

    ''' <summary>
    ''' Resets both article sections to empty IDs, "0.00" totals and "0" maximums, then empties the
    ''' component table and clears every error icon. The numeric defaults matter because fnValidar
    ''' and fnValidarMaximos call Decimal.Parse on these boxes. An empty box would throw, and the
    ''' exception would make those functions return False.
    ''' </summary>
    Private Sub sbLimpiar()
        Try
            AutorizadoMaximos = False

            txtIDArticuloFinal.Text = ""
            txtArticuloFinal.Text = ""
            txtTotalArticuloFinal.Text = "0.00"
            lblCompuestoArticuloFinal.Text = "0"
            txtMaximoArticuloFinal.Text = "0"
            txtIDMateriaPrima.Text = ""
            txtMateriaPrima.Text = ""
            txtTotalMateriaPrima.Text = "0.00"
            lblCompuestoMateriaPrima.Text = "0"
            txtMaximoMateriaPrima.Text = "0"


            ' Clear removes the rows but keeps the column schema, so after rebinding the grid
            ' still shows its columns.
            dtCompuestos.Clear()
            grdCompuestos.DataSource = dtCompuestos

            ErrorP.SetError(cmbArea, "")
            ErrorP.SetError(txtArticuloFinal, "")
            ErrorP.SetError(txtMateriaPrima, "")
            ErrorP.SetError(txtTotalArticuloFinal, "")
            ErrorP.SetError(txtTotalMateriaPrima, "")
            ErrorP.SetError(grdCompuestos, "")
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "sbLimpiar()")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each failed check sets an ErrorP message on its
    ''' control and the checks continue, so the user sees all problems at once. Raw-material checks
    ''' are skipped in production mode. Any exception, such as Decimal.Parse on non-numeric text, is
    ''' logged and the result is False.
    ''' </summary>
    Private Function fnValidar() As Boolean
        Try
            Dim Correcto As Boolean = True

            ErrorP.SetError(cmbArea, "")
            ErrorP.SetError(txtArticuloFinal, "")
            ErrorP.SetError(txtMateriaPrima, "")
            ErrorP.SetError(txtTotalArticuloFinal, "")
            ErrorP.SetError(txtTotalMateriaPrima, "")
            ErrorP.SetError(grdCompuestos, "")

            ' SelectedValue is an Object, compared by late binding; a value below 1 means no
            ' usable area is selected.
            If cmbArea.SelectedValue < 1 Then
                Correcto = False
                ErrorP.SetError(cmbArea, "SELECCIONE UN ÁREA CORRECTA")
            End If

            ' Both the ID box and the visible name must be filled. The ID is written together with
            ' the name when an article is picked through ClassBusquedas.MuestraInventario, while
            ' the name box alone can hold typed search text.
            If txtIDArticuloFinal.Text.Length = 0 Then
                Correcto = False
                ErrorP.SetError(txtArticuloFinal, "EL ID DEL ARTÍCULO FINAL ES INCORRECTO")
            End If

            If txtIDMateriaPrima.Text.Length = 0 And chkProduccion.Checked = False Then
                Correcto = False
                ErrorP.SetError(txtMateriaPrima, "EL ID DE LA MATERIA PRIMA ES INCORRECTO")
            End If

            If txtArticuloFinal.Text.Length = 0 Then
                Correcto = False
                ErrorP.SetError(txtArticuloFinal, "EL ARTÍCULO FINAL ES INCORRECTO")
            End If

            If txtMateriaPrima.Text.Length = 0 And chkProduccion.Checked = False Then
                Correcto = False
                ErrorP.SetError(txtMateriaPrima, "LA MATERIA PRIMA ES INCORRECTA")
            End If

            ' Only an exact zero fails here. The text is parsed with the current culture.
            If Decimal.Parse(txtTotalArticuloFinal.Text) = 0 Then
                Correcto = False
                ErrorP.SetError(txtTotalArticuloFinal, "EL TOTAL DEBE SER MAYOR A CERO")
            End If

            If Decimal.Parse(txtTotalMateriaPrima.Text) = 0 And chkProduccion.Checked = False Then
                Correcto = False
                ErrorP.SetError(txtTotalMateriaPrima, "EL TOTAL DEBE SER MAYOR A CERO")
            End If

            ' A blank CANTIDAD cell is written back as "0.0000", so the numeric comparison that
            ' follows does not fail; that row is then reported as needing a quantity above zero.
            ' In production mode the grid is disabled and its table was cleared, so this loop
            ' normally has no rows.
            For i = 0 To grdCompuestos.RowCount - 1
                If grdCompuestos.Rows(i).Cells("CANTIDAD").Value.ToString = "" Then grdCompuestos.Rows(i).Cells("CANTIDAD").Value = "0.0000"
                If grdCompuestos.Rows(i).Cells("CANTIDAD").Value <= 0 Then
                    Correcto = False
                    ErrorP.SetError(grdCompuestos, "LA CANTIDAD DE TODOS LOS COMPUESTOS DEBEN SER MAYOR A CERO")
                End If
            Next

            Return Correcto
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "fnValidar")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks quantities against per-area maximums and recipe tolerances. A False result does not
    ''' block the save; it makes TSInsertar_Click ask for an authorization instead. A maximum of 0
    ''' or blank means no limit. Errors are logged and treated as exceeding the limits.
    ''' </summary>
    Private Function fnValidarMaximos() As Boolean
        Try
            Dim Correcto As Boolean = True
            Dim MaximoArticuloFinal As Decimal
            Dim MaximoMateriaPrima As Decimal
            Dim CantidadMateriaPrimaDetalle As Decimal

            ErrorP.SetError(cmbArea, "")
            ErrorP.SetError(txtArticuloFinal, "")
            ErrorP.SetError(txtMateriaPrima, "")
            ErrorP.SetError(txtTotalArticuloFinal, "")
            ErrorP.SetError(txtTotalMateriaPrima, "")
            ErrorP.SetError(grdCompuestos, "")

            If Decimal.Parse(txtTotalArticuloFinal.Text) > 0 Then
                ' A blank maximum becomes 0, and the "MaximoArticuloFinal > 0" condition then
                ' turns the check off. Example: with a total of 12 and a maximum of 10 the check
                ' fails; with a maximum of 0 any total passes.
                MaximoArticuloFinal = IIf(txtMaximoArticuloFinal.Text = "", 0, txtMaximoArticuloFinal.Text)
                If Decimal.Parse(txtTotalArticuloFinal.Text) > MaximoArticuloFinal And MaximoArticuloFinal > 0 Then
                    Correcto = False
                    ErrorP.SetError(txtTotalArticuloFinal, "EL TOTAL SE ENCUENTRA FUERA DE TU MÁXIMO")
                End If
            End If

            ' Same rule for the raw material, which production mode does not use.
            If Decimal.Parse(txtTotalMateriaPrima.Text) > 0 And chkProduccion.Checked = False Then
                MaximoMateriaPrima = IIf(txtMaximoMateriaPrima.Text = "", 0, txtMaximoMateriaPrima.Text)
                If Decimal.Parse(txtTotalMateriaPrima.Text) > MaximoMateriaPrima And MaximoMateriaPrima > 0 Then
                    Correcto = False
                    ErrorP.SetError(txtTotalMateriaPrima, "EL TOTAL SE ENCUENTRA FUERA DE TU MAXIMO")
                End If
            End If

            ' Only rows with a positive quantity and a positive PORCCONVPORCOMP tolerance are
            ' checked. The ceiling is the recipe quantity CANTIDADCOMP times the final total, plus
            ' that percentage of itself.
            For i = 0 To grdCompuestos.RowCount - 1
                If grdCompuestos.Rows(i).Cells("CANTIDAD").Value.ToString = "" Then grdCompuestos.Rows(i).Cells("CANTIDAD").Value = "0.0000"
                If grdCompuestos.Rows(i).Cells("CANTIDAD").Value > 0 Then
                    If grdCompuestos.Rows(i).Cells("PORCCONVPORCOMP").Value > 0 Then
                        CantidadMateriaPrimaDetalle = Decimal.Parse(grdCompuestos.Rows(i).Cells("CANTIDADCOMP").Value) * Decimal.Parse(txtTotalArticuloFinal.Text)
                        ' Example: CANTIDADCOMP 0.5 and final total 10 give a base of 5. A
                        ' tolerance of 20 raises the limit to 5 + 0.2 × 5 = 6, so a CANTIDAD of
                        ' 6.5 fails. MaximoMateriaPrima is reused here as the row ceiling.
                        MaximoMateriaPrima = CantidadMateriaPrimaDetalle + ((grdCompuestos.Rows(i).Cells("PORCCONVPORCOMP").Value / 100) * CantidadMateriaPrimaDetalle)
                        If Decimal.Parse(grdCompuestos.Rows(i).Cells("CANTIDAD").Value) > MaximoMateriaPrima Then
                            Correcto = False
                            ErrorP.SetError(grdCompuestos, "EL TOTAL DE AL MENOS UN DETALLE SE ENCUENTRA FUERA DE TUS MAXIMOS")
                        End If
                    End If
                End If
            Next

            Return Correcto
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "fnValidar")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens FormAutorizacionesSimples for the given permission and reads the outcome from the
    ''' global IDUsuarioConversionPorCompuesto, where 0 means nobody authorized. Declared without
    ''' As, so the Boolean result is returned as Object. Any database or other error returns False.
    ''' </summary>
    Private Function Autorizar(ByVal permiso As String)
        Try
            FormAutorizacionesSimples.opcion = permiso
            FormAutorizacionesSimples.ShowDialog()

            ' The dialog is expected to set this global. TSInsertar_Click zeroes it before the
            ' first authorization, so a user left over from an earlier save does not count.
            If ModuloVariablesGlobales.IDUsuarioConversionPorCompuesto = 0 Then
                Return False
            End If

            ' The lookup is used as a yes/no test on whether a row with valor = 1 exists. Only
            ' then must the authorizing user also pass huella.validarHuella for the current
            ' branch.
            If cnx.devolverRegistro(Me.Name, "select valor from configuracionesauditoria where configuracion='LECTOR_HUELLA_PLANTA' and valor=1;") Then
                If huella.validarHuella(ModuloVariablesGlobales.IDUsuarioConversionPorCompuesto, ModuloVariablesGlobales.IDSucursal) = False Then
                    Return False
                End If
            End If

            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "FormHojaCorte", "Autorizar")
            Return False
        Catch ex1 As Exception
            cnx.Log(ex1.Message, "FormHojaCorte", "Autorizar")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Conversion mode. Steps in order: one inventory movement header; an increase for the final
    ''' article; a detail row and a decrease for the chosen raw material; a detail row and a
    ''' decrease for each grid component; and finally a new unit price for the final article,
    ''' computed from the accumulated cost. Errors are logged and rethrown, so TSInsertar_Click
    ''' skips printing and clearing.
    ''' </summary>
    Private Sub sbConvertir(ByVal IDConversionPorCompuesto As Integer)
        Try
            Dim IDInventarioMovimiento As Integer
            Dim iCompra As Integer
            Dim TotalMovimientosInventario As Decimal = 0
            Dim TipoConversion As Integer = 0

            ' Movement type is the first tipomovimientoinventario row flagged conversion = 1.
            TipoConversion = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where conversion = 1 limit 1;")

            With Inventario
                .sDETALLES = "CONVERSION POR COMPUESTO"
                .iID_TIPOMOVIMIENTOINVENTARIO = TipoConversion
                .iID_SUCURSAL = cmbArea.SelectedValue
            End With
            ' The header is tied back to the conversion through the "CONVERSIONPORCOMPUESTO"
            ' source name and its ID. The returned movement ID is assigned to every component line
            ' in the loop below.
            IDInventarioMovimiento = Inventario.AltaMovimientoInventario("", "CONVERSIONPORCOMPUESTO", IDConversionPorCompuesto, "", 1, 0)

            ' Final-article line: iCONVERSION = 0, then the final article's stock is raised by the
            ' final total.
            With Inventario
                .iCONVERSION = 0
                .iID_ARTICULO = txtIDArticuloFinal.Text
                .dCANTIDAD = txtTotalArticuloFinal.Text
                .dCANTIDADTOTAL = txtTotalArticuloFinal.Text
                .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                .ActualizaAumentaInventario()
            End With

            ' The raw material goes into conversionporcompuestodetalle with ESMATERIAPRIMA = 1,
            ' which sets it apart from component rows written with 0. fnCantidadSql keeps the
            ' decimal separator a dot.
            cnx.manipuladorDatos(" insert into conversionporcompuestodetalle" & vbNewLine & _
                                            " set ID_SUCURSAL = " & cmbArea.SelectedValue & ", " & vbNewLine & _
                                            " ID_CONVERSIONPORCOMPUESTO = " & IDConversionPorCompuesto & ", " & vbNewLine & _
                                            " ID_ARTICULOCOMPUESTO =" & txtIDMateriaPrima.Text & ", " & vbNewLine & _
                                            " CANTIDAD = " & fnCantidadSql(txtTotalMateriaPrima.Text) & ", " & vbNewLine & _
                                            " FECHAALTA = now(), " & vbNewLine & _
                                            " STATUS = 1, " & vbNewLine & _
                                            " ESMATERIAPRIMA = 1 " & vbNewLine & _
                                            ";", False)

            ' Raw-material line: iCONVERSION = 1 and the True argument, then the raw material's
            ' stock is lowered by TotalMateriaPrima.
            With Inventario
                .iCONVERSION = 1
                .iID_ARTICULO = txtIDMateriaPrima.Text
                .dCANTIDAD = txtTotalMateriaPrima.Text
                .dCANTIDADTOTAL = txtTotalMateriaPrima.Text
                .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                .ActualizaDisminuyeInventario()
            End With

            ' Cost of everything consumed, starting with the raw material. txtPrecioMateriaPrima
            ' is filled by sbObtenerCosto; for example, a price of 40 and a quantity of 5 add 200.
            TotalMovimientosInventario += CDbl(txtPrecioMateriaPrima.Text) * CDbl(txtTotalMateriaPrima.Text)

            ' Each grid row becomes a detail row with ESMATERIAPRIMA = 0 and a stock decrease, and
            ' it adds COSTO × CANTIDAD to the running cost. fnValidar has already required every
            ' CANTIDAD to be above zero.
            For Each Fila As DataGridViewRow In grdCompuestos.Rows

                'alta detalles conversion por compuesto------------------------------------------------------------------
                cnx.manipuladorDatos(" insert into conversionporcompuestodetalle" & vbNewLine & _
                                            " set ID_SUCURSAL = " & cmbArea.SelectedValue & ", " & vbNewLine & _
                                            " ID_CONVERSIONPORCOMPUESTO = " & IDConversionPorCompuesto & ", " & vbNewLine & _
                                            " ID_ARTICULOCOMPUESTO =" & Fila.Cells("ID_ARTICULO").Value & ", " & vbNewLine & _
                                            " CANTIDAD = " & fnCantidadSql(Fila.Cells("CANTIDAD").Value) & ", " & vbNewLine & _
                                            " FECHAALTA = now(), " & vbNewLine & _
                                            " STATUS = 1, " & vbNewLine & _
                                            " ESMATERIAPRIMA = 0 " & vbNewLine & _
                                            ";", False)
                'fin detalles de factura--------------------------------------------------------------------------------
                TotalMovimientosInventario += Fila.Cells("COSTO").Value * Fila.Cells("CANTIDAD").Value

                ' All line properties are reassigned for each row because Inventario keeps the
                ' previous line's values.
                With Inventario
                    .iID_INVENTARIOMOVIMIENTO = IDInventarioMovimiento
                    .iID_COMPRAPRECIOARTICULO = iCompra
                    .dPRECIOUNITARIO = Fila.Cells("COSTO").Value
                    .iID_INVENTARIOMOVIMIENTO = IDInventarioMovimiento
                    .iCONVERSION = 1 'AGREGAR EN EL DETALLE INVENTARIO = 1 SI NO BAJA EL INVENTARIO
                    .iID_ARTICULO = Fila.Cells("ID_ARTICULO").Value
                    .dCANTIDAD = Fila.Cells("CANTIDAD").Value
                    .dCANTIDADTOTAL = .dCANTIDAD
                    .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                    .ActualizaDisminuyeInventario()
                End With
            Next

            ' Unit cost of the final article is the total cost divided by the final quantity.
            ' Example: raw material 200 plus components 30 gives 230; for a final total of 10 the
            ' price is 23. A zero final total cannot reach this line because fnValidar rejects it.
            compra.dPRECIOUNITARIO = Convert.ToDouble(TotalMovimientosInventario) / CDbl(txtTotalArticuloFinal.Text)
            compra.dCANTIDADTOTAL = txtTotalArticuloFinal.Text
            compra.iID_SUCURSAL = cmbArea.SelectedValue
            compra.iID_ARTICULO = txtIDArticuloFinal.Text
            ' The second argument is 2 for a composite final article and 1 otherwise. That is the
            ' same split as the STATUS 2 and STATUS 1 prices that sbObtenerCosto and the cost
            ' queries read.
            If lblCompuestoArticuloFinal.Text = "1" Then
                iCompra = compra.AltaPrecioArticulo("", 2)
            Else
                iCompra = compra.AltaPrecioArticulo("", 1)
            End If
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "sbConvertir")
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Production mode. There is no raw material: the components are read from the final article's
    ''' active recipe in compuestodetalle and scaled by the final total. Otherwise the order matches
    ''' sbConvertir: header, final-article increase, component decreases, then a new unit price.
    ''' Errors are logged and rethrown.
    ''' </summary>
    Private Sub sbProducir(ByVal IDConversionPorCompuesto As Integer)
        Try
            Dim Detalle As New DataTable
            Dim IDInventarioMovimiento As Integer
            Dim iCompra As Integer
            Dim TotalMovimientosInventario As Decimal = 0
            Dim TipoProduccion As Integer = 0

            ' Movement type is the first tipomovimientoinventario row flagged produccion = 1.
            TipoProduccion = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where produccion = 1 limit 1;")

            With Inventario
                .sDETALLES = "PRODUCCION POR COMPUESTO"
                .iID_TIPOMOVIMIENTOINVENTARIO = TipoProduccion
                .iID_SUCURSAL = cmbArea.SelectedValue
            End With
            IDInventarioMovimiento = Inventario.AltaMovimientoInventario("", "CONVERSIONPORCOMPUESTO", IDConversionPorCompuesto, "", 1, 0)

            ' iPRODUCCION = 1 applies only to the final-article line. It is set back to 0 for each
            ' component line, because Inventario keeps the value between calls.
            With Inventario
                .iPRODUCCION = 1
                .iCONVERSION = 0
                .iID_ARTICULO = txtIDArticuloFinal.Text
                .dCANTIDAD = txtTotalArticuloFinal.Text
                .dCANTIDADTOTAL = txtTotalArticuloFinal.Text
                .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                .ActualizaAumentaInventario()
            End With

            ' One row per active recipe line of the final article. COSTO is the latest nonzero
            ' compraprecioarticulo price: STATUS 1 prices (cpa1) for simple articles and STATUS 2
            ' prices (cpa2) for composite ones. The inner MAX(FECHAALTA) subquery picks the newest
            ' price date per article.
            Detalle = cnx.DataTable("SELECT c.ID_ARTICULO, a.NOMBRE, u.UNIDAD, c.CANTIDAD, IF(a.COMPUESTO = 0,cpa1.costo,cpa2.costo) COSTO, a.COMPUESTO" & vbNewLine & _
                                    "FROM compuestodetalle c" & vbNewLine & _
                                    "INNER JOIN articulo a on a.ID_ARTICULO = c.ID_ARTICULO" & vbNewLine & _
                                    "INNER JOIN unidad u on u.ID_UNIDAD = a.ID_UNIDAD" & vbNewLine & _
                                    "LEFT JOIN (SELECT cpa.ID_ARTICULO, IF(cpa.preciounitario IS NULL, 0, cpa.preciounitario) AS costo, cpa.FECHAALTA ULTIMAFECHA" & vbNewLine & _
                                    "			FROM compraprecioarticulo cpa" & vbNewLine & _
                                    "			INNER JOIN (SELECT ID_ARTICULO, MAX(FECHAALTA) FECHAALTA" & vbNewLine & _
                                    "                FROM compraprecioarticulo" & vbNewLine & _
                                    "                WHERE STATUS = 1 And preciounitario <> 0" & vbNewLine & _
                                    "						GROUP BY ID_ARTICULO) T ON T.ID_ARTICULO = cpa.ID_ARTICULO AND T.FECHAALTA = cpa.FECHAALTA" & vbNewLine & _
                                    "			WHERE cpa.STATUS = 1 AND cpa.preciounitario <> 0) cpa1 ON cpa1.ID_ARTICULO = c.ID_ARTICULO" & vbNewLine & _
                                    "LEFT JOIN (SELECT cpa.ID_ARTICULO, IF(cpa.preciounitario IS NULL, 0, cpa.preciounitario) AS costo, cpa.FECHAALTA ULTIMAFECHA" & vbNewLine & _
                                    "			FROM compraprecioarticulo cpa" & vbNewLine & _
                                    "			INNER JOIN (SELECT ID_ARTICULO, MAX(FECHAALTA) FECHAALTA" & vbNewLine & _
                                    "                FROM compraprecioarticulo" & vbNewLine & _
                                    "                WHERE STATUS = 2 And preciounitario <> 0" & vbNewLine & _
                                    "						GROUP BY ID_ARTICULO) T ON T.ID_ARTICULO = cpa.ID_ARTICULO AND T.FECHAALTA = cpa.FECHAALTA" & vbNewLine & _
                                    "			WHERE cpa.STATUS = 2 AND cpa.preciounitario <> 0) cpa2 ON cpa2.ID_ARTICULO = c.ID_ARTICULO" & vbNewLine & _
                                    "WHERE c.ID_ARTICULOCOMPUESTO = " & txtIDArticuloFinal.Text & " AND c.STATUS = 1;")

            ' Each recipe line is scaled by the final total. Example: 0.25 per unit with a final
            ' total of 8 gives 2, which is written to the detail, deducted from stock and costed
            ' as COSTO × 2.
            For Each Fila As DataRow In Detalle.Rows

                'alta detalles conversion por compuesto------------------------------------------------------------------
                cnx.manipuladorDatos(" insert into conversionporcompuestodetalle" & vbNewLine & _
                                            " set ID_SUCURSAL = " & cmbArea.SelectedValue & ", " & vbNewLine & _
                                            " ID_CONVERSIONPORCOMPUESTO = " & IDConversionPorCompuesto & ", " & vbNewLine & _
                                            " ID_ARTICULOCOMPUESTO =" & Fila.Item("ID_ARTICULO") & ", " & vbNewLine & _
                                            " CANTIDAD = " & fnCantidadSql(Fila.Item("CANTIDAD") * txtTotalArticuloFinal.Text) & ", " & vbNewLine & _
                                            " FECHAALTA = now(), " & vbNewLine & _
                                            " STATUS = 1, " & vbNewLine & _
                                            " ESMATERIAPRIMA = 0 " & vbNewLine & _
                                            ";", False)
                'fin detalles de factura--------------------------------------------------------------------------------
                TotalMovimientosInventario += Fila.Item("COSTO") * Fila.Item("CANTIDAD") * txtTotalArticuloFinal.Text

                With Inventario
                    .iID_INVENTARIOMOVIMIENTO = IDInventarioMovimiento
                    .iID_COMPRAPRECIOARTICULO = iCompra
                    .dPRECIOUNITARIO = Fila.Item("COSTO")
                    .iID_INVENTARIOMOVIMIENTO = IDInventarioMovimiento
                    .iPRODUCCION = 0
                    .iCONVERSION = 1 'AGREGAR EN EL DETALLE INVENTARIO = 1 SI NO BAJA EL INVENTARIO
                    .iID_ARTICULO = Fila.Item("ID_ARTICULO")
                    .dCANTIDAD = Fila.Item("CANTIDAD") * txtTotalArticuloFinal.Text
                    .dCANTIDADTOTAL = .dCANTIDAD
                    .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                    .ActualizaDisminuyeInventario()
                End With
            Next

            ' Same unit-cost rule as in sbConvertir: the accumulated recipe cost divided by the
            ' final quantity.
            compra.dPRECIOUNITARIO = Convert.ToDouble(TotalMovimientosInventario) / CDbl(txtTotalArticuloFinal.Text)
            compra.dCANTIDADTOTAL = txtTotalArticuloFinal.Text
            compra.iID_SUCURSAL = cmbArea.SelectedValue
            compra.iID_ARTICULO = txtIDArticuloFinal.Text
            If lblCompuestoArticuloFinal.Text = "1" Then
                iCompra = compra.AltaPrecioArticulo("", 2)
            Else
                iCompra = compra.AltaPrecioArticulo("", 1)
            End If
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "sbProducir")
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Fills the typed DSConversionPorCompuesto tables DTConversionPorCompuesto and
    ''' DTConversionPorCompuestoDetalle, binds them to CRTicketConversionPorCompuesto and prints to
    ''' the printer returned by funciones.selecImpresora. Returns True only when a printer name was
    ''' obtained. Any error returns False without logging, and TSInsertar_Click does not check the
    ''' result, so the saved conversion stands either way.
    ''' </summary>
    Private Function ImprimitTicket(ByVal IDConversionPorCompuesto As Integer, ByVal ID_Sucursal As Integer)
        Dim dSet As New DSConversionPorCompuesto
        Dim cadImpresion As String = ""

        Try
            'Paso 1:Llenar el DataSet con el DataAdapter
            cnx.DataAdapter("SELECT c.ID_CONVERSIONPORCOMPUESTO, c.ID_SUCURSAL, c.ID_ARTICULOFINAL, c.CANTIDAD, c.ID_USUARIO, c.ID_USUARIOSUCURSAL," & vbNewLine & _
                            "DATE(c.FECHAALTA) FECHAALTA, c.ACTUALIZACION, c.STATUS, c.PRODUCCION, a.NOMBRE ARTICULO, CONCAT(u.NOMBRE,' ',u.APELLIDO) USUARIO," & vbNewLine & _
                            "s.NOMBRE SUCURSAL" & vbNewLine & _
                            "FROM conversionporcompuesto c" & vbNewLine & _
                            "INNER JOIN articulo a ON a.ID_ARTICULO = c.ID_ARTICULOFINAL" & vbNewLine & _
                            "INNER JOIN usuario u on u.ID_USUARIO = c.ID_USUARIO" & vbNewLine & _
                            "INNER JOIN sucursal s on s.ID_SUCURSAL = c.ID_SUCURSAL " & vbNewLine & _
                            "WHERE c.ID_CONVERSIONPORCOMPUESTO = " & IDConversionPorCompuesto & " AND c.ID_SUCURSAL = " & ID_Sucursal & " limit 1;").Fill(dSet, "DTConversionPorCompuesto")

            ' The detail rows are joined on both the conversion ID and the branch, matching how
            ' sbConvertir and sbProducir write them.
            cnx.DataAdapter("SELECT cd.ID_CONVERSIONPORCOMPUESTODETALLE,cd.ID_SUCURSAL,cd.ID_CONVERSIONPORCOMPUESTO,cd.ID_ARTICULOCOMPUESTO,cd.CANTIDAD," & vbNewLine & _
                            "DATE(cd.FECHAALTA) FECHAALTA, cd.ACTUALIZACION, cd.STATUS, cd.ESMATERIAPRIMA, a.NOMBRE ARTICULO" & vbNewLine & _
                            "FROM conversionporcompuesto c" & vbNewLine & _
                            "INNER JOIN conversionporcompuestodetalle cd ON cd.ID_CONVERSIONPORCOMPUESTO = c.ID_CONVERSIONPORCOMPUESTO AND cd.ID_SUCURSAL = c.ID_SUCURSAL" & vbNewLine & _
                            "INNER JOIN articulo a ON a.ID_ARTICULO = cd.ID_ARTICULOCOMPUESTO" & vbNewLine & _
                            "WHERE c.ID_CONVERSIONPORCOMPUESTO = " & IDConversionPorCompuesto & " AND c.ID_SUCURSAL = " & ID_Sucursal & ";").Fill(dSet, "DTConversionPorCompuestoDetalle")

            Dim reporte As New CRTicketConversionPorCompuesto

            reporte.SetDataSource(dSet)
            FormReporte.CrystalReportViewer1.ReportSource = reporte

            cadImpresion = funciones.selecImpresora(Nothing)

            ' A blank printer name skips printing; branch 16 gets two copies and every other
            ' branch gets one.
            If Trim(cadImpresion).Length > 0 Then
                reporte.PrintOptions.PrinterName = cadImpresion
                If ID_Sucursal = 16 Then
                    reporte.PrintToPrinter(1, False, 0, 0)
                    reporte.PrintToPrinter(1, False, 0, 0)
                Else
                    reporte.PrintToPrinter(1, False, 0, 0)
                End If

            End If

            reporte.Refresh()
            reporte.Dispose()
            dSet.Dispose()
            reporte.Close()

            If Trim(cadImpresion).Length > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As MySql.Data.MySqlClient.MySqlException

            Return False
        Catch ex2 As Exception

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Public. After a final article is chosen, reads its COMPUESTO flag and its MAXIMO for the
    ''' selected area. In conversion mode it also loads the component grid: CANTIDAD starts at
    ''' '0.0000' for the user to fill, and the recipe quantity CANTIDADCOMP and tolerance
    ''' PORCCONVPORCOMP are loaded for fnValidarMaximos. An empty ID only empties the components and
    ''' returns focus to the name box.
    ''' </summary>
    Public Sub sbObtenerDetalle()
        Try
            If txtIDArticuloFinal.Text.Length > 0 Then
                lblCompuestoArticuloFinal.Text = cnx.DevolverCAMPO(Me.Name, "SELECT COMPUESTO FROM ARTICULO WHERE ID_ARTICULO = " & txtIDArticuloFinal.Text & ";")
                txtMaximoArticuloFinal.Text = cnx.DevolverCAMPO(Me.Name, "SELECT MAXIMO FROM inventario WHERE ID_ARTICULO = " & txtIDArticuloFinal.Text & " AND ID_SUCURSAL = " & cmbArea.SelectedValue & " AND STATUS = 1 LIMIT 1;")

                If chkProduccion.Checked = True Then
                    txtTotalArticuloFinal.Focus()
                Else
                    ' Assigning a new table replaces the object held in dtCompuestos, so later
                    ' Clear calls act on this table. COSTO uses the same latest-price rule as
                    ' sbProducir.
                    dtCompuestos = cnx.DataTable("SELECT c.ID_ARTICULO, a.NOMBRE, u.UNIDAD, '0.0000' AS CANTIDAD, IF(a.COMPUESTO = 0,cpa1.costo,cpa2.costo) COSTO, a.COMPUESTO, c.PORCCONVPORCOMP, c.CANTIDAD AS CANTIDADCOMP" & vbNewLine & _
                                        "FROM compuestodetalle c" & vbNewLine & _
                                        "INNER JOIN articulo a on a.ID_ARTICULO = c.ID_ARTICULO" & vbNewLine & _
                                        "INNER JOIN unidad u on u.ID_UNIDAD = a.ID_UNIDAD" & vbNewLine & _
                                        "LEFT JOIN (SELECT cpa.ID_ARTICULO, IF(cpa.preciounitario IS NULL, 0, cpa.preciounitario) AS costo, cpa.FECHAALTA ULTIMAFECHA" & vbNewLine & _
                                        "			FROM compraprecioarticulo cpa" & vbNewLine & _
                                        "			INNER JOIN (SELECT ID_ARTICULO, MAX(FECHAALTA) FECHAALTA" & vbNewLine & _
                                        "                FROM compraprecioarticulo" & vbNewLine & _
                                        "                WHERE STATUS = 1 And preciounitario <> 0" & vbNewLine & _
                                        "						GROUP BY ID_ARTICULO) T ON T.ID_ARTICULO = cpa.ID_ARTICULO AND T.FECHAALTA = cpa.FECHAALTA" & vbNewLine & _
                                        "			WHERE cpa.STATUS = 1 AND cpa.preciounitario <> 0) cpa1 ON cpa1.ID_ARTICULO = c.ID_ARTICULO" & vbNewLine & _
                                        "LEFT JOIN (SELECT cpa.ID_ARTICULO, IF(cpa.preciounitario IS NULL, 0, cpa.preciounitario) AS costo, cpa.FECHAALTA ULTIMAFECHA" & vbNewLine & _
                                        "			FROM compraprecioarticulo cpa" & vbNewLine & _
                                        "			INNER JOIN (SELECT ID_ARTICULO, MAX(FECHAALTA) FECHAALTA" & vbNewLine & _
                                        "                FROM compraprecioarticulo" & vbNewLine & _
                                        "                WHERE STATUS = 2 And preciounitario <> 0" & vbNewLine & _
                                        "						GROUP BY ID_ARTICULO) T ON T.ID_ARTICULO = cpa.ID_ARTICULO AND T.FECHAALTA = cpa.FECHAALTA" & vbNewLine & _
                                        "			WHERE cpa.STATUS = 2 AND cpa.preciounitario <> 0) cpa2 ON cpa2.ID_ARTICULO = c.ID_ARTICULO" & vbNewLine & _
                                        "WHERE c.ID_ARTICULOCOMPUESTO = " & txtIDArticuloFinal.Text & " AND c.STATUS = 1;")

                    ' The raw material is cleared because its search list is filtered by the final
                    ' article ID.
                    txtMateriaPrima.Text = ""
                    txtIDMateriaPrima.Text = ""
                    grdCompuestos.DataSource = dtCompuestos
                    txtTotalArticuloFinal.Focus()
                End If
            Else
                dtCompuestos.Clear()
                txtArticuloFinal.Focus()
            End If
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "sbObtenerDetalle")
        End Try
    End Sub

    ''' <summary>
    ''' Public. Sets txtPrecioMateriaPrima to the newest nonzero compraprecioarticulo price: STATUS
    ''' 2 when the article is composite, STATUS 1 otherwise. sbConvertir multiplies that price by
    ''' the raw-material total. Also fills the raw material's composite flag and its MAXIMO for the
    ''' area. The MAXIMO lookup reads txtIDMateriaPrima, which holds the same ID when this is called
    ''' from the raw-material search button.
    ''' </summary>
    Public Sub sbObtenerCosto(ByVal ID_ARTICULO As Integer)
        Try
            If cnx.DevolverCAMPO(Me.Name, "select compuesto from articulo where id_articulo = " & ID_ARTICULO & "; ") = 1 Then
                txtPrecioMateriaPrima.Text = cnx.DevolverCAMPO(Me.Name, "select  if(preciounitario is null, 0, preciounitario) as costo from compraprecioarticulo cpa where cpa.id_articulo = " & ID_ARTICULO & "    " & _
                                                                  " and status = 2 AND preciounitario <> 0 order by fechaalta desc limit 1;")
            Else
                txtPrecioMateriaPrima.Text = cnx.DevolverCAMPO(Me.Name, "select  if(preciounitario is null, 0, preciounitario) as costo from compraprecioarticulo cpa where cpa.id_articulo = " & ID_ARTICULO & "    " & _
                                                                  " and status = 1 AND preciounitario <> 0 order by fechaalta desc limit 1;")
            End If

            lblCompuestoMateriaPrima.Text = cnx.DevolverCAMPO(Me.Name, "SELECT COMPUESTO FROM ARTICULO WHERE ID_ARTICULO = " & ID_ARTICULO & ";")
            txtMaximoMateriaPrima.Text = cnx.DevolverCAMPO(Me.Name, "SELECT MAXIMO FROM inventario WHERE ID_ARTICULO = " & txtIDMateriaPrima.Text & " AND ID_SUCURSAL = " & cmbArea.SelectedValue & " AND STATUS = 1 LIMIT 1;")

            txtTotalMateriaPrima.Focus()
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "sbObtenerCosto")
        End Try
    End Sub

    ''' <summary>
    ''' Save path. It checks inventory capture, validates the fields, checks maximums (asking for
    ''' authorization when they are exceeded) and shows a summary for confirmation. After a final
    ''' yes/no, with an extra authorization for MERMA articles, it inserts the header, posts the
    ''' inventory, prints, and resets the form. Any failure is logged and leaves the form as it is.
    ''' </summary>
    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        Try
            Dim mensaje As String = ""
            Dim detalle As String = ""
            Dim iID_CONVERSIONPORCOMPUESTO As Integer

            ' Stops unless fnInventarioCapturado accepts the selected area.
            If Inventario.fnInventarioCapturado(Me.Name, cmbArea.SelectedValue, cmbArea.Text) = False Then
                Exit Sub
            End If

            If fnValidar() = False Then Exit Sub

            ' Zeroed before any authorization, so the header's ID_USUARIOMAXIMO stays 0 unless
            ' someone authorizes during this save.
            ModuloVariablesGlobales.IDUsuarioConversionPorCompuesto = 0

            ' Exceeding a maximum does not reject the save; it requires a successful authorization
            ' under the CONVERSIONPORCOMPUESTOS permission.
            If fnValidarMaximos() = False Then
                If Not Autorizar("CONVERSIONPORCOMPUESTOS") Then Exit Sub
            End If

            ' Builds the component summary shown in conversion mode; production mode shows only
            ' the final article.
            If grdCompuestos.RowCount > 0 Then detalle = "DETALLE:" & vbNewLine

            For i = 0 To grdCompuestos.RowCount - 1
                detalle &= grdCompuestos.Rows(i).Cells("NOMBRE").Value & " CANT: " & grdCompuestos.Rows(i).Cells("CANTIDAD").Value & vbNewLine
            Next

            If chkProduccion.Checked = True Then
                mensaje = "ARTICULO FINAL: " & txtArticuloFinal.Text & " CANT: " & txtTotalArticuloFinal.Text & vbNewLine & vbNewLine & "¿ESTA SEGURO QUE TODO ES CORRECTO?"
            Else
                mensaje = "ARTICULO FINAL: " & txtArticuloFinal.Text & " CANT: " & txtTotalArticuloFinal.Text & vbNewLine & _
                    "MATERIA PRIMA: " & txtMateriaPrima.Text & " CANT: " & txtTotalMateriaPrima.Text & vbNewLine & vbNewLine & detalle & vbNewLine & vbNewLine & "¿ESTA SEGURO QUE TODO ES CORRECTO?"
            End If

            ' Confirmation dialog built with the message, the value 10000 and a title; the save
            ' continues only when bValor is True.
            Dim msg As New formMsgValidar(mensaje, 10000, "VERIFIQUE QUE LOS DATOS SEAN CORRECTOS:")
            msg.ShowDialog()

            If msg.bValor = False Then Exit Sub

            If funciones.MensajeRespuesta("¿Desea guardar la conversión por compuesto?") = MsgBoxResult.Ok Then

                ' A final article whose name contains MERMA needs an authorization even when the
                ' maximums passed. A second authorization overwrites the global user, so the
                ' header records the last authorizer.
                If txtArticuloFinal.Text.Contains("MERMA") Then
                    If ShowMessage.ShowMsg("Para guardar una conversión de MERMA es necesario una autorización", "¿Desea autorizar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button2, "PURO POLLO") = Windows.Forms.DialogResult.Yes Then
                        If Not Autorizar("CONVERSIONPORCOMPUESTOS") Then Exit Sub
                    Else
                        Exit Sub
                    End If
                End If

                ' With True, manipuladorDatos returns the new header ID, which the inventory steps
                ' and the ticket use. The Boolean concatenates as True or False, which MySQL reads
                ' as 1 or 0.
                iID_CONVERSIONPORCOMPUESTO = cnx.manipuladorDatos("insert into conversionporcompuesto set " & _
                            " ID_SUCURSAL = " & cmbArea.SelectedValue & ", " & _
                            " ID_ARTICULOFINAL = " & txtIDArticuloFinal.Text & ", " & _
                            " CANTIDAD = " & fnCantidadSql(txtTotalArticuloFinal.Text) & ", " & _
                            " ID_USUARIO = " & ModuloVariablesGlobales.IDUsuario & ", " & _
                            " ID_USUARIOSUCURSAL = " & ModuloVariablesGlobales.IDUsuarioSucursal & ", " & _
                            " FECHAALTA = now()," & _
                            " STATUS = 1, " & _
                            " PRODUCCION = " & chkProduccion.Checked & ", " & _
                            " ID_USUARIOMAXIMO = " & ModuloVariablesGlobales.IDUsuarioConversionPorCompuesto & ";", True)

                ' The header already exists when these run. If they throw, the Catch below logs
                ' the error, and printing and clearing are skipped.
                If chkProduccion.Checked = False Then
                    sbConvertir(iID_CONVERSIONPORCOMPUESTO)
                Else
                    sbProducir(iID_CONVERSIONPORCOMPUESTO)
                End If

                Me.ImprimitTicket(iID_CONVERSIONPORCOMPUESTO, cmbArea.SelectedValue)
                ShowMessage.ShowMsg("Conversión Por Compuesto Exitosa", ShowMsgImage.Info)
                ' After a save, clears the fields and leaves production mode. Unchecking raises
                ' CheckedChanged, which clears again and re-enables the raw-material controls.
                sbLimpiar()
                chkProduccion.Checked = False
                EsProduccion = False
            End If
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "TSInsertar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Creates both search helpers, each bound to its text box and drop-down grid, with a list
    ''' height of 400, default column 1 and Forma values 85 and 86. It then applies alternating row
    ''' colors to the component grid.
    ''' </summary>
    Private Sub FormConversionPorCompuesto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'CARGANDO EL COMPONENTE DE BÚSQUEDA
            mClassArticuloFinal = New BusquedaGrid

            With mClassArticuloFinal
                .Iniciar(txtArticuloFinal, grdBusquedaCodigoArticuloFinal)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 85
            End With

            mClassArticuloMateriaPrima = New BusquedaGrid

            With mClassArticuloMateriaPrima
                .Iniciar(txtMateriaPrima, grdBusquedaCodigoArticuloMateriaPrima)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 86
            End With

            funciones.AlternarColoresGrid(grdCompuestos)
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "FormConversionPorCompuesto_Load()")
        End Try
    End Sub

    ''' <summary>
    ''' Each text change re-queries articles for the area and mode whose name contains the text. The
    ''' text is escaped with MySqlHelper.EscapeString, and the list is shown with the ID column
    ''' hidden. Empty text clears both article sections and the components. Busqueda = True skips
    ''' one search; it is always reset at the end.
    ''' </summary>
    Private Sub txtArticuloFinal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArticuloFinal.TextChanged
        Try
            If txtArticuloFinal.Text.Length > 0 Then
                If Not Busqueda Then
                    With mClassArticuloFinal
                        If txtArticuloFinal.Text.Length > 0 Then
                            InventarioArtFinal.iID_SUCURSAL = cmbArea.SelectedValue
                            .LlenarGrid(InventarioArtFinal.DataArticuloConversionPorCompuesto(chkProduccion.Checked, " AND a.nombre like '%" & MySqlHelper.EscapeString(txtArticuloFinal.Text) & "%' "))
                            .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                            .showList()
                            .m_DataGridView.Columns(0).Visible = False
                        Else
                            Busqueda = True
                            txtIDArticuloFinal.Text = ""
                            txtTotalArticuloFinal.Text = "0.00"
                            txtIDArticuloFinal.Text = ""
                        End If
                    End With
                End If
            Else
                ' Setting txtMateriaPrima to "" raises its own TextChanged handler, which also
                ' resets the raw-material ID and total.
                txtArticuloFinal.Text = ""
                txtTotalArticuloFinal.Text = "0.00"
                txtIDArticuloFinal.Text = ""
                txtMateriaPrima.Text = ""
                txtIDMateriaPrima.Text = ""
                txtTotalMateriaPrima.Text = "0.00"
                dtCompuestos.Clear()
                grdCompuestos.DataSource = dtCompuestos
            End If
            Busqueda = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtArticuloFinal_TextChanged")
        Catch ex1 As Exception
            cnx.Log(ex1.Message, Me.Name, "txtArticuloFinal_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the MuestraInventario picker, which writes columns 0 and 1 into the ID and name boxes.
    ''' Conversion mode then loads the components through sbObtenerDetalle. Production mode only
    ''' reads the composite flag and maximum, because sbProducir reads the recipe at save time.
    ''' </summary>
    Private Sub btnBusquedaArticuloFinal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaArticuloFinal.Click
        Try
            'CARGANDO EL COMPONENTE DE BÚSQUEDA
            InventarioArtFinal.iID_SUCURSAL = cmbArea.SelectedValue
            ClassBusquedas.MuestraInventario(InventarioArtFinal.DataArticuloConversionPorCompuesto(chkProduccion.Checked, ""), txtIDArticuloFinal, txtArticuloFinal, 0, 1, Me, 5)

            If chkProduccion.Checked = False Then
                Me.sbObtenerDetalle()
            Else
                lblCompuestoArticuloFinal.Text = cnx.DevolverCAMPO(Me.Name, "SELECT COMPUESTO FROM ARTICULO WHERE ID_ARTICULO = " & txtIDArticuloFinal.Text & ";")
                txtMaximoArticuloFinal.Text = cnx.DevolverCAMPO(Me.Name, "SELECT MAXIMO FROM inventario WHERE ID_ARTICULO = " & txtIDArticuloFinal.Text & " AND ID_SUCURSAL = " & cmbArea.SelectedValue & " AND STATUS = 1 LIMIT 1;")
            End If

            txtTotalArticuloFinal.Focus()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticuloFinal_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticuloFinal_Click")
        End Try
    End Sub


    ''' <summary>
    ''' Same search pattern as the final article, but the list is filtered by the final article ID
    ''' through InventarioMatPrim.iID_ARTICULO, so the final article should be chosen first. Empty
    ''' text resets the raw-material ID and total.
    ''' </summary>
    Private Sub txtMateriaPrima_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMateriaPrima.TextChanged
        Try
            If txtMateriaPrima.Text.Length > 0 Then
                If Not Busqueda Then
                    With mClassArticuloMateriaPrima
                        If txtMateriaPrima.Text.Length > 0 Then
                            InventarioMatPrim.iID_SUCURSAL = cmbArea.SelectedValue
                            InventarioMatPrim.iID_ARTICULO = txtIDArticuloFinal.Text
                            .LlenarGrid(InventarioMatPrim.DataArticuloConversionPorCompuestoMateriaPrima(" AND a.nombre like '%" & MySqlHelper.EscapeString(txtMateriaPrima.Text) & "%' "))
                            .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                            .showList()
                            .m_DataGridView.Columns(0).Visible = False
                        Else
                            Busqueda = True
                            txtMateriaPrima.Text = ""
                            txtTotalMateriaPrima.Text = "0.00"
                            txtIDMateriaPrima.Text = ""
                        End If
                    End With
                End If
            Else
                txtMateriaPrima.Text = ""
                txtIDMateriaPrima.Text = ""
                txtTotalMateriaPrima.Text = "0.00"
            End If
            Busqueda = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtMateriaPrima_TextChanged")
        Catch ex1 As Exception
            cnx.Log(ex1.Message, Me.Name, "txtMateriaPrima_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the raw-material picker for the area and final article. When an ID comes back, loads
    ''' its price, flag and maximum through sbObtenerCosto.
    ''' </summary>
    Private Sub btnBusquedaMateriaPrima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaMateriaPrima.Click
        Try
            'CARGANDO EL COMPONENTE DE BÚSQUEDA
            InventarioMatPrim.iID_SUCURSAL = cmbArea.SelectedValue
            InventarioMatPrim.iID_ARTICULO = txtIDArticuloFinal.Text.Trim
            ClassBusquedas.MuestraInventario(InventarioMatPrim.DataArticuloConversionPorCompuestoMateriaPrima(""), txtIDMateriaPrima, txtMateriaPrima, 0, 1, Me, 5)

            If txtIDMateriaPrima.Text.Length > 0 Then
                sbObtenerCosto(txtIDMateriaPrima.Text)
                txtTotalMateriaPrima.Focus()
            End If
            txtTotalMateriaPrima.Focus()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBusquedaMateriaPrima_Click")
        Catch ex1 As Exception
            cnx.Log(ex1.Message, Me.Name, "btnBusquedaMateriaPrima_Click")
        End Try
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' CDec parses text with the current culture, and the invariant ToString always writes a dot.
    ''' Under a comma culture "12,5" becomes 12.5 and is sent to SQL as "12.5".
    ''' </summary>
    Private Function fnCantidadSql(ByVal valor As Object) As String
        Return CDec(valor).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Each key passes through funciones.TAB, SoloNumeros and SoloUnPunto. The last one gets the
    ''' box's current text, so it can see a point that is already there.
    ''' </summary>
    Private Sub txtTotalArticuloFinal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotalArticuloFinal.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtTotalArticuloFinal.Text, e)
    End Sub

    Private Sub txtTotalMateriaPrima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotalMateriaPrima.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtTotalMateriaPrima.Text, e)
    End Sub

    ''' <summary>
    ''' funciones.TAB is applied only once some search text exists.
    ''' </summary>
    Private Sub txtArticuloFinal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArticuloFinal.KeyPress
        If txtArticuloFinal.Text.Length > 0 Then
            funciones.TAB(e)
        End If
    End Sub

    Private Sub txtMateriaPrima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMateriaPrima.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Commits a pending cell edit as soon as the cell becomes dirty instead of waiting for the
    ''' cell to lose focus.
    ''' </summary>
    Private Sub grdBusquedaCodigoArticuloFinal_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdBusquedaCodigoArticuloFinal.CurrentCellDirtyStateChanged
        If grdBusquedaCodigoArticuloFinal.IsCurrentCellDirty Then
            grdBusquedaCodigoArticuloFinal.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub grdBusquedaCodigoArticuloMateriaPrima_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdBusquedaCodigoArticuloMateriaPrima.CurrentCellDirtyStateChanged
        If grdBusquedaCodigoArticuloMateriaPrima.IsCurrentCellDirty Then
            grdBusquedaCodigoArticuloMateriaPrima.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Typing while the search grid has focus keeps editing the search box: letters and digits are
    ''' appended, Backspace removes the last character and Space adds a blank. Each change raises
    ''' TextChanged, which refreshes the list.
    ''' </summary>
    Private Sub grdBusquedaCodigoArticuloFinal_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdBusquedaCodigoArticuloFinal.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticuloFinal.Text = txtArticuloFinal.Text & CStr(e.KeyChar)

            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtArticuloFinal.Text.Length > 0 Then
                    txtArticuloFinal.Text = Mid$(txtArticuloFinal.Text, 1, Len(txtArticuloFinal.Text) - 1)

                End If

            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtArticuloFinal.Text = txtArticuloFinal.Text & " "

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Same key forwarding for the raw-material search grid and its text box.
    ''' </summary>
    Private Sub grdBusquedaCodigoArticuloMateriaPrima_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdBusquedaCodigoArticuloMateriaPrima.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtMateriaPrima.Text = txtMateriaPrima.Text & CStr(e.KeyChar)

            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtMateriaPrima.Text.Length > 0 Then
                    txtMateriaPrima.Text = Mid$(txtMateriaPrima.Text, 1, Len(txtMateriaPrima.Text) - 1)

                End If

            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtMateriaPrima.Text = txtMateriaPrima.Text & " "

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Switching mode clears the form, because the final-article list depends on
    ''' chkProduccion.Checked. Production mode disables the raw-material box, its total, its search
    ''' button and the component grid, since sbProducir takes components from the recipe instead.
    ''' </summary>
    Private Sub chkProduccion_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProduccion.CheckedChanged
        Try
            sbLimpiar()

            If chkProduccion.Checked Then
                EsProduccion = True
                grdCompuestos.Enabled = False
                txtMateriaPrima.Enabled = False
                txtTotalMateriaPrima.Enabled = False
                btnBusquedaMateriaPrima.Enabled = False
            Else
                EsProduccion = False
                grdCompuestos.Enabled = True
                txtMateriaPrima.Enabled = True
                txtTotalMateriaPrima.Enabled = True
                btnBusquedaMateriaPrima.Enabled = True
            End If
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "chkProduccion_CheckedChanged")
        End Try
    End Sub

    Private Sub cmbArea_ValueMemberChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbArea.ValueMemberChanged, cmbArea.SelectionChangeCommitted
        Try
            ' Maximums and article lists depend on the area, so the form is cleared. This runs
            ' when the combo's ValueMember is set and when the user picks another area.
            sbLimpiar()
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "cmbArea_ValueMemberChanged")
        End Try
    End Sub
End Class
