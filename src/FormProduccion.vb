Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
''' <summary>
''' Records a production run for a branch: the user picks a composite article, the form expands its
''' recipe into component rows with costs, and it computes the units to produce as batch quantity
''' times yield range plus extras. On confirmation it writes an inventory movement that raises stock
''' of the produced article, or of its linked article, and lowers stock of each component, storing a
''' unit price for the output. It also lists today's productions, reloads a past production for
''' cancellation with a reason, and prints a daily production ticket through Crystal Reports. The
''' Inventario and compra objects carry state between calls: one step sets their fields and the next
''' reads them. lblIDCompuesto, lblRango, lblTotal and txtPrecio hold the selection and the computed
''' figures that the save path reads back.
''' </summary>
Public Class FormProduccion
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    Dim compra As New ClassCompra
    Public insertar As Boolean
    ''' <summary>
    ''' Shared by every handler. Fields such as iID_ARTICULO, dCANTIDAD and iID_SUCURSAL stay set
    ''' between calls, so each method assigns the ones it needs before calling into this object.
    ''' </summary>
    Dim Inventario As New ClassInventario
    ''' <summary>
    ''' Read once, when the form is built, from the configuration row 'AGREGARTEMPORALVENTA'. It
    ''' works only because cnx is declared above it, since field initializers run in declaration
    ''' order. Producir, AltaProduccionExtra and FormProduccion_Shown compare it with "19" to decide
    ''' which branches take the temporary-sale step.
    ''' </summary>
    Dim valor As String = cnx.DevolverCAMPO(Me.Name, "Select valor from configuracionesauditoria where configuracion = 'AGREGARTEMPORALVENTA' ")

    ''' <summary>
    ''' Builds the logo, the empty grid schema and the name search. The combo and the grids are
    ''' filled later, in FormProduccion_Shown, once permissions are applied.
    ''' </summary>
    Private Sub FormProduccion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dts3 = New DataTable
        dts3 = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In dts3.Rows
            ' Each active image row overwrites imglogo, so when several rows have status 1 the
            ' last one read is shown. With no rows, imglogo keeps its previous value.
            imglogo = funciones.Bytes_Imagen(CType(row(0), Byte()))
        Next
        PictureBox2.Image = imglogo

        ' Must run before any Limpiar call, because limpiargrid binds DataGridProduccion to
        ' InventarioTable and expects its columns to exist.
        CrearDataTableProduccion()

        'Busqueda por grid
        mClassArticulo = New BusquedaGrid
        ' Wires txtNombre to the drop-down result grid. txtNombre_TextChanged refills the grid on
        ' every keystroke, and DataGridBusquedaCodigo_KeyPress sends typing back to txtNombre.
        With mClassArticulo
            .Iniciar(txtNombre, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 15

        End With
    End Sub

    ''' <summary>
    ''' When Servidor is 1, lists every active branch that has neither venta nor administrativo set,
    ''' plus the session branch. Otherwise only the session branch is offered. Every later query
    ''' reads ComboSucursal.SelectedValue, so this must run before Limpiar.
    ''' </summary>
    Private Sub LlenarCombo()
        If Servidor = 1 Then
            'LLenar combo sucursales
            cnx.LlenarCombo("select * from sucursal where (status=1 and venta=0 and administrativo=0) or id_sucursal=" & IDSucursal & ";", Me.ComboSucursal, "nombre", "id_sucursal")
        Else
            'LLenar combo sucursales
            cnx.LlenarCombo("select * from sucursal where  id_sucursal=" & IDSucursal & ";", Me.ComboSucursal, "nombre", "id_sucursal")
        End If
    End Sub
    Private Sub LlenarProduccion()
        ' A cheap existence probe for any active production movement of today at the selected
        ' branch. Only when one exists is the heavier temporary-table query run. Otherwise the
        ' grid is simply cleared.
        If cnx.devolverRegistro(Me.Name, "select im.id_inventariomovimiento  from inventariomovimiento im  " &
                                " where im.id_sucursal=" & ComboSucursal.SelectedValue & " and date(im.fechaalta)=date(now()) and " &
                                " im.ID_TIPOMOVIMIENTOINVENTARIO = (select ID_TIPOMOVIMIENTOINVENTARIO from tipomovimientoinventario " &
                                " where produccion=1 and status=1 limit 1) " &
                                " and im.status=1 " &
                                " limit 1;") Then

            ' Runs before the query that reads tmp_inventariomovimiento and
            ' tmp_inventariomovimientodetalle. Both tables are dropped right after the grid is
            ' filled, so every refresh makes this call again.
            Call cnx.manipuladorDatos("select tmpTables(" & ComboSucursal.SelectedValue & ")", False)
            ' Only detail rows with produccion=1 are listed. These are the produced article's
            ' lines, not the consumed components. Rows are limited to today at this branch, newest
            ' first.
            DataGridProduccionesDia.DataSource = cnx.DataTable(" select im.fechaalta as fecha,im.id_inventariomovimiento as Folio, a.nombre as articulo ,imd.cantidad  as CantidadProduccion from tmp_inventariomovimiento im  " &
                                                                " inner join tmp_inventariomovimientodetalle imd on (im.ID_INVENTARIOMOVIMIENTO = imd.ID_INVENTARIOMOVIMIENTO and im.ID_SUCURSAL = imd.ID_SUCURSAL) " &
                                                                " inner join articulo a on ( a.id_articulo = imd.id_articulo) " &
                                                                " where im.ID_TIPOMOVIMIENTOINVENTARIO = (select ID_TIPOMOVIMIENTOINVENTARIO from tipomovimientoinventario where produccion=1 and status=1 limit 1) " &
                                                                " and date(im.fechaalta)=date(now()) and imd.produccion=1 and im.id_sucursal=" & ComboSucursal.SelectedValue & " and im.status=1 order by im.fechaalta desc;")
            cnx.manipuladorDatos("drop table tmp_inventariomovimiento", False)
            cnx.manipuladorDatos("drop table tmp_inventariomovimientodetalle", False)
            funciones.AlternarColoresGrid(DataGridProduccionesDia)
        Else

            funciones.limpiarGrid(DataGridProduccionesDia)
        End If
    End Sub
    ''' <summary>
    ''' A schema-only table whose sole role is to reset DataGridProduccion in limpiargrid. All five
    ''' columns are strings.
    ''' </summary>
    Dim InventarioTable As New DataTable("Inventario")
    Private Sub CrearDataTableProduccion()
        ' Makes the method safe to call more than once. Adding an existing column name to a
        ' DataTable throws a DuplicateNameException.
        If InventarioTable.Columns.Contains("ID_ARTICULO") Then Return
        With InventarioTable
            .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
            .Columns.Add("NOMBRE", Type.GetType("System.String"))
            .Columns.Add("CANTIDAD", Type.GetType("System.String"))
            .Columns.Add("CANTIDADINVENTARIO", Type.GetType("System.String"))
            .Columns.Add("UNIDAD", Type.GetType("System.String"))
        End With
    End Sub
    ''' <summary>
    ''' Declared WithEvents so the search helper's events can be handled on this form.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    ''' <summary>
    ''' Working table for leaf ingredients, rows with compuesto = 0, gathered while costing one
    ''' component. Its quantity and cost columns are summed in RecorrerCompuestos.
    ''' </summary>
    Dim ArticuloTable As New DataTable("Articulo")
    ''' <summary>
    ''' Queue of composite sub-ingredients that TieneCompuesto still has to expand into their own
    ''' recipes.
    ''' </summary>
    Dim CompuestosTable As New DataTable("Articulo")

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' The branch must be set before DataInventarioProduccion builds the list, so the picker
        ' shows that branch's producible articles.
        Inventario.iID_SUCURSAL = CInt(ComboSucursal.SelectedValue)
        ' The picker writes the chosen article's id into lblIDCompuesto and its name into
        ' txtNombre. Column 0 feeds the id and column 1 the name. MostrarArticulosCompuesto then
        ' loads the recipe for that id.
        ClassBusquedas.MuestraProveedor(Inventario.DataInventarioProduccion(""), lblIDCompuesto, txtNombre, 0, 1, Me, 5)
        MostrarArticulosCompuesto()
    End Sub

    ''' <summary>
    ''' Loads the recipe of the selected article for a batch of one and fills each component row's
    ''' COSTO. It then derives the unit cost in txtPrecio. Range, total and extras are reset first,
    ''' so SubTotal has to run again before Alta will accept a save.
    ''' </summary>
    Sub MostrarArticulosCompuesto()
        Try

            If lblIDCompuesto.Text.Length > 0 Then
                lblRango.Text = ""
                lblTotal.Text = ""
                txtExtras.Text = ""
                With Inventario
                    .iID_ARTICULO = CInt(lblIDCompuesto.Text)
                    .dCANTIDADNECESARIA = 1
                    txtCantidad.Text = CStr(1)

                    ' An article with no components cannot be produced. The grid is reset and
                    ' focus goes back to the name search.
                    If Not .ComprobarArticulosCompuesto Then
                        funciones.Mensaje("El articulo que quiere producir aun no tiene compuestos", 1)
                        limpiargrid()
                        txtNombre.Focus()
                    Else
                        .MostrarArticulosCompuesto(DataGridProduccion)
                        ' Returns the article's yield range. It falls back to 1 when there is no
                        ' articulorangoproduccion row or the range row has status 0. For example,
                        ' an active range of 12 gives "12", and an inactive one gives "1".
                        lblRango.Text = cnx.DevolverCAMPO(Me.Name, "select if(ar.rango is null, 1 ,  if(ar.status=0,1,ar.rango)) from articulo a left join articulorangoproduccion ar on (ar.id_articulo = a.id_articulo)  where a.id_articulo=" & lblIDCompuesto.Text & " ")
                        txtCantidad.Focus()

                    End If
                End With
                ' Each component's COSTO is its unit cost from EsCompuesto times its quantity. For
                ' example, a leaf ingredient whose latest price is 12.50 with CANTIDAD 2 gets
                ' COSTO 25. A composite ingredient is costed through its own recipe.
                For Each row As DataGridViewRow In DataGridProduccion.Rows
                    If row.Cells("CANTIDAD").Value IsNot DBNull.Value Then
                        If row.Cells("CANTIDAD").Value IsNot "" Then
                            row.Cells("COSTO").Value = EsCompuesto(CInt(row.Cells("ID_ARTICULO").Value), CDec(row.Cells("CANTIDAD").Value)) * row.Cells("CANTIDAD").Value
                        End If
                    End If
                Next
                ' Runs after every COSTO is filled, because it sums that column.
                CostoTotal()
            End If
        Catch ex As Exception
            ' Any failure, including a failed numeric conversion or a division by a zero range,
            ' lands here. The range and total are blanked, so Alta will refuse to save until the
            ' article is chosen again.
            cnx.Log(ex.Message, Me.Name, "MostrarArticulosCompuesto")
            lblRango.Text = ""
            lblTotal.Text = ""
            ShowMessage.ShowMsg("Error al calcular el costo de la producción", ShowMsgImage.Alert)
        End Try
    End Sub
    ''' <summary>
    ''' Turns the batch cost into a cost per produced unit. It sums every row's COSTO and divides by
    ''' the yield range, or by 1 when lblRango is empty. For example, costs 30 and 15 with range 9
    ''' give 45 / 9, shown as "5.000". Producir and AltaProduccionExtra later read this text back as
    ''' the unit price.
    ''' </summary>
    Private Sub CostoTotal()
        Dim CostoTotal, Rango As Decimal
        txtPrecio.Text = CStr(0)
        CostoTotal = 0
        Rango = 1
        If lblRango.Text.Length > 0 Then
            Rango = CDec(lblRango.Text)
        End If
        For Each row As DataGridViewRow In DataGridProduccion.Rows
            CostoTotal = CostoTotal + CDec(row.Cells("COSTO").Value)
        Next
        ' "##,##0.000" gives three decimals and group separators. A Decimal division by a range of
        ' 0 throws, and the caller's Catch handles it.
        txtPrecio.Text = Format(CostoTotal / Rango, "##,##0.000")
    End Sub

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        ' Production is blocked unless fnInventarioCapturado reports true for the session branch.
        ' The check uses IDSucursal, not the combo's value.
        If Not Inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then
            Return
        End If

        ' Alta runs only when pararOperaciones returns false. The button is disabled during Alta
        ' so a second click cannot start a duplicate save while dialogs and inserts run.
        If Not Inventario.pararOperaciones(Me.Name, IDSucursal, ModuloVariablesGlobales.Nombre) Then
            TSInsertar.Enabled = False
            Alta()
            TSInsertar.Enabled = True
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates the planned total against the branch's maximum and shows two confirmations. It
    ''' then reloads the components for the real quantity and calls Producir, and
    ''' AltaProduccionExtra after it. It returns True only after both complete. Every early exit
    ''' returns False with nothing written.
    ''' </summary>
    Private Function Alta() As Boolean
        Dim Msg As String = ""
        Dim Max As String
        Dim MSG2, Extras, MSG1 As String
        MSG1 = ""
        MSG2 = ""
        Max = ""
        Extras = ""
        Try

            ' An empty lblTotal means SubTotal has not run for the current selection. The save is
            ' refused without a message.
            If Trim(lblTotal.Text).Length > 0 Then
                ' Returns a value only when the branch's maximo for the article is at least the
                ' planned total. For example, with maximo 50, a total of 40 passes and a total of
                ' 60 gives an empty result.
                Max = cnx.DevolverCAMPO(Me.Name, "select maximo from inventario where id_sucursal='" & Me.ComboSucursal.SelectedValue & "' " &
               "and id_articulo='" & Trim(lblIDCompuesto.Text) & "' " &
               "and maximo >= '" & Trim(lblTotal.Text) & "' and status=1;")

                If Trim(Max).Length = 0 Then
                    ' Fetches the maximum only to show it. A fractional maximum is truncated to
                    ' three decimals and a whole one to an integer, so 50.0000 is shown as "50".
                    Max = cnx.DevolverCAMPO(Me.Name, "select if(mod(maximo,1),truncate(maximo,3),truncate(maximo,0)) as max from inventario where id_sucursal='" & Me.ComboSucursal.SelectedValue & "' " &
                    "and id_articulo='" & Trim(lblIDCompuesto.Text) & "' " &
                    "and status=1;")
                    ShowMessage.ShowMsg("REVISE BIEN LA CANTIDAD TOTAL, " & vbCrLf & "SU MÁXIMO DE PRODUCCIÓN TOTAL ES " & Max & " ", ShowMsgImage.Critical)

                    Return False
                End If


            Else
                Return False
            End If

            ' Extras are optional. They show as 0 in both confirmation texts when left empty.
            If txtExtras.Text <> "" Then
                Extras = txtExtras.Text
            Else
                Extras = CStr(0)
            End If
            MSG1 = ("Producción de: " & Trim(txtNombre.Text) & vbCrLf &
                   "Con la Cantidad: " & Trim(txtCantidad.Text) & "  Con el Rango: " & lblRango.Text & vbCrLf &
                   "Total de producción: " & lblTotal.Text & vbCrLf &
                   "Y Extras: " & Extras & "")

            ' The first check: the user must accept the summary in formMsgValidar, which sets
            ' bValor. Only then is the Yes/No question asked.
            Dim MFORM As New formMsgValidar(MSG1, 30000, "VERIFIQUE QUE LOS DATOS SEAN CORRECTOS:")
            MFORM.ShowDialog()

            If MFORM.bValor = False Then
                Return False
            End If

            MSG2 = ("¿Desea dar de alta la siguiente Producción?" & vbCrLf & vbCrLf &
                   "Producción de: " & Trim(txtNombre.Text) & vbCrLf &
                   "Con la Cantidad: " & Trim(txtCantidad.Text) & "  Con el Rango: " & lblRango.Text & vbCrLf &
                   "Total de producción: " & lblTotal.Text & vbCrLf &
                   "Y Extras: " & Extras & "")


            If ShowMessage.ShowMsg(MSG2, "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Return False
            End If

            ' Both the batch quantity and the selected article are required here. A quantity of 0
            ' or less is rejected with a message.
            If txtCantidad.Text.Length > 0 And lblIDCompuesto.Text.Length > 0 Then
                If CDbl(txtCantidad.Text) > 0 Then
                    With Inventario
                        .iID_ARTICULO = CInt(lblIDCompuesto.Text)
                        If txtCantidad.Text.Length > 0 Then
                            .dCANTIDADNECESARIA = CDec(Trim(txtCantidad.Text))
                        Else
                            .dCANTIDADNECESARIA = 1
                        End If
                        .iID_SUCURSAL = CInt(ComboSucursal.SelectedValue)

                        ' Reloads the component grid for the real batch quantity, so the CANTIDAD
                        ' values that Producir deducts from stock match what is being produced.
                        .MostrarArticulosCompuesto(DataGridProduccion)
                    End With
                    ' A failed Producir stops the save before extras are recorded.
                    ' AltaProduccionExtra rethrows its errors, so they end in the Catch blocks
                    ' below after the main production has already been written.
                    If Not Producir() Then
                        ShowMessage.ShowMsg("Error al registrar la producción", ShowMsgImage.Alert)
                        Return False
                    End If
                    AltaProduccionExtra()
                Else
                    funciones.Mensaje("Debe producir al menos 1", 1)
                    Return False
                End If

            End If
            ShowMessage.ShowMsg("Producción Exitosa", ShowMsgImage.Info)
            Limpiar()
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Alta()")
            Alta = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Alta()")
            Alta = False
        End Try
    End Function

    ''' <summary>
    ''' Writes one production: a movement header, a detail line adding the output units with their
    ''' unit price, and one detail line per component taking its quantity out of stock. It may also
    ''' add a temporary-sale entry. It returns False when anything throws, after logging, and True
    ''' otherwise, including when the grid is empty and nothing is written.
    ''' </summary>
    Public Function Producir() As Boolean
        Dim IDCompraprecioArticulo, Operacion As Integer
        Dim IDArticulo As String = ""
        Dim CostoTotal As Decimal
        CostoTotal = 0
        Try
            If DataGridProduccion.RowCount > 0 Then
                With Inventario
                    ' The movement type comes from DevolverIDproduccion, the same production type
                    ' the today list filters on.
                    .iID_TIPOMOVIMIENTOINVENTARIO = .DevolverIDproduccion
                    ' If articuloproduccionligado links the produced article to another one, stock
                    ' and movement lines go to the linked article. The price record built below
                    ' still uses the selected article's id.
                    IDArticulo = cnx.DevolverCAMPO(Me.Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & CInt(lblIDCompuesto.Text) & " ")
                    If IDArticulo.Length > 0 Then
                        .iID_ARTICULO = CInt(IDArticulo)
                    Else
                        .iID_ARTICULO = CInt(lblIDCompuesto.Text)
                    End If
                    .iID_SUCURSAL = CInt(ComboSucursal.SelectedValue)
                    ' At this point dCANTIDAD is the batch count and dRango the yield per batch.
                    ' GuardarProduccion(0) receives both and returns the operation id that
                    ' AltaMovimientoInventario records.
                    .dCANTIDAD = CDec(Trim(txtCantidad.Text))
                    .dRango = CDec(Trim(lblRango.Text))
                    Operacion = .GuardarProduccion(0)
                    .sDETALLES = Trim(txtDetalles.Text)
                    .AltaMovimientoInventario("", "produccion", Operacion, "", 1, 0)
                    .iPRODUCCION = 1
                    .iCONVERSION = 0
                    ' After the header, dCANTIDAD becomes the units produced. For example, 3
                    ' batches at range 12 give 36 units added to stock.
                    .dCANTIDAD = CDec(CDbl(Trim(txtCantidad.Text)) * CDbl(Trim(lblRango.Text)))
                    .dCANTIDADTOTAL = .dCANTIDAD
                    'Agregar la compra del precio con el compuesto
                    compra.iID_ARTICULO = CInt(lblIDCompuesto.Text)
                    ' The unit price is the per-unit cost that CostoTotal left in txtPrecio. It is
                    ' 0 when that box is empty.
                    If txtPrecio.Text.Length > 0 Then
                        CostoTotal = CDec(Trim(txtPrecio.Text))
                    End If
                    Dim PrecioUnitario As String = CStr(CostoTotal)
                    If PrecioUnitario.Length = 0 Then PrecioUnitario = CStr(0)
                    compra.dPRECIOUNITARIO = CDec(PrecioUnitario)
                    compra.dCANTIDADTOTAL = CDec(CDbl(Trim(txtCantidad.Text)) * CDbl(Trim(lblRango.Text)))

                    compra.iID_SUCURSAL = CInt(ComboSucursal.SelectedValue)

                    ' Creates the price record for the produced units. Its id links the price to
                    ' the detail line written next.
                    IDCompraprecioArticulo = compra.AltaPrecioArticulo("", 2)

                    .iID_COMPRAPRECIOARTICULO = IDCompraprecioArticulo
                    .dPRECIOUNITARIO = CDec(PrecioUnitario)
                    ' The output line, with produccion = 1, is written before the stock increase.
                    ' LlenarProduccion and TSCorte list only lines with produccion = 1.
                    .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                    .ActualizaAumentaInventario()

                    ' Consumes each component row in the grid. iPRODUCCION = 0 and iCONVERSION = 1
                    ' mark these details as inputs. MostrarProduccion reads them back through
                    ' imd.produccion=0 when a production is reopened.
                    For Each row As DataGridViewRow In DataGridProduccion.Rows
                        .iID_ARTICULO = CInt(row.Cells("ID_ARTICULO").Value)
                        ' A component with no inventario row at this branch first gets one, with
                        ' existencia 0 and default limits. The following stock decrease then has a
                        ' row to act on.
                        If cnx.devolverRegistro(Me.Name, " select * from inventario where id_articulo = " & row.Cells("id_articulo").Value & " " &
                                             " and id_sucursal = " & ComboSucursal.SelectedValue & ";") = False Then

                            Call cnx.manipuladorDatos(" insert into inventario set  id_articulo = " & row.Cells("id_articulo").Value & ", " &
                                                  " id_sucursal = " & ComboSucursal.SelectedValue & ", " &
                                                  " existencia= 0,id_tiposalida=1,reorden=1,minimo=1,maximo=1,status=1,fechaalta=now(),recordar=0 ;", False)

                        End If


                        ' CANTIDAD is already scaled to the batch quantity, because Alta reloaded
                        ' the grid with that quantity just before this call.
                        .dCANTIDAD = CDec(row.Cells("CANTIDAD").Value)
                        .dCANTIDADTOTAL = .dCANTIDAD
                        .iPRODUCCION = 0
                        .iCONVERSION = 1
                        .ActualizaDisminuyeInventario()
                        .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")

                    Next

                    ' The temporary-sale entry for the produced article is added only when its
                    ' inventario row at this branch has venta = 1. When valor is "19", only branch
                    ' 19 qualifies. Otherwise any branch except 16 does.
                    If valor = "19" Then
                        If ComboSucursal.SelectedValue = 19 Then
                            If cnx.devolverRegistro(Me.Name, "select venta from inventario where id_sucursal = " & ComboSucursal.SelectedValue & " and id_articulo = " & lblIDCompuesto.Text & "  AND VENTA = 1 ") Then
                                .produccionTemporalVenta(CInt(ComboSucursal.SelectedValue), CInt(lblIDCompuesto.Text), CDec(Trim(txtCantidad.Text)), CDec(Trim(lblRango.Text)))
                            End If
                        End If
                    Else
                        If ComboSucursal.SelectedValue <> 16 Then
                            If cnx.devolverRegistro(Me.Name, "select venta from inventario where id_sucursal = " & ComboSucursal.SelectedValue & " and id_articulo = " & lblIDCompuesto.Text & "  AND VENTA = 1 ") Then
                                .produccionTemporalVenta(CInt(ComboSucursal.SelectedValue), CInt(lblIDCompuesto.Text), CDec(Trim(txtCantidad.Text)), CDec(Trim(lblRango.Text)))
                            End If
                        End If
                    End If

                End With
            End If
        Catch ex As MySqlException
            ' Errors are logged under a fixed form name, and Alta reports them as a failed
            ' production.
            cnx.Log(ex.Message, "FormProduccion", "Producir")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, "FormProduccion", "Producir")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Records extra units as a second production movement, built with GuardarProduccion(1).
    ''' Nothing is taken from component stock here, and the extras are not multiplied by the range:
    ''' 4 extras add a line of 4 units. Any non-empty text in txtExtras, including "0", triggers it.
    ''' </summary>
    Private Sub AltaProduccionExtra()
        Dim IDCompraprecioArticulo, Operacion As Integer
        Dim IDArticulo As String = ""
        Dim CostoTotal As Decimal
        CostoTotal = 0
        Try
            If CDbl(Trim(CStr(txtExtras.Text.Length))) > 0 Then
                With Inventario
                    IDArticulo = cnx.DevolverCAMPO(Me.Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & CInt(lblIDCompuesto.Text) & " ")
                    If IDArticulo.Length > 0 Then
                        .iID_ARTICULO = CInt(IDArticulo)
                    Else
                        .iID_ARTICULO = CInt(lblIDCompuesto.Text)
                    End If
                    ' Like in Producir, the article may be swapped for its linked article before
                    ' the movement is written.
                    .iID_TIPOMOVIMIENTOINVENTARIO = .DevolverIDproduccion
                    .iID_SUCURSAL = CInt(ComboSucursal.SelectedValue)
                    .dCANTIDAD = CDec(Trim(txtExtras.Text))
                    .dRango = CDec(Trim(lblRango.Text))
                    Operacion = .GuardarProduccion(1)
                    .AltaMovimientoInventario("", "produccion", Operacion, "", 1, 0)
                    .iPRODUCCION = 1
                    .dCANTIDAD = CDec(Trim(txtExtras.Text))
                    .dCANTIDADTOTAL = .dCANTIDAD

                    'Agregar la compra del precio con el compuesto
                    compra.iID_ARTICULO = CInt(lblIDCompuesto.Text)
                    If txtPrecio.Text.Length > 0 Then
                        CostoTotal = CDec(Trim(txtPrecio.Text))
                    End If
                    Dim PrecioUnitario As String = CStr(CostoTotal)
                    If PrecioUnitario.Length = 0 Then PrecioUnitario = CStr(0)
                    compra.dPRECIOUNITARIO = CDec(PrecioUnitario)
                    compra.dCANTIDADTOTAL = CDec(Trim(txtExtras.Text))
                    compra.iID_SUCURSAL = CInt(ComboSucursal.SelectedValue)

                    ' The extras get their own price record, at the same per-unit cost as the main
                    ' production.
                    IDCompraprecioArticulo = compra.AltaPrecioArticulo("", 1)
                    .iID_COMPRAPRECIOARTICULO = IDCompraprecioArticulo
                    .dPRECIOUNITARIO = CDec(PrecioUnitario)
                    .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")

                    ' Same branch rule as in Producir. Here the venta check looks at the article
                    ' in .iID_ARTICULO, which is the linked article when one exists.
                    If valor = "19" Then
                        If ComboSucursal.SelectedValue = 19 Then
                            If cnx.devolverRegistro(Me.Name, "select venta from inventario where id_sucursal = " & ComboSucursal.SelectedValue & " and id_articulo = " & .iID_ARTICULO & "  AND VENTA = 1 ") Then
                                .produccionExtraTemporalVenta(CInt(ComboSucursal.SelectedValue), CInt(lblIDCompuesto.Text), CDec(Trim(txtExtras.Text)), CDec(Trim(lblRango.Text)))
                            End If
                        End If
                    Else
                        If ComboSucursal.SelectedValue <> 16 Then
                            If cnx.devolverRegistro(Me.Name, "select venta from inventario where id_sucursal = " & ComboSucursal.SelectedValue & " and id_articulo = " & .iID_ARTICULO & "  AND VENTA = 1 ") Then
                                .produccionExtraTemporalVenta(CInt(ComboSucursal.SelectedValue), CInt(lblIDCompuesto.Text), CDec(Trim(txtExtras.Text)), CDec(Trim(lblRango.Text)))
                            End If
                        End If
                    End If

                End With
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, "FormProduccion", "Producir")
            ' The error is logged and rethrown, so Alta's Catch ends the save. The main production
            ' written by Producir stays in place.
            Throw
        Catch ex As Exception
            cnx.Log(ex.Message, "FormProduccion", "Producir")
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Resets the form for a new entry. It clears the inputs, refreshes today's list for the
    ''' selected branch and puts the grid back to the empty schema. MostrarBotones(False) shows
    ''' Insertar again and hides Eliminar.
    ''' </summary>
    Public Sub Limpiar()
        funciones.RecorrerControles(Me, False)
        ' Overwrites txtID with the value from ultimo_id. A production picked in
        ' btnBuscarProduccion_Click replaces that value with the folio to cancel.
        MostrarID()
        lblIDCompuesto.Text = ""
        ' Reads ComboSucursal.SelectedValue, which is why FormProduccion_Shown fills the combo
        ' before calling Limpiar.
        LlenarProduccion()
        txtNombre.Focus()
        lblRango.Text = ""
        limpiargrid()
        MostrarBotones(False)
        lblTotal.Text = ""
    End Sub
    ''' <summary>
    ''' Rebinds the grid to InventarioTable and empties that table. This drops any recipe or
    ''' reopened production the grid was showing.
    ''' </summary>
    Private Sub limpiargrid()
        DataGridProduccion.DataSource = InventarioTable
        Dim dts As DataTable = CType(DataGridProduccion.DataSource, DataTable)
        dts.Rows.Clear()
    End Sub


    Private Sub txtID_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
        funciones.SoloUnPunto(lblIDCompuesto.Text, e)
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' F1 in the folio box opens the same article picker as the search button.
    ''' </summary>
    Private Sub txtID_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F1 Then
            Call btnBuscar_Click(sender, e)
        End If
    End Sub

    Private Sub DataGridProduccion_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridProduccion.CellFormatting
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Limpiar()
    End Sub

    ''' <summary>
    ''' Lets only digits and a single decimal point into the batch quantity. The dot check looks at
    ''' the text already typed.
    ''' </summary>
    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCantidad.Text, e)

    End Sub

    ''' <summary>
    ''' Applies permissions, fills the branch combo, then resets the form, in that order.
    ''' </summary>
    Private Sub FormProduccion_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
        LlenarCombo()
        Limpiar()
        ' The internal-sale shortcut follows the same rule as the temporary-sale step, but against
        ' the session branch. With valor "19" it shows only for branch 19. Otherwise the next line
        ' shows it for any branch except 16. For example, valor "5" with branch 3 is hidden here
        ' and shown by the next line.
        If valor = "19" And IDSucursal = 19 Then

            btnVentaInterna.Visible = True
        Else
            btnVentaInterna.Visible = False
        End If
        If valor <> "19" And IDSucursal <> 16 Then btnVentaInterna.Visible = True

        txtNombre.Focus()

        funciones.AlternarColoresGrid(DataGridProduccionesDia)


    End Sub
    ''' <summary>
    ''' Shows the number ultimo_id returns for inventariomovimiento, with the box locked. Eliminar
    ''' and MostrarProduccion use txtID as the folio after a production is picked.
    ''' </summary>
    Private Sub MostrarID()
        txtID.Text = CStr(cnx.ultimo_id("inventariomovimiento", "lannenexadministrativo"))
        txtID.Enabled = False
    End Sub


    ''' <summary>
    ''' Enter in the quantity box recomputes the planned total, then reloads the components for that
    ''' quantity. The result matches txtCantidad_Leave.
    ''' </summary>
    Private Sub txtCantidad_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCantidad.KeyDown
        If e.KeyCode = Keys.Enter And txtCantidad.Text.Length > 0 Then
            With Inventario
                If lblIDCompuesto.Text.Length > 0 Then

                    .iID_ARTICULO = CInt(lblIDCompuesto.Text)
                    If CDbl(Trim(CStr(txtCantidad.Text.Length))) = 0 Then
                        .dCANTIDADNECESARIA = 1
                    Else
                        .dCANTIDADNECESARIA = CDec(Trim(txtCantidad.Text))

                    End If
                    SubTotal()
                    .MostrarArticulosCompuesto(DataGridProduccion)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Planned output = range × batch quantity + extras. An empty quantity counts as 1 and empty
    ''' extras as 0. For example, range 12, quantity 3 and extras 2 give 38. Nothing changes until
    ''' an article and a range are set, and Alta will not save without this total.
    ''' </summary>
    Private Sub SubTotal()
        Dim Total, Extras, Cantidad As Decimal
        Total = 0
        Extras = 0
        Cantidad = 0
        If lblIDCompuesto.Text.Length > 0 And lblRango.Text.Length > 0 Then
            If txtExtras.Text.Length = 0 Then
                Extras = 0
            Else
                Extras = CDec(txtExtras.Text)
            End If
            If txtCantidad.Text.Length = 0 Then
                Cantidad = 1
            Else
                Cantidad = CDec(txtCantidad.Text)
            End If

            Total = CDec(lblRango.Text) * Cantidad
            Total = Total + Extras

            lblTotal.Text = CStr(Total)
        End If
    End Sub

    ''' <summary>
    ''' While focus sits in the result list, letters, digits and spaces are added to txtNombre and
    ''' Backspace removes its last character. Each change fires txtNombre_TextChanged, which filters
    ''' the list again.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress

        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombre.Text = txtNombre.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtNombre.Text.Length > 0 Then
                    txtNombre.Text = Mid(txtNombre.Text, 1, Len(txtNombre.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombre.Text = txtNombre.Text & " "

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Each change re-queries the producible articles whose names contain the typed text and shows
    ''' them with the id column hidden. Clearing the box resets the whole form.
    ''' </summary>
    Private Sub txtNombre_TextChanged(sender As Object, e As EventArgs) Handles txtNombre.TextChanged
        Try
            If txtNombre.Text.Length > 0 Then
                With mClassArticulo
                    If txtNombre.Text.Length > 0 Then

                        Inventario.iID_SUCURSAL = CInt(ComboSucursal.SelectedValue)
                        ' EscapeString escapes quotes in the typed text before it is placed inside
                        ' the LIKE literal.
                        .LlenarGrid(Inventario.DataInventarioProduccion(" and nombre like '%" & MySqlHelper.EscapeString(txtNombre.Text) & "%' "))


                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .showList()
                        .m_DataGridView.Columns(0).Visible = False

                    Else
                        lblIDCompuesto.Text = ""
                        lblRango.Text = ""
                    End If
                End With
            Else
                Limpiar()
            End If

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtNombre_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtNombre_TextChanged")
        End Try
    End Sub


    ''' <summary>
    ''' Lists this branch's active productions. When inventariodiferencias has a latest
    ''' fechainventario for the branch, only productions from that moment on are listed. The picker
    ''' fills txtID, txtNombre and txtCantidad from columns 0, 1 and 2.
    ''' </summary>
    Private Sub btnBuscarProduccion_Click(sender As Object, e As EventArgs) Handles btnBuscarProduccion.Click
        Dim FechaActual As String = ""
        Dim FiltroFechas As String = ""
        FechaActual = cnx.DevolverCAMPO(Me.Name, " SELECT max(fechainventario) FROM inventariodiferencias where id_sucursal='" & Me.ComboSucursal.SelectedValue & "' limit 1; ")
        If Trim(FechaActual).Length > 0 Then
            FiltroFechas = " and im.fechaalta >= '" & funciones.ConvertirFechaHoraaMysql(FechaActual) & "' "
        End If
        ClassBusquedas.MuestraProduccion(cnx.DataTable(" select im.id_inventariomovimiento,a.nombre, imd.cantidad ,im.fechaalta from inventariomovimiento im " &
                                      " inner join tipomovimientoinventario tmi on (im.id_tipomovimientoinventario = tmi.id_tipomovimientoinventario) " &
                                      " inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_sucursal=im.id_sucursal ) " &
                                      " inner join articulo a on ( a.id_articulo = imd.id_articulo) " &
                                      " where tmi.produccion=1 and im.status=1 and imd.produccion=1 and im.id_sucursal = '" & ComboSucursal.SelectedValue & "' " &
                                       FiltroFechas & " order by fechaalta desc;"), txtID, txtNombre, txtCantidad, 0, 1, 2, Me, 5)

        ' The article id is found by exact name, because the picker returns the name rather than
        ' the id.
        lblIDCompuesto.Text = cnx.DevolverCAMPO(Me.Name, "SELECT id_articulo from articulo where nombre = '" & MySqlHelper.EscapeString(txtNombre.Text) & "' ")
        MostrarProduccion()
    End Sub

    ''' <summary>
    ''' Loads the consumed components (produccion = 0) of the chosen folio into the grid. The
    ''' Eliminar button appears only when that folio exists at the selected branch.
    ''' </summary>
    Private Sub MostrarProduccion()
        DataGridProduccion.DataSource = cnx.DataTable(" select a.id_articulo,a.nombre, imd.cantidad, 1 as mayor " &
                                                         " from inventariomovimiento im " &
                                                         " inner join tipomovimientoinventario tmi on (im.id_tipomovimientoinventario = tmi.id_tipomovimientoinventario) " &
                                                         " inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.ID_INVENTARIOmovimientosucursal = im.ID_SUCURSAL) " &
                                                         " inner join articulo a on ( a.id_articulo = imd.id_articulo) " &
                                                         " inner join unidad u on (u.id_unidad = a.id_unidad) " &
                                                         " where tmi.produccion=1 and im.status=1 and imd.produccion=0 and im.id_inventariomovimiento= " & txtID.Text & "  " &
                                                          " and im.id_sucursal = " & ComboSucursal.SelectedValue & " ;")

        If cnx.devolverRegistro(Me.Name, "select * from inventariomovimiento where id_sucursal=" & ComboSucursal.SelectedValue & " and id_inventariomovimiento=" & txtID.Text & "") Then
            MostrarBotones(True)
        End If
    End Sub
    ''' <summary>
    ''' Insertar and Eliminar are never visible together: one is for new productions, the other for
    ''' reopened ones.
    ''' </summary>
    Private Sub MostrarBotones(Optional Mostrar As Boolean = False)
        TSInsertar.Visible = Not Mostrar
        TSEliminar.Visible = Mostrar
    End Sub
    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        ' Cancelling needs the same inventory-captured check as saving.
        If Not Inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then
            Return
        End If

        MostrarMotivo(True)
    End Sub
    ''' <summary>
    ''' Asks for the event type and reason through FormMotivoSucesos. When Sucesos is true after the
    ''' dialog and _Cancelar is set, the production is cancelled. Eliminar saves the event with
    ''' SucesosID and IDSucesosMotivo, so it runs only after this dialog.
    ''' </summary>
    Private Sub MostrarMotivo(ByVal _Cancelar As Boolean)
        Try

            ' Event types are filtered by this form's name. Reasons come from every
            ' sucesos_motivos row.
            FormMotivoSucesos.llenadoCombos("Select id_tiposuceso as ID, descripcion From tipo_suceso Where clave = '" & Me.Name & "'",
                                             "Select id_motivo as ID, motivo as descripcion From sucesos_motivos ")

            If _Cancelar = True Then
                FormMotivoSucesos.Titulo = "Motivo de la cancelación de la Producción"
            Else
                FormMotivoSucesos.Titulo = "Motivo de la modificación de la Producción"
            End If

            FormMotivoSucesos.ShowDialog()
            If Sucesos = True Then
                If _Cancelar = True Then
                    Call Eliminar()
                End If
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarMotivo")
            ShowMessage.ShowMsg("Error al cargar la información", ShowMsgImage.Alert)
        End Try
    End Sub
    ''' <summary>
    ''' Cancels the production whose folio is in txtID. The path depends on the article's
    ''' temporary-sale rows at this branch. Each path sets status 0 on the movement, its details,
    ''' their detail prices and the output's price records. One path may also deactivate or reduce
    ''' temporalventa rows. It then saves an audit event and resets the form.
    ''' </summary>
    Private Sub Eliminar()
        Dim Msg As String = ""
        Try
            Msg = "¿Esta seguro que desea cancelar la siguiente Producción?" & vbCrLf & vbCrLf &
                       "Producción de: " & Trim(txtNombre.Text) & vbCrLf &
                       "Cantidad: " & Trim(txtCantidad.Text) & ""

            ' First case: today's active temporalventa row marked 'PRODUCTO DE VENTA CANCELADA'.
            ' After confirmation, the production rows are deactivated and those temporalventa rows
            ' are closed with a note.
            If cnx.devolverRegistro(Me.Name, " select * from TEMPORALVENTA where id_articulo = " & lblIDCompuesto.Text & " " &
                                        " and id_area = " & ComboSucursal.SelectedValue & " and status= 1 " &
                                        " and date(fechaalta) = date(now()) " &
                                        " and justificacion = 'PRODUCTO DE VENTA CANCELADA' ;") Then
                If ShowMessage.ShowMsg(Msg, "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Return
                cnx.manipuladorDatos(" update inventariomovimiento set  status = 0, actualizacion = now() where id_inventariomovimiento = " & txtID.Text & " " &
                                          " and id_sucursal = " & ComboSucursal.SelectedValue & " " &
                                         " ; ", False)

                cnx.manipuladorDatos(" update inventariomovimientodetalle set status = 0, actualizacion = now()" &
                                      " where id_inventariomovimiento = " & txtID.Text & " " & " and id_sucursal = " & ComboSucursal.SelectedValue & " " &
                                      ";", False)
                cnx.manipuladorDatos(" UPDATE inventariomovimientodetalleprecio " &
                                    " set status = 0, actualizacion = now() " &
                                    " where  id_sucursal=" & ComboSucursal.SelectedValue & " and ID_INVENTARIOMOVIMIENTODETALLE in " &
                                    " (select ID_INVENTARIOMOVIMIENTODETALLE from inventariomovimientodetalle " &
                                    " where id_inventariomovimiento = " & txtID.Text & "  " &
                                    " and id_sucursal = " & ComboSucursal.SelectedValue & " ) ; ", False)
                ' Only price records linked to detail lines with produccion = 1 are deactivated,
                ' meaning the price stored for the produced units.
                cnx.manipuladorDatos(" update compraprecioarticulo set status = 0 , actualizacion = now() " &
                                    " where ID_sucursal = " & ComboSucursal.SelectedValue & " and ID_COMPRAPRECIOARTICULO in " &
                                    " (select ID_COMPRAPRECIOARTICULO from inventariomovimientodetalleprecio " &
                                    " where  id_sucursal=" & ComboSucursal.SelectedValue & " and ID_INVENTARIOMOVIMIENTODETALLE in " &
                                    " (select ID_INVENTARIOMOVIMIENTODETALLE from inventariomovimientodetalle  " &
                                    " where id_inventariomovimiento = " & txtID.Text & " " &
                                    " and id_sucursal = " & ComboSucursal.SelectedValue & " and produccion=1));", False)

                ' The note names the user who cancelled. It is appended to the existing
                ' justificacion, or to an empty string when that is null.
                cnx.manipuladorDatos("update temporalventa set status= 0, FECHAACTUALIZA = now(), ID_USUARIOACTUALIZA = '" & IDUsuario & "', " &
                                        " ID_USUARIOACTUALIZASUCURSAL = '" & IDUsuarioSucursal & "', " &
                                        " ID_SUCURSALACTUALIZA = '" & IDSucursal & "', justificacion = concat(ifnull(JUSTIFICACION, ''), ' Producción Cancelada por: " & IDUsuario & " ') " &
                                        " where id_articulo = " & lblIDCompuesto.Text & " and id_area = " & ComboSucursal.SelectedValue & " and status = 1 " &
                                        " and date(fechaalta) = date(now()) and justificacion = 'PRODUCTO DE VENTA CANCELADA'; ", False)


            ElseIf cnx.devolverRegistro(Me.Name, " select * from TEMPORALVENTA where id_articulo = " & lblIDCompuesto.Text & " " &
                                        " and id_area = " & ComboSucursal.SelectedValue & " and status= 1") Then

                If ShowMessage.ShowMsg(Msg, "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Return
                cnx.manipuladorDatos(" update inventariomovimiento set  status = 0, actualizacion = now() where id_inventariomovimiento = " & txtID.Text & " " &
                                     " and id_sucursal = " & ComboSucursal.SelectedValue & " " &
                                     " ; ", False)
                cnx.manipuladorDatos(" update inventariomovimientodetalle set status = 0, actualizacion = now()" &
                                     " where id_inventariomovimiento = " & txtID.Text & " " & " and id_sucursal = " & ComboSucursal.SelectedValue & " " &
                                     ";", False)
                cnx.manipuladorDatos(" UPDATE inventariomovimientodetalleprecio " &
                                    " set status = 0, actualizacion = now() " &
                                    " where  id_sucursal=" & ComboSucursal.SelectedValue & " and ID_INVENTARIOMOVIMIENTODETALLE in " &
                                    " (select ID_INVENTARIOMOVIMIENTODETALLE from inventariomovimientodetalle " &
                                    " where id_inventariomovimiento = " & txtID.Text & "  " &
                                    " and id_sucursal = " & ComboSucursal.SelectedValue & " ) ; ", False)
                cnx.manipuladorDatos(" update compraprecioarticulo set status = 0 , actualizacion = now() " &
                                    " where ID_sucursal = " & ComboSucursal.SelectedValue & " and ID_COMPRAPRECIOARTICULO in " &
                                    " (select ID_COMPRAPRECIOARTICULO from inventariomovimientodetalleprecio " &
                                    " where  id_sucursal=" & ComboSucursal.SelectedValue & " and ID_INVENTARIOMOVIMIENTODETALLE in " &
                                    " (select ID_INVENTARIOMOVIMIENTODETALLE from inventariomovimientodetalle  " &
                                    " where id_inventariomovimiento = " & txtID.Text & " " &
                                    " and id_sucursal = " & ComboSucursal.SelectedValue & " and produccion=1));", False)

                Dim tablaArticulo As New DataTable("tablaArticulo")
                Dim cantidadreturn As Double = CDbl(txtCantidad.Text)
                tablaArticulo = cnx.DataTable("select id_temporalventa, cantidad from temporalventa" &
                                                  " where id_articulo = " & lblIDCompuesto.Text &
                                                  " and id_area = " & ComboSucursal.SelectedValue &
                                                  " and status = 1 order by fechaalta desc")


                ' Spreads the cancelled quantity over the active rows, newest first. For example,
                ' cancelling 10 against rows of 6 and then 8: the first drops to -4 and is closed
                ' by the cleanup, 4 remain, and the second drops to 4.
                For Each row In tablaArticulo.Rows
                    cnx.manipuladorDatos("update temporalventa " &
                                            "set cantidad = cantidad - " & cantidadreturn & ", FECHAACTUALIZA = now(), ID_USUARIOACTUALIZA = '" & IDUsuario & "', " &
                                            " ID_USUARIOACTUALIZASUCURSAL = '" & IDUsuarioSucursal & "', " &
                                            " ID_SUCURSALACTUALIZA = '" & IDSucursal & "', " &
                                            "justificacion = concat(ifnull(JUSTIFICACION, ''), 'cantidad anterior: " & row(1) & "') " &
                                            "where id_temporalventa = '" & row(0) & "' and status = 1", False)


                    ' Zeroes and deactivates every temporalventa row with cantidad <= 0, not only
                    ' this article's rows.
                    Call cnx.manipuladorDatos("update temporalventa " &
                                                "set cantidad = 0.0, status = 0 " &
                                                "where cantidad <= 0 ;", False)

                    cantidadreturn -= row(1)

                    If cantidadreturn <= 0 Then Exit For

                Next

            Else
                ' Third case, with no Yes/No prompt: the production is deactivated only when the
                ' branch has no active temporalventa row at all. Otherwise the user is told to
                ' cancel the sale first, and nothing changes.
                If cnx.devolverRegistro(Me.Name, " select id_area from TEMPORALVENTA where id_area = " & ComboSucursal.SelectedValue & " and status= 1") = False Then

                    cnx.manipuladorDatos(" update inventariomovimiento set  status = 0, actualizacion = now() where id_inventariomovimiento = " & txtID.Text & " " &
                                         " and id_sucursal = " & ComboSucursal.SelectedValue & " " &
                                         " ; ", False)
                    cnx.manipuladorDatos(" update inventariomovimientodetalle set status = 0, actualizacion = now()" &
                                         " where id_inventariomovimiento = " & txtID.Text & " " & " and id_sucursal = " & ComboSucursal.SelectedValue & " " &
                                         ";", False)
                    cnx.manipuladorDatos(" UPDATE inventariomovimientodetalleprecio " &
                                        " set status = 0, actualizacion = now() " &
                                        " where  id_sucursal=" & ComboSucursal.SelectedValue & " and ID_INVENTARIOMOVIMIENTODETALLE in " &
                                        " (select ID_INVENTARIOMOVIMIENTODETALLE from inventariomovimientodetalle " &
                                        " where id_inventariomovimiento = " & txtID.Text & "  " &
                                        " and id_sucursal = " & ComboSucursal.SelectedValue & " ) ; ", False)
                    cnx.manipuladorDatos(" update compraprecioarticulo set status = 0 , actualizacion = now() " &
                                        " where ID_sucursal = " & ComboSucursal.SelectedValue & " and ID_COMPRAPRECIOARTICULO in " &
                                        " (select ID_COMPRAPRECIOARTICULO from inventariomovimientodetalleprecio " &
                                        " where  id_sucursal=" & ComboSucursal.SelectedValue & " and ID_INVENTARIOMOVIMIENTODETALLE in " &
                                        " (select ID_INVENTARIOMOVIMIENTODETALLE from inventariomovimientodetalle  " &
                                        " where id_inventariomovimiento = " & txtID.Text & " " &
                                        " and id_sucursal = " & ComboSucursal.SelectedValue & " and produccion=1));", False)
                Else
                    ShowMessage.ShowMsg("No tienes producto suficiente para la cancelacion, por favor cancela la venta.")
                    Return
                End If

            End If
            ' An empty lookup makes CInt throw. The Catch only logs it, and the deactivations
            ' above stay in place.
            Dim IDCriterio As Integer = CInt(cnx.DevolverCAMPO(Me.Name, "select id_Criterioaceptacion from tipo_suceso where id_tiposuceso = " & SucesosID))
            cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "CANCELAR PRODUCCION", IDCriterio,
                             IDSucesosMotivo, "PRODUCCION CANCELADA DE AREA:" & ComboSucursal.Text & " DEL COMPUESTO: " & txtNombre.Text & " CON FOLIO: " & txtID.Text & "", IDUsuario, IDUsuarioSucursal)

            ShowMessage.ShowMsg("Producción con el folio " & txtID.Text & " cancelada.", ShowMsgImage.Info)
            Limpiar()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Eliminar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Eliminar")
        End Try
    End Sub

    ''' <summary>
    ''' Same digit and single-dot filter as the quantity box.
    ''' </summary>
    Private Sub txtExtras_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtExtras.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtExtras.Text, e)
    End Sub

    ''' <summary>
    ''' Leaving the quantity box recomputes the total and reloads the components for the typed
    ''' quantity, or for 1 when the box is empty.
    ''' </summary>
    Private Sub txtCantidad_Leave(sender As Object, e As EventArgs) Handles txtCantidad.Leave
        With Inventario
            If lblIDCompuesto.Text.Length > 0 Then
                .iID_ARTICULO = CInt(lblIDCompuesto.Text)
                If CDbl(Trim(CStr(txtCantidad.Text.Length))) = 0 Then
                    .dCANTIDADNECESARIA = 1
                Else
                    .dCANTIDADNECESARIA = CDec(Trim(txtCantidad.Text))

                End If
                SubTotal()

                .MostrarArticulosCompuesto(DataGridProduccion)
            End If
        End With
    End Sub


    ''' <summary>
    ''' Stock, today's list and the search all depend on the branch, so any change resets the form.
    ''' </summary>
    Private Sub ComboSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        Limpiar()
    End Sub
    ''' <summary>
    ''' Creates the eight columns once and only clears rows on later calls. The column order matches
    ''' the SELECT in RecorrerCompuestos and TieneCompuesto, whose values are added by position.
    ''' </summary>
    Public Sub CrearDataTableArticulo()

        If ArticuloTable.Columns.Contains("ID_ARTICULO") Then
            ArticuloTable.Rows.Clear()
        Else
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
        End If


    End Sub
    ''' <summary>
    ''' Same layout as ArticuloTable, so a row can be copied between the two by position.
    ''' </summary>
    Public Sub CrearDataTableCompuestos()

        If CompuestosTable.Columns.Contains("ID_ARTICULO") Then
            CompuestosTable.Rows.Clear()
        Else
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
        End If


    End Sub
    ''' <summary>
    ''' Gives the cost of one unit of an ingredient. For a non-composite article it is the latest
    ''' active unit price, or 0 when there is none. For a composite one it is the cost of its recipe
    ''' per unit yielded, with range 1 when it has no active range row. A missing article makes CDbl
    ''' of an empty value throw, which the caller's Catch handles.
    ''' </summary>
    Private Function EsCompuesto(ByVal IDArticulo As Integer, cantidadArt As Decimal) As Decimal
        Dim Rango, Costo As String
        Rango = ""
        Costo = ""
        If CDbl(cnx.DevolverCAMPO(Me.Name, "select compuesto from articulo where id_articulo = " & IDArticulo & "; ")) = 1 Then
            Rango = cnx.DevolverCAMPO(Me.Name, "select rango from articulorangoproduccion where id_articulo  = " & IDArticulo & " and status=1;")
            If Rango.Length > 0 Then
                Return RecorrerCompuestos(IDArticulo, CDec(Rango), cantidadArt)
            Else
                Return RecorrerCompuestos(IDArticulo, 1, cantidadArt)

            End If


        Else
            Costo = cnx.DevolverCAMPO(Me.Name, "select  if(preciounitario is null, 0, preciounitario) as costo from compraprecioarticulo cpa where cpa.id_articulo = " & IDArticulo & "     and status = 1 order by fechaalta desc limit 1  ; ")
            If Costo.Length > 0 Then
                Return CDec(Costo)
            Else
                Return 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Costs one unit of a composite article. Its direct components are read with quantity = recipe
    ''' quantity / range. Leaves go to ArticuloTable and composites to CompuestosTable, where
    ''' TieneCompuesto expands them. Then quantity × latest price is summed over the leaves only.
    ''' For example, a recipe for range 10 with 20 flour at 1.50 and 5 sugar at 2 gives 2 × 1.50 +
    ''' 0.5 × 2 = 4.
    ''' </summary>
    Private Function RecorrerCompuestos(ByVal iID_ARTICULO As Integer, Optional Rango As Decimal = 1, Optional cantidadArt As Decimal = 1) As Decimal
        Dim inicio As Integer = 0
        Dim costofinal As Decimal = 0
        Try
            CrearDataTableArticulo()
            CrearDataTableCompuestos()
            Dim drd As MySqlDataReader
            ' The costo column is the latest active unit price of each component, or 0.00 when it
            ' has none.
            drd = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, (c.cantidad / " & Rango & ") as cantidad, u.unidad, " &
                                                       " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo  " &
                                                       " and status = 1 order by fechaalta desc limit 1) is null, 0.00, (select preciounitario from " &
                                                       " compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo   " &
                                                       " and status = 1 order by fechaalta desc limit 1)) as costo, a.compuesto  " &
                                                       " from compuestodetalle c " &
                                                       " inner join articulo a on (a.id_articulo = c.id_articulo)  " &
                                                       " left join unidad u on (a.id_unidad = u.id_unidad) " &
                                                       " where c.id_articulocompuesto=" & iID_ARTICULO & " and a.status=1 and c.status=1;")


            If drd.HasRows = True Then
                Do While drd.Read
                    ' Column 7 is articulo.compuesto. 0 marks a leaf that is costed directly,
                    ' anything else an ingredient that is expanded further.
                    If drd.GetValue(7) = 0 Then
                        ArticuloTable.Rows.Add(drd.GetValue(0), drd.GetValue(1), drd.GetValue(2), drd.GetValue(3), drd.GetValue(4), drd.GetValue(5), drd.GetValue(6), drd.GetValue(7))
                    Else
                        CompuestosTable.Rows.Add(drd.GetValue(0), drd.GetValue(1), drd.GetValue(2), drd.GetValue(3), drd.GetValue(4), drd.GetValue(5), drd.GetValue(6), drd.GetValue(7))
                    End If

                Loop
            End If
            ' The reader is closed and cnx.Desconectar called before TieneCompuesto sends its own
            ' cnx queries.
            drd.Close()
            cnx.Desconectar()
            TieneCompuesto(0, cantidadArt, Rango)


            For Each DRssDetalle As DataRow In ArticuloTable.Rows
                ' Column 4 is the quantity per produced unit and column 6 the unit price.
                ' Composite rows add nothing themselves; their cost comes only through the leaves
                ' they expand into.
                costofinal += DRssDetalle(4) * DRssDetalle(6)
            Next
            ' Both tables are emptied so the next component row costed by
            ' MostrarArticulosCompuesto starts from nothing.
            ArticuloTable.Rows.Clear()
            CompuestosTable.Rows.Clear()
            Return costofinal
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "RecorrerCompuestos")
            Throw

        End Try
    End Function

    ''' <summary>
    ''' Expands composite ingredients level by level. Each queued row from Inicio onward gets its
    ''' own range, or 1 if none is active. Its components are read with quantity = recipe quantity /
    ''' range × the parent row's quantity, so amounts carry down the tree. For example, B at 0.5 per
    ''' unit with range 4 and 8 of C gives C 1.
    ''' </summary>
    Private Sub TieneCompuesto(Optional ByVal Inicio As Integer = 0, Optional ByVal CantidadArt As Decimal = 1, Optional ByVal ranArt As Decimal = 1)
        Dim CantidadArtRecalculada As Decimal = 0
        Dim ranartint, i As Integer
        Dim drd As MySqlDataReader
        Dim valor As String = ""

        If CompuestosTable.Rows.Count > 0 Then
            ranartint = CompuestosTable.Rows.Count

            ' A VB For evaluates its end bound once, so composites added during this pass wait for
            ' the recursive call below.
            For i = Inicio To ranartint - 1

                CantidadArtRecalculada = CDec(CompuestosTable.Rows(i).Item(4))
                valor = cnx.DevolverCAMPO(Me.Name, "select rango from articulorangoproduccion where id_articulo  = " & CompuestosTable.Rows(i).Item(2) & " and status=1;")
                If (Trim(valor).Length = 0) Then
                    ranArt = 1
                Else
                    ranArt = CDec(valor)
                End If

                drd = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, " &
                                   " (c.cantidad/ " & ranArt & ") * " & CantidadArtRecalculada & " as cantidad, u.unidad, " &
                                   " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " &
                                   " and status = 1 order by fechaalta desc limit 1) is null, 0.00, (select preciounitario from " &
                                   " compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " &
                                   " and status = 1 order by fechaalta desc limit 1)) as costo, a.compuesto  " &
                                   " from compuestodetalle c " &
                                   " inner join articulo a on (a.id_articulo = c.id_articulo)  " &
                                   " left join unidad u on (a.id_unidad = u.id_unidad) " &
                                   " where c.id_articulocompuesto=" & CompuestosTable.Rows(i).Item(2) & " and a.status=1 and c.status=1;")


                If drd.HasRows = True Then
                    Do While drd.Read
                        If drd.GetValue(7) = 1 Then
                            CompuestosTable.Rows.Add(drd.GetValue(0), drd.GetValue(1), drd.GetValue(2), drd.GetValue(3), drd.GetValue(4), drd.GetValue(5), drd.GetValue(6), drd.GetValue(7))
                        Else
                            ArticuloTable.Rows.Add(drd.GetValue(0), drd.GetValue(1), drd.GetValue(2), drd.GetValue(3), drd.GetValue(4), drd.GetValue(5), drd.GetValue(6), drd.GetValue(7))
                        End If
                    Loop
                End If
                drd.Close()
                cnx.Desconectar()
            Next
            ' Recurses only when this pass queued new composite rows, starting at the first of
            ' them. Expansion ends once a level adds no composites.
            If ranartint < CompuestosTable.Rows.Count Then
                ' The 1, 1 arguments do not matter, because each row's quantity and range are read
                ' again inside the loop.
                TieneCompuesto(ranartint, 1, 1)
            End If
        End If
    End Sub
    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Enter in the extras box recomputes the planned total.
    ''' </summary>
    Private Sub txtExtras_KeyDown(sender As Object, e As KeyEventArgs) Handles txtExtras.KeyDown
        If e.KeyCode = Keys.Enter Then
            SubTotal()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the extras box also recomputes it, so lblTotal reflects the extras before Alta
    ''' checks the maximum.
    ''' </summary>
    Private Sub txtExtras_Leave(sender As Object, e As EventArgs) Handles txtExtras.Leave
        SubTotal()
    End Sub

    Private Sub txtDetalles_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDetalles.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub

    'Acceso directo para ventas internas
    Private Sub btnVentaInterna_Click(sender As Object, e As EventArgs) Handles btnVentaInterna.Click
        ' The same inventory-captured check guards the internal-sale shortcut. This form closes
        ' once that dialog returns.
        If Not Inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then
            Return
        End If

        frmVentasInternasV2.ShowDialog()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prints today's production ticket for the selected branch. It lists each produced line
    ''' (imd.produccion = 1) with date, branch, time, folio, article and quantity. The query filters
    ''' on movement type 12 directly, not on the lookup used in LlenarProduccion.
    ''' </summary>
    Private Sub TSCorte_Click(sender As Object, e As EventArgs) Handles TSCorte.Click
        Dim dts_EtiquetaT As New DataSetProduccion
        Dim sSql_EtiquetaT, Puerto As String
        Dim rpt_EtiquetaConciliacion As New CRTicketCorteProduccion
        Puerto = ""

        sSql_EtiquetaT = "select  date(im.fechaalta) as Fecha, s.nombre as Sucursal, time(im.fechaalta) as Hora, im.id_inventariomovimiento as Folio, a.nombre as Articulo, imd.cantidad " &
                                 "from inventariomovimiento im " &
                                 "inner Join inventariomovimientodetalle imd ON im.id_inventariomovimiento = imd.id_inventariomovimiento and im.id_sucursal = imd.id_sucursal " &
                                 "inner join articulo a on imd.id_articulo = a.id_articulo " &
                                 "inner join sucursal s on im.id_sucursal = s.id_sucursal " &
                                 "where date(im.fechaalta) = date(now()) and id_tipomovimientoinventario = 12 and imd.produccion = 1 and im.id_sucursal = " & Me.ComboSucursal.SelectedValue & " " &
                                 "and im.status = 1;"

        ' The DataSet table must be named "DataTable1", the name the report reads its data from.
        cnx.DataAdapter(sSql_EtiquetaT).Fill(dts_EtiquetaT, "DataTable1") 'ESTE ES EL NOMBRE QUE LE LLAMARA EL CRYSTAL
        rpt_EtiquetaConciliacion.SetDataSource(dts_EtiquetaT)

        FormReporte.CrystalReportViewer1.ReportSource = rpt_EtiquetaConciliacion
        Puerto = funciones.selecImpresora(Nothing)
        ' Printing happens only when a printer is chosen. An empty choice skips it and just
        ' releases the report.
        If Trim(Puerto).Length > 0 Then
            rpt_EtiquetaConciliacion.PrintOptions.PrinterName = Puerto
            ' One copy, not collated. Page bounds of 0 and 0 print every page.
            rpt_EtiquetaConciliacion.PrintToPrinter(1, False, 0, 0)
        End If

        ' The report and the DataSet are released right after printing, because neither is kept by
        ' the form.
        rpt_EtiquetaConciliacion.Refresh()
        rpt_EtiquetaConciliacion.Dispose()
        dts_EtiquetaT.Dispose()
        rpt_EtiquetaConciliacion.Close()
    End Sub
End Class
