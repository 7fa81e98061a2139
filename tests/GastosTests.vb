''' <summary>J057-J061, J070: expenses and the sales budget report, each run through its own window.</summary>
Public Class GastosTests

    ''' <summary>Clicks the main menu item as the user does (admin, profile 5, at branch 1); the window of type T it opens goes to ventana.</summary>
    Private Shared Function Menu(Of T As Form)(item As ToolStripItem, ventana As Action(Of T), Optional respuesta As DialogResult = DialogResult.OK) As List(Of String)
        ' The same session reset as the other Menu helpers, with the branch fixed at 1.
        IDUsuario = 5 : IDUsuarioSucursal = 1 : IDPerfil = 5 : IDSucursal = 1
        Usuario = "admin" : Nombre = "ADMINISTRADOR" : NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Today
        ' AddressOf binds to the item passed in, so the item is taken when Menu is called.
        ' respuesta, OK unless given, is the answer for the boxes.
        Return Abrir(Of T)(AddressOf item.PerformClick, ventana, respuesta)
    End Function

    ''' <summary>Runs accion answering its boxes; in the lookup it opens, picks the row whose first cell is id.</summary>
    Private Shared Function Elegir(accion As Action, id As Integer, Optional respuesta As DialogResult = DialogResult.OK) As List(Of String)
        ' Responder runs accion and answers its boxes with respuesta. Each opened dialog d goes to
        ' the handler below.
        Return Responder(accion, respuesta, Sub(d)
                                                ' Only a dialog holding a DataGridProveedores grid
                                                ' (found at any depth) counts as the lookup. Any
                                                ' other dialog is left alone.
                                                Dim g = TryCast(d.Controls.Find("DataGridProveedores", True).FirstOrDefault(), DataGridView)
                                                If g Is Nothing Then Return
                                                Try
                                                    ' Ids are compared as strings, so the cell's numeric
                                                    ' type does not matter. First throws if no row
                                                    ' matches, and the Finally still closes the lookup,
                                                    ' so a failed pick does not leave it blocking.
                                                    g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = CStr(id)).Selected = True
                                                Finally
                                                    d.Close()
                                                End Try
                                            End Sub)
    End Function

    ''' <summary>Presses a key on a control, with its KeyDown.</summary>
    Private Shared Sub Tecla(control As Control, tecla As Keys)
        ' OnKeyDown is protected, so it is called through reflection on the Control type. This
        ' runs the control's KeyDown handlers directly, without focus or a message loop.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {New KeyEventArgs(tecla)})
    End Sub

    ''' <summary>An expense concept and an expense company of the test, with id, and the 16% VAT rate 97000.</summary>
    Private Shared Sub Concepto(id As Integer, nombre As String)
        ' The concept and the company share one id, so a test can pick both with a single number;
        ' the concept's type is 1.
        Dato("insert into gasto set id_gasto = @0, gasto = @1, id_gastotipo = 1, status = 1", id, nombre)
        Dato("insert into gastoempresa set id_gastoempresa = @0, empresa = @1, clave = @0, status = 1", id, "EMPRESA " & nombre)
        ' insert ignore keeps repeated calls from different tests from failing on the existing
        ' 97000 row.
        Dato("insert ignore into iva set id_iva = 97000, iva = 16, status = 1")
    End Sub

    <Fact>
    Public Sub J057_AltaDeGastoYDeEmpresa()
        Dato("insert into gastotipo set id_gastotipo = 97057, gastotipo = 'OPERATIVO J057', status = 1")
        Dim textos = Menu(Of FormAltaGastos)(Ventanas.FormPrincipal.tFormAltaGastos,
            Sub(g)
                g.TSInsertar.PerformClick()
                ' A name of only spaces with a valid type; the trimmed-name count below proves it
                ' was not stored.
                g.txtGasto.Text = "   " : g.ComboTipoGasto.SelectedValue = 97057 : g.TSInsertar.PerformClick()
                g.txtGasto.Text = "LUZ J057" : g.ComboTipoGasto.SelectedValue = 97057 : g.TSInsertar.PerformClick()
            End Sub)
        textos.AddRange(Menu(Of FormAltaEmpresa)(Ventanas.FormPrincipal.tFormAltaEmpresa,
            Sub(m)
                m.txtEmpresa.Text = "EMPRESA J057" : m.TSInsertar.PerformClick()
                ' The company is tried first without a key, which gives the key message, then
                ' saved with E57.
                m.txtClave.Text = "E57" : m.TSInsertar.PerformClick()
            End Sub))
        Assert.Contains("Favor de escribir el nombre del gasto", textos)
        Assert.Contains("Favor de escribir la clave de la empresa", textos)
        Assert.Equal("0", Valor("select count(*) from gasto where id_gastotipo = 97057 and trim(gasto) = ''"))
        Assert.Equal("OPERATIVO J057", Valor("select t.gastotipo from gasto g join gastotipo t using (id_gastotipo) where g.gasto='LUZ J057'"))
        Assert.Equal("E57", Valor("select clave from gastoempresa where empresa='EMPRESA J057' and status=1"))
    End Sub

    <Fact>
    Public Sub J058_GastoSinFacturaRegistradoYLuegoFacturado()
        Concepto(97058, "RENTA J058")
        Dim textos = Menu(Of FormCompraGastos)(Ventanas.FormPrincipal.tFormCompraGastos,
            Sub(c)
                c.TSInsertar.PerformClick()
                Elegir(Sub() c.btnBuscarServicio.PerformClick(), 97058)
                Tecla(c.txtServicio, Keys.Escape)
                ' Rate 97000 is 16 %, so 200 gives 32 of VAT and a 232 total.
                c.txtImporte.Text = "200" : c.ComboIVA.SelectedValue = 97000 : c.ComboEmpresa.SelectedValue = 97058
                c.btnAgregar.PerformClick()
                c.ComboTipoPago.SelectedValue = 2 : c.txtObservaciones.Text = "J058"
                c.TSInsertar.PerformClick()
            End Sub)
        Dim id = CInt(Valor("select id_compragasto from compragasto where observaciones = 'J058'"))
        ' Unbilled (facturado 0), with the header, the payable and the line all agreeing: 200 + 32
        ' = 232.
        Assert.Equal("232.0000|0|200.0000|32.0000|232.0000", Valor("select concat(c.total, '|', c.facturado, '|', d.importe, '|', d.iva, '|', x.total) from compragasto c join compragastodetalle d using (id_compragasto) join cuentaporpagar x using (id_compragasto) where d.id_gasto = 97058 and d.id_gastoempresa = 97058"))
        Menu(Of FormFacturarGastos)(Ventanas.FormPrincipal.tFormFacturarGastos,
            Sub(l)
                ' Setting CurrentCell on the row whose cell 0 is the saved id selects that
                ' purchase for the next button.
                l.DataGridCompras.CurrentCell = l.DataGridCompras.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = id).Cells(2)
                ' TSExcel on the list opens the purchase in FormCompraGastos, where its TSExcel
                ' saves the invoice folio.
                Dialogo(Of FormCompraGastos)(Sub() l.TSExcel.PerformClick(),
                    Sub(c)
                        c.CheckFactura.Checked = True : c.txtFolioFacturaProveedor.Text = "FAC J058"
                        c.TSExcel.PerformClick()
                    End Sub)
            End Sub)
        ' The empty-list message appeared somewhere in the first window's session.
        Assert.Contains("Debe agregar al menos 1 gasto para poder guardar", textos)
        Assert.Equal("FAC J058|1", Valor("select concat(factura, '|', facturado) from compragasto where id_compragasto = @0", id))
    End Sub

    <Fact>
    Public Sub J059_GastoDeUnAcreedor()
        Concepto(97059, "PAPELERIA J059")
        ' homoclave AJ59 and folio '0' make up the expense folio asserted below.
        Dato("insert into proveedor set id_proveedor = 97059, nombre = 'ACREEDOR J059', razonsocial = 'ACREEDOR J059', homoclave = 'AJ59', folio = '0', factura = '0', insumo = 0, status = 1")
        Dim textos = Menu(Of FormCompraGastosProveedor)(Ventanas.FormPrincipal.tFormCompraGastosProveedor,
            Sub(c)
                c.TSInsertar.PerformClick()
                Elegir(Sub() c.btnBuscarProveedor.PerformClick(), 97059)
                Tecla(c.txtProveedor, Keys.Escape)
                Elegir(Sub() c.btnBuscarServicio.PerformClick(), 97059)
                Tecla(c.txtServicio, Keys.Escape)
                ' ComboSucursal takes the company id 97059 from Concepto; 500 plus 16 % is 580.
                c.txtImporte.Text = "500" : c.ComboIVA.SelectedValue = 97000 : c.ComboSucursal.SelectedValue = 97059
                c.btnAgregar.PerformClick()
                c.ComboTipoPago.SelectedValue = 2
                c.TSInsertar.PerformClick()
            End Sub, DialogResult.Yes)
        ' The first box of the session is the missing-creditor check.
        Assert.Equal("ES NECESARIO SELECCIONAR EL ACREEDOR.", textos(0))
        Assert.Equal("INFORMACIÓN GUARDADA CON ÉXITO.", textos.Last())
        ' The folio joins homoclave, today's month-day and the supplier's folio as it was (0). The
        ' supplier's folio is then 1.
        Assert.Equal("AJ59-" & Today.ToString("MM-dd") & "-0|580.0000|500.0000|580.0000", Valor("select concat(c.folio, '|', c.total, '|', d.importe, '|', x.total) from compragasto c join compragastodetalle d using (id_compragasto) join cuentaporpagar x using (id_compragasto) where c.id_proveedor = 97059 and d.id_gastoempresa = 97059"))
        Assert.Equal("1", CStr(Valor("select folio from proveedor where id_proveedor = 97059")))
    End Sub

    <Fact>
    Public Sub J060_RecordatorioDeGastoPorSucursal()
        Concepto(97060, "AGUA J060")
        Dim textos = Menu(Of FormAltaGastoRecordatorio)(Ventanas.FormPrincipal.tFormAltaGastoRecordatorio,
            Sub(r)
                r.TSInsertar.PerformClick()
                Elegir(Sub() r.btnBuscar.PerformClick(), 97060)
                ' The asserted row shows these choices stored as periodo 2, pay day 15 and a start
                ' of 1 March of this year.
                r.ComboSucursal.SelectedValue = 2 : r.ComboPeriodo.SelectedIndex = 1 : r.txtDiaPago.Text = "15" : r.ComboInicia.SelectedIndex = 2
                r.btnGuardar.PerformClick()
                r.TSInsertar.PerformClick()
            End Sub)
        ' The first box of the session asks for at least one reminder.
        Assert.Equal("Favor de agregar al menos 1 recordatorio", textos(0))
        Assert.Equal("AGUA J060|2|2|15|" & Today.Year & "-03-01", Valor("select concat(detalle, '|', id_sucursal, '|', round(periodo), '|', diapago, '|', inicia) from gastodetalle where id_gasto = 97060 and status = 1"))
    End Sub

    <Fact>
    Public Sub J061_GastoPagadoConLaCajaDeTesoreria()
        Concepto(97061, "GASOLINA J061")
        ' An open box (corte 0) dated yesterday; the expense's date is asserted to match it.
        Dato("insert into tesoreriacaja set id_tesoreriacaja = 97061, id_sucursal = 1, fechacaja = curdate() - interval 1 day, corte = 0, status = 1")
        ' The open balance of the account with principal = 2 must drop by exactly the 150 paid.
        Dim saldo = CDec(Valor("select importe from tesoreriasaldo s join tesoreriacuenta c using (id_tesoreriacuenta) where c.principal = 2 and s.corte = 0 and s.status = 1"))
        Try
            Menu(Of FormGastosCorteDiario)(Ventanas.FormPrincipal.tFormGastosCorteDiario,
                Sub(g)
                    Elegir(Sub() g.btnBuscarServicio.PerformClick(), 97061)
                    Tecla(g.txtServicio, Keys.Escape)
                    g.txtImporte.Text = "150" : g.ComboEmpresa.SelectedValue = 97061
                    g.btnAgregar.PerformClick()
                    g.TSInsertar.PerformClick()
                End Sub, DialogResult.Yes)
        Finally
            ' The box is deactivated even if the window fails, so it does not stay open for other
            ' tests.
            Dato("update tesoreriacaja set status = 0 where id_tesoreriacaja = 97061")
        End Try
        Assert.Equal("150.0000|150.0000|" & Today.AddDays(-1).ToString("yyyy-MM-dd"), Valor("select concat(c.total, '|', d.importe, '|', date(c.fechaalta)) from compragastosucursal c join compragastosucursaldetalle d using (id_compragastosucursal) where d.id_gasto = 97061"))
        Assert.Equal(saldo - 150, CDec(Valor("select importe from tesoreriasaldo s join tesoreriacuenta c using (id_tesoreriacuenta) where c.principal = 2 and s.corte = 0 and s.status = 1")))
        ' The latest event logged by this form records "GASTO" and the concept name.
        Assert.Equal("GASTO GASOLINA J061", Valor("select detalles from sucesos where forma = 'FormGastosCorteDiario' order by id_suceso desc limit 1"))
    End Sub

    <Fact>
    Public Sub J070_PresupuestoDeVentaDeAyerEImpreso()
        ' A sale at branch 5 at noon yesterday, so yesterday's figure for that branch includes it.
        Dato("insert into venta set id_venta = 97070, id_sucursal = 5, pagototal = 970.7, status = 1, fechaalta = curdate() - interval 1 day + interval 12 hour")
        ' As profile 3 the menu refuses with the message checked below. Menu then resets the
        ' profile to 5, and the report opens.
        IDPerfil = 3
        Dim textos = Responder(Sub() Ventanas.FormPrincipal.PresupuestoDeVentaToolStripMenuItem.PerformClick())
        Dim venta As Object = Nothing, reporte = ""
        Menu(Of FormReportePresupuestoVenta)(Ventanas.FormPrincipal.PresupuestoDeVentaToolStripMenuItem,
            Sub(p)
                p.TSMostrarPresupuesto.PerformClick()
                ' Waits until the main form's background worker is idle and the report window is
                ' enabled again.
                Esperar(Function() Not Ventanas.FormPrincipal.bgwEspera.IsBusy AndAlso p.Enabled)
                venta = p.grdPresupuesto.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("SUCURSAL").Value) = "SUCURSAL 5").Cells("VENTA_DIA").Value
                Dialogo(Of FormReporte)(Sub() p.TSImprimir.PerformClick(), Sub(r) reporte = r.CrystalReportViewer1.Text, DialogResult.Yes)
            End Sub, DialogResult.Yes)
        Assert.Equal("Solo personal de tesorería o gerencia puede ver ésta información.", textos(0))
        ' The expected value is yesterday's whole sum for branch 5, so other sales of that day are
        ' counted too.
        Dim ayer = CDec(Valor("select sum(pagototal) from venta where id_sucursal = 5 and status = 1 and date(fechaalta) = curdate() - interval 1 day"))
        Assert.Equal(ayer, CDec(venta))
        ' The title uses the long date of the current culture, in capitals.
        Assert.Contains("PRESUPUESTO DE VENTA DE: " & Today.AddDays(-1).ToLongDateString.ToUpper, reporte)
        Assert.Contains("SUCURSAL 5", reporte)
    End Sub

End Class
