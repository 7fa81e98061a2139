' Windows form for internal sales between branches: the user picks the buying branch in
' ComboSucursal and the supplying area in comboArea, searches the articles stocked in that area,
' and adds lines to DataGridVentas whose quantity is cantidad times rango and whose price is built
' from the rows inventario.PrecioArticuloBD leaves in ArticuloVentaPrecioTable. Saving goes
' through venta: one header insert, then one detail insert per grid row, and for articles where
' inventario.DevolverProduccion returns True also Producir and a price record through compra.
' Saved sales are loaded back into the same grid by folio (F1 or the search dialog), where they
' can be cancelled and optionally reloaded as a copy. State is shared through form fields and
' controls: bSucursal is set when the buyer is chosen and read when rango is filled, an empty or
' filled txtID decides where the price breakdown of a line comes from, and Limpiar is the common
' reset run on show, on combo changes and after save or cancel.
Imports MySql.Data.MySqlClient

Public Class FormVentasProcesos

    ''' <summary>
    ''' Reused for every save and cancel; its properties keep their values between calls, which is
    ''' why GuardarVentaInterna zeroes them before filling a new header.
    ''' </summary>
    Dim venta As New ClassVenta()
    ''' <summary>
    ''' Shared by AgregaArticuloRestriccion, MostrarPreciosVentaNueva and GuardarVentaInterna;
    ''' iID_ARTICULO and iID_SUCURSAL are set right before each PrecioArticuloBD or Producir call,
    ''' and LimpiarDataTable empties its two price tables.
    ''' </summary>
    Dim inventario As New ClassInventario
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    Dim compra As New ClassCompra()
    ''' <summary>
    ''' Assigned in DataGridVentas_EditingControlShowing so cellTextBox_KeyPress receives keys typed
    ''' into a grid cell; TryCast leaves it Nothing for editors that are not text boxes, which
    ''' detaches that handler.
    ''' </summary>
    Private WithEvents cellTextBox As System.Windows.Forms.DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' When True, the next txtNombreArticulo text change skips the article search;
    ''' txtNombreArticulo_TextChanged sets it back to False after every change.
    ''' </summary>
    Public BusquedaArt As Boolean = False
    ''' <summary>
    ''' Set by DevolverSucursalVenta from the buyer's sucursal.venta and read by MostrarUnidad to
    ''' choose between articulorango and articulorangoproduccion for the rango.
    ''' </summary>
    Dim bSucursal As Boolean 'VERDADERO SI ES SUCURSAL, FALSO SI ES PRODUCCION
    Dim ArticuloTable As New DataTable("Articulo")
    Dim InventarioTable As New DataTable("Inventario")
    ''' <summary>
    ''' Holds the price-breakdown rows of one grid line built by MostrarPreciosVentaNueva and shown
    ''' through mClassVentaCancelada.
    ''' </summary>
    Dim VentaCancelada As New DataTable("VentaCancelada")
    ''' <summary>
    ''' Passed to inventario.PrecioArticuloBD; afterwards columns 2 and 3 (CANTIDAD and
    ''' PRECIOUNITARIO) of each row are multiplied to price a grid line.
    ''' </summary>
    Dim ArticuloVentaPrecioTable As New DataTable("ArticuloVentaPrecioTable")
    Private WithEvents mClassArticulo As BusquedaGrid
    Private WithEvents mClassVentaCancelada As BusquedaGrid

    ''' <summary>
    ''' Only sets alternating row colors; all data setup runs in the Shown handler, after window
    ''' permissions are applied.
    ''' </summary>
    Private Sub FormVentasProcesos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        With DataGridVentas
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Close()
    End Sub
    ''' <summary>
    ''' Builds the in-memory tables and both search helpers; called from the Shown handler, which
    ''' runs Limpiar again afterwards, so ComboSucursal ends enabled even though this method
    ''' disables it.
    ''' </summary>
    Private Sub Iniciar()
        Try
            'crear nuevo venta
            Limpiar()
            ' The Crear methods first check for an existing column, so running Iniciar again does
            ' not add a column twice, which a DataTable would reject with an exception.
            CrearDataTableArticulo()
            CrearDataTableInventario()
            ComboSucursal.Enabled = False
            txtFecha.Text = cnx.DevolverCAMPO(Me.Name, "select CURDATE();")
            ' The article list is tied to txtNombreArticulo and DataGridBusquedaCodigo;
            ' txtNombreArticulo_TextChanged fills and shows it on each typed change.
            mClassArticulo = New BusquedaGrid
            With mClassArticulo
                .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 51
            End With
            ' The second list is tied to txtDetalleArticulo and DataGridDetalles and shows the
            ' per-lot price breakdown when a DETALLES cell of DataGridVentas is clicked.
            mClassVentaCancelada = New BusquedaGrid
            With mClassVentaCancelada
                .Iniciar(txtDetalleArticulo, DataGridDetalles)
                .AltoLista = 250
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 22
            End With
            CrearArticuloVentaPrecioTable()
            CrearDataTableVentaCancelada()

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Iniciar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Iniciar")
        End Try
    End Sub
    ''' <summary>
    ''' Column order matters here: AgregaArticuloRestriccion and MostrarPreciosVentaNueva read
    ''' CANTIDAD and PRECIOUNITARIO by index 2 and 3, not by name.
    ''' </summary>
    Sub CrearArticuloVentaPrecioTable()
        Try
            ' Checking one column is enough because all six are added together, so repeated calls
            ' leave the table unchanged.
            If ArticuloVentaPrecioTable.Columns.Contains("ID_COMPRAPRECIOARTICULO") Then
            Else
                With ArticuloVentaPrecioTable
                    .Columns.Add("ID_VENTAINTERNADETALLE", Type.GetType("System.Int32"))
                    .Columns.Add("ID_COMPRAPRECIOARTICULO", Type.GetType("System.Int32"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                    .Columns.Add("PRECIOUNITARIO", Type.GetType("System.String"))
                    .Columns.Add("PRECIOTOTAL", Type.GetType("System.String"))
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.Int32"))
                End With
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "CrearArticuloVentaPrecioTable")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearArticuloVentaPrecioTable")
        End Try
    End Sub
    ''' <summary>
    ''' The six columns match, in order, the six values MostrarPreciosVentaNueva adds for each price
    ''' lot.
    ''' </summary>
    Private Sub CrearDataTableVentaCancelada()
        Try
            If VentaCancelada.Columns.Contains("ID_ARTICULO") Then

            Else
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
    ''' Adds the selected article to DataGridVentas unless it is already listed; when the supplying
    ''' area has restriccion = 1 the requested units must not exceed that area's inventory,
    ''' otherwise no stock check is made.
    ''' </summary>
    Private Sub AgregarArticulo()

        Dim ExisteRestriccion As String = 0
        Dim Productos As String
        Dim CantidadInventarioRestriccion As String
        Dim CantidadUnidad As Decimal
        Try
            ' A True validar after RecorrerControles on the article group aborts the add and is
            ' reset so the next attempt starts clear.
            funciones.RecorrerControles(GroupArticulos, True)
            If validar = True Then
                validar = False
                Return
            End If
            ' Emptying the price tables first keeps the breakdown of the previous article out of
            ' this article's sum.
            LimpiarDataTable()
            ' The grid is searched on ID_ARTICULO, so this path never adds an article that already
            ' has a line.
            If funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", DataGridVentas) = False Then
                'verificamos si existe restriccion en el area a la que se mandara a vender
                ExisteRestriccion = cnx.DevolverCAMPO(Me.Name, "select restriccion from sucursal where id_sucursal = " & comboArea.SelectedValue & ";")
                If ExisteRestriccion = 1 Then 'si la restriccion esta activa verificamos que exista el articulo en el 
                    ' IFNULL turns a missing inventory into 0, so with the restriction on, an
                    ' article without stock in the area is refused for any positive quantity.
                    CantidadInventarioRestriccion = cnx.DevolverCAMPO(Me.Name, "select  IFNULL((select CantidadInventario(" & comboArea.SelectedValue & ", " & lblIDArticulo.Text & ")),0)  ")
                    ' Units are cantidad times rango: 3 packs with rango 12 need 36 units, which
                    ' pass when inventory is 36 and fail when it is 35.
                    CantidadUnidad = CDec(txtCantidad.Text) * CDec(txtRango.Text)
                    If CantidadUnidad <= CantidadInventarioRestriccion Then
                        Me.AgregaArticuloRestriccion()
                    Else
                        funciones.Mensaje("No existe la cantidad suficiente para la venta de este articulo.", 1)
                    End If
                Else
                    ' Without the restriction the line is priced and added with no stock
                    ' comparison.
                    Me.AgregaArticuloRestriccion()
                End If
            Else
                funciones.Mensaje("El articulo ya se encuentra en la lista", 1)
            End If
            txtNombreArticulo.Focus()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AgregarArticulo")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarArticulo")
        End Try
    End Sub
    ''' <summary>
    ''' Prices the requested units through inventario.PrecioArticuloBD, sums the rows it leaves in
    ''' ArticuloVentaPrecioTable and appends the grid line; it has no Try of its own, so errors land
    ''' in AgregarArticulo's handlers.
    ''' </summary>
    Private Sub AgregaArticuloRestriccion()
        Dim TotalCantidad As Decimal
        Dim PrecioTotal As Decimal
        Dim Rowwww As DataRow
        With venta
            With inventario
                .iID_ARTICULO = lblIDArticulo.Text
                ' Same cantidad times rango product as the stock check, so the price covers
                ' exactly the units that were checked.
                TotalCantidad = CDec(txtCantidad.Text) * CDec(txtRango.Text)
                .iID_SUCURSAL = comboArea.SelectedValue
                .PrecioArticuloBD(TotalCantidad, ArticuloVentaPrecioTable)
                ' Worked example: breakdown rows (20, 1.5) and (16, 2) give 30 + 32 = 62, written
                ' to the grid as 62.0000; PrecioTotal is a local, so it starts at 0 on every call.
                For Each Rowwww In ArticuloVentaPrecioTable.Rows
                    PrecioTotal += (Rowwww(2) * Rowwww(3))
                Next
            End With
            With DataGridVentas.Rows
                ' Values follow the grid's column order: article id, name, cantidad, rango, total
                ' units, unit, price total, then two zero columns.
                .Add({lblIDArticulo.Text, txtNombreArticulo.Text, CDec(txtCantidad.Text), CDec(txtRango.Text), CDec(txtCantidad.Text) * CDec(txtRango.Text), txtUnidad.Text, Format(PrecioTotal, "######0.0000"), 0, 0})
                txtPrecioVenta.Text = ""
                txtImporte.Text = ""
                funciones.RecorrerControles(GroupArticulos, False)

                ' The subtotal is recomputed from every row rather than incremented, so it stays
                ' right after removals too.
                CalculaSubTotal()
            End With
        End With
    End Sub
    ''' <summary>
    ''' Empties the price-breakdown tables on this form and in inventario; called before each
    ''' pricing or breakdown and by Limpiar.
    ''' </summary>
    Private Sub LimpiarDataTable()
        Try
            VentaCancelada.Clear()
            inventario.ArticuloPrecioTable.Clear()
            inventario.BDArticuloPrecioTable.Clear()
            ArticuloVentaPrecioTable.Clear()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "LimpiarDataTable()")
        End Try
    End Sub
    ''' <summary>
    ''' Sums PRECIOTOTAL over every grid row and writes the same sum, with four decimals, to both
    ''' txtSubtotal and txtTotal; with no rows both show zero.
    ''' </summary>
    Private Sub CalculaSubTotal()
        Try
            Dim Total As Decimal = 0
            For Each c As Object In DataGridVentas.Rows

                ' Cells hold the formatted text written when the line was added, or the
                ' PRECIOTOTAL loaded by MostrarVenta, and are converted on addition; a non-numeric
                ' value throws and is logged, leaving the previous totals shown.
                Total += c.Cells("PRECIOTOTAL").Value()
            Next

            txtSubtotal.Text = Format(Total, "##,####0.0000")
            txtTotal.Text = Format(Total, "##,####0.0000")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "CalculaSubTotal")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalculaSubTotal")
        End Try

    End Sub
    ''' <summary>
    ''' Opens the unfiltered article list of comboArea; when the dialog fills lblIDArticulo, the
    ''' unit, rango and a suggested unit price are loaded for it.
    ''' </summary>
    Private Sub btnBusquedaArticulo_Click(sender As Object, e As EventArgs) Handles btnBusquedaArticulo.Click
        Try
            ArticuloTable.Rows.Clear()
            InventarioTable.Rows.Clear()
            ClassBusquedas.MuestraArticulo(DataTableArticulos(False), lblIDArticulo, txtNombreArticulo, 0, 1, Me, 5, Nothing, 0)

            If lblIDArticulo.Text.Length > 0 Then
                MostrarUnidad(lblIDArticulo.Text, True)
                txtPrecioVenta.Text = ObtenerPrecio(lblIDArticulo.Text)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Fills txtUnidad and txtRango for an article; with Text False the unit query still runs but
    ''' nothing is shown.
    ''' </summary>
    Sub MostrarUnidad(ByVal ID_Articulo As Integer, Optional Text As Boolean = True)
        Dim RangoInventarioBD As String
        Dim unidad As String
        Try
            unidad = cnx.DevolverCAMPO(Me.Name, " select unidad from articulo a inner join unidad u on   (a.id_unidad = u.id_unidad) where id_articulo = " & ID_Articulo & ";")
            If Text = True Then 'solo en caso de que aqui lleno el codigo ya que si solo es consulta para agregar, NO mostraremos las siguientes cosas

                If bSucursal = True Then
                    ' Only an active (status=1) articulorango row counts; no such row gives an
                    ' empty result and rango 1.
                    RangoInventarioBD = cnx.DevolverCAMPO(Me.Name, "select ifnull(rango,1) from articulorango where id_articulo=" & ID_Articulo & " and status=1;")
                    If RangoInventarioBD.Length > 0 Then
                        txtRango.Text = RangoInventarioBD
                    Else
                        txtRango.Text = 1
                    End If
                Else
                    ' For a production buyer rango is 1 unless a row exists with status other than
                    ' 0 and ventaalmacen=1: rango 6 with status 1 and ventaalmacen 0 gives 1, with
                    ' ventaalmacen 1 it gives 6.
                    RangoInventarioBD = cnx.DevolverCAMPO(Me.Name, " select if(ar.rango is null, 1 ,  if(ar.status=0,1,if(ar.ventaalmacen=1,ar.rango,1))) from articulo a " & _
                                                         " left join articulorangoproduccion ar on (ar.id_articulo = a.id_articulo)  where a.id_articulo=" & ID_Articulo & " ")
                    txtRango.Text = RangoInventarioBD
                End If
                txtUnidad.Text = unidad

            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarUnidad")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarUnidad")
        End Try
    End Sub
    Private Sub txtCantidad_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCantidad.Text, e)
    End Sub
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        GuardarVentaInterna()
    End Sub
    ''' <summary>
    ''' Common reset used on show, after save or cancel and when either combo changes: empties the
    ''' grid and tables, loads a fresh folio through MostrarID, re-enables both combos and article
    ''' entry and shows Guardar instead of Eliminar.
    ''' </summary>
    Private Sub Limpiar()
        Try

            ' txtID's AccessibleName is "0" only while RecorrerControles walks the whole form and
            ' is set back to "1" right after.
            txtID.AccessibleName = "0"
            funciones.RecorrerControles(Me, False)
            txtID.AccessibleName = "1"
            ' The date comes from the database server through CURDATE, not from the local clock.
            txtFecha.Text = cnx.DevolverCAMPO(Me.Name, "select CURDATE();")

            DataGridVentas.Rows.Clear()
            lblIDSucursal.Text = ""
            txtID.Text = ""
            ArticuloTable.Rows.Clear()
            InventarioTable.Rows.Clear()
            LimpiarDataTable()
            MostrarID()
            ComboSucursal.Enabled = True
            comboArea.Enabled = True
            txtNombreArticulo.Focus()
            MostrarBotones(False)
            BloquearArticulo(False)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        End Try

    End Sub
    ''' <summary>
    ''' Saves the grid as a new sale: header first, then one detail per row with its returned id
    ''' written back into the row; the form is cleared once the header received an id.
    ''' </summary>
    Private Sub GuardarVentaInterna()
        Try
            Dim Resp As Boolean
            Dim IDVentaInterna As Integer
            Dim IDVentaInternaDetalle As Integer
            Dim IDInvMovimiento As Integer
            Dim PrecioInventario As String
            Dim PrecioArticuloID As Integer


            If ComboSucursal.SelectedIndex < 0 Then
                funciones.Mensaje("Favor de seleccionar la sucursal a la que venderá ", 1)

            Else
                If DataGridVentas.RowCount > 0 Then
                    ' Only an OK answer continues; any other answer leaves the form untouched.
                    Resp = funciones.MensajeRespuesta("¿Desea guardar la Venta?") = MsgBoxResult.Ok
                    If Resp = True Then
                        With venta
                            Dim Mensaje As String = ""
                            ' Zeroing first keeps values from the previous save or cancel, such as
                            ' iID_VENTAINTERNA or sUnidad, out of this header.
                            .iID_SUCURSALVENTA = 0
                            .dPAGOTOTAL = 0
                            .sDETALLE = Nothing
                            .iID_SUCURSAL = 0
                            .iID_VENTAINTERNA = 0
                            .iID_ARTICULO = 0
                            .dCANTIDAD = 0
                            .dCANTIDADTOTAL = 0
                            .dPRECIOTOTAL = 0
                            .sUnidad = Nothing

                            .iID_SUCURSALVENTA = ComboSucursal.SelectedValue
                            ' The total comes from txtTotal, which CalculaSubTotal keeps in step
                            ' with the grid.
                            .dPAGOTOTAL = txtTotal.Text
                            .sDETALLE = txtDetalles.Text
                            .iID_SUCURSAL = comboArea.SelectedValue
                            IDVentaInterna = .InsertarVentaInterna(Mensaje, False, 1)
                            ' The inventory movement id produced by the header insert is read
                            ' right after it and reused for every Producir call below.
                            IDInvMovimiento = .iID_INVENTARIOMOVIMIENTO
                            ' Only a positive id counts as a saved header.
                            If IDVentaInterna > 0 Then


                                ' The header is read back by area and id before any detail is
                                ' written; if it is not found no detail is inserted, though the
                                ' form is still cleared below.
                                Resp = cnx.devolverRegistro(Me.Name, "select * from VENTAINTERNA where id_sucursal  =" & comboArea.SelectedValue & " and ID_VENTAINTERNA = " & IDVentaInterna & "  ")
                                If Resp = True Then
                                    For Each Row As DataGridViewRow In DataGridVentas.Rows
                                        .iID_VENTAINTERNA = IDVentaInterna
                                        .iID_ARTICULO = Row.Cells("ID_ARTICULO").Value
                                        .dCANTIDAD = Row.Cells("CANTIDAD").Value
                                        .dCANTIDADTOTAL = Row.Cells("TOTAL").Value
                                        .dPRECIOTOTAL = Row.Cells("PRECIOTOTAL").Value
                                        .sUnidad = Row.Cells("UNIDAD").Value

                                        ' Keeping the returned detail id in the row lets Cancelar
                                        ' and MostrarPrecioVentaBD use it without reloading the
                                        ' sale.
                                        IDVentaInternaDetalle = .InsertarVentaInternaDetalle(False, 0, 0, 1, "", "")
                                        Row.Cells("ID_VENTAINTERNADETALLE").Value = IDVentaInternaDetalle
                                        inventario.iID_ARTICULO = .iID_ARTICULO
                                        ' Only articles for which DevolverProduccion returns True
                                        ' go through Producir and get a price record.
                                        Resp = inventario.DevolverProduccion()
                                        If Resp = True Then
                                            inventario.iPRODUCCION = 1
                                            ' Producir receives the article, cantidad (not total
                                            ' units) and the header's movement id and returns an
                                            ' amount as text; empty text is treated as 0.
                                            PrecioInventario = inventario.Producir(Row.Cells("ID_ARTICULO").Value, Row.Cells("CANTIDAD").Value, IDInvMovimiento, 0)
                                            If PrecioInventario.Length = 0 Then
                                                PrecioInventario = 0
                                            End If
                                            ' Unit price is the returned amount divided by
                                            ' cantidad: "150" for a cantidad of 3 gives 50.
                                            compra.dPRECIOUNITARIO = PrecioInventario / Row.Cells("CANTIDAD").Value
                                            compra.dCANTIDADTOTAL = Row.Cells("CANTIDAD").Value
                                            compra.iID_SUCURSAL = comboArea.SelectedValue
                                            compra.iID_ARTICULO = Row.Cells("ID_ARTICULO").Value
                                            PrecioArticuloID = compra.AltaPrecioArticulo("", 1)
                                            inventario.iID_INVENTARIOMOVIMIENTO = IDInvMovimiento
                                            inventario.iID_COMPRAPRECIOARTICULO = PrecioArticuloID
                                            inventario.dPRECIOUNITARIO = PrecioInventario

                                        End If
                                    Next
                                Else
                                    funciones.Mensaje("Hubo un error al guardar la venta, favor de re-iniciar nuevamente el sistema SIA, y contactar al departamento de sistemas.", 1)
                                End If
                            Else
                                ' InsertarVentaInterna has already shown the error; the entries stay.
                                Return
                            End If

                            ' Once the header was saved, the form is cleared.
                            Limpiar()
                        End With

                    End If
                Else
                    ' Reached when the grid has no lines.
                    funciones.Mensaje("Favor de guardar", 1)
                End If
            End If

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "GuardarVentaInterna")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "GuardarVentaInterna")
        End Try
    End Sub
    ''' <summary>
    ''' Removes the focused row after confirmation and recomputes totals; with no current row the
    ''' exception is logged and the grid is left as it was.
    ''' </summary>
    Private Sub EliminarArticuloGrid()
        Try
            Dim respuesta As MsgBoxResult
            respuesta = funciones.MensajeRespuesta("¿Esta seguro de quitar este articulo de la Venta?")
            If respuesta = MsgBoxResult.Ok Then
                DataGridVentas.Rows.RemoveAt(DataGridVentas.CurrentRow.Index)
                CalculaSubTotal()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "EliminarArticuloGrid")
        End Try
    End Sub
    ''' <summary>
    ''' Both branches end in Limpiar, which through MostrarID refills txtID with the next folio and
    ''' disables it.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Try
            If txtID.Enabled = True Then
                Limpiar()

            Else

                txtID.Enabled = True
                txtID.AccessibleName = "0"
                Limpiar()
                txtID.AccessibleName = "1"
                txtID.Focus()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")

        End Try

    End Sub
    Private Sub txtID_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub
    ''' <summary>
    ''' Window permissions are applied before Iniciar builds the helpers; the trailing Limpiar
    ''' leaves the form in entry mode.
    ''' </summary>
    Private Sub FormVentasInternas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
        Iniciar() 'crear nuevo venta
        Limpiar()

    End Sub
    Private Sub txtID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtID.KeyDown
        ' F1 loads the typed folio; lblIDSucursal must already hold a branch id, set by the search
        ' dialog, or MostrarVenta clears the form instead.
        If (e.KeyCode = Keys.F1) And txtID.Text.Length > 0 Then
            MostrarVenta()
        End If
    End Sub
    ''' <summary>
    ''' Loads a saved sale in two queries, header then lines, into the form and grid, then switches
    ''' the buttons to view mode; only MySqlException is caught here, other errors reach the caller.
    ''' </summary>
    Sub MostrarVenta()
        Dim dataRead As MySqlDataReader
        Dim existe As Boolean
        Dim Surtido As Integer
        Dim Status As Integer

        Dim CeldaPrecioUnitario As String = ""
        Dim Where As String = ""
        Dim IDVenta As Integer
        Dim IDSucursal As Integer
        Try
            If lblIDSucursal.Text.Length > 0 Then
                ' A non-numeric folio or branch id returns without changing anything.
                If Not Integer.TryParse(txtID.Text, IDVenta) OrElse Not Integer.TryParse(lblIDSucursal.Text, IDSucursal) Then
                    Return
                End If
                ' The sale must have comboArea as its supplying area, so a folio of another area
                ' is not found; the surtido and status condition sits inside a SQL comment, so
                ' sales load whatever their state.
                dataRead = cnx.consulta(" select id_ventainterna,fechaalta,id_sucursalventa,pagototal,detalle, surtido,status " & _
                        " from ventainterna where id_sucursalsurte = " & comboArea.SelectedValue & " " & _
                        " and id_sucursal= " & IDSucursal & " " & _
                        " and id_ventainterna = " & IDVenta & " " & _
                        " /*and surtido = 0 and status = 1*/;")
                If dataRead.HasRows = True Then
                    dataRead.Read()
                    ' Null columns leave the matching control as it was.
                    If Not dataRead.GetValue(1) Is DBNull.Value Then txtFecha.Text = dataRead.GetValue(1)
                    If Not dataRead.GetValue(2) Is DBNull.Value Then ComboSucursal.SelectedValue = dataRead.GetValue(2)
                    If Not dataRead.GetValue(3) Is DBNull.Value Then txtTotal.Text = dataRead.GetValue(3)
                    If Not dataRead.GetValue(4) Is DBNull.Value Then txtDetalles.Text = dataRead.GetValue(4)
                    If Not dataRead.GetValue(5) Is DBNull.Value Then Surtido = dataRead.GetValue(5)
                    If Not dataRead.GetValue(6) Is DBNull.Value Then Status = dataRead.GetValue(6)
                    existe = True
                End If
                ' The reader is closed and the connection released before the second query is
                ' opened.
                dataRead.Close()
                cnx.Desconectar()

                ' Both combos are locked whether or not the sale was found; btnCambiar can
                ' re-enable comboArea.
                ComboSucursal.Enabled = False
                comboArea.Enabled = False
                If existe = True Then
                    ' The buyer's sucursal.venta chooses the rango table, the same split
                    ' MostrarUnidad makes through bSucursal.
                    If cnx.devolverRegistro(Me.Name, "select * from sucursal where id_sucursal=" & ComboSucursal.SelectedValue & " and venta=1") = True Then
                        Where = " left join articulorango r on (r.id_articulo = a.id_articulo) "
                        ' Rango shows 1 when missing or inactive; otherwise a fractional value is
                        ' kept as text and a whole one truncated, so 12.000 is shown as 12 while
                        ' 0.5 keeps its decimals.
                        CeldaPrecioUnitario = " if(r.status is null, 1,  if(r.status=1, if(mod(ifnull(r.rango,1),1) > 0,concat(ifnull(r.rango,1),''),truncate(ifnull(r.rango,1),0)), 1) ) as rango, "
                    Else
                        Where = " left join articulorangoproduccion r on (r.id_articulo = a.id_articulo) "
                        CeldaPrecioUnitario = " if(r.status is null, 1, if(r.VENTAALMACEN=1, if(r.status=1, if(mod(ifnull(r.rango,1),1) > 0,concat(ifnull(r.rango,1),''),truncate(ifnull(r.rango,1),0)), 1) , 1) ) as rango, "
                    End If

                    ' The select columns come in grid order: id, name, cantidad, rango, total,
                    ' unit, PRECIOTOTAL and the detail id that Cancelar and MostrarPrecioVentaBD
                    ' read.
                    dataRead = cnx.consulta(" select vid.id_articulo, a.nombre,   " & _
                                              "if(mod(cantidad,1) > 0,concat(cantidad,''),truncate(cantidad,0)) as cantidad,  " & _
                                              "/*if(mod(ifnull(r.rango,1),1) > 0,concat(ifnull(r.rango,1),''),truncate(ifnull(r.rango,1),0)) as rango,*/ " & _
                                               CeldaPrecioUnitario & _
                                              " if(mod(cantidadtotal,1) > 0,concat(cantidadtotal,''),truncate(cantidadtotal,0)) as total,   u.unidad, PRECIOTOTAL,  id_ventainternadetalle  from ventainternadetalle vid " & _
                                              " inner join articulo a on (vid.id_articulo = a.id_articulo) " & _
                                              " inner join unidad u on (a.id_unidad = u.id_unidad) " & _
                                              Where & _
                                              " where vid.id_ventainterna = " & IDVenta & " " & _
                                              " and vid.id_sucursal = " & IDSucursal & " " & _
                                              " /*and ifnull(r.status,1)=1*/  ;")
                    If dataRead.HasRows = True Then
                        Do While dataRead.Read

                            With DataGridVentas.Rows
                                .Add({dataRead.GetValue(0), dataRead.GetValue(1), dataRead.GetValue(2), dataRead.GetValue(3), dataRead.GetValue(4), dataRead.GetValue(5), dataRead.GetValue(6), dataRead.GetValue(7), 0, 0})
                            End With

                        Loop
                    End If
                    dataRead.Close()
                    cnx.Desconectar()
                    MostrarBotones(True)
                    ' For a supplied (surtido=1) or cancelled (status=0) sale Eliminar is hidden
                    ' and Guardar shown, so the loaded lines can only be sent through
                    ' GuardarVentaInterna as a new sale.
                    If Surtido = 1 Or Status = 0 Then
                        TSEliminar.Visible = False
                        TSGuardar.Visible = True
                    Else
                        TSEliminar.Visible = True
                    End If
                End If
            Else
                Me.Limpiar()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarVenta()")
        End Try
    End Sub

    ''' <summary>
    ''' Guardar and Eliminar are never shown together: False, the default, is entry mode and True is
    ''' view mode for a loaded sale.
    ''' </summary>
    Private Sub MostrarBotones(Optional ByVal Mostrar As Boolean = False)
        TSGuardar.Visible = Not Mostrar
        TSEliminar.Visible = Mostrar
    End Sub
    ''' <summary>
    ''' Limpiar calls it with False, which re-enables article search and adding.
    ''' </summary>
    Private Sub BloquearArticulo(Optional ByVal Bloquear As Boolean = False)
        txtNombreArticulo.Enabled = Not Bloquear
        btnBusquedaArticulo.Enabled = Not Bloquear
        btnAgregar.Enabled = Not Bloquear
    End Sub
    ''' <summary>
    ''' Clears the form and opens the list of sales recorded for comboArea, newest first, with
    ''' status shown as cancelada, surtido or activa.
    ''' </summary>
    Private Sub btnBuscarVenta_Click(sender As Object, e As EventArgs) Handles btnBuscarVenta.Click
        txtID.Text = ""
        Limpiar()
        ' lblIDSucursal and txtID are passed with column indexes 0 and 1, which in this query are
        ' vi.ID_SUCURSAL and the folio.
        ClassBusquedas.MuestraVentaInterna(cnx.DataTable(" select vi.ID_SUCURSAL, id_ventainterna as folio,s.nombre as sucursal,s1.nombre as sucursalventa, " & _
                                                         " vi.fechaalta as fecha,pagototal,detalle, " & _
                                                         "/*if(vi.status = 0,'cancelada','activa') as status*/ " & _
                                                         " if(vi.status = 0,'cancelada',if(vi.surtido = 1,'surtido','activa')) as status " & _
                                                         " from ventainterna vi " & _
                                                         " inner join sucursal s on (vi.id_sucursalsurte = s.id_sucursal) " & _
                                                         " inner join sucursal s1 on (vi.id_sucursalventa = s1.id_sucursal) " & _
                                                         " where vi.id_sucursal=" & comboArea.SelectedValue & _
                                                         " order by vi.fechaalta desc;"), lblIDSucursal, txtID, 0, 1, Me, 5, False)
        ' An empty txtID means the dialog closed without a choice, so nothing is loaded.
        If txtID.Text.Length > 0 Then
            MostrarVenta()
        End If
    End Sub
    ''' <summary>
    ''' The suggested folio comes from cnx.ultimo_id, and txtID is disabled while it shows it.
    ''' </summary>
    Private Sub MostrarID()
        Try
            txtID.Text = cnx.ultimo_id("ventainterna", "lannenexadministrativo")
            txtID.Enabled = False
            txtNombreArticulo.Focus()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarID")
        End Try

    End Sub
    ''' <summary>
    ''' TextChanged moves focus to the result grid, so keys typed there are mirrored into
    ''' txtNombreArticulo; each change reruns the filtered search, and Backspace removes the last
    ''' character.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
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
    Private Sub txtNombreArticulo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombreArticulo.KeyPress
        If txtNombreArticulo.Text.Length > 0 Then
            funciones.TAB(e)
        End If
    End Sub
    ''' <summary>
    ''' Reruns the filtered article search on each change; it needs a buyer branch first, and the
    ''' warning shows again for every change while none is chosen.
    ''' </summary>
    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            If ComboSucursal.SelectedIndex = -1 Then
                funciones.Mensaje("Selecciona la sucursal a la que se hará la venta interna.", 1)
            Else
                If BusquedaArt = False Then
                    ArticuloTable.Rows.Clear()
                    InventarioTable.Rows.Clear()
                    With mClassArticulo
                        If txtNombreArticulo.Text.Length > 0 Then
                            ' The search lists only articles in comboArea's active inventory whose
                            ' name contains the typed text.
                            .LlenarGrid(DataTableArticulos(True))
                            .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                            .m_DataGridView.Focus()
                            .showList()
                        Else
                            lblIDArticulo.Text = ""
                            txtPrecioVenta.Text = ""
                            txtImporte.Text = ""
                            funciones.RecorrerControles(GroupArticulos, False)
                        End If
                    End With
                End If
            End If
            ' Reset on every pass, so a True BusquedaArt suppresses just one change.
            BusquedaArt = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Returns early once the columns exist; ArticuloTable and InventarioTable share the same
    ''' four-column layout.
    ''' </summary>
    Private Sub CrearDataTableArticulo()
        If ArticuloTable.Columns.Contains("ID_ARTICULO") Then Return
        With ArticuloTable
            .Columns.Add("ID_ARTICULO", Type.GetType("System.Int32"))
            .Columns.Add("NOMBRE", Type.GetType("System.String"))
            .Columns.Add("EXISTENCIA", Type.GetType("System.String"))
            .Columns.Add("UNIDAD", Type.GetType("System.String"))

        End With
    End Sub
    Private Sub CrearDataTableInventario()

        Try
            If InventarioTable.Columns.Contains("ID_ARTICULO") Then

            Else

                With InventarioTable
                    .Columns.Add("ID_ARTICULO", Type.GetType("System.Int32"))
                    .Columns.Add("NOMBRE", Type.GetType("System.String"))
                    .Columns.Add("EXISTENCIA", Type.GetType("System.String"))
                    .Columns.Add("UNIDAD", Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearDataTableInventario")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the id, name and clave of articles with an active inventory row in comboArea,
    ''' optionally filtered by the text in txtNombreArticulo, ordered by article id.
    ''' </summary>
    Private Function DataTableArticulos(Optional ByVal Filtrar As Boolean = False) As DataTable
        Dim WhereFiltro As String
        Dim Result As DataTable
        Dim dtInventario As New DataTable
        Try

            If Filtrar = True Then
                ' Backslash and single quote are doubled so the typed text stays inside the MySQL
                ' string literal: 5' tubo becomes 5'' tubo.
                WhereFiltro = " and nombre like '%" & txtNombreArticulo.Text.Replace("\", "\\").Replace("'", "''") & "%'"
            Else
                WhereFiltro = ""
            End If
            Result = cnx.DataTable(" select i.id_articulo, a.nombre,a.clave   from inventario i " & _
                           "  inner join articulo a on (i.id_articulo=a.id_articulo)  where id_sucursal=" & comboArea.SelectedValue & " and i.status=1   " & _
                           WhereFiltro & " order by a.id_articulo;")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos")
            ' On a database error the caller gets an empty table rather than Nothing; other
            ' exceptions reach the caller's handlers.
            Result = dtInventario
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Looks up the unit price among comboArea's active price lots that still have quantity,
    ''' ordered by fechaalta ascending; a database error returns "0".
    ''' </summary>
    Function ObtenerPrecio(ByVal IDArticulo As Integer) As String
        Dim ret As String
        Try

            ret = cnx.DevolverCAMPO(Me.Name, " select preciounitario from  compraprecioarticulo where id_sucursal = " & comboArea.SelectedValue & " " & _
                                                                     " and id_articulo = " & IDArticulo & " and cantidad > 0 and status=1 order by fechaalta; ")

            Return ret
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ObtenerPrecio()")
            Return 0
        End Try
    End Function
    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        AgregarArticulo()
    End Sub
    Private Sub ComboSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        DevolverSucursalVenta()
    End Sub
    ''' <summary>
    ''' Limpiar runs first, so changing the buyer discards any lines already entered; bSucursal
    ''' becomes True only when the buyer's venta value is 1.
    ''' </summary>
    Private Sub DevolverSucursalVenta()
        Dim SonSucursales As String
        Limpiar()
        SonSucursales = cnx.DevolverCAMPO(Me.Name, "select venta from sucursal where id_sucursal = " & ComboSucursal.SelectedValue & " ")
        If SonSucursales = 1 Then
            bSucursal = True
        Else
            bSucursal = False
        End If
    End Sub
    Private Sub txtCantidad_Leave(sender As Object, e As EventArgs) Handles txtCantidad.Leave
        CalcularImporte()
    End Sub

    ''' <summary>
    ''' Importe is rango times cantidad times price: 2 × 12 × 3.5 = 84, shown as 84.0000; if any of
    ''' the three boxes is blank the previous importe stays.
    ''' </summary>
    Private Sub CalcularImporte()
        Try
            If Trim(txtRango.Text).Length > 0 And Trim(txtCantidad.Text).Length > 0 And Trim(txtPrecioVenta.Text).Length > 0 Then
                Dim precioimporte As Decimal
                precioimporte = CDbl(Trim(txtRango.Text)) * CDbl(Trim(txtCantidad.Text)) * CDbl(Trim(txtPrecioVenta.Text))
                txtImporte.Text = Format(precioimporte, "##,####0.0000")
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalcularImporte")
        End Try
    End Sub
    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Cancelar()
    End Sub
    ''' <summary>
    ''' Cancels the loaded sale after confirmation, header first and then each line, and offers to
    ''' reload it as a copy for a new save; only MySqlException is caught.
    ''' </summary>
    Private Sub Cancelar()
        Dim respuesta As MsgBoxResult
        Try

            respuesta = funciones.MensajeRespuesta("¿Desea cancelar la venta?")
            If respuesta = MsgBoxResult.Ok Then
                With venta
                    ' The sale is identified by folio, buyer and the branch id filled by the
                    ' search dialog in lblIDSucursal.
                    .iID_VENTAINTERNA = txtID.Text
                    .iID_SUCURSALVENTA = ComboSucursal.SelectedValue
                    .iID_SUCURSAL = lblIDSucursal.Text()
                    .CancelarVenta()
                    For Each fila As DataGridViewRow In DataGridVentas.Rows 'cambiamos status de la venta interna detalle cancelado del articulo
                        ' Uses the detail id that MostrarVenta put in each row, and the TOTAL
                        ' units rather than cantidad.
                        .iID_VENTAINTERNADETALLE = fila.Cells("ID_VENTAINTERNADETALLE").Value
                        .iID_ARTICULO = fila.Cells("ID_ARTICULO").Value
                        .dCANTIDADTOTAL = fila.Cells("TOTAL").Value
                        .CancelarVentaDetalle()
                    Next
                    respuesta = funciones.MensajeRespuesta("¿Desea dar de alta una copia de la venta?")
                    If respuesta = MsgBoxResult.Ok Then
                        ' The copy reloads the same sale from the database, since txtID and
                        ' lblIDSucursal are unchanged, into an emptied grid.
                        DataGridVentas.Rows.Clear()
                        MostrarVenta()
                        txtID.Text = cnx.ultimo_id("ventainterna", "lannenexadministrativo")
                        ' An empty txtID makes DataGridVentas_CellClick compute fresh price
                        ' breakdowns for these rows, and Guardar is shown so they can be saved
                        ' again.
                        txtID.Text = ""
                        TSGuardar.Visible = True
                    Else
                        Limpiar()
                    End If
                End With
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Cancelar")
        End Try
    End Sub
    ''' <summary>
    ''' With an empty txtID the breakdown is computed from current price lots; otherwise the stored
    ''' breakdown of the saved detail is read.
    ''' </summary>
    Private Sub DataGridVentas_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridVentas.CellClick
        If txtID.Text.Length = 0 Then
            MostrarPreciosVentaNueva(sender, e)
        Else
            MostrarPrecioVentaBD(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Only clicks on the DETALLES column react; it prices the row's total units and lists one line
    ''' per price lot.
    ''' </summary>
    Private Sub MostrarPreciosVentaNueva(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            If DataGridVentas.Columns(e.ColumnIndex).Name = "DETALLES" Then
                Dim Row As DataGridViewRow = DataGridVentas.Rows(e.RowIndex)
                Dim cantidad As Decimal
                Dim IDArticulo As Integer
                Dim Articulo As String
                Dim Unidad As String
                Dim PrecioTotal As Double

                LimpiarDataTable()

                IDArticulo = Row.Cells("ID_ARTICULO").Value
                ' TOTAL units are priced, the same quantity AgregaArticuloRestriccion priced when
                ' the line was added.
                cantidad = Row.Cells("TOTAL").Value
                Unidad = Row.Cells("UNIDAD").Value
                Articulo = Row.Cells("NOMBRE").Value


                With inventario
                    .iID_ARTICULO = IDArticulo
                    .iID_SUCURSAL = comboArea.SelectedValue
                    .PrecioArticuloBD(cantidad, ArticuloVentaPrecioTable)
                    For Each Rowwww As DataRow In ArticuloVentaPrecioTable.Rows
                        ' Each lot is priced on its own, not accumulated: a lot of 4 at 2.5 is
                        ' listed as 10.0000.
                        PrecioTotal = (Rowwww(2) * Rowwww(3))
                        VentaCancelada.Rows.Add(IDArticulo, Articulo, Rowwww(2), Unidad, Rowwww(3), Format(PrecioTotal, "##,####0.0000"))
                    Next

                    With mClassVentaCancelada
                        .LlenarGrid(VentaCancelada)
                        .showList()
                    End With
                End With

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarPreciosVentaNueva")

        End Try
    End Sub
    ''' <summary>
    ''' Reads the stored price breakdown of the row's saved detail for the current area; it depends
    ''' on the detail id set by MostrarVenta or GuardarVentaInterna.
    ''' </summary>
    Private Sub MostrarPrecioVentaBD(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim IDVentaInternaDetalle As Integer
        Try
            If DataGridVentas.Columns(e.ColumnIndex).Name = "DETALLES" Then
                Dim Row As DataGridViewRow
                Row = DataGridVentas.Rows(e.RowIndex)
                IDVentaInternaDetalle = Row.Cells("ID_VENTAINTERNADETALLE").Value


                With mClassVentaCancelada
                    .LlenarGrid(cnx.DataTable(" select /*vidp.id_ventainternadetalle,*/nombre, /*vidp.id_compraprecioarticulo,*/ " & _
                             " vidp.cantidad, vidp.preciounitario,vidp.preciototal   from ventainternadetalleprecio vidp  " & _
                             " inner join ventainternadetalle vid on (vidp.id_ventainternadetalle=vid.id_ventainternadetalle) " & _
                             " inner join articulo a on (vid.id_articulo = a.id_articulo) " & _
                             " where vidp.id_ventainternadetalle = " & IDVentaInternaDetalle & " " & _
                             " and vidp.id_sucursal = " & comboArea.SelectedValue & " "))
                    .showList()
                End With

            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarPrecioVentaBD")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarPrecioVentaBD")
        End Try
    End Sub
    Private Sub DataGridVentas_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridVentas.KeyDown
        ' Delete removes the current line, after confirmation, through EliminarArticuloGrid.
        If e.KeyCode = Keys.Delete Then
            EliminarArticuloGrid()
        End If
    End Sub
    ''' <summary>
    ''' Changing the supplying area resets the form, since stock, prices and the listed articles all
    ''' depend on it.
    ''' </summary>
    Private Sub comboArea_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles comboArea.SelectionChangeCommitted
        Limpiar()
    End Sub
    Private Sub DataGridVentas_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridVentas.CurrentCellDirtyStateChanged
        Try
            ' Committing as soon as the cell turns dirty puts the edited value into the grid
            ' before the user leaves the cell.
            If DataGridVentas.IsCurrentCellDirty Then
                DataGridVentas.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridVentas_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridVentas_CurrentCellDirtyStateChanged")
        End Try
    End Sub

    Private Sub DataGridVentas_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridVentas.CellEndEdit
        Dim index As Int32
        index = DataGridVentas.CurrentCell.ColumnIndex
        ' Editing column 2, cantidad, writes 1 into column 9 of the current row.
        If index = 2 Then '"CANTIDAD"     
            DataGridVentas.Item(9, DataGridVentas.CurrentRow.Index).Value = 1
        End If
    End Sub
    Private Sub DataGridVentas_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DataGridVentas.EditingControlShowing
        ' Grabbing the editing text box here is what attaches cellTextBox_KeyPress to the cell
        ' being edited.
        cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
        Dim style As DataGridViewCellStyle = e.CellStyle
        ' first save the font in the cell style
        With style
            ' The bold size-10 font and beige background apply only while the cell is being
            ' edited.
            .Font = New Font(style.Font.FontFamily, 10, FontStyle.Bold)

            .BackColor = Color.Beige
        End With
    End Sub
    ''' <summary>
    ''' Restricts typing in column 2 to digits, control keys and a single decimal point; other
    ''' columns accept any key.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim index As Int32
        index = DataGridVentas.CurrentCell.ColumnIndex
        Dim textBox As TextBox = TryCast(sender, TextBox)
        Try
            If index = 2 Then     ' to limit input only to 1 decimal point
                If textBox Is Nothing Then
                    e.Handled = True
                    Return
                End If
                Dim strSeparator As String = Nothing
                Dim bIsLegalEntry As Boolean = Nothing
                Dim bIsDecimalSeparator As Boolean = Nothing
                Select Case e.KeyChar
                    Case "."c
                        strSeparator = "."
                        ' A leading point is replaced by "0." sent through SendKeys; the sent
                        ' point comes back through this handler with text "0", so it is accepted.
                        If textBox.TextLength = 0 Then
                            ' send a zero before decimal point if first character
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" & strSeparator & "}")
                            e.Handled = True
                            Return
                        End If
                        bIsDecimalSeparator = True
                        bIsLegalEntry = True
                        Exit Select
                    Case Else
                        Dim bIsDigit As Boolean = Char.IsDigit(e.KeyChar)
                        Dim bIsControl As Boolean = Char.IsControl(e.KeyChar)

                        ' Control characters such as Backspace pass; letters and other symbols are
                        ' dropped.
                        If bIsDigit OrElse bIsControl Then
                            bIsLegalEntry = True
                        Else
                            e.Handled = True
                            Return
                        End If
                        Exit Select
                End Select
                ' When the whole text is selected, a legal key first clears it so typing replaces
                ' the value: "12" fully selected plus "." becomes "0." through the branch below.
                If bIsLegalEntry AndAlso textBox.SelectionLength = textBox.TextLength Then
                    textBox.Text = String.Empty
                End If

                If bIsDecimalSeparator Then
                    If textBox.Text.Length <= 0 And strSeparator = "." Then
                        ' send a zero before decimal point if first character
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" & strSeparator & "}")
                        e.Handled = True
                        Return
                    End If
                    ' A second point is refused: with "1.5" another "." is ignored.
                    If textBox.Text.IndexOf(strSeparator) >= 0 Then
                        e.Handled = True
                        Return
                    End If
                End If
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub


    Private Sub txtDetalles_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDetalles.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub

    ''' <summary>
    ''' Only re-enables comboArea after confirmation; picking a new area then fires
    ''' comboArea_SelectionChangeCommitted, which clears the form.
    ''' </summary>
    Private Sub btnCambiar_Click(sender As Object, e As EventArgs) Handles btnCambiar.Click
        Dim Respuesta As MsgBoxResult
        Respuesta = funciones.MensajeRespuesta("¿Realmente desea modificar la sucursal a la que le realizara la venta?")
        If Respuesta = MsgBoxResult.Ok Then
            comboArea.Enabled = True
        End If
    End Sub
End Class
