' Captures the articles of an internal sale from one area to another branch and keeps their
' running total. Iniciar prepares the shared DataTables, fills the area combo and then the
' target-branch combo, whose query depends on the chosen area, and binds two BusquedaGrid search
' helpers to their text boxes and grids. Picking an article in btnBusquedaArticulo_Click loads its
' unit, range and price. AgregarArticulo then rejects duplicates and, for restricted areas, checks
' stock before AgregaArticuloRestriccion adds a DataGridVentas row and CalculaSubTotal refreshes
' the totals. TSGuardar_Click runs inventory and operating-hour checks on both areas before
' calling GuardarVentaInterna.
Partial Public Class FormVentasInternas
    Inherits System.Windows.Forms.Form

    'para controlar las celdas en el gridview 
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Search helper that Iniciar binds to txtNombreArticulo with DataGridBusquedaCodigo as its
    ''' result list; it is created anew on each Iniciar call.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    ''' <summary>
    ''' Second search helper, bound in Iniciar to txtDetalleArticulo and DataGridDetalles with a
    ''' shorter list height of 250.
    ''' </summary>
    Private WithEvents mClassVentaCancelada As BusquedaGrid

    Private Sub FormVentasInternas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the profile permissions are applied on load; the tables, combos and search helpers
        ' are prepared separately by Iniciar.
        perfil.PermisosVentana(Me)
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub MostrarComboSucursal()
        ' When Servidor is 1 the combo lists every active branch with venta=0 and
        ' administrativo=0, plus the current branch IDSucursal even if it fails that filter;
        ' otherwise the current branch is the only choice.
        If Servidor = 1 Then
            cnx.LlenarCombo("select * from sucursal where (status=1 and venta=0 and administrativo=0) or id_sucursal = " & IDSucursal & ";", comboArea, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select * from sucursal where id_sucursal = " & IDSucursal & ";", comboArea, "nombre", "id_sucursal")
        End If
    End Sub

    Private Sub LlenaComboSucursal()
        Try
            ' The UNION puts a placeholder row with id 0 first, and SelectedIndex 0 selects it.
            ' The check SelectedValue <= 0 in btnBusquedaArticulo_Click then blocks searching
            ' until a real branch is chosen. Only branches linked to the selected area with status
            ' 1 follow. Only MySqlException is caught here, so other errors reach the caller's
            ' handler.
            cnx.LlenarCombo("select 0 as id_sucursalventa,'SELECCIONA SUCURSAL' as nombre " & "union " & "(select id_sucursalventa, " & " nombre from relacionventasucursal rvs   inner join sucursal s on (s.id_sucursal = rvs.id_sucursalventa)   where rvs.id_sucursal= " & comboArea.SelectedValue & " and rvs.status = 1)", ComboSucursal, "nombre", "id_sucursalventa")
            ComboSucursal.SelectedIndex = 0
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "LlenaComboSucursal")
        End Try
    End Sub

    Private Sub Iniciar()
        Try
            ' Clearing and table creation come first so the combos and search helpers below work
            ' against empty, already-shaped tables.
            Limpiar()
            CrearDataTableArticulo()
            CrearDataTableInventario() 'necesario para la existencia 

            'llena el combo sucursales 
            MostrarComboSucursal()


            ' The capture date is taken from the database server's CURDATE rather than the local
            ' clock.
            txtFecha.Text = cnx.DevolverCAMPO(Me.Name, "select CURDATE();")
            'Busca si utiliza el código de barras
            UsaEscaner = cnx.DevolverCAMPO(Me.Name, "select usaEscaner from sucursal where id_sucursal = " & IDSucursal)
            ' Must follow MostrarComboSucursal, because its query reads comboArea.SelectedValue,
            ' which exists only after the area combo is filled.
            LlenaComboSucursal()

            'instancia la clase de busqueda del articulo 
            mClassArticulo = New BusquedaGrid
            With mClassArticulo
                ' Iniciar attaches the helper to the typing box and its dropdown grid; the
                ' properties set afterwards adjust list height, default column and display mode.
                .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 20
            End With

            'instancia la clase de busqueda del articulo para la cancelacion 
            mClassVentaCancelada = New BusquedaGrid
            With mClassVentaCancelada
                .Iniciar(txtDetalleArticulo, DataGridDetalles)
                .AltoLista = 250
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 21
            End With

            CrearArticuloVentaPrecioTable()
            CrearDataTableVentaCancelada()
            ' Both save flags start False for a fresh capture.
            cabeceroGuardado = False
            detalleGuardado = False

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Iniciar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Iniciar")
        End Try

    End Sub

    Public Sub CrearArticuloVentaPrecioTable()
        Try
            ' Columns are added only when the key column is missing, so repeated Iniciar calls
            ' reuse the schema instead of failing on duplicate column names. Quantities and prices
            ' are kept as strings, not numbers.
            If Not (ArticuloVentaPrecioTable.Columns.Contains("ID_COMPRAPRECIOARTICULO")) Then
                With ArticuloVentaPrecioTable
                    .Columns.Add("ID_VENTAINTERNADETALLE", Type.GetType("System.Int32"))
                    .Columns.Add("ID_COMPRAPRECIOARTICULO", Type.GetType("System.Int32"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                    .Columns.Add("PRECIOUNITARIO", Type.GetType("System.String"))
                    .Columns.Add("PRECIOTOTAL", Type.GetType("System.String"))
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.Int32"))
                End With
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "CrearArticuloVentaPrecioTable")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearArticuloVentaPrecioTable")
        End Try
    End Sub

    Private Sub CrearDataTableVentaCancelada()
        Try

            ' Same one-time guard as the price table; ID_ARTICULO is the marker that the schema
            ' already exists.
            If Not (VentaCancelada.Columns.Contains("ID_ARTICULO")) Then
                With VentaCancelada
                    .Columns.Add("ID_ARTICULO", Type.GetType("System.Int32"))
                    .Columns.Add("NOMBRE", Type.GetType("System.String"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                    .Columns.Add("UNIDAD", Type.GetType("System.String"))
                    .Columns.Add("PRECIO", Type.GetType("System.String"))
                    .Columns.Add("PRECIOTOTAL", Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearDataTableVentaCancelada()")
        End Try

    End Sub

    ''' <summary>
    ''' The untyped parameter is an Object. Its value is concatenated straight into the query, so it
    ''' must be a numeric article id.
    ''' </summary>
    Private Sub CrearDataTableTemporalVenta(ByVal ID_ARTICULO)
        Try
            Dim vdr As MySql.Data.MySqlClient.MySqlDataReader

            ' The first call creates the two columns; later calls keep the schema and drop the
            ' previous article's rows.
            If Not (TTemporalVenta.Columns.Contains("ID_TEMPORALVENTA")) Then
                With TTemporalVenta
                    .Columns.Add("ID_TEMPORALVENTA", Type.GetType("System.String"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                End With
            Else
                TTemporalVenta.Rows.Clear()
            End If

            ' Loads only positive-quantity, status 1 records for this article in the selected
            ' area, one TTemporalVenta row per record.
            vdr = cnx.consulta("select ID_TEMPORALVENTA,cantidad from temporalventa where id_articulo = " & ID_ARTICULO & "  and cantidad > 0 " & " and id_area = " & comboArea.SelectedValue & "  and status = 1  ;")
            If vdr.HasRows = True Then
                While vdr.Read
                    TTemporalVenta.Rows.Add(vdr.GetValue(0), vdr.GetValue(1))
                End While
            End If

            ' The reader is closed before Desconectar so the connection is not released with an
            ' open reader.
            vdr.Close()
            cnx.Desconectar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearDataTableVentaCancelada()")
        End Try
    End Sub


    ''' <summary>
    ''' Picks the duplicate key from VentaCodigo: the scanned barcode column when True, the article
    ''' id otherwise. In both cases the stock check against Existencia runs only when the area's
    ''' restriccion is 1 and UsaEscaner is 0. Every other combination adds the row directly.
    ''' </summary>
    Private Sub AgregarArticulo(Optional ByVal VentaCodigo As Boolean = False)
        Dim rangoCentral As String = 0
        Dim restriccion As String = ""

        Try
            funciones.RecorrerControles(Me.GroupArticulos, True)
            ' When the module-level validar flag is True after RecorrerControles, it is reset and
            ' nothing is added.
            If validar = True Then
                validar = False
                Exit Sub
            End If
            ' Earlier price and cancellation tables, including the two owned by inventario, are
            ' emptied before each attempt.
            LimpiarDataTable()
            'busca si esta en la grilla principal 
            If VentaCodigo = True Then
                'busca si el codigo ya esta agregado a la lista
                If funciones.BuscarTextoGrid(CodigoBarras, "id_codigosdebarras", DataGridVentas) = False Then
                    ' The restriccion flag is read from the selected area, not from the target
                    ' branch in ComboSucursal.
                    rangoCentral = cnx.DevolverCAMPO(Me.Name, "select restriccion from sucursal where id_sucursal = " & comboArea.SelectedValue & ";")
                    'si restringuido se va a la central
                    If rangoCentral = 1 Then
                        'obtiene la cantidad de articulo que existe en la bodega seleccionada
                        If UsaEscaner = 0 Then
                            ' IFNULL turns a missing stock result into 0, so an article with no
                            ' stock record fails the comparison below.
                            restriccion = cnx.DevolverCAMPO(Me.Name, "select  IFNULL((select Existencia(" & comboArea.SelectedValue & ", " & CInt(lblIDArticulo.Text) & ",date(now()))),0) ")

                            ' Requested units are quantity times range, e.g. 3 packs of 12 need 36
                            ' units, so the row is added only if Existencia returns at least 36.
                            ' The string result is converted implicitly for the comparison.
                            If (CDec(txtCantidad.Text) * CDec(txtRango.Text)) <= restriccion Then
                                Call AgregaArticuloRestriccion()
                            Else
                                ShowMessage.ShowMsg("No existe la cantidad suficiente para la venta de este artículo.", ShowMsgImage.Alert)
                            End If
                        Else
                            Call AgregaArticuloRestriccion()
                        End If

                    Else
                        Call AgregaArticuloRestriccion()
                    End If
                Else
                    ' A repeated barcode also clears the capture fields, so the next scan starts
                    ' empty.
                    ShowMessage.ShowMsg("El código ya se encuentra en la lista", ShowMsgImage.Alert)
                    txtCantidad.Text = ""
                    txtNombreArticulo.Text = ""
                    txtPrecioVenta.Text = ""
                    txtImporte.Text = ""
                    txtRango.Text = ""
                    txtUnidad.Text = ""
                End If
            Else
                'busca si el articulo ya esta en la grilla 
                If funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", DataGridVentas) = False Then
                    ' Same restriction logic as the barcode branch, but duplicates are detected by
                    ' ID_ARTICULO.
                    rangoCentral = cnx.DevolverCAMPO(Me.Name, "select restriccion from sucursal where id_sucursal = " & comboArea.SelectedValue & ";")
                    If rangoCentral = 1 Then
                        'obtiene la cantidad de articulo que existe en la bodega seleccionada
                        If UsaEscaner = 0 Then
                            restriccion = cnx.DevolverCAMPO(Me.Name, "select  IFNULL((select Existencia(" & comboArea.SelectedValue & ", " & CInt(lblIDArticulo.Text) & ",date(now()))),0) ")

                            If (CDec(txtCantidad.Text) * CDec(txtRango.Text)) <= restriccion Then
                                Call AgregaArticuloRestriccion()
                            Else
                                ShowMessage.ShowMsg("No existe la cantidad suficiente para la venta de este artículo.", ShowMsgImage.Alert)
                            End If
                        Else
                            Call AgregaArticuloRestriccion()
                        End If
                    Else
                        Call AgregaArticuloRestriccion()
                    End If
                Else
                    ' Unlike the barcode branch, the fields keep their values so the user can
                    ' change them.
                    ShowMessage.ShowMsg("El artículo ya se encuentra en la lista", ShowMsgImage.Alert)
                End If
            End If

            ' Runs after every outcome: focus returns to the name box and row colors are
            ' reapplied.
            txtNombreArticulo.Focus()
            funciones.AlternarColoresGrid(DataGridVentas)

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "AgregarArticulo")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarArticulo")
        End Try

    End Sub

    Private Sub AgregaArticuloRestriccion()

        Dim CantidadGrid As Decimal
        Dim precio As Decimal = 0

        With venta
            ' Unit price is importe divided by total units, e.g. importe 120 for 2 packs of 6
            ' gives 12 units and a price of 10.0000. A zero quantity or range throws
            ' DivideByZeroException, which AgregarArticulo logs, and no row is added.
            CantidadGrid = CDec(Me.txtImporte.Text)
            precio = CantidadGrid / (CDec(Me.txtCantidad.Text) * CDec(Me.txtRango.Text))
            ' Row columns in order: id, name, quantity, range, total units, unit, formatted
            ' importe, three zero fields, unit price, barcode and IDLote.
            DataGridVentas.Rows.Add(Me.lblIDArticulo.Text, txtNombreArticulo.Text, CDec(Me.txtCantidad.Text), CDec(Me.txtRango.Text), CDec(Me.txtCantidad.Text) * CDec(Me.txtRango.Text), txtUnidad.Text, Format((CantidadGrid), "######0.0000"), 0, 0, 0, Format(CDec(precio), "#0.0000"), CodigoBarras, IDLote)
            txtPrecioVenta.Text = ""
            txtImporte.Text = ""
            ' Calling RecorrerControles with False after the row is added is the counterpart of
            ' the True call made before validation.
            funciones.RecorrerControles(Me.GroupArticulos, False)
            Call CalculaSubTotal()
        End With
    End Sub

    'Funcion para limpiar todas los datatable anteriores 

    Private Sub LimpiarDataTable()
        Try
            ' The two tables owned by inventario are cleared here too, so every form sharing them
            ' sees them emptied.
            VentaCancelada.Clear()
            inventario.ArticuloPrecioTable.Clear()
            inventario.BDArticuloPrecioTable.Clear()
            ArticuloVentaPrecioTable.Clear()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "LimpiarDataTable()")
        End Try
    End Sub
    'Funcion para calcular subtotal y Total
    Private Sub CalculaSubTotal()
        Try

            Dim precioTotal As Decimal = 0
            'recorre el grid y suma el precio total de las filas visibles
            For Each r In DataGridVentas.Rows
                If r.visible = True Then
                    precioTotal = CDec(precioTotal + r.Cells("PRECIOTOTAL").Value)
                End If
            Next

            ' Subtotal and total get the same value because no tax or discount is applied in this
            ' calculation.
            txtSubtotal.Text = Format((precioTotal), "##,####0.0000")
            txtTotal.Text = Format((precioTotal), "##,####0.0000")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "CalculaSubTotal")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalculaSubTotal")
        End Try
    End Sub

    Private Sub btnBusquedaArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaArticulo.Click

        Try

            ' Id 0 is the placeholder from LlenaComboSucursal, so the search opens only once a
            ' real target branch is selected.
            If ComboSucursal.SelectedValue <= 0 Then
                ShowMessage.ShowMsg("Seleccione la sucursal o el área " & vbCrLf & "a donde desea vender. Por favor.", ShowMsgImage.Alert)
                ComboSucursal.Focus()
                Exit Sub
            Else
                ArticuloTable.Rows.Clear()
                InventarioTable.Rows.Clear()
                ' The shared article and inventory tables are emptied first; MuestraArticulo then
                ' writes the choice into lblIDArticulo and txtNombreArticulo.
                ClassBusquedas.MuestraArticulo(DataTableArticulos(False), lblIDArticulo, txtNombreArticulo, 0, 1, Me, 5, Nothing, 0)

                ' An empty lblIDArticulo means nothing was chosen, so unit, price and quantity
                ' stay untouched.
                If lblIDArticulo.Text.Length > 0 Then
                    Call MostrarUnidad(lblIDArticulo.Text)
                    txtPrecioVenta.Text = ObtenerPrecio(lblIDArticulo.Text)
                    txtCantidad.Clear()
                    txtImporte.Text = "0.00"


                    ' With a scanner, focus returns to the name box for the next scan; otherwise
                    ' the user types a quantity next.
                    If UsaEscaner = 1 Then
                        Me.txtNombreArticulo.Focus()
                    Else
                        Me.txtCantidad.Focus()
                    End If
                End If
            End If


        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        End Try

    End Sub
    ''' <summary>
    ''' Looks up the unit first, then the range in this order: barcode label range when CodigoBarras
    ''' is set; per-branch range, then general articulorango, then 1 when bSucursal is set;
    ''' otherwise the production range. With Text False both text boxes are left unchanged.
    ''' </summary>
    Public Sub MostrarUnidad(ByVal [ID_Articulo] As Integer, Optional ByVal Text As Boolean = True)
        Dim rango As String
        Dim tipo As String
        Dim strUnidad As String

        Try
            strUnidad = cnx.DevolverCAMPO(Me.Name, " select unidad from articulo a inner join unidad u on  " & " (a.id_unidad = u.id_unidad) where id_articulo = " & ID_Articulo & ";")

            If Text = True Then

                If CodigoBarras <> "" Then
                    tipo = cnx.DevolverCAMPO(Me.Name, "select id_tipoetiqueta from codigobarra where id_codigobarra = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(CStr(CodigoBarras)) & "'")
                    ' The label type from the barcode picks which rangoetiqueta row applies.
                    rango = cnx.DevolverCAMPO(Me.Name, "Select rango From rangoetiqueta where id_articulo = " & ID_Articulo & " and status = 1 and id_tipoetiqueta = " & tipo)
                    txtRango.Text = rango
                Else
                    If bSucursal Then

                        rango = cnx.DevolverCAMPO(Me.Name, " select rango from articulorangosucursal " & _
                                                            " where id_articulo=" & ID_Articulo & " " & _
                                                            " and id_sucursal=" & Me.ComboSucursal.SelectedValue & " and status=1;")
                        If rango.Length = 0 Then
                            ' An empty result means no branch-specific range exists; if the
                            ' general lookup is also empty, the range falls back to 1.
                            rango = cnx.DevolverCAMPO(Me.Name, "select ifnull(rango,1) from articulorango where id_articulo=" & ID_Articulo & " and status=1;")
                            If rango.Length > 0 Then
                                Me.txtRango.Text = rango
                            Else
                                Me.txtRango.Text = 1
                            End If
                        Else
                            Me.txtRango.Text = rango
                        End If
                    Else
                        ' For area id 44 any active production range is used. Other areas also
                        ' need ventaalmacen = 1, and every other case yields 1.
                        If comboArea.SelectedValue = 44 Then
                            rango = cnx.DevolverCAMPO(Me.Name, " select if(ar.rango is null, 1 ,  if(ar.status=0,1,ar.rango)) from articulo a " & _
                                                                " left join articulorangoproduccion ar on (ar.id_articulo = a.id_articulo) " & _
                                                                " where a.id_articulo=" & ID_Articulo & " ")
                        Else
                            rango = cnx.DevolverCAMPO(Me.Name, " select if(ar.rango is null, 1 ,  if(ar.status=0,1,if(ar.ventaalmacen=1,ar.rango,1))) from articulo a " & _
                                                                " left join articulorangoproduccion ar on (ar.id_articulo = a.id_articulo) " & _
                                                                " where a.id_articulo=" & ID_Articulo & " ")

                        End If

                        Me.txtRango.Text = rango
                    End If

                End If

                Me.txtUnidad.Text = strUnidad
            End If

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarUnidad")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarUnidad")
        End Try

    End Sub

    ''' <summary>
    ''' Each keypress passes through three filters from funciones, the last one working on the text
    ''' already typed.
    ''' </summary>
    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress

        Call funciones.TAB(e)
        Call funciones.SoloNumeros(e)
        Call funciones.SoloUnPunto(txtCantidad.Text, e)

    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click

        ' When pararOperaciones returns True for the selling area, the empty branch ends the
        ' handler without saving.
        If inventario.pararOperaciones(Me.Name, comboArea.SelectedValue, "YA NO PUEDES REALIZAR VENTAS, YA HAS CAPTURADO TU INVENTARIO FISICO") Then

        ElseIf (Not inventario.checarHoraOperacion(Me.Name, comboArea.SelectedValue, "YA HA TERMINADO LA HORA " & vbCrLf & "DE OPERACIÓN DEL ÁREA: " & comboArea.SelectedValue)) Then
            Exit Sub 'Check Hour Op.
        ElseIf Not inventario.fnInventarioCapturado(Me.Name, comboArea.SelectedValue, comboArea.Text) Then
            Exit Sub
        ElseIf cnx.devolverRegistro(Me.Name, "select id_inventariofisico from inventariofisico where id_sucursal='" & ComboSucursal.SelectedValue & "' " & _
                          "and date(fechaalta)=date(now()) and status=1 limit 1") Then
            ' A status 1 physical inventory dated today for the target branch blocks the sale and
            ' only shows this message.
            ShowMessage.ShowMsg("Ya se a capturado el inventario diario del área: " & ComboSucursal.Text)
        ElseIf Not inventario.pararOperaciones(Me.Name, ComboSucursal.SelectedValue, ComboSucursal.Text & " YA NO PUEDE RECIBIR VENTAS, " & vbCrLf & "YA HA REGISTRADO SU INVENTARIO FISICO.") Then
            ' Saving happens only after the selling area passes the stop, hour and inventory
            ' checks and pararOperaciones returns False for the target branch.
            GuardarVentaInterna()
        End If
    End Sub


End Class
