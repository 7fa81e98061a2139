''' <summary>J042-J051: suppliers, purchases, orders, credit notes, counter-receipts and payables, each through its own window.</summary>
Public Class ComprasPagosTests

    ''' <summary>The globals the login leaves: admin (5, profile 5) at branch 1.</summary>
    Private Shared Sub Sesion()
        IDUsuario = 5 : IDUsuarioSucursal = 1 : IDPerfil = 5 : IDSucursal = 1
        Usuario = "admin" : Nombre = "ADMINISTRADOR" : NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Today : Servidor = 1
    End Sub

    ''' <summary>Clicks the main menu item after the login's globals; the window it opens goes to ventana then closes (Programa.Abrir).</summary>
    Private Shared Function Menu(item As ToolStripItem, ventana As Action(Of Form), Optional respuesta As DialogResult = DialogResult.OK) As List(Of String)
        ' Resetting the session inside Menu, not once per test, matters for tests that open
        ' several windows in a row, such as J043 with four; each window then opens with the same
        ' login state, whatever an earlier window changed.
        Sesion()
        ' The menu click is the action Abrir runs to open the window, and respuesta, OK unless
        ' given, is handed on with it. The list that comes back is what the tests search for the
        ' program's messages, such as the required-field text in J042.
        Return Abrir(Of Form)(AddressOf item.PerformClick, ventana, respuesta)
    End Function

    ''' <summary>A supplier, and below a treasury account with its balance, under ids of the tests.</summary>
    Private Shared Sub Proveedor(id As Integer, nombre As String)
        ' @1 is bound twice, so the trade name and the legal name are the same text. The fixed id
        ' lets a test find its supplier again by id in queries and by name in the lookup grids,
        ' where PROV J048 is typed into the supplier search.
        Dato("insert into proveedor set id_proveedor = @0, nombre = @1, razonsocial = @1, rfc = 'XAXX010101000', status = 1", id, nombre)
    End Sub

    Private Shared Sub Cuenta(id As Integer, nombre As String, saldo As Decimal)
        Dato("insert into tesoreriabanco set id_tesoreriabanco = @0, banco = @1, status = 1", id, "BANCO " & nombre)
        Dato("insert into tesoreriacuenta set id_tesoreriacuenta = @0, cuenta = @1, descripcion = @1, clave = @1, id_tesoreriabanco = @0, principal = 0, status = 1", id, nombre)
        ' corte = 0 leaves the balance outside any cut. J048 points it at a cut row dated today,
        ' so a payment from that account falls in a closed day.
        Dato("insert into tesoreriasaldo set id_sucursal = 1, id_tesoreriacuenta = @0, importe = @1, status = 1, corte = 0", id, saldo)
    End Sub

    ''' <summary>
    ''' The cell value &amp; "" turns an empty (Nothing) cell into "" before comparing, and col may
    ''' be a column name or an index. First throws when no row matches, so a row the window did not
    ''' load fails the test at the lookup itself.
    ''' </summary>
    Private Shared Function Fila(grid As DataGridView, col As Object, texto As String) As DataGridViewRow
        Return grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(col).Value & "") = texto)
    End Function

    ''' <summary>Picks the first row of a lookup list (BusquedaGrid) with Enter, as the user does.</summary>
    Private Shared Sub Elegir(g As DataGridView)
        ' DataGridView refuses a hidden cell as its current cell, so the first visible cell of row
        ' 0 is used. Rows(0) throws when the search found nothing, which fails the test before
        ' Enter is sent.
        g.CurrentCell = g.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Enter(g)
    End Sub

    ''' <summary>Presses Enter on the control.</summary>
    Private Shared Sub Enter(c As Control)
        ' OnKeyDown is protected, so it is found on Control by reflection and invoked with a new
        ' KeyEventArgs for Enter. This raises only KeyDown, and the window does not need focus for
        ' it; handlers on KeyPress or KeyUp do not run.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(Keys.Enter)})
    End Sub

    ''' <summary>Picks the value in the combo as the user does (SelectionChangeCommitted).</summary>
    Private Shared Sub Escoger(c As ComboBox, valor As Object)
        ' Setting SelectedValue from code never raises SelectionChangeCommitted, which WinForms
        ' raises only for user changes. The value is set first so that the committed handler,
        ' invoked next by reflection, reads the new selection.
        c.SelectedValue = valor
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs accion in the program's locale, accepting its summaries to check and printing each ticket on TICKETS into a fresh spool; returns what was printed.</summary>
    Private Shared Function Imprimiendo(accion As Action, Optional respuesta As DialogResult = DialogResult.OK) As String
        ' EnSpool gives the path of the spool folder and wraps the rest, and EnMexico sets the
        ' locale inside it. Responder runs accion and hands each dialog to the handler: a dialog
        ' for which Impresora returns True is left there, other dialogs that are not
        ' formMsgValidar are left as they are, and a formMsgValidar summary is accepted.
        Dim spool = EnSpool(Sub() EnMexico(Sub() Responder(accion, respuesta, Sub(d)
                                             If Impresora(d) OrElse Not TypeOf d Is formMsgValidar Then Return
                                             ' PerformClick on a disabled button does nothing, so
                                             ' the Accept button is enabled first. That way the
                                             ' summary is accepted whatever the window decided
                                             ' about enabling it.
                                             CType(d, formMsgValidar).btnAceptar.Enabled = True
                                             CType(d, formMsgValidar).btnAceptar.PerformClick()
                                         End Sub)))
        ' Joins the text of every file in the spool folder, in the order GetFiles returns them.
        ' When the folder does not exist, the empty array gives an empty string, and the test then
        ' fails on its Contains checks rather than here.
        Return String.Concat(If(IO.Directory.Exists(spool), IO.Directory.GetFiles(spool).Select(AddressOf IO.File.ReadAllText), {}))
    End Function

    ''' <summary>Runs accion with the program's window thread in the program's locale (es-MX, whose dates it writes and reads back).</summary>
    Private Shared Sub EnMexico(accion As Action)
        ' antes is filled inside the first EnPrograma call and read in the second, so both touch
        ' the window thread's culture. accion itself is called on the calling thread.
        Dim antes As Globalization.CultureInfo = Nothing
        EnPrograma(Sub()
                       antes = Threading.Thread.CurrentThread.CurrentCulture
                       ' Culture belongs to each thread, so es-MX is set on the window thread
                       ' where the window code formats and reads dates. J043 and Imprimiendo rely
                       ' on it.
                       Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
                   End Sub)
        Try
            accion()
        Finally
            ' The Finally puts the saved culture back even when accion throws, so later tests keep
            ' theirs. Nested calls unwind in order: in J043, the inner call from Imprimiendo
            ' restores es-MX, and the outer call then restores the original culture.
            EnPrograma(Sub() Threading.Thread.CurrentThread.CurrentCulture = antes)
        End Try
    End Sub

    <Fact>
    Public Sub J048_ContraReciboImpresoYPagado()
        Proveedor(96048, "PROV J048")
        ' Both accounts hold 1000, more than the 250 owed, so the balance never blocks a payment
        ' here; only the cut refuses the first one.
        Cuenta(96048, "CTA J048", 1000)
        ' An account whose cut was made today (FormSaldosCuentas; removed after use): a payment from it would fall in the closed day.
        Cuenta(96148, "CTA J148", 1000)
        ' The cut row is dated curdate(), and the next update makes it the cut of account 96148's
        ' balance row. Together they put today inside a closed cut for that account.
        Dato("insert into tesoreriacorte set id_tesoreriacorte = 96148, fechaalta = curdate(), status = 1")
        Dato("update tesoreriasaldo set corte = 96148 where id_tesoreriacuenta = 96148")
        ' This billing entity is chosen in ComboFacturacion, and its razonsocial must appear on
        ' the printed counter-receipt.
        Dato("insert into sucursalfactura set id_sucursalfactura = 96048, razonsocial = 'RAZON J048', status = 1")
        ' An unpaid payable of 250 for invoice F048. The same 250 is the amount expected in the
        ' treasury movement once it is paid.
        Dato("insert into cuentaporpagar set id_cuentaporpagar = 96048, id_proveedor = 96048, id_sucursal = 1, factura = 'F048', total = 250, status = 1, pagado = 0")
        ' pagadaEnCorte starts at -1, so if it is never read the check against 0 fails instead of
        ' passing by default.
        Dim ticket = "", folio = "", pagadaEnCorte = -1
        ' textos gathers the messages of the whole session, which must include the closed-day
        ' warning.
        Dim textos = Menu(Ventanas.FormPrincipal.tFormContraRecibos,
            Sub(f)
                Dim c As FormContraRecibos = f
                c.txtProveedor.Text = "PROV J048"
                ' Picking from the supplier lookup fills DataGridFacturas with that supplier's
                ' invoices, where 96048 is found next.
                Elegir(c.DataGridBusquedaProveedor)
                Fila(c.DataGridFacturas, "ID_CUENTAPORPAGAR", "96048").Cells("CONTRARECIBO").Value = True
                c.ComboFacturacion.SelectedValue = 96048
                ' txtID already holds the folio the save will use, and it is read before the
                ' insert. The final check expects the saved detail row to carry it.
                folio = c.txtID.Text
                ' Saving prints the ticket, whose text must name the billing entity and the
                ' invoice.
                ticket = Imprimiendo(Sub() c.TSInsertar.PerformClick())
                ' Typing the folio back and pressing Enter reloads the saved counter-receipt, so
                ' its invoices can be paid.
                c.txtID.Text = folio
                Enter(c.txtID)
                c.CheckTodos.Checked = True
                ' Account 96148 is the one whose balance belongs to today's cut. This payment is
                ' therefore refused with the closed-day warning, and pagado stays 0.
                c.ComboCuenta.SelectedValue = 96148
                c.TSPagar.PerformClick()
                ' Read right after the refused attempt, while the window is still open.
                pagadaEnCorte = CInt(Valor("select pagado from cuentaporpagar where id_cuentaporpagar = 96048"))
                ' The cut row is removed before the second payment, since a cut on or after a date
                ' closes that date. Leaving it would keep today closed for later payments.
                Dato("delete from tesoreriacorte where id_tesoreriacorte = 96148")
                c.ComboCuenta.SelectedValue = 96048
                ' Paid from 96048, which has no cut, the payable gets pagado 1 and a treasury
                ' movement of 250.
                c.TSPagar.PerformClick()
            End Sub)
        Assert.Equal(0, pagadaEnCorte)
        Assert.Contains(textos, Function(t) t.StartsWith("Ya existe corte en la fecha"))
        Assert.Contains("RAZON J048", ticket)
        Assert.Contains("F048", ticket)
        ' CStr makes the id from the database comparable with the folio text read from txtID.
        Assert.Equal(folio, CStr(Valor("select id_contrarecibo from contrarecibodetalles where id_cuentaporpagar = 96048")))
        Assert.Equal(1, CInt(Valor("select pagado from cuentaporpagar where id_cuentaporpagar = 96048")))
        Assert.Equal(250D, CDec(Valor("select importe from tesoreriamovimientocuenta where id_cuentaporpagar = 96048")))
    End Sub

    <Fact>
    Public Sub J042_AltaDeProveedorConSuDomicilioYTipoDeArticulo()
        ' The address rows are chained by id, colonia to cp to ciudad, so the three combos below
        ' can each offer 96042 in turn.
        Dato("insert into ciudad set id_ciudad = 96042, ciudad = 'CIUDAD J042', status = 1")
        Dato("insert into cp set id_cp = 96042, id_ciudad = 96042, cp = '96042', status = 1")
        Dato("insert into colonia set id_colonia = 96042, id_cp = 96042, nombre = 'COLONIA J042', status = 1")
        ' An article type offered in CheckedTipoArticuloProveedor. Ticking it must leave a
        ' proveedortipoarticulo row for the new supplier.
        Dato("insert into tipoarticuloproveedor set id_tipoarticuloproveedor = 96042, tipo = 'TIPO J042', status = 1")
        Dim textos = Menu(Ventanas.FormPrincipal.tFormAltaProveedores,
            Sub(f)
                Dim p As FormAltaProveedores = f
                ' The first insert, with every field empty, only raises the required-field
                ' message, which is textos(0).
                p.TSInsertar.PerformClick()
                p.txtNombre.Text = "PROV J042" : p.txtRazon.Text = "RAZON J042" : p.txtHomoclave.Text = "H42"
                p.txtCalle.Text = "HIDALGO" : p.txtNumEx.Text = "42" : p.txtTelefono.Text = "8142"
                ' City and postal code go through Escoger, so each committed-selection handler
                ' runs in address order; the colony is only set.
                Escoger(p.comboCiudad, 96042) : Escoger(p.ComboCP, 96042) : p.ComboColonias.SelectedValue = 96042
                ' RadioInsumo is checked last, and the saved supplier is later looked up with
                ' insumo = 1.
                p.RadioServicio.Checked = True : p.RadioInsumo.Checked = True
                ' Items are DataRowView rows whose first column is the type id. FindIndex gives -1
                ' when 96042 is missing, and SetItemChecked then throws.
                p.CheckedTipoArticuloProveedor.SetItemChecked(p.CheckedTipoArticuloProveedor.Items.Cast(Of DataRowView).ToList().FindIndex(Function(r) CInt(r(0)) = 96042), True)
                ' The second insert saves the supplier with every field filled.
                p.TSInsertar.PerformClick()
            End Sub)
        Assert.StartsWith("Este campo es requerido", textos(0))
        ' colonia is compared with the text '96042', the colony id the window stored. The
        ' supplier's id is taken from this row for the next checks.
        Dim id = CInt(Valor("select id_proveedor from proveedor where nombre = 'PROV J042' and colonia = '96042' and insumo = 1"))
        Assert.Equal(96042, CInt(Valor("select id_tipoarticuloproveedor from proveedortipoarticulo where id_proveedor = @0", id)))
        Assert.Equal("8142", Valor("select telefono from proveedor where id_proveedor = @0", id))
        ' Its purchase folios are numbered from 1 (Compra Proveedores, J043).
        Assert.Equal("1", Valor("select folio from proveedor where id_proveedor = @0", id))
        ' The list exported through the window's TSExcel button must contain the new supplier as
        ' well.
        Assert.Contains("PROV J042", SistemaTests.Excel(Function(p) p.tFormAltaProveedores, Function(f As FormAltaProveedores) f.TSExcel))
    End Sub

    <Fact>
    Public Sub J049_CuentaPorPagarPagadaCanceladaYReactivada()
        Proveedor(96049, "PROV J049")
        Cuenta(96049, "CTA J049", 1000)
        ' Two unpaid payables of one supplier. 96049 (400) is paid, and 96149 (70) is cancelled
        ' and then brought back.
        Dato("insert into cuentaporpagar set id_cuentaporpagar = 96049, id_proveedor = 96049, id_sucursal = 1, factura = 'F049', total = 400, status = 1, pagado = 0")
        Dato("insert into cuentaporpagar set id_cuentaporpagar = 96149, id_proveedor = 96049, id_sucursal = 1, factura = 'F149', total = 70, status = 1, pagado = 0")
        Dim cancelada = -1
        Menu(Ventanas.FormPrincipal.tFormCuentasporPagar,
            Sub(f)
                Dim c As FormCuentasporPagar = f
                ' marcar makes the PAGADO cell current before ticking it, so the window takes that
                ' row as the one being edited.
                Dim marcar = Sub(id As String)
                                 Dim r = Fila(c.DataGridFacturas, "ID_CUENTAPORPAGAR", id)
                                 c.DataGridFacturas.CurrentCell = r.Cells("PAGADO")
                                 r.Cells("PAGADO").Value = True
                             End Sub
                marcar("96049")
                ' Paying 96049 from account 96049 takes 400 off the 1000 balance, leaving 600.
                c.ComboCuenta.SelectedValue = 96049
                c.TSInsertar.PerformClick()
                marcar("96149")
                ' TSEliminar asks for a reason in FormMotivoSucesos. Accepting it cancels 96149
                ' and records the incident checked at the end.
                Dialogo(Of FormMotivoSucesos)(Sub() c.TSEliminar.PerformClick(), Sub(m) m.btnAceptar.PerformClick())
                ' status is read while the window is open, before the reactivation, and must be 0
                ' here.
                cancelada = CInt(Valor("select status from cuentaporpagar where id_cuentaporpagar = 96149"))
                ' On the cancelled list, marking 96149 and clicking TSExcel returns it to status
                ' 1, as the final checks show.
                c.RadioCancelados.Checked = True
                marcar("96149")
                c.TSExcel.PerformClick()
                c.RadioActivos.Checked = True
            End Sub)
        Assert.Equal(1, CInt(Valor("select pagado from cuentaporpagar where id_cuentaporpagar = 96049")))
        Assert.Equal(600D, CDec(Valor("select importe from tesoreriasaldo where id_tesoreriacuenta = 96049")))
        Assert.Equal(0, cancelada)
        Assert.Equal(1, CInt(Valor("select status from cuentaporpagar where id_cuentaporpagar = 96149")))
        ' order by 1 desc takes the latest incident of this window by its first column.
        Assert.Equal("CANCELACION DE CUENTAS POR PAGAR", Valor("select procedimiento from sucesos where forma = 'FormCuentasporPagar' order by 1 desc limit 1"))
    End Sub

    <Fact>
    Public Sub J050_AbonoAProveedorDesdeUnaCuenta()
        Proveedor(96050, "PROV J050")
        Dato("update proveedor set insumo = 1 where id_proveedor = 96050")
        Cuenta(96050, "CTA J050", 1000)
        Dato("insert into compra set id_compra = 96050, id_proveedor = 96050, id_sucursal = 1, factura = 'F050', total = 300, status = 1")
        ' The payable repeats the purchase's 300 and points at it through id_compra.
        Dato("insert into cuentaporpagar set id_cuentaporpagar = 96050, id_compra = 96050, id_proveedor = 96050, id_sucursal = 1, total = 300, status = 1, pagado = 0")
        ' An incident type of the window that is told at once (criterion 3, INMEDIATO): its mail goes out on the save.
        Dim tipo = Dato("insert into tipo_suceso set clave = 'FormAbonosProveedor', id_criterioaceptacion = 3, descripcion = 'ABONO J050', status = 1")
        Dim textos As List(Of String) = Nothing
        ' Enviados returns the mails sent while the window runs, so textos has to be filled inside
        ' the lambda.
        Dim correos = Enviados(Sub() textos = Menu(Ventanas.FormPrincipal.tFormAbonosProveedor,
            Sub(f)
                Dim a As FormAbonosProveedor = f
                a.txtProveedor.Text = "PROV J050"
                Elegir(a.DataGridBusquedaProveedor)
                a.ComboCuenta.SelectedValue = 96050
                ' 500 is more than the 300 owed, so applying it is refused with the first message.
                a.txtAbono.Text = "500"
                a.btnAplicar.PerformClick()
                ' 300 matches the debt. The abono is 300, the payable becomes paid, and the
                ' account goes from 1000 to 700.
                a.txtAbono.Text = "300"
                a.btnAplicar.PerformClick()
                ' Saving opens FormMotivoSucesos. Choosing the immediate incident type there is
                ' what sends the mail.
                Dialogo(Of FormMotivoSucesos)(Sub() a.TSInsertar.PerformClick(), Sub(m)
                                                                                    m.ComboTipoSuceso.SelectedValue = CInt(tipo)
                                                                                    m.btnAceptar.PerformClick()
                                                                                End Sub)
            End Sub))
        Assert.Equal("El abono no puede ser mayor a la deuda, favor de verificar", textos(0))
        ' Exactly one mail must carry both the subject and the cell naming the supplier.
        Assert.Single(correos, Function(c) c.Contains("Subject: Informacion de sucesos Inmediatos") AndAlso c.Contains(">ABONO A PROVEEDOR: PROV J050</td>"))
        Assert.Equal(300D, CDec(Valor("select abono from cuentaporpagarabono where id_cuentaporpagar = 96050")))
        Assert.Equal(1, CInt(Valor("select pagado from cuentaporpagar where id_cuentaporpagar = 96050")))
        Assert.Equal(700D, CDec(Valor("select importe from tesoreriasaldo where id_tesoreriacuenta = 96050")))
        ' Pays the amount from the account over the supplier's invoices (the last of the comma-separated amounts applied
        ' in turn), saving the given times.
        Dim pagar = Sub(cuenta As Integer, abono As String, veces As Integer)
                        Menu(Ventanas.FormPrincipal.tFormAbonosProveedor,
                            Sub(f)
                                Dim a As FormAbonosProveedor = f
                                a.txtProveedor.Text = "PROV J050"
                                Elegir(a.DataGridBusquedaProveedor)
                                a.ComboCuenta.SelectedValue = cuenta
                                ' Each amount overwrites txtAbono and is applied in turn, so with
                                ' "2300,300" the later 300 replaces the 2300.
                                For Each monto In abono.Split(","c)
                                    a.txtAbono.Text = monto
                                    a.btnAplicar.PerformClick()
                                Next
                                ' Each save passes through the reason dialog with the same
                                ' incident type. Saving twice shows that a second save after a
                                ' refusal pays nothing either.
                                For vez = 1 To veces
                                    Dialogo(Of FormMotivoSucesos)(Sub() a.TSInsertar.PerformClick(), Sub(m)
                                                                                                        m.ComboTipoSuceso.SelectedValue = CInt(tipo)
                                                                                                        m.btnAceptar.PerformClick()
                                                                                                    End Sub)
                                Next
                            End Sub)
                    End Sub
        ' A part of an invoice larger than the account's balance: the account pays, and loses, only the part applied.
        Dato("insert into compra set id_compra = 96150, id_proveedor = 96050, id_sucursal = 1, factura = 'F150', total = 900, status = 1")
        Dato("insert into cuentaporpagar set id_cuentaporpagar = 96150, id_compra = 96150, id_proveedor = 96050, id_sucursal = 1, total = 900, status = 1, pagado = 0")
        ' With 96050 already paid, the 100 goes on invoice 96150, which stays unpaid, and the
        ' account drops from 700 to 600.
        pagar(96050, "100", 1)
        ' concat renders the abono with its four stored decimals, hence 100.0000|0.
        Assert.Equal("100.0000|0", CStr(Valor("select concat(a.abono, '|', c.pagado) from cuentaporpagarabono a inner join cuentaporpagar c on c.id_cuentaporpagar = a.id_cuentaporpagar where a.id_cuentaporpagar = 96150")))
        Assert.Equal(600D, CDec(Valor("select importe from tesoreriasaldo where id_tesoreriacuenta = 96050")))
        ' Two invoices that each fit the account's balance but not together: the second is refused and the first is
        ' undone with it, and saving once more pays nothing.
        Cuenta(96051, "CTA2 J050", 2000)
        Dato("insert into compra set id_compra = 96250, id_proveedor = 96050, id_sucursal = 1, factura = 'F250', total = 1500, status = 1")
        Dato("insert into cuentaporpagar set id_cuentaporpagar = 96250, id_compra = 96250, id_proveedor = 96050, id_sucursal = 1, total = 1500, status = 1, pagado = 0")
        ' Left on the invoices are 900 - 100 = 800 and 1500. 2300 covers both; each fits within
        ' 2000, but 2300 does not. Neither save pays, and the balance stays 2000.
        pagar(96051, "2300", 2)
        Assert.Equal(2000D, CDec(Valor("select importe from tesoreriasaldo where id_tesoreriacuenta = 96051")))
        ' The abono total stays at the earlier 100.
        Assert.Equal(100D, CDec(Valor("select sum(abono) from cuentaporpagarabono where id_cuentaporpagar in (96150, 96250)")))
        ' 2300 applied and then 300 instead: only the 300 is paid, none of the 2300 left on the second invoice.
        pagar(96051, "2300,300", 1)
        ' Only 300 leaves the account: 2000 - 300 = 1700.
        Assert.Equal(1700D, CDec(Valor("select importe from tesoreriasaldo where id_tesoreriacuenta = 96051")))
        ' The earlier 100 plus this 300 gives 400.
        Assert.Equal(400D, CDec(Valor("select sum(abono) from cuentaporpagarabono where id_cuentaporpagar in (96150, 96250)")))
    End Sub

    <Fact>
    Public Sub J051_ComprasDeSucursalACuentaPorPagar()
        Proveedor(96051, "PROV J051")
        ' The supplier is set as a branch supplier, and is then picked in cmbProveedor.
        Dato("update proveedor set insumo = 1, proveedorsucursal = 1 where id_proveedor = 96051")
        Dato("insert into articulo set id_articulo = 96051, nombre = 'PAN J051', clave = 'PAN J051', costo = 5, status = 1")
        Dato("insert into articuloproveedor set id_articuloproveedor = 96051, id_articulo = 96051, id_proveedor = 96051, status = 1")
        ' A branch-2 purchase of 50: ten of the article at 5 each, as its detail row states.
        Dato("insert into compra set id_compra = 96051, id_proveedor = 96051, id_sucursal = 2, total = 50, status = 1")
        Dato("insert into compradetalle set id_compradetalle = 96051, id_compra = 96051, id_comprasucursal = 2, id_sucursal = 2, id_articulo = 96051, cantidadtotal = 10, preciounitario = 5, importe = 50, status = 1")
        Dim detalle As New List(Of String)
        Dim total = ""
        Menu(Ventanas.FormPrincipal.tFormCuentasporPagarSucursal,
            Sub(f)
                Dim c As FormCuentasporPagarSucursal = f
                ' Escoger runs the supplier combo's committed handler, as a user's pick would.
                Escoger(c.cmbProveedor, 96051)
                c.fecha1.Value = Today : c.fecha2.Value = Today
                ' Generating over today totals the supplier's branch purchases: 10 × 5 = 50 in
                ' txtTotal.
                c.TSGenerar.PerformClick()
                total = c.txtTotal.Text
                Dialogo(Of FormComprasSucursal)(Sub() c.TSDetalles.PerformClick(),
                    Sub(d) detalle.AddRange(d.gridCompras.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells("PROVEEDOR").Value) = "PROV J051").Select(Function(r) CStr(r.Cells("ARTICULO").Value) & " " & CDec(r.Cells("CANTIDAD").Value))))
                c.txtDetalle.Text = "PAN DE LA SEMANA"
                ' Saving with the detail text, with Yes answered, leaves a payable of 50 in status
                ' 3 carrying that detail.
                c.TSGuardar.PerformClick()
            End Sub, DialogResult.Yes)
        Assert.Equal("50", total)
        Assert.Equal({"PAN J051 10.0000"}, detalle)
        Assert.Equal(50D, CDec(Valor("select total from cuentaporpagar where id_proveedor = 96051 and status = 3 and detalle = 'PAN DE LA SEMANA'")))
    End Sub

    <Fact>
    Public Sub J044_PedidoAProveedorPorDebajoDelReorden()
        Proveedor(96044, "PROV J044")
        Dato("update proveedor set insumo = 1 where id_proveedor = 96044")
        Dato("insert into articulo set id_articulo = 96044, nombre = 'ACEITE J044', clave = 'ACEITE J044', status = 1")
        Dato("insert into articuloproveedor set id_articuloproveedor = 96044, id_articulo = 96044, id_proveedor = 96044, status = 1")
        ' Stock 2 under a reorder point of 10, so the order line for this article is 10 - 2 = 8.
        Dato("insert into inventario set id_inventario = 96044, id_articulo = 96044, id_sucursal = 1, existencia = 2, reorden = 10, status = 1")
        Dim pedido As Object = Nothing
        Dim avisos = Menu(Ventanas.FormPrincipal.tFormPedidos,
            Sub(f)
                Dim p As FormPedidos = f
                p.txtBusqueda.Text = "PROV J044"
                Elegir(p.DataGridBusquedaCodigo)
                ' TSInsertar saves the order built from the supplier's articles that are under
                ' their reorder points.
                p.TSInsertar.PerformClick()
                ' Searching orders and picking the last folio in the combo reloads the order just
                ' saved.
                p.CheckBusquedaPedido.Checked = True
                p.ComboFolio.SelectedIndex = p.ComboFolio.Items.Count - 1
                p.btnBuscarPedido.PerformClick()
                Dim r = Fila(p.DataGridPedido, "ID_ARTICULO", "96044")
                ' The loaded quantity is kept to check it against that arithmetic, 8.
                pedido = r.Cells("PEDIDO").Value
                ' The loaded line changed to 9 with its supplier choice left empty: it keeps its 8, and the user is told.
                r.Cells("PEDIDO").Value = "9" : r.Cells("MODIFICADO").Value = 1
                p.DataGridPedido.CurrentCell = r.Cells("PROVEEDORCAMBIO")
                ' Evento raises the grid's dirty-state handler on PROVEEDORCAMBIO, as editing that
                ' cell would.
                Evento(p.DataGridPedido, "OnCurrentCellDirtyStateChanged", EventArgs.Empty)
                ' The save refuses the change while the supplier choice is empty, so the line
                ' keeps 8 in the database.
                p.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal(8D, CDec(pedido))
        Assert.StartsWith("No se pudo modificar el pedido", avisos.Last())
        Assert.Equal(8D, CDec(Valor("select cantidad from pedidoproveedordetalle where id_articulo = 96044 and id_proveedor = 96044 and status = 1")))
        ' Two more articles of the supplier, the last row's supplier choice left empty: nothing of the order is saved, and the user is told.
        For Each a In {96144, 96244}
            Dato("insert into articulo set id_articulo = @0, nombre = @1, clave = @1, status = 1", a, "ACEITE " & a)
            Dato("insert into articuloproveedor set id_articuloproveedor = @0, id_articulo = @0, id_proveedor = 96044, status = 1", a)
            Dato("insert into inventario set id_inventario = @0, id_articulo = @0, id_sucursal = 1, existencia = 2, reorden = 10, status = 1", a)
        Next
        Dim textos = Menu(Ventanas.FormPrincipal.tFormPedidos,
            Sub(f)
                Dim p As FormPedidos = f
                p.txtBusqueda.Text = "PROV J044"
                Elegir(p.DataGridBusquedaCodigo)
                ' The dirty supplier cell is on the last row. The whole order is refused, and no
                ' row of it is saved.
                p.DataGridPedido.CurrentCell = p.DataGridPedido.Rows(p.DataGridPedido.Rows.Count - 1).Cells("PROVEEDORCAMBIO")
                Evento(p.DataGridPedido, "OnCurrentCellDirtyStateChanged", EventArgs.Empty)
                p.TSInsertar.PerformClick()
            End Sub)
        ' count(*) is compared as text, "0", for the two new articles.
        Assert.Equal("0", CStr(Valor("select count(*) from pedidoproveedordetalle where id_articulo in (96144, 96244)")))
        Assert.StartsWith("No se pudo guardar el pedido", textos.Last())
    End Sub

    <Fact>
    Public Sub J047_NotaDeCreditoPorDevolucionImpresa()
        Proveedor(96047, "PROV J047")
        Dato("insert into articulo set id_articulo = 96047, nombre = 'HARINA J047', clave = 'HARINA J047', status = 1")
        ' A billed purchase of 100: ten units at 10.
        Dato("insert into compra set id_compra = 96047, id_proveedor = 96047, id_sucursal = 1, factura = 'F047', subtotal = 100, total = 100, facturado = 1, status = 1")
        Dato("insert into compradetalle set id_compradetalle = 96047, id_compra = 96047, id_comprasucursal = 1, id_sucursal = 1, id_articulo = 96047, id_iva = 2, id_tipodescuento = 1, cantidad = 10, cantidadtotal = 10, preciounitario = 10, importe = 100, status = 1")
        ' A second line whose return is refused as too large; its cell is left empty.
        Dato("insert into compradetalle set id_compradetalle = 96147, id_compra = 96047, id_comprasucursal = 1, id_sucursal = 1, id_articulo = 96047, id_iva = 2, id_tipodescuento = 1, cantidad = 1, cantidadtotal = 1, preciounitario = 0, importe = 0, status = 1")
        ' The payable of 100 whose total the credit note reduces.
        Dato("insert into cuentaporpagar set id_cuentaporpagar = 96047, id_compra = 96047, id_comprasucursal = 1, id_proveedor = 96047, id_sucursal = 1, factura = 'F047', importe = 100, total = 100, status = 1, pagado = 0")
        Dim ticket = ""
        Menu(Ventanas.FormPrincipal.tFormNotaCredito,
            Sub(f)
                Dim n As FormNotaCredito = f
                ' The purchase is chosen in FormConsultaArticulos by the row whose first cell is
                ' 96047, which loads its lines into DataGridCompra.
                Dialogo(Of FormConsultaArticulos)(Sub() n.btnBuscarCompra.PerformClick(),
                    Sub(d) Fila(d.DataGridProveedores, 0, "96047").Selected = True)
                ' 96147 is tried first with 50 against its single unit and is refused. Then 3
                ' units of 96047 at 10 give a return of 30.
                For Each d In {"96147 50", "96047 3"}
                    Dim r = Fila(n.DataGridCompra, "id_compradetalle", d.Split(" "c)(0))
                    n.DataGridCompra.CurrentCell = r.Cells("DEVOLVER")
                    r.Cells("DEVOLVER").Value = CDec(d.Split(" "c)(1))
                    ' The grid's cell-end-edit handler is invoked by reflection for the edited
                    ' row, as leaving the cell would do, so the window checks and totals the
                    ' return.
                    GetType(DataGridView).GetMethod("OnCellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(n.DataGridCompra, {New DataGridViewCellEventArgs(20, r.Index)})
                Next
                ' TSGuardar comes first; then the reason is typed, and btnGuardar saves and
                ' prints.
                n.TSGuardar.PerformClick()
                n.txtMotivo.Text = "CADUCADA"
                ticket = Imprimiendo(Sub() n.btnGuardar.PerformClick())
            End Sub)
        Assert.Contains("HARINA J047", ticket)
        ' 3 × 10 = 30 is the note's amount, and the payable drops from 100 to 70.
        Assert.Equal(30D, CDec(Valor("select importe from notacredito where id_compra = 96047 and justificacion = 'CADUCADA'")))
        Assert.Equal(70D, CDec(Valor("select total from cuentaporpagar where id_cuentaporpagar = 96047")))
    End Sub

    <Fact>
    Public Sub J043_CompraSinFacturaConTicketYFacturadaDespues()
        Proveedor(96043, "PROV J043")
        ' The homoclave P43 begins the purchase folio checked at the end.
        Dato("update proveedor set insumo = 1, factura = 1, homoclave = 'P43' where id_proveedor = 96043")
        Dato("insert into unidad set id_unidad = 96043, unidad = 'KG J043', status = 1")
        ' Both articles are stocked at branch 16 and share the unit made above.
        Dato("insert into articulo set id_articulo = 96043, nombre = 'POLLO J043', clave = 'POLLO J043', id_unidad = 96043, merma = 2, status = 1")
        Dato("insert into inventario set id_inventario = 96043, id_articulo = 96043, id_sucursal = 16, compra = 1, status = 1")
        Dato("insert into articulo set id_articulo = 96143, nombre = 'ALAS J043', clave = 'ALAS J043', id_unidad = 96043, merma = 1, status = 1")
        Dato("insert into inventario set id_inventario = 96143, id_articulo = 96143, id_sucursal = 16, compra = 1, status = 1")
        Dim ticket = "", compra = ""
        ' The whole flow runs in es-MX, since the purchase dates are written and read back through
        ' the windows.
        EnMexico(Sub()
            Menu(Ventanas.FormPrincipal.tFormCompraProveedores,
                Sub(f)
                    Dim c As FormCompraProveedores = f
                    c.TSNuevaCompra.PerformClick()
                    ' 158 is captured before any line: 100 + 50 for the lines plus 8 of tax on the
                    ' second line, as the later checks show.
                    c.txtCapturarImporte.Text = "158" : c.btnAceptar.PerformClick()
                    c.txtProveedor.Text = "PROV J043"
                    Elegir(c.DataGridBusquedaProveedor)
                    ' Clearing CheckFactura saves the purchase without an invoice, with facturado
                    ' 0.
                    c.CheckFactura.Checked = False
                    c.txtCodigo.Text = "POLLO J043"
                    Elegir(c.DataGridBusquedaCodigo)
                    c.txtCantidad.Text = "10" : c.txtImporte.Text = "100"
                    ' Enter on txtImporte lets the window take in the amount before the line is
                    ' added.
                    Enter(c.txtImporte)
                    c.btnAgregar.PerformClick()
                    c.txtCodigo.Text = "ALAS J043"
                    Elegir(c.DataGridBusquedaCodigo)
                    c.txtCantidad.Text = "5" : c.txtImporte.Text = "50"
                    Enter(c.txtImporte)
                    c.btnAgregar.PerformClick()
                    ' Saving prints the ticket, and Yes answers its questions.
                    ticket = Imprimiendo(Sub() c.TSInsertar.PerformClick(), DialogResult.Yes)
                End Sub, DialogResult.Yes)
            ' The new purchase is found by supplier, as unbilled, with a total of 158.
            compra = CStr(Valor("select id_compra from compra where id_proveedor = 96043 and facturado = 0 and total = 158"))
            ' The new purchase waits in Revision Compras (J045); authorised there and in its payables review, it can be invoiced.
            Dim autorizar = Sub(g As DataGridView, boton As ToolStripItem)
                                ' The row is found by FOLIO equal to the purchase id. Its AUTORIZA
                                ' cell is made current and ticked, and then the save is clicked.
                                g.CurrentCell = Fila(g, "FOLIO", compra).Cells("AUTORIZA") : g.CurrentCell.Value = True
                                boton.PerformClick()
                            End Sub
            Menu(Ventanas.FormPrincipal.tFormRevisionCompras, Sub(f) autorizar(CType(f, FormRevisionCompras).DataGridCompra, CType(f, FormRevisionCompras).TSInsertar))
            Menu(Ventanas.FormPrincipal.tFormRevisionComprasCXP, Sub(f) autorizar(CType(f, FormRevisionComprasCXP).DataGridCompra, CType(f, FormRevisionComprasCXP).TSInsertar))
            Menu(Ventanas.FormPrincipal.tFormFacturarCompras,
                Sub(f)
                    Dim l As FormFacturarCompras = f
                    ' Making a cell of the purchase's row current selects it for TSExcel, which
                    ' opens the purchase in FormCompraProveedores.
                    l.DataGridCompras.CurrentCell = Fila(l.DataGridCompras, 0, compra).Cells(1)
                    Dialogo(Of FormCompraProveedores)(Sub() l.TSExcel.PerformClick(),
                        Sub(c)
                            c.txtFolioFacturaProveedor.Text = "F043"
                            ' Typing the supplier's invoice folio and clicking TSExcel there
                            ' records it: facturado 1 and factura F043.
                            c.TSExcel.PerformClick()
                        End Sub, DialogResult.Yes)
                End Sub, DialogResult.Yes)
        End Sub)
        Assert.Contains("POLLO J043", ticket)
        ' In article-id order: POLLO 10 10 with 0 tax, then ALAS 5 5 with 8 tax.
        Assert.Equal("10.00 10.00 0.00 / 5.00 5.00 8.00", CStr(Valor("select group_concat(concat_ws(' ', format(cantidadtotal, 2), format(cantidad, 2), format(iva, 2)) order by id_articulo separator ' / ') from compradetalle where id_compra = @0", compra)))
        ' The payable carries the captured 158 and the 8 of tax.
        Assert.Equal("158.00 8.00", CStr(Valor("select concat_ws(' ', format(total, 2), format(iva, 2)) from cuentaporpagar where id_compra = @0", compra)))
        Assert.Equal("1 F043", CStr(Valor("select concat_ws(' ', facturado, factura) from compra where id_compra = @0", compra)))
        ' The supplier's first purchase is folio 1 of the day's key; the next one gets 2.
        Assert.Equal("P43-" & Today.ToString("MM-dd") & "-1 2", CStr(Valor("select concat_ws(' ', c.folio, p.folio) from compra c join proveedor p using (id_proveedor) where c.id_compra = @0", compra)))
    End Sub

End Class
