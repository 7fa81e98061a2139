''' <summary>
''' Sales reports, external sales and operations (J137-J147): each job through its window, on rows the
''' test writes first.
''' </summary>
Public Class ReportesVentasTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so these five shared session values
    ''' are set again before every test: branch 1, server 1, user 5 and user-branch 1. IDPerfil and
    ''' fechaHora, which J143 changes, are not reset here.
    ''' </summary>
    Public Sub New()
        IDSucursal = 1 : NombreSucursal = "PEDIDO NACIONAL" : Servidor = 1 : IDUsuario = 5 : IDUsuarioSucursal = 1
    End Sub

    ''' <summary>A sale of one article at a branch, with its status, type and total.</summary>
    Friend Shared Function Venta(ByVal articulo As String, ByVal sucursal As Integer, ByVal status As Integer, Optional ByVal tipo As Integer = 1, Optional ByVal total As Decimal = 100, Optional ByVal fecha As String = Nothing) As Long
        ' The article gets the same text as both its name and its clave. The id that Dato returns
        ' for it is used in the detail line below, so each call creates a new article.
        Dim art = Dato("insert into articulo set nombre = @0, clave = @0, venta = 1, status = 1", articulo)
        ' When fecha is Nothing, ifnull falls back to now(), so the sale is dated at the moment of
        ' the test. pagototal and efectivo both take total. status is bound last as @5, while tipo
        ' and total use their defaults of 1 and 100.
        Dim id = Dato("insert into venta set id_sucursal = @0, id_tipoventa = @1, id_usuario = 5, id_usuariosucursal = 1, pagototal = @2, efectivo = @2, observacion = @3, fechaalta = ifnull(@4, now()), actualizacion = now(), status = @5", sucursal, tipo, total, "PRUEBA " & articulo, fecha, status)
        ' The quantity is fixed at 2 and the cost at half the total, so the line always adds up to
        ' the sale total. For example, a total of 2500 gives 2 × 1250 = 2500, the value J143 reads
        ' back. The line carries the same date as the sale.
        Dato("insert into ventadetalle set id_sucursal = @0, id_venta = @1, id_ventasucursal = @0, id_articulo = @2, cantidad = 2, costo = @3, fechaalta = ifnull(@4, now())", sucursal, id, art, total / 2, fecha)
        ' The id returned for the sale is what the tests use as its folio when they look it up in
        ' the grids.
        Return id
    End Function

    ''' <summary>Runs accion in the program's locale (es-MX: its amounts are written and read back with "$").</summary>
    Friend Shared Function EnMexico(ByVal accion As Action) As Action
        ' Only the returned lambda switches the culture. Calling EnMexico changes nothing until
        ' the caller, here Responder, runs the action.
        Return Sub()
                   Dim antes = Threading.Thread.CurrentThread.CurrentCulture
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
                   Try
                       ' While es-MX is active, currency columns are formatted as "$100.00", which
                       ' is the form the J137, J138 and J139 assertions expect.
                       accion()
                   Finally
                       ' The culture is restored in Finally so that a failing Assert or exception
                       ' inside accion does not leave the thread in es-MX for the code that runs
                       ' after it.
                       Threading.Thread.CurrentThread.CurrentCulture = antes
                   End Try
               End Sub
    End Function

    Friend Shared Function Columna(ByVal grid As DataGridView, ByVal nombre As String) As List(Of String)
        ' Every cell of the named column is read through CStr, in row order. An unknown column
        ' name throws, so a renamed grid column fails the test at this point rather than at the
        ' assertion.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(nombre).Value)).ToList()
    End Function

    <Fact>
    Public Sub J140_ReporteCancelacionVentas_ListaLasVentasCanceladas()
        ' Now.Ticks makes the article name unique on each run, so earlier test rows cannot satisfy
        ' the assertion.
        Dim nombre = "CANCELADO" & Now.Ticks
        ' Status 0 is the value this test expects the cancellation report to list.
        Dim folio = Venta(nombre, 2, 0)
        Dim articulos As List(Of String) = Nothing
        Responder(Sub()
                      Dim f As New FormReporteCancelacionVentas
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      f.cmbSucursal.SelectedValue = 2
                      ' Choosing branch 2 must happen before the click, because the report is
                      ' built when TSGenerar is clicked.
                      f.TSGenerar.PerformClick()
                      articulos = Columna(f.dgv_cancelacion, "ARTICULO")
                      f.Close()
                  End Sub)
        ' The ARTICULO column shows the quantity with four decimals in front of the name. The
        ' quantity is 2 because Venta always writes 2 units.
        Assert.Contains("2.0000 " & nombre, articulos)
    End Sub

    <Fact>
    Public Sub J147_ChecadorEncargadosEIncidencias_SeVenPorSucursal()
        ' This entrance time is the value expected back, as "08:05:00", in the HORA_ENTRADA column
        ' for branch 5.
        Dato("insert into asistencias_encargadoop set id_sucursal = 5, id_usuario = 5, hora_entrada = '2026-01-01 08:05:00'")
        ' An incident for user 5 gives the ADMINISTRADOR row at least one count. The assertion
        ' uses >= because earlier rows in the database can add to it.
        Dato("insert into incidencias_sucursal set id_sucursal = 5, id_usuario = 5, id_usuariosucursal = 1")
        ' An employee with incidents yesterday, today and ten days ago: a report of yesterday and today marks both days and counts two.
        Dato("insert into usuario set id_usuario = 91470, id_sucursal = 1, nombre = 'INCIDENCIAS J147', status = 1")
        For Each dias In {0, 1, 10}
            ' Each incident is dated at 9 a.m. on its day: today, yesterday and ten days ago. The
            ' row ten days ago lies outside the two-day range and must not be counted.
            Dato("insert into incidencias_sucursal set id_sucursal = 5, id_usuario = 91470, id_usuariosucursal = 1, fechaalta = curdate() - interval @0 day + interval 9 hour", dias)
        Next
        Dim dosDias As List(Of String) = Nothing
        Dim entradas As List(Of String) = Nothing, incidencias As Object = Nothing
        Responder(Sub()
                      Dim f As New FormReporteChecadorEncargadosOP
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      f.ComboSucursal.SelectedValue = 5
                      f.TSBuscar.PerformClick()
                      entradas = Columna(f.gridChecador, "HORA_ENTRADA")
                      f.Close()
                      Dim i As New FormReporteIncidenciasSucursal
                      i.Show() : System.Windows.Forms.Application.DoEvents()
                      i.TSGenerar.PerformClick()
                      ' First throws if the report has no ADMINISTRADOR row, so a missing row
                      ' fails here rather than at the assertion.
                      incidencias = i.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("NOMBRE").Value) = "ADMINISTRADOR").Cells("ASISTENCIAS").Value
                      ' Only the start date is moved back one day, so the report spans yesterday
                      ' and today, and the form's default end is kept.
                      i.date1.Value = Today.AddDays(-1)
                      i.TSGenerar.PerformClick()
                      ' Skip(1) drops the NOMBRE cell. The remaining cells are yesterday, today
                      ' and the total: 1 + 1 = 2, without the older incident. Convert.ToString is
                      ' used because it turns DBNull into an empty string instead of throwing.
                      dosDias = i.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("NOMBRE").Value) = "INCIDENCIAS J147").Cells.Cast(Of DataGridViewCell).Skip(1).Select(Function(c) Convert.ToString(c.Value)).ToList()
                      i.Close()
                  End Sub)
        Assert.Contains("08:05:00", entradas)
        Assert.True(CInt(incidencias) >= 1)
        Assert.Equal({"1", "1", "2"}, dosDias)
    End Sub

    <Fact>
    Public Sub J142_ReporteAnual_DaLaVentaPorDesplazamientoDelAnio()
        Dim nombre = "ANUAL" & Now.Ticks
        ' The sale is dated in March of the year that ComboAnio selects below, and Venta writes 2
        ' units.
        Venta(nombre, 2, 1, , , "2017-03-01 10:00:00")
        Dim fila As DataGridViewRow = Nothing
        Responder(Sub()
                      Dim f As New FormReporteAnual
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      f.ComboAnio.SelectedItem = "2017"
                      f.RadioVentaDes.Checked = True
                      f.btnBuscar.PerformClick()
                      ' Cell 0 holds the article name. First throws if the article is not in the
                      ' displacement grid at all.
                      fila = f.DataVentaDesplazamiento.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = nombre)
                      f.Close()
                  End Sub)
        ' Cells 1 to 3 are the first three months: 0, 0, then the 2 units in March. Cell 13, after
        ' the twelve month cells, also gives 2. Each value is converted to Decimal and then to
        ' String before the comparison.
        Assert.Equal({"0", "0", "2", "2"}, {fila.Cells(1).Value, fila.Cells(2).Value, fila.Cells(3).Value, fila.Cells(13).Value}.Select(Function(v) CStr(CDec(v))))
        ' March alone lists both articles that sold 2 that month; all branches give the year per branch clave.
        Dim otro = "ANUAL" & Now.Ticks
        ' A second article is sold one day later in the same month, so the month view must list
        ' both.
        Venta(otro, 2, 1, , , "2017-03-02 10:00:00")
        Dim marzo As List(Of String) = Nothing, sucursal2 As Object = Nothing
        Responder(Sub()
                      Dim f As New FormReporteAnual
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      f.ComboAnio.SelectedItem = "2017"
                      f.RadioVentaDes.Checked = True
                      ' CheckMes and the month must both be set before btnBuscar, because the
                      ' search reads them when it runs.
                      f.CheckMes.Checked = True : f.ComboMes.SelectedItem = "MARZO"
                      f.btnBuscar.PerformClick()
                      marzo = f.DataMes.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToList()
                      ' Clearing CheckMes and checking ckbTodas switches the same search to the
                      ' all-branches grid.
                      f.CheckMes.Checked = False : f.ckbTodas.Checked = True
                      f.btnBuscar.PerformClick()
                      ' The per-branch column is named by the branch's clave, so the name is read
                      ' from the sucursal table instead of being hard-coded. Only nombre's 2 units
                      ' were sold at branch 2, so the column holds 2.
                      sucursal2 = f.dtgSucursalAnual.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("articulo").Value) = nombre).Cells(CStr(Valor("select clave from sucursal where id_sucursal = 2"))).Value
                      f.Close()
                  End Sub)
        Assert.Contains(nombre, marzo)
        Assert.Contains(otro, marzo)
        Assert.Equal(2D, CDec(sucursal2))
    End Sub

    <Fact>
    Public Sub J145_OrdenDeServicio_SeGuardaYSeVeEnElReporte()
        ' A new department with servicio = 1 and a unique name gives the report filter below a
        ' department that holds only this test's orders.
        Dim depto = Dato("insert into departamentos set nombre = @0, correo = 'mantenimiento@localhost', servicio = 1, status = 1", "MANTENIMIENTO " & Now.Ticks)
        Dim textos As New List(Of String)
        Dim correos = Enviados(Sub()
                                   ' "CORTO" is under the 25-character minimum and gets the
                                   ' warning. The second text has 38 characters and is saved. Each
                                   ' save answers its confirmations with Yes.
                                   For Each trabajo In {"CORTO", "LA FREIDORA DOS NO CALIENTA DESDE AYER"}
                                       textos.AddRange(Responder(Sub()
                                                                     Dim f As New FormOrdenServicio
                                                                     f.Show() : System.Windows.Forms.Application.DoEvents()
                                                                     f.BusquedaArt = True
                                                                     ' Here the branch id label is set together with the
                                                                     ' typed area. The second order further down leaves
                                                                     ' the label unset.
                                                                     f.txtProblema.Text = "SUCURSAL 5" : f.lblIdSucursal.Text = "5"
                                                                     f.cmbDepartamento.SelectedValue = CInt(depto)
                                                                     f.txtTrabajoSolicitado.Text = trabajo
                                                                     f.TSGenerar.PerformClick()
                                                                     f.Close()
                                                                 End Sub, DialogResult.Yes))
                                   Next
                               End Sub)
        Assert.Contains("SE DEBE ESCRIBIR MINIMO 25 CARACTERES", textos)
        Assert.Contains("LA ORDEN DE SERVICIO HA SIDO REGISTRADA", textos)
        ' The order goes by mail to the department, with a copy to the addresses of setting 15.
        Dim orden = correos.Single(Function(c) c.Contains("Subject: Orden de servicio"))
        Assert.Contains("Destinatarios: mantenimiento@localhost, admin@localhost", orden)
        Assert.Contains("LA FREIDORA DOS NO CALIENTA DESDE AYER", orden)
        Dim areas As List(Of String) = Nothing
        Responder(Sub()
                      Dim r As New FormReporteOrdenesServicio
                      r.Show() : System.Windows.Forms.Application.DoEvents()
                      ' Filtering by the new department keeps other tests' orders out of the
                      ' report, so exactly one area is expected.
                      r.cmbDepartamento.SelectedValue = CInt(depto)
                      r.TSGenerar.PerformClick()
                      areas = Columna(r.gridReporte, "AREA DE PROBLEMA")
                      r.Close()
                  End Sub)
        ' One row is expected, because the short order was rejected and the report was built
        ' before the third order existed.
        Assert.Equal({"SUCURSAL 5"}, areas)
        ' A branch typed by its name, not picked from the list, is the one the order is for.
        Responder(Sub()
                      Dim f As New FormOrdenServicio
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      ' lblIdSucursal is not set here, so the branch has to come from the typed
                      ' text "SUCURSAL 5".
                      f.BusquedaArt = True : f.txtProblema.Text = "SUCURSAL 5" : f.cmbDepartamento.SelectedValue = CInt(depto)
                      f.txtTrabajoSolicitado.Text = "LA CAMPANA DE LA COCINA NO SACA EL HUMO"
                      f.TSGenerar.PerformClick()
                      f.Close()
                  End Sub, DialogResult.Yes)
        ' The LIKE pattern finds this order by the start of its requested work, and
        ' id_sucursalrealiza must be 5.
        Assert.Equal("5", Valor("select id_sucursalrealiza from ordenservicio where descripcionsolicitado like 'LA CAMPANA%'"))
    End Sub

    <Fact>
    Public Sub J146_Mediciones_SeConfiguranYSeReportan()
        ' The light reading of 120 is what the LUZ column of the report must show.
        Dato("insert into medicion set id_sucursal = 5, medicion_luz = '120', medicion_agua = '30', medicion_gas = '15', status = 1")
        Dim luz As List(Of String) = Nothing
        Responder(Sub()
                      Dim f As New FormConfiguracionMediciones
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      Dim lista = f.CheckedListSucursal
                      For i = 0 To lista.Items.Count - 1
                          ' Items are data rows read by their id_sucursal field. Each item is set
                          ' explicitly, checked only for branch 5 and unchecked for every other
                          ' branch.
                          lista.SetItemChecked(i, CInt(lista.Items(i)("id_sucursal")) = 5)
                      Next
                      For Each t In {f.txtConsumoMañanaAgua, f.txtConsumoTardeAgua, f.txtCostoAgua, f.txtConsumoMañanaGas, f.txtConsumoTardeGas, f.txtCostoGas, f.txtConsumoMañanaLuz, f.txtConsumoTardeLuz, f.txtCostoLuz}
                          ' All nine consumption and cost boxes get 10 before the save, so no
                          ' field is left empty.
                          t.Text = "10"
                      Next
                      ' The light cost is overwritten after the loop. It must happen in this
                      ' order, or the loop would reset it to 10.
                      f.txtCostoLuz.Text = "2.5"
                      f.TSGuardar.PerformClick()
                      f.Close()
                      Dim r As New FormReporteMedicion
                      r.Show() : System.Windows.Forms.Application.DoEvents()
                      r.TSGenerar.PerformClick()
                      luz = Columna(r.dgvReporte, "LUZ")
                      r.Close()
                  End Sub, DialogResult.Yes)
        ' Service 3 carries the light cost of 2.5000. Because of group_concat, a second row for
        ' that service would show as "2.5000,2.5000" and fail, so this also checks that the
        ' service has exactly one row.
        Assert.Equal("2.5000", CStr(Valor("select group_concat(costo order by servicio) from configuracionmediciones where id_sucursal = 5 and servicio = 3")))
        Assert.Contains("120", luz)
        ' A branch with a stored row for water only gets the other services' rows on the next save.
        Dato("delete from configuracionmediciones where id_sucursal = 5 and servicio <> 1")
        Responder(Sub()
                      Dim f As New FormConfiguracionMediciones
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      For i = 0 To f.CheckedListSucursal.Items.Count - 1
                          f.CheckedListSucursal.SetItemChecked(i, CInt(f.CheckedListSucursal.Items(i)("id_sucursal")) = 5)
                      Next
                      For Each t In {f.txtConsumoMañanaAgua, f.txtConsumoTardeAgua, f.txtCostoAgua, f.txtConsumoMañanaGas, f.txtConsumoTardeGas, f.txtCostoGas, f.txtConsumoMañanaLuz, f.txtConsumoTardeLuz, f.txtCostoLuz}
                          t.Text = "10"
                      Next
                      f.TSGuardar.PerformClick()
                      f.Close()
                  End Sub, DialogResult.Yes)
        ' Three distinct services after the save means both deleted services were inserted again.
        Assert.Equal("3", CStr(Valor("select count(distinct servicio) from configuracionmediciones where id_sucursal = 5")))
    End Sub

    <Fact>
    Public Sub J139_ReporteCortesias_ListaLasNoCanjeadas()
        Dim empresa = "EMPRESA " & Now.Ticks
        Dim art = Dato("insert into articulo set nombre = 'CORTESIA', status = 1")
        ' canjeado = 0 makes the voucher a not-redeemed one at branch 1. Its company name is
        ' unique per run.
        Dato("insert into cortesia set id_articulo = @0, id_sucursal = 1, cantidad = 3, empresa = @1, codigo = 'C1', canjeado = 0, status = 1", art, empresa)
        Dim empresas As List(Of String) = Nothing, horas As String = Nothing, pendientes As List(Of String) = Nothing
        Responder(EnMexico(Sub()
                      Dim f As New FormReporteCortesias
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      ' Checking the box fills the grid by itself: no generate button is clicked
                      ' before the column is read.
                      f.CheckNoCanjeado.Checked = True
                      empresas = Columna(f.DataGridCortesia, "empresa")
                      ' With the branch filter checked first, the not-redeemed list still holds the voucher.
                      f.CheckNoCanjeado.Checked = False : f.CheckSucursal.Checked = True
                      f.CheckNoCanjeado.Checked = True
                      pendientes = Columna(f.DataGridCortesia, "empresa")
                      f.Close()
                      Dim p As New FormConcentradoPaquetes
                      p.Show() : System.Windows.Forms.Application.DoEvents()
                      ' The package form is only opened, not searched. These are its default start
                      ' and end times.
                      horas = p.hora1.Value.ToString("HH:mm") & "-" & p.hora2.Value.ToString("HH:mm")
                      p.Close()
                  End Sub))
        Assert.Contains(empresa, empresas)
        Assert.Contains(empresa, pendientes)
        Assert.Equal("08:00-21:00", horas)
        ' The same report on a day with two special promotions sold shows each one on its own row.
        For Each especial In {New Object() {"UNO", 2, 4}, New Object() {"DOS", 3, 6}}
            Dim id = Dato("insert into promocion set nombre = @0, especial = 1, ligadoarticulo = 1, cantidadespecial = @1, status = 1", "ESPECIAL " & especial(0) & " J139", especial(1))
            ' Each promotion gets its own sale on the same fixed past day. The form's start and
            ' end dates are set to that day.
            Dim v = Dato("insert into venta set id_sucursal = 2, id_tipoventa = 1, id_usuario = 5, id_usuariosucursal = 1, pagototal = 10, fechaalta = '2001-03-15 10:30', status = 1")
            Dato("insert into ventadetalle set id_sucursal = 2, id_venta = @0, id_ventasucursal = 2, id_articulo = @1, id_promocion = @2, cantidad = @3, costo = 1, fechaalta = '2001-03-15 10:30', status = 1", v, art, id, especial(2))
        Next
        Dim paquetes As List(Of String) = Nothing
        Responder(EnMexico(Sub()
                      Dim p As New FormConcentradoPaquetes
                      p.Show() : System.Windows.Forms.Application.DoEvents()
                      ' The range is a single day, so no other promotion sale from a different day
                      ' can enter the grid.
                      p.DateInicio.Value = New Date(2001, 3, 15) : p.DateFin.Value = New Date(2001, 3, 15)
                      p.TSGenerar.PerformClick()
                      paquetes = p.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("ARTICULO").Value) & " " & CStr(r.Cells("ACUMULADO").Value)).ToList()
                      p.Close()
                  End Sub))
        Assert.Contains("ESPECIAL UNO J139 2", paquetes)
        Assert.Contains("ESPECIAL DOS J139 2", paquetes)
        ' The promotion report: an article of measure PIEZA in a promotion, 2 sold at branch 2, the first of the sixteen
        ' selling branches (column SUCLO).
        Dim promo = Dato("insert into promocion set nombre = @0, status = 1", "PROMO " & empresa)
        ' Venta writes 2 units at branch 2 with status 1, which is the 2 reported in SUCLO.
        Venta("PIEZA " & empresa, 2, 1)
        Dato("insert into promocionaplica set id_promocion = @0, id_articulo = (select id_articulo from articulo where nombre = @1)", promo, "PIEZA " & empresa)
        ' The article's measure type is set to 1 to match ComboMedida.SelectedValue = 1 below.
        Dato("update articulo set id_tipomedidaarticulo = 1 where nombre = @0", "PIEZA " & empresa)
        ' Two more sold at midnight after the report's last day (today): they belong to tomorrow's report.
        Dato("insert into ventadetalle set id_sucursal = 2, id_ventasucursal = 2, id_articulo = (select id_articulo from articulo where nombre = @0), cantidad = 2, costo = 1, fechaalta = curdate() + interval 1 day", "PIEZA " & empresa)
        Dim fila As String() = Nothing
        Responder(Sub()
                      Dim f As New FormReporteVentaPromocion
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      f.ComboPromocion.SelectedValue = CInt(promo) : f.ComboMedida.SelectedValue = 1
                      f.btnBuscar.PerformClick()
                      ' Both values come from row 0 of the concentrate grid, reading the MEDIDA
                      ' and SUCLO columns.
                      fila = {CStr(f.DataGridConcentradoPedidos("MEDIDA", 0).Value), CStr(f.DataGridConcentradoPedidos("SUCLO", 0).Value)}
                      f.Close()
                  End Sub)
        ' "100.00% - 2": all of the row's 2 units were sold at branch 2. The two units dated
        ' tomorrow are not part of today's figure.
        Assert.Equal({"PIEZA SIN PROMO", "100.00% - 2"}, fila)
    End Sub

    <Fact>
    Public Sub J143_ReimpresionDeTickets_BuscaLaVentaYPideElMotivo()
        ' Profile 5 is the one the assertion message says may reprint. fechaHora is set to today,
        ' the day the sale is dated by Venta.
        IDPerfil = 5 : fechaHora = Today
        ' Type 1 and a total of 80 at branch 5. The returned folio is looked up in the grid.
        Dim folio = Venta("REIMPRESO" & Now.Ticks, 5, 1, 1, 80)
        Dim folios As List(Of String) = Nothing
        Dim textos = Responder(Sub()
                                   Dim f As New FormReimpresionDeTickets
                                   f.Show() : System.Windows.Forms.Application.DoEvents()
                                   f.cmbSucursal.SelectedValue = 5
                                   f.TSBuscar.PerformClick()
                                   folios = Columna(f.DataGridView1, "FOLIO")
                                   ' The row is chosen by the folio's position in the FOLIO
                                   ' column, which was read just before.
                                   f.DataGridView1.CurrentCell = f.DataGridView1.Rows(folios.IndexOf(CStr(folio))).Cells(0)
                                   Assert.True(f.TSReimprimir.Enabled, "reprinting is granted to profile 5")
                                   ' The first click has no motive yet and must raise the motive
                                   ' warning that is checked below.
                                   f.TSReimprimir.PerformClick()
                                   f.txtMotivo.Text = "EL CLIENTE LO PIDIO"
                                   ' The second click carries the motive and does the reprint.
                                   ' Each dialog is closed with OK by the callback.
                                   f.TSReimprimir.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.OK, Sub(d) d.DialogResult = DialogResult.OK)
        Assert.Contains(CStr(folio), folios)
        Assert.Contains("DEBE ESPECIFICAR EL MOTIVO DE LA REIMPRESIÓN, POR FAVOR", textos)
        ' Exactly one audit row must hold the folio followed by the motive. The % in the pattern
        ' allows any text between them.
        Assert.Equal("1", CStr(Valor("select count(*) from auditoria where movimiento like @0", "REIMPRIME TICKET: VENTA CON FOLIO: " & folio & " %EL CLIENTE LO PIDIO")))
        ' The sale's detail: a line of 2 at 1,250.00 totals 2500.
        Dim caro = Venta("REIMPRESO CARO" & Now.Ticks, 5, 1, 1, 2500)
        Dim totalLinea As Object = Nothing
        Responder(Sub()
                      Dim f As New FormReimpresionDeTickets
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      f.cmbSucursal.SelectedValue = 5
                      f.TSBuscar.PerformClick()
                      ' Double-clicking the row raised on column 0 of the sale's row is what loads
                      ' DataGridView2 with its detail.
                      Evento(f.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, Columna(f.DataGridView1, "FOLIO").IndexOf(CStr(caro))))
                      totalLinea = f.DataGridView2.Rows(0).Cells("TOTAL").Value
                      f.Close()
                  End Sub)
        Assert.Equal(2500D, CDec(totalLinea))
        ' A withdrawal of 10005 is reprinted with its amount in words.
        Dim retiro = Dato("insert into cajamovimiento set id_sucursal = 5, id_tipomovimientocaja = 1, id_tipoventa = 1, id_usuario = 5, id_usuariosucursal = 1, id_autoriza = 5, id_autorizasucursal = 1, cantidad = 10005, fechaalta = now(), status = 1")
        ' EnSpool returns the directory whose files are read after the reprint. Impresora handles
        ' the print dialog.
        Dim spool = EnSpool(Sub() Responder(Sub()
                                                Dim f As New FormReimpresionDeTickets
                                                f.Show() : System.Windows.Forms.Application.DoEvents()
                                                ' Switching to withdrawals must happen before
                                                ' TSBuscar so that the grid lists cash movements
                                                ' instead of sales.
                                                f.rbRetiro.Checked = True
                                                f.cmbSucursal.SelectedValue = 5
                                                f.TSBuscar.PerformClick()
                                                f.DataGridView1.CurrentCell = f.DataGridView1.Rows(Columna(f.DataGridView1, "FOLIO").IndexOf(CStr(retiro))).Cells(0)
                                                f.txtMotivo.Text = "COPIA"
                                                f.TSReimprimir.PerformClick()
                                                f.Close()
                                            End Sub, DialogResult.OK, Sub(d) Impresora(d)))
        ' The text of all spooled files is joined, so the amount in words may appear in any of
        ' them.
        Assert.Contains("cantidad_letra: DIEZ MIL CINCO  PESOS", String.Concat(IO.Directory.GetFiles(spool).Select(AddressOf IO.File.ReadAllText)))
    End Sub

    <Fact>
    Public Sub J138_ReporteVentaTicket_DaTicketsEImportesPorSucursal()
        ' Both sales are at branch 26 on the same day: type 1 for 100 and type 2 for 60.
        Venta("TICKET1", 26, 1, 1, 100, "2020-05-05 12:00:00")
        Venta("TICKET2", 26, 1, 2, 60, "2020-05-05 13:00:00")
        Dim filas As List(Of String()) = Nothing
        Responder(EnMexico(Sub()
                               Dim f As New FormReporteVentaTicket
                               f.Show() : System.Windows.Forms.Application.DoEvents()
                               ' Start and end are the same day, so only these two sales of that
                               ' date are counted.
                               f.DateTimeInicio.Value = #5/5/2020# : f.DateTimeFin.Value = #5/5/2020#
                               f.TSGenerar.PerformClick()
                               filas = f.DataGridVentaPorTicket.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray()).ToList()
                               f.Close()
                           End Sub))
        ' Row 0 is branch 26: one type-1 ticket for $100.00, then a $100.00 amount. The "$" comes
        ' from the es-MX culture.
        Assert.Equal({"SUCURSAL 26", "1", "$100.00", "$100.00"}, filas(0).Take(4))
        ' Cell 4 is skipped. Cells 5 and 6 are the single type-2 ticket and its $60.00.
        Assert.Equal({"1", "$60.00"}, filas(0).Skip(5).Take(2))
        ' Row 1 is the totals row: "1.00" tickets and $100.00.
        Assert.Equal({"TOTALES:", "1.00", "$100.00"}, filas(1).Take(3))
        ' Sales by pieces, one article chosen: the report lists the 2 pieces sold at branch 26.
        Dim pz = "PIEZAS J138 " & Now.Ticks, folio = Venta(pz, 26, 1)
        Dim art = Valor("select id_articulo from articulo where nombre = @0", pz)
        ' The new unit's id is assigned to the article. Dato returns the inserted id, which is
        ' used directly as id_unidad.
        Dato("update articulo set id_unidad = @0 where id_articulo = @1", Dato("insert into unidad set unidad = 'PZA J138', status = 1"), art)
        Dato("insert into inventario set id_articulo = @0, id_sucursal = 26, status = 1", art)
        ' Movement type 15 ties the inventory movement to the sale through id_tabla.
        Dim mov = Dato("insert into inventariomovimiento set id_sucursal = 26, id_tabla = @0, id_tipomovimientoinventario = 15, status = 1", folio)
        ' The movement detail carries the 2 pieces expected in the SUC26 column.
        Dato("insert into inventariomovimientodetalle set id_sucursal = 26, id_inventariomovimiento = @0, id_inventariomovimientosucursal = 26, id_articulo = @1, cantidad = 2", mov, art)
        ' One more sold the same day at a branch closed since: it has no column, and the report is still built.
        Dato("insert into sucursal set id_sucursal = 96138, nombre = 'CERRADA J138', clave = 'CERRADA138', venta = 0, status = 0")
        Dim cerrada = Dato("insert into venta set id_sucursal = 96138, id_tipoventa = 1, id_usuario = 5, id_usuariosucursal = 1, pagototal = 50, fechaalta = now(), status = 1")
        Dim movCerrada = Dato("insert into inventariomovimiento set id_sucursal = 96138, id_tabla = @0, id_tipomovimientoinventario = 15, status = 1", cerrada)
        ' One piece is moved at the closed branch. The report must still be built, and this piece
        ' does not reach TOTAL.
        Dato("insert into inventariomovimientodetalle set id_sucursal = 96138, id_inventariomovimiento = @0, id_inventariomovimientosucursal = 96138, id_articulo = @1, cantidad = 1", movCerrada, art)
        Responder(Sub()
                      Dim f As New FormReporteVentasDeSucursalPorPiezas
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      ' Unchecking checkTodos and setting lblIDArticulo limits the report to this
                      ' one article.
                      f.checkTodos.Checked = False : f.lblIDArticulo.Text = CStr(art)
                      f.TSGenerar.PerformClick()
                      filas = f.gridConcentrado.Rows.Cast(Of DataGridViewRow).Select(Function(r) {CStr(r.Cells("ARTICULO").Value), CStr(r.Cells("SUC26").Value), CStr(r.Cells("TOTAL").Value)}).ToList()
                      f.Close()
                  End Sub)
        ' Single requires exactly one row. TOTAL equals SUC26 at 2.000 because the piece at the
        ' closed branch is not added.
        Assert.Equal({pz, "2.000", "2.000"}, filas.Single())
    End Sub

    <Fact>
    Public Sub J144_VentaExterna_SeCobraYDescuentaElInventario()
        ' Price 50 with ventaexterna = 1 makes the article appear in the external sales search.
        Dim art = Dato("insert into articulo set nombre = @0, clave = 'EXT', precioventa = 50, ventaexterna = 1, status = 1", "CAJA POLLO EXT " & Now.Ticks)
        ' Stock of 10 at area 17 covers the 3 units sold.
        Dato("insert into inventario set id_articulo = @0, id_sucursal = 17, id_tiposalida = 1, existencia = 10, status = 1", art)
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormVentasExternas
                                   f.Show() : System.Windows.Forms.Application.DoEvents()
                                   ' Saving with no articles gives the first expected message and
                                   ' leaves the form open for the sale.
                                   f.TSGuardar.PerformClick()
                                   ' The search opens FormConsultaArticulos. The callback selects
                                   ' the row whose first cell is the article id and closes the
                                   ' dialog.
                                   f.btnBusquedaArticulo.PerformClick()
                                   ' Focus enters txtCantidad and then moves to btnAgregar, as a
                                   ' user would, before the add is clicked.
                                   f.txtCantidad.Focus() : f.txtCantidad.Text = "3" : f.btnAgregar.Focus()
                                   f.btnAgregar.PerformClick()
                                   ' The client pays 200 against a total of 150.
                                   f.txtCliente.Text = "TIENDA LA ESQUINA" : f.txtPago.Text = "200"
                                   f.TSGuardar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.OK, Sub(d)
                                                             CType(d, FormConsultaArticulos).DataGridProveedores.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = CStr(art)).Selected = True
                                                             d.Close()
                                                         End Sub)
        Assert.Equal({"AGREGUE ARTICULOS PARA PODER REALIZAR UNA VENTA", "LA VENTA SE HA REALIZADO CORRECTAMENTE"}, textos)
        ' 3 × 50 gives a pagototal of 150.0000 and a line cost of 50.0000. The payment row keeps
        ' the 200.0000 that was paid, not the total.
        Assert.Equal("TIENDA LA ESQUINA|150.0000|3.0000|50.0000|200.0000", CStr(Valor("select concat(v.alias_cliente, '|', v.pagototal, '|', d.cantidad, '|', d.costo, '|', p.importe) from ventaexterna v inner join ventaexternadetalle d on d.id_ventaexterna = v.id_ventaexterna inner join ventaexternadetallepago p on p.id_ventaexterna = v.id_ventaexterna where d.id_articulo = @0", art)))
        ' The inventory movement is tied to the VENTAEXTERNA table and takes out the 3 units sold.
        Assert.Equal("3.0000", CStr(Valor("select d.cantidad from inventariomovimientodetalle d inner join inventariomovimiento m on m.id_inventariomovimiento = d.id_inventariomovimiento where m.tabla = 'VENTAEXTERNA' and d.id_articulo = @0", art)))
        ' The report of the external sales: a payment with cents counts in full in the TOTAL row.
        Dim centavos = Dato("insert into ventaexterna set id_sucursal = 17, alias_cliente = 'CENTAVOS J144', status = 1")
        Dato("insert into ventaexternadetallepago set id_sucursal = 17, id_ventaexterna = @0, id_ventaexternasucursal = 17, importe = 10.75, importereal = 10.75, status = 1", centavos)
        Dim ultima As Object() = Nothing, unica As String = Nothing
        Responder(Sub()
                      Dim r As New FormReporteVentasExternas
                      r.Show() : System.Windows.Forms.Application.DoEvents()
                      r.TSBuscar.PerformClick()
                      ' The last row of the grid is the TOTAL row.
                      Dim fila = r.gridReporte.Rows(r.gridReporte.Rows.Count - 1)
                      ' PAGADO is read as a Decimal so that the comparison with the database sum
                      ' uses exact values.
                      ultima = {fila.Cells("CLIENTE").Value, CDec(fila.Cells("PAGADO").Value)}
                      ' Searched by its folio, the one sale found has no TOTAL row after it and can be reprinted.
                      r.chkFolio.Checked = True : r.txtFolio.Text = CStr(centavos) : r.TSBuscar.PerformClick()
                      ' The current cell is set on CLIENTE of row 0, and its value is read back
                      ' below.
                      r.gridReporte.CurrentCell = r.gridReporte.Rows(0).Cells("CLIENTE")
                      ' The row count, the client and the visibility of the reprint button are
                      ' joined into one string for a single assertion.
                      unica = r.gridReporte.Rows.Count & "|" & CStr(r.gridReporte.CurrentCell.Value) & "|" & r.btnReimprimir.Visible
                      r.Close()
                  End Sub)
        ' The expected total is the sum of every active payment of area 17 read from the database.
        ' This includes the 10.75, so the TOTAL row must not round it.
        Assert.Equal(New Object() {"TOTAL", CDec(Valor("select sum(vp.importe) from ventaexternadetallepago vp inner join ventaexterna v on v.id_ventaexterna = vp.id_ventaexterna where v.status = 1 and vp.id_ventaexternasucursal = 17 and v.id_sucursal = 17"))}, ultima)
        ' One row, the client's name and a visible reprint button.
        Assert.Equal("1|CENTAVOS J144|True", unica)
    End Sub

    <Fact>
    Public Sub J144_VentaExternaAOtroPrecioSeGuardaYSeCancelaSoloEnSuArea()
        Dim art = Dato("insert into articulo set nombre = @0, clave = 'EXT', precioventa = 50, ventaexterna = 1, status = 1", "CAJA ALITA EXT " & Now.Ticks)
        Dato("insert into inventario set id_articulo = @0, id_sucursal = 17, id_tiposalida = 1, existencia = 10, status = 1", art)
        ' A sale of the other area numbered above the folios of area 17: the next sale of area 17 gets another folio than the one the form works out.
        Dato("insert into ventaexterna set id_ventaexterna = (select ifnull(max(id_ventaexterna), 0) + 100 from ventaexterna v), id_sucursal = 39, alias_cliente = 'OTRA AREA', pagototal = 10, id_tipoventa = 7, status = 1")
        Dim picker = Sub(d As Form)
                         ' One picker serves both dialogs: the article search uses
                         ' DataGridProveedores, and the general search uses gridBusqueda.
                         Dim g = If(TypeOf d Is FormConsultaArticulos, CType(d, FormConsultaArticulos).DataGridProveedores, CType(d, FormConsultaGeneral).gridBusqueda)
                         ' The selection is cleared first, so only the row chosen next is selected
                         ' when the dialog closes.
                         g.ClearSelection()
                         ' In the general search, the row must have "17" in its first cell and the
                         ' client name in its third, so the sale of the other area is never
                         ' chosen.
                         g.Rows.Cast(Of DataGridViewRow).First(Function(r) If(TypeOf d Is FormConsultaArticulos, CStr(r.Cells(0).Value) = CStr(art), CStr(r.Cells(0).Value) = "17" AndAlso CStr(r.Cells(2).Value) = "TIENDA J144")).Selected = True
                         d.Close()
                     End Sub
        ' The quantity is typed first, then the sale price is changed, and the article is added.
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormVentasExternas
                                   f.Show() : System.Windows.Forms.Application.DoEvents()
                                   f.btnBusquedaArticulo.PerformClick()
                                   ' The quantity 3 is entered before the price is changed.
                                   f.txtCantidad.Focus() : f.txtCantidad.Text = "3" : f.txtPrecioVenta.Focus()
                                   ' The price becomes 60, so the sale total is 3 × 60 = 180
                                   ' instead of 3 × 50.
                                   f.txtPrecioVenta.Text = "60" : f.btnAgregar.Focus()
                                   f.btnAgregar.PerformClick()
                                   f.txtCliente.Text = "TIENDA J144" : f.txtPago.Text = "200"
                                   f.TSGuardar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.OK, picker)
        ' Only the success message is expected, with no warning before it.
        Assert.Equal({"LA VENTA SE HA REALIZADO CORRECTAMENTE"}, textos)
        ' The joins also match on id_sucursal, so rows of the other area with the same folio do
        ' not mix in.
        Assert.Equal("TIENDA J144|180.0000|3.0000|60.0000|200.0000", CStr(Valor("select concat(v.alias_cliente, '|', v.pagototal, '|', d.cantidad, '|', d.costo, '|', p.importe) from ventaexterna v inner join ventaexternadetalle d on d.id_ventaexterna = v.id_ventaexterna and d.id_sucursal = v.id_sucursal inner join ventaexternadetallepago p on p.id_ventaexterna = v.id_ventaexterna and p.id_sucursal = v.id_sucursal where d.id_articulo = @0", art)))
        ' The other area has a sale with the same folio, with its line, payment and inventory movement.
        Dim folio = Valor("select id_ventaexterna from ventaexterna where id_sucursal = 17 and alias_cliente = 'TIENDA J144' order by id_ventaexterna desc limit 1")
        ' The sale, line, payment and movement rows of area 39 reuse the folio, so a cancellation
        ' that does not filter by area would reach them.
        Dato("insert into ventaexterna set id_ventaexterna = @0, id_sucursal = 39, alias_cliente = 'MISMO FOLIO', pagototal = 10, id_tipoventa = 7, status = 1", folio)
        Dato("insert into ventaexternadetalle set id_ventaexterna = @0, id_sucursal = 39, id_ventaexternasucursal = 39, id_articulo = @1, cantidad = 1, costo = 10, status = 1", folio, art)
        Dato("insert into ventaexternadetallepago set id_ventaexterna = @0, id_sucursal = 39, id_ventaexternasucursal = 39, id_tipopagoventa = 1, importe = 10, importereal = 10, status = 1", folio)
        Dim mov = Dato("insert into inventariomovimiento set id_sucursal = 39, tabla = 'VENTAEXTERNA', id_tabla = @0, status = 1", folio)
        Dato("insert into inventariomovimientodetalle set id_sucursal = 39, id_inventariomovimiento = @0, id_inventariomovimientosucursal = 39, id_articulo = @1, cantidad = 1, tabla = 'ventaexternadetalle', status = 1", mov, art)
        ' The sale of area 17 is looked up and cancelled.
        textos = Responder(Sub()
                               Dim f = Ventanas.FormVentasExternas
                               f.Show() : System.Windows.Forms.Application.DoEvents()
                               ' btnBuscarVenta opens the general search, and the picker chooses
                               ' the row of area 17.
                               f.btnBuscarVenta.PerformClick()
                               ' The loaded sale shows the client and the 180 total, formatted to
                               ' two decimals.
                               Assert.Equal({"TIENDA J144", "180.00"}, {f.txtCliente.Text, Format(CDec(f.txtTotal.Text), "0.00")})
                               ' The delete is confirmed with Yes through Responder.
                               f.TSEliminar.PerformClick()
                               f.Close()
                           End Sub, DialogResult.Yes, picker)
        Assert.Equal("SE HA ELIMINADO LA VENTA", textos.Last())
        ' Area 17's sale ends with status 0, while area 39's sale with the same folio keeps status
        ' 1.
        Assert.Equal("17:0 39:1", CStr(Valor("select group_concat(concat(id_sucursal, ':', status) order by id_sucursal separator ' ') from ventaexterna where id_ventaexterna = @0", folio)))
    End Sub

    <Fact>
    Public Sub J141_CancelarFolioVenta_CancelaLaVentaEnLaSucursal()
        ' The register has corte = 0 and the shift has finturno = 0 at branch 5. The sale is
        ' attached to this shift.
        Dim caja = Dato("insert into lannenex.caja set id_sucursal = 5, corte = 0, status = 1")
        Dim turno = Dato("insert into lannenex.cajaturno set id_caja = @0, id_cajasucursal = 5, id_sucursal = 5, finturno = 0, status = 1", caja)
        ' Sale type 2 with a total of 120. The form shows it as DOMICILIO.
        Dim folio = Dato("insert into lannenex.venta set id_sucursal = 5, id_tipoventa = 2, id_usuario = 5, id_usuariosucursal = 1, id_cajaturno = @0, pagototal = 120, alias_cliente = 'LUIS', status = 1", turno)
        ' Payment type 1 is shown on the form as EFECTIVO.
        Dato("insert into lannenex.ventadetallepago set id_sucursal = 5, id_venta = @0, id_ventasucursal = 5, id_tipopagoventa = 1, importereal = 120, status = 1", folio)
        ' The sale moved two loyalty cards: one redeemed 30 points, the other earned 5.
        Dim canje = Dato("insert into lannenex.tarjetapuntos set id_sucursal = 5, saldo = 100, movimientos = 1, status = 1")
        ' This card starts with 50 and earned 5 with the sale. Cancelling takes them back: 50 − 5
        ' = 45.
        Dim gana = Dato("insert into lannenex.tarjetapuntos set id_sucursal = 5, saldo = 50, movimientos = 1, status = 1")
        ' The redeeming card starts with 100 and gets its 30 points back on cancelling: 100 + 30 =
        ' 130.
        Dato("insert into lannenex.tarjetapuntosmovimiento set id_sucursal = 5, id_tarjetapuntos = @0, id_tarjetapuntossucursal = 5, id_venta = @1, id_ventasucursal = 5, puntoscanjeados = 30, status = 1", canje, folio)
        Dato("insert into lannenex.tarjetapuntosmovimiento set id_sucursal = 5, id_tarjetapuntos = @0, id_tarjetapuntossucursal = 5, id_venta = @1, id_ventasucursal = 5, puntosgenerados = 5, status = 1", gana, folio)
        Dim textos = Responder(Sub()
                                   Dim f As New FormCancelarFolioVenta
                                   f.Show() : System.Windows.Forms.Application.DoEvents()
                                   f.cmbSucursal.SelectedValue = 5
                                   ' An unknown folio entered first must give the not-found
                                   ' message, which the test reads as textos(0).
                                   f.txtFolio.Text = "99999999" : Teclear(f.txtFolio, ChrW(Keys.Enter))
                                   ' Pressing Enter on the real folio loads the sale into the
                                   ' read-only fields.
                                   f.txtFolio.Text = CStr(folio) : Teclear(f.txtFolio, ChrW(Keys.Enter))
                                   ' The four fields are joined with "|" and checked in one
                                   ' assertion.
                                   Assert.Equal("120.0000|DOMICILIO|LUIS|EFECTIVO", String.Join("|", f.txtTotalVenta.Text, f.txtTipoVenta.Text, f.txtCliente.Text, f.txtFormaPago.Text))
                                   f.TSCancelar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.Yes, Sub(d) CType(d, FormMotivoSucesos).btnAceptar.PerformClick())
        Assert.Equal("NO SE HA ENCONTRADO EL FOLIO 99999999.", textos(0))
        Assert.Equal("SE CANCELÓ CORRECTAMENTE", textos.Last())
        ' Status 3 is what a cancelled sale at branch 5 must end with.
        Assert.Equal("3", CStr(Valor("select status from lannenex.venta where id_sucursal = 5 and id_venta = @0", folio)))
        ' Exactly one event row must name the cancelled folio followed by "-".
        Assert.Equal("1", CStr(Valor("select count(*) from lannenex.sucesos where detalles like @0", "CANCELACION DE VENTA CON FOLIO: " & folio & "-%")))
        ' Each card gets back only its own points.
        Assert.Equal("130.0000 45.0000", CStr(Valor("select group_concat(saldo order by id_tarjetapuntos separator ' ') from lannenex.tarjetapuntos where id_sucursal = 5 and id_tarjetapuntos in (@0, @1)", canje, gana)))
    End Sub

    <Fact>
    Public Sub J137_AnalisisDetalleVenta_DaLaVentaDeLaSucursal()
        ' A cash sale of 100, type 1.
        Dim folio = Venta("ANALISIS", 26, 1, 1, 100, "2020-08-08 12:00:00")
        ' id_remoto = 0 keeps this payment out of the app totals.
        Dato("insert into ventadetallepago set id_sucursal = 26, id_venta = @0, id_ventasucursal = 26, id_tipopagoventa = 1, importereal = 100, id_remoto = 0, fechaalta = '2020-08-08 12:00:00', status = 1", folio)
        ' A delivery paid by card through the app (id_remoto): its amount and fee have their own totals.
        Dim app = Venta("ANALISIS APP", 26, 1, 2, 150, "2020-08-08 13:00:00")
        ' Payment type 2 with id_remoto = 1 puts the 150 in the app columns. The fee column next
        ' to it shows $7.95.
        Dato("insert into ventadetallepago set id_sucursal = 26, id_venta = @0, id_ventasucursal = 26, id_tipopagoventa = 2, importereal = 150, id_remoto = 1, fechaalta = '2020-08-08 13:00:00', status = 1", app)
        Dim filas As New List(Of String)
        Responder(EnMexico(Sub()
                      Dim f As New FormAnalisisDetalleVentaNuevo
                      f.Show() : System.Windows.Forms.Application.DoEvents()
                      f.DateTimeFecha.Value = #8/8/2020# : f.DateTimeFechaFin.Value = #8/8/2020#
                      ' The same search twice gives the same totals.
                      For i = 1 To 2
                          f.btnBuscar.PerformClick()
                          filas.Add(String.Join("|", f.DataGridAnalisisVenta.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value))))))
                      Next
                      f.Close()
                  End Sub))
        ' The branch row starts with 250 = 100 + 150 and repeats 250 after a $0.00, followed by
        ' the 100 of the cash sale.
        Assert.StartsWith("SUCURSAL 26,$250.00,$0.00,$250.00,$100.00,", filas(0))
        ' In the totals row, the 150 of the app payment and its $7.95 fee follow the four $0.00
        ' columns.
        Assert.Contains("|TOTALES:,$250.00,$0.00,$250.00,$100.00,$0.00,$0.00,$0.00,$0.00,$150.00,$7.95,", filas(0))
        ' The second search must give the same joined text as the first.
        Assert.Equal(filas(0), filas(1))
    End Sub

    <Fact>
    Public Sub J137_AnalisisPorTicket_NoMarcaEnRojoLosTicketsVigentes()
        ' A single sale in force of 80 at branch 26, with its cash payment written below.
        Dim folio = Venta("ANALISIS TICKET", 26, 1, 1, 80, "2020-08-10 12:00:00")
        Dato("insert into ventadetallepago set id_sucursal = 26, id_venta = @0, id_ventasucursal = 26, id_tipopagoventa = 1, importereal = 80, id_remoto = 0, fechaalta = '2020-08-10 12:00:00', status = 1", folio)
        Dim rojas As New List(Of String)
        Responder(EnMexico(Sub()
                               Dim f As New FormAnalisisDetalleVentaNuevo
                               f.Show() : System.Windows.Forms.Application.DoEvents()
                               ' CheckPorTicket switches the search to the per-ticket grid.
                               f.CheckPorTicket.Checked = True
                               f.ComboSucursal.SelectedValue = 26
                               f.DateTimeFecha.Value = #8/10/2020# : f.DateTimeFechaFin.Value = #8/10/2020#
                               f.btnBuscar.PerformClick()
                               For Each r As DataGridViewRow In f.DataGridporTicket.Rows
                                   ' Only the back color of the first cell is checked. The first
                                   ' cell's value is collected for any row painted red.
                                   If r.Cells(0).Style.BackColor = Drawing.Color.Red Then rojas.Add(CStr(r.Cells(0).Value))
                               Next
                               ' Two rows are expected: the single ticket and the totals row.
                               Assert.Equal(2, f.DataGridporTicket.Rows.Count)
                               f.Close()
                           End Sub))
        ' A ticket row is red only when the sale is cancelled; a sale in force and the totals row are not.
        Assert.Empty(rojas)
    End Sub

End Class
