Imports MySql.Data.MySqlClient

''' <summary>J042-J071: purchases, payables, expenses and treasury, each run through its own window.</summary>
Public Class ComprasTesoreriaTests

    ''' <summary>The globals the login leaves: admin (5, profile 5) at branch 1.</summary>
    Private Shared Sub Sesion()
        ' The same session as the purchases class, without Servidor. Menu runs it before each
        ' click.
        IDUsuario = 5 : IDUsuarioSucursal = 1 : IDPerfil = 5 : IDSucursal = 1
        Usuario = "admin" : Nombre = "ADMINISTRADOR" : NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Today
    End Sub

    ''' <summary>Clicks the main menu item as the user does; the window it opens (modal or shown) goes to ventana (Programa.Abrir).</summary>
    Private Shared Function Menu(item As ToolStripItem, ventana As Action(Of Form), Optional respuesta As DialogResult = DialogResult.Yes) As List(Of String)
        Sesion()
        ' respuesta defaults to Yes here, unlike OK in the purchases class, so tests that need OK
        ' or Cancel pass it.
        Return Abrir(Of Form)(AddressOf item.PerformClick, ventana, respuesta)
    End Function

    ''' <summary>A treasury account of a new bank with its zero balance row; returns its id.</summary>
    Private Shared Function Cuenta(nombre As String) As Integer
        ' Dato's result is used as the new row's id, so each call makes a new bank and the account
        ' points at it.
        Dim banco = Dato("insert into tesoreriabanco set banco = @0, status = 1", "BANCO " & nombre)
        Dim id = Dato("insert into tesoreriacuenta set cuenta = @0, descripcion = @0, clave = @0, id_tesoreriabanco = @1, principal = 0, status = 1", nombre, banco)
        ' A zero balance for branch 1 outside any cut. Tests raise it through the windows or by
        ' updating it directly.
        Dato("insert into tesoreriasaldo set id_sucursal = 1, id_tesoreriacuenta = @0, importe = 0, status = 1, corte = 0", id)
        Return id
    End Function

    <Fact>
    Public Sub J064_AltaDeCuentaConSuSaldoInicial()
        Dim textos = Menu(Ventanas.FormPrincipal.tFormCuentasCatalogo,
            Sub(f)
                Dim c As FormCuentasCatalogo = f
                ' The first insert, with the fields empty, gives the missing-account message.
                c.TSInsertar.PerformClick()
                ' btnAlta opens FormBancos, where the new bank is saved, with Yes passed for its
                ' questions.
                Dialogo(Of FormBancos)(Sub() c.btnAlta.PerformClick(), Sub(b)
                                                                      b.txtBanco.Text = "BANCO J064" : b.TSInsertar.PerformClick()
                                                                  End Sub, DialogResult.Yes)
                c.txtCuenta.Text = "640064" : c.txtSaldoInicial.Text = "500.00"
                ' The bank made in the dialog is looked up by name, and its id is chosen in
                ' ComboBanco.
                c.ComboBanco.SelectedValue = CInt(Valor("select id_tesoreriabanco from tesoreriabanco where banco='BANCO J064'"))
                c.TSInsertar.PerformClick()
            End Sub)
        Assert.Contains("Favor de escribir la cuenta.", textos)
        ' The initial 500.00 becomes the balance of the new account.
        Assert.Equal(500D, CDec(Valor("select s.importe from tesoreriasaldo s join tesoreriacuenta c using (id_tesoreriacuenta) where c.cuenta='640064'")))
    End Sub

    <Fact>
    Public Sub J069_PresupuestoDelMesPorSucursalEImpreso()
        ' Another branch already has this year's row; branch 2 has none and gets its own.
        Dato("insert into presupuestos set id_sucursal = 96069, año = year(curdate()), status = 1")
        Dim reporte As String = ""
        Dim textos = Menu(Ventanas.FormPrincipal.PresupuestoToolStripMenuItem,
            Sub(f)
                Dim p As FormPresupuestos = f
                ' btnBuscar loads the rows. The value edited in the first row must end up in the
                ' current month of branch 2, the branch that had no row for the year.
                p.btnBuscar.PerformClick()
                p.grdPresupuestos.Rows(0).Cells(3).Value = 1234.5
                p.TSGuardar.PerformClick()
                ' Printing opens FormReporte, and its viewer text is kept for the checks.
                Dialogo(Of FormReporte)(Sub() p.TSImprimir.PerformClick(), Sub(r) reporte = r.CrystalReportViewer1.Text, DialogResult.Yes)
            End Sub)
        ' Month columns are named in Spanish and indexed by month minus one: in March, index 2
        ' gives MARZO.
        Dim mes = "ENERO,FEBRERO,MARZO,ABRIL,MAYO,JUNIO,JULIO,AGOSTO,SEPTIEMBRE,OCTUBRE,NOVIEMBRE,DICIEMBRE".Split(","c)(Today.Month - 1)
        ' sum covers whatever branch-2 rows the year has, and they must add up to 1234.5.
        Assert.Equal(1234.5D, CDec(Valor("select sum(" & mes & ") from presupuestos where año = year(curdate()) and id_sucursal = 2")))
        Assert.Contains("Se guardó exitosamente el presupuesto.", textos)
        Assert.Contains("PRESUPUESTO DEL AÑO: " & Today.Year, reporte)
        Assert.Contains("1234.5", reporte)
    End Sub

    <Fact>
    Public Sub J071_NominaDeLaSemanaPorSucursal()
        Menu(Ventanas.FormPrincipal.NóminaPorSucursalToolStripMenuItem,
            Sub(f)
                Dim n As FormNominaSucursal = f
                n.TSBuscar.PerformClick()
                ' The row whose first cell is branch 2.
                Dim fila = n.grdNominaSucursales.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = 2)
                fila.Cells(2).Value = 1000 : fila.Cells(5).Value = 100
                ' Setting the two amounts makes the window show 1000 + 100 = 1100 before anything
                ' is saved.
                Assert.Equal(1100D, CDec(fila.Cells(6).Value))
                n.TSGuardar.PerformClick()
            End Sub)
        ' The saved importe plus bono must give the same 1100 for the current year.
        Assert.Equal(1100D, CDec(Valor("select importe + bono from nominaporsucursal where id_sucursal = 2 and anio = year(curdate())")))
    End Sub

    <Fact>
    Public Sub J065_SaldoInicialDeUnaCuenta()
        Dim id = Cuenta("CTA J065")
        Menu(Ventanas.FormPrincipal.tFormSaldosIniciales,
            Sub(f)
                Dim s As FormSaldosIniciales = f
                ' The account made above is found by id_tesoreriacuenta, and INICIAL is given
                ' 750.50 as text.
                s.DataGridSaldos.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("id_tesoreriacuenta").Value) = id).Cells("INICIAL").Value = "750.50"
                ' TSCorte saves the opening, and OK answers its questions.
                s.TSCorte.PerformClick()
            End Sub, DialogResult.OK)
        ' The opening is saved as an initial movement of 750.5 for the account.
        Assert.Equal(750.5D, CDec(Valor("select importe from tesoreriamovimientocuenta where inicial = 1 and id_tesoreriatipomovimiento = 3 and id_tesoreriacuentamovimiento = @0", id)))
        ' The balance goes from 0 to 750.5.
        Assert.Equal(750.5D, CDec(Valor("select importe from tesoreriasaldo where id_tesoreriacuenta = @0", id)))
        ' An account cut the user declines: nothing is said of a cut, and the window stays open.
        Dim abierta As Boolean
        Dim textos = Menu(Ventanas.FormPrincipal.tFormSaldosCuentas,
            Sub(f)
                Dim s As FormSaldosCuentas = f
                s.DateFecha.Value = Today.AddDays(-60)
                s.btnBuscar.PerformClick()
                s.TSCorte.PerformClick()
                abierta = Not s.IsDisposed
            End Sub, DialogResult.Cancel)
        ' Single requires the question to be the only message shown.
        Assert.StartsWith("¿Desea guardar estos saldos como corte del ", textos.Single())
        Assert.True(abierta)
    End Sub

    <Fact>
    Public Sub J066_MovimientosDeUnaCuentaConSuSaldo()
        Dim id = Cuenta("CTA J066")
        Dato("insert into tesoreriamovimientocuenta set id_sucursal = 1, id_tesoreriatipomovimiento = 3, id_tesoreriacuentamovimiento = @0, importe = 300, status = 1, observacion = 'SALDO INICIAL', inicial = 1", id)
        ' An opening of 300 and a payment of 120, so the running balance ends at 300 - 120 = 180.
        Dato("insert into tesoreriamovimientocuenta set id_sucursal = 1, id_tesoreriatipomovimiento = 1, id_tesoreriacuentamovimiento = @0, importe = 120, status = 1, observacion = 'PAGO'", id)
        Dim saldo As Object = Nothing, filas As Integer
        Menu(Ventanas.FormPrincipal.tFormReporteMovimientodeCuentas,
            Sub(f)
                Dim r As FormReporteMovimientodeCuentas = f
                r.ComboCuenta.SelectedValue = id : r.DateInicio.Value = Today : r.DateFin.Value = Today
                r.btnBuscar.PerformClick()
                ' Three rows are expected, and the last one holds the final balance.
                filas = r.DataGridMovimientos.Rows.Count
                saldo = r.DataGridMovimientos.Rows(filas - 1).Cells(6).Value
                ' Unchecking the account box empties the account list; a detail search then ends quietly, not on an empty account id.
                r.CheckCuenta.Checked = True : r.CheckCuenta.Checked = False
                r.btnBuscar.PerformClick()
            End Sub)
        Assert.Equal(3, filas)
        Assert.Equal(180D, CDec(saldo))
        ' An entry before a later SALDO INICIAL: the closing SALDO FINAL restarts there as the running balance does.
        Dim otra = Cuenta("CTA2 J066")
        Dato("insert into tesoreriamovimientocuenta set id_sucursal = 1, id_tesoreriatipomovimiento = 2, id_tesoreriacuentamovimiento = @0, importe = 300, status = 1, observacion = 'ENTRADA'", otra)
        Dato("insert into tesoreriamovimientocuenta set id_sucursal = 1, id_tesoreriatipomovimiento = 3, id_tesoreriacuentamovimiento = @0, importe = 1000, status = 1, observacion = 'SALDO INICIAL', inicial = 1", otra)
        ' The balances run 300 after the entry, 1000 at the opening (it restarts, not 1300), 900
        ' after the 100 payment, and 900 as the closing.
        Dato("insert into tesoreriamovimientocuenta set id_sucursal = 1, id_tesoreriatipomovimiento = 1, id_tesoreriacuentamovimiento = @0, importe = 100, status = 1, observacion = 'PAGO'", otra)
        Dim saldos As New List(Of Decimal)
        Menu(Ventanas.FormPrincipal.tFormReporteMovimientodeCuentas,
            Sub(f)
                Dim r As FormReporteMovimientodeCuentas = f
                r.ComboCuenta.SelectedValue = otra : r.DateInicio.Value = Today : r.DateFin.Value = Today
                r.btnBuscar.PerformClick()
                saldos.AddRange(r.DataGridMovimientos.Rows.Cast(Of DataGridViewRow).Select(Function(g) CDec(g.Cells(6).Value)))
            End Sub)
        Assert.Equal({300D, 1000D, 900D, 900D}, saldos)
        ' An opening cancelled earlier stays cancelled through an account cut, and the Concentrado still lists the account
        ' (the cut is dated two days back: the other tests move money today, and a cut on or after a date closes it).
        Dato("insert into tesoreriamovimientocuenta set id_sucursal = 1, id_tesoreriatipomovimiento = 3, id_tesoreriacuentamovimiento = @0, importe = 999, status = 0, observacion = 'SALDO INICIAL', inicial = 1, fechaalta = now() - interval 3 day", id)
        Menu(Ventanas.FormPrincipal.tFormSaldosCuentas,
            Sub(f)
                Dim s As FormSaldosCuentas = f
                s.DateFecha.Value = Today.AddDays(-2)
                s.btnBuscar.PerformClick()
                s.TSCorte.PerformClick()
            End Sub, DialogResult.OK)
        Dim cuentas As New List(Of String)
        Menu(Ventanas.FormPrincipal.tFormReporteMovimientodeCuentas,
            Sub(f)
                Dim r As FormReporteMovimientodeCuentas = f
                ' With Concentrado checked, the search fills DataGridConcentrado, read here as
                ' account and amount.
                r.CheckConcentrado.Checked = True
                r.DateInicio.Value = Today : r.DateFin.Value = Today
                r.btnBuscar.PerformClick()
                cuentas.AddRange(r.DataGridConcentrado.Rows.Cast(Of DataGridViewRow).Select(Function(g) CStr(g.Cells(2).Value) & " " & CStr(g.Cells(6).Value)))
            End Sub)
        ' The cancelled 999 is not counted, so 300 - 120 = 180 remains the amount.
        Assert.Contains("CTA J066 180.00", cuentas)
    End Sub

    ''' <summary>A supplier with its address (city, postal code, colony); returns its id.</summary>
    Private Shared Function Proveedor(nombre As String) As Integer
        ' Each call makes its own city, postal code and colony, so no two suppliers share address
        ' rows. J056 expects this address printed as JUAREZ 1 CENTRO MONTERREY 64000.
        Dim ciudad = Dato("insert into ciudad set ciudad = 'MONTERREY', status = 1")
        Dim cp = Dato("insert into cp set cp = '64000', id_ciudad = @0, status = 1", ciudad)
        Dim colonia = Dato("insert into colonia set nombre = 'CENTRO', id_cp = @0, status = 1", cp)
        ' The address ids go into id_ciudad, cp and colonia, and Dato's result is returned as the
        ' supplier's id.
        Return Dato("insert into proveedor set nombre = @0, razonsocial = @0, rfc = 'XAXX010101000', email = 'p@x.mx', calle = 'JUAREZ', numeroext = '1', " &
                        "id_ciudad = @1, cp = @2, colonia = @3, telefono = '8181', status = 1", nombre, ciudad, cp, colonia)
    End Function

    ''' <summary>The row of the grid whose cell col holds texto.</summary>
    Private Shared Function Fila(grid As DataGridView, col As Object, texto As String) As DataGridViewRow
        ' FirstOrDefault returns Nothing when no row matches, so a caller that goes on to .Cells
        ' stops there with a null reference.
        Return grid.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) CStr(r.Cells(col).Value & "") = texto)
    End Function

    <Fact>
    Public Sub J052_CorteDeFacturasDeCompras()
        Dim prov = Proveedor("PROV J052")
        Dato("insert into compra set id_proveedor = @0, id_sucursal = 1, factura = 'F052', total = 250, status = 1", prov)
        Dim total As Object = Nothing
        Menu(Ventanas.FormPrincipal.tFormCorteFacturaCompras,
            Sub(f)
                Dim c As FormCorteFacturaCompras = f
                ' The range ends tomorrow, so a purchase saved today falls inside it.
                c.DateTimeInicio.Value = Today : c.DateTimeFin.Value = Today.AddDays(1)
                c.TSGenerar.PerformClick()
                ' The row for invoice F052 carries the purchase's 250 in TOTALCOMPRAS.
                total = Fila(c.DataGridFacturasCompras, "FACTURACOMPRA", "F052").Cells("TOTALCOMPRAS").Value
            End Sub)
        Assert.Equal(250D, CDec(total))
    End Sub

    <Fact>
    Public Sub J053_ComprasDelDia()
        Dim prov = Proveedor("PROV J053")
        Dato("insert into compra set id_proveedor = @0, id_sucursal = 1, factura = 'F053', subtotal = 100, iva = 16, total = 116, status = 1", prov)
        Dim hallada As DataGridViewRow = Nothing
        Menu(Ventanas.FormPrincipal.tFormReporteCompraDia,
            Sub(f)
                Dim r As FormReporteCompraDia = f
                ' No date is set before the search, and the purchase inserted today must still
                ' appear.
                r.btnBuscar.PerformClick()
                hallada = Fila(r.DataGridCompra, 2, "F053")
            End Sub)
        Assert.Equal("PROV J053", hallada.Cells(1).Value)
        ' 100 plus 16 of tax gives the 116 shown.
        Assert.Equal(116D, CDec(hallada.Cells(6).Value))
    End Sub

    <Fact>
    Public Sub J054_CuentasPorPagarConSuDeuda()
        Dim prov = Proveedor("PROV J054")
        Dim cxp = Dato("insert into cuentaporpagar set id_proveedor = @0, id_sucursal = 1, factura = 'F054', total = 500, status = 1, pagado = 0", prov)
        ' 500 owed with 200 paid leaves 300 as DEUDA.
        Dato("insert into cuentaporpagarabono set id_cuentaporpagar = @0, id_cuentaporpagarsucursal = 1, abono = 200, status = 1", cxp)
        Dim deuda As Object = Nothing
        Dim pagadoVisible As Boolean = True
        ' The window's logged errors are counted beforehand, to check that the search adds none.
        Dim errores = Valor("select count(*) from log where forma = 'FormReporteCxP'")
        Dim textos = Menu(Ventanas.FormPrincipal.tFormReporteCxP,
            Sub(f)
                Dim r As FormReporteCxP = f
                ' A search by supplier with no name typed gives the first message.
                r.CheckProveedor.Checked = True
                r.TSBuscar.PerformClick()
                r.CheckProveedor.Checked = False
                r.TSBuscar.PerformClick()
                ' The row is found by supplier id and payable id, both compared as text.
                deuda = r.DataCXP.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells(0).Value) = CStr(prov) And CStr(x.Cells(2).Value) = CStr(cxp)).Cells("DEUDA").Value
                pagadoVisible = r.DataCXP.Columns("PAGADO").Visible
            End Sub)
        Assert.Contains("ESCRIBA EL NOMBRE DEL PROVEEDOR", textos(0))
        Assert.Equal(300D, CDec(deuda))
        ' PAGADO only colours the rows; the search hides it without an error (which the program logs).
        Assert.False(pagadoVisible)
        Assert.Equal(errores, Valor("select count(*) from log where forma = 'FormReporteCxP'"))
    End Sub

    <Fact>
    Public Sub J054_CuentasPagadasResumidasDelProveedorElegido()
        Dim prov = Proveedor("PROV J054 PAGADA")
        For Each p In {prov, Proveedor("PROV J054 OTRA")}
            ' Both suppliers have 90 paid today. Only the chosen one may appear in the summary,
            ' followed by the totals row.
            Dato("insert into cuentaporpagar set id_proveedor = @0, id_sucursal = 1, importe = 90, total = 90, status = 1, pagado = 1, fechapago = now()", p)
        Next
        Dim nombres As New List(Of String)
        Menu(Ventanas.FormPrincipal.tFormReporteCuentasPagadas,
            Sub(f)
                Dim r As FormReporteCuentasPagadas = f
                r.DateInicio.Value = Today : r.DateFin.Value = Today
                ' The supplier id as the supplier search leaves it.
                r.lblIDProveedor.Text = CStr(prov)
                r.CheckResumido.Checked = True
                r.btnBuscar.PerformClick()
                nombres.AddRange(r.DataResumido.Rows.Cast(Of DataGridViewRow).Select(Function(g) CStr(g.Cells(0).Value)))
            End Sub)
        Assert.Equal({"PROV J054 PAGADA", "TOTALES: "}, nombres)
    End Sub

    <Fact>
    Public Sub J056_ListaDeProveedoresImpresa()
        Proveedor("PROV J056")
        Dim reporte = ""
        Menu(Ventanas.FormPrincipal.ReporteDeProveedoresToolStripMenuItem,
            Sub(f)
                Dim p As FormProveedoresReporte = f
                ' The filter J056 narrows the printed list to this supplier.
                p.txtBuscar.Text = "J056"
                Dialogo(Of FormReporte)(Sub() p.TSImprimir.PerformClick(), Sub(r) reporte = r.CrystalReportViewer1.Text, DialogResult.Yes)
            End Sub)
        Assert.Contains("PROV J056", reporte)
        Assert.Contains("JUAREZ 1 CENTRO MONTERREY 64000", reporte)
    End Sub

    <Fact>
    Public Sub J062_GastosDelDia()
        Dim prov = Proveedor("PROV J062")
        ' The expense G062, 100 plus 16 of tax, and a payable of the same 116.
        Dim gasto = Dato("insert into compragasto set id_proveedor = @0, id_sucursal = 1, id_tipopagocompra = 2, folio = 'G062', subtotal = 100, iva = 16, total = 116, status = 1", prov)
        Dato("insert into cuentaporpagar set id_compragasto = @0, id_compragastosucursal = 1, id_proveedor = @1, id_sucursal = 1, total = 116, status = 1", gasto, prov)
        Dim hallada As DataGridViewRow = Nothing
        Menu(Ventanas.FormPrincipal.tFormReporteGastoDiario,
            Sub(f)
                Dim r As FormReporteGastoDiario = f
                r.DateTimePicker1.Value = Today
                r.btnBuscar.PerformClick()
                hallada = Fila(r.DataGridGastos, 4, "G062")
            End Sub)
        Assert.Equal("PROV J062", hallada.Cells(3).Value)
        Assert.Equal(116D, CDec(hallada.Cells(8).Value))
    End Sub

    <Fact>
    Public Sub J062_GastosDeAcreedoresDelProveedorElegido()
        Dim prov = Proveedor("PROV J062 ACREEDOR")
        For Each p In {prov, Proveedor("PROV J062 OTRO")}
            Dim gasto = Dato("insert into compragasto set id_proveedor = @0, id_sucursal = 1, total = 58, status = 1", p)
            ' Each expense of 58 has one detail of 50 plus 8 of tax. Only the chosen supplier's
            ' expense may be listed.
            Dato("insert into compragastodetalle set id_compragasto = @0, id_compragastosucursal = 1, id_sucursal = 1, importe = 50, iva = 8, status = 1", gasto)
        Next
        Dim nombres As New List(Of String)
        Menu(Ventanas.FormPrincipal.tFormReporteGastosAcreedores,
            Sub(f)
                Dim r As FormReporteGastosAcreedores = f
                r.DateIngresoInicio.Value = Today : r.DateIngresoFin.Value = Today
                ' The supplier id as the supplier search leaves it.
                r.lblIDProveedor.Text = CStr(prov)
                r.TSBuscar.PerformClick()
                nombres.AddRange(r.DataGridCompras.Rows.Cast(Of DataGridViewRow).Select(Function(g) CStr(g.Cells(1).Value)))
            End Sub)
        Assert.Equal({"PROV J062 ACREEDOR"}, nombres)
    End Sub

    <Fact>
    Public Sub J067_CorteDeCuentaConsultadoYCancelado()
        Dim id = Cuenta("CTA J067")
        ' A cut dated yesterday, with the account's balance of 900 tied to it.
        Dim corte = Dato("insert into tesoreriacorte set id_sucursal = 1, id_usuario = 5, id_usuariosucursal = 1, status = 1, fechaalta = curdate() - interval 1 day")
        Dato("update tesoreriasaldo set corte = @0, importe = 900, id_usuario = 5, id_usuariosucursal = 1 where id_tesoreriacuenta = @1", corte, id)
        Dim saldo As Object = Nothing
        Dim textos = Menu(Ventanas.FormPrincipal.tFormReporteCorteCuenta,
            Sub(f)
                Dim r As FormReporteCorteCuenta = f
                ' Generating with no cut id gives the first message.
                r.TSGenerar.PerformClick()
                r.txtIDCorte.Text = CStr(corte)
                r.TSGenerar.PerformClick()
                ' The row for CTA J067 carries the balance of 900 read from the cut.
                saldo = Fila(r.DataGridCortes, 3, "CTA J067").Cells(4).Value
            End Sub)
        Menu(Ventanas.FormPrincipal.tFormCancelacionCorteCuenta,
            Sub(f)
                Dim c As FormCancelacionCorteCuenta = f
                c.ComboCuenta.SelectedValue = id
                c.btnBuscar.PerformClick()
                ' TSEliminar asks for a reason, which is typed in txtCancelacion and accepted. The
                ' cut's balance row then goes to status 0.
                c.TSEliminar.PerformClick()
                c.txtCancelacion.Text = "ERROR DE CAPTURA"
                c.btnAceptar.PerformClick()
            End Sub)
        Assert.Equal("Es necesario seleccionar un corte", textos(0))
        Assert.Equal(900D, CDec(saldo))
        Assert.Equal(0, CInt(Valor("select status from tesoreriasaldo where id_tesoreriacuenta = @0", id)))
    End Sub

    <Fact>
    Public Sub J046_FacturaAsignadaAUnaCuentaDeProveedorDeSucursal()
        Dim prov = Proveedor("PROV J046")
        Dato("update proveedor set proveedorsucursal = 1 where id_proveedor = @0", prov)
        ' A branch-2 payable with no invoice yet.
        Dim cxp = Dato("insert into cuentaporpagar set id_proveedor = @0, id_sucursal = 2, total = 80, status = 1, pagado = 0", prov)
        Dim textos = Menu(Ventanas.FormPrincipal.tFormAsignarFactura,
            Sub(f)
                Dim a As FormAsignarFactura = f
                ' The first insert, before any invoice is typed, asks for it.
                a.TSInsertar.PerformClick()
                Fila(a.DataGridFactura, "id_cuentaporpagar", CStr(cxp)).Cells("Seleccionar").Value = True
                a.txtFactura.Text = "FAC046"
                ' The ticked payable gets FAC046.
                a.TSInsertar.PerformClick()
            End Sub, DialogResult.OK)
        Assert.Equal("Es necesario especificar la factura", textos(0))
        Assert.Equal("FAC046", Valor("select factura from cuentaporpagar where id_cuentaporpagar = @0", cxp))
    End Sub

    <Fact>
    Public Sub J055_ComparativoDeComprasYVentasPorSucursal()
        Dim columnas As New List(Of String)
        Dim textos = Menu(Ventanas.FormPrincipal.tFormReporteComparativoComprasVentas,
            Sub(f)
                Dim r As FormReporteComparativoComprasVentas = f
                ' Generating before a branch is chosen gives the message.
                r.TSGenerar.PerformClick()
                r.cmbSucursal.SelectedValue = 16 : r.DateFecha.Value = Today
                r.TSGenerar.PerformClick()
                columnas.AddRange(r.DataGridComprasVentas.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
            End Sub)
        Assert.Equal("DEBE SELECCIONAR UN VENDEDOR", textos(0))
        ' Each other branch is preceded by SUC16, the chosen one, so SUC02 becomes SUC16, SUC02.
        ' With 15 branches that gives 2 + 30 + 2 = 34 headers.
        Assert.Equal({"ID_ARTICULO", "ARTICULO"}.Concat({"SUC02", "SUCCE", "SUCJU", "SUCMO", "SUCCA", "SUCZD", "SUCSR", "SUCBI", "SUCVG", "SUCVU", "SUCAL", "SUCPS", "SUCGP", "SUCGA", "SUC30"}.SelectMany(Function(c) {"SUC16", c})).Concat({"ACUMULADO", "ACUMULADOSUC"}), columnas)
    End Sub

    <Fact>
    Public Sub J045_CompraRevisadaYAutorizada()
        ' A purchase in status 3 waits in the review window.
        Dim compra = Dato("insert into compra set id_proveedor = @0, id_sucursal = 1, factura = 'F045', total = 90, status = 3", Proveedor("PROV J045"))
        Menu(Ventanas.FormPrincipal.tFormRevisionCompras,
            Sub(f)
                Dim r As FormRevisionCompras = f
                Dim c = Fila(r.DataGridCompra, "FOLIO", CStr(compra)).Cells("AUTORIZA")
                r.DataGridCompra.CurrentCell = c
                c.Value = True
                ' Authorising it sets status 2.
                r.TSInsertar.PerformClick()
            End Sub, DialogResult.OK)
        Assert.Equal(2, CInt(Valor("select status from compra where id_compra = @0", compra)))
        ' The payables side then cancels the reviewed purchase.
        Menu(Ventanas.FormPrincipal.tFormRevisionComprasCXP,
            Sub(f)
                Dim r As FormRevisionComprasCXP = f
                Dim c = Fila(r.DataGridCompra, "FOLIO", CStr(compra)).Cells("AUTORIZA")
                r.DataGridCompra.CurrentCell = c
                c.Value = True
                ' TSEliminar in the payables review cancels it, setting status 0.
                r.TSEliminar.PerformClick()
            End Sub, DialogResult.OK)
        Assert.Equal(0, CInt(Valor("select status from compra where id_compra = @0", compra)))
    End Sub

    <Fact>
    Public Sub J063_GastoDeCorteCancelado()
        Dim gasto = Dato("insert into gasto set gasto = 'LUZ J063', id_gastotipo = 1, status = 1")
        Dim cgs = Dato("insert into compragastosucursal set id_sucursal = 1, id_tipopagocompra = 1, folio = 'G063', fechaalta = curdate(), total = 50, status = 1")
        ' A branch expense dated today, folio G063, with one detail row of 50.
        Dim det = Dato("insert into compragastosucursaldetalle set id_compragastosucursal = @0, id_sucursal = 1, id_gasto = @1, importe = 50, status = 1", cgs, gasto)
        Menu(Ventanas.FormPrincipal.tFormCancelacionGastosMovtos,
            Sub(f)
                Dim c As FormCancelacionGastosMovtos = f
                c.dtpFecha.Value = Today : c.bnBuscar.PerformClick()
                Fila(c.DataGridCancelacion, "Folio", "G063").Cells("Seleccion").Value = True
                ' TSEliminar and then btnAceptar cancel the ticked detail and log the incident.
                c.TSEliminar.PerformClick()
                c.btnAceptar.PerformClick()
            End Sub, DialogResult.OK)
        Assert.Equal(0, CInt(Valor("select status from compragastosucursaldetalle where id_compragastosucursaldetalle = @0", det)))
        Assert.Equal("Cancelación de Gastos", Valor("select procedimiento from sucesos where forma = 'FormCancelacionGastosMovtos' order by 1 desc limit 1"))
    End Sub

End Class
