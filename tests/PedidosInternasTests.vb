''' <summary>J111-J126: filling branch orders, internal sales and purchases with their tickets, call centre.</summary>
Public Class PedidosInternasTests

    ''' <summary>The globals the login leaves: admin (5, profile 5) at branch 1.</summary>
    Public Sub New()
        ' Sets the session globals through EnPrograma, as the login would, each time xUnit builds
        ' a new instance for a test. Branch 1 is the session branch, and the kitchen test relies
        ' on that when it checks that branch 1's stock of the component stays untouched.
        EnPrograma(Sub()
                       IDUsuario = 5 : IDUsuarioSucursal = 1 : IDPerfil = 5 : IDSucursal = 1 : Servidor = 1
                       Usuario = "admin" : Nombre = "ADMINISTRADOR" : NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Now
                   End Sub)
    End Sub

    ''' <summary>Runs accion answering its message boxes; the dialog of type T it opens goes to ventana and is closed after (a print dialog picks TICKETS).</summary>
    Private Shared Function Dialogos(Of T As Form)(accion As Action, ventana As Action(Of T), Optional respuesta As DialogResult = DialogResult.Yes) As List(Of String)
        ' Wraps Responder with a handler that passes over print dialogs and any dialog that is not
        ' of type T, so nested calls each act only on their own window. The message boxes get
        ' respuesta, and their texts come back in the list, which callers check with
        ' Assert.Contains.
        Return Responder(accion, respuesta, Sub(d)
                                                ' Impresora is asked first, so a print dialog is
                                                ' handled there and never reaches ventana or Close.
                                                ' OrElse skips the type test once Impresora returns
                                                ' True.
                                                If Impresora(d) OrElse TypeOf d IsNot T Then Return
                                                ' ventana runs while the window is still open, so
                                                ' its asserts see live controls. Closing it
                                                ' afterwards lets the modal call inside accion
                                                ' return and the test go on.
                                                ventana(CType(d, T)) : d.Close()
                                            End Sub)
    End Function

    ''' <summary>Runs prueba with PRINT_SPOOL set to a new folder; returns what was printed there.</summary>
    Private Shared Function Impreso(prueba As Action) As String
        ' EnSpool hands back the folder that PRINT_SPOOL pointed at while prueba ran.
        Dim spool = EnSpool(prueba)
        ' When nothing was printed the folder may not exist. The empty string then makes a later
        ' Assert.Contains fail on the text itself rather than on a missing directory. Several
        ' printed files are joined with no separator between them.
        Return If(IO.Directory.Exists(spool), String.Join("", IO.Directory.GetFiles(spool).Select(AddressOf IO.File.ReadAllText)), "")
    End Function

    ''' <summary>Article id of unit KG, line and area id, in the inventory of the branch with that stock, bought at precio.</summary>
    Private Shared Sub Articulo(id As Integer, nombre As String, sucursal As Integer, existencia As Decimal, Optional precio As Decimal = 10)
        ' One id serves as unit, area, line and article, which keeps each test's rows apart from
        ' every other test's. The area names branch 16 as its supplier.
        Dato("insert into unidad set id_unidad = @0, unidad = 'KG', status = 1", id)
        Dato("insert into area set id_area = @0, area = @1, id_sucursalproveedor = 16, status = 1", id, "AREA " & nombre)
        Dato("insert into linea set id_linea = @0, linea = @1, id_area = @0, status = 1", id, "LINEA " & nombre)
        Dato("insert into articulo set id_articulo = @0, nombre = @1, clave = @1, id_unidad = @0, id_linea = @0, cobro = 1, venta = 1, status = 1", id, nombre)
        ' Stock is placed only at the branch given, so other branches have no inventory row for
        ' the article unless a test adds one.
        Dato("insert into inventario set id_articulo = @0, id_sucursal = @1, id_tiposalida = 1, existencia = @2, status = 1", id, sucursal, existencia)
        ' The price is dated one day back, so it already exists when the sale or purchase reads
        ' it. J114 passes 12 and J116 passes 8; the other callers use the default 10.
        Dato("insert into compraprecioarticulo set id_articulo = @0, preciounitario = @1, fechaalta = now() - interval 1 day, status = 1", id, precio)
    End Sub

    ''' <summary>Raises a control's event as the user's action would (e.g. "SelectionChangeCommitted", "Leave").</summary>
    Private Shared Sub Evento(control As Control, nombre As String, Optional argumentos As EventArgs = Nothing)
        ' Finds the protected On<nombre> method whose single parameter has the argument's runtime
        ' type. A KeyPressEventArgs therefore selects OnKeyPress, while a missing argument selects
        ' the EventArgs form used by Leave and SelectionChangeCommitted. Invoking it runs the
        ' control's handlers as a real event would.
        control.GetType().GetMethod("On" & nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {If(argumentos, EventArgs.Empty).GetType()}, Nothing).Invoke(control, {If(argumentos, EventArgs.Empty)})
    End Sub

    <Fact>
    Public Sub J111_PedidoSurtidoConSuVentaInternaYTicket()
        ' Plant branch 16 holds 50 of the article at the default price of 10, so the sale total
        ' checked below is 5 × 10 = 50.
        Articulo(94000, "PECHUGA J111", 16, 50)
        ' The order as Pedidos De Sucursal writes it: neither idunico nor supervisor given.
        Dato("insert into pedidosucursal set id_pedidosucursal = 94000, id_sucursal = 2, id_sucursalpedido = 16, id_usuario = 5, id_usuariosucursal = 1, enviado = 1, extra = 1, status = 1")
        ' Three units at range 1, so the fill grid's TOTAL first reads 3.
        Dato("insert into pedidosucursaldetalle set id_pedidosucursal = 94000, id_pedidosucursalsucursal = 2, id_sucursal = 2, id_articulo = 94000, cantidad = 3, rango = 1, total = 3, enviado = 1, status = 1")
        ' A second sent order of the branch to the plant, added to the fill with Agregar Folios.
        Dato("insert into pedidosucursal set id_pedidosucursal = 94001, id_sucursal = 2, id_sucursalpedido = 16, id_usuario = 5, id_usuariosucursal = 1, enviado = 1, extra = 1, status = 1")
        ' Adds 2 more of the same article, so after merging the TOTAL becomes 3 + 2 = 5.
        Dato("insert into pedidosucursaldetalle set id_pedidosucursal = 94001, id_pedidosucursalsucursal = 2, id_sucursal = 2, id_articulo = 94000, cantidad = 2, rango = 1, total = 2, enviado = 1, status = 1")
        Dim textos = Dialogos(Of FormConsultaPedidoSucursal)(Sub() Ventanas.FormPrincipal.tFormConsultaPedidoSucursal.PerformClick(),
            Sub(f)
                ' The order is chosen by the row whose first cell holds 94000. Single fails if
                ' that order is missing or listed twice.
                f.DataGridPedidos.CurrentCell = f.DataGridPedidos.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = 94000).Cells(2)
                ' Saving from the query window opens the fill window, which this inner call
                ' handles. The outer handler passes over it because it is not a
                ' FormConsultaPedidoSucursal.
                Dialogos(Of FormSurtirPedido)(Sub() f.TSGuardar.PerformClick(),
                    Sub(p)
                        ' The fill window loads on the main window's bgwEspera worker and stays
                        ' disabled meanwhile. Reading the grid any earlier would find it empty.
                        Esperar(Function() p.Enabled AndAlso Not Ventanas.FormPrincipal.bgwEspera.IsBusy)
                        Assert.Equal("3", CStr(p.DataGridSurtirPedido.Rows(0).Cells("TOTAL").Value))
                        p.btnAgregarFolios.PerformClick()
                        ' Only the second order's CHK cell is ticked before accepting, so only
                        ' 94001 is merged into the fill.
                        p.grdFolios.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("ID_PEDIDOSUCURSAL").Value) = 94001).Cells("CHK").Value = True
                        p.btnAceptar.PerformClick()
                        ' Accepting reloads the grid the same background way, so the wait is
                        ' repeated before the new total is read.
                        Esperar(Function() p.Enabled AndAlso Not Ventanas.FormPrincipal.bgwEspera.IsBusy)
                        Assert.Equal("5", CStr(p.DataGridSurtirPedido.Rows(0).Cells("TOTAL").Value))
                        ' The confirmation box shown on saving gets the default Yes answer. That
                        ' lets the sale be written and the ticket report be set on the viewer.
                        p.TSGuardar.PerformClick()
                    End Sub)
            End Sub)
        Dim ticket = ""
        ' The ticket is the text of the report viewer's default instance after saving, read
        ' through EnPrograma like the session globals in the constructor.
        EnPrograma(Sub() ticket = Ventanas.FormReporte.CrystalReportViewer1.Text)
        ' StartsWith is used because the confirmation box carries more text after this first
        ' sentence.
        Assert.Contains(textos, Function(t) t.StartsWith("Verifique que los datos de la venta sean correctos."))
        ' The sale is found by the first order's folio. The merged order 94001 gets no sale of its
        ' own.
        Dim venta = Valor("select id_ventainterna from ventainterna where id_sucursal = 16 and foliopedido = 94000")
        Assert.Equal("1", CStr(Valor("select surtido from pedidosucursal where id_pedidosucursal = 94001")))
        ' Expected parts: buying branch 2, the order marked filled, 5 units in all, and 5 × 10 =
        ' 50 to pay. Decimal columns print with four places.
        Assert.Equal("2 1 5.0000 50.0000", CStr(Valor("select concat(v.id_sucursalventa, ' ', p.surtido, ' ', d.cantidadtotal, ' ', v.pagototal) from ventainterna v join ventainternadetalle d on d.id_ventainterna = v.id_ventainterna and d.id_ventainternasucursal = 16 join pedidosucursal p on p.id_pedidosucursal = 94000 where v.id_sucursal = 16 and v.id_ventainterna = @0", venta)))
        ' Mono offers no default printer, so the code skips PrintToPrinter; the ticket is the report it set on the viewer.
        Assert.Contains("PECHUGA J111 | 5.000", ticket)
    End Sub

    <Fact>
    Public Sub J111_PedidoSurtidoConCodigosDeBarraCobraCadaCaja()
        ' Branch 16 holds 50 of the boxed article at the default price of 10.
        Articulo(9411, "CAJA J111", 16, 50)
        ' Boxes of 2.5 (label type 2): the order asks for 2, and each box's code is scanned (lot, month, article, number).
        Dato("insert into rangoetiqueta set id_articulo = 9411, id_tipoetiqueta = 2, rango = 2.5, status = 1")
        Dato("insert into lote set id_lote = 9411, num_lote = 'L941101', status = 1")
        ' Each code points to the article and the lot. The sale detail keeps the id of each
        ' scanned code, which the query below orders by.
        Dato("insert into codigobarra set id_codigobarra = 94111, id_articulo = 9411, id_lote = 9411, id_tipoetiqueta = 1, codigo = 'L94110101941101', status = 1")
        Dato("insert into codigobarra set id_codigobarra = 94112, id_articulo = 9411, id_lote = 9411, id_tipoetiqueta = 1, codigo = 'L94110101941102', status = 1")
        Dato("insert into pedidosucursal set id_pedidosucursal = 94050, id_sucursal = 2, id_sucursalpedido = 16, id_usuario = 5, id_usuariosucursal = 1, enviado = 1, extra = 1, status = 1")
        ' Two boxes of range 2.5 make a line total of 5.
        Dato("insert into pedidosucursaldetalle set id_pedidosucursal = 94050, id_pedidosucursalsucursal = 2, id_sucursal = 2, id_articulo = 9411, cantidad = 2, rango = 2.5, total = 5, enviado = 1, status = 1")
        Dialogos(Of FormConsultaPedidoSucursal)(Sub() Ventanas.FormPrincipal.tFormConsultaPedidoSucursal.PerformClick(),
            Sub(f)
                f.DataGridPedidos.CurrentCell = f.DataGridPedidos.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = 94050).Cells(2)
                Dialogos(Of FormSurtirPedido)(Sub() f.TSGuardar.PerformClick(),
                    Sub(p)
                        Esperar(Function() p.Enabled AndAlso Not Ventanas.FormPrincipal.bgwEspera.IsBusy)
                        ' Switches the fill window to barcode entry, so the boxes are taken from
                        ' scans rather than a typed quantity.
                        p.chkCodigo.Checked = True
                        For Each codigo In {"L94110101941101", "L94110101941102"}
                            p.txtCodigoBarra.Text = codigo
                            ' ChrW(Keys.Enter) is the carriage return character, the key press
                            ' that submits each typed code.
                            Evento(p.txtCodigoBarra, "KeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
                        Next
                        p.TSGuardar.PerformClick()
                    End Sub)
            End Sub)
        ' Each box's detail is priced at its own 2.5 x 10, not at the line's 5 x 10.
        Assert.Equal("94111 25.0000 94112 25.0000", CStr(Valor("select group_concat(d.id_codigobarra, ' ', d.preciototal order by d.id_codigobarra separator ' ') from ventainterna v join ventainternadetalle d on d.id_ventainterna = v.id_ventainterna and d.id_ventainternasucursal = 16 where v.id_sucursal = 16 and v.foliopedido = 94050")))
    End Sub

    <Fact>
    Public Sub J114_VentaInternaDeUnAreaASucursalConTicket()
        ' Area 20 holds 50 at a price of 12, so selling 2 costs 24 and leaves 48.
        Articulo(94010, "MUSLO J114", 20, 50, 12)
        ' Marks the area's stock as sellable, so the article can be found in the sale window.
        Dato("update inventario set venta = 1 where id_articulo = 94010")
        ' Branch 26 gets an empty row with compra set, the side that receives the sale.
        Dato("insert into inventario set id_articulo = 94010, id_sucursal = 26, id_tiposalida = 1, compra = 1, status = 1")
        ' Lets area 20 sell to branch 26, the branch picked next.
        Dato("insert into relacionventasucursal set id_relacionventasucursal = 94010, id_sucursal = 20, id_sucursalventa = 26, status = 1")
        Dim textos = Dialogos(Of FormVentasInternas)(Sub() Ventanas.FormPrincipal.tFormVentasInternas.PerformClick(),
            Sub(f)
                ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so it is
                ' raised by hand. The area is chosen before the branch, as a user would choose
                ' them.
                f.comboArea.SelectedValue = 20 : Evento(f.comboArea, "SelectionChangeCommitted")
                f.ComboSucursal.SelectedValue = 26 : Evento(f.ComboSucursal, "SelectionChangeCommitted")
                f.txtNombreArticulo.Text = "MUSLO J114"
                ' Enter on the search grid takes the article found by its name into the sale line.
                Evento(f.DataGridBusquedaCodigo, "KeyDown", New KeyEventArgs(Keys.Enter))
                ' Leave makes the window take the typed quantity before the line is added.
                f.txtCantidad.Text = "2" : Evento(f.txtCantidad, "Leave")
                f.btnAgregar.PerformClick()
                f.TSGuardar.PerformClick()
            End Sub)
        Dim ticket = ""
        EnPrograma(Sub() ticket = Ventanas.FormReporte.CrystalReportViewer1.Text)
        ' Checks branch 26 as the buyer, 2 units, 2 × 12 = 24, and area stock of 50 − 2 = 48.
        Assert.Equal("26 2.0000 24.0000 48.0000", CStr(Valor("select concat(v.id_sucursalventa, ' ', d.cantidadtotal, ' ', d.preciototal, ' ', i.existencia) from ventainterna v join ventainternadetalle d on d.id_ventainterna = v.id_ventainterna and d.id_ventainternasucursal = 20 join inventario i on i.id_articulo = 94010 and i.id_sucursal = 20 where v.id_sucursal = 20 and d.id_articulo = 94010")))
        Assert.Contains("MUSLO J114 | 2", ticket)
        Assert.Contains("¿Desea guardar la Venta?", textos)
    End Sub

    <Fact>
    Public Sub J114_VentaInternaDeLaCocinaDescuentaLosComponentesEnLaCocina()
        ' Area 19 works as the kitchen while this sale is made.
        Dato("update sucursal set escocina = 1 where id_sucursal = 19")
        ' The kitchen flag sits on the shared branch 19 row, which the production tests also use.
        ' Finally clears it even when an assert inside fails.
        Try
            Articulo(94012, "COMBO J114", 19, 50, 12)
            Dato("update inventario set venta = 1 where id_articulo = 94012")
            Dato("insert into inventario set id_articulo = 94012, id_sucursal = 26, id_tiposalida = 1, compra = 1, status = 1")
            Dato("insert into relacionventasucursal set id_relacionventasucursal = 94012, id_sucursal = 19, id_sucursalventa = 26, status = 1")
            ' Packs of 2, so entering 3 makes a line total of 6.
            Dato("insert into articulorango set id_articulo = 94012, rango = 2, status = 1")
            ' Its component, half a unit in each combo, stocked in the kitchen and in the session's branch 1.
            Articulo(94013, "SALSA J114", 19, 100)
            ' Branch 1 is the session branch. Stocking the component there too lets the final
            ' check show that only the kitchen's stock is taken.
            Dato("insert into inventario set id_articulo = 94013, id_sucursal = 1, id_tiposalida = 1, existencia = 100, status = 1")
            ' Half a unit of the component goes into each combo.
            Dato("insert into compuestodetalle set id_articulocompuesto = 94012, id_articulo = 94013, cantidad = 0.5, status = 1")
            Dialogos(Of FormVentasInternas)(Sub() Ventanas.FormPrincipal.tFormVentasInternas.PerformClick(),
                Sub(f)
                    f.comboArea.SelectedValue = 19 : Evento(f.comboArea, "SelectionChangeCommitted")
                    f.ComboSucursal.SelectedValue = 26 : Evento(f.ComboSucursal, "SelectionChangeCommitted")
                    f.txtNombreArticulo.Text = "COMBO J114"
                    Evento(f.DataGridBusquedaCodigo, "KeyDown", New KeyEventArgs(Keys.Enter))
                    f.txtCantidad.Text = "3" : Evento(f.txtCantidad, "Leave")
                    f.btnAgregar.PerformClick()
                    Assert.Equal(6D, CDec(f.DataGridVentas.Rows(0).Cells("TOTAL").Value))
                    f.TSGuardar.PerformClick()
                End Sub)
        Finally
            ' The flag is reset before the stock check, so it does not outlive this test whatever
            ' the result.
            Dato("update sucursal set escocina = 0 where id_sucursal = 19")
        End Try
        ' 3 packs of 2 make 6 combos: 3 units of the component leave the kitchen, none the branch.
        Assert.Equal("97.0000 100.0000", CStr(Valor("select concat(k.existencia, ' ', b.existencia) from inventario k join inventario b on b.id_articulo = 94013 and b.id_sucursal = 1 where k.id_articulo = 94013 and k.id_sucursal = 19")))
    End Sub

    <Fact>
    Public Sub J115_CompraInternaConfirmadaEntraAlInventarioConTicket()
        Articulo(94020, "ALA J115", 16, 50)
        ' An unfilled internal sale (surtido 0) from plant 16 to branch 5. This is what the
        ' confirm window lists as a purchase waiting to be confirmed.
        Dato("insert into ventainterna set id_ventainterna = 94020, id_sucursal = 16, id_sucursalventa = 5, pagototal = 30, detalle = 'J115', surtido = 0, traspaso = 0, status = 1")
        ' 3 units at 10 make the 30 shown as the total.
        Dato("insert into ventainternadetalle set id_ventainterna = 94020, id_ventainternasucursal = 16, id_sucursal = 16, id_articulo = 94020, cantidad = 3, cantidadtotal = 3, preciounitario = 10, preciototal = 30, status = 1")
        ' Each nested Dialogos or Responder returns its own list of message texts. They are all
        ' gathered here for one check at the end.
        Dim textos As New List(Of String)
        ' Impreso wraps the whole run, so the ticket printed on saving is captured from the spool
        ' folder. OK answers every box.
        Dim ticket = Impreso(Sub() textos.AddRange(Dialogos(Of FormConfirmarCompra)(Sub() Ventanas.FormPrincipal.tFormConfirmarCompra.PerformClick(),
            Sub(f)
                ' Internal sale ids are matched together with their branch, as in the joins below,
                ' so the row must match both 94020 and 16.
                f.DataGridCompra.CurrentCell = f.DataGridCompra.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = 94020 AndAlso CInt(r.Cells("ID_SUCURSAL").Value) = 16).Cells(2)
                textos.AddRange(Dialogos(Of FormComprasInterna)(Sub() f.TSExcel.PerformClick(),
                    Sub(c)
                        ' The combos must show the plant as seller and branch 5 as buyer, and the
                        ' total must be the sale's 30.
                        Assert.Equal({"PLANTA", "SUCURSAL 5", "30.0000"}, {c.ComboSucursal.Text, c.comboSucursalCompra.Text, c.txtTotal.Text})
                        ' The innermost handler only lets Impresora take the print dialogs raised
                        ' on saving.
                        textos.AddRange(Responder(Sub() c.TSGuardar.PerformClick(), DialogResult.OK, Sub(d) Impresora(d)))
                    End Sub, DialogResult.OK))
            End Sub, DialogResult.OK)))
        ' Branch 5 receives the 3 units, and the sale is marked filled.
        Assert.Equal("3.0000 1", CStr(Valor("select concat(i.existencia, ' ', v.surtido) from inventario i join ventainterna v on v.id_ventainterna = 94020 and v.id_sucursal = 16 where i.id_articulo = 94020 and i.id_sucursal = 5")))
        Assert.Contains("ALA J115", ticket)
        ' Distinct drops a text caught by more than one nested handler. OrderBy removes any
        ' dependence on the order in which the texts arrived.
        Assert.Equal({"¿Está seguro de guardar la compra?", "COMPRA GUARDADA CORRECTAMENTE"}, textos.Distinct().OrderBy(Function(t) t))
    End Sub

    <Fact>
    Public Sub J116_CompraManualDeUnAreaConTicket()
        ' Plant 16 sells at 8 with 50 in stock, so buying 4 costs 32 and leaves 46.
        Articulo(94030, "HIGADO J116", 16, 50, 8)
        ' Area 20 starts with no stock but is marked as a buyer.
        Dato("insert into inventario set id_articulo = 94030, id_sucursal = 20, id_tiposalida = 1, compra = 1, status = 1")
        Dim textos As New List(Of String)
        Dim ticket = Impreso(Sub() textos.AddRange(Dialogos(Of FormCompraManual)(Sub() Ventanas.FormPrincipal.tFormCompraManual.PerformClick(),
            Sub(f)
                ' Only the buying combo's commit event is raised; the supplier combo is just set.
                f.ComboSucursal.SelectedValue = 20 : Evento(f.ComboSucursal, "SelectionChangeCommitted")
                f.ComboSucursalCompra.SelectedValue = 16
                f.txtNombreArticulo.Text = "HIGADO J116"
                Evento(f.DataGridBusquedaCodigo, "KeyDown", New KeyEventArgs(Keys.Enter))
                f.txtCantidad.Text = "4"
                f.btnAgregar.PerformClick()
                ' Yes answers the save question, and print dialogs go to Impresora.
                textos.AddRange(Responder(Sub() f.TSGuardar.PerformClick(), DialogResult.Yes, Sub(d) Impresora(d)))
            End Sub)))
        ' Area 20 gains 4, plant 16 drops from 50 to 46, and the purchase total is 4 × 8 = 32.
        Assert.Equal("4.0000 46.0000 32.0000", CStr(Valor("select concat(i.existencia, ' ', p.existencia, ' ', c.pagototal) from inventario i join inventario p on p.id_articulo = 94030 and p.id_sucursal = 16 join comprainterna c on c.id_sucursal = 20 and c.id_ventainternasucursal = 16 where i.id_articulo = 94030 and i.id_sucursal = 20")))
        Assert.Contains("HIGADO J116", ticket)
        Assert.Contains("Compra Exitosa", textos)
    End Sub

    <Fact>
    Public Sub J121_PedidoCallCenterDelClientePorTelefonoEnviadoASuSucursal()
        Dato("insert into familia set id_familia = 94040, familia = 'FAMILIA J121', consumo = 0, status = 1")
        ' The price of 150 becomes the order total below, where one unit is asserted.
        Dato("insert into articulo set id_articulo = 94040, nombre = 'POLLO J121', id_familia = 94040, precioventa = 150, venta = 1, status = 1")
        ' Lists the article at session branch 1, where the call centre takes the order.
        Dato("insert into articuloporsucursal set id_articulo = 94040, id_sucursal = 1, status = 1")
        Dato("insert into colonia set id_colonia = 94040, id_sucursal = 1, nombre = 'COLONIA J121', status = 1")
        ' Ties the colony to branch 26, the branch the order is sent to.
        Dato("insert into coloniaporsucursal set id_colonia = 94040, id_coloniasucursal = 1, id_sucursal = 26, status = 1")
        Dato("insert into telefono set id_telefono = 94040, id_sucursal = 1, telefono = '5559412', status = 1")
        ' Phone, colony and customer share one id. The phone search must load this customer.
        Dato("insert into cliente set id_cliente = 94040, id_sucursal = 1, nombre = 'ANA', apellido = 'J121', calle = 'JUAREZ', numero = '10', id_colonia = 94040, id_coloniasucursal = 1, id_telefono = 94040, id_telefonosucursal = 1, status = 1")
        ' A remote (app) customer with the same phone is not the one the search loads.
        Dato("insert into cliente set id_cliente = 94039, id_sucursal = 1, id_clienteremoto = 7, nombre = 'REMOTO', apellido = 'J121', id_telefono = 94040, id_telefonosucursal = 1, status = 1")
        Dialogos(Of FormVentaAtencionClientes)(Sub() Ventanas.FormPrincipal.tFormVentaAtencionClientes.PerformClick(),
            Sub(f)
                ' Enter in the phone box runs the customer search.
                f.txtTelefono.Text = "5559412" : Teclear(f.txtTelefono, ChrW(Keys.Enter))
                ' The loaded name and colony show the local customer was chosen, not the remote
                ' one with the same phone.
                Assert.Equal({"ANA", "COLONIA J121"}, {f.txtNombre.Text, f.txtColonia.Text})
                ' Article buttons are named by article id, so the panel's control is found by
                ' "94040".
                CType(f.PanelArticulos.Controls("94040"), Button).PerformClick()
                CType(f.PanelArticulos.Controls("94040"), Button).PerformClick()
                ' Branch 26 receives the order, medium 1 is recorded for it, and pasoporel is
                ' checked.
                f.cmbSucursales.SelectedValue = 26 : f.cmbMedios.SelectedValue = 1 : f.checkPasoporel.Checked = True
                ' Pendiente opens the payment window, which the nested call handles.
                Dialogos(Of FormPagoVenta)(Sub() f.btnPendiente.PerformClick(),
                    Sub(p)
                        ' 200 is paid with payment type 1 against a total of 150.
                        p.cmbTipoPago.SelectedValue = 1 : p.txtImporte.Text = "200"
                        p.btnAgregar.PerformClick()
                        p.btnGuardar.PerformClick()
                    End Sub)
            End Sub)
        ' Saving leaves the payment window's default instance with its save button off (its caller turns it on).
        EnPrograma(Sub() Ventanas.FormPagoVenta.Dispose())
        ' Checks the sent branch 26, pasoporel 1, total 150, cash 200, status 1, one unit, and
        ' medium 1 in the relation table.
        Assert.Equal("26 1 150.0000 200.0000 1 1.0000 1", CStr(Valor("select concat(v.id_sucursalenvia, ' ', v.pasoporel, ' ', v.pagototal, ' ', v.efectivo, ' ', v.status, ' ', d.cantidad, ' ', r.id_tipomedio) from ventatmp v join ventatmpdetalle d on d.id_venta = v.id_venta and d.id_articulo = 94040 join relacionventas r on r.id_venta = v.id_venta where v.id_cliente = 94040")))
        ' The call centre log file is named by today's date and must hold the customer's phone.
        Assert.Contains("TELEFONO: 5559412", IO.File.ReadAllText("C:\CallCenter\telClientes" & Today.ToString("yyyy-MM-dd") & ".txt"))
    End Sub

End Class
