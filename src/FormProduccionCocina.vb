''' <summary>
''' Records kitchen production for one branch and lets a past production be cancelled. The user
''' picks a compound article through a type-ahead search grid and enters batches and optional
''' extras; the form then shows the components and a unit cost computed by walking the recipe tree
''' in compuestodetalle. Saving checks the total against the inventory maximum and asks for
''' confirmation twice. Producir then writes the main movement and AltaProduccionExtra writes the
''' extras movement. The Inventario and compra objects are shared state: properties are set one by
''' one before each call. The labels lblIDCompuesto, lblRango and lblTotal carry values that later
''' steps read back as inputs.
''' </summary>
Public Class FormProduccionCocina

    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private perfil As New ClassPerfiles
    Private compra As New ClassCompra
    Public insertar As Boolean
    Private Inventario As New ClassInventario
    ''' <summary>
    ''' Empty table that limpiargrid binds to DataGridProduccion to blank it.
    ''' CrearDataTableProduccion adds its columns once, on Load.
    ''' </summary>
    Private InventarioTable As New DataTable("Inventario")
    ''' <summary>
    ''' Type-ahead helper attached to txtNombre and DataGridBusquedaCodigo in Load.
    ''' txtNombre_TextChanged refills its grid on every change, so it must exist before any text is
    ''' typed.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    ''' <summary>
    ''' Scratch table for the cost calculation. It collects components whose compuesto flag is not
    ''' 1, and their quantity times price is summed as the cost. RecorrerCompuestos empties it when
    ''' it starts and again when it finishes.
    ''' </summary>
    Private ArticuloTable As New DataTable("Articulo")
    ''' <summary>
    ''' Scratch table for the cost calculation. It holds compound components that TieneCompuesto
    ''' still has to expand into their own components. It is emptied at the same points as
    ''' ArticuloTable.
    ''' </summary>
    Private CompuestosTable As New DataTable("Articulo")


    Private Sub FormProduccionCocina_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable

        ' Each active image row overwrites imglogo in turn, so the last row returned is the one
        ' shown. With no rows, imglogo keeps whatever it already held.
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        For Each row As Object In dt.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo

        ' The columns must exist before limpiargrid binds InventarioTable to the production grid
        ' during Shown.
        CrearDataTableProduccion()

        Const BuscarCliente = 43

        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtNombre, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = BuscarCliente
        End With
    End Sub
    ''' <summary>
    ''' The query filters on a single fixed id_sucursal, so the combo lists at most that branch.
    ''' Every later query reads ComboSucursal.SelectedValue, so this must run before Limpiar and
    ''' LlenarProduccion.
    ''' </summary>
    Private Sub LlenarCombo()

        cnx.LlenarCombo("select * from sucursal where  id_sucursal= 19;", ComboSucursal, "nombre", "id_sucursal")
    End Sub

    ''' <summary>
    ''' Lists today's active production movements for the selected branch. The production movement
    ''' type is the first active tipomovimientoinventario row with produccion=1. A cheap existence
    ''' query runs first, and the joined listing runs only when at least one movement exists.
    ''' </summary>
    Private Sub LlenarProduccion()
        If cnx.devolverRegistro(Name, "select im.id_inventariomovimiento  from inventariomovimiento im " _
                          & "  where im.id_sucursal=" & ComboSucursal.SelectedValue & " and date(im.fechaalta)=date(now()) and " _
                          & " im.ID_TIPOMOVIMIENTOINVENTARIO = (select ID_TIPOMOVIMIENTOINVENTARIO from tipomovimientoinventario " _
                          & " where produccion=1 and status=1 limit 1) " _
                          & " and im.status=1 " _
                          & " limit 1;") = True Then
            ' Only detail rows with produccion=1 are listed. Producir sets iPRODUCCION to 1 before
            ' writing the produced article's detail and to 0 before writing each component's
            ' detail.
            DataGridProduccionesDia.DataSource = cnx.DataTable(" select im.fechaalta as fecha,im.id_inventariomovimiento as Folio, a.nombre as articulo ,imd.cantidad  as CantidadProduccion from inventariomovimiento im  " _
                                                               & " inner join inventariomovimientodetalle imd on (im.ID_INVENTARIOMOVIMIENTO = imd.ID_INVENTARIOMOVIMIENTO and im.ID_SUCURSAL = imd.ID_SUCURSAL) " _
                                                               & " inner join articulo a on ( a.id_articulo = imd.id_articulo) " _
                                                               & " where im.ID_TIPOMOVIMIENTOINVENTARIO = (select ID_TIPOMOVIMIENTOINVENTARIO from tipomovimientoinventario where produccion=1 and status=1 limit 1) " _
                                                               & " and date(im.fechaalta)=date(now()) and imd.produccion=1 and im.id_sucursal=" & ComboSucursal.SelectedValue & " and im.status=1 " _
                                                               & "order by im.fechaalta desc;")
            funciones.AlternarColoresGrid(DataGridProduccionesDia)
        Else
            ' When there is no production today the grid is cleared instead of being bound to an
            ' empty result.
            funciones.limpiarGrid(DataGridProduccionesDia)
        End If
    End Sub

    Private Sub CrearDataTableProduccion()
        ' The guard makes repeated calls harmless, because the columns are added only once. All
        ' columns are strings, and the grid's numeric cells are converted when they are read.
        If (InventarioTable.Columns.Contains("ID_ARTICULO")) Then
            Return
        End If
        With InventarioTable
            .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
            .Columns.Add("NOMBRE", Type.GetType("System.String"))
            .Columns.Add("CANTIDAD", Type.GetType("System.String"))
            .Columns.Add("CANTIDADINVENTARIO", Type.GetType("System.String"))
            .Columns.Add("UNIDAD", Type.GetType("System.String"))
        End With
    End Sub
    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        ' The branch is set on Inventario before DataInventarioProduccion is called, the same
        ' order txtNombre_TextChanged uses.
        Inventario.iID_SUCURSAL = ComboSucursal.SelectedValue
        ClassBusquedas.MuestraProveedor(Inventario.DataInventarioProduccion(""), lblIDCompuesto, txtNombre, 0, 1, Me, 5)
        ' Works from whatever lblIDCompuesto holds after the search dialog. If it is empty,
        ' nothing happens.
        MostrarArticulosCompuesto()
    End Sub
    ''' <summary>
    ''' Resets the quantity to one batch and clears the range, total and extras. If the article has
    ''' components, it fills DataGridProduccion through Inventario, loads lblRango, prices every row
    ''' and totals them. If it has no components, it warns and blanks the grid.
    ''' </summary>
    Sub MostrarArticulosCompuesto()
        Try
            If lblIDCompuesto.Text.Length > 0 Then
                With Inventario
                    lblRango.Text = ""
                    lblTotal.Text = ""
                    txtExtras.Text = ""
                    .iID_ARTICULO = lblIDCompuesto.Text
                    .dCANTIDADNECESARIA = 1
                    txtCantidad.Text = 1
                    If Not .ComprobarArticulosCompuesto() Then
                        ShowMsg("El artículo que quiere producir aun no tiene compuestos", ShowMsgImage.Alert)
                        limpiargrid()
                        txtNombre.Focus()
                    Else
                        .MostrarArticulosCompuesto(DataGridProduccion)
                        ' The range is the number of units one batch yields. It falls back to 1
                        ' when the article has no articulorangoproduccion row or that row has
                        ' status 0. Example: rango 12 with status 1 gives 12; status 0 gives 1.
                        lblRango.Text = cnx.DevolverCAMPO(Name, "select if(ar.rango is null, 1 ,  if(ar.status=0,1,ar.rango)) from articulo a left join articulorangoproduccion ar on (ar.id_articulo = a.id_articulo)  where a.id_articulo=" & lblIDCompuesto.Text & " ")
                        txtCantidad.Focus()
                    End If
                End With
                ' Each row's COSTO is the component's per-unit cost from EsCompuesto times its
                ' CANTIDAD. Example: 0.5 of an ingredient whose latest price is 80 gives 40. For a
                ' compound component, EsCompuesto returns the cost of one unit of it, so the same
                ' multiplication applies.
                For Each row As DataGridViewRow In DataGridProduccion.Rows
                    If row.Cells("CANTIDAD").Value IsNot DBNull.Value Then
                        If row.Cells("CANTIDAD").Value IsNot "" Then
                            row.Cells("COSTO").Value = EsCompuesto(CInt(row.Cells("ID_ARTICULO").Value), CDec(row.Cells("CANTIDAD").Value)) * row.Cells("CANTIDAD").Value
                        End If
                    End If
                Next

                ' Runs only after every COSTO cell has been filled, because CostoTotal adds them
                ' all.
                CostoTotal()
            End If

        Catch myerror As MySql.Data.MySqlClient.MySqlException
            cnx.Log(myerror.Message, Me.Name, "MostrarArticulosCompuesto")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarArticulosCompuesto")
            ShowMsg("No se pudo calcular el costo del artículo", ShowMsgImage.Critical)
            Limpiar()
        End Try

    End Sub
    ''' <summary>
    ''' Adds up every COSTO cell and divides by the range, which gives the cost per produced unit
    ''' that Producir stores as the unit price. Example: components costing 120 for one batch with
    ''' rango 12 give 10.000. An empty lblRango counts as 1. The result is formatted with three
    ''' decimals and thousands separators.
    ''' </summary>
    Private Sub CostoTotal()
        txtPrecio.Text = 0
        Dim totalCostos As Decimal = 0
        Dim rango As Decimal = 1
        If lblRango.Text.Length > 0 Then
            rango = lblRango.Text
        End If
        For Each row As DataGridViewRow In DataGridProduccion.Rows
            totalCostos += CDec(row.Cells("COSTO").Value)
        Next
        txtPrecio.Text = Format(totalCostos / rango, "##,##0.000")
    End Sub

    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        If Not Inventario.fnInventarioCapturado(Name, IDSucursal, NombreSucursal) Then
            Exit Sub
        End If
        ' While Alta runs the button is disabled. The F1 handler checks Enabled, so the shortcut
        ' cannot start a second save. Alta catches its own exceptions, so the button is always
        ' re-enabled.
        TSInsertar.Enabled = False
        Alta()
        TSInsertar.Enabled = True

    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click

        Me.Close()

    End Sub
    ''' <summary>
    ''' Validates the total against the branch's inventory maximum and asks for confirmation twice.
    ''' It then refills the components for the entered quantity, runs Producir and
    ''' AltaProduccionExtra, resets the form and refreshes today's list. Returns False on any
    ''' rejection or logged error.
    ''' </summary>
    Private Function Alta() As Boolean
        Dim sExtras As String
        Dim Maximo As String
        Dim dialog As formMsgValidar
        Dim Mensaje As String = ""
        sExtras = ""
        Maximo = ""
        Try
            ' lblTotal is filled only by SubTotal, which needs lblRango. Until the quantity has
            ' been committed with Enter or by leaving the box, saving stops here without any
            ' message.
            If Trim(lblTotal.Text).Length > 0 Then
                ' A row comes back only when the branch's active inventario row for the article
                ' has maximo at least lblTotal. Example: maximo 50 with total 60 returns nothing,
                ' which leads to the error branch below.
                Maximo = cnx.DevolverCAMPO(Name, "select maximo from inventario where id_sucursal='" & ComboSucursal.SelectedValue & "' " _
                                            & "and id_articulo='" & Trim(lblIDCompuesto.Text) & "' " _
                                            & "and maximo >= '" & Trim(lblTotal.Text) & "' and status=1;")
                If Trim(Maximo).Length = 0 Then

                    ' Reads the maximum again only to show it. A fractional value is truncated to
                    ' three decimals and a whole one to an integer. Example: 12.5 displays as
                    ' 12.500 and 50.0000 as 50.
                    Maximo = cnx.DevolverCAMPO(Name, "select if(mod(maximo,1),truncate(maximo,3),truncate(maximo,0)) as max from inventario where id_sucursal='" & ComboSucursal.SelectedValue & "' " _
                                        & "and id_articulo='" & Trim(lblIDCompuesto.Text) & "' " _
                                        & "and status=1;")
                    ShowMsg("REVISE BIEN LA CANTIDAD TOTAL, " & vbNewLine & "SU MÁXIMO DE PRODUCCIÓN TOTAL ES " & Maximo & " ", ShowMsgImage.Critical)
                    Return False
                End If
            Else
                Return False
            End If
            If txtExtras.Text <> "" Then
                sExtras = txtExtras.Text
            Else
                ' The default of 0 only affects the confirmation text. Extras are saved only when
                ' txtExtras is non-empty.
                sExtras = 0
            End If
            Mensaje = "Producción de: " & Trim(txtNombre.Text) & vbNewLine _
                                                  & "Cantidad: " & Trim(txtCantidad.Text) & "  con Rango de: " & lblRango.Text _
                                                  & vbNewLine & "Total de producción: " & lblTotal.Text & vbNewLine & "Y Extras: " & sExtras
            dialog = New formMsgValidar(Mensaje, 30000, "VERIFIQUE QUE LOS DATOS SEAN CORRECTOS:")
            dialog.ShowDialog()
            ' The validation dialog must report bValor as True. A second Yes/No prompt with the
            ' same details then follows, and answering No at either step cancels without writing
            ' anything.
            If Not dialog.bValor Then
                Return False
            End If
            If ShowMsg("VERIFIQUE QUE LOS DATOS SEAN CORRECTOS:" & vbNewLine & vbNewLine & "Producción de: " & Trim(txtNombre.Text) & vbNewLine _
                                                  & "Cantidad: " & Trim(txtCantidad.Text) & "  con Rango de: " & lblRango.Text _
                                                  & vbNewLine & "Total de producción: " & lblTotal.Text & vbNewLine & "Y Extras: " & sExtras, "¿Desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then
                Return False
            End If

            ' Both the quantity and the article must be set, and the quantity must be above zero.
            ' The comparison relies on Visual Basic converting the text to a number.
            If txtCantidad.Text.Length > 0 And lblIDCompuesto.Text.Length > 0 Then
                If txtCantidad.Text > 0 Then
                    With Inventario

                        .iID_ARTICULO = CInt(lblIDCompuesto.Text)

                        If txtCantidad.Text.Length > 0 Then
                            .dCANTIDADNECESARIA = Trim(txtCantidad.Text)
                        Else
                            .dCANTIDADNECESARIA = 1
                        End If

                        .iID_SUCURSAL = ComboSucursal.SelectedValue
                        ' The grid is refilled with dCANTIDADNECESARIA set to the entered
                        ' quantity. Producir takes each row's CANTIDAD out of stock, so this
                        ' refresh has to happen immediately before it.
                        .MostrarArticulosCompuesto(DataGridProduccion)
                    End With
                    ' If Producir fails, the extras are not recorded. AltaProduccionExtra rethrows
                    ' its errors, so they reach this function's catch blocks after the main
                    ' production has already been written, and there they are only logged.
                    If Not Producir() Then
                        ShowMsg("No se pudo completar la producción", ShowMsgImage.Critical)
                        Return False
                    End If
                    AltaProduccionExtra()
                    ShowMsg("Producción Exitosa", ShowMsgImage.Info)
                    ' The form is reset first, then today's list is reloaded so it includes the
                    ' new movement.
                    Limpiar()
                    LlenarProduccion()
                Else
                    ShowMsg("Verifique la cantidad y el producto que se va producir", ShowMsgImage.Alert)
                End If

            End If

            Return True
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            cnx.Log(myerror.Message, Me.Name, "Alta")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Alta")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes one production movement. The produced article's detail is written and its stock
    ''' updated through ActualizaAumentaInventario, with a purchase-price record priced at
    ''' txtPrecio. Then every component row in DataGridProduccion gets a detail and a call to
    ''' ActualizaDisminuyeInventario. Returns False only when an exception is logged. Nothing here
    ''' rolls back the writes made before a failure.
    ''' </summary>
    Function Producir() As Boolean
        Dim iDIinventariomovimiento As Integer
        Dim Folioinventariomovimiento As Integer
        Dim sPrecio As String
        Dim dPrecio As Decimal = 0
        Dim articuloCompuesto As String = ""
        Try
            ' With an empty component grid nothing is written, yet the function still returns
            ' True.
            If DataGridProduccion.RowCount > 0 Then
                With Inventario
                    .iID_TIPOMOVIMIENTOINVENTARIO = .DevolverIDproduccion()
                    ' When articuloproduccionligado links the selected article to another one, the
                    ' movement and the stock increase use the linked article. The price record and
                    ' the sale check below still use lblIDCompuesto.
                    articuloCompuesto = cnx.DevolverCAMPO(Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & CInt(lblIDCompuesto.Text) & " ")
                    If articuloCompuesto.Length > 0 Then
                        .iID_ARTICULO = CInt(articuloCompuesto)
                    Else
                        .iID_ARTICULO = CInt(lblIDCompuesto.Text)
                    End If

                    .iID_SUCURSAL = ComboSucursal.SelectedValue
                    ' GuardarProduccion receives the quantity in batches, and the returned folio
                    ' identifies the movement that AltaMovimientoInventario records. Passing 0
                    ' marks the main production; AltaProduccionExtra passes 1.
                    .dCANTIDAD = Trim(txtCantidad.Text)
                    .dRango = Trim(lblRango.Text)
                    Folioinventariomovimiento = .GuardarProduccion(0)
                    .sDETALLES = Trim(txtDetalles.Text)
                    .AltaMovimientoInventario("", "produccion", Folioinventariomovimiento, "", 1, 0)
                    .iPRODUCCION = 1
                    ' From here on, quantities are in units: batches times range. Example: 2
                    ' batches with rango 12 give 24 units, which is the amount for both the stock
                    ' increase and the price record.
                    .dCANTIDAD = Trim(txtCantidad.Text) * Trim(lblRango.Text)
                    .dCANTIDADTOTAL = .dCANTIDAD

                    compra.iID_ARTICULO = CInt(lblIDCompuesto.Text)
                    ' txtPrecio holds the per-unit cost from CostoTotal. When it is empty the
                    ' price stays 0.
                    If txtPrecio.Text.Length > 0 Then
                        dPrecio = Trim(txtPrecio.Text)
                    End If
                    sPrecio = dPrecio
                    If sPrecio.Length = 0 Then sPrecio = 0
                    compra.dPRECIOUNITARIO = sPrecio
                    compra.dCANTIDADTOTAL = Trim(txtCantidad.Text) * Trim(lblRango.Text)

                    compra.iID_SUCURSAL = ComboSucursal.SelectedValue
                    ' The id returned for the new purchase-price record is kept in
                    ' iID_COMPRAPRECIOARTICULO so the detail written next is linked to it.
                    ' Eliminar later follows this link through inventariomovimientodetalleprecio
                    ' to deactivate the record.
                    iDIinventariomovimiento = compra.AltaPrecioArticulo("", 2)
                    .iID_COMPRAPRECIOARTICULO = iDIinventariomovimiento

                    .dPRECIOUNITARIO = CDec(sPrecio)
                    ' Writes the produced article's detail before its stock is increased. This
                    ' call passes False as the third argument, while the component details in the
                    ' loop pass True.
                    .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                    .ActualizaAumentaInventario()
                    ' iID_COMPRAPRECIOARTICULO and dPRECIOUNITARIO are not reassigned inside this
                    ' loop, so they still hold the produced article's values.
                    For Each row As DataGridViewRow In DataGridProduccion.Rows
                        .iID_ARTICULO = CInt(row.Cells("ID_ARTICULO").Value)
                        ' If a component has no inventario row in this branch, one is created with
                        ' existencia 0 and fixed defaults. The decrease that follows then has a
                        ' row to work on.
                        If Not cnx.devolverRegistro(Name, " select * from inventario where id_articulo = " & row.Cells("id_articulo").Value & " " _
                                               & " and id_sucursal = " & ComboSucursal.SelectedValue & " limit 1;") Then
                            cnx.manipuladorDatos(" insert into inventario set  id_articulo = " & row.Cells("id_articulo").Value & ", " _
                                                      & " id_sucursal = " & ComboSucursal.SelectedValue & ", " _
                                                      & " existencia= 0,id_tiposalida=1,reorden=1,minimo=1,maximo=1,status=1,fechaalta=now(),recordar=0 ;", False)

                        End If

                        ' CANTIDAD already covers the full quantity, because Alta refilled the
                        ' grid with the entered batches.
                        .dCANTIDAD = CDec(row.Cells("CANTIDAD").Value)
                        .dCANTIDADTOTAL = .dCANTIDAD
                        .iPRODUCCION = 0
                        .ActualizaDisminuyeInventario()
                        .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                    Next
                    ' Only when the produced article has venta = 1 in this branch is
                    ' produccionTemporalVenta called, with the batches and the range rather than
                    ' the unit total.
                    If cnx.devolverRegistro(Name, "select venta from inventario where id_sucursal = " & ComboSucursal.SelectedValue & " and id_articulo = " & lblIDCompuesto.Text & "  AND VENTA = 1 ") Then
                        .produccionTemporalVenta(ComboSucursal.SelectedValue, lblIDCompuesto.Text, Trim(txtCantidad.Text), Trim(lblRango.Text))
                    End If
                End With
            End If
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            cnx.Log(myerror.Message(), "FormProduccion", "Producir")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message(), "FormProduccion", "Producir")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Records the extras as a separate production movement, using GuardarProduccion(1). Extras are
    ''' plain units and are not multiplied by the range. Unlike Producir, this method does not
    ''' consume components and calls neither stock-update method. It runs only when txtExtras has
    ''' text. Errors are logged and rethrown to Alta.
    ''' </summary>
    Private Sub AltaProduccionExtra()
        Dim iIDFolio As Integer
        Dim iIDproductocompraligado As Integer
        Dim sPrecio As String
        Dim dPrecio As Decimal = 0
        Dim articuloCompuesto As String = ""
        Try
            If Trim(txtExtras.Text).Length > 0 Then
                With Inventario
                    articuloCompuesto = cnx.DevolverCAMPO(Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & CInt(lblIDCompuesto.Text) & " ")
                    If articuloCompuesto.Length > 0 Then
                        .iID_ARTICULO = CInt(articuloCompuesto)
                    Else
                        .iID_ARTICULO = CInt(lblIDCompuesto.Text)
                    End If

                    .iID_TIPOMOVIMIENTOINVENTARIO = .DevolverIDproduccion()
                    .iID_SUCURSAL = ComboSucursal.SelectedValue
                    ' dCANTIDAD is the number of extra units, for example 3. It serves both
                    ' GuardarProduccion and the detail written below.
                    .dCANTIDAD = Trim(txtExtras.Text)
                    .dRango = Trim(lblRango.Text)
                    iIDFolio = .GuardarProduccion(1)
                    .AltaMovimientoInventario("", "produccion", iIDFolio, "", 1, 0)
                    .iPRODUCCION = 1
                    .dCANTIDAD = Trim(txtExtras.Text)
                    .dCANTIDADTOTAL = .dCANTIDAD

                    compra.iID_ARTICULO = CInt(lblIDCompuesto.Text)
                    If txtPrecio.Text.Length > 0 Then
                        dPrecio = Trim(txtPrecio.Text)
                    End If
                    sPrecio = dPrecio
                    If sPrecio.Length = 0 Then sPrecio = 0
                    compra.dPRECIOUNITARIO = sPrecio
                    ' The price record covers only the extra units, priced at the same per-unit
                    ' cost as the main production.
                    compra.dCANTIDADTOTAL = Trim(txtExtras.Text)

                    compra.iID_SUCURSAL = ComboSucursal.SelectedValue
                    iIDproductocompraligado = compra.AltaPrecioArticulo("", 2)

                    .iID_COMPRAPRECIOARTICULO = iIDproductocompraligado

                    .dPRECIOUNITARIO = CDec(sPrecio)
                    .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")


                    ' Extras reach the sale side through produccionExtraTemporalVenta only when
                    ' the article has venta = 1 in this branch, just as in Producir.
                    If cnx.devolverRegistro(Name, "select venta from inventario where id_sucursal = " & ComboSucursal.SelectedValue & " and id_articulo = " & lblIDCompuesto.Text & "  AND VENTA = 1 ") Then
                        .produccionExtraTemporalVenta(ComboSucursal.SelectedValue, lblIDCompuesto.Text, Trim(txtExtras.Text), Trim(lblRango.Text))
                    End If
                End With
            End If
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            ' Errors are logged under the method name "Producir" and rethrown so Alta's catch
            ' blocks receive them.
            cnx.Log(myerror.Message(), "FormProduccion", "Producir")
            Throw
        Catch ex As Exception
            cnx.Log(ex.Message(), "FormProduccion", "Producir")
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to insert mode. It shows the next folio, clears the selected article,
    ''' range, total and component grid, and shows the insert button again instead of the cancel
    ''' button.
    ''' </summary>
    Sub Limpiar()
        funciones.RecorrerControles(Me, False)
        MostrarID()
        lblIDCompuesto.Text = ""
        txtNombre.Focus()
        lblRango.Text = ""
        lblTotal.Text = ""
        limpiargrid()
        MostrarBotones()
    End Sub

    Private Sub limpiargrid()
        ' The grid is bound to InventarioTable and that table's rows are cleared, which empties
        ' the grid while keeping its columns.
        DataGridProduccion.DataSource = InventarioTable
        CType(DataGridProduccion.DataSource, DataTable).Rows.Clear()
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        Limpiar()
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' Keystrokes are filtered so the box accepts a number with at most one decimal point.
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCantidad.Text, e)
    End Sub


    Private Sub FormProduccionCocina_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The combo is filled first because Limpiar and LlenarProduccion read
        ' ComboSucursal.SelectedValue. The form's data is loaded on Shown rather than on Load.
        LlenarCombo()
        Limpiar()
        LlenarProduccion()
        txtNombre.Focus()
        funciones.AlternarColoresGrid(DataGridProduccionesDia)
    End Sub
    Private Sub MostrarID()
        ' txtID shows the folio the next movement is expected to take and is locked against
        ' typing. btnBuscarProduccion is the only place that writes a folio into it.
        txtID.Text = cnx.ultimo_id("inventariomovimiento", "lannenexadministrativo")
        txtID.Enabled = False
    End Sub

    ''' <summary>
    ''' Enter commits the quantity: SubTotal recomputes lblTotal and the component grid is refilled
    ''' for that quantity. COSTO cells and txtPrecio are not recalculated here, so txtPrecio keeps
    ''' the per-unit cost.
    ''' </summary>
    Private Sub txtCantidad_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCantidad.KeyDown
        If e.KeyCode = Keys.Enter And txtCantidad.Text.Length > 0 Then
            With Inventario
                If lblIDCompuesto.Text.Length > 0 Then
                    .iID_ARTICULO = lblIDCompuesto.Text
                    ' Text made only of spaces passes the outer length check but is empty once
                    ' trimmed, so it falls back to one batch.
                    If Trim(txtCantidad.Text).Length = 0 Then
                        .dCANTIDADNECESARIA = 1
                    Else
                        .dCANTIDADNECESARIA = Trim(txtCantidad.Text)
                    End If

                    SubTotal()
                    .MostrarArticulosCompuesto(DataGridProduccion)

                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Computes lblTotal as range times batches plus extras; Alta checks this figure against the
    ''' inventory maximum. Example: rango 12, 2 batches and 3 extras give 27. An empty quantity
    ''' counts as one batch and empty extras as zero. Nothing happens until an article and a range
    ''' are set.
    ''' </summary>
    Private Sub SubTotal()
        If lblIDCompuesto.Text.Length > 0 AndAlso lblRango.Text.Length > 0 Then
            Dim dSubTotal As Decimal
            Dim Extras As Decimal
            Dim cantidad As Decimal
            If txtExtras.Text.Length = 0 Then
                Extras = 0
            Else
                Extras = txtExtras.Text
            End If

            If txtCantidad.Text.Length = 0 Then
                cantidad = 1
            Else
                cantidad = txtCantidad.Text

            End If
            dSubTotal = CDec(lblRango.Text) * cantidad
            dSubTotal = dSubTotal + Extras
            lblTotal.Text = dSubTotal
        End If
    End Sub

    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try

            ' While the search list has focus, letters, digits, spaces and backspace are copied
            ' into txtNombre. The user keeps typing the filter, and every change triggers a new
            ' query through txtNombre_TextChanged.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombre.Text = txtNombre.Text + e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtNombre.Text.Length > 0 Then
                    txtNombre.Text = Mid(txtNombre.Text, 1, Len(txtNombre.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombre.Text = txtNombre.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message(), Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub txtNombre_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.TextChanged
        Try
            If txtNombre.Text.Length > 0 Then
                With mClassArticulo
                    If txtNombre.Text.Length > 0 Then
                        Inventario.iID_SUCURSAL = ComboSucursal.SelectedValue
                        ' Backslashes are escaped before single quotes are doubled, so the
                        ' backslashes added by the first replacement are not affected by the
                        ' second. The fragment is passed to DataInventarioProduccion as an extra
                        ' LIKE condition on nombre.
                        .LlenarGrid(Inventario.DataInventarioProduccion(" and nombre like '%" & txtNombre.Text.Replace("\", "\\").Replace("'", "''") & "%' "))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .showList()
                        ' Column 0 of the search grid is hidden, while column 1 is the helper's
                        ' ColumnaDefault.
                        .m_DataGridView.Columns(0).Visible = False
                    Else
                        lblIDCompuesto.Text = ""
                        lblRango.Text = ""
                    End If
                End With
            Else
                ' Clearing the name resets the whole form, including the selected article and the
                ' component grid.
                Limpiar()
            End If
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            cnx.Log(myerror.Message, Me.Name, "txtNombre_TextChanged")
        Catch myerror As Exception
            cnx.Log(myerror.Message, Me.Name, "txtNombre_TextChanged")
        End Try
    End Sub

    Private Sub btnBuscarProduccion_Click(sender As Object, e As EventArgs) Handles btnBuscarProduccion.Click
        Dim fecha As String = ""
        Dim fechafolio As String = ""
        Try
            txtID.Clear()
            ' The folio search is limited to productions after the branch's latest fechainventario
            ' in inventariodiferencias. With no such date, every active production in the branch
            ' is listed.
            fecha = cnx.DevolverCAMPO(Name, " SELECT max(fechainventario) FROM inventariodiferencias where id_sucursal='" & ComboSucursal.SelectedValue & "' limit 1; ")
            If Trim(fecha).Length > 0 Then
                fechafolio = " and im.fechaalta >= '" & funciones.ConvertirFechaHoraaMysql(fecha) & "' "
            End If

            ' MuestraProduccion receives the result and the targets txtID, txtNombre and
            ' txtCantidad with column indexes 0, 1 and 2. txtCantidad therefore gets the produced
            ' detail's imd.cantidad, which Eliminar later uses as the amount to subtract.
            ClassBusquedas.MuestraProduccion(cnx.DataTable(" select im.id_inventariomovimiento,a.nombre, imd.cantidad ,im.fechaalta" _
                                            & " from inventariomovimiento im " _
                                            & " inner join tipomovimientoinventario tmi on (im.id_tipomovimientoinventario = tmi.id_tipomovimientoinventario) " _
                                            & " inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.ID_INVENTARIOmovimientosucursal = im.ID_SUCURSAL) " _
                                            & " inner join articulo a on ( a.id_articulo = imd.id_articulo) " _
                                            & " where tmi.produccion=1 and im.status=1 and imd.produccion=1 and im.id_sucursal = " & ComboSucursal.SelectedValue & fechafolio _
                                            & "  order by fechaalta desc ;"), txtID, txtNombre, txtCantidad, 0, 1, 2, Me, 5)
            If Trim(txtID.Text).Length > 0 Then
                ' The produced article is the folio's detail with produccion = 1. It is stored in
                ' lblIDCompuesto, where Eliminar reads it.
                lblIDCompuesto.Text = cnx.DevolverCampoParametros("select imd.id_articulo from inventariomovimientodetalle imd where imd.id_inventariomovimiento = ?p0 and imd.id_sucursal = ?p1 and imd.produccion = 1 limit 1;", CInt(Trim(txtID.Text)), ComboSucursal.SelectedValue)
                MostrarProduccion()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarProduccion_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the folio's component details, those with produccion = 0, in the production grid. The
    ''' inner join on unidad drops articles that have no unit. The cancel button appears once the
    ''' movement has been found in this branch.
    ''' </summary>
    Private Sub MostrarProduccion()
        Dim folio As Integer = CInt(Trim(txtID.Text))
        DataGridProduccion.DataSource = cnx.DataTable(" select a.id_articulo,a.nombre, imd.cantidad, 1 as mayor " _
                                                      & " from inventariomovimiento im " _
                                                      & " inner join tipomovimientoinventario tmi on (im.id_tipomovimientoinventario = tmi.id_tipomovimientoinventario) " _
                                                      & " inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento) " _
                                                      & " inner join articulo a on ( a.id_articulo = imd.id_articulo) " _
                                                      & " inner join unidad u on (u.id_unidad = a.id_unidad) " _
                                                      & " where tmi.produccion=1 and im.status=1 and imd.produccion=0 and im.id_inventariomovimiento= " & folio & "  " _
                                                      & " and im.id_sucursal = " & ComboSucursal.SelectedValue & " ;")

        If cnx.devolverRegistro(Name, "select * from inventariomovimiento where id_sucursal=" & ComboSucursal.SelectedValue & " and id_inventariomovimiento=" & folio & "") Then
            MostrarBotones(True)

        End If

    End Sub
    ''' <summary>
    ''' Exactly one of insert and cancel is visible. Calling it with no argument returns to insert
    ''' mode.
    ''' </summary>
    Private Sub MostrarBotones(Optional ByVal Mostrar As Boolean = False)
        TSInsertar.Visible = Not Mostrar
        TSEliminar.Visible = Mostrar
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click

        ' Cancelling needs the same inventory gate as inserting.
        If Not Inventario.fnInventarioCapturado(Name, IDSucursal, NombreSucursal) Then
            Exit Sub
        End If

        Eliminar()

    End Sub
    ''' <summary>
    ''' Cancels the displayed folio. Its movement, detail, detail-price and linked purchase-price
    ''' rows are set to status 0, and temporalventa is adjusted in one of two ways. Without any
    ''' active temporalventa row for the article, it only shows a message. Invalid folio or article
    ''' text causes a conversion error that is only logged.
    ''' </summary>
    Private Sub Eliminar()
        Dim Mensaje As String = ""
        Try
            Mensaje = "¿Esta seguro que desea cancelar la siguiente Producción?" & vbNewLine & vbNewLine & "Producción de: " & Trim(txtNombre.Text) & vbNewLine & "Cantidad: " & Trim(txtCantidad.Text)
            Dim folio As Integer = CInt(Trim(txtID.Text))
            Dim idArticulo As Integer = CInt(Trim(lblIDCompuesto.Text))
            ' First case: today there is an active temporalventa row for the article with exactly
            ' this justification. Then that row is closed and a note with the user id is appended.
            ' Its quantity is left unchanged.
            If cnx.devolverRegistro(Name, " select * from TEMPORALVENTA where id_articulo = " & idArticulo & " " _
                                    & " and id_area = " & ComboSucursal.SelectedValue _
                                    & " and status= 1 " _
                                    & " and date(fechaalta) = date(now()) " _
                                    & " and justificacion = 'PRODUCTO DE VENTA CANCELADA' ;") Then
                If ShowMsg(Mensaje, "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then
                    Exit Sub
                End If

                cnx.manipuladorDatos(" update inventariomovimiento set  status = 0, actualizacion = now() where id_inventariomovimiento = " & folio & " " _
                                     & " and id_sucursal = " & ComboSucursal.SelectedValue & " " _
                                     & " ; ", False)

                cnx.manipuladorDatos(" update inventariomovimientodetalle set status = 0, actualizacion = now() where id_inventariomovimiento = " & folio & " " _
                                     & " and id_sucursal = " & ComboSucursal.SelectedValue & " " _
                                     & ";", False)

                cnx.manipuladorDatos(" UPDATE inventariomovimientodetalleprecio  " _
                                          & "set status = 0, actualizacion = now() " _
                                          & " where  id_sucursal=" & ComboSucursal.SelectedValue _
                                          & " and ID_INVENTARIOMOVIMIENTODETALLE in " _
                                          & " (select ID_INVENTARIOMOVIMIENTODETALLE from inventariomovimientodetalle " _
                                          & " where id_inventariomovimiento = " & folio & "  " _
                                          & " and id_sucursal = " & ComboSucursal.SelectedValue & " ) ; ", False)


                ' Only purchase-price records linked to the produced article's detail (produccion
                ' = 1) are deactivated. These are the records Producir created through
                ' AltaPrecioArticulo.
                cnx.manipuladorDatos(" update compraprecioarticulo set status = 0 , actualizacion = now() " _
                                     & " where ID_sucursal = " & ComboSucursal.SelectedValue _
                                     & " and ID_COMPRAPRECIOARTICULO in " _
                                     & " (select ID_COMPRAPRECIOARTICULO from inventariomovimientodetalleprecio " _
                                     & " where  id_sucursal=" & ComboSucursal.SelectedValue _
                                     & " and ID_INVENTARIOMOVIMIENTODETALLE in " _
                                     & " (select ID_INVENTARIOMOVIMIENTODETALLE from inventariomovimientodetalle  " _
                                     & " where id_inventariomovimiento = " & folio & " " _
                                     & " and id_sucursal = " & ComboSucursal.SelectedValue & " and produccion=1));", False)
                'fin del update de la compra

                cnx.manipuladorDatos("update temporalventa set status= 0, FECHAACTUALIZA = now(), ID_USUARIOACTUALIZA = '" & IDUsuario & "', " _
                                     & " ID_USUARIOACTUALIZASUCURSAL = '" & IDUsuarioSucursal & "', " _
                                     & " ID_SUCURSALACTUALIZA = '" & IDSucursal & "', " _
                                     & " justificacion = concat(ifnull(JUSTIFICACION, ''), ' Producción Cancelada por: " & IDUsuario & " ') " _
                                     & " where id_articulo = " & idArticulo & " and id_area = " & ComboSucursal.SelectedValue & " and status = 1 " _
                                     & " and date(fechaalta) = date(now()) " _
                                     & "and justificacion = 'PRODUCTO DE VENTA CANCELADA'; ", False)
            Else
                ' Second case: the article has active temporalventa rows from any date. The
                ' cancelled quantity is taken out of them, newest first.
                If cnx.devolverRegistro(Name, " select * from TEMPORALVENTA where id_articulo = " & idArticulo & " " _
                                        & " and id_area = " & ComboSucursal.SelectedValue _
                                        & " and status= 1") Then
                    If ShowMsg(Mensaje, "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then
                        Exit Sub
                    End If

                    cnx.manipuladorDatos(" update inventariomovimiento set  status = 0, actualizacion = now() where id_inventariomovimiento = " & folio & " " _
                                         & " and id_sucursal = " & ComboSucursal.SelectedValue & " " _
                                         & " ; ", False)

                    cnx.manipuladorDatos(" update inventariomovimientodetalle set status = 0, actualizacion = now() where id_inventariomovimiento = " & folio & " " _
                                         & " and id_sucursal = " & ComboSucursal.SelectedValue & " " _
                                         & ";", False)

                    cnx.manipuladorDatos(" UPDATE inventariomovimientodetalleprecio  " _
                                              & "set status = 0, actualizacion = now() " _
                                              & " where  id_sucursal=" & ComboSucursal.SelectedValue _
                                              & " and ID_INVENTARIOMOVIMIENTODETALLE in " _
                                              & " (select ID_INVENTARIOMOVIMIENTODETALLE from inventariomovimientodetalle " _
                                              & " where id_inventariomovimiento = " & folio & "  " _
                                              & " and id_sucursal = " & ComboSucursal.SelectedValue & " ) ; ", False)


                    cnx.manipuladorDatos(" update compraprecioarticulo set status = 0 , actualizacion = now() " _
                                         & " where ID_sucursal = " & ComboSucursal.SelectedValue _
                                         & " and ID_COMPRAPRECIOARTICULO in " _
                                         & " (select ID_COMPRAPRECIOARTICULO from inventariomovimientodetalleprecio " _
                                         & " where  id_sucursal=" & ComboSucursal.SelectedValue _
                                         & " and ID_INVENTARIOMOVIMIENTODETALLE in " _
                                         & " (select ID_INVENTARIOMOVIMIENTODETALLE from inventariomovimientodetalle  " _
                                         & " where id_inventariomovimiento = " & folio & " " _
                                         & " and id_sucursal = " & ComboSucursal.SelectedValue & " and produccion=1));", False)

                    Dim dt As New DataTable("tablaArticulo")
                    Dim cantidad As Double = txtCantidad.Text
                    ' Example: cancelling 10 against rows of 6 and then 8. The first row becomes
                    ' -4 and is zeroed and closed, leaving 4 to cancel. The second row drops to 4,
                    ' the remainder becomes -4, and the loop stops.
                    dt = cnx.DataTable("select id_temporalventa, cantidad from temporalventa where id_articulo = " & idArticulo & " and id_area = " & ComboSucursal.SelectedValue & " and status = 1 order by fechaalta desc")
                    For Each row As Object In dt.Rows
                        cnx.manipuladorDatos("update temporalventa set cantidad = cantidad - " & cantidad & ", FECHAACTUALIZA = now(), ID_USUARIOACTUALIZA = '" & IDUsuario & "', " _
                                             & " ID_USUARIOACTUALIZASUCURSAL = '" & IDUsuarioSucursal & "', " _
                                             & " ID_SUCURSALACTUALIZA = '" & IDSucursal & "', " _
                                             & "justificacion = concat(ifnull(JUSTIFICACION, ''), 'cantidad anterior: " & row(1) & "') where id_temporalventa = '" & row(0) & "' and status = 1", False)

                        ' This update has no article or area filter, so it closes every
                        ' temporalventa row at or below zero.
                        cnx.manipuladorDatos("update temporalventa set cantidad = 0.0, status = 0 where cantidad <= 0 ;", False)

                        cantidad = (cantidad - row(1))
                        If cantidad <= 0 Then
                            Exit For
                        End If
                    Next

                Else
                    ShowMsg("No tienes producto suficiente para la cancelacion, por favor cancela la venta.")
                    Exit Sub
                End If
            End If


            ' The success message and the reset run for both cases. The no-stock case has already
            ' exited.
            ShowMsg("Producción con el folio " & txtID.Text & " cancelada.", ShowMsgImage.Info)

            Limpiar()

        Catch myerror As MySql.Data.MySqlClient.MySqlException
            cnx.Log(myerror.Message(), Me.Name, "Eliminar")
        Catch ex As Exception
            cnx.Log(ex.Message(), Me.Name, "Eliminar")
        End Try
    End Sub



    Private Sub txtExtras_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtExtras.KeyPress
        ' Extras get the same filtering as the quantity: digits and at most one decimal point.
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtExtras.Text, e)
    End Sub

    ''' <summary>
    ''' Same as pressing Enter in txtCantidad, except the text may be empty. Leaving the box
    ''' therefore always refreshes lblTotal and the component grid once an article has been chosen.
    ''' </summary>
    Private Sub txtCantidad_Leave(sender As Object, e As EventArgs) Handles txtCantidad.Leave
        With Inventario
            If lblIDCompuesto.Text.Length > 0 Then
                .iID_ARTICULO = lblIDCompuesto.Text
                If Trim(txtCantidad.Text).Length = 0 Then
                    .dCANTIDADNECESARIA = 1
                Else
                    .dCANTIDADNECESARIA = Trim(txtCantidad.Text)
                End If

                SubTotal()
                .MostrarArticulosCompuesto(DataGridProduccion)

            End If
        End With
    End Sub

    Private Sub ComboSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        ' A branch change discards the current selection, since every query depends on the branch.
        Limpiar()
    End Sub
#Region "Funcion Progrmador"

    ''' <summary>
    ''' The first call defines the columns and later calls only clear the rows. The column order
    ''' follows the reader's column order, so rows can be added by position. Index 2 is the article
    ''' id, index 4 the quantity and index 6 the price.
    ''' </summary>
    Public Sub CrearDataTableArticulo()
        If (ArticuloTable.Columns.Contains("ID_ARTICULO")) Then
            ArticuloTable.Rows.Clear()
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
    ''' Has the same columns and behaviour as CrearDataTableArticulo, but for the compound
    ''' components that are still to be expanded.
    ''' </summary>
    Public Sub CrearDataTableCompuestos()
        If (CompuestosTable.Columns.Contains("ID_ARTICULO")) Then
            CompuestosTable.Rows.Clear()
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
    ''' <summary>
    ''' Returns the cost of one unit of an article. A compound article (compuesto = 1) is priced
    ''' through its recipe, divided by its active range or by 1 if it has none. Any other article
    ''' uses its newest active purchase price, or 0 when there is none or the price is null.
    ''' </summary>
    Private Function EsCompuesto(ByVal IDArticulo As Integer, ByVal cantidadArt As Decimal) As Decimal
        Dim sRango As String
        Dim sPrecio As String
        If cnx.DevolverCAMPO(Name, "select compuesto from articulo where id_articulo = " & IDArticulo & "; ") = 1 Then
            sRango = cnx.DevolverCAMPO(Name, "select rango from articulorangoproduccion where id_articulo  = " & IDArticulo & " and status=1;")
            If sRango.Length > 0 Then
                Return RecorrerCompuestos(IDArticulo, CDec(sRango), cantidadArt)
            Else
                Return RecorrerCompuestos(IDArticulo, 1, cantidadArt)
            End If

        Else
            sPrecio = cnx.DevolverCAMPO(Name, "select  if(preciounitario is null, 0, preciounitario) as costo from compraprecioarticulo cpa where cpa.id_articulo = " & IDArticulo & " " _
                                               & "    and status = 1 order by fechaalta desc limit 1  ; ")
            If sPrecio.Length > 0 Then
                Return sPrecio
            Else
                Return 0
            End If

        End If

    End Function
    ''' <summary>
    ''' Prices one unit of a compound article. Direct components are read with quantity c.cantidad
    ''' divided by Rango and their newest active price. Compound ones are expanded by
    ''' TieneCompuesto, and the cost is the sum of quantity times price over all non-compound rows.
    ''' Example: a recipe with rango 10 that uses 2 of flour at 15 contributes 0.2 × 15 = 3.
    ''' </summary>
    Private Function RecorrerCompuestos(ByVal iID_ARTICULO As Integer, Optional ByVal Rango As Decimal = 1, Optional ByVal cantidadArt As Decimal = 1) As Decimal
        Dim iContador As Integer = 0
        Dim dt As MySql.Data.MySqlClient.MySqlDataReader
        Dim Costo As Decimal = 0
        Try
            CrearDataTableArticulo()
            CrearDataTableCompuestos()
            dt = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, (c.cantidad / " & Rango & ") as cantidad, u.unidad, " _
                              & " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " _
                              & "  and status = 1 order by fechaalta desc limit 1) is null, 0.00, (select preciounitario from " _
                              & " compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " _
                              & "   and status = 1 order by fechaalta desc limit 1)) as costo, a.compuesto  " _
                              & " from compuestodetalle c " _
                              & " inner join articulo a on (a.id_articulo = c.id_articulo)  " _
                              & " left join unidad u on (a.id_unidad = u.id_unidad) " _
                              & " where c.id_articulocompuesto=" & iID_ARTICULO & " and a.status=1 and c.status=1;")
            If dt.HasRows = True Then
                While dt.Read = True
                    If dt.GetValue(7) = 0 Then
                        ArticuloTable.Rows.Add(dt.GetValue(0), dt.GetValue(1), dt.GetValue(2), dt.GetValue(3), dt.GetValue(4), dt.GetValue(5), dt.GetValue(6), dt.GetValue(7))
                    Else
                        CompuestosTable.Rows.Add(dt.GetValue(0), dt.GetValue(1), dt.GetValue(2), dt.GetValue(3), dt.GetValue(4), dt.GetValue(5), dt.GetValue(6), dt.GetValue(7))
                    End If
                End While
            End If
            ' The reader and connection are closed before TieneCompuesto runs. It opens new
            ' readers, and MySQL Connector allows only one open reader per connection.
            dt.Close()
            cnx.Desconectar()
            TieneCompuesto(, cantidadArt, Rango)
            For Each rows As DataRow In ArticuloTable.Rows
                Costo += rows.Item(4) * rows.Item(6)
            Next
            ' Both tables are emptied so the next component priced by MostrarArticulosCompuesto
            ' starts with no leftover rows.
            ArticuloTable.Rows.Clear()
            CompuestosTable.Rows.Clear()
            Return Costo
        Catch ex As Exception
            ' The wrapped exception reaches the general catch in MostrarArticulosCompuesto, which
            ' warns the user and resets the form.
            Throw New Exception(ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Expands the compound rows in CompuestosTable from Inicio up to the count at entry, level by
    ''' level. Each child's quantity is its c.cantidad divided by that compound's own active range
    ''' (1 if none), times the compound row's CANTIDAD. Example: a component at 0.2 with range 4 and
    ''' a child using 2 gives (2/4) × 0.2 = 0.1.
    ''' </summary>
    Private Sub TieneCompuesto(Optional ByVal Inicio As Integer = 0, Optional ByVal CantidadArt As Decimal = 1, Optional ByVal ranArt As Decimal = 1)
        Dim CostoDefault As Decimal = 0
        Dim cantidad As Integer
        Dim dt As MySql.Data.MySqlClient.MySqlDataReader
        Dim dRangoArticulo As String = ""
        If CompuestosTable.Rows.Count > 0 Then
            cantidad = CompuestosTable.Rows.Count
            ' The loop bound is fixed at entry, so compound rows appended during this pass are not
            ' processed in this pass.
            For i As Integer = Inicio To cantidad - 1
                ' CostoDefault receives the compound row's CANTIDAD (column 4), which scales its
                ' children's quantities.
                CostoDefault = CompuestosTable.Rows(i).Item(4)
                dRangoArticulo = cnx.DevolverCAMPO(Name, "select rango from articulorangoproduccion where id_articulo  = " & CompuestosTable.Rows(i).Item(2) & " and status=1;")
                If Trim(dRangoArticulo).Length = 0 Then
                    ranArt = 1
                Else
                    ranArt = CDec(dRangoArticulo)
                End If


                dt = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, (c.cantidad/ " & ranArt & ") * " & CostoDefault & " as cantidad, u.unidad, " _
                                  & " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " _
                                  & " and status = 1 order by fechaalta desc limit 1) is null, 0.00, (select preciounitario from " _
                                  & " compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " _
                                  & " and status = 1 order by fechaalta desc limit 1)) as costo, a.compuesto  " _
                                  & " from compuestodetalle c " _
                                  & " inner join articulo a on (a.id_articulo = c.id_articulo)  " _
                                  & " left join unidad u on (a.id_unidad = u.id_unidad) " _
                                  & " where c.id_articulocompuesto=" & CompuestosTable.Rows(i).Item(2) & " and a.status=1 and c.status=1;")
                If dt.HasRows = True Then
                    While dt.Read = True
                        If dt.GetValue(7) = 1 Then
                            CompuestosTable.Rows.Add(dt.GetValue(0), dt.GetValue(1), dt.GetValue(2), dt.GetValue(3), dt.GetValue(4), dt.GetValue(5), dt.GetValue(6), dt.GetValue(7))
                        Else
                            ArticuloTable.Rows.Add(dt.GetValue(0), dt.GetValue(1), dt.GetValue(2), dt.GetValue(3), dt.GetValue(4), dt.GetValue(5), dt.GetValue(6), dt.GetValue(7))
                        End If
                    End While
                End If
                dt.Close()
                cnx.Desconectar()
            Next
            ' When this pass appended new compound rows, the method recurses starting at the old
            ' count so only those rows get expanded. Recursion ends once a pass adds no compound
            ' rows.
            If cantidad < CompuestosTable.Rows.Count Then
                TieneCompuesto(cantidad)
            End If
        End If

    End Sub

#End Region

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        ' Only the TAB handling applies here; the name box accepts any character because it feeds
        ' the search filter.
        funciones.TAB(e)
    End Sub

    Private Sub txtExtras_KeyDown(sender As Object, e As KeyEventArgs) Handles txtExtras.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the extras box refreshes lblTotal so it includes the extras.
            SubTotal()
        End If

    End Sub

    Private Sub txtExtras_Leave(sender As Object, e As EventArgs) Handles txtExtras.Leave
        ' Leaving the extras box refreshes lblTotal, so the value checked against the maximum
        ' always includes the extras.
        SubTotal()

    End Sub

    Private Sub txtDetalles_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDetalles.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub

    ''' <summary>
    ''' Opens internal sales, but only after the inventory and operating-hours checks pass and only
    ''' when pararOperaciones returns False. This form is closed before the sales form is shown
    ''' modally.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles TSVenta.Click
        If Not Inventario.fnInventarioCapturado(Name, IDSucursal, NombreSucursal) Then
            Exit Sub
        End If
        If Not Inventario.checarHoraOperacion(Name, IDSucursal, "") Then
            Exit Sub
        End If
        'METODO PARA CANCELAR CUANDO HAY UN CIERRE DE OPERACIONES PENDIENTE 
        If Not Inventario.pararOperaciones(Name, IDSucursal, "") Then
            Me.Close()
            frmVentasInternasV2.ShowDialog()
        End If
    End Sub

    Private Sub FormProduccionCocina_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Keyboard shortcuts: Escape closes the form. F1 saves only while the insert button is
        ' visible and enabled, so it does nothing in cancel mode or during a save. F9 opens sales
        ' under the same visibility and enabled checks.
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()

            Case Keys.F1
                If TSInsertar.Enabled = True And TSInsertar.Visible = True Then
                    TSInsertar.PerformClick()
                End If

            Case Keys.F9
                If TSVenta.Enabled = True And TSVenta.Visible = True Then
                    TSVenta.PerformClick()
                End If
        End Select
    End Sub

End Class
