Imports DevComponents.DotNetBar.SuperGrid

''' <summary>
''' The windows built on the DotNetBar replacement: the lot traceability grid, the forecast calendar (J107)
''' and the treasury cash box with its spinner (J068), each opened from its menu item.
''' </summary>
Public Class DotNetBarTests

    ''' <summary>Clicks the main menu item as the user does; the modal window it opens goes to ventana, then closes.</summary>
    Private Shared Function Menu(item As Func(Of ToolStripItem), ventana As Action(Of Form), Optional sucursal As Integer = 1) As List(Of String)
        ' Resets the shared session values (user, profile, branches, names, date) on every call,
        ' so each window opens under the same sign-in whatever an earlier test left behind; only
        ' the branch varies, 1 unless the caller passes another, as the cut of the J068 test does
        ' with branch 2.
        IDUsuario = 5 : IDUsuarioSucursal = 1 : IDPerfil = 5 : IDSucursal = sucursal
        Usuario = "admin" : Nombre = "ADMINISTRADOR" : NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Today
        ' item is a function rather than the menu item itself, so the item is looked up only when
        ' the click runs inside Abrir. Yes is the answer Abrir is given for the boxes, and the
        ' list it returns is what the tests search for message texts.
        Return Abrir(Of Form)(Sub() item().PerformClick(), ventana, DialogResult.Yes)
    End Function

    ''' <summary>
    ''' Seeds one lot holding two codes of one article, with three movement lines over two branches,
    ''' and expects a three-level tree: one lot row, one article row under it, three code rows under
    ''' that.
    ''' </summary>
    <Fact>
    Public Sub Trazabilidad_UnLoteConSusArticulosYLosMovimientosDeSusCodigos()
        ' Family, article and lot are chained by the shared id 95001. The lot's num_lote is the
        ' text the window is searched by below.
        Dato("insert into familia (id_familia, familia, status) values (95001, 'POLLO TRAZA', 1)")
        Dato("insert into articulo (id_articulo, nombre, id_familia, status) values (95001, 'PECHUGA TRAZA', 95001, 1)")
        Dato("insert into lote (id_lote, num_lote, status) values (95001, 'L-95001', 1)")
        ' Two barcodes of the same article and the same lot, so the code level of the grid has two
        ' distinct codes under a single article row.
        Dato("insert into codigobarra (id_codigobarra, id_articulo, id_lote, codigo, status) values (95001, 95001, 95001, 'C-95001', 1), (95002, 95001, 95001, 'C-95002', 1)")
        ' Movement 95001 belongs to branch 1 and movement 95002 to branch 5. The detail lines
        ' below name their movement by both id and branch.
        Dato("insert into inventariomovimiento (id_inventariomovimiento, id_sucursal, id_sucursalreferencia, id_tipomovimientoinventario, tabla, status) values (95001, 1, 5, 1, 'TRASPASO', 1), (95002, 5, null, 15, 'VENTA', 1)")
        ' C-95001 appears twice, 2 at branch 1 and 1.5 at branch 5, and C-95002 once, 3 at branch
        ' 1. All three lines point at lot 95001, so they meet under one lot row and one article
        ' row, and the expected strings pair each quantity with its branch name.
        Dato("insert into inventariomovimientodetalle (id_inventariomovimientodetalle, id_sucursal, id_inventariomovimiento, id_inventariomovimientosucursal, id_articulo, cantidad, id_codigobarra, id_lote, status) values " &
             "(95001, 1, 95001, 1, 95001, 2, 95001, 95001, 1), (95002, 5, 95002, 5, 95001, 1.5, 95001, 95001, 1), (95003, 1, 95001, 1, 95001, 3, 95002, 95001, 1)")
        ' giro records whether the spinner was running right after Generar was clicked. It is
        ' asserted only once the window has closed.
        Dim giro = False
        Menu(Function() Ventanas.FormPrincipal.SeguimientoDeCódigosToolStripMenuItem,
             Sub(f)
                 ' Implicit cast of the opened window to its concrete type; it throws if the menu
                 ' item opened some other form.
                 Dim d As SuperGridDemo.DemoMasterDetail = f
                 ' Lot mode: both the visible lot text and the hidden id label are filled
                 ' directly, standing in for the lookup the user would run.
                 d.rbLote.Checked = True
                 d.txtLote.Text = "L-95001" : d.lblID_lote.Text = "95001"
                 ' Generar leaves the spinner running when it returns. Esperar then polls until
                 ' the spinner has stopped and the Excel button is visible, and the test takes
                 ' that as the point where the grid is filled.
                 d.TSGenerar.PerformClick()
                 giro = d.CircularProgress.IsRunning
                 Esperar(Function() Not d.CircularProgress.IsRunning AndAlso d.TSExcel.Visible)
                 ' Single throws unless the form holds exactly one SuperGrid.
                 Dim grid = d.Controls.OfType(Of SuperGridControl)().Single()
                 ' Each level of the master-detail grid is a row whose Rows holds one nested
                 ' GridPanel, and that panel's Rows holds the next level: lot, panel, article,
                 ' panel, codes. Each Single also asserts exactly one lot and one article.
                 Dim lote = CType(grid.PrimaryGrid.Rows.Single(), GridRow)
                 Dim articulo = CType(CType(lote.Rows.Single(), GridPanel).Rows.Single(), GridRow)
                 Dim codigos = CType(articulo.Rows.Single(), GridPanel).Rows.Cast(Of GridRow)()
                 Assert.Equal({"L-95001", "PECHUGA TRAZA"}, {lote(1).Value, articulo(2).Value})
                 ' Each code row becomes "code branch quantity" from cells 2, 3 and 6, sorted so
                 ' the grid's order does not matter. Detail 95002, for example, gives "C-95001
                 ' SUCURSAL 5 1.5000": branch 5 is shown by its name and the quantity with four
                 ' decimals.
                 Assert.Equal({"C-95001 PEDIDO NACIONAL 2.0000", "C-95001 SUCURSAL 5 1.5000", "C-95002 PEDIDO NACIONAL 3.0000"},
                              codigos.Select(Function(r) r(2).Value & " " & r(3).Value & " " & r(6).Value).OrderBy(Function(s) s).ToArray())
                 ' As the user sees it: each row a line of the tree, the detail rows nested under their row.
                 Dim nodos As New List(Of String)
                 ' The lambda is declared with its type before it is assigned so that it can call
                 ' itself. It walks depth first, adding each node's text before its children's.
                 Dim recorrer As Action(Of TreeNodeCollection) = Sub(ns)
                                                                     For Each n As TreeNode In ns : nodos.Add(n.Text) : recorrer(n.Nodes) : Next
                                                                 End Sub
                 ' The grid also hosts exactly one TreeView mirroring its rows, with each node's
                 ' fields joined by " | ".
                 recorrer(grid.Controls.OfType(Of TreeView)().Single().Nodes)
                 Assert.Contains(nodos, Function(t) t.StartsWith("95001 | L-95001"))
                 Assert.Contains(nodos, Function(t) t.Contains("C-95002 | PEDIDO NACIONAL") AndAlso t.Contains("3.0000"))
             End Sub)
        ' Shows that Generar returned while the spinner was still running, i.e. the grid is filled
        ' after the click completes.
        Assert.True(giro)
    End Sub

    <Fact>
    Public Sub J068_CajaDeTesoreriaAbiertaConEntradaYSalidaYCortada()
        ' One box is open at a time (the menu's gate): boxes that other tests leave open are closed first.
        Dato("update tesoreriacaja set corte = 1 where corte = 0")
        ' The from dual where not exists insert adds account 95068 only when no active principal
        ' account exists, so repeated runs never add a second one.
        Dato("insert into tesoreriacuenta (id_tesoreriacuenta, cuenta, descripcion, principal, status) select 95068, 'TESORERIA', 'TESORERIA', 1, 1 from dual where not exists (select 1 from tesoreriacuenta where principal = 1 and status = 1)")
        ' banco is whichever active principal account comes first, the seeded one or one already
        ' present; limit 1 settles the case of several.
        Dim banco = CInt(Valor("select id_tesoreriacuenta from tesoreriacuenta where principal = 1 and status = 1 limit 1"))
        ' The same guard for an open (corte 0) balance of that account; @0 appears twice and binds
        ' the same value both times.
        Dato("insert into tesoreriasaldo (id_sucursal, id_tesoreriacuenta, importe, corte, status) select 1, @0, 0, 0, 1 from dual where not exists (select 1 from tesoreriasaldo where id_tesoreriacuenta = @0 and corte = 0 and status = 1)", banco)
        ' Reused with banco for the principal account's open balance, and with 1 for the open
        ' balance of account id 1, which the box opening fills.
        Dim saldo = "select importe from tesoreriasaldo where corte = 0 and status = 1 and id_tesoreriacuenta = @0"
        ' antes is read before anything runs, so the final check works by difference: the
        ' principal balance must grow by exactly the 1150 cut. dia, 95 days back, dates the box
        ' and the shortages and picks out the box row in the last assertion.
        Dim antes = CDec(Valor(saldo, banco)), dia = Today.AddDays(-95), giro = False
        ' Samples the spinner when the form is first shown. Inside ventana the test waits for the
        ' spinner to stop, so this handler is the only place that can see it running.
        Dim alMostrar As EventHandler = Sub(o, e) giro = Ventanas.FormTesoreriaCaja.CircularProgress.IsRunning
        ' Attached on the program's side before the click. It fires only if the menu shows this
        ' same FormTesoreriaCaja instance.
        EnPrograma(Sub() AddHandler Ventanas.FormTesoreriaCaja.Shown, alMostrar)
        Dim textos = Menu(Function() Ventanas.FormPrincipal.tFormTesoreriaCaja,
                          Sub(f)
                              Dim c As FormTesoreriaCaja = f
                              ' Detached on first use so the closure does not stay on the form for
                              ' later openings.
                              RemoveHandler c.Shown, alMostrar
                              ' Waits until loading is over, meaning Aceptar is enabled and the
                              ' spinner has stopped, before the date and amount are typed.
                              Esperar(Function() c.TSAceptar.Enabled AndAlso Not c.CircularProgress.IsRunning)
                              c.date1.Value = dia : c.txtCantidad.Text = "1000"
                              c.TSAceptar.PerformClick()
                          End Sub)
        Assert.True(giro)
        Assert.Contains("SE INICIÓ CAJA CORRECTAMENTE.", textos)
        ' Opening the box with 1000 puts exactly 1000 in the open balance of account 1.
        Assert.Equal(1000D, CDec(Valor(saldo, 1)))
        ' Two movements, each saved by its own Guardar click. Against the later total of 1150
        ' (1000 + 200 − 50), type 2 with 200 counts in and type 1 with 50 counts out.
        Menu(Function() Ventanas.FormPrincipal.tFormTesoreriaMovimientosCaja,
             Sub(f)
                 Dim m As FormTesoreriaMovimientosCaja = f
                 m.cmbTipoMovimiento.SelectedValue = 2 : m.txtImporte.Text = "200" : m.txtDetalle.Text = "fondo"
                 m.TSGuardar.PerformClick()
                 m.cmbTipoMovimiento.SelectedValue = 1 : m.txtImporte.Text = "50" : m.txtDetalle.Text = "pago"
                 m.TSGuardar.PerformClick()
             End Sub)
        ' Seen from branch 2, its own shortage (50) and both its surpluses (10 and 20) enter the total.
        Dato("insert into faltante (id_sucursal, id_sucursalfaltante, fechafaltante, cantidad, cobrado, sobrante, status) values (2, 2, @0, 50, 0, 0, 1), (2, 2, @0, 10, 0, 1, 1), (2, 2, @0, 20, 0, 1, 1)", dia)
        ' Opened as branch 2 and closed without saving. The total there is 1150 − 50 + 10 + 20 =
        ' 1130.
        Menu(Function() Ventanas.FormPrincipal.tFormTesoreriaCorteCaja, Sub(f) Assert.Equal(1130D, CDec(CType(f, FormTesoreriaCorteCaja).txtTotal.Text)), 2)
        ' Back at branch 1 (the default), the branch-2 shortage rows do not count, so the total is
        ' the plain 1150, and this cut is saved.
        textos = Menu(Function() Ventanas.FormPrincipal.tFormTesoreriaCorteCaja,
                      Sub(f)
                          Dim c As FormTesoreriaCorteCaja = f
                          Assert.Equal(1150D, CDec(c.txtTotal.Text))
                          c.CmbCuenta.SelectedValue = banco : c.txtdetalle.Text = "corte j068"
                          c.TSGuardar.PerformClick()
                      End Sub)
        Assert.Contains("Se realizó correctamente el corte.", textos)
        ' The cut moves the 1150 into the principal account and leaves account 1's open balance at
        ' 0.
        Assert.Equal(antes + 1150D, CDec(Valor(saldo, banco)))
        Assert.Equal(0D, CDec(Valor(saldo, 1)))
        ' The box of dia is marked cut with 1150. The date is passed as a yyyy-MM-dd string to
        ' compare with date(fechacaja).
        Assert.Equal("1 1150.0000", Valor("select concat(corte, ' ', importe) from tesoreriacaja where date(fechacaja) = @0", dia.ToString("yyyy-MM-dd")))
    End Sub

    <Fact>
    Public Sub J107_CalendarioDePronosticoMuestraVentasYGuardaDiasDeMuestra()
        ' primero is the first of this month, so the seeded sale falls in the month the calendar
        ' shows when it opens. pronostico, 95 days ahead, is the forecast day that sample days are
        ' saved for.
        Dim primero = New Date(Today.Year, Today.Month, 1), pronostico = Today.AddDays(95)
        Dato("insert into articulo (id_articulo, nombre, mostrarpantalla, status) values (95107, 'ALITA PRONOSTICO', 1, 1)")
        ' A type-15 movement at branch 2 at noon of primero, with the 12 units on the detail line
        ' below.
        Dato("insert into inventariomovimiento (id_inventariomovimiento, id_sucursal, id_tipomovimientoinventario, fechaalta, status) values (95107, 2, 15, @0, 1)", primero.AddHours(12))
        Dato("insert into inventariomovimientodetalle (id_inventariomovimientodetalle, id_sucursal, id_inventariomovimiento, id_inventariomovimientosucursal, id_articulo, cantidad, status) values (95107, 2, 95107, 2, 95107, 12, 1)")
        Dim textos = Menu(Function() Ventanas.FormPrincipal.tFormCalendarioProyeccion,
                          Sub(f)
                              Dim c As FormCalendarioProyeccion = f
                              Dim citas = c.CalendarView1.CalendarModel.Appointments
                              Dim dias = Date.DaysInMonth(primero.Year, primero.Month)
                              ' Two appointments for each day of the shown month, Guardar and
                              ' Detalles.
                              Assert.Equal(2 * dias, citas.Count)
                              Assert.Equal({"7", "0"}, {c.lblTotal.Text, c.lblSeleccionado.Text})
                              c.dtpFecha.Value = pronostico
                              ' A click on a day's appointment: Guardar is drawn first in the day, Detalles below it.
                              Dim clic = Sub(asunto As String, dia As Date)
                                             ' i is the day's cell index in a 7-column grid that
                                             ' starts at the Sunday on or before primero. If the
                                             ' 1st is a Wednesday (DayOfWeek 3), the grid starts 3
                                             ' days earlier and the 1st sits at i = 3: column 3,
                                             ' row 0. lh is one appointment line, font height plus
                                             ' 4.
                                             Dim v = c.CalendarView1, i = (dia - primero.AddDays(-CInt(primero.DayOfWeek))).Days, lh = v.Font.Height + 4
                                             ' Column width and row height from the client area,
                                             ' less 1 px of width and a 21 px header, with the
                                             ' month laid out as six week rows.
                                             Dim w = (v.ClientSize.Width - 1) \ 7, h = (v.ClientSize.Height - 21) \ 6
                                             ' Point: 5 px into column i mod 7. Vertically, 20 px
                                             ' past the top, then row i \ 7, then one line for
                                             ' Guardar or two for Detalles, plus 3 px. Evento
                                             ' raises OnMouseClick with this point, so the
                                             ' calendar's own hit-test chooses the appointment.
                                             Evento(v, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, (i Mod 7) * w + 5, 20 + (i \ 7) * h + lh * If(asunto = "Guardar", 1, 2) + 3, 0))
                                         End Sub
                              ' Picking the first day's Detalles shows that day's sales; its Guardar takes the day as a sample.
                              clic("Detalles", primero)
                              Assert.True(c.PanelPendiente.Visible)
                              ' Row 0 of the pending grid holds the seeded article and its 12
                              ' units sold that day.
                              Assert.Equal({"ALITA PRONOSTICO", "12.0000"}, {c.gridPendientes(0, 0).Value, CStr(c.gridPendientes(1, 0).Value)})
                              clic("Guardar", primero)
                              Assert.Equal("1", c.lblSeleccionado.Text)
                              ' Moving to the next forecast day shows 0 selected: the saved sample
                              ' belongs to pronostico only.
                              c.dtpFecha.Value = pronostico.AddDays(1)
                              ' Another day's Detalles, clicked after, saves no day for the new forecast date.
                              clic("Detalles", primero.AddDays(1))
                              Assert.Equal("0", c.lblSeleccionado.Text)
                              c.dtpFecha.Value = pronostico
                              ' Returning to pronostico shows its saved day again, so the count is
                              ' kept per forecast date.
                              Assert.Equal("1", c.lblSeleccionado.Text)
                              ' The navigator's next month adds that month's days.
                              c.DateNavigator1.Controls.OfType(Of Button)().Single(Function(b) b.Text = ">").PerformClick()
                              ' The next month's appointments are added to the model, not swapped
                              ' in, so the count covers both months.
                              Assert.Equal(2 * (dias + Date.DaysInMonth(primero.AddMonths(1).Year, primero.AddMonths(1).Month)), citas.Count)
                          End Sub)
        ' Each collected text is cut at its first line feed and trimmed. Exactly these two boxes
        ' appeared during the whole window session, in this order.
        Assert.Equal({"Es necesario completar el número de dias para el pronostico para poder cambiar el dia", "AÚN NO SE COMPLETA LA SELECCIÓN."}, textos.Select(Function(t) t.Split(ControlChars.Lf)(0).Trim()).ToArray())
        ' One dias_pronostico row ties branch 2, the forecast day and the sample day. The count of
        ' 1 also shows that the Detalles clicks saved nothing.
        Assert.Equal(1, CInt(Valor("select count(*) from dias_pronostico where id_sucursal = 2 and diapronostico = @0 and diasincluye = @1", pronostico.ToString("yyyy-MM-dd"), primero.ToString("yyyy-MM-dd"))))
        ' The projection of the article over that day: branch 2 sold 12, split 30/50/20 %, saved for the forecast day.
        Responder(Sub()
                      Ventanas.FormPrincipal.tFormProyeccionArticulos.PerformClick()
                      Dim p = Ventanas.FormProyeccionArticulos
                      p.txtArticulo.Text = "ALITA PRONOSTICO" : p.lbIDArticulo.Text = "95107"
                      p.fecha1.Value = primero : p.fecha2.Value = primero
                      p.TSReporte.PerformClick()
                      ' Single fails if branch 2 has no row or several. The expected values are
                      ' whole numbers: 30 % of 12 is 3.6, shown as 4, and 20 % is 2.4, shown as 2.
                      Dim fila = p.gridProyeccion.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("sucursal").Value) = "SUCURSAL 2")
                      Assert.Equal({12D, 4D, 6D, 2D}, {"proyeccion", "porcentaje30", "porcentaje50", "porcentaje20"}.Select(Function(c) CDec(fila.Cells(c).Value)).ToArray())
                      p.fechaProyeccion.Value = pronostico
                      p.TSGuardar.PerformClick()
                      p.Close()
                  End Sub, DialogResult.Yes)
        ' The saved projection holds the same four figures for the forecast day.
        Assert.Equal("12.0000 4.0000 6.0000 2.0000", Valor("select concat(proyeccion, ' ', p30, ' ', p50, ' ', p20) from proyeccionsucursal where id_articulo = 95107 and id_sucursal = 2 and date(fechaproyeccion) = @0", pronostico.ToString("yyyy-MM-dd")))
        ' Sundays only, from a Wednesday in January to a Saturday in March: those two months hold no Sunday, so the
        ' 20 units sold on two of February's 4 Sundays project 5 (the report run twice, as a user runs it again).
        Dim domingos = Dato("insert into articulo set nombre = 'ALITA DOMINGOS', status = 1"), proyectado As Object = Nothing
        ' 3 and 10 February 2019 are Sundays, 10 units each.
        For Each dia In {"2019-02-03 12:00:00", "2019-02-10 12:00:00"}
            Dim mov = Dato("insert into inventariomovimiento set id_sucursal = 2, id_tipomovimientoinventario = 15, fechaalta = @0, status = 1", dia)
            Dato("insert into inventariomovimientodetalle set id_sucursal = 2, id_inventariomovimiento = @0, id_inventariomovimientosucursal = 2, id_articulo = @1, cantidad = 10, status = 1", mov, domingos)
        Next
        Responder(Sub()
                      Ventanas.FormPrincipal.tFormProyeccionArticulos.PerformClick()
                      Dim p = Ventanas.FormProyeccionArticulos
                      p.txtArticulo.Text = "ALITA DOMINGOS" : p.lbIDArticulo.Text = CStr(domingos)
                      ' The branch filter is 2, and only DOMINGO is selected in the day list.
                      p.cmbSucursal.SelectedValue = 2 : p.ListBox1.SetSelected(p.ListBox1.FindStringExact("DOMINGO"), True)
                      ' VB date literals are month/day: 30 January to 2 March 2019.
                      p.fecha1.Value = #1/30/2019# : p.fecha2.Value = #3/2/2019#
                      p.TSReporte.PerformClick()
                      ' Because of the Single below, the second run must leave one branch-2 row,
                      ' not add a second.
                      p.TSReporte.PerformClick()
                      proyectado = p.gridProyeccion.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("sucursal").Value) = "SUCURSAL 2").Cells("proyeccion").Value
                      p.Close()
                  End Sub)
        Assert.Equal(5D, CDec(proyectado))
        ' The forecast report a week later compares with that day: branch 2's tab shows its sale and the article.
        Dato("insert into venta (id_venta, id_sucursal, id_tipoventa, pagototal, fechaalta, status) values (95107, 2, 1, 150, @0, 1)", primero.AddHours(12))
        Dato("insert into tiempo (id_tiempo, id_venta, id_ventasucursal, id_usuariorepartidor, status) values (95107, 95107, 2, 5, 1)")
        Dato("insert into filtroarticulos (id_filtroarticulo, id_articulo, id_tiporeporte, status) values (95107, 95107, 2, 1)")
        Menu(Function() Ventanas.FormPrincipal.tFormPronosticoVentas,
             Sub(f)
                 Dim r As FormReportePronosticoVentas = f
                 r.cmbZona.SelectedValue = 1 : r.dtpFecha.Value = primero.AddDays(7)
                 r.TSGenerar.PerformClick()
                 ' Each row of branch 2's tab becomes an array of strings. Appending "" turns a
                 ' Nothing cell into an empty string.
                 Dim filas = r.tbReporte.TabPages("SUCURSAL 2").Controls.OfType(Of DataGridView)().Single().Rows.Cast(Of DataGridViewRow)() _
                     .Select(Function(x) x.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value & "")).ToArray()).ToList()
                 ' The VENTAS row shows the 150 sale as currency.
                 Assert.Equal("$150.00", filas.First(Function(x) x(0) = "VENTAS")(1))
                 Dim alita = filas.First(Function(x) x(0) = "ALITA PRONOSTICO")
                 ' The article row shows 12.00 in cells 1 and 5. The row whose cell 1 is CANTIDAD
                 ' shows the band 12:00 - 13:00 in cell 5, the hour of the noon sale.
                 Assert.Equal({"12.00", "12:00 - 13:00", "12.00"}, {alita(1), filas.First(Function(x) x(1) = "CANTIDAD")(5), alita(5)})
             End Sub)
    End Sub

End Class
