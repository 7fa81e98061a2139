''' <summary>
''' Call centre, special orders and events (J127-J136): each job through its window, on rows the test
''' writes first.
''' </summary>
Public Class CallCenterTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this resets the shared session values before
    ''' every test: branch 1, server 1, user 5 at user-branch 1. The colony-less J133 test sets
    ''' IDUsuarioSucursal to 3, and this reset keeps that change out of the next test.
    ''' </summary>
    Public Sub New()
        IDSucursal = 1 : NombreSucursal = "PEDIDO NACIONAL" : Servidor = 1 : IDUsuario = 5 : IDUsuarioSucursal = 1
    End Sub

    <Fact>
    Public Sub J127_ConfiguracionCallCenter_GuardaColoresYTiempos()
        ' Holds the ARGB value the route button shows once its colour dialog is answered, so the
        ' saved colour is compared with what the dialog produced and not with a fixed number.
        Dim color As Integer
        Responder(Sub()
                      Dim f As New FormCallCenterConfiguracion
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      f.txt1.Text = "15" : f.txtTimer.Text = "5000"
                      ' btnRuta opens a dialog; the callback given to Responder sets its
                      ' DialogResult to OK, and the button's BackColor is read afterwards as the
                      ' chosen colour.
                      f.btnRuta.PerformClick()
                      color = f.btnRuta.BackColor.ToArgb()
                      f.TSGuardar.PerformClick()
                      f.Close()
                  End Sub, DialogResult.OK, Sub(d) d.DialogResult = DialogResult.OK)
        ' Reads the newest active callcenter row. columna1 comes back with four decimals, so the
        ' typed "15" is expected as "15.0000", followed by the timer and the ARGB integer captured
        ' above.
        Assert.Equal("15.0000|5000|" & color, Valor("select concat(columna1, '|', timer, '|', color_ruta) from callcenter where status = 1 order by idcallcenter desc limit 1"))
    End Sub

    <Fact>
    Public Sub J128_Queja_SeRegistraSeFinalizaYSeReporta()
        ' fechaHora is set to today before any window opens. The complaint report below keeps its
        ' default dates and must still list the complaint saved here.
        fechaHora = Today
        ' Declared outside the lambdas because the same window stays open across several Responder
        ' calls: save, search and finalise.
        Dim f As FormAltaQuejas = Nothing
        Dim textos = Responder(Sub()
                                   f = New FormAltaQuejas
                                   f.Show() : System.Windows.Forms.Application.DoEvents()
                                   ' Save is clicked on the empty form first. The only message
                                   ' expected from this block is the missing-name warning, which
                                   ' shows nothing is saved without a name.
                                   f.TSGuardar.PerformClick()
                                   f.txtNombre.Text = "JUAN PEREZ" : f.cmbSucursal.SelectedValue = 2
                                   f.cmbTipoQueja.SelectedIndex = f.cmbTipoQueja.FindStringExact("SERVICIO") : f.cmbTiempo.SelectedIndex = f.cmbTiempo.FindStringExact("24 HORAS")
                                   f.txtInconformidad.Text = "el pollo llego frio"
                               End Sub)
        Assert.Equal({"Es necesario introducir el nombre del cliente, por favor"}, textos)
        ' The second save runs with every field filled, so the success text must appear among the
        ' messages.
        textos = Responder(Sub() f.TSGuardar.PerformClick())
        Assert.Contains("Información guardada con éxito.", textos)
        ' Joins the newest complaint to its type and time catalogues. The entries picked with
        ' FindStringExact must come back as "SERVICIO 24 HORAS".
        Assert.Equal("SERVICIO 24 HORAS", Valor("select concat_ws(' ', q.tipo, t.descripcion) from callcenterquejas c join tipoqueja q using (id_tipoqueja) join tipotiempo t using (id_tipotiempo) order by c.id_callcenterquejas desc limit 1"))
        ' The search opens FormConsultaGeneral, and the callback selects its first row and closes
        ' it. The finalise step below then works on the complaint found this way.
        Responder(Sub() f.btnBuscarQueja.PerformClick(), ventana:=Sub(c)
                                                                       CType(c, FormConsultaGeneral).gridBusqueda.Rows(0).Selected = True
                                                                       c.Close()
                                                                   End Sub)
        ' The solution is typed before TSFinalizar. The report later shows this text in the column
        ' next to the complaint.
        textos = Responder(Sub()
                               f.txtSolucion.Text = "se repuso el pedido"
                               f.TSFinalizar.PerformClick()
                               f.Close()
                           End Sub)
        Assert.Contains("Respuesta a la queja concluida con éxito. Gracias.", textos)
        Dim quejas As List(Of String) = Nothing
        ' Enviados wraps the report run and returns the mails it produced as text. This lets the
        ' grid rows and the sent report be checked from one run.
        Dim correos = Enviados(Sub() textos = Responder(Sub()
                                                            Dim r As New FormReporteQuejas
                                                            r.Show() : System.Windows.Forms.Application.DoEvents()
                                                            r.cmbSucursal.SelectedValue = 2
                                                            r.TSGenerar.PerformClick()
                                                            ' Columns 5 and 6 are read as the complaint text and
                                                            ' its solution. Both were typed in lower case but
                                                            ' appear in upper case.
                                                            quejas = r.gridQuejas.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells(5).Value) & "|" & CStr(x.Cells(6).Value)).ToList()
                                                            r.TSCorreo.PerformClick()
                                                            r.Close()
                                                        End Sub))
        Assert.Contains("EL POLLO LLEGO FRIO|SE REPUSO EL PEDIDO", quejas)
        ' The report goes by mail to the call-centre addresses of correosync.
        Assert.Equal({"CORREO ENVIADO CON ÉXITO"}, textos)
        ' Exactly one captured mail must carry the report's subject; Single fails if there are
        ' none or two.
        Dim reporte = correos.Single(Function(c) c.Contains("Subject: Reporte de Quejas y/o Sugerencias Call Center."))
        Assert.Contains("Destinatarios: admin@localhost", reporte)
        ' The complaint shows up as a table cell, so the mail body is an HTML table holding the
        ' complaint text.
        Assert.Contains(">EL POLLO LLEGO FRIO</td>", reporte)
        ' A range whose only complaint is inactive still gives the totals row per branch, of zeros.
        Dato("insert into callcenterquejas set id_sucursalqueja = 2, sucursal = 'SUCURSAL 2', id_tipoqueja = 1, id_tipotiempo = 1, fechaalta = '2019-03-03 10:00:00', status = 0")
        Dim totales As String = Nothing
        textos = Responder(Sub()
                               Dim r As New FormReporteQuejas
                               r.Show() : System.Windows.Forms.Application.DoEvents()
                               ' Start and end are the same day as the inserted row, so the range
                               ' holds only that inactive complaint.
                               r.date1.Value = #3/3/2019# : r.date2.Value = #3/3/2019#
                               r.TSGenerar.PerformClick()
                               ' Only the last row is kept, the totals row, read through its first
                               ' two cells.
                               totales = r.gridQuejas.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells(0).Value) & "|" & CStr(x.Cells(1).Value)).LastOrDefault()
                               r.Close()
                           End Sub)
        ' No message appears, so an empty range is not treated as an error; the totals row with 0
        ' is produced instead.
        Assert.Empty(textos)
        Assert.Equal("TOTAL DE QUEJAS POR SUCURSAL|0", totales)
    End Sub

    <Fact>
    Public Sub J130_ReporteVentasAtencionClientes_DaLasVentasPorMedio()
        ' Set to today before the windows open, as in the complaint test. The sale rows below are
        ' written without a date of their own.
        fechaHora = Today
        ' Now.Ticks makes the article name unique, so the substring searched in the report can
        ' only match this run's row.
        Dim art = Dato("insert into articulo set nombre = @0, status = 1", "POLLO AC " & Now.Ticks)
        ' A 250 sale in the temporary table, taken at branch 30 and sent to branch 5 by user 5.
        ' The second report counts it under that branch.
        Dim venta = Dato("insert into ventatmp set id_sucursal = 30, id_sucursalenvia = 5, id_usuario = 5, id_usuariosucursal = 1, pagototal = 250, tabla = 'VENTA', status = 1")
        ' Two items at 125 make up the 250 total. The report shows the detail as quantity before
        ' name, "2 POLLO AC …".
        Dato("insert into ventatmpdetalle set id_venta = @0, id_ventasucursal = 30, id_articulo = @1, cantidad = 2, costo = 125", venta, art)
        ' Links the sale to medium 2, which the assertion below expects to read as WHATSAPP.
        Dato("insert into relacionventas set id_sucursal = 30, id_tipomedio = 2, id_usuario = 5, id_usuariosucursal = 1, id_venta = @0, id_ventasucursal = 30, status = 1", venta)
        Dim filas As List(Of String) = Nothing, enviadas As Object = Nothing
        Responder(Sub()
                      Dim f As New FormReporteVentasAC
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      ' On opening, the report is of all users.
                      f.TSGenerar.PerformClick()
                      ' Each grid row is flattened to its first four cells joined by "|". A single
                      ' Contains can then check medium, total and detail together.
                      filas = f.gridPendientes.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Take(4).Select(Function(c) CStr(c.Value)))).ToList()
                      f.Close()
                      Dim v As New FormReporteVentasCallCenter
                      v.Show() : System.Windows.Forms.Application.DoEvents()
                      v.TSGenerar.PerformClick()
                      ' The call-centre report has one row per user and one column per branch. The
                      ' cell for ADMINISTRADOR under "SUCURSAL 5" is the count of orders sent
                      ' there.
                      enviadas = v.gridReporte.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "ADMINISTRADOR").Cells("SUCURSAL 5").Value
                      v.Close()
                  End Sub)
        Assert.Contains(filas, Function(x) x.Contains("|WHATSAPP|250.0000|2 POLLO AC "))
        ' This is a lower bound. Rows other tests or runs wrote for the same user and branch add
        ' to the count, and the sale here makes it at least 1.
        Assert.True(CInt(enviadas) >= 1)
    End Sub

    <Fact>
    Public Sub J131_ReporteRepartidores_DaLosPedidosPorRepartidor()
        ' A home-delivery sale at branch 26 on a fixed past day, built by the helper in
        ' ReportesVentasTests. The driver report is run for that day only.
        Dim venta = ReportesVentasTests.Venta("DOMICILIO", 26, 1, 2, 90, "2020-06-06 14:00:00")
        ' The driver is user 5, out at 14:00 and back at 14:40, so the sale counts once for that
        ' driver.
        Dato("insert into tiempo set id_sucursal = 26, id_venta = @0, id_ventasucursal = 26, id_usuariorepartidor = 5, id_usuariorepartidorsucursal = 1, horaventa = '2020-06-06 14:00:00', horavuelta = '2020-06-06 14:40:00'", venta)
        ' Today's delivered call-centre order, for the delivery and counter time reports on their default range.
        Dim hoy = ReportesVentasTests.Venta("DOMICILIO HOY", 26, 1, 2, 90, Today.ToString("yyyy-MM-dd 10:00:00"))
        ' 600 minutes after midnight is 10:00 and 630 is 10:30, so the order was packed 30 minutes
        ' after the sale. The counter-time report, set to 20 minutes below, must return one
        ' record.
        Dato("insert into tiempo set id_sucursal = 26, id_venta = @0, id_ventasucursal = 26, id_usuariorepartidor = 5, id_usuariorepartidorsucursal = 1, horaventa = curdate() + interval 600 minute, horapaquete = curdate() + interval 630 minute", hoy)
        ' The call-centre side of the same order: a temporary sale at branch 1 sent to branch 26,
        ' linked to the branch sale through callcenter_status_pedidos.
        Dim pedidoHoy = Dato("insert into ventatmp set id_sucursal = 1, id_sucursalenvia = 26, pagototal = 90, status = 1")
        Dato("insert into ventatmpdetalle set id_sucursal = 1, id_venta = @0, id_ventasucursal = 1, cantidad = 1", pedidoHoy)
        ' Out at 10:00 and back at 10:40, which is 40 minutes, equal to the 00:40:00 typed into
        ' the delivery time report.
        Dato("insert into callcenter_status_pedidos set id_tipoventa = 2, id_venta = @0, id_ventasucursal = 26, id_ventatmp = @1, id_ventatmpsucursal = 1, fechaalta = curdate() + interval 600 minute, fecharegreso = curdate() + interval 640 minute", hoy, pedidoHoy)
        ' One back only the next day, its clock time 10 minutes after it left: late, so the delivery report leaves it out.
        Dim tarde = ReportesVentasTests.Venta("DOMICILIO TARDE", 26, 1, 2, 90, Today.ToString("yyyy-MM-dd 11:00:00"))
        ' 660 minutes is 11:00. No horapaquete is written for this order.
        Dato("insert into tiempo set id_sucursal = 26, id_venta = @0, id_ventasucursal = 26, id_usuariorepartidor = 5, id_usuariorepartidorsucursal = 1, horaventa = curdate() + interval 660 minute", tarde)
        Dim pedidoTarde = Dato("insert into ventatmp set id_sucursal = 1, id_sucursalenvia = 26, pagototal = 90, status = 1")
        Dato("insert into ventatmpdetalle set id_sucursal = 1, id_venta = @0, id_ventasucursal = 1, cantidad = 1", pedidoTarde)
        ' One day plus 670 minutes is 11:10 the next day, against an 11:00 departure.
        Dato("insert into callcenter_status_pedidos set id_tipoventa = 2, id_venta = @0, id_ventasucursal = 26, id_ventatmp = @1, id_ventatmpsucursal = 1, fechaalta = curdate() + interval 660 minute, fecharegreso = curdate() + interval 1 day + interval 670 minute", tarde, pedidoTarde)
        Dim fila As String = Nothing, totales As String = Nothing
        Dim textos = Responder(Sub()
                      Dim f As New FormReporteRepartidores
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      f.fecha1.Value = #6/6/2020# : f.fecha2.Value = #6/6/2020#
                      f.TSReporte.PerformClick()
                      ' First throws if branch 26 has no row in the report.
                      Dim r = f.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("SUCURSAL").Value) = "SUCURSAL 26")
                      ' The cells are joined with &, so the expected "1|(1) ADMINISTRADOR "
                      ' includes the trailing space the report writes after the driver's name.
                      fila = r.Cells("VENTAS DE DOMICILIO").Value & "|" & r.Cells("NUM. DE PEDIDOS POR REPARTIDOR").Value
                      f.Close()
                      ' Both reports open together and are read before either closes. One
                      ' Responder call therefore collects the messages of both, and none are
                      ' expected.
                      Dim t As New FormReporteTiempoReparto, m As New FormReporteTiemposMostrador
                      t.Show() : m.Show() : System.Windows.Forms.Application.DoEvents()
                      ' Only branch 26 is ticked, so the delivery report counts just today's
                      ' branch-26 orders.
                      t.txtTiempo.Text = "00:40:00" : t.CheckListSucursales.SetItemChecked(t.CheckListSucursales.FindStringExact("SUCURSAL 26"), True)
                      t.TSGenerar.PerformClick()
                      ' Home-delivery mode with a 20-minute limit.
                      m.rbDomicilio.Checked = True : m.txtMinutos.Text = "20"
                      m.TSGenerar.PerformClick()
                      ' The label and text box are joined; "Total Pedidos: 1|1" means one order in
                      ' each report.
                      totales = t.lblTotal.Text & "|" & m.txtRegistros.Text
                      t.Close() : m.Close()
                  End Sub)
        Assert.Equal("1|(1) ADMINISTRADOR ", fila)
        Assert.Empty(textos)
        Assert.Equal("Total Pedidos: 1|1", totales)
    End Sub

    <Fact>
    Public Sub J134_QuienEntrego_DaLosRollosPorSucursalYRepartidor()
        ' Twelve rolls sent to branch 5 by user 5 on a fixed day. The report for that day has
        ' branch 5 in its first row.
        Dato("insert into historialenviorollos set id_sucursalenviar = 5, id_usuario = 5, id_usuariosucursal = 1, cantidad = 12, fechaalta = '2020-07-07 10:00:00', status = 1")
        Dim fila As String = Nothing
        Responder(Sub()
                      Dim f As New FormQuienEntregoPedidosEspeciales
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      f.dtInicio.Value = #7/7/2020# : f.dtFinal.Value = #7/7/2020#
                      f.btnBuscar.PerformClick()
                      ' The column "ADMINISTRADOR " keeps the trailing space of the header the
                      ' report builds. The amount comes back with four decimals.
                      fila = f.gridInforme.Rows(0).Cells("SUCURSAL").Value & "|" & f.gridInforme.Rows(0).Cells("ADMINISTRADOR ").Value
                      f.Close()
                  End Sub)
        Assert.Equal("SUCURSAL 5|12.0000", fila)
        ' Two people with the same user id at two branches each get their own column.
        Dim id = Dato("insert into usuario set id_sucursal = 1, nombre = 'ROLLERO', apellido = 'UNO', status = 1")
        Dato("insert into usuario set id_usuario = @0, id_sucursal = 2, nombre = 'ROLLERO', apellido = 'DOS', status = 1", id)
        ' Three rolls by the branch-1 user and four by the branch-2 user, both sent to branch 5 on
        ' the next day, which the second search covers alone.
        Dato("insert into historialenviorollos (id_sucursalenviar, id_usuario, id_usuariosucursal, cantidad, fechaalta, status) values (5, @0, 1, 3, '2020-07-08 10:00:00', 1), (5, @0, 2, 4, '2020-07-08 11:00:00', 1)", id)
        Responder(Sub()
                      Dim f As New FormQuienEntregoPedidosEspeciales
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      f.dtInicio.Value = #7/8/2020# : f.dtFinal.Value = #7/8/2020#
                      f.btnBuscar.PerformClick()
                      Dim r = f.gridInforme.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("SUCURSAL").Value) = "SUCURSAL 5")
                      ' Each full name gets its own column. If the two users were merged by id
                      ' alone, one column would hold 7.
                      fila = r.Cells("ROLLERO UNO").Value & "|" & r.Cells("ROLLERO DOS").Value
                      f.Close()
                  End Sub)
        Assert.Equal("3.0000|4.0000", fila)
    End Sub

    <Fact>
    Public Sub J134_ReportePedidosEspeciales_DaLoQueFaltaPorPagar()
        ' A phone prefix plus the tick count mod 100000000 keeps each run's customer phone
        ' distinct. Delivery two days ahead lets the report list the order without any date
        ' change.
        Dim pedido = Dato("insert into pedidoespecial set id_cliente = @0, id_clientesucursal = 1, id_sucursal = 1, id_sucursalenviar = 5, fechaentrega = curdate() + interval 2 day, pagototal = 2500, status = 1", Cliente("34" & (Now.Ticks Mod 100000000)))
        ' Ten items at 250 match the 2500 total.
        Dato("insert into pedidoespecialdetalle set id_pedidoespecial = @0, id_pedidoespecialsucursal = 1, id_sucursal = 1, id_articulo = @1, cantidad = 10, costo = 250, status = 1", pedido, Dato("insert into articulo set nombre = 'PIERNA J134', status = 1"))
        ' A 1500 advance against 2500 leaves 2500 − 1500 = 1000 owing.
        Dato("insert into anticipos set id_pedidoespecial = @0, id_pedidoespecialsucursal = 1, id_sucursal = 1, anticipo = 1500, status = 1", pedido)
        Dim fila As String = Nothing
        Responder(Sub()
                      Dim f As New FormReportePedidosEspeciales
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      ' The grid fills on opening. Single picks this order by its id and fails if
                      ' it is missing or repeated.
                      Dim r = f.gridReporte.Rows.Cast(Of DataGridViewRow).Single(Function(x) CLng(x.Cells("id_pedidoespecial").Value) = pedido)
                      fila = r.Cells("ANTICIPO").Value & "|" & r.Cells("FALTANTE").Value
                      f.Close()
                  End Sub)
        ' Both amounts are formatted with thousands separators and two decimals.
        Assert.Equal("1,500.00|1,000.00", fila)
    End Sub

    <Fact>
    Public Sub J134_AnticiposPorHorario_DaLosDelArticuloEscrito()
        Dim articulos As New List(Of Long)
        ' Two articles with one order each, carrying advances of 100 and 250. Only B's 250 should
        ' come back.
        For Each a In {("ROLLO A J134", 100), ("ROLLO B J134", 250)}
            Dim art = Dato("insert into articulo set nombre = @0, status = 1", a.Item1)
            ' Both orders are delivered at 12:00, which names the column read below.
            Dim pedido = Dato("insert into pedidoespecial set id_sucursal = 1, id_sucursalenviar = 5, fechaentrega = '2020-08-08 12:00:00', status = 1")
            Dato("insert into pedidoespecialdetalle set id_pedidoespecial = @0, id_pedidoespecialsucursal = 1, id_sucursal = 1, id_articulo = @1, cantidad = 1, costo = 300, status = 1", pedido, art)
            Dato("insert into anticipos set id_pedidoespecial = @0, id_pedidoespecialsucursal = 1, id_sucursal = 1, anticipo = @1, status = 1", pedido, a.Item2)
            articulos.Add(art)
        Next
        Dim anticipo As Object = Nothing
        Responder(Sub()
                      Dim f As New FormReportePedidoEspecialAnticipos
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      ' Start and end of the schedule range are set to the same entry of the
                      ' combos.
                      f.cmbInicio.SelectedIndex = 4 : f.cmbFinal.SelectedIndex = 4
                      ' The label keeps the article picked before (A); the name written now (B) is the one searched.
                      f.lblIDArt.Text = CStr(articulos(0))
                      f.BusquedaArt = True : f.txtArticulo.Text = "ROLLO B J134"
                      f.TSBuscar.PerformClick()
                      ' Reads the SUCURSAL 5 row under column 12:00:00. A value of 250 means only
                      ' article B's order was summed, not 100 + 250 = 350.
                      anticipo = f.gridEspecifico.Rows.Cast(Of DataGridViewRow).Single(Function(x) CStr(x.Cells(0).Value) = "SUCURSAL 5").Cells("12:00:00").Value
                      f.Close()
                  End Sub)
        Assert.Equal(250D, CDec(anticipo))
    End Sub

    <Fact>
    Public Sub J135_SupervisionRollos_DaLosRollosPorSucursalYHorario()
        ' Delivered today at 14:00 to branch 26, with three rolls of article 598. The board shows
        ' it as soon as it opens.
        Dim pedido = Dato("insert into pedidoespecial set id_sucursal = 1, id_sucursalenviar = 26, fechaentrega = concat(curdate(), ' 14:00:00'), status = 1")
        Dato("insert into pedidoespecialdetalle set id_pedidoespecial = @0, id_pedidoespecialsucursal = 1, id_sucursal = 1, id_articulo = 598, cantidad = 3, costo = 150, status = 1", pedido)
        Dim total As String = Nothing, botones As List(Of String) = Nothing
        Responder(Sub()
                      Dim f As New FormSupervisionRollos
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      ' The label for this delivery is the control named "02:00:00". Its text is
                      ' read right after opening, before more rolls are added.
                      total = f.pnlEtiquetas.Controls("02:00:00").Text
                      ' The board refreshes itself (its timer, here every 100 ms) with the rolls ordered since.
                      Dato("insert into pedidoespecialdetalle set id_pedidoespecial = @0, id_pedidoespecialsucursal = 1, id_sucursal = 1, id_articulo = 598, cantidad = 2, costo = 150, status = 1", pedido)
                      ' A short interval lets the refresh happen within the wait, while Esperar
                      ' checks until the label shows the new total.
                      f.TimerActualizar.Interval = 100
                      ' Three rolls plus the two just added make TOTAL: 5.
                      Esperar(Function() f.pnlEtiquetas.Controls("02:00:00").Text = "TOTAL: 5")
                      ' Branch buttons carry the branch id in Tag. For branch 26 the first button
                      ' holds the name and another holds the roll count, 5.0000.
                      botones = f.pnlSucursales.Controls.Cast(Of Control).Where(Function(b) CStr(b.Tag) = "26").Select(Function(b) b.Text).ToList()
                      f.Close()
                  End Sub)
        Assert.Equal("TOTAL: 3", total)
        Assert.Equal("SUCURSAL 26", botones(0))
        Assert.Contains("5.0000", botones)
    End Sub

    ''' <summary>A customer with phone and neighbourhood, registered at branch 1; returns its id.</summary>
    Friend Shared Function Cliente(ByVal telefono As String) As Long
        ' Each call inserts a new colony and a new phone at branch 1, so two customers made here
        ' never share them.
        Dim colonia = Dato("insert into colonia set id_sucursal = 1, nombre = 'CENTRO', status = 1")
        Dim tel = Dato("insert into telefono set id_sucursal = 1, telefono = @0, status = 1", telefono)
        ' Returns the customer id that Dato gives back. The colony-less J133 test later nulls
        ' id_colonia on this row.
        Return Dato("insert into cliente set id_sucursal = 1, nombre = 'ANA', apellido = 'LOPEZ', calle = 'JUAREZ', numero = '10', id_colonia = @0, id_coloniasucursal = 1, id_telefono = @1, id_telefonosucursal = 1, status = 1", colonia, tel)
    End Function

    <Fact>
    Public Sub J136_Evento_SeRegistraEImprimeSuContrato()
        ' Prefix 33 plus the tick count gives this run its own customer, so the eventos query by
        ' id_cliente finds one row.
        Dim cli = Cliente("33" & (Now.Ticks Mod 100000000))
        Dim textos As List(Of String) = Nothing
        ' EnSpool returns the folder where printing lands during the run. The contract is read
        ' from the single file there.
        Dim spool = EnSpool(Sub() textos = Responder(Sub()
                                   Dim f As New FormEventos
                                   f.Show() : System.Windows.Forms.Application.DoEvents()
                                   ' Saving before a customer is loaded produces the phone warning
                                   ' first.
                                   f.TSGuardar.PerformClick()
                                   f.lblIDCliente.Text = CStr(cli) : f.lblIDClienteSucursal.Text = "1"
                                   ' buscarCliente(True) loads the customer from the two labels
                                   ' just set.
                                   f.buscarCliente(True)
                                   ' Branch 5 and a date three days ahead. The row stores 5 as
                                   ' id_sucursalenviar.
                                   f.cmbSucursal.SelectedValue = 5 : f.dtpFecha.Value = Today.AddDays(3)
                                   f.txtDireccion.Text = "SALON LAS PALMAS" : f.txtPaquete.Text = "50 PIEZAS" : f.txtCotizacion.Text = "1000"
                                   ' The DialogResult.Yes argument to Responder answers the
                                   ' confirmation. This yields the three messages in the order
                                   ' asserted.
                                   f.TSGuardar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.Yes))
        Assert.Equal({"PORFAVOR SELECCIONE EL TELÉFONO DEL CLIENTE", "GUARDAR EVENTO" & vbCrLf & "¿DESEA REGISTRAR EL EVENTO?", "EL EVENTO HA SIDO REGISTRADO"}, textos)
        Dim evento = CStr(Valor("select concat(id_evento, '|', id_sucursalenviar, '|', cotizacion, '|', anticipo) from eventos where id_cliente = @0", cli))
        ' No advance is typed, yet 500 is stored for a quotation of 1000, which is half.
        Assert.EndsWith("|5|1000.0000|500.0000", evento)
        Dim contrato = IO.File.ReadAllText(IO.Directory.GetFiles(spool).Single())
        ' The printed folio is the event id followed by "-1".
        Assert.Contains("txtFolio: " & evento.Split("|"c)(0) & "-1", contrato)
        Assert.Contains("txtCliente: ANA LOPEZ", contrato)
        ' A customer's event scheduled in FormProgramacionEvento goes out as a notice to the addresses of setting 18.
        Dim correos = Enviados(Sub() textos = Responder(Sub()
                                                            ' Ventanas.FormProgramacionEvento is used as a
                                                            ' shared instance, not a new one.
                                                            Dim p = Ventanas.FormProgramacionEvento
                                                            p.Show() : System.Windows.Forms.Application.DoEvents()
                                                            p.lblIdCliente.Text = CStr(cli) : p.txtSucursal.Text = "1" : p.txtCliente.Text = "ANA LOPEZ"
                                                            p.txtDireccion.Text = "JARDIN EL ROBLE" : p.txtPaquete.Text = "80 PIEZAS" : p.dtDia.Value = Today.AddDays(20)
                                                            p.TSGenerar.PerformClick()
                                                            p.Close()
                                                        End Sub, DialogResult.Yes))
        Assert.Equal({"GUARDAR EVENTO" & vbCrLf & "¿DESEA GUARDAR LA ALTA DEL EVENTO?", "EL EVENTO HA SIDO REGISTRADO"}, textos)
        ' The notice's subject is fixed, and Single requires exactly one such mail.
        Dim aviso = correos.Single(Function(c) c.Contains("Subject: PROGRAMACION DE EVENTO PARA EL FOODTRUCK"))
        Assert.Contains("Destinatarios: admin@localhost", aviso)
        Assert.Contains("SE HA PROGRAMADO UN EVENTO", aviso)
        Assert.Contains("JARDIN EL ROBLE", aviso)
        Assert.Contains("80 PIEZAS", aviso)
    End Sub

    <Fact>
    Public Sub J133_PedidoEspecial_SeGuardaConSuAnticipo()
        ' Prefix 44 gives this customer a distinct phone.
        Dim cli = Cliente("44" & (Now.Ticks Mod 100000000))
        ' Price 150 and marked for sale, so two units make 300.
        Dim art = Dato("insert into articulo set nombre = @0, precioventa = 150, venta = 1, status = 1", "PAQUETE FIESTA " & Now.Ticks)
        Dim pago As String = Nothing
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormPedidosEspeciales
                                   f.Show() : System.Windows.Forms.Application.DoEvents()
                                   ' Saving first with no branch chosen produces the first message
                                   ' asserted below.
                                   f.TSGuardar.PerformClick()
                                   f.lblIdCliente.Text = CStr(cli) : f.lblIdClienteSucursal.Text = "1"
                                   f.buscarCliente(True)
                                   ' The product search opens FormConsultaArticulos. The callback
                                   ' selects the row whose first cell is this article's id and
                                   ' closes the window.
                                   f.btnProducto.PerformClick()
                                   f.txtCantidad.Text = "2"
                                   f.btnAgregarProducto.PerformClick()
                                   f.cmbSucursal.SelectedValue = 5 : f.chkEntrega.Checked = True
                                   ' The schedule with value "3" is stored as 11:00:00 on the
                                   ' delivery date, as the query below expects.
                                   f.dtFechaEntrega.Value = Today.AddDays(2) : f.cmbHorarios.SelectedValue = "3"
                                   f.btnCobrar.PerformClick() : f.btnPagoEfectivo.PerformClick()
                                   ' 345 in cash against 300 leaves faltante at 0.00 and cambio at
                                   ' 345 − 300 = 45.00.
                                   f.txtEfectivo.Text = "345" : f.btnEfectivo.PerformClick()
                                   pago = f.txtFaltante.Text & "|" & f.txtCambio.Text
                                   ' Clearing the payment drops the 345, so the order is saved
                                   ' with a 100 advance instead.
                                   f.btnLimpiarPago.PerformClick()
                                   f.txtEfectivo.Text = "100" : f.btnEfectivo.PerformClick() : f.btnGuardar.PerformClick()
                                   f.TSGuardar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.Yes, Sub(d)
                                                               CType(d, FormConsultaArticulos).DataGridProveedores.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = CStr(art)).Selected = True
                                                               d.Close()
                                                           End Sub)
        ' Cash covering the total leaves nothing owed and gives the change.
        Assert.Equal("0.00|45.00", pago)
        Assert.Equal("PORFAVOR SELECCIONE LA SUCURSAL DONDE SE ENVIARA EL PEDIDO", textos(0))
        Assert.Equal("EL PEDIDO HA SIDO REGISTRADO", textos.Last())
        ' One joined row for this customer: total 300, branch 5, delivery date at 11:00, quantity
        ' 2 at 150, and an advance of 100 with payment type 1.
        Assert.Equal("300.0000|5|" & Today.AddDays(2).ToString("yyyy-MM-dd") & " 11:00:00|2.0000|150.0000|100.0000|1", CStr(Valor("select concat(p.pagototal, '|', p.id_sucursalenviar, '|', p.fechaentrega, '|', d.cantidad, '|', d.costo, '|', a.anticipo, '|', a.id_tipopagoventa) from pedidoespecial p inner join pedidoespecialdetalle d on d.id_pedidoespecial = p.id_pedidoespecial inner join anticipos a on a.id_pedidoespecial = p.id_pedidoespecial where p.id_cliente = @0", cli)))
    End Sub

    <Fact>
    Public Sub J133_PedidoEspecial_DeClienteSinColonia_ConSuAnticipoEnLaSucursalDeEnvio()
        ' The user works at user-branch 3, neither branch 1 nor 5, so the 5 asserted below cannot
        ' come from the user's branch.
        IDUsuarioSucursal = 3
        Dim cli = Cliente("45" & (Now.Ticks Mod 100000000))
        ' The customer now has no colony, and loading it must still find its phone.
        Dato("update cliente set id_colonia = null where id_cliente = @0", cli)
        Dim art = Dato("insert into articulo set nombre = @0, precioventa = 150, venta = 1, status = 1", "PASTEL " & Now.Ticks)
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormPedidosEspeciales
                                   f.Show() : System.Windows.Forms.Application.DoEvents()
                                   f.lblIdCliente.Text = CStr(cli) : f.lblIdClienteSucursal.Text = "1"
                                   f.buscarCliente(True)
                                   f.btnProducto.PerformClick()
                                   f.txtCantidad.Text = "2"
                                   f.btnAgregarProducto.PerformClick()
                                   f.cmbSucursal.SelectedValue = 5 : f.chkEntrega.Checked = True
                                   f.dtFechaEntrega.Value = Today.AddDays(2) : f.cmbHorarios.SelectedValue = "3"
                                   f.btnCobrar.PerformClick() : f.btnPagoEfectivo.PerformClick()
                                   ' Only a 100 cash advance is taken; there is no overpayment
                                   ' step here.
                                   f.txtEfectivo.Text = "100" : f.btnEfectivo.PerformClick() : f.btnGuardar.PerformClick()
                                   f.TSGuardar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.Yes, Sub(d)
                                                               CType(d, FormConsultaArticulos).DataGridProveedores.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = CStr(art)).Selected = True
                                                               d.Close()
                                                           End Sub)
        ' The client's phone is read past the empty colony, and the advance moves to the branch the order goes to.
        Assert.Equal("EL PEDIDO HA SIDO REGISTRADO", textos.Last())
        ' The advance's branch is 5, the shipping branch, not IDSucursal 1 or user-branch 3.
        Assert.Equal("5", CStr(Valor("select a.id_sucursal from anticipos a join pedidoespecial p on p.id_pedidoespecial = a.id_pedidoespecial where p.id_cliente = @0", cli)))
    End Sub

End Class
