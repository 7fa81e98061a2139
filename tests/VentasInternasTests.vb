Imports System.Reflection

''' <summary>J106-J126: production, orders, internal sales, delivery routes and call centre, each through its window.</summary>
Public Class VentasInternasTests

    ''' <summary>The globals the login leaves: admin (5, profile 5) at branch 1.</summary>
    Private Shared Sub Sesion()
        ' Abrir calls this every time, so each window starts as admin (5) at branch 1. This also
        ' undoes a test's change to IDSucursal, as J125 makes.
        IDUsuario = 5 : IDUsuarioSucursal = 1 : IDPerfil = 5 : IDSucursal = 1 : Servidor = 1
        Usuario = "admin" : Nombre = "ADMINISTRADOR" : NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Now
    End Sub

    ''' <summary>Clicks the main menu item; the window of type T it opens (shown or modal) goes to accion, then closes.</summary>
    Private Shared Function Abrir(Of T As Form)(item As Func(Of FormPrincipal, ToolStripItem), accion As Action(Of T), Optional respuesta As DialogResult = DialogResult.Yes) As List(Of String)
        Sesion()
        ' fallo keeps the first exception that accion throws. abierta records that a window of
        ' type T was reached by either path.
        Dim fallo As Exception = Nothing, abierta = False
        ' Runs the test's action inside Try, so the window is closed even when an assertion fails.
        ' If(fallo, ex) keeps only the first failure.
        Dim usar = Sub(f As Form)
                       abierta = True
                       Try
                           accion(CType(f, T))
                       Catch ex As Exception
                           fallo = If(fallo, ex)
                       End Try
                       f.Close()
                   End Sub
        ' Clicks the menu item. A window shown without blocking is found among the open windows
        ' right after the click. A modal one goes to the callback that is passed to Responder
        ' instead.
        Dim abrirla As Action = Sub()
                                    item(Ventanas.FormPrincipal).PerformClick()
                                    Dim f = Abiertas().OfType(Of T).FirstOrDefault()
                                    If f IsNot Nothing Then usar(f)
                                End Sub
        ' respuesta answers the message boxes, Yes by default. The returned list holds their
        ' texts, which the tests check.
        Dim textos = Responder(abrirla, respuesta, Sub(f)
                                                       ' Only windows of type T are handed to the action.
                                                       ' Any other window opened along the way is left
                                                       ' alone.
                                                       If TypeOf f Is T Then usar(f)
                                                   End Sub)
        ' Raised only after Responder has returned, so every window has been closed. The first
        ' failure is kept as the inner exception, and its message is reused.
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
        ' Fails when neither the click path nor the modal callback saw a window of type T.
        Assert.True(abierta, GetType(T).Name & " did not open")
        Return textos
    End Function

    ''' <summary>An article of unit KG, in the inventory of the branch (when given) with that stock; returns its id.</summary>
    Private Shared Function Articulo(nombre As String, Optional sucursal As Integer = 0, Optional existencia As Decimal = 0) As Integer
        ' Each call adds its own unit and family rows, and the value Dato returns is used as the
        ' new row's id.
        Dim unidad = Dato("insert into unidad set unidad = 'KG', status = 1")
        Dim familia = Dato("insert into familia set familia = @0, status = 1", "FAMILIA " & nombre)
        Dim id = Dato("insert into articulo set nombre = @0, clave = @0, id_unidad = @1, id_familia = @2, cobro = 1, status = 1", nombre, unidad, familia)
        ' The inventory row is written only when a branch is given. With the default 0, the
        ' article has no stock row anywhere.
        If sucursal > 0 Then Dato("insert into inventario set id_articulo = @0, id_sucursal = @1, id_tiposalida = 1, existencia = @2, status = 1", id, sucursal, existencia)
        Return id
    End Function

    ''' <summary>A call-centre sale taken by admin at branch 1 for branch 26, due minutos ago: 2 of a new article, for a customer with that phone.</summary>
    Private Shared Function VentaCallCenter(cliente As String, telefono As String, Optional minutos As Integer = 0) As Integer
        ' The article is named after the customer, so every sale has an article of its own to look
        ' for in the grids.
        Dim art = Articulo("POLLO " & cliente)
        Dim tel = Dato("insert into telefono set id_sucursal = 1, telefono = @0", telefono)
        Dim cli = Dato("insert into cliente set id_sucursal = 1, id_telefono = @0, id_telefonosucursal = 1, nombre = @1", tel, cliente)
        ' Taken at branch 1 and sent to branch 26. fechaentrega lies the given number of minutes
        ' in the past. pagototal 250 equals 2 × 125 from the detail line.
        Dim venta = Dato("insert into ventatmp set id_sucursal = 1, id_sucursalenvia = 26, id_cliente = @0, id_clientesucursal = 1, id_usuario = 5, id_usuariosucursal = 1, id_ventaweb = 0, id_remoto = 0, " &
                             "fechaentrega = now() - interval @1 minute, pagototal = 250, recibido = 1, status = 1", cli, minutos)
        Dato("insert into ventatmpdetalle set id_sucursal = 1, id_venta = @0, id_ventasucursal = 1, id_articulo = @1, cantidad = 2, costo = 125", venta, art)
        ' Medium type 1 is the one that J125 expects to be listed as TELEFONO.
        Dato("insert into relacionventas set id_sucursal = 1, id_tipomedio = 1, id_usuario = 5, id_usuariosucursal = 1, id_venta = @0, id_ventasucursal = 1", venta)
        Return venta
    End Function

    Private Shared Function Celdas(grid As DataGridView, columna As Integer) As List(Of String)
        ' Skips the grid's blank new row. Convert.ToString turns an empty or DBNull cell into "",
        ' so IndexOf and Contains work on every row.
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells(columna).Value)).ToList()
    End Function

    <Fact>
    Public Sub J108_VentanasSinLogicaAbrenYNoHacenNada()
        ' Clicking search and insert must leave the grid without data rows, and the returned list
        ' is expected to hold one message.
        Dim textos = Abrir(Of FormDefinicionCostos)(Function(p) p.DefiniciónDeCostosToolStripMenuItem, Sub(f)
                                                                                                      f.TSBuscar.PerformClick()
                                                                                                      f.TSInsertar.PerformClick()
                                                                                                      Assert.Equal(0, f.grdCostos.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                                                                                                  End Sub)
        Assert.Equal(1, textos.Count)
        Abrir(Of FormTendenciaArticulo)(Function(p) p.tFormTendenciaArticulo, Sub(f) Assert.Equal(Today, f.MonthCalendar1.MaxDate))
        Abrir(Of AnalisisProyectos)(Function(p) p.AnalisisDeProyectosToolStripMenuItem, Sub(f) Assert.Equal("Analisis de Proyectos", f.Text))
    End Sub

    <Fact>
    Public Sub J120_RutasDelDiaEnConsultaRepartoYCodigos()
        ' A route at status 2 that arrives 30 minutes from now. It is expected to show as
        ' FINALIZADA, and as "30 min." in the delivery report.
        Dim ruta = Dato("insert into ruta set id_rutasucursal = 1, id_usuario = 5, id_usuariosucursal = 1, id_usuarioacepta = 5, id_usuarioaceptasucursal = 1, fechallegada = now() + interval 30 minute, status = 2")
        ' Its detail sends to branch 26 with code C120, which the codes window is expected to list
        ' in column 3.
        Dato("insert into rutadetalle set id_ruta = @0, id_rutasucursal = 1, id_sucursal = 26, codigo = 'C120', status = 1", ruta)
        Abrir(Of FormConsultaRuta)(Function(p) p.tFormConsultaRuta, Sub(f)
                                                                  f.btnBuscar.PerformClick()
                                                                  Assert.Contains("FINALIZADA", Celdas(f.DataGridRuta, 2))
                                                                  Assert.Contains("SUCURSAL 26", Celdas(f.DataGridRuta, 1))
                                                              End Sub)
        Abrir(Of FormReporteReparto)(Function(p) p.tFormReporteReparto, Sub(f)
                                                                      f.btnBuscar.PerformClick()
                                                                      ' Column 0 holds the route id. If the route is
                                                                      ' missing, i is -1 and the indexer below throws.
                                                                      Dim i = Celdas(f.DataGridRuta, 0).IndexOf(CStr(ruta))
                                                                      ' Column 7 is expected to show the 30 minutes
                                                                      ' between now and fechallegada.
                                                                      Assert.Equal("30 min.", CStr(f.DataGridRuta(7, i).Value))
                                                                  End Sub)
        Abrir(Of FormCodigosVenta)(Function(p) p.tFormCodigosVenta, Sub(f)
                                                                  f.btnBuscar.PerformClick()
                                                                  Assert.Contains("C120", Celdas(f.DataGridRuta, 3))
                                                              End Sub)
    End Sub

    <Fact>
    Public Sub J125_VentasPendientesDelUsuarioYDeSucursales()
        Dim venta = VentaCallCenter("CLIENTE J125", "5550125")
        Abrir(Of FormDatosVentasPendientes)(Function(p) p.tFormDatosVentasPendientes,
            Sub(f)
                ' First throws if the sale is not listed, so the row lookup is itself a check.
                Dim fila = f.gridPendientes.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("folio").Value) = venta)
                Assert.Equal("TELEFONO", fila.Cells("medio").Value)
                Assert.Contains("2 POLLO CLIENTE J125", CStr(fila.Cells("detalles_de_venta").Value))
                Assert.Contains("TOTAL VENTA: $250", CStr(fila.Cells("detalles_de_venta").Value))
                ' The taking branch's name, from Sesion's NombreSucursal, is joined to the
                ' destination branch 26.
                Assert.Equal("PEDIDO NACIONAL - SUCURSAL 26", fila.Cells("sucursales").Value)
                ' A search with a percent sign that finds nothing, then another search, finds the sale.
                For Each texto In {"50% J125", "CLIENTE J125"}
                    ' Evento raises the protected OnKeyDown with Enter for each search in turn.
                    ' The second search must bring the sale back after the first one emptied the
                    ' grid.
                    f.txtBusqueda.Text = texto : Evento(f.txtBusqueda, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                Next
                Assert.Contains(f.gridPendientes.Rows.Cast(Of DataGridViewRow), Function(r) CInt(r.Cells("folio").Value) = venta)
                IDSucursal = 26
                f.TSTodos.PerformClick()
                Assert.Contains(f.gridPendientes.Rows.Cast(Of DataGridViewRow), Function(r) CInt(r.Cells("folio").Value) = venta)
            End Sub)
    End Sub

    ''' <summary>An internal sale made today by area 16 (PLANTA) to branch 26: cantidad of a new article; returns its folio.</summary>
    Private Shared Function VentaInterna(articulo As Integer, cantidad As Decimal) As Integer
        ' No fechaalta is given, so the row keeps the table's default date. surtido = 1 is what
        ' the window shows as SURTIDA.
        Dim venta = Dato("insert into ventainterna set id_sucursal = 16, id_sucursalventa = 26, id_usuarioventa = 5, id_usuarioventasucursal = 1, surtido = 1, status = 1")
        ' cantidad and cantidadtotal get the same amount, so the concentrate's total can be
        ' checked directly against it.
        Dato("insert into ventainternadetalle set id_sucursal = 16, id_ventainterna = @0, id_ventainternasucursal = 16, id_articulo = @1, cantidad = @2, cantidadtotal = @2, status = 1", venta, articulo, cantidad)
        Return venta
    End Function

    <Fact>
    Public Sub J118_VentasInternasEnMisVentasYEnElConcentrado()
        ' Three units, later checked as "3.00" in the branch 26 column and 3 in TOTAL.
        Dim art = Articulo("MUSLO J118"), venta = VentaInterna(art, 3)
        ' A category with no sales, listed before the one sold: the sold one keeps its own title.
        Dato("insert into categoriaarticulo set categoria = 'VACIA J118'")
        ' The inner Dato creates the second category and returns its id, which links the article
        ' to POLLO J118. VACIA J118 is created first and has no articles.
        Dato("insert into categoriasarticulosdetalle set id_articulo = @0, id_categoriaarticulo = @1", art, Dato("insert into categoriaarticulo set categoria = 'POLLO J118'"))
        Abrir(Of FormVentasDiarias)(Function(p) p.tFormVentasDiarias,
            Sub(f)
                f.ComboArea.SelectedValue = 16
                f.btnBuscar.PerformClick()
                ' Column 1 holds the folio. Columns 2 and 4 hold the destination branch and the
                ' supply status.
                Dim i = Celdas(f.DataGridVentas, 1).IndexOf(CStr(venta))
                Assert.Equal("SUCURSAL 26", CStr(f.DataGridVentas(2, i).Value))
                Assert.Equal("SURTIDA", CStr(f.DataGridVentas(4, i).Value))
                ' Another area picked without searching again: the listed sale still shows its own lines.
                f.ComboArea.SelectedValue = 17
                ' CurrentCell is set before the double-click is raised, so the handler works on
                ' this sale's row.
                f.DataGridVentas.CurrentCell = f.DataGridVentas(1, i)
                Evento(f.DataGridVentas, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, i))
                Assert.Contains("MUSLO J118", Celdas(f.DataDetalles, 0))
            End Sub)
        ' The report goes to the system's default printer, which this host lacks: the window skips printing and says so.
        Dim textos = Abrir(Of FormConcentradoVentasInternas)(Function(p) p.tFormConcentradoVentasInternas,
            Sub(f)
                ' Generating before a branch is chosen gives the first expected message and no
                ' report.
                f.TSGenerar.PerformClick()
                ' Branch 16 sold the article, 0 is typed as the percentage, and the second combo
                ' is set to -2.
                f.cmbSucursal.SelectedValue = 16 : f.cmbSucursal2.SelectedValue = -2 : f.txtPorcentaje.Text = "0"
                f.TSGenerar.PerformClick()
                Dim fila = f.gridConcentrado.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ARTICULO").Value) = "MUSLO J118")
                ' The 3 units sold to branch 26 appear as text in SUC26 and as a number in TOTAL.
                Assert.Equal("3.00", CStr(fila.Cells("SUC26").Value))
                Assert.Equal(3D, CDec(fila.Cells("TOTAL").Value))
                Dim etiquetas = Celdas(f.gridCategoria, 0)
                ' The category label sits in the row just above its article, so POLLO J118 is
                ' expected right before MUSLO J118.
                Assert.Equal("POLLO J118", etiquetas(etiquetas.IndexOf("MUSLO J118") - 1))
                Assert.Equal("POLLO J118", CStr(f.gridFinal(0, 0).Value))
                f.TSImprimir.PerformClick()
            End Sub)
        ' Exactly these two messages are expected, in this order: the missing-branch warning, then
        ' the print message.
        Assert.Equal({"Seleccione la sucursal que realizó la venta, por favor", "IMPRESION EXITOSA"}, textos)
    End Sub

    <Fact>
    Public Sub J106_ExistenciasYNivelesDeProduccionHorneadosYProduccionDeSucursales()
        ' Stock of 4 at branch 2, which the production window is expected to show as "4.0".
        Dim art = Articulo("PIERNA J106", 2, 4)
        Dato("insert into filtroarticulos set id_articulo = @0, id_tiporeporte = 3", art)
        ' A production level of 10, which is expected to show as the "/10.0000" after the stock.
        Dato("insert into nivelesproduccion set id_articulo = @0, id_sucursal = 2, cantidad = 10", art)
        ' A forecast of 12 with 9 sold leaves 3 available, the DISPONIBLE expected in the bakers'
        ' window.
        Dato("insert into articulopronosticos set id_articulo = @0, id_sucursal = 2, total = 12, vendidos = 9, disponible = 3", art)
        ' Movement type 15 of 5 units is the only movement of the article. The branch report is
        ' expected to show 5 as its first number.
        Dim mov = Dato("insert into inventariomovimiento set id_sucursal = 2, id_tipomovimientoinventario = 15, id_usuario = 5, id_usuariosucursal = 1")
        Dato("insert into inventariomovimientodetalle set id_sucursal = 2, id_inventariomovimiento = @0, id_inventariomovimientosucursal = 2, id_articulo = @1, cantidad = 5", mov, art)
        Abrir(Of FormProducciones)(Function(p) p.TSProduccion,
            Sub(f)
                Dim filas = f.gridReporte.Rows.Cast(Of DataGridViewRow).Where(Function(r) Convert.ToString(r.Cells("PRODUCTO").Value) = "PIERNA J106").ToList()
                ' Row 0 is the bare stock. Row 1 pairs the stock with the level as "4.0 /10.0000".
                Assert.Equal("4.0", CStr(filas(0).Cells("SUCURSAL 2").Value))
                Assert.Equal("4.0 /10.0000", CStr(filas(1).Cells("SUCURSAL 2").Value))
            End Sub)
        Abrir(Of FormSupervisorHorneados)(Function(p) p.SupervisorDeHorneadosToolStripMenuItem,
            Sub(f)
                ' All branches first. The specific-branch search further down must narrow the
                ' result to branch 2.
                f.rdbSucursales.Checked = True
                f.btnBuscar.PerformClick()
                Dim fila = f.dgvProyeccionSucursales.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("ID_ARTICULO").Value) = art)
                Assert.Equal("SUCURSAL 2", fila.Cells("SUCURSAL").Value)
                Assert.Equal(3D, CDec(fila.Cells("DISPONIBLE").Value))
                ' One branch, chosen from those that sell tortilla (article 61 in their inventory).
                f.rdbSucursalEspecifica.Checked = True : f.cmbSucursales.SelectedValue = 2
                Assert.Equal("SUCURSAL 2", f.cmbSucursales.Text)
                f.btnBuscar.PerformClick()
                ' Distinct over the branch column must leave only "2", so no other branch's rows
                ' slip into the search.
                Assert.Equal({"2"}, f.dgvProyeccionSucursales.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("ID_SUCURSAL").Value)).Distinct())
            End Sub)
        ' The opening count: the branch's physical count of yesterday.
        Dato("insert into inventariofisico set id_articulo = @0, id_sucursal = 2, fisico = 2, fechaalta = curdate() - interval 1 day, status = 1", art)
        Abrir(Of FormReporteProduccionSucursales)(Function(p) p.tFormReporteProduccionSucursales,
            Sub(f)
                f.cmbSucursal.SelectedValue = 2 : f.txtNombre.Text = "PIERNA J106"
                f.TSGenerar.PerformClick()
                ' Among the four cells, the 5 matches the movement quantity and the 2 matches
                ' yesterday's physical count.
                Assert.Equal({"PIERNA J106", "5", "2", "3"}, {CStr(f.DataGridView1(0, 0).Value), CStr(f.DataGridView1(1, 0).Value), CStr(f.DataGridView1(2, 0).Value), CStr(f.DataGridView1(3, 0).Value)})
            End Sub)
    End Sub

    ''' <summary>In the driver's confirmation: types admin's user and password and accepts; the window it hands on goes to siguiente.</summary>
    Private Shared Sub Confirmar(c As FormRutaConfirma, Optional siguiente As Action(Of Form) = Nothing)
        ' Admin's credentials, the same ones the authorisation test accepts.
        c.txtUsuario.Text = "admin" : c.txtContra.Text = "admin"
        ' The click goes through Responder because accepting may show a message or open the next
        ' window. That window is passed to siguiente.
        Responder(Sub() c.btnAceptar.PerformClick(), DialogResult.Yes, siguiente)
    End Sub

    <Fact>
    Public Sub J119_RutaAsignadaConLaVentaDelDiaYTerminada()
        ' Today's sale of 2 units to branch 26, which must appear among the route row's folios.
        Dim venta = VentaInterna(Articulo("ALITA J119"), 2)
        ' Yesterday's sale left at status 2 is not routed yet: it is listed too, and the route sets it back to 1.
        Dim ayer = Dato("insert into ventainterna set id_sucursal = 16, id_sucursalventa = 26, surtido = 1, status = 2, fechaalta = now() - interval 1 day")
        Dim textos = Abrir(Of FormRuta)(Function(p) p.tFormRuta,
            Sub(f)
                ' Clicking with no branch marked gives the "Seleccione al menos una sucursal"
                ' message, checked as textos(0).
                f.TSInsertar.PerformClick()
                ' Single requires exactly one route row for branch 26, even though several sales
                ' go there.
                Dim fila = f.DataGridRuta.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("ID_SUCURSAL").Value) = 26)
                ' The day's other unrouted sales of the plant to branch 26 (J118's) are listed beside it.
                Assert.Contains(CStr(venta), CStr(fila.Cells("FOLIOALMACEN").Value).Split(","c))
                ' FOLIOALMACEN is a comma-separated list of folios, so it is split before the
                ' membership checks.
                Assert.Contains(CStr(ayer), CStr(fila.Cells("FOLIOALMACEN").Value).Split(","c))
                fila.Cells("ACEPTAR").Value = True
                ' The second click is answered Yes. When the driver's confirmation appears,
                ' Confirmar fills in the credentials and accepts.
                Responder(Sub() f.TSInsertar.PerformClick(), DialogResult.Yes, Sub(c) If TypeOf c Is FormRutaConfirma Then Confirmar(c))
            End Sub)
        Assert.Equal("Seleccione al menos una sucursal", textos(0))
        ' The route is found through the link from today's sale to its route detail.
        Dim ruta = Valor("select rd.id_ruta from rutadetalleventa v join rutadetalle rd using (id_rutadetalle) where v.id_ventainterna = @0", venta)
        ' After acceptance the route must be at status 1 and accepted by user 5.
        Assert.Equal("1", CStr(Valor("select status from ruta where id_usuarioacepta = 5 and id_ruta = @0", ruta)))
        Assert.Equal("1", CStr(Valor("select status from ventainterna where id_sucursal = 16 and id_ventainterna = @0", ayer)))
        ' The return menu opens the confirmation first. Only after it is accepted does
        ' FormRegresoRuta come up and get Terminar clicked.
        Abrir(Of FormRutaConfirma)(Function(p) p.tFormRegresoRuta,
            Sub(c) Confirmar(c, Sub(r)
                                    If TypeOf r Is FormRegresoRuta Then CType(r, FormRegresoRuta).TSTerminar.PerformClick()
                                End Sub))
        ' A finished route is at status 2, the same status that J120 sets up and expects to see as
        ' FINALIZADA.
        Assert.Equal("2", CStr(Valor("select status from ruta where id_ruta = @0", ruta)))
    End Sub

    <Fact>
    Public Sub J124_VentaBuscadaPorTelefonoYCanceladaConSuMotivo()
        Dim venta = VentaCallCenter("CLIENTE J124", "5550124")
        ' A home delivery paid in cash, of a local customer: the detail screen reads the customer from the local tables.
        Dato("update ventatmp set id_tipoventa = 2, id_tipopagoventa = 1 where id_venta = @0", venta)
        ' An incident type of the window that is told at once (criterion 3, INMEDIATO): its mail goes out on the cancellation.
        Dim tipo = Dato("insert into tipo_suceso set clave = 'FormDetallesVentas', id_criterioaceptacion = 3, descripcion = 'CANCELACION J124', status = 1")
        ' Enviados collects the mails sent while the window runs. Message boxes are answered OK.
        Dim correos = Enviados(Sub() Abrir(Of FormBusquedaVentaCallCenter)(Function(p) p.tFormBusquedaVentaCallCenter,
            Sub(f)
                f.TSBuscar.PerformClick()
                ' Searching with no criterion must leave the required-criterion notice in the
                ' label.
                Assert.StartsWith("* INGRESA POR LO MENOS UN CRITERIO", f.lbMensaje.Text)
                f.txtTelefono.Text = "5550124"
                f.TSBuscar.PerformClick()
                ' The result buttons are found by name. Single demands exactly one button named
                ' with the folio followed by "-1".
                Dim boton As Button = f.PanelBotones.Controls.Cast(Of Control).Single(Function(b) b.Name = venta & "-1")
                ' The details window is modal, so Dialogo runs the click and hands the open window
                ' to the action.
                Dialogo(Of FormDetallesVentas)(Sub() boton.PerformClick(),
                    Sub(d)
                        Assert.Equal(CStr(venta), d.txtFolio.Text)
                        Assert.Equal("SUCURSAL 26", d.cmbSucursal.Text)
                        Assert.Equal("5550124", d.txtTelefono.Text)
                        ' Cancelling opens the reason window, where the incident type created
                        ' above is chosen before accepting.
                        Dialogo(Of FormMotivoSucesos)(Sub() d.TSCancelar.PerformClick(), Sub(m)
                                                                                            m.ComboTipoSuceso.SelectedValue = CInt(tipo)
                                                                                            m.btnAceptar.PerformClick()
                                                                                        End Sub)
                    End Sub)
            End Sub, DialogResult.OK))
        ' Exactly one mail with the immediate-incident subject and the cancellation line for this
        ' folio and branch 26.
        Assert.Single(correos, Function(c) c.Contains("Subject: Informacion de sucesos Inmediatos") AndAlso c.Contains(">CANCELACIÓN DE VENTA CON FOLIO EN OFICINA: " & venta & " Y ENVIADO A LA SUCURSAL: SUCURSAL 26</td>"))
        ' The cancelled sale is left at status 0 with its detail text.
        Assert.Equal("0 VENTA PENDIENTE CANCELADA CALL CENTER", CStr(Valor("select concat(status, ' ', detalle) from ventatmp where id_venta = @0", venta)))
        ' The sale's medium relation is switched off as well.
        Assert.Equal("0", CStr(Valor("select status from relacionventas where id_venta = @0", venta)))
        Assert.Contains("CANCELACIÓN DE VENTA CON FOLIO EN OFICINA: " & venta, CStr(Valor("select group_concat(detalles) from sucesos")))
    End Sub

    <Fact>
    Public Sub J124_VentaEnviadaAOtraSucursalSinMoverLasDeOtraVenta()
        Dim venta = VentaCallCenter("CLIENTE J124 ENVIO", "5550224")
        Dim otra = VentaCallCenter("CLIENTE J124 OTRA", "5550225")
        ' Neither is an app order: their details carry the remote id 0.
        Dato("update ventatmpdetalle set id_remoto = 0 where id_venta in (@0, @1)", venta, otra)
        Abrir(Of FormBusquedaVentaCallCenter)(Function(p) p.tFormBusquedaVentaCallCenter,
            Sub(f)
                f.txtTelefono.Text = "5550224"
                f.TSBuscar.PerformClick()
                Dim boton As Button = f.PanelBotones.Controls.Cast(Of Control).Single(Function(b) b.Name = venta & "-1")
                Dialogo(Of FormDetallesVentas)(Sub() boton.PerformClick(),
                    Sub(d)
                        ' Moves the sale to branch 2 and saves. The other sale has to stay as it
                        ' was.
                        d.cmbSucursal.SelectedValue = 2
                        d.TSActualiza.PerformClick()
                    End Sub)
            End Sub, DialogResult.OK)
        ' The sale's destination is now branch 2.
        Assert.Equal("2", CStr(Valor("select id_sucursalenvia from ventatmp where id_venta = @0", venta)))
        ' The other sale's detail still points to branch 1, so the update touched only the details
        ' of the chosen sale.
        Assert.Equal("1", CStr(Valor("select id_ventasucursal from ventatmpdetalle where id_venta = @0", otra)))
    End Sub

    <Fact>
    Public Sub J112_DiasDeSurtidoDelPedidoAutomaticoGuardados()
        Dim textos = Abrir(Of FormSurtidoPedidoAutomatico)(Function(p) p.tFormSurtidoPedidoAutomatico,
            Sub(f)
                ' Cell 0 holds the branch id. Single requires exactly one row for branch 26.
                Dim fila = f.dgvSurtido.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = 26)
                fila.Cells("Lunes").Value = True : fila.Cells("Jueves").Value = True
                f.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal({"Información Guardada Correctamente"}, textos)
        ' Monday and Thursday were marked and Tuesday was not, so the result is "1 0 1".
        Assert.Equal("1 0 1", CStr(Valor("select concat(lunes, ' ', martes, ' ', jueves) from surtido_pedidoautomatico where id_sucursal = 26")))
        ' A selling branch left without a saved row while the others have theirs is listed, and its days are saved.
        Dato("delete from surtido_pedidoautomatico where id_sucursal = 30")
        ' The window is opened again after branch 30's row was deleted, so the list has to be
        ' rebuilt with the missing branch.
        textos = Abrir(Of FormSurtidoPedidoAutomatico)(Function(p) p.tFormSurtidoPedidoAutomatico,
            Sub(f)
                f.dgvSurtido.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = 30).Cells("Martes").Value = True
                f.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal({"Información Guardada Correctamente"}, textos)
        ' Ordered by branch descending: 30 with only Tuesday, then 26 still with Monday and
        ' Thursday.
        Assert.Equal("30:0 1 0 26:1 0 1", CStr(Valor("select group_concat(id_sucursal, ':', concat(lunes, ' ', martes, ' ', jueves) order by id_sucursal desc separator ' ') from surtido_pedidoautomatico where id_sucursal in (26, 30)")))
    End Sub

    <Fact>
    Public Sub J112_AumentoDePedidoFallidoNoDejaNadaGuardado()
        ' Both articles come from an area that the plant supplies and have 10 in stock at branch
        ' 26, so they are listed for that zone.
        Dim uno = ArticuloDePlanta("AUMENTO A J112", 26, 10)
        Dim dos = ArticuloDePlanta("AUMENTO B J112", 26, 10)
        Dim textos = Abrir(Of FormAumentoPedidos)(Function(p) p.tFormAumentoPedidos,
            Sub(f)
                ' Setting SelectedValue from code does not raise SelectionChangeCommitted, so the
                ' handler is invoked directly to load the zone's articles.
                f.ComboTipoArticulo.SelectedValue = 16 : f.comboZona.SelectedValue = 26
                Evento(f.comboZona, "OnSelectionChangeCommitted", EventArgs.Empty)
                f.dtpFecha_Inicio.Value = #3/3/2021# : f.dtpFecha_Fin.Value = #3/3/2021#
                Dim filas = f.dgvArticulos.Rows.Cast(Of DataGridViewRow)
                ' A 10% increase for the first article.
                filas.Single(Function(r) CInt(r.Cells("id_articulo").Value) = uno).Cells("aumento_porcentaje").Value = 10
                ' The second increase left emptied: the save fails after the first detail.
                filas.Single(Function(r) CInt(r.Cells("id_articulo").Value) = dos).Cells("aumento_porcentaje").Value = ""
                ' This save is expected to fail, because the second increase is empty.
                f.TSGuardar.PerformClick()
                ' The retry gives the second article 5%.
                filas.Single(Function(r) CInt(r.Cells("id_articulo").Value) = dos).Cells("aumento_porcentaje").Value = 5
                f.TSGuardar.PerformClick()
            End Sub)
        ' The retry is saved, once, with both details.
        Assert.Equal("Información Guardada Correctamente", textos.Last())
        ' "1 2" means one increase header with two details. A leftover header from the failed save
        ' would make the first count 2.
        Assert.Equal("1 2", CStr(Valor("select concat(count(distinct a.id_aumentopedido), ' ', count(d.id_aumentopedido_detalle)) from aumentopedido a left join aumentopedido_detalle d on d.id_festivo = a.id_aumentopedido where a.id_sucursal = 26 and a.fecha_inicio = '2021-03-03'")))
    End Sub

    <Fact>
    Public Sub J109_PedidoExtraDeSucursalGuardadoYEnElHistorico()
        ' Stock of 10 at branch 2, in a line the plant supplies.
        Dim art = ArticuloDePlanta("BOLSA J109", 2, 10)
        Dim textos = Abrir(Of FormPedidosDeSucursal)(Function(p) p.tFormPedidosDeSucursal,
            Sub(f)
                ' Branch 2 orders from the plant (16). Saving with no articles gives the first
                ' expected message.
                f.cmbSucursal.SelectedValue = 2 : f.cmbPedido.SelectedValue = 16
                f.TSGuardar.PerformClick()
                f.txtArticulo.Text = "BOLSA J109"
                ' Raises the grid's protected OnKeyDown by reflection, the same as Evento does, so
                ' Enter picks the article that was found.
                GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.gridArticulos, {New KeyEventArgs(Keys.Enter)})
                f.txtCantidad.Text = "3"
                f.btnAgregar.PerformClick()
                f.TSGuardar.PerformClick()
            End Sub, DialogResult.OK)
        Assert.Equal("Es necesario agregar artículos al pedido", textos(0))
        Dim pedido = Valor("select id_pedidosucursal from pedidosucursaldetalle where id_articulo = @0", art)
        ' The saved order is expected to be from branch 2 to 16, for 3 units.
        Assert.Equal("2 16 3.0000", CStr(Valor("select concat(p.id_sucursal, ' ', p.id_sucursalpedido, ' ', d.cantidad) from pedidosucursal p join pedidosucursaldetalle d using (id_pedidosucursal) where p.id_pedidosucursal = @0", pedido)))
        Abrir(Of FormHistoricoPedidos)(Function(p) p.tFormHistoricoPedidos,
            Sub(f)
                f.cmbArea.SelectedValue = 2
                f.btnBuscar.PerformClick()
                Dim i = Celdas(f.gridFolios, 0).IndexOf(CStr(pedido))
                ' Columns 2 and 3 show the ordering branch and the supplying plant. Column 6 is
                ' expected to read NO.
                Assert.Equal({"SUCURSAL 2", "PLANTA", "NO"}, {CStr(f.gridFolios(2, i).Value), CStr(f.gridFolios(3, i).Value), CStr(f.gridFolios(6, i).Value)})
            End Sub)
    End Sub

    <Fact>
    Public Sub J122_AltaDeClienteConTelefonoYColoniaElegida()
        ' The city, postal code and colony are created in a chain, so the colony's id and CP can
        ' be checked once it is picked.
        Dim ciudad = Dato("insert into ciudad set ciudad = 'CIUDAD J122'")
        Dim cp = Dato("insert into cp set id_ciudad = @0, id_sucursal = 1, id_sucursalalta = 1, cp = '45122'", ciudad)
        Dim colonia = Dato("insert into colonia set id_cp = @0, id_cpsucursal = 1, id_sucursal = 1, nombre = 'COLONIA J122'", cp)
        Dim textos = Abrir(Of FormAltaClientesAdministrativo)(Function(p) p.tFormAltaClientesAdministrativo,
            Sub(f)
                f.TSInsertar.PerformClick()
                f.txtTelefono.Text = "5550122" : f.txtNombre.Text = "CLIENTE J122" : f.txtCalle.Text = "CALLE UNO" : f.txtNumero.Text = "12"
                ' Only the start of the colony's name is typed. The lookup has to find COLONIA
                ' J122 from "COLONIA J12".
                f.txtColonia.Text = "COLONIA J12"
                GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.DataGridBusquedaProveedor, {New KeyEventArgs(Keys.Enter)})
                ' Picking the colony fills in its id and its postal code, 45122.
                Assert.Equal({CStr(colonia), "45122"}, {f.lblIDColonia.Text, f.txtCP.Text})
                f.TSInsertar.PerformClick()
            End Sub, DialogResult.OK)
        ' The first message shown is the required-field notice.
        Assert.StartsWith("Este campo es requerido", textos(0))
        ' The customer is saved with the typed phone, joined on phone id and branch, and with the
        ' chosen colony.
        Assert.Equal("5550122 " & colonia, CStr(Valor("select concat(t.telefono, ' ', c.id_colonia) from cliente c join telefono t on t.id_telefono = c.id_telefono and t.id_sucursal = c.id_telefonosucursal where c.nombre = 'CLIENTE J122'")))
    End Sub

    <Fact>
    Public Sub J113_AumentoDePedidoDePanGuardadoConSuHistorico()
        Dim textos = Abrir(Of FormAumentoPedidoPan)(Function(p) p.AumentoPedidoPanToolStripMenuItem,
            Sub(f)
                ' A quantity with no branch gives the "Seleccione una sucursal" message checked
                ' below.
                f.txtCantidad.Text = "15"
                f.TSGuardar.PerformClick()
                f.cmbSucursal.SelectedValue = 26 : f.cmbProducto.SelectedItem = "PAN BAGUETTE" : f.txtCantidad.Text = "15"
                f.TSGuardar.PerformClick()
                Dim fila = f.dgvInformacion.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("SUCURSAL").Value) = "SUCURSAL 26")
                ' The saved increase is listed for branch 26 with the product name and the
                ' quantity, shown to four decimals.
                Assert.Equal({"PAN BAGUETTE", "15.0000"}, {CStr(fila.Cells("PRODUCTO").Value), CStr(fila.Cells("AUMENTO").Value)})
                ' A fractional increase is stored as typed, not rounded to a whole number.
                f.cmbSucursal.SelectedValue = 26 : f.cmbProducto.SelectedItem = "TORTILLA" : f.txtCantidad.Text = "2.5"
                f.TSGuardar.PerformClick()
            End Sub)
        ' Article 61 is the tortilla. 2.5 is read back exactly, so it was not rounded.
        Assert.Equal(2.5D, CDec(Valor("select cantidad from aumentopedidopan where id_sucursal = 26 and id_articulo = 61")))
        Assert.Contains("Seleccione una sucursal. Favor de verificar", textos)
        Assert.Equal("1", CStr(Valor("select count(*) from aumentopedidopan_historico where id_sucursal = 26 and id_articulo = 309")))
    End Sub

    <Fact>
    Public Sub J113_PedidoDePanColchonDelSabadoPromediaCuatroSemanasCompletas()
        ' The Saturday 2021-05-15 order averages the four Wednesdays before it, the last one (05-12) included.
        For Each dia In {"2021-04-21", "2021-04-28", "2021-05-05", "2021-05-12"}
            ' Movement type 15 at noon on each of the four days, with 120 units in each detail.
            Dim mov = Dato("insert into inventariomovimiento set id_sucursal = 5, id_tipomovimientoinventario = 15, fechaalta = @0, status = 1", dia & " 12:00:00")
            Dato("insert into inventariomovimientodetalle set id_sucursal = 5, id_inventariomovimiento = @0, id_inventariomovimientosucursal = 5, id_articulo = 217, cantidad = 120, status = 1", mov)
        Next
        Dim fila As String = Nothing
        Abrir(Of FormReportePedidoPan)(Function(p) p.ReportePanColchonToolStripMenuItem,
            Sub(f)
                f.cmbProducto.SelectedItem = "PAN COLCHON" : f.dtpFecha.Value = #5/15/2021#
                f.TSReporte.PerformClick()
                ' Waits until the main window's background worker has finished and the form is
                ' enabled again, so the grid is read only once the report is complete.
                Esperar(Function() Not Ventanas.FormPrincipal.bgwEspera.IsBusy AndAlso f.Enabled)
                Dim r = f.dgvPedido.Rows.Cast(Of DataGridViewRow).Single(Function(x) CStr(x.Cells(0).Value) = "SUCURSAL 5")
                fila = CStr(r.Cells(1).Value) & "|" & CStr(r.Cells(2).Value)
            End Sub)
        ' Four equal quantities of 120 average to 120, the first number of the branch row.
        Assert.Equal("120|20", fila)
    End Sub

    ''' <summary>An article of a line whose area the plant (16) supplies, with stock at that branch; returns its id.</summary>
    Private Shared Function ArticuloDePlanta(nombre As String, sucursal As Integer, existencia As Decimal) As Integer
        ' The inner Dato creates an area supplied by the plant (16). The line is placed in that
        ' area, and the article is then moved to the line.
        Dim linea = Dato("insert into linea set linea = @0, id_area = @1", "LINEA " & nombre, Dato("insert into area set id_sucursalproveedor = 16, area = @0", "AREA " & nombre))
        Dim art = Articulo(nombre, sucursal, existencia)
        Dato("update articulo set id_linea = @0 where id_articulo = @1", linea, art)
        Return art
    End Function

    ''' <summary>A sent order of a branch to the plant (16) for cantidad of the article; extra 1 is an extra order.</summary>
    Private Shared Function Pedido(sucursal As Integer, articulo As Integer, cantidad As Decimal, extra As Integer) As Integer
        ' Each order is already sent (enviado = 1). The extra flag separates extra orders from
        ' regular ones.
        Dim id = Dato("insert into pedidosucursal set id_sucursal = @0, id_sucursalpedido = 16, id_usuario = 5, id_usuariosucursal = 1, enviado = 1, extra = @1, status = 1", sucursal, extra)
        Dato("insert into pedidosucursaldetalle set id_pedidosucursal = @0, id_pedidosucursalsucursal = @1, id_sucursal = @1, id_articulo = @2, cantidad = @3, rango = 1, total = @3, enviado = 1, status = 1", id, sucursal, articulo, cantidad)
        Return id
    End Function

    <Fact>
    Public Sub J110_ConcentradosDePedidosExtrasYDeAreasConSuReporte()
        Dim art = ArticuloDePlanta("HUEVO J110", 16, 50)
        ' Branch 5 makes an extra order of 4, and branch 20 a regular one of 6.
        Pedido(5, art, 4, 1) : Pedido(20, art, 6, 0)
        Abrir(Of FormConcentradoExtras)(Function(p) p.tFormConcentradoExtras,
            Sub(f)
                f.ComboConcentrado.SelectedValue = 16
                f.TSGenerar.PerformClick()
                Dim fila = f.DataGridConcentradoPedidos.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ARTICULO").Value) = "HUEVO J110")
                ' 4 in SUCMO and 4 in TOTAL: the regular 6 from branch 20 is not part of the
                ' extras concentrate.
                Assert.Equal({4D, 4D}, {CDec(fila.Cells("SUCMO").Value), CDec(fila.Cells("TOTAL").Value)})
                ' Saving opens the report as a modal dialog, and its viewer text must contain the
                ' article.
                Dialogo(Of FormReporte)(Sub() f.TSGuardar.PerformClick(), Sub(r) Assert.Contains("HUEVO J110", r.CrystalReportViewer1.Text))
            End Sub)
        ' The plant's other articles, without orders, are taken off the grid around it.
        Abrir(Of FormConcentradoPedidoAreas)(Function(p) p.tFormConcentradoPedidoAreas,
            Sub(f)
                f.cmbArea.SelectedValue = 16
                f.TSGenerar.PerformClick()
                Dim fila = f.DataGridConcentradoPedidos.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("articulo").Value) = "HUEVO J110")
                ' The regular order of 6 appears in branch 20's column of the areas concentrate.
                Assert.Equal("6", CStr(fila.Cells("SUC20").Value))
            End Sub)
    End Sub

    <Fact>
    Public Sub J110_ConcentradoDeAreasSinOtraAreaQueLeHagaPedidos()
        ArticuloDePlanta("HARINA J110", 16, 5)
        ' While the plant is the only area, no area can order from it.
        Dim areas = CStr(Valor("select group_concat(id_sucursal) from sucursal where venta = 0 and id_sucursal <> 16"))
        Dato("update sucursal set venta = 1 where find_in_set(id_sucursal, @0)", areas)
        Dim textos As List(Of String)
        Try
            textos = Abrir(Of FormConcentradoPedidoAreas)(Function(p) p.tFormConcentradoPedidoAreas,
                Sub(f)
                    f.cmbArea.SelectedValue = 16
                    f.TSGenerar.PerformClick()
                    ' With no area left to order from the plant, the grid has to stay empty and no
                    ' message may be shown.
                    Assert.Equal(0, f.DataGridConcentradoPedidos.Rows.Count)
                End Sub)
        Finally
            Dato("update sucursal set venta = 0 where find_in_set(id_sucursal, @0)", areas)
        End Try
        Assert.Empty(textos)
    End Sub

    <Fact>
    Public Sub J123_TarjetaDeCortesiaDadaDeAltaYEnElReporteDePuntos()
        Dim numero As String = Nothing
        Dim textos = Abrir(Of FormAltaTarjetaCortesia)(Function(p) p.tFormAltaTarjetaCortesia,
            Sub(f)
                f.TSInsertar.PerformClick()
                ' The card number is read from the box after the first insert click, so the
                ' queries can find the saved card by it.
                f.txtNombre.Text = "CLIENTE" : f.txtApellido.Text = "J123" : numero = f.txtNumero.Text
                f.TSInsertar.PerformClick()
            End Sub, DialogResult.OK)
        ' The first message shown is the required-field notice.
        Assert.StartsWith("Este campo es requerido", textos(0))
        Dim tarjeta = Valor("select t.id_tarjetapuntos from tarjetapuntos t join cliente c on c.id_cliente = t.id_cliente where t.clave = '1' and c.apellido = 'J123' and t.numero = @0", numero)
        ' A movement of 12 points on sale 77, which the report is expected to show as generated
        ' points and folio.
        Dato("insert into tarjetapuntosmovimiento set id_sucursal = 1, id_tarjetapuntos = @0, id_tarjetapuntossucursal = 1, id_venta = 77, puntosgenerados = 12", tarjeta)
        textos = Abrir(Of FormReporteTarjetaPuntos)(Function(p) p.tFormReporteTarjetaPuntos,
            Sub(f)
                Dim fila = f.DataGridReporteTarjeta.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("tarjeta").Value) = numero)
                Assert.Equal({"CLIENTE J123", "12.0000", "77"}, {CStr(fila.Cells("cliente").Value), CStr(fila.Cells("generados").Value), CStr(fila.Cells("folio").Value)})
                ' The card's cell is made current before clicking Eliminar, so the cancellation
                ' applies to this card. Its message is the last one in textos.
                f.DataGridReporteTarjeta.CurrentCell = fila.Cells("tarjeta")
                f.TSEliminar.PerformClick()
                ' A letter typed into the per-day count box is dropped, so the day filter runs on the digit.
                For Each k In "x2"
                    Dim tecla As New KeyPressEventArgs(k)
                    Evento(f.txtNumMovDia, "OnKeyPress", tecla)
                    ' The key-press handler clears the KeyChar of a key it rejects. Only keys left
                    ' non-zero are appended, so "x2" leaves "2".
                    If tecla.KeyChar <> ChrW(0) Then f.txtNumMovDia.AppendText(tecla.KeyChar)
                Next
                f.CheckNumMovDia.Checked = True
                Assert.Equal("2", f.txtNumMovDia.Text)
            End Sub, DialogResult.OK)
        ' Baja Tarjeta cancels the chosen card.
        Assert.Contains("la tarjeta '" & numero & "' del cliente 'CLIENTE J123'", textos.Last())
        Assert.Equal("0", Valor("select status from tarjetapuntos where id_tarjetapuntos = @0", tarjeta))
        ' Two cards of one id, issued at branches 1 and 2 to two customers of one id: the summary keeps each card with its own customer and points.
        Dim cli = Dato("insert into cliente set id_sucursal = 1, nombre = 'UNO', apellido = 'J123'")
        Dato("insert into cliente set id_cliente = @0, id_sucursal = 2, nombre = 'DOS', apellido = 'J123'", cli)
        Dim id = Dato("insert into tarjetapuntos set id_sucursal = 1, id_cliente = @0, id_clientesucursal = 1, numero = 'J123-1'", cli)
        ' The second card also reuses the first card's id, at branch 2 with customer branch 2. It
        ' gets 7 points, against 5 for the card at branch 1.
        Dato("insert into tarjetapuntos set id_tarjetapuntos = @0, id_sucursal = 2, id_cliente = @1, id_clientesucursal = 2, numero = 'J123-2'", id, cli)
        Dato("insert into tarjetapuntosmovimiento set id_sucursal = 1, id_tarjetapuntos = @0, id_tarjetapuntossucursal = 1, puntosgenerados = 5", id)
        Dato("insert into tarjetapuntosmovimiento set id_sucursal = 2, id_tarjetapuntos = @0, id_tarjetapuntossucursal = 2, puntosgenerados = 7", id)
        Abrir(Of FormReporteTarjetaPuntos)(Function(p) p.tFormReporteTarjetaPuntos,
            Sub(f)
                f.CheckResumido.Checked = True
                Dim filas = f.DataGridReporteTarjeta.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", {"tarjeta", "cliente", "generados"}.Select(Function(c) Convert.ToString(r.Cells(c).Value))))
                ' Only the J123- rows are kept and sorted. Each card must show its own customer
                ' and points, not the other branch's.
                Assert.Equal({"J123-1 UNO J123 5.0000", "J123-2 DOS J123 7.0000"}, filas.Where(Function(t) t.StartsWith("J123-")).OrderBy(Function(t) t))
            End Sub)
    End Sub

    <Fact>
    Public Sub J117_VentaPorProcesosDeUnAreaAOtra()
        ' Stock of 10 at branch 20, the branch that sells to area 21.
        Dim art = Articulo("MOLLEJA J117", 20, 10)
        Dim textos = Abrir(Of FormElegirArea)(Function(p) p.tFormElegirArea,
            Sub(e)
                ' Branch 20 sells to area 21. Accepting opens the process-sales window as a modal
                ' dialog.
                e.ComboSucursal.SelectedValue = 20 : e.ComboArea.SelectedValue = 21
                Dialogo(Of FormVentasProcesos)(Sub() e.btnAceptar.PerformClick(),
                    Sub(v)
                        v.txtNombreArticulo.Text = "MOLLEJA J117"
                        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v.DataGridBusquedaCodigo, {New KeyEventArgs(Keys.Enter)})
                        v.txtCantidad.Text = "2"
                        v.btnAgregar.PerformClick()
                        v.TSGuardar.PerformClick()
                    End Sub)
            End Sub, DialogResult.OK)
        ' The internal sale is saved from branch 20 to area 21 with 2 units.
        Assert.Equal("21 2.0000", CStr(Valor("select concat(v.id_sucursalventa, ' ', d.cantidad) from ventainterna v join ventainternadetalle d on d.id_ventainterna = v.id_ventainterna and d.id_ventainternasucursal = v.id_sucursal where v.id_sucursal = 20 and d.id_articulo = @0", art)))
    End Sub

End Class
