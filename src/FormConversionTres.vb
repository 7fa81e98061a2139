' Records the conversion of one stocked article into derived articles for the selected area, then
' prints a ticket. Picking a base article fills the grid with its conversion targets, each
' followed by its linked articles, and cell edits recompute ratios, the total consumed and the
' waste percentage. Alta asks for two confirmations and writes a conversion header and one
' inventory movement. For each row it then decreases the base, prices the target and increases it,
' with Producir costing recipe-made targets through EsCompuesto, RecorrerCompuestos and
' TieneCompuesto. The shared Inventario and compra objects carry properties between calls, so each
' property must be set before the call that reads it.
Imports MySql.Data.MySqlClient
Public Class FormConversionTres
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim venta As New ClassVenta

    ''' <summary>
    ''' Inventario holds the current movement's properties (type, area, article, quantities, flags)
    ''' between calls. AltaMovimientoInventario, AltaDetallesMovimientoInventario and the inventory
    ''' update methods read whatever was last assigned, so the order of assignments in Alta and
    ''' Producir matters.
    ''' </summary>
    Dim Inventario As New ClassInventario
    ''' <summary>
    ''' compra carries price, quantity, area and article for AltaPrecioArticulo; Alta fills all four
    ''' before each call, so values from the previous row never leak into the next price record.
    ''' </summary>
    Dim compra As New ClassCompra
    ''' <summary>
    ''' Set to True when the name box is cleared from code, so the next TextChanged skips the
    ''' search; TextChanged puts it back to False at the end of every run.
    ''' </summary>
    Public Busqueda As Boolean = False
    ''' <summary>
    ''' Holds the direct conversion targets of the chosen base article; its ten columns are filled
    ''' by position, in the same order as the grid columns.
    ''' </summary>
    Dim ArticuloConversionTable As New DataTable("Articulo")
    ''' <summary>
    ''' Holds each direct target followed by its linked articles, in the order the grid shows them;
    ''' it shares the ten-column layout of ArticuloConversionTable.
    ''' </summary>
    Dim ArticuloConversionLigadoTable As New DataTable("Articulo")
    ''' <summary>
    ''' Read once, when the form object is built and before Load runs, so a change to this
    ''' configuration is not seen until the form is created again. Compared with the string "19" in
    ''' Shown and in Alta.
    ''' </summary>
    Dim valor As String = cnx.DevolverCAMPO(Me.Name, "Select valor from configuracionesauditoria where configuracion = 'AGREGARTEMPORALVENTA' ")
    ''' <summary>
    ''' Bound in EditingControlShowing to the grid's current text editor, so that
    ''' cellTextBox_KeyPress filters the keys typed into grid cells.
    ''' </summary>
    WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Drop-down article search tied to the name box and the result grid in Load, and filled on
    ''' each change to the name box.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    ''' <summary>
    ''' Scratch table for recipe leaves (non-compound components) with scaled quantity and unit
    ''' cost; RecorrerCompuestos sums it and then clears it.
    ''' </summary>
    Dim ArticuloTable As New DataTable("Articulo")
    ''' <summary>
    ''' Scratch queue of compound components that are still to be expanded; TieneCompuesto appends
    ''' to it while reading it, and RecorrerCompuestos clears it.
    ''' </summary>
    Dim CompuestosTable As New DataTable("Articulo")
    ''' <summary>
    ''' Loads the ticket logo and sets up the name search; the area combo is filled later, in Shown.
    ''' </summary>
    Private Sub FormConversionTres_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        'OBTENER EL LOGO PARA LA IMPRESION DE TICKET
        Dim ImagenTable As New DataTable
        ' Only rows with status 1 are read.
        ImagenTable = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each row overwrites imglogo, so the last image returned wins; with no rows, imglogo
        ' keeps whatever value it already had.
        For Each r In ImagenTable.Rows
            imglogo = funciones.Bytes_Imagen(r(0))
        Next
        PictureBox2.Image = imglogo

        'INICIALIZACION DE BUSQUEDA
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            '''''''INDICAR DONDE DEBE APARECER Y EN CUAL CONTROL'''''''
            .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400 'OPCIONAL, POR DEFAULT ES 300
            .ColumnaDefault = 1 'OPCIONAL, POR DEFAULT ES 1
            .ShowToolTip = False ' OPCIONAL, POR DEFAULT ES TRUE 
            .ShowDialog = True  '' SI LAFORMA ES UN DIALOG USAR TRUE, FALSE PARA USAR SHOW
            .Forma = Keys.PrintScreen  ''OPCIONAL, POR DEFAULT ES F12
        End With
        funciones.AlternarColoresGrid(DataGridConversion)

        ' Right-aligns the unit column so that it lines up with the quantity columns beside it.
        DataGridConversion.Columns("UNIDAD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight



    End Sub

    ''' <summary>
    ''' Fills the area combo and then resets the form; this runs in Shown, after Load, so the combo
    ''' exists before Limpiar reads its selected value.
    ''' </summary>
    Private Sub FormConversionTres_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' With Servidor equal to 1, the list holds every active area that has venta = 0; otherwise
        ' it holds only the current branch.
        If Servidor = 1 Then
            cnx.LlenarCombo("select * from sucursal where venta = 0 /*and administrativo= 0*/ and status=1;", ComboArea, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select * from sucursal where id_sucursal=" & IDSucursal & ";", ComboArea, "nombre", "id_sucursal")
        End If

        ' Must follow the combo fill, because Limpiar loads the conservador list for
        ' ComboArea.SelectedValue.
        Limpiar()
        ' Worked cases: valor "19" with branch 19 shows the button; valor "19" with branch 5 hides
        ' it; any other valor with branch 16 hides it; any other valor with branch 3 is hidden
        ' here and then shown by the next test.
        If valor = "19" And IDSucursal = 19 Then
            btnVentaInterna.Visible = True
        Else
            btnVentaInterna.Visible = False
        End If
        ' Only ever turns the button on, and only when the configuration is not "19" and the
        ' branch is not 16.
        If valor <> "19" And Not IDSucursal = 16 Then
            btnVentaInterna.Visible = True
        End If

    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Blocks the conversion when fnInventarioCapturado fails, and runs it only when
    ''' pararOperaciones returns False.
    ''' </summary>
    Private Sub TSInsertar_Click(sender As System.Object, e As System.EventArgs) Handles TSInsertar.Click
        If Not Inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then
            Return
        End If
        If Not Inventario.pararOperaciones(Me.Name, IDSucursal, "") Then

            ' The button stays disabled while Alta runs its dialogs and database writes, so a
            ' second click cannot start another conversion.
            TSInsertar.Enabled = False

            Alta()

            TSInsertar.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Shows the unit of the selected conservador article and resets its quantity; with an empty
    ''' combo it leaves both boxes untouched.
    ''' </summary>
    Private Sub MostrarConservador()
        Try
            If ComboConservador.Items.Count > 0 Then
                txtUnidadConservador.Text = cnx.DevolverCAMPO(Me.Name, " select unidad from articulo a " & _
                                                               " inner join unidad u on (a.id_unidad = u.id_unidad) " & _
                                                               " where ID_ARTICULO=" & ComboConservador.SelectedValue & "; ")
                ' Setting the quantity back to 0 means Alta writes no conservador movement until a
                ' positive quantity is typed.
                txtCantidadConservador.Text = 0
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarConservador()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarConservador()")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the conversion. It returns False when a confirmation is refused or a MySqlException
    ''' occurs, and True otherwise, including when the inputs were missing and only a warning was
    ''' shown.
    ''' </summary>
    Private Function Alta() As Boolean
        ' These are strings because DevolverCAMPO returns text; an empty result is replaced with 0
        ' before any arithmetic.
        Dim RangoArt1 As String = 0
        Dim CostoMerma As String = 0
        Dim unidades As String = 0
        Dim unidadesMerma As Decimal = 0
        Dim detalles As String = ""
        Dim detallesVenta As String = ""
        Dim conservador As Decimal = 0
        Try
            Dim IDConversion As Integer
            Dim IDInventarioMovimiento, IDCambios As Integer
            ' The summary lists only rows with CANTIDAD1 above 0, which are the same rows the save
            ' loop processes later.
            For Each ROW As DataGridViewRow In DataGridConversion.Rows
                If ROW.Cells("CANTIDAD1").Value > 0 Then
                    detalles = detalles & ROW.Cells("MATERIAPRIMA").Value & " " & ROW.Cells("CANTIDAD1").Value & " A " & ROW.Cells("NOMBRE").Value & " " & ROW.Cells("CANTIDAD").Value & " " & ROW.Cells("UNIDAD").Value & vbNewLine & vbNewLine
                Else
                    detalles = detalles & ""
                End If
            Next
            ' Precondition: an article id, a name and a computed total must all be present;
            ' otherwise nothing is written.
            If (txtIDArticulo.Text.Length > 0 And txtNombreArticulo.Text.Length > 0 And _
               txtSumaTotal.Text.Length > 0) Then


                ' First check: the full summary in a validation form; the conversion continues
                ' only when that form leaves bValor True.
                Dim Msg As New formMsgValidar("Articulo a convertir: " & txtNombreArticulo.Text & vbNewLine &
                                              "En: " & vbNewLine & detalles & vbNewLine & vbNewLine & "Merma sin utilizar: " & Trim(txtMerma.Text) & vbNewLine &
                                              "Cantidad utilizado en total: " & txtSumaTotal.Text & " " & txtUnidad.Text & vbNewLine & "Porcentaje de merma de: " & txtPorcentajeMerma.Text & " %",
                                              30000, "VERIFIQUE QUE LOS DATOS SEAN CORRECTOS:")
                Msg.ShowDialog()

                If Msg.bValor = False Then
                    Return False
                End If

                ' Second check: the same summary as a Yes/No question; No ends Alta before
                ' anything is written.
                If ShowMessage.ShowMsg("¿Deseas dar Conversión al articulo de la siguente manera?" & vbNewLine & vbNewLine &
                                       "Articulo a convertir: " & txtNombreArticulo.Text & vbNewLine & "En: " & vbNewLine & detalles & vbNewLine & vbNewLine & "Merma sin utilizar: " & Trim(txtMerma.Text) & vbNewLine &
                                       "Cantidad utilizado en total: " & txtSumaTotal.Text & " " & txtUnidad.Text & vbNewLine & "Porcentaje de merma de: " & txtPorcentajeMerma.Text & " %",
                                       "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then
                    Return False
                End If

                ' The movement type is the one flagged conversion = 1; the movement header for
                ' this conversion uses it.
                Dim IDTipoMovInventario As Integer = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where conversion = 1;")
                With Inventario
                    .sDETALLES = ""
                    .iID_TIPOMOVIMIENTOINVENTARIO = IDTipoMovInventario
                    .iID_SUCURSAL = ComboArea.SelectedValue
                End With
                ' Empty boxes become 0, so the header insert always receives numbers.
                Dim MERMA As Decimal = If(txtMerma.Text.Length > 0, CDec(txtMerma.Text), 0)
                Dim PORCENTAJEMERMA As Decimal = If(txtPorcentajeMerma.Text.Length > 0, CDec(txtPorcentajeMerma.Text), 0)
                Dim TOTAL As Decimal = If(txtSumaTotal.Text.Length > 0, CDec(txtSumaTotal.Text), 0)
                ' The header is written first; its returned id links the inventory movement and
                ' every conversiondetalle row written below.
                IDConversion = cnx.manipuladorDatos("insert into conversion set  ID_SUCURSAL = " & IDSucursal & ",  TOTAL = " & TOTAL & ",  ID_ARTICULO = " & CInt(txtIDArticulo.Text) & ",  ID_USUARIO = " & IDUsuario & ", " & _
                                                    " ID_USUARIOSUCURSAL = " & IDUsuarioSucursal & ",  FECHAALTA = now(), MERMA = " & MERMA & ", " & _
                                                    " PORCENTAJEMERMA = " & PORCENTAJEMERMA & ",  STATUS = 1 ;", True)

                'Alta del movimiento de inventario
                IDInventarioMovimiento = Inventario.AltaMovimientoInventario("", "CONVERSION", IDConversion, "", 1, 0)


                ' Per row, the base article (ID_ARTICULO1) is first decreased by CANTIDAD1, and
                ' then the target (ID_ARTICULO) is priced and increased by CANTIDAD.
                For Each ROW As DataGridViewRow In DataGridConversion.Rows
                    If ROW.Cells("CANTIDAD1").Value > 0 Then
                        With Inventario
                            'Obtener datos de las unidades cantidades y rangos
                            .iID_INVENTARIOMOVIMIENTO = IDInventarioMovimiento
                            .iID_ARTICULO = CInt(ROW.Cells("ID_ARTICULO1").Value)
                            .dCANTIDAD = CDec(ROW.Cells("CANTIDAD1").Value)
                            .dCANTIDADTOTAL = .dCANTIDAD
                            ' iCONVERSION is 1 only while the decrease detail and update run, and
                            ' it is reset right after so that the later calls on the same object
                            ' are not marked as conversion.
                            .iCONVERSION = 1
                            .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                            .ActualizaDisminuyeInventario()
                            .iCONVERSION = 0 'AQUI SE VOLVER A DEJAR EN 0 PARA QUE NO MARQUE ERRORES DESPUES

                            ' The target replaces the base on the shared object before
                            ' DevolverProduccion checks it.
                            .iID_ARTICULO = CInt(ROW.Cells("ID_ARTICULO").Value)
                            .dCANTIDAD = CDec(ROW.Cells("CANTIDAD").Value)
                            .dCANTIDADTOTAL = CDec(ROW.Cells("CANTIDAD").Value)
                            ' Recipe-made targets go through Producir and take their price from
                            ' the recipe cost; the others derive a price from the base article's
                            ' last purchase price.
                            If .DevolverProduccion() Then 'VERIFICA SI ES UNA PRODUCCION
                                .iPRODUCCION = 1
                                ' Producir returns the total cost of the batch (components plus
                                ' raw material), or 0 when it fails.
                                CostoMerma = Producir(CInt(ROW.Cells("ID_ARTICULO").Value), CDec(ROW.Cells("CANTIDAD").Value), IDInventarioMovimiento, CInt(ROW.Cells("ID_ARTICULO1").Value), CDec(ROW.Cells("CANTIDAD1").Value))
                                If CostoMerma.Length = 0 Then
                                    CostoMerma = 0
                                End If
                                ' Unit price = batch cost / quantity produced; for example, cost
                                ' 120 for CANTIDAD 4 gives 30. A zero quantity gives price 0 and
                                ' avoids a division by zero.
                                compra.dPRECIOUNITARIO = If(CDec(ROW.Cells("CANTIDAD").Value) > 0, CostoMerma / ROW.Cells("CANTIDAD").Value, 0)
                                compra.dCANTIDADTOTAL = CDec(ROW.Cells("CANTIDAD").Value)
                                compra.iID_SUCURSAL = ComboArea.SelectedValue
                                compra.iID_ARTICULO = CInt(ROW.Cells("ID_ARTICULO").Value)
                                ' The returned id is kept so that the increase detail can point at
                                ' the price record just written.
                                IDCambios = compra.AltaPrecioArticulo("", 2)

                                'ACTUALIAZDOS LOS CAMBIOS DE LA PRODUCCION EN INVENTARIO
                                .iID_INVENTARIOMOVIMIENTO = IDInventarioMovimiento
                                .iID_COMPRAPRECIOARTICULO = IDCambios
                                .dPRECIOUNITARIO = compra.dPRECIOUNITARIO
                            Else 'si no es producir
                                ' The waste percentage and latest status-1 purchase price of the
                                ' base article; either may come back empty.
                                RangoArt1 = cnx.DevolverCAMPO(Me.Name, " select porcentaje from articuloporcentajemerma where id_articulo=" & ROW.Cells("ID_ARTICULO1").Value & " and status=1;")
                                unidades = cnx.DevolverCAMPO(Me.Name, " select preciounitario from compraprecioarticulo where status=1 and id_articulo=" & ROW.Cells("ID_ARTICULO1").Value & " order by fechaalta desc limit 1 ")
                                unidadesMerma = CDec(ROW.Cells("CANTIDAD1").Value)
                                conservador = CDec(ROW.Cells("CANTIDAD").Value)
                                Dim costo As Decimal = 0
                                If unidades.Length = 0 Then
                                    unidades = 0
                                End If
                                ' With a waste percentage, cost = price × (1 + percentage/100),
                                ' for example 50 × 1.10 = 55. Without one, cost = price ×
                                ' CANTIDAD1 / CANTIDAD, for example 50 × 3 / 6 = 25. With neither,
                                ' cost stays 0.
                                If RangoArt1.ToString.Length > 0 Then
                                    ' RangoArt1 is a String, so the factor is computed as a number
                                    ' and stored back as text before the multiplication.
                                    RangoArt1 = 1 + (RangoArt1 / 100)
                                    costo = unidades * RangoArt1
                                ElseIf conservador > 0 Then
                                    costo = (unidades * unidadesMerma) / conservador
                                End If
                                compra.dPRECIOUNITARIO = costo
                                compra.dCANTIDADTOTAL = CDec(ROW.Cells("CANTIDAD").Value)
                                compra.iID_SUCURSAL = ComboArea.SelectedValue
                                compra.iID_ARTICULO = CInt(ROW.Cells("ID_ARTICULO").Value)

                                IDCambios = compra.AltaPrecioArticulo("", 2)

                                ' The non-production path attaches the new price record and its
                                ' cost to the increase detail in the same way as the production
                                ' path.
                                .iID_COMPRAPRECIOARTICULO = IDCambios
                                .dPRECIOUNITARIO = costo

                            End If

                            .iID_INVENTARIOMOVIMIENTO = IDInventarioMovimiento
                            .iCONVERSION = 0
                            Dim IDArtBase As String = ""
                            ' When the target has a linked production article, the stock increase
                            ' goes to that linked article instead of the target itself.
                            IDArtBase = cnx.DevolverCAMPO(Me.Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & ROW.Cells("ID_ARTICULO").Value & " ")
                            If IDArtBase.Length > 0 Then
                                .iID_ARTICULO = CInt(IDArtBase)
                            Else
                                .iID_ARTICULO = ROW.Cells("ID_ARTICULO").Value
                            End If
                            .dCANTIDAD = CDec(ROW.Cells("CANTIDAD").Value)
                            .dCANTIDADTOTAL = CDec(ROW.Cells("CANTIDAD").Value)
                            ' This is the increase detail under the conversion movement, with the
                            ' quantity CANTIDAD.
                            .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")

                            ' The detail row stores base, consumed quantity, produced quantity,
                            ' target and the ratio shown in the grid, and the ticket query reads
                            ' it back.
                            cnx.manipuladorDatos(" insert into conversiondetalle  set ID_SUCURSAL = " & IDSucursal & ", " & _
                                                 " ID_CONVERSION = " & IDConversion & ", " & _
                                                 " ID_CONVERSIONSUCURSAL =" & IDSucursal & ", " & _
                                                 " ID_ARTICULOBASE = " & CInt(ROW.Cells("ID_ARTICULO1").Value) & ", " & _
                                                 " CANTIDAD = " & CDec(ROW.Cells("CANTIDAD1").Value) & ", " & _
                                                 " TOTAL  = " & CDec(ROW.Cells("CANTIDAD").Value) & ", " & _
                                                 " FECHAALTA = now(), " & _
                                                 " STATUS = 1, " & _
                                                 " ID_ARTICULOCONVERSION = " & CInt(ROW.Cells("ID_ARTICULO").Value) & ", " & _
                                                 " RANGO = " & CDec(ROW.Cells("RANGO").Value) & " " & ";", False)
                            ' Temporary sale entries: with configuration "19" only area 19
                            ' qualifies, and otherwise every area except 16 does. In both cases
                            ' CANTIDAD must be above 0 and the target must have an inventory row
                            ' in the area with VENTA = 1.
                            If valor = "19" Then
                                Dim VentaInterna As Boolean = CBool(ROW.Cells("CANTIDAD").Value > 0 And ComboArea.SelectedValue = 19)
                                If VentaInterna Then
                                    Dim articulo As Boolean = cnx.devolverRegistro(Me.Name, "select venta from inventario where id_sucursal = " & ComboArea.SelectedValue & " and id_articulo = " & ROW.Cells("ID_ARTICULO").Value & "  AND VENTA = 1 ")
                                    If articulo = True Then
                                        Inventario.conversionTemporalVenta(CInt(ComboArea.SelectedValue), ROW.Cells("ID_ARTICULO").Value, ROW.Cells("CANTIDAD").Value, ROW.Cells("RANGO").Value)
                                    End If
                                End If
                            Else
                                Dim VentaInternas As Boolean = CBool(ROW.Cells("CANTIDAD").Value > 0 And ComboArea.SelectedValue <> 16)
                                If VentaInternas Then
                                    Dim articulo As Boolean = cnx.devolverRegistro(Me.Name, "select venta from inventario where id_sucursal = " & ComboArea.SelectedValue & " and id_articulo = " & ROW.Cells("ID_ARTICULO").Value & "  AND VENTA = 1 ")
                                    If articulo = True Then
                                        Inventario.conversionTemporalVenta(CInt(ComboArea.SelectedValue), ROW.Cells("ID_ARTICULO").Value, ROW.Cells("CANTIDAD").Value, ROW.Cells("RANGO").Value)
                                    End If
                                End If
                            End If
                            ' The target's stock is raised only after its detail and any temporary
                            ' sale entry have been written.
                            .ActualizaAumentaInventario()

                        End With
                    End If
                Next
                'AL FINAL REVISA SI LA MERMA LLEVO ALGO
                If txtMerma.Text.Length > 0 Then

                    Dim TipoMovMerma As String = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where merma=1 and status=1;")
                    Inventario.iID_TIPOMOVIMIENTOINVENTARIO = TipoMovMerma 'obtiene el id del tipo de inventario merma
                    Inventario.iID_SUCURSAL = ComboArea.SelectedValue
                    ' The text is built before the next line overwrites IDInventarioMovimiento, so
                    ' it still cites the conversion movement.
                    Inventario.sDETALLES = "MERMA DEL ARTICULO " & txtIDArticulo.Text & " DEL MOVIMIENTO: " & IDInventarioMovimiento
                    IDInventarioMovimiento = Inventario.AltaMovimientoInventario("", "MERMA SIN UTILIZAR", 0, "", 1, 0)
                    Inventario.iCONVERSION = 1
                    Inventario.iPRODUCCION = 0
                    ' These text values are converted implicitly by VB; for example, a merma of
                    ' "0.5" becomes 0.5.
                    Inventario.iID_ARTICULO = txtIDArticulo.Text
                    Inventario.dCANTIDAD = txtMerma.Text
                    Inventario.dCANTIDADTOTAL = txtMerma.Text
                    Inventario.AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                End If

                ' The conservador movement is skipped when the quantity box is empty, the combo
                ' has no items or the quantity is not above 0.
                If txtCantidadConservador.Text.Length > 0 Then
                    If ComboConservador.Items.Count > 0 And CDec(txtCantidadConservador.Text) > 0 Then
                        Dim TipoMovConservador As String = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where produccion=1 and status=1;")
                        Inventario.iID_TIPOMOVIMIENTOINVENTARIO = TipoMovConservador 'obtiene el id del tipo de inventario produccion 
                        Inventario.iID_SUCURSAL = ComboArea.SelectedValue
                        Inventario.sDETALLES = "ARTICULO CONSERVADOR:" & ComboConservador.SelectedValue & ""
                        IDInventarioMovimiento = Inventario.AltaMovimientoInventario("", "", 0, "", 1, 0)
                        Inventario.iCONVERSION = 0
                        Inventario.iPRODUCCION = 0
                        Inventario.iID_ARTICULO = ComboConservador.SelectedValue
                        Inventario.dCANTIDAD = CDec(txtCantidadConservador.Text)
                        Inventario.dCANTIDADTOTAL = CDec(txtCantidadConservador.Text)
                        Inventario.AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                    End If
                End If
                'TERMINO DE HACER LA CONVERSION, AHORA HAY QUE IMPRIMIR EL TICKET
                ImprimitTicketConversion(IDConversion, IDSucursal)

                ShowMessage.ShowMsg("Conversión Exitosa", ShowMsgImage.Info)
                ' The reset shows the next folio and clears the grid for the next conversion.
                Limpiar()
            Else
                ShowMessage.ShowMsg("Favor de elegir el articulo a convertir o introduzca los valores", ShowMsgImage.Alert)
            End If

            Return True
        Catch ex As MySqlException
            ShowMessage.ShowMsg("No se pudo guardar los detalles de la conversión correctamente")
            cnx.Log(ex.Message, Me.Name, "Alta()")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Fills the two tables the ticket report reads and prints it to the chosen printer. It returns
    ''' True only when a printer name was chosen, and False on any exception, without logging.
    ''' </summary>
    Private Function ImprimitTicketConversion(ByVal IDConversion As Integer, ByVal ID_Sucursal As Integer)   'AQUI VA VARIABLE GLOBAL COMO PARAMETRO

        Dim DataTicket As New DataSetConversion
        Dim PrinterName As String = ""

        Try
            ' The total prints without decimals when it is whole: 5.000 shows as 5, while 5.25
            ' stays 5.25. The user join needs both the user id and the user's branch.
            cnx.DataAdapter(" SELECT c.id_conversion, " & _
                                        "c.id_sucursal, " & _
                                        "s.nombre AS sucursal, " & _
                                        "CONCAT(u.nombre, ' ', u.APELLIDO) AS usuario, " & _
                                        "if(mod(c.total,1) > 0,c.total,truncate(c.total,0)) as total, " & _
                                        "c.fechaalta " & _
                                        "FROM conversion c " & _
                                        "inner join sucursal s2 on (s2.id_sucursal = c.ID_SUCURSAL ) " & _
                                        "inner join sucursal s on (s.id_sucursal = c.id_sucursal  ) " & _
                                        "inner join usuario u on (u.id_usuario = c.ID_USUARIO and c.ID_USUARIOSUCURSAL = u.id_sucursal) " & _
                                        "where c.ID_conversion = " & IDConversion & " and c.ID_SUCURSAL = " & ID_Sucursal & " limit 1").Fill(DataTicket, "Conversion")
            ' Lists each detail with the names of its base and target articles, matched on the
            ' same conversion and branch.
            cnx.DataAdapter("select cd.id_conversiondetalle, " & _
                                        "cd.id_conversion, " & _
                                        "cd.id_sucursal, " & _
                                        "a.nombre  as 'base', " & _
                                        "a2.nombre as 'conversion', " & _
                                        "cantidad,total " & _
                                        "from conversiondetalle cd " & _
                                        "inner join articulo a on (a.id_articulo = cd.id_articulobase) " & _
                                        "inner join articulo a2 on (a2.id_articulo = cd.id_articuloconversion) " & _
                                        "where cd.id_conversion = " & IDConversion & " and cd.id_sucursal = " & ID_Sucursal & ";").Fill(DataTicket, "Conversion_Detalle")

            Dim Report As New CRTicketConversion

            Report.SetDataSource(DataTicket)
            ' The viewer form also receives the report, but only PrintToPrinter below sends it to
            ' paper.
            FormReporte.CrystalReportViewer1.ReportSource = Report

            ' An empty or blank printer name skips printing and makes the function return False.
            PrinterName = funciones.selecImpresora(Nothing)
            If Trim(PrinterName).Length > 0 Then
                Report.PrintOptions.PrinterName = PrinterName
                ' Branch 16 gets two copies of the ticket, and every other branch gets one.
                If ID_Sucursal = 16 Then
                    Report.PrintToPrinter(1, False, 0, 0)
                    Report.PrintToPrinter(1, False, 0, 0)
                Else
                    Report.PrintToPrinter(1, False, 0, 0)
                End If
            End If
            Report.Refresh()
            Report.Dispose()
            DataTicket.Dispose()
            Report.Close()

            If Trim(PrinterName).Length > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As MySqlException
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Registers a production of Cantidad units of IdArticulo from the base article. It writes a
    ''' production record, a production movement and one detail per recipe component other than the
    ''' base, and returns the batch cost: component costs plus the base cost. It returns 0 on any
    ''' exception.
    ''' </summary>
    Public Function Producir(ByVal IdArticulo As Integer, ByVal Cantidad As Decimal, ByVal IDInventarioMovimiento As Integer, ByVal IDArtBase As Integer, ByVal CantidadArtBase As Decimal) As Decimal
        Dim IDArticuloBase As String = ""
        Dim IDProduccion As Integer
        Dim retorno As MySqlDataReader
        Dim CantidadProducida As Decimal = 0
        Dim CostoPromedio As Decimal = 0
        Dim idCompuesto As String = ""
        Try

            ' A compound base takes its latest non-zero status-2 price, and any other base takes
            ' its latest non-zero status-1 price.
            If cnx.DevolverCAMPO(Me.Name, "select compuesto from articulo where id_articulo = " & IDArtBase & "; ") = 1 Then
                CostoPromedio = cnx.DevolverCAMPO(Me.Name, "select  if(preciounitario is null, 0, preciounitario) as costo from compraprecioarticulo cpa where cpa.id_articulo = " & IDArtBase & " " & _
                                                    "    and status = 2 AND preciounitario <> 0 order by fechaalta desc limit 1  ; ")
            Else
                CostoPromedio = cnx.DevolverCAMPO(Me.Name, "select  if(preciounitario is null, 0, preciounitario) as costo from compraprecioarticulo cpa where cpa.id_articulo = " & IDArtBase & " " & _
                                                    "    and status = 1 AND preciounitario <> 0 order by fechaalta desc limit 1  ; ")

            End If
            ' Alta passes CANTIDAD1 as it was typed, so 2.5 units of raw material cost 2.5 times
            ' its price.
            CostoPromedio = CostoPromedio * CantidadArtBase
            ' Columns: component id, quantity needed for this batch, and component cost (starts at
            ' 0).
            Dim TablaProduccion As New DataTable("ProduccionTable")
            If Not TablaProduccion.Columns.Contains("ID_ARTICULO") Then
                With TablaProduccion
                    .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                    .Columns.Add("PRECIO", Type.GetType("System.String"))
                End With
            Else
                TablaProduccion.Rows.Clear()
            End If

            With Inventario
                ' The shared object is switched to the production movement type before
                ' GuardarProduccion and AltaMovimientoInventario read it.
                .iID_TIPOMOVIMIENTOINVENTARIO = .DevolverIDproduccion()
                ' A linked production article, when one exists, is what the production record is
                ' saved under.
                idCompuesto = cnx.DevolverCAMPO(Me.Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & IdArticulo & " ")
                If idCompuesto.Length > 0 Then
                    .iID_ARTICULO = CInt(idCompuesto)
                Else
                    .iID_ARTICULO = IdArticulo
                End If
                .iID_SUCURSAL = ComboArea.SelectedValue
                .dCANTIDAD = Trim(Cantidad)
                ' The production range defaults to 1 when the article has no active range row, and
                ' the recipe quantities below are divided by it.
                Dim ran As Decimal = cnx.DevolverCAMPO(Me.Name, "select ifnull(rango,1) from articulo a" & _
                                                   " left join articulorangoproduccion ar on (a.id_articulo = ar.id_Articulo)" & _
                                                   " where a.id_articulo=" & IdArticulo & " and ifnull(ar.status,1)=1 ")

                .dRango = Trim(ran)
                ' GuardarProduccion reads the type, article, area, quantity and range set just
                ' above, so those assignments must come first.
                IDProduccion = .GuardarProduccion(0)
                .sDETALLES = "PRODUCCIÓN DE CONVERSION" & " CON ID: " & IDInventarioMovimiento & " DEL ARTICULO: " & IdArticulo
                Dim IDMOV As Integer = .AltaMovimientoInventario("", "produccion", IDProduccion, "", 1, 0)

                ' Looks for a substitution rule that lets the base article stand in for one recipe
                ' component; with no rule, 0 is used so the SQL stays valid.
                Dim IDCambio As String
                IDCambio = cnx.DevolverCAMPO(Me.Name, " select id_articulo " & _
                                             " from articuloproduccioncambio  " & _
                                             " where   ID_ARTICULOPRODUCCION =" & IdArticulo & " and id_articulocambio = " & IDArtBase & ";")
                If IDCambio.Length = 0 Then
                    IDCambio = 0
                End If

                'RECUPERA LOS COMPUESTOS DEL AERTICULO GENERO
                retorno = cnx.consulta("  select /*c.id_articulo, */ " & _
                                       " if(c.id_articulo = " & IDCambio & " , " & _
                                       "  (select ifnull(id_articulocambio,c.id_articulo) " & _
                                       "  from articuloproduccioncambio   where id_articulo = " & IDCambio & "  " & _
                                       " and ID_ARTICULOPRODUCCION = " & IdArticulo & "  " & _
                                       " and id_articulocambio = " & IDArtBase & ")," & _
                                       "c.id_articulo) " & _
                                       "as cambio, " & _
                                       " (cantidad / " & ran & ") * " & Cantidad & " as cantidad " & _
                                       "  from compuestodetalle c    " & _
                                       " inner join  articulo a on (a.id_articulo = c.id_articulo)     " & _
                                       " where c.id_articulocompuesto =" & IdArticulo & "  " & _
                                       " and c.status=1 /*and c.id_articulo<>" & IDArtBase & "*/; ")
                If retorno.HasRows Then
                    While retorno.Read
                        TablaProduccion.Rows.Add(CObj(retorno.GetValue(0)), CObj(retorno.GetValue(1)), 0)
                    End While
                End If
                ' The reader is closed and the connection released before EsCompuesto opens its
                ' own queries.
                retorno.Close()
                cnx.Desconectar()
                For Each r As DataRow In TablaProduccion.Rows
                    ' Column 2 becomes the cost of the component: its unit cost (a whole recipe
                    ' walk for compounds) times the quantity needed.
                    ' The raw material keeps 0 here, since its cost is added below.
                    If CInt(r(0)) <> IDArtBase Then
                        r(2) = EsCompuesto(r(0), r(1)) * r(1)
                    End If
                Next
                ' Sums the component costs, and the next line adds the base cost; for example,
                ' components 12 and 8 plus a base of 15 × 2 gives 50.
                For Each row As DataRow In TablaProduccion.Rows
                    CantidadProducida += row(2)
                Next
                CantidadProducida = CantidadProducida + CostoPromedio
                For Each r As DataRow In TablaProduccion.Rows
                    .iID_ARTICULO = CInt(r(0))
                    ' An inventory row with zero stock is created for any component the area
                    ' lacks, so that the detail has a row to act on.
                    If Not cnx.devolverRegistro(Me.Name, " select * from inventario where id_articulo = " & r(0) & " " & " and id_sucursal = " & ComboArea.SelectedValue & ";") Then
                        cnx.manipuladorDatos(" insert into inventario set  id_articulo = " & r(0) & ", " & _
                                             " id_sucursal = " & ComboArea.SelectedValue & ", " & _
                                             " existencia= 0,id_tiposalida=1,reorden=1,minimo=1,maximo=1,status=1,fechaalta=now(),recordar=0 ;", False)
                    End If
                    .iID_INVENTARIOMOVIMIENTO = IDMOV
                    .dCANTIDAD = CDec(r(1))
                    .dCANTIDADTOTAL = .dCANTIDAD
                    .iPRODUCCION = 0
                    ' The base article is left out, because Alta already records its decrease
                    ' under the conversion movement.
                    If .iID_ARTICULO <> IDArtBase Then
                        .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "") 'se crea el detalle de movimiento
                    End If
                Next

            End With
        Catch ex As MySqlException
            ' Returning 0 makes Alta record a unit price of 0 for this target.
            cnx.Log(ex.Message, Me.Name, "Producir")
            Return 0
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Producir")
            Return 0
        End Try

        Return CantidadProducida
    End Function
    ''' <summary>
    ''' Shows the next conversion folio, reloads the conservador list for the current area and
    ''' empties the grid and entry boxes. The article id box is not cleared, but Alta also requires
    ''' the name, which is cleared here.
    ''' </summary>
    Private Sub Limpiar()
        Try
            txtFolio.Text = cnx.ultimo_id("conversion", "lannenexadministrativo")
            txtFolio.Enabled = False
            ' Only active inventory articles marked CONSERVADOR in the selected area are listed.
            cnx.LlenarCombo("SELECT * FROM ARTICULO A INNER JOIN INVENTARIO I ON (A.ID_ARTICULO = I.ID_ARTICULO) WHERE A.IDENTIFICADOR ='CONSERVADOR' AND I.STATUS=1 AND I.ID_SUCURSAL =" & ComboArea.SelectedValue & " ;", ComboConservador, "NOMBRE", "ID_ARTICULO")
            ' Runs right after the reload, so the unit box matches the first listed conservador
            ' and its quantity returns to 0.
            MostrarConservador()
            DataGridConversion.Rows.Clear()
            txtNombreArticulo.Text = ""
            txtSumaTotal.Text = ""
            txtUnidad.Text = ""
            txtMerma.Text = ""
            txtUnidadMerma.Text = ""

            txtNombreArticulo.Focus()


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        End Try
    End Sub


    ''' <summary>
    ''' AccessibleName is set to "1" while Limpiar runs and to "0" afterwards; the folio is also
    ''' filled again inside Limpiar.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        Try
            txtFolio.Text = cnx.ultimo_id("conversion", "lannenexadministrativo")
            txtFolio.Enabled = False
            Me.txtFolio.AccessibleName = CStr(1)
            Limpiar()

            Me.txtFolio.AccessibleName = CStr(0)

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")
        End Try
    End Sub


    Private Sub btnBusquedaArticulo_Click(sender As System.Object, e As System.EventArgs) Handles btnBusquedaArticulo.Click
        Try


            ''*************************BUSQUEDA DE ARTICULOS***************************
            Inventario.iID_SUCURSAL = ComboArea.SelectedValue
            ' The area is set on Inventario before DataArticuloConversion builds the list;
            ' articles with id_linea 10 are excluded by the filter passed in.
            ClassBusquedas.MuestraInventario(Inventario.DataArticuloConversion(" and a.id_linea <> 10 "), txtIDArticulo, txtNombreArticulo, 0, 1, Me, 5) 'muestra articulos existentes en inventario
            ' The grid loads only when the search actually returned an article id, and focus then
            ' moves to the waste box.
            If txtIDArticulo.Text.Length > 0 Then
                MostrarArticulosConversion()

                txtMerma.Focus()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        End Try
    End Sub
    ''' <summary>
    ''' The first call creates the columns and later calls only clear the rows, so the table object
    ''' and its layout are reused.
    ''' </summary>
    Private Sub CrearDataTableArticuloConversion()
        If ArticuloConversionTable.Columns.Contains("ID_ARTICULO1") Then
            ArticuloConversionTable.Rows.Clear()
        Else

            With ArticuloConversionTable
                .Columns.Add("ID_ARTICULO1", Type.GetType("System.String"))
                .Columns.Add("MATERIAPRIMA", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD1", Type.GetType("System.String"))
                .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                .Columns.Add("UNIDAD", Type.GetType("System.String"))
                .Columns.Add("RANGO", Type.GetType("System.String"))
                .Columns.Add("LIGADO", Type.GetType("System.String"))
                .Columns.Add("RANGO2", Type.GetType("System.String"))

            End With

        End If
    End Sub
    ''' <summary>
    ''' Same lazy setup as CrearDataTableArticuloConversion, for the table that adds the linked
    ''' articles.
    ''' </summary>
    Private Sub CrearDataTableArticuloConversionLigado()
        If ArticuloConversionLigadoTable.Columns.Contains("ID_ARTICULO1") Then
            ArticuloConversionLigadoTable.Rows.Clear()
        Else

            With ArticuloConversionLigadoTable
                .Columns.Add("ID_ARTICULO1", Type.GetType("System.String"))
                .Columns.Add("MATERIAPRIMA", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD1", Type.GetType("System.String"))
                .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                .Columns.Add("UNIDAD", Type.GetType("System.String"))
                .Columns.Add("RANGO", Type.GetType("System.String"))
                .Columns.Add("LIGADO", Type.GetType("System.String"))
                .Columns.Add("RANGO2", Type.GetType("System.String"))

            End With

        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the grid for the base article in txtIDArticulo. Direct targets get ratio columns at
    ''' 0 and LIGADO 0. Each target is then followed by its linked articles, whose LIGADO holds the
    ''' target id and whose RANGO2 holds the stored link ratio. For example, target T with links L1
    ''' and L2 gives grid rows T, L1, L2.
    ''' </summary>
    Sub MostrarArticulosConversion()
        'muestra los articulos que se pueden convertir 
        CrearDataTableArticuloConversion()
        CrearDataTableArticuloConversionLigado()
        DataGridConversion.Rows.Clear()
        txtMerma.Text = ""
        ' The base article's unit is also used as the unit shown for waste.
        txtUnidad.Text = cnx.DevolverCAMPO(Me.Name, "select unidad from articulo a inner join unidad u on (a.id_unidad = u.id_unidad) where id_articulo = " & CInt(txtIDArticulo.Text) & " ")
        txtUnidadMerma.Text = txtUnidad.Text
        Dim retvalor As MySqlDataReader
        ' Only targets with an active inventory row in the selected area are listed, one row per
        ' conversion rule.
        retvalor = cnx.consulta(" select a.id_articulo,a.nombre,u.unidad,a2.nombre  from articuloconversion ac " & _
                                " inner join articulo a on (a.id_articulo = ac.id_articuloconvertir) " & _
                                " inner join articulo a2 on (a2.id_articulo = ac.id_articulo) " & _
                                " inner join unidad u on (u.id_unidad = a.id_unidad) " & _
                                " inner join inventario i on (a.id_articulo = i.id_articulo ) " & _
                                " inner join inventario i2 on (a2.id_articulo = i2.id_articulo ) " & _
                                " where ac.status=1 and ac.id_articulo=" & CInt(txtIDArticulo.Text) & " and i.id_sucursal = " & ComboArea.SelectedValue & " " & _
                                " and i.status=1 and i2.status=1 group by ac.id_articuloconversion; ")
        If retvalor.HasRows Then
            While retvalor.Read
                ' The row is added by position: base id, base name, CANTIDAD1 0, target id, name,
                ' CANTIDAD 0, unit, RANGO 0, LIGADO 0, RANGO2 0.
                ArticuloConversionTable.Rows.Add(txtIDArticulo.Text, CObj(retvalor.GetValue(3)), 0, CObj(retvalor.GetValue(0)), CObj(retvalor.GetValue(1)), 0, CObj(retvalor.GetValue(2)), 0, 0, 0)
            End While
        End If
        retvalor.Close()
        cnx.Desconectar()
        For Each r As DataRow In ArticuloConversionTable.Rows
            ' The target is copied first, so its linked rows come right after it.
            ArticuloConversionLigadoTable.Rows.Add(r(0), r(1), r(2), r(3), r(4), r(5), r(6), r(7), r(8), r(9))
            ' Linked articles are taken from the inventory of area 21, not from the selected area.
            retvalor = cnx.consulta(" select ID_ARTICULOLIGADO,a.nombre , u.UNIDAD,acl.rango  from articuloconversionligado acl " & _
                                    " inner join articulo a on (a.id_articulo = acl.ID_ARTICULOLIGADO)  " & _
                                    " inner join unidad u on (u.id_unidad = a.id_unidad) " & _
                                    " inner join inventario i on (i.id_articulo = acl.id_articuloligado)  where id_articuloconversion =" & r(3) & _
                                    " and acl.status=1 and i.id_sucursal=21 and i.status=1;")
            If retvalor.HasRows Then
                While retvalor.Read
                    ' In a linked row the target plays the base: its id and name fill the first
                    ' two columns, and its id also goes into LIGADO.
                    ArticuloConversionLigadoTable.Rows.Add(r(3), r(4), 0, CObj(retvalor.GetValue(0)), CObj(retvalor.GetValue(1)), 0, CObj(retvalor.GetValue(2)), 0, r(3), CObj(retvalor.GetValue(3)))
                End While
            End If
            retvalor.Close()
            cnx.Desconectar()
        Next
        For Each r As DataRow In ArticuloConversionLigadoTable.Rows
            DataGridConversion.Rows.Add(r(0), r(1), r(2), r(3), r(4), r(5), r(6), r(7), r(8), r(9))
        Next
    End Sub
    ''' <summary>
    ''' Waste accepts digits and one decimal point, and funciones.TAB handles the key that moves on.
    ''' </summary>
    Private Sub txtMerma_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMerma.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtMerma.Text, e)
    End Sub

    ''' <summary>
    ''' Each change is committed at once, so the cell value is already stored when CellEndEdit and
    ''' the key handlers read it.
    ''' </summary>
    Private Sub DataGridConversion_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridConversion.CurrentCellDirtyStateChanged
        If DataGridConversion.IsCurrentCellDirty Then
            DataGridConversion.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub DataGridConversion_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DataGridConversion.EditingControlShowing
        'Hace un cast (De tipo explicito) del control para obtener el editingcontrol y asignarse a la variable
        Try
            ' TryCast gives Nothing for a non-text editor, and then cellTextBox_KeyPress receives
            ' no events.
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim dataGridViewCellStyle1 = e.CellStyle
            With dataGridViewCellStyle1
                .Font = New Font(dataGridViewCellStyle1.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridConversion_EditingControlShowing")
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes ratios after an edit. A direct row gets RANGO = CANTIDAD1 / CANTIDAD; for
    ''' example, 3 / 12 gives 0.2500, and 0 when either side is 0. Linked rows share out their
    ''' parent's CANTIDAD, or apply their stored RANGO2.
    ''' </summary>
    Private Sub DataGridConversion_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridConversion.CellEndEdit
        '**********************************************************************************************************
        Dim ROWDETALLE As DataGridViewRow
        ROWDETALLE = DataGridConversion.CurrentRow
        Dim cntArti1, cntArti As Decimal
        cntArti1 = 1
        cntArti = 1
        Dim total, rango As Decimal
        total = 0
        rango = 0
        Dim ligado As Integer = 0
        Dim rango2 As Decimal = 0

        ligado = ROWDETALLE.Cells("LIGADO").Value
        rango2 = ROWDETALLE.Cells("RANGO2").Value

        If ligado = 0 Then
            '**OBTENGO CANTIDAD DE COLUMNA CANTIDAD**
            If Not Trim(ROWDETALLE.Cells("CANTIDAD1").Value) Is "" Then
                cntArti1 = Trim(ROWDETALLE.Cells("CANTIDAD1").Value)
            Else
                ROWDETALLE.Cells("CANTIDAD1").Value = 0
            End If
            '****************************************************************************
            '**OBTENGO CANTIDAD DE COLUMNA DE CANTIDAD**
            If Not Trim(ROWDETALLE.Cells("CANTIDAD").Value) Is "" Then
                cntArti = Trim(ROWDETALLE.Cells("CANTIDAD").Value)
            Else
                ROWDETALLE.Cells("CANTIDAD").Value = 0
            End If
            '****************************************************************************
            If cntArti1 = 0 Or cntArti = 0 Then
                '**AGREGO RANGO A LA CELDA**
                ROWDETALLE.Cells("RANGO").Value = 0
            Else
                '**AGREGO RANGO A LA CELDA**
                ROWDETALLE.Cells("RANGO").Value = Format(cntArti1 / cntArti, "######0.0000")
            End If

            ' Only direct rows change the totals, since linked rows are left out of the sum.
            MostrarCantidadesTotal()
        End If

        ' Linked rows without a stored ratio split the parent's quantity in proportion. For
        ' example, parent 10 with linked quantities 3 and 2 gives total 5 and RANGO 2.0000, so
        ' CANTIDAD1 becomes 6 and 4, which add up to the parent's 10.
        If ligado > 0 And rango2 = 0 Then
            '  Buscar un artículo ligado a otro sin ningún rango.

            For Each ROWX As Object In DataGridConversion.Rows

                If ROWX.Cells("ID_ARTICULO").Value = ligado Then
                    rango = ROWX.Cells("CANTIDAD").Value
                End If
            Next

            For Each ROW As Object In DataGridConversion.Rows
                If ROW.Cells("LIGADO").Value = ligado Then
                    total += CDec(ROW.Cells("CANTIDAD").Value)
                End If
            Next

            For Each ROW As Object In DataGridConversion.Rows
                If ROW.Cells("LIGADO").Value = ligado Then
                    ' When every linked quantity is 0, RANGO is set to 0 and no division takes
                    ' place.
                    If total > 0 Then
                        ROW.Cells("RANGO").Value = Format(rango / total, "######0.0000")
                    Else
                        ROW.Cells("RANGO").Value = 0
                    End If
                    ROW.Cells("CANTIDAD1").Value = ROW.Cells("RANGO").Value * CDec(ROW.Cells("CANTIDAD").Value)
                End If
            Next
        ElseIf ligado > 0 And rango2 > 0 Then

            For Each ROW As Object In DataGridConversion.Rows

                If ROW.Cells("ID_ARTICULO").Value = ligado Then
                    rango = ROW.Cells("CANTIDAD").Value
                End If
            Next

            For Each ROW As Object In DataGridConversion.Rows
                If ROW.Cells("LIGADO").Value = ligado Then
                    total += CDec(ROW.Cells("CANTIDAD").Value)
                End If
            Next

            For Each ROW As Object In DataGridConversion.Rows
                If ROW.Cells("LIGADO").Value = ligado Then
                    ROW.Cells("RANGO").Value = ROW.Cells("RANGO2").Value
                    ROW.Cells("CANTIDAD1").Value = ROW.Cells("RANGO").Value * CDec(ROW.Cells("CANTIDAD").Value)
                End If
            Next

        End If
    End Sub


    ''' <summary>
    ''' Leaving the waste box recomputes the total consumed and the waste percentage.
    ''' </summary>
    Private Sub txtMerma_Leave(sender As Object, e As EventArgs) Handles txtMerma.Leave
        MostrarCantidadesTotal()
    End Sub

    ''' <summary>
    ''' Total consumed = CANTIDAD1 of the direct rows + waste; for example, 3 + 4.5 + 0.5 = 8. Text
    ''' that cannot be converted to a number for the waste is replaced by 0 in the box.
    ''' </summary>
    Private Sub MostrarCantidadesTotal()
        Dim suma As Decimal = 0
        Dim cantidadmerma As Decimal = 0
        Try
            For Each ROW As DataGridViewRow In DataGridConversion.Rows
                'TOMA LAS CANTIDADES Y LAS SUMA
                If Not ROW.Cells("CANTIDAD1").Value Is DBNull.Value Then
                    If Not ROW.Cells("CANTIDAD1").Value Is "" Then
                        ' Linked rows are left out, since their CANTIDAD1 comes from the parent
                        ' target and not from the base article.
                        If ROW.Cells("LIGADO").Value = 0 Then
                            suma += ROW.Cells("CANTIDAD1").Value
                        End If
                    End If
                End If
            Next
            If Trim(txtMerma.Text).Length = 0 Then
                cantidadmerma = 0
            Else
                Try
                    cantidadmerma = Trim(txtMerma.Text)
                Catch ex As Exception
                    cantidadmerma = 0
                    txtMerma.Text = cantidadmerma
                End Try
            End If
            suma = suma + cantidadmerma
            txtSumaTotal.Text = suma
            ' The percentage is refreshed here, so it always follows the new total.
            CalcularMerma()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarCantidadesTotal()")
        End Try
    End Sub

    ''' <summary>
    ''' Waste % = waste × 100 / total, to three decimals; for example, 0.5 × 100 / 8 gives 6.250.
    ''' With an empty or zero total, the previous percentage is left unchanged.
    ''' </summary>
    Private Sub CalcularMerma()
        Try
            If txtSumaTotal.Text.Length > 0 Then
                If CType(txtSumaTotal.Text, Decimal) > 0 Then
                    If txtMerma.Text.Length > 0 Then
                        txtPorcentajeMerma.Text = Format(CType(txtMerma.Text, Decimal) * 100 / txtSumaTotal.Text, "######0.000")
                    Else
                        txtPorcentajeMerma.Text = 0
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalcularMerma()")

        End Try
    End Sub

    ''' <summary>
    ''' Changing area resets the form, so the conservador list and folio match the new area.
    ''' </summary>
    Private Sub ComboArea_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboArea.SelectionChangeCommitted

        Limpiar()
    End Sub

    ''' <summary>
    ''' Filters keys in the grid's editor for column indexes 2 and 5, which hold CANTIDAD1 and
    ''' CANTIDAD in the order rows are added. Index 8 holds LIGADO, so typing into CANTIDAD1 of a
    ''' linked row is blocked because CellEndEdit computes that value.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        'permite solo un punto y puros numeros en la celda de cantidad
        Dim actcell As Integer = DataGridConversion.CurrentCell.ColumnIndex
        Dim txt As TextBox = TryCast(sender, TextBox)
        Dim strResult As String
        Dim Punto As Boolean
        Dim Permitido As Boolean

        Try

            If actcell = 2 And DataGridConversion(8, DataGridConversion.CurrentRow.Index).Value > 0 Then
                e.Handled = True
            ElseIf actcell = 2 Or actcell = 5 Then
                If txt Is Nothing Then
                    e.Handled = True
                    Return
                End If

                strResult = Nothing

                ' A point typed into an empty cell is sent again as "0." and the original key is
                ' dropped, so the value never starts with a bare point.
                If e.KeyChar = "." Then
                    'en el caso de punto (".") agregamos el 0
                    strResult = "."

                    If txt.TextLength = 0 Then
                        System.Windows.Forms.SendKeys.Send("{0}")
                        System.Windows.Forms.SendKeys.Send("{" + strResult + "}")
                        e.Handled = True
                        Return
                    End If

                    Punto = True
                    Permitido = True

                ElseIf Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then
                    Permitido = True
                Else
                    e.Handled = True
                    Return
                End If

                ' When the whole text is selected, it is cleared first, so the typed key replaces
                ' the old value.
                If Permitido And txt.SelectionLength = txt.TextLength Then
                    txt.Text = String.Empty
                End If

                If Punto Then

                    If txt.Text.Length <= 0 And strResult = "." Then
                        System.Windows.Forms.SendKeys.Send("{0}")
                        System.Windows.Forms.SendKeys.Send("{" + strResult + "}")
                        e.Handled = True
                        Return
                    End If

                    ' solo se permite un punto (".")
                    If txt.Text.IndexOf(strResult) >= 0 Then
                        e.Handled = True
                        Return
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try

    End Sub

    ''' <summary>
    ''' Same columns as cellTextBox_KeyPress; And binds tighter than Or here, so the
    ''' already-has-a-point test applies only to the point key.
    ''' </summary>
    Private Sub validar_Keypress(sender As Object, e As KeyPressEventArgs)
        Dim actcell As Integer = DataGridConversion.CurrentCell.ColumnIndex

        If actcell = 2 Or actcell = 5 Then

            Dim key As Char
            Dim txt As TextBox
            key = e.KeyChar
            txt = CType(sender, TextBox)
            If Char.IsNumber(key) Or key = ChrW(Keys.Back) Or key = "." And Not txt.Text.Contains(".") Then
                e.Handled = False
            Else
                e.Handled = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Once the name box has text, funciones.TAB gets the chance to move focus.
    ''' </summary>
    Private Sub txtNombreArticulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombreArticulo.KeyPress
        If txtNombreArticulo.Text.Length > 0 Then
            funciones.TAB(e)

        End If
    End Sub

    ''' <summary>
    ''' Each change with text reloads the search list, filtered by name with the text escaped
    ''' through MySqlHelper.EscapeString, and hides the barcode column. Emptying the box resets the
    ''' whole form.
    ''' </summary>
    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            If txtNombreArticulo.Text.Length > 0 Then
                If Busqueda = False Then
                    With mClassArticulo
                        If txtNombreArticulo.Text.Length > 0 Then
                            Inventario.iID_SUCURSAL = ComboArea.SelectedValue
                            .LlenarGrid(Inventario.DataArticuloConversion(" and a.id_linea <> 10 and nombre like '%" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "%'"))
                            .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                            .m_DataGridView.Columns(0).Visible = False 'Oculta la columna de codigo de barras   
                            .showList()
                        Else
                            txtIDArticulo.Text = ""
                            Busqueda = True
                            txtNombreArticulo.Text = ""

                        End If
                    End With
                End If
            Else
                Limpiar()

            End If
            ' Reset on every run, so Busqueda only ever skips one change.
            Busqueda = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtNombre_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtNombre_TextChanged")
        End Try
    End Sub

    Private Sub DataGridBusquedaCodigo_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridBusquedaCodigo.CurrentCellDirtyStateChanged
        If DataGridBusquedaCodigo.IsCurrentCellDirty Then
            DataGridBusquedaCodigo.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    ''' <summary>
    ''' Creates the columns only once; rows are not cleared here, and RecorrerCompuestos clears them
    ''' after each walk.
    ''' </summary>
    Sub CrearDataTableArticulo()
        If ArticuloTable.Columns.Contains("ID_ARTICULO") Then
            Return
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
    Sub CrearDataTableCompuestos()
        If CompuestosTable.Columns.Contains("ID_ARTICULO") Then
            Return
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
    ''' <summary>
    ''' Returns the unit cost of an article. A compound gets the cost of its recipe walk at its
    ''' production range, or at 1 when it has none. Any other article gets its latest status-1
    ''' price, or 0 when it has none.
    ''' </summary>
    Private Function EsCompuesto(ByVal IDArticulo As Integer, ByVal cantidadArt As Decimal) As Decimal
        Dim ranArt As String
        If cnx.DevolverCAMPO(Me.Name, "select compuesto from articulo where id_articulo = " & IDArticulo & "; ") = 1 Then 'verifica si el articulo es un compuesto 

            ranArt = cnx.DevolverCAMPO(Me.Name, "select rango from articulorangoproduccion where id_articulo  = " & IDArticulo & " and status=1;")
            If ranArt.Length > 0 Then
                Return RecorrerCompuestos(IDArticulo, ranArt, cantidadArt)
            Else
                Return RecorrerCompuestos(IDArticulo, 1, cantidadArt)
            End If
        Else 'sino no es compuesto
            Dim costo As String = cnx.DevolverCAMPO(Me.Name, "select  if(preciounitario is null, 0, preciounitario) as costo from compraprecioarticulo cpa where cpa.id_articulo = " & IDArticulo & " " & _
                                             "    and status = 1 order by fechaalta desc limit 1  ; ")
            If costo.Length > 0 Then
                Return CDec(costo)
            Else
                Return 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Costs one unit batch of a compound. Direct components are split into leaves and compounds,
    ''' TieneCompuesto expands the compounds, and the result is the sum of leaf quantity × cost; for
    ''' example, 0.5 × 20 + 2 × 3 = 16.
    ''' </summary>
    Private Function RecorrerCompuestos(ByVal iID_ARTICULO As Integer, Optional ByVal Rango As Decimal = 1, Optional ByVal cantidadArt As Decimal = 1) As Decimal
        Dim inicio As Integer = 0
        Dim total As Decimal = 0

        Dim retorno As MySqlDataReader
        Try
            CrearDataTableArticulo()
            CrearDataTableCompuestos()


            ' Quantities are divided by the compound's range, and a missing price becomes 0.00, so
            ' every leaf has a cost to multiply.
            retorno = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, (c.cantidad / " & Rango & ") as cantidad, u.unidad, " & _
                                   " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo  " & _
                                  " and status = 1 order by fechaalta desc limit 1) is null, 0.00, (select preciounitario from  compraprecioarticulo cpa " & _
                                  "where cpa.id_articulo = c.id_articulo    " & _
                                  "and status = 1 order by fechaalta desc limit 1)) as costo, a.compuesto  " & _
                                  " from compuestodetalle c " & _
                                  " inner join articulo a on (a.id_articulo = c.id_articulo)  " & _
                                  " left join unidad u on (a.id_unidad = u.id_unidad) " & _
                                  " where c.id_articulocompuesto=" & iID_ARTICULO & " and a.status=1 and c.status=1;")
            If retorno.HasRows Then
                While retorno.Read
                    If CObj(retorno.GetValue(7)) = 0 Then
                        ArticuloTable.Rows.Add(CObj(retorno.GetValue(0)), CObj(retorno.GetValue(1)), CObj(retorno.GetValue(2)), CObj(retorno.GetValue(3)), CObj(retorno.GetValue(4)), CObj(retorno.GetValue(5)), CObj(retorno.GetValue(6)), CObj(retorno.GetValue(7)))
                    Else
                        CompuestosTable.Rows.Add(CObj(retorno.GetValue(0)), CObj(retorno.GetValue(1)), CObj(retorno.GetValue(2)), CObj(retorno.GetValue(3)), CObj(retorno.GetValue(4)), CObj(retorno.GetValue(5)), CObj(retorno.GetValue(6)), CObj(retorno.GetValue(7)))
                    End If
                End While
            End If
            retorno.Close()
            cnx.Desconectar()
            ' The expansion starts at the first queued compound, so TieneCompuesto handles every
            ' compound found at this level.
            TieneCompuesto(inicio, cantidadArt, Rango)
            For Each r As DataRow In ArticuloTable.Rows
                total += (r(4) * r(6))
            Next
            ' Both scratch tables are emptied, so the next cost walk starts from nothing.
            ArticuloTable.Rows.Clear()
            CompuestosTable.Rows.Clear()
            Return total
        Catch ex As Exception
            ' On an exception, the part of the total summed so far is returned, and nothing is
            ' logged.
            Return total
        End Try
    End Function

    ''' <summary>
    ''' Expands queued compounds level by level. Each compound from Inicio to the current end is
    ''' replaced by its components, scaled by (recipe quantity / its range) × its own quantity.
    ''' Leaves go to ArticuloTable and new compounds are appended to the queue.
    ''' </summary>
    Private Sub TieneCompuesto(Optional ByVal Inicio As Integer = 0, Optional ByVal CantidadArt As Decimal = 1, Optional ByVal ranArt As Decimal = 1)
        Dim costoArt As Decimal = 0 'obtiene el total de costos de articulos multiplicados por sus cants 
        Dim conteo As Integer
        Dim retorno As MySqlDataReader
        Dim rangoArt As String = ""
        If CompuestosTable.Rows.Count > 0 Then
            conteo = CompuestosTable.Rows.Count
            For i As Integer = Inicio To conteo - 1

                ' costoArt holds the compound's scaled quantity (column 4), not a price; for
                ' example, quantity 2 with recipe 3 and range 1.5 gives 4.
                costoArt = CompuestosTable.Rows(i)(4)
                rangoArt = cnx.DevolverCAMPO(Me.Name, "select rango from articulorangoproduccion where id_articulo  = " & CompuestosTable.Rows(i)(2) & " and status=1;")

                ' A compound without an active range uses 1, so its recipe quantities are taken as
                ' they are.
                If Trim(rangoArt).Length = 0 Then
                    ranArt = 1
                Else
                    ranArt = rangoArt
                End If

                retorno = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, (c.cantidad/ " & ranArt & ") * " & costoArt & " as cantidad, u.unidad, " & _
                                       " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " & _
                                       " and status = 1 order by fechaalta desc limit 1) is null, 0.00, (select preciounitario from " & _
                                       " compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " & _
                                       " and status = 1 order by fechaalta desc limit 1)) as costo, a.compuesto  " & _
                                      " from compuestodetalle c " & _
                                      " inner join articulo a on (a.id_articulo = c.id_articulo)  " & _
                                      " left join unidad u on (a.id_unidad = u.id_unidad) " & _
                                      " where c.id_articulocompuesto=" & CompuestosTable.Rows(i)(2) & " and a.status=1 and c.status=1;")

                If retorno.HasRows Then
                    While retorno.Read
                        If CObj(retorno.GetValue(7)) = 1 Then
                            CompuestosTable.Rows.Add(CObj(retorno.GetValue(0)), CObj(retorno.GetValue(1)), CObj(retorno.GetValue(2)), CObj(retorno.GetValue(3)), CObj(retorno.GetValue(4)), CObj(retorno.GetValue(5)), CObj(retorno.GetValue(6)), CObj(retorno.GetValue(7)))
                        Else
                            ArticuloTable.Rows.Add(CObj(retorno.GetValue(0)), CObj(retorno.GetValue(1)), CObj(retorno.GetValue(2)), CObj(retorno.GetValue(3)), CObj(retorno.GetValue(4)), CObj(retorno.GetValue(5)), CObj(retorno.GetValue(6)), CObj(retorno.GetValue(7)))
                        End If
                    End While
                End If
                retorno.Close()
                cnx.Desconectar()
            Next

            ' Recurses only when this pass queued new compounds, and starts at the first new one,
            ' so each queued row is expanded once. The walk stops when a level adds no compounds.
            If conteo < CompuestosTable.Rows.Count Then
                TieneCompuesto(conteo,
                                       1,
                                       1)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Keys typed while the result grid has focus are passed to the name box, whose TextChanged
    ''' runs the search again. Backspace removes the last character.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress

        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtNombreArticulo.Text.Length > 0 Then
                    txtNombreArticulo.Text = Mid(txtNombreArticulo.Text, 1, Len(txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' A new conservador choice shows its unit and sets its quantity back to 0.
    ''' </summary>
    Private Sub ComboConservador_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboConservador.SelectionChangeCommitted

        MostrarConservador()
    End Sub

    ''' <summary>
    ''' The conservador quantity accepts digits and a single decimal point.
    ''' </summary>
    Private Sub txtCantidadConservador_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidadConservador.KeyPress
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCantidadConservador.Text, e)

    End Sub

    ''' <summary>
    ''' Uses the same inventory gates as the insert button. The internal sales form opens as a
    ''' dialog, and this form closes once that dialog returns.
    ''' </summary>
    Private Sub btnVentaInterna_Click(sender As Object, e As EventArgs) Handles btnVentaInterna.Click
        If Not Inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then
            Return
        End If
        If Not Inventario.pararOperaciones(Me.Name, IDSucursal, "") Then
            frmVentasInternasV2.ShowDialog()
            Me.Close()
        End If
    End Sub


    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click

    End Sub
End Class
