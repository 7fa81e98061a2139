' Records counter sales for the areas listed in cmbArea, and lets a saved sale be looked up,
' reprinted or cancelled. Articles are found by name through the BusquedaGrid list or the lookup
' dialog, priced from their latest purchase record and their sale price, and added as rows to
' DataGridVentas; CalculaSubTotal sums the PRECIOTOTAL cells of those rows into txtTotal. Saving
' runs insertarVenta, then insertarVentaDetallePago and insertarVentaDetalle with the returned ID,
' prints the ticket and resets the form through limpiar. Opening a saved sale switches the form to
' a read-only view with MostrarBotones(True), and limpiar switches it back.
Imports MySql.Data.MySqlClient
Public Class FormVentasExternas
    Dim cnx As New ClassConexion
    Private WithEvents mClassArticulo As BusquedaGrid
    Private funciones As New ClassFunciones
    Private inventario As New ClassInventario
    Dim ArticuloTable As DataTable = New DataTable("Articulo")
    Dim InventarioTable As DataTable = New DataTable("Inventario")
    ''' <summary>
    ''' While True, the next change to txtNombreArticulo neither searches nor clears fields. The
    ''' TextChanged handler resets it to False after each change, so one setting skips exactly one
    ''' change.
    ''' </summary>
    Public BusquedaArt As Boolean = False

    ''' <summary>
    ''' Load has already filled cmbArea by this point. Area 17 is therefore selected before limpiar
    ''' computes the next folio for it, which replaces the value buscarID produced in Load while the
    ''' combo was still empty.
    ''' </summary>
    Private Sub FormVentasExternas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            cmbArea.SelectedValue = 17
            mClassArticulo = New BusquedaGrid
            With mClassArticulo
                .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 62
            End With
            limpiar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormVentasExternas_Shown")
        End Try
    End Sub
    ''' <summary>
    ''' Lists active inventory articles of the selected area that are flagged for external sale.
    ''' With Filtrar the name must contain the typed text, so typing "caf" matches any name with
    ''' "caf" anywhere in it. A MySqlException is logged and the empty table created above is
    ''' returned; other exception types reach the caller.
    ''' </summary>
    Private Function DataTableArticulos(Optional ByVal Filtrar As Boolean = False) As DataTable
        Dim Dt As New DataTable
        Dim Condicion As String
        Dim Consulta As String = ""
        Try
            If Filtrar Then
                ' EscapeString keeps quotes in the typed text inside the string literal. The %
                ' signs on both sides make this a contains match rather than a prefix match.
                Condicion = " and a.nombre like '%" & MySqlHelper.EscapeString(Me.txtNombreArticulo.Text) & "%'"
            Else
                Condicion = ""
            End If
            Consulta = " SELECT i.id_articulo, nombre, clave,a.precioventa FROM inventario i " & _
            "  INNER JOIN articulo a ON (i.id_articulo = a.id_articulo)" & _
            "  WHERE i.id_sucursal = '" & Me.cmbArea.SelectedValue & "' AND i.status=1 AND ventaexterna = 1" & _
             Condicion & ";"
            Dt = cnx.DataTable(Consulta)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos.. CONSULTA: " & Consulta)
        End Try
        Return Dt
    End Function

    ''' <summary>
    ''' Opens the unfiltered article lookup. lblIDArticulo is cleared first, so it stays empty when
    ''' no article is chosen, and the price lookups below are then skipped.
    ''' </summary>
    Private Sub btnBusquedaArticulo_Click(sender As Object, e As EventArgs) Handles btnBusquedaArticulo.Click
        Try
            Me.lblIDArticulo.Text = ""
            ClassBusquedas.MuestraArticulo(DataTableArticulos(), Me.lblIDArticulo, Me.txtNombreArticulo, 0, 1, Me, 5, Nothing, 0)
            If Me.lblIDArticulo.Text.Length > 0 Then
                ' lblIDArticulo.Text is converted implicitly to the Integer parameter. The unit
                ' price is the latest purchase price, and the sale price is the article's own
                ' price.
                Me.txtPrecioUnitario.Text = ObtenerPrecio(lblIDArticulo.Text)
                Me.txtPrecioVenta.Text = obtenerPrecioVenta(lblIDArticulo.Text)
                ' With no sale price on record the field gets "0.00" and focus, so the user types
                ' a price. Otherwise focus moves straight to the quantity.
                If Me.txtPrecioVenta.Text = "" Then
                    Me.txtPrecioVenta.Text = "0.00"
                    Me.txtPrecioVenta.Focus()
                Else
                    Me.txtCantidad.Focus()
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Takes the newest active purchase price for the article by ordering on fechaalta descending
    ''' and keeping one row. Only a MySqlException is caught, and it returns 0, which becomes the
    ''' string "0".
    ''' </summary>
    Public Function ObtenerPrecio(ByVal IDArticulo As Integer) As String
        Try
            Dim PrecioUnitario As String = cnx.DevolverCAMPO(Me.Name, " select preciounitario from  compraprecioarticulo where  id_articulo = " & IDArticulo & " and status=1 order by fechaalta desc limit 1; ")
            Return PrecioUnitario
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ObtenerPrecio()")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns "" when any exception occurs. btnBusquedaArticulo_Click treats "" as "no price" and
    ''' asks for one.
    ''' </summary>
    Public Function obtenerPrecioVenta(ByVal IDArticulo As Integer) As String
        Dim resultado As String = ""
        Try
            resultado = cnx.DevolverCAMPO(Me.Name, "select precioventa from articulo where id_articulo = " & IDArticulo & " and status = 1 order by id_articulo limit 1")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "obtenerPrecioVenta")
        End Try
        Return resultado
    End Function

    ''' <summary>
    ''' Importe is quantity times sale price, for example 3 × 12.50 = 37.50, shown as "37.50";
    ''' 1234.5 shows as "1,234.50". It is refreshed when leaving txtCantidad and before a row is added.
    ''' </summary>
    Private Sub CalcularImporte()
        Try
            ' Both boxes must hold text. Text that is not a number makes the conversion below
            ' throw; the error is logged and txtImporte keeps its previous value.
            If Trim(Me.txtCantidad.Text).Length > 0 And Trim(Me.txtPrecioVenta.Text).Length > 0 Then
                Dim Calculo As Decimal = Trim(Me.txtCantidad.Text) * Trim(Me.txtPrecioVenta.Text)
                Me.txtImporte.Text = Format(Calculo, "##,####0.00")
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalcularImporte")
        End Try
    End Sub

    ''' <summary>
    ''' Validates the article group, rejects duplicates, enforces the area's stock rule and then
    ''' adds the row through AgregaArticuloRestriccion. True means only that no exception occurred:
    ''' the duplicate and not-enough-stock paths also return True, so btnAgregar_Click still runs
    ''' pagoCambio after them.
    ''' </summary>
    Private Function AgregarArticulo() As Boolean
        Dim Cantidad As Decimal
        Dim Restriccion As String = Convert.ToString(0)
        Dim Sexistencia As String = ""
        Try
            funciones.RecorrerControles(Me.GroupArticulos, True)
            ' When validar is True after the control check, it is reset to False and nothing is
            ' added. This reset is needed so the next attempt starts with the flag cleared.
            If validar Then
                validar = False
                Return False
            End If
            ' Duplicates are detected by matching the article ID against the ID_ARTICULO column.
            ' The same article therefore cannot appear on two rows.
            If funciones.BuscarTextoGrid(Me.lblIDArticulo.Text, "ID_ARTICULO", Me.DataGridVentas) = False Then
                ' The selected area's restriccion value decides whether stock is checked. Any
                ' value other than 1 skips the stock check.
                Restriccion = cnx.DevolverCAMPO(Me.Name, "SELECT restriccion FROM sucursal WHERE id_sucursal = '" & Me.cmbArea.SelectedValue & "';")
                'CHECK RESTRICCION STOCK
                If Restriccion = 1 Then
                    ' Asks the database's Existencia function for the area, the article and
                    ' today's date. IFNULL turns a missing result into 0, so an article with no
                    ' stock record counts as 0 available.
                    Sexistencia = cnx.DevolverCAMPO(Me.Name, "SELECT  IFNULL((SELECT Existencia(" & Me.cmbArea.SelectedValue & ", " & Me.lblIDArticulo.Text & ",DATE(NOW()))),0)  ")
                    Cantidad = Me.txtCantidad.Text
                    ' The quantity is compared with the fetched stock text after implicit
                    ' conversion. With stock "5", a quantity of 5 is added and a quantity of 6
                    ' shows the message and adds nothing.
                    If Cantidad <= Sexistencia Then
                        AgregaArticuloRestriccion()
                    Else
                        ShowMessage.ShowMsg("NO EXISTE LA CANTIDAD SUFICIENTE " & vbCrLf & "PARA LA VENTA DE ESTE ARTÍCULO.", ShowMsgImage.Alert)
                    End If
                Else
                    AgregaArticuloRestriccion()
                End If
            Else
                ShowMessage.ShowMsg("EL ARTÍCULO YA SE ENCUENTRA EN LA LISTA", ShowMsgImage.Alert)
            End If
            ' Focus return and row recoloring run on every path that did not throw, including
            ' rejected ones.
            Me.txtNombreArticulo.Focus()
            funciones.AlternarColoresGrid(Me.DataGridVentas)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AgregarArticulo")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarArticulo")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds the row in grid column order: ID, name, unit price, sale price, quantity, total.
    ''' PRECIOTOTAL comes from txtImporte, which CalcularImporte refreshes first for the current quantity
    ''' and price.
    ''' </summary>
    Private Sub AgregaArticuloRestriccion()
        Dim PrecioTotal As Decimal
        Dim PrecioUnitario As Decimal
        Dim PrecioVenta As Decimal
        Try
            PrecioUnitario = 0
            PrecioVenta = 0
            ' Recomputing first makes txtImporte match the current quantity and price even when
            ' focus never left txtCantidad. If txtImporte is still empty afterwards, the
            ' conversion below throws and no row is added.
            CalcularImporte()
            PrecioTotal = Me.txtImporte.Text
            PrecioVenta = Me.txtPrecioVenta.Text
            ' An empty unit price means no purchase price was found, so 0 is stored.
            If Trim(Me.txtPrecioUnitario.Text).Length = 0 Then
                PrecioUnitario = 0.0
            Else
                PrecioUnitario = Me.txtPrecioUnitario.Text
            End If
            With Me.DataGridVentas.Rows
                .Add(Me.lblIDArticulo.Text, _
                     Me.txtNombreArticulo.Text, _
                    Format(PrecioUnitario, "#0.00"), _
                    Format(PrecioVenta, "#0.00"), _
                    CDec(Me.txtCantidad.Text), _
                    Format(PrecioTotal, "######0.00"))
            End With
            ' Clearing the price and amount and resetting the group prepares the form for the next
            ' article. The subtotal is then recomputed with the new row included.
            Me.txtPrecioVenta.Text = ""
            Me.txtImporte.Text = ""
            funciones.RecorrerControles(Me.GroupArticulos, False)
            CalculaSubTotal()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregaArticuloRestriccion")
        End Try
    End Sub

    ''' <summary>
    ''' Sums PRECIOTOTAL over visible rows only, so hidden rows do not count. For example, rows of
    ''' 37.50 and 12.00 give "49.50". Added rows store that cell as text without group separators
    ''' (for example "1234.50"), and it converts back to a number here.
    ''' </summary>
    Private Sub CalculaSubTotal()
        Dim total As Decimal = 0
        Try
            For Each row In Me.DataGridVentas.Rows
                If row.visible = True Then
                    total = total + row.Cells("PRECIOTOTAL").Value
                End If
            Next
            'Total de compra
            Me.txtTotal.Text = Format(total, "##,####0.00")
        Catch msqlEx As MySqlException
            cnx.Log(msqlEx.Message, Me.Name, "CalculaSubTotal")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalculaSubTotal")
        End Try
    End Sub

    ''' <summary>
    ''' A non-empty name runs a filtered search and shows the results list. Clearing the name also
    ''' clears the selected ID, prices, amount and group fields, so no stale article can be added.
    ''' </summary>
    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            ArticuloTable.Rows.Clear()
            InventarioTable.Rows.Clear()
            If BusquedaArt = False Then
                With mClassArticulo
                    If txtNombreArticulo.Text.Length > 0 Then
                        .LlenarGrid(DataTableArticulos(True))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .m_DataGridView.Focus()
                        .showList()
                    Else
                        lblIDArticulo.Text = ""
                        txtPrecioVenta.Text = ""
                        Me.txtImporte.Text = ""
                        funciones.RecorrerControles(Me.GroupArticulos, False)
                        Me.txtPrecioUnitario.Text = ""
                    End If
                End With
            End If
            BusquedaArt = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtNombreArticulo_TextChanged")
        End Try

    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormVentasExternas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Leaving the quantity box refreshes the amount.
    ''' </summary>
    Private Sub txtCantidad_Leave(sender As Object, e As EventArgs) Handles txtCantidad.Leave
        CalcularImporte()
    End Sub

    ''' <summary>
    ''' Each key goes through the shared TAB, numeric and single-point filters in this order. The
    ''' current text is passed to the point filter.
    ''' </summary>
    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(Me.txtCantidad.Text, e)
    End Sub

    ''' <summary>
    ''' Requires an article chosen from the list before anything is added.
    ''' </summary>
    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        Try
            If Trim(Me.lblIDArticulo.Text).Length = 0 Then
                ShowMessage.ShowMsg("SELECCIONE UN ARTICULO DE LA LISTA." & vbCrLf & _
                       "SI NO APARECE EL ARTÍCULO COMUNIQUESE " & vbCrLf & _
                       "AL DEPTO. DE SISTEMAS, POR FAVOR.", ShowMsgImage.Alert)
                Me.txtNombreArticulo.Focus()
                Exit Sub
            End If
            Dim resultado As Boolean = AgregarArticulo()
            If resultado Then
                ' Value 1 is EFECTIVO in the payment list built in Load. For that type the payment
                ' box is enabled once an article has been added.
                If cmbTipoPago.SelectedValue = 1 Then
                    txtPago.Enabled = True

                End If
                ' Recomputes the change against the new total. When txtPago is empty, this writes
                ' "0.00" into it.
                pagoCambio()
                Me.txtPrecioUnitario.Text = ""

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnAgregar_Click")
        End Try
    End Sub

    Private Sub txtPrecioVenta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrecioVenta.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(Me.txtPrecioVenta.Text, e)
    End Sub

    ''' <summary>
    ''' Loads the logo image, the next folio and both combo lists.
    ''' </summary>
    Private Sub FormVentasExternas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Dim dts As New DataTable
            dts = New DataTable

            dts = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
            ' Each active image row overwrites imglogo, so the last row returned is the one shown.
            For Each dtrow In dts.Rows
                imglogo = funciones.Bytes_Imagen(dtrow(0))
            Next
            PictureBox2.Image = imglogo
            ' cmbArea is not filled yet at this point. Shown later calls limpiar, which runs
            ' buscarID again for area 17.
            buscarID()
            ' The payment types come from the query itself: EFECTIVO is 1, CORTESIA is 2 and
            ' CREDITO is 3.
            cnx.LlenarCombo("SELECT 'EFECTIVO' AS 'TIPO',1 AS 'ID' UNION SELECT 'CORTESIA' AS TIPO,2 AS 'ID' UNION SELECT 'CREDITO' AS TIPO,3 AS 'ID'", cmbTipoPago, "TIPO", "ID")
            ' Only areas 17 and 39 with status 1 are offered.
            cnx.LlenarCombo("SELECT nombre,id_sucursal FROM sucursal WHERE status = 1 and id_sucursal in (17,39)", cmbArea, "nombre", "id_sucursal")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormVentasExternas_Load")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the sale only when there are rows, a client name and a payment. For cash the payment
    ''' must cover the total: with a total of 49.50, a payment of 40 is refused and a payment of 50
    ''' proceeds.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim idVenta As Integer
        Try
            If Me.DataGridVentas.Rows.Count > 0 Then
                If txtCliente.Text = "" Then
                    ShowMessage.ShowMsg("SE NECESITA PROPORCIONAR EL NOMBRE DEL CLIENTE")
                    txtCliente.Focus()
                    Exit Sub
                End If
                ' For non-cash types, txtPago usually holds the "0.00" written by pagoCambio, so
                ' this check passes.
                If txtPago.Text = "" Then
                    ShowMessage.ShowMsg("SE NECESITA PROPORCIONAR EL PAGO DE LA TRANSACCION")
                    txtPago.Focus()
                    Exit Sub
                End If
                If cmbTipoPago.SelectedValue = 1 Then
                    If CDec(txtPago.Text) < CDec(txtTotal.Text) Then
                        ShowMessage.ShowMsg("EL PAGO NO PUEDE SER MENOR QUE EL TOTAL DE COMPRA")
                        txtPago.Focus()
                        Exit Sub
                    End If
                End If
                ' A result of 0 from insertarVenta means the header was not saved or could not be
                ' read back. In that case no payment or detail rows are written.
                idVenta = insertarVenta()
                If idVenta > 0 Then
                    ' The payment row is written before the detail rows. insertarVentaDetallePago
                    ' rethrows its errors, so a failure there skips the details, the ticket and
                    ' the reset. insertarVentaDetalle handles its own errors, so the success
                    ' message still follows a failure there.
                    insertarVentaDetallePago(idVenta)
                    insertarVentaDetalle(idVenta)
                Else
                    ShowMessage.ShowMsg("OCURRIO UN ERROR AL GUARDAR LA VENTA")
                    Exit Sub
                End If
                ShowMessage.ShowMsg("LA VENTA SE HA REALIZADO CORRECTAMENTE", ShowMsgImage.Info)
                ImprimirTicketVentaExterna(idVenta)
                limpiar()
            Else
                ShowMessage.ShowMsg("AGREGUE ARTICULOS PARA PODER REALIZAR UNA VENTA")
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
            ShowMessage.ShowMsg("OCURRIO UN ERROR AL GUARDAR LA VENTA")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the sale header, confirms its ID and opens the inventory movement for the sale. Any
    ''' exception returns 0, which TSGuardar_Click treats as a failed save.
    ''' </summary>
    Private Function insertarVenta() As Integer
        Dim consulta As String
        Dim AUXObservacion As String
        Dim idVenta As Integer
        Dim tipomovimiento As Integer
        Try
            consulta = ""
            AUXObservacion = ""
            tipomovimiento = 1
            ' observacion is added to the SET list only when details were typed; otherwise the
            ' column is left out.
            If txtDetalles.Text <> "" Then
                AUXObservacion = ",observacion = '" & MySqlHelper.EscapeString(Trim(txtDetalles.Text)) & "' "
            End If
            consulta = "INSERT INTO ventaexterna SET  id_sucursal = '" & Me.cmbArea.SelectedValue & "'" & _
                " ,status = 1 " & _
                " ,id_tipopagoventa = " & cmbTipoPago.SelectedValue & _
                " ,alias_cliente = '" & MySqlHelper.EscapeString(Trim(Me.txtCliente.Text)) & "'" & _
                " ,pagototal = '" & CDec(Trim(Me.txtTotal.Text)) & "'" & _
                " ,id_usuario = " & IDUsuario & _
                " ,id_usuariosucursal = " & IDUsuarioSucursal & _
                AUXObservacion & _
                " ,id_tipoventa = 7" & _
                " ,fechaalta = NOW()" & " ; "
            ' The result of manipuladorDatos with True is used as the new sale ID.
            idVenta = cnx.manipuladorDatos(consulta, True)
            ' The ID returned by the insert is confirmed against the area; 0 is returned when it
            ' cannot be read back.
            idVenta = cnx.DevolverCAMPO(Me.Name, "SELECT id_ventaexterna FROM ventaexterna WHERE id_ventaexterna =" & idVenta & " AND id_sucursal = '" & Me.cmbArea.SelectedValue & "' AND status = 1")

            ' AltaDetallesMovimientoInventario later reads iID_INVENTARIOMOVIMIENTO from this same
            ' inventario object. For that reason, this movement header is created before
            ' insertarVentaDetalle runs.
            With inventario
                .iID_TIPOMOVIMIENTOINVENTARIO = cnx.DevolverCAMPO("classventa", " select id_tipomovimientoinventario  from tipomovimientoinventario where venta=1 and status=1 limit 1;")
                .iID_SUCURSAL = CInt(Me.cmbArea.SelectedValue)
                .AltaMovimientoInventario("", "VENTAEXTERNA", idVenta, "", tipomovimiento, 0)
            End With
            Return idVenta
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "insertarVenta")
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Writes one payment row. importe is the amount paid and importereal is the sale total, and
    ''' the ticket prints their difference as change: a payment of 50.00 against a total of 49.50
    ''' shows 0.50. The concepto reads, for example, "PAGO A EFECTIVO". Errors are logged and
    ''' rethrown to TSGuardar_Click.
    ''' </summary>
    Private Sub insertarVentaDetallePago(idVenta As Integer)
        Dim consulta As String
        Dim concepto As String
        Try
            concepto = "PAGO A " & cmbTipoPago.Text
            consulta = "INSERT INTO ventaexternadetallepago SET" & _
                " id_sucursal = '" & Me.cmbArea.SelectedValue & "'" & _
                " ,id_ventaexterna = " & idVenta & _
                " ,id_ventaexternasucursal = '" & cmbArea.SelectedValue & "'" & _
                " ,id_tipopagoventa = " & cmbTipoPago.SelectedValue & _
                " ,importe = '" & CDec(Trim(Me.txtPago.Text)) & "'" & _
                " ,importereal = '" & CDec(Trim(Me.txtTotal.Text)) & "'" & _
                " ,detalle = '" & concepto & "' " & _
                " ,fechaalta = NOW()" & _
                " ,status = 1"
            cnx.manipuladorDatos(consulta, False)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "insertarventadetallepago")
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one detail row per grid row, with costo taken from the unit sale price rather than
    ''' the line total. Each detail row then gets an inventory movement detail tied to its new ID.
    ''' An exception stops the loop; rows inserted before it stay, and a message is shown.
    ''' </summary>
    Private Sub insertarVentaDetalle(idVenta As Integer)
        Dim tipomovimiento As String
        Dim IDVentaDetalle As Integer
        Dim Consulta As String
        Try
            tipomovimiento = 1
            For Each row As DataGridViewRow In Me.DataGridVentas.Rows
                Consulta = "INSERT INTO ventaexternadetalle SET" & _
                    " id_sucursal = '" & Me.cmbArea.SelectedValue & "'" & _
                    " ,id_ventaexterna = " & idVenta & _
                    " ,id_ventaexternasucursal = '" & cmbArea.SelectedValue & "'" & _
                    " ,id_articulo = " & row.Cells("ID_ARTICULO").Value & _
                    " ,cantidad = " & CDec(row.Cells("CANTIDAD").Value) & _
                    " ,costo = '" & CDec(row.Cells("PRECIOVENTA").Value) & "'" & _
                    " ,status = 1" & _
                    " ,fechaalta = NOW()" & _
                    " ;"
                IDVentaDetalle = cnx.manipuladorDatos(Consulta, True)
                With inventario
                    .iID_ARTICULO = row.Cells("ID_ARTICULO").Value
                    .dCANTIDAD = CDec(row.Cells("CANTIDAD").Value)
                    ' tipomovimiento, which is 1, is passed as Estatus, so each movement detail
                    ' gets status 1. FechaAlta is "", so the dates are set to NOW().
                    AltaDetallesMovimientoInventario(.iID_ARTICULO, .dCANTIDAD, "ventaexternadetalle", IDVentaDetalle, False, "ventaexternadetallepago", "", tipomovimiento)
                End With
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "insertarVentaDetalle")
            ShowMessage.ShowMsg("OCURRIO UN ERROR AL MOMENTO DE GUARDAR LOS DETALLES DE LA VENTA")
        End Try
    End Sub

    'INVENTARIO: AltaDetallesMovimientoInventario
    Private Sub AltaDetallesMovimientoInventario(ByVal articulo As String, _
                                                 ByVal cantidad As String, _
                                                 Optional Tabla As String = "", _
                                                 Optional ID_Tabla As Integer = 0, _
                                                 Optional ProduccionConversion As Boolean = False, _
                                                 Optional TablaDetallePrecio As String = "", _
                                                 Optional FechaAlta As String = "", _
                                                 Optional Estatus As Integer = 1)
        Try
            Dim updatefecha As String = ""
            Dim Consulta As String = ""
            ' A supplied FechaAlta is written as a literal into both fechaalta and actualizacion.
            ' An empty FechaAlta uses NOW() for both.
            If FechaAlta.Length > 0 Then
                updatefecha = " fechaalta = '" & FechaAlta & "' " & _
                                    " ,actualizacion = '" & FechaAlta & "'"
            Else
                updatefecha = " fechaalta = NOW(), actualizacion = NOW() "
            End If

            With inventario

                ' cantidad goes into the SQL unquoted, so it must already be numeric text.
                Consulta = " INSERT INTO inventariomovimientodetalle SET " & _
                           " id_sucursal = '" & Me.cmbArea.SelectedValue & "'" & _
                           " ,id_inventariomovimiento = '" & .iID_INVENTARIOMOVIMIENTO & "', " & _
                           " id_inventariomovimientosucursal = '" & Me.cmbArea.SelectedValue & "'" & _
                           " ,id_articulo = '" & articulo & "', " & _
                           " cantidad = " & cantidad & ", " & _
                           " produccion = " & .iPRODUCCION & ", " & _
                           " conversion = " & .iCONVERSION & ", " & _
                           " status = " & Estatus & ", " & _
                           " tabla = '" & Tabla & "'" & _
                           " ,id_tabla = '" & ID_Tabla & "',"
                Consulta = Consulta & updatefecha & " ;"
                cnx.manipuladorDatos(Consulta, False)
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AltaDetallesMovimientoInventario")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to new-sale mode. It clears every control and the grid, shows the next
    ''' folio and selects cash. MostrarBotones(False) shows Save and hides the cancel and reprint
    ''' buttons.
    ''' </summary>
    Private Sub limpiar()
        Try
            funciones.RecorrerControles(Me, False)
            Me.DataGridVentas.Rows.Clear()
            buscarID()
            cmbTipoPago.SelectedValue = 1
            txtPrecioUnitario.Text = ""
            GroupArticulos.Enabled = True
            MostrarBotones(False)
            Me.txtCliente.ReadOnly = False
            Me.txtDetalles.ReadOnly = False
            DataGridVentas.Enabled = True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        End Try
    End Sub

    ''' <summary>
    ''' The folio shown is the highest sale ID of the area plus 1, and 1 when the area has no sales:
    ''' a maximum of 120 shows 121. It is display only, because insertarVenta takes the ID from the
    ''' insert.
    ''' </summary>
    Private Sub buscarID()
        Try
            txtID.Text = cnx.DevolverCAMPO(Me.Name, "SELECT IFNULL((SELECT MAX(id_ventaexterna) FROM ventaexterna WHERE id_sucursal = '" & Me.cmbArea.SelectedValue & "') + 1,1) AS FOLIO;")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "buscarID")
        End Try
    End Sub

    ''' <summary>
    ''' The comparison result is turned into the text "True" or "False", which the If converts back
    ''' to a Boolean. Only positive values are reformatted: "1234.5" becomes "1,234.50", while "0"
    ''' stays as typed. Text that is not a number throws and is logged.
    ''' </summary>
    Private Sub convertir(ByVal texto As System.Windows.Forms.TextBox)
        Dim cadena As Decimal
        Try
            If Trim(CStr(CDbl(texto.Text) > 0)) Then
                cadena = texto.Text
                texto.Text = Format(cadena, "##,0.00")
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "convertir")
        End Try
    End Sub

    ''' <summary>
    ''' After the user confirms, removes the current row and recomputes the total. When the grid
    ''' becomes empty, payment is disabled and cleared, and pagoCambio then writes "0.00" to both
    ''' payment and change.
    ''' </summary>
    Private Sub EliminarArticuloGrid()
        Try
            If ShowMessage.ShowMsg("Se quitará este artículo de la lista", "¿Desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                Me.DataGridVentas.Rows.RemoveAt(Me.DataGridVentas.CurrentRow.Index)
                CalculaSubTotal()
                If Me.DataGridVentas.Rows.Count <= 0 Then
                    Me.txtPago.Enabled = False
                    txtPago.Text = ""
                End If
                pagoCambio()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "EliminarArticuloGrid")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the ARTICULOS, INFO_COMPRA and PAGO tables for the sale in the selected area and
    ''' prints three copies of the ticket. Quantities are truncated to whole numbers, so 2.75 prints
    ''' as 2. Returns True only when a printer name was found, and False on any exception.
    ''' </summary>
    Public Function ImprimirTicketVentaExterna(idVenta As Integer) As Boolean
        Dim ds As New DSTicketVentaExterna
        Dim rpt As TicketVentaExterna3 = Nothing
        Dim nombreImpresora As String = ""
        Dim consulta As String = ""
        Try
            consulta = " SELECT a.nombre as articulo, TRUNCATE(vd.cantidad,0) AS cantidad, vd.costo FROM ventaexternadetalle vd INNER JOIN articulo a ON a.id_articulo = vd.id_articulo WHERE  vd.id_ventaexterna = '" & idVenta & "' AND vd.id_sucursal = '" & cmbArea.SelectedValue & "'"

            cnx.DataAdapter(consulta).Fill(ds, "ARTICULOS")

            consulta = " SELECT id_ventaexterna AS folio, v.alias_cliente AS cliente, v.fechaalta, tp.tipo as tipoventa FROM ventaexterna v INNER JOIN tipoventa tp ON tp.id_tipoventa = v.id_tipoventa WHERE  v.id_ventaexterna = '" & idVenta & "' AND v.id_sucursal = '" & cmbArea.SelectedValue & "'"

            cnx.DataAdapter(consulta).Fill(ds, "INFO_COMPRA")

            consulta = " SELECT vp.importereal AS importe, vp.importe AS pago, (vp.importe - vp.importereal) AS cambio FROM ventaexternadetallepago vp WHERE  vp.id_ventaexterna = '" & idVenta & "' AND vp.id_sucursal = '" & cmbArea.SelectedValue & "'"
            cnx.DataAdapter(consulta).Fill(ds, "PAGO")

            rpt = New TicketVentaExterna3
            rpt.SetDataSource(ds)
            FormReporte.CrystalReportViewer1.ReportSource = rpt

            Dim printDoc As New System.Drawing.Printing.PrintDocument
            ' A new PrintDocument reports the system default printer here.
            nombreImpresora = printDoc.PrinterSettings.PrinterName
            If Trim(nombreImpresora).Length > 0 Then
                rpt.PrintOptions.PrinterName = nombreImpresora
                rpt.PrintToPrinter(1, False, 0, 0)
                rpt.PrintToPrinter(1, False, 0, 0)
                rpt.PrintToPrinter(1, False, 0, 0)
            End If
            rpt.Refresh()
            rpt.Dispose()
            ds.Dispose()
            rpt.Close()
            If Trim(nombreImpresora).Length > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ImprimirTicketVentaExterna")
            If rpt IsNot Nothing Then
                rpt.Dispose()
            End If
            ds.Dispose()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' With a payment, formats it and sets change to payment minus total, floored at zero. A
    ''' payment of 50 against 49.50 gives 0.50, and a payment of 40 gives 0.00. With no payment,
    ''' both fields are set to "0.00".
    ''' </summary>
    Private Sub pagoCambio()
        Try
            If Me.txtPago.Text <> "" Then
                convertir(Me.txtPago)
                Me.txtCambio.Text = CDec(Me.txtPago.Text) - CDec(Me.txtTotal.Text)
                If Me.txtCambio.Text < 0 Then
                    Me.txtCambio.Text = "0.00"
                End If
            Else
                Me.txtPago.Text = "0.00"
                Me.txtCambio.Text = "0.00"
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "pagoCambio")
        End Try
    End Sub

    Private Sub txtPago_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(Me.txtPrecioVenta.Text, e)
    End Sub

    Private Sub txtPago_Leave(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Formats a positive sale price on leave, so "12.5" becomes "12.50".
    ''' </summary>
    Private Sub txtPrecioVenta_Leave(sender As Object, e As EventArgs) Handles txtPrecioVenta.Leave
        Try
            If Me.txtPrecioVenta.Text <> "" Then
                convertir(Me.txtPrecioVenta)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtPrecioVenta_Leave")
        End Try

    End Sub

    Private Sub txtPago_Leave_1(sender As Object, e As EventArgs) Handles txtPago.Leave
        Try
            pagoCambio()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtPago_Leave_1")
        End Try
    End Sub

    ''' <summary>
    ''' Clicking empties the payment so a new amount can be typed. Leaving the box recomputes the
    ''' change.
    ''' </summary>
    Private Sub txtPago_Click(sender As Object, e As EventArgs) Handles txtPago.Click
        txtPago.Text = ""
    End Sub

    ''' <summary>
    ''' Delete removes the current row after confirmation. While a saved sale is shown the grid is
    ''' disabled, so it receives no keys.
    ''' </summary>
    Private Sub DataGridVentas_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridVentas.KeyDown
        If e.KeyCode = Keys.Delete Then
            If Me.DataGridVentas.Rows.Count > 0 Then
                EliminarArticuloGrid()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the first entry enables the payment box.
    ''' </summary>
    Private Sub cmbTipoPago_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cmbTipoPago.SelectedIndexChanged
        If cmbTipoPago.SelectedIndex = 0 Then
            txtPago.Enabled = True
        Else
            txtPago.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Typing while the results grid has focus edits the name box instead: letters and digits are
    ''' appended, Backspace drops the last character and Space adds a space. Each edit raises
    ''' TextChanged, which reruns the search. Other keys change nothing.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                Me.txtNombreArticulo.Text = Me.txtNombreArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtNombreArticulo.Text.Length > 0 Then
                    Me.txtNombreArticulo.Text = Mid$(Me.txtNombreArticulo.Text, 1, Len(Me.txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                Me.txtNombreArticulo.Text = Me.txtNombreArticulo.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' At KeyPress the typed key is not yet in Text, so this check sees the text as it was before
    ''' the key.
    ''' </summary>
    Private Sub txtNombreArticulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombreArticulo.KeyPress
        funciones.nom_KeyPress(sender, e)
        If txtNombreArticulo.Text = "" Then
            Me.txtPrecioUnitario.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the sale price.
    ''' </summary>
    Private Sub txtNombreArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNombreArticulo.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtPrecioVenta.Focus()
        End If
    End Sub

    Private Sub txtPago_KeyPress_1(sender As Object, e As KeyPressEventArgs) Handles txtPago.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(Me.txtPago.Text, e)
    End Sub

    ''' <summary>
    ''' The TAB helper is applied only once the client box already has text.
    ''' </summary>
    Private Sub txtCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCliente.KeyPress
        funciones.nom_KeyPress(sender, e)
        If Me.txtCliente.Text.Length > 0 Then
            funciones.TAB(e)
        End If
    End Sub

    ''' <summary>
    ''' Prints the ticket again for the highest sale ID of the selected area.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Dim id As Integer
        id = cnx.DevolverCAMPO(Me.Name, "SELECT MAX(id_ventaexterna) FROM ventaexterna WHERE id_sucursal = '" & cmbArea.SelectedValue & "'")
        ImprimirTicketVentaExterna(id)
    End Sub

    ''' <summary>
    ''' Resets the form, then lists active sales of all areas, newest first. The lookup fills
    ''' lblIDSucursal with the area and txtID with the folio. A chosen sale is loaded, and the grid
    ''' is locked so its rows cannot be deleted.
    ''' </summary>
    Private Sub btnBuscarVenta_Click(sender As Object, e As EventArgs) Handles btnBuscarVenta.Click
        Try
            Me.txtID.Text = ""
            limpiar()
            ClassBusquedas.MuestraVentaInterna(cnx.DataTable(" SELECT id_sucursal, id_ventaexterna AS folio, alias_cliente AS cliente,fechaalta AS fecha,pagototal AS pago,observacion FROM ventaexterna WHERE status = 1 ORDER BY id_ventaexterna DESC;"), Me.lblIDSucursal, Me.txtID, 0, 1, Me, 5, False)
            If Me.txtID.Text.Length > 0 Then
                buscarVenta()
                DataGridVentas.Enabled = False
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarVenta_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Loads a saved sale for viewing. The header is matched by ID and the area picked in the lookup, and the lines by ID and
    ''' the area taken from that header. The unit price column is filled with 0.
    ''' </summary>
    Private Sub buscarVenta()
        Try
            Dim result As String = ""
            result = "SELECT v.id_ventaexterna,v.alias_cliente,t.id_tipopagoventa,s.id_sucursal,v.observacion ,vedp.importereal,vedp.importe ,IF((vedp.importe - vedp.importereal)<0,0,vedp.importe - vedp.importereal) AS cambio " & _
                " FROM ventaexterna v" & _
                " INNER JOIN ventaexternadetallepago vedp ON (vedp.id_ventaexterna = v.id_ventaexterna AND vedp.id_ventaexternasucursal = v.id_sucursal) " & _
                " INNER JOIN tipopagoventa t ON (t.id_tipopagoventa = v.id_tipopagoventa) " & _
                " INNER JOIN sucursal s ON (s.id_sucursal = v.id_sucursal) " & _
                " WHERE v.id_ventaexterna = '" & txtID.Text & "' AND v.id_sucursal = '" & Me.lblIDSucursal.Text & "'"
            Dim dr As MySqlDataReader
            dr = cnx.consulta(result)
            ' Only the first matching row is read.
            If dr.HasRows Then
                dr.Read()
                txtCliente.Text = dr.GetValue(1)
                cmbTipoPago.SelectedValue = dr.GetValue(2)
                ' Setting the area from the header makes the line query below use the sale's own
                ' area.
                cmbArea.SelectedValue = dr.GetValue(3)
                ' A NULL observation leaves txtDetalles as limpiar left it.
                If dr.GetValue(4) IsNot DBNull.Value Then
                    txtDetalles.Text = dr.GetValue(4)
                End If
                txtTotal.Text = dr.GetValue(5)
                txtPago.Text = dr.GetValue(6)
                txtCambio.Text = dr.GetValue(7)
            End If
            dr.Close()
            ' Each reader is closed and the connection released before the next query runs.
            cnx.Desconectar()
            result = "SELECT ved.id_articulo,a.nombre,ved.costo,ved.cantidad,ved.costo * ved.cantidad AS total" & _
                    " FROM ventaexternadetalle  ved" & _
                    " INNER JOIN articulo a ON (a.id_articulo = ved.id_articulo)" & _
                    " INNER JOIN ventaexterna v ON (v.id_ventaexterna = ved.id_ventaexterna AND v.id_sucursal = ved.id_sucursal)" & _
                    "  WHERE v.id_ventaexterna = '" & txtID.Text & "'" & _
                    " AND ved.id_sucursal = '" & cmbArea.SelectedValue & "';"
            dr = cnx.consulta(result)
            If dr.HasRows Then
                While dr.Read()
                    ' The row total is computed in SQL from cost times quantity.
                    Me.DataGridVentas.Rows.Add(dr.GetValue(0), dr.GetValue(1), 0, dr.GetValue(2), dr.GetValue(3), dr.GetValue(4))
                End While
            End If
            dr.Close()
            cnx.Desconectar()
            funciones.AlternarColoresGrid(Me.DataGridVentas)
            Me.GroupArticulos.Enabled = False
            Me.txtCliente.ReadOnly = True
            Me.txtDetalles.ReadOnly = True
            MostrarBotones(True)
            Me.DataGridVentas.ClearSelection()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "buscarVenta")
        End Try
    End Sub

    ''' <summary>
    ''' True switches to view mode: Save is hidden, cancel and reprint are shown, and the payment
    ''' type is locked. False restores new-sale mode.
    ''' </summary>
    Private Sub MostrarBotones(Optional ByVal Mostrar As Boolean = False)
        Try
            Me.TSGuardar.Visible = Not Mostrar
            Me.TSEliminar.Visible = Mostrar
            Me.btnReimprimir.Visible = Mostrar
            Me.cmbTipoPago.Enabled = Not Mostrar
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarBotones")
        End Try
    End Sub

    ''' <summary>
    ''' Cancels a sale by setting status to 0 and stamping actualizacion on the sale, its details,
    ''' its payment, its inventory movement and the movement's details, all in one statement.
    ''' Because every join is inner, nothing is updated unless each of those tables has a matching
    ''' row.
    ''' </summary>
    Private Sub eliminarVenta()
        Try
            Dim consulta As String = ""
            consulta = "UPDATE ventaexterna v" & _
                " INNER JOIN ventaexternadetalle vd" & _
                "    ON ( vd.id_ventaexterna = v.id_ventaexterna AND vd.id_ventaexternasucursal = v.id_sucursal)" & _
                " INNER JOIN ventaexternadetallepago vdp" & _
                "    ON (vdp.id_ventaexterna = v.id_ventaexterna AND vdp.id_ventaexternasucursal = v.id_sucursal)" & _
                "  INNER JOIN inventariomovimiento i" & _
                "    ON (i.id_tabla = v.id_ventaexterna AND i.id_sucursal = v.id_sucursal)" & _
                " INNER JOIN inventariomovimientodetalle imd" & _
                "    ON (imd.id_inventariomovimiento = i.id_inventariomovimiento AND imd.id_inventariomovimientosucursal = v.id_sucursal )" & _
                " SET v.status = 0,vd.status = 0, vdp.status = 0,i.status = 0,imd.status = 0," & _
                " v.actualizacion = now(),vd.actualizacion = NOW(), vdp.actualizacion = NOW(),i.actualizacion = NOW(),imd.actualizacion = NOW()" & _
                " WHERE v.id_ventaexterna = '" & txtID.Text & "' AND v.id_sucursal = '" & Me.lblIDSucursal.Text & "' AND v.status = 1 AND i.tabla = 'ventaexterna' AND imd.tabla = 'ventaexternadetalle';"
            cnx.manipuladorDatos(consulta, False)
            ShowMessage.ShowMsg("SE HA ELIMINADO LA VENTA", ShowMsgImage.Info)
            limpiar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "eliminarVenta")
        End Try
    End Sub

    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' The folio text is converted to the sale ID. A confirmation appears only when a printer was
    ''' found.
    ''' </summary>
    Private Sub btnReimprimir_Click(sender As Object, e As EventArgs) Handles btnReimprimir.Click
        If ImprimirTicketVentaExterna(txtID.Text) Then
            ShowMessage.ShowMsg("RE-IMPRESION EXITOSA", ShowMsgImage.Info)
        End If
    End Sub

    ''' <summary>
    ''' Cancels the sale only after the user confirms the folio.
    ''' </summary>
    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Try
            If ShowMessage.ShowMsg("Se cancelará la venta con folio: " & Trim(Me.txtID.Text), "¿Desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                eliminarVenta()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSEliminar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared text filter to each key typed in the details box.
    ''' </summary>
    Private Sub txtDetalles_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDetalles.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub
End Class
