''' <summary>
''' Treasury accounts and inventory, physical counts, lots and labels: each job
''' through its window, against rows the test writes first.
''' </summary>
Public Class TesoreriaInventarioTests

    ''' <summary>
    ''' Each test gets a fresh instance, so these globals return to branch 1 and user 5 before every
    ''' test, including after tests that move IDSucursal to 5 or 20.
    ''' </summary>
    Public Sub New()
        IDSucursal = 1 : NombreSucursal = "PEDIDO NACIONAL" : Servidor = 1 : IDUsuario = 5 : IDUsuarioSucursal = 1
    End Sub

    ''' <summary>Runs accion on the window thread answering Yes to its messages; a stray dialog is closed.</summary>
    Private Shared Sub Correr(ByVal accion As Action)
        ' Because messages are answered with DialogResult.Yes, every confirmation the windows ask
        ' for goes ahead.
        Responder(accion, DialogResult.Yes, Sub(f) f.Close())
    End Sub

    ''' <summary>A treasury account with its open balance and SALDO INICIAL; principal 1 is TESORERIA.</summary>
    Private Shared Function Cuenta(ByVal descripcion As String, ByVal inicial As Decimal, Optional ByVal principal As Integer = 0) As Long
        ' The flag is cleared on earlier accounts first, so afterwards the new account is the only
        ' principal one.
        If principal = 1 Then Dato("update tesoreriacuenta set principal = 0 where principal = 1")
        ' A bank row is written on every call, but only a non-principal account is linked to it.
        Dim banco = Dato("insert into tesoreriabanco set banco = @0, status = 1", "BANCO " & descripcion)
        ' The account number comes from the clock ticks so repeated runs do not collide. Dato's
        ' result is used as the new row's id.
        Dim id = Dato("insert into tesoreriacuenta set cuenta = @0, descripcion = @1, id_tesoreriabanco = @2, principal = @3, status = 1", CStr(Now.Ticks), descripcion, If(principal = 1, Nothing, CObj(banco)), principal)
        ' The running balance lives in the tesoreriasaldo row with corte = 0, and the later tests
        ' read that row back.
        Dato("insert into tesoreriasaldo set id_tesoreriacuenta = @0, importe = @1, corte = 0, status = 1", id, inicial)
        ' The opening amount is also written as a type-3 movement flagged inicial, so the
        ' account's movements start from the same amount as its balance.
        Dato("insert into tesoreriamovimientocuenta set id_tesoreriacuentamovimiento = @0, id_tesoreriatipomovimiento = 3, importe = @1, observacion = 'SALDO INICIAL', inicial = 1, status = 1", id, inicial)
        Return id
    End Function

    ''' <summary>An article with unit and family, in the inventory of the branch with that stock.</summary>
    Private Shared Function Articulo(ByVal nombre As String, ByVal sucursal As Integer, ByVal existencia As Decimal) As Long
        ' Each article gets its own unit and family rows. The unit is always KG, which
        ' AltaInventario checks.
        Dim unidad = Dato("insert into unidad set unidad = 'KG', status = 1")
        Dim familia = Dato("insert into familia set familia = @0, status = 1", "FAMILIA " & nombre)
        Dim id = Dato("insert into articulo set nombre = @0, clave = @0, id_unidad = @1, id_familia = @2, cobro = 1, status = 1", nombre, unidad, familia)
        ' With sucursal 0 no inventory row is written, which leaves the article in no branch.
        If sucursal > 0 Then Dato("insert into inventario set id_articulo = @0, id_sucursal = @1, id_tiposalida = 1, existencia = @2, status = 1", id, sucursal, existencia)
        Return id
    End Function

    Private Shared Function Fila(ByVal grid As DataGridView, ByVal columna As String, ByVal valor As Object) As DataGridViewRow
        ' Cells are compared as strings, so a numeric id matches its text. First throws when no
        ' row matches, so a lookup by itself checks that the grid shows the row.
        Return grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(columna).Value) = CStr(valor))
    End Function

    <Fact>
    Public Sub Bancos_RegistraUnBanco()
        Dim banco As String = "BANCO " & Now.Ticks
        Correr(Sub()
                      Dim b As New FormBancos
                      b.Show()
                      b.txtBanco.Text = banco
                      b.TSInsertar.PerformClick()
                      ' The lookup alone is the check that the new bank appears in the grid.
                      Fila(b.DataGridBancos, "BANCO", banco)
                      b.Close()
                  End Sub)
        Assert.Equal("1", Valor("select status from tesoreriabanco where banco = @0", banco))
    End Sub

    <Fact>
    Public Sub Depositos_DeSucursalYDeTesoreria_SeVenEnElReporte()
        ' The treasury account starts at 1000 and is made principal. The cheque account starts at
        ' 0.
        Dim tesoreria = Cuenta("TESORERIA " & Now.Ticks, 1000, 1), banco = Cuenta("CHEQUES " & Now.Ticks, 0)
        Dim importes As New List(Of Decimal)
        Correr(Sub()
                      Dim p As New FormDepositoPrincipal
                      p.Show()
                      p.ComboSucursal.SelectedValue = 2 : p.txtImporte.Text = "300"
                      p.TSGuardar.PerformClick()
                      p.Close()
                      Dim c As New FormDepositoCuentas
                      c.Show()
                      c.ComboCuenta.SelectedValue = CInt(banco) : c.txtImporte.Text = "250"
                      c.TSGuardar.PerformClick()
                      c.Close()
                      Dim r As New FormReporteDepositos
                      r.Show()
                      r.TSGenerar.PerformClick()
                      For Each f As DataGridViewRow In r.DataGridDepositos.Rows
                          importes.Add(CDec(f.Cells("IMPORTE").Value))
                      Next
                      r.Close()
                  End Sub)
        Assert.Contains(300D, importes)
        Assert.Contains(250D, importes)
        ' 1050 = 1000 + 300 − 250: the branch deposit enters the treasury, and the 250 sent to the
        ' cheque account leaves it.
        Assert.Equal(1050D, CDec(Valor("select importe from tesoreriasaldo where corte = 0 and id_tesoreriacuenta = @0", tesoreria)))
    End Sub

    <Fact>
    Public Sub EntradaYSalida_SeVenEnSaldosYMovimientos()
        Dim cuentaId = Cuenta("FISCAL " & Now.Ticks, 1000)
        Dim saldo As Decimal, movimientos As Integer
        Correr(Sub()
                      Dim en As New FormEntradaCuenta
                      en.Show()
                      en.ComboCuenta.SelectedValue = CInt(cuentaId) : en.txtImporte.Text = "200"
                      en.TSGuardar.PerformClick()
                      en.Close()
                      Dim sa As New FormSalidaCuenta
                      sa.Show()
                      sa.ComboCuenta.SelectedValue = CInt(cuentaId) : sa.txtImporte.Text = "50"
                      sa.TSGuardar.PerformClick()
                      sa.Close()
                      Dim s As New FormSaldosCuentas
                      s.Show()
                      s.btnBuscar.PerformClick()
                      ' The row is found by account id, and its SALDO cell is read.
                      saldo = CDec(Fila(s.DataGridSaldos, "id_tesoreriacuenta", cuentaId).Cells("SALDO").Value)
                      s.Close()
                      Dim m As New FormReporteMovimientodeCuentas
                      m.Show()
                      m.ComboCuenta.SelectedValue = CInt(cuentaId)
                      m.btnBuscar.PerformClick()
                      movimientos = m.DataGridMovimientos.Rows.Count
                      m.Close()
                  End Sub)
        ' 1000 + 200 − 50 = 1150.
        Assert.Equal(1150D, saldo)
        Assert.Equal(4, movimientos)
    End Sub

    <Fact>
    Public Sub RecalcularSaldos_DaLosSaldosDeLasCuentas()
        Dim cuentaId = Cuenta("RECALCULO " & Now.Ticks, 500)
        ' The stored balance is set to 1 so that only a recomputation from the movements can give
        ' the expected value.
        Dato("update tesoreriasaldo set importe = 1 where corte = 0 and id_tesoreriacuenta = @0", cuentaId)
        Correr(Sub()
                      Dim en As New FormEntradaCuenta
                      en.Show()
                      en.ComboCuenta.SelectedValue = CInt(cuentaId) : en.txtImporte.Text = "70"
                      en.TSGuardar.PerformClick()
                      en.Close()
                      Dim r As New FormRecalcularSaldos
                      r.Show()
                      r.TSGuardar.PerformClick()
                      r.Close()
                  End Sub)
        ' 570 = the 500 opening movement + the 70 entry, and the 1 written above is gone.
        Assert.Equal(570D, CDec(Valor("select importe from tesoreriasaldo where corte = 0 and id_tesoreriacuenta = @0", cuentaId)))
    End Sub

    <Fact>
    Public Sub AltaInventario_RegistraLaExistenciaInicial()
        ' The article is in no branch, so branch 2 has no stock for it until the window saves
        ' some.
        Dim art = Articulo("INICIAL" & Now.Ticks, 0, 0)
        Correr(Sub()
                      Dim f As New FormAltaInventario
                      f.Show()
                      f.ComboSucursal.SelectedValue = 2
                      ' The id is set in code and MostrarUnidadArticulo is called directly to fill
                      ' the unit label. LimpiarNuevo runs after it, before the amounts are typed.
                      f.txtID.Text = CStr(art) : f.MostrarUnidadArticulo() : f.LimpiarNuevo()
                      Assert.Equal("KG", f.lblUnidad.Text)
                      f.txtMinimo.Text = "2" : f.txtCantidad.Text = "10" : f.txtCosto.Text = "2.5"
                      f.TSGuardar.PerformClick()
                      f.Close()
                  End Sub)
        Assert.Equal(10D, CDec(Valor("select existencia from inventario where id_sucursal = 2 and id_articulo = @0", art)))
        ' The typed cost of 2.5 is stored as the branch's purchase price.
        Assert.Equal(2.5D, CDec(Valor("select preciounitario from compraprecioarticulo where id_sucursal = 2 and id_articulo = @0", art)))
    End Sub

    <Fact>
    Public Sub AjustesInventarioSucursal_DisminuyeLaExistencia()
        Dim art = Articulo("AJUSTE" & Now.Ticks, 26, 10)
        ' Its only purchase lot holds 2: the decrease of 3 empties it and takes no more from it.
        Dato("insert into compraprecioarticulo set id_articulo = @0, id_sucursal = 26, cantidad = 2, preciounitario = 4, status = 1", art)
        Correr(Sub()
                      Dim f As New FormAjustesInventarioSucursal
                      f.Show()
                      f.ComboSucursal.SelectedValue = 26
                      f.lblIDArticulo.Text = CStr(art) : f.txtCantidad.Text = "3" : f.txtDetalles.Text = "CONTEO"
                      f.RadioDisminuir.Checked = True
                      f.TSGuardar.PerformClick()
                      f.Close()
                  End Sub)
        ' 10 − 3 = 7.
        Assert.Equal(7D, CDec(Valor("select existencia from inventario where id_sucursal = 26 and id_articulo = @0", art)))
        Assert.Equal(0D, CDec(Valor("select cantidad from compraprecioarticulo where id_sucursal = 26 and id_articulo = @0", art)))
    End Sub

    <Fact>
    Public Sub InventarioFisicoDiario_QuitaElRecordatorio()
        ' The globals move to branch 5 for this test only, and the constructor restores branch 1
        ' for the next one.
        IDSucursal = 5 : NombreSucursal = "SUCURSAL 5"
        ' The article gets an inventory row at branch 5, the current branch, and the daily count
        ' grid is expected to list it.
        Dim art = Articulo("DIARIO" & Now.Ticks, 5, 0)
        Dim antes As Boolean, despues As Boolean
        Correr(Sub()
                      Dim p = Ventanas.FormPrincipal
                      ' Pendientes refills gridPendientes, so it is called again after saving to
                      ' see whether the reminder is still there.
                      p.Pendientes()
                      antes = p.gridPendientes.Rows.Cast(Of DataGridViewRow).Any(Function(r) CStr(r.Cells(0).Value).StartsWith("NO OLVIDE CAPTURAR"))
                      Dim d As New FormInventarioFisicoDiario
                      d.Show()
                      Fila(d.DataGridConteo, "ID_ARTICULO", art).Cells("CANTIDAD").Value = 6D
                      d.TSGuardar.PerformClick()
                      p.Pendientes()
                      despues = p.gridPendientes.Rows.Cast(Of DataGridViewRow).Any(Function(r) CStr(r.Cells(0).Value).StartsWith("NO OLVIDE CAPTURAR"))
                  End Sub)
        Assert.True(antes)
        Assert.False(despues)
        ' The daily count of 6 is stored with status 2.
        Assert.Equal(6D, CDec(Valor("select fisico from inventariofisico where status = 2 and id_sucursal = 5 and id_articulo = @0", art)))
    End Sub

    <Fact>
    Public Sub InventarioFisico_PorAreaYGeneral()
        ' Branch 20 is current while the area form counts, and branch 21 is chosen later in the
        ' general form.
        IDSucursal = 20 : NombreSucursal = "AREA 20"
        Dim art = Articulo("CONTEO" & Now.Ticks, 20, 0)
        ' A second inventory row, at branch 21, puts the article in the general count for that
        ' branch too.
        Dato("insert into inventario set id_articulo = @0, id_sucursal = 21, id_tiposalida = 1, status = 1", art)
        Correr(Sub()
                      Dim a As New FormInventarioFisicoPlantaArea
                      a.Show()
                      Fila(a.DataGridConteo, "ID_ARTICULO", art).Cells("CANTIDAD").Value = 4D
                      a.TSGuardar.PerformClick()
                      Dim g As New FormInventarioFisico
                      g.Show()
                      ' The general form counts branch 21, chosen in its combo rather than taken
                      ' from the globals.
                      g.ComboArea.SelectedValue = 21
                      g.btnGenerar.PerformClick()
                      Fila(g.DataGridConteo, "ID_ARTICULO", art).Cells("CANTIDAD").Value = 9D
                      g.TSGuardar.PerformClick()
                      g.Close()
                  End Sub)
        Assert.Equal(4D, CDec(Valor("select fisico from inventariofisico where status = 1 and id_sucursal = 20 and id_articulo = @0", art)))
        ' Saving the area count writes one movement of type 20 at branch 20 today.
        Assert.Equal("1", Valor("select count(*) from inventariomovimiento where id_tipomovimientoinventario = 20 and id_sucursal = 20 and date(fechaalta) = curdate()"))
        ' Both counts are kept with status 1, each under its own branch.
        Assert.Equal(9D, CDec(Valor("select fisico from inventariofisico where status = 1 and id_sucursal = 21 and id_articulo = @0", art)))
    End Sub

    <Fact>
    Public Sub Diferencias_Valor_Y_Merma_DeLoCapturado()
        Dim nombre As String = "VALOR" & Now.Ticks
        Dim art = Articulo(nombre, 2, 10)
        ' There is one purchase lot of 10 at price 3 at branch 2.
        Dato("insert into compraprecioarticulo set id_articulo = @0, id_sucursal = 2, cantidad = 10, preciounitario = 3, status = 1", art)
        ' Today's physical count at branch 2 is 8.
        Dato("insert into inventariofisico set id_articulo = @0, id_sucursal = 2, fisico = 8, fechaalta = now(), status = 1", art)
        ' Branch 14 (no other test's) has no count yesterday and no initial stock today: its opening is its last earlier count.
        Dato("insert into inventario set id_articulo = @0, id_sucursal = 14, id_tiposalida = 1, status = 1", art)
        Dato("insert into inventariofisico set id_articulo = @0, id_sucursal = 14, fisico = 6, fechaalta = curdate() - interval 2 day, status = 1", art)
        ' Branch 13 has no count yesterday but today's initial stock, given in two lines of the article: its opening is their sum.
        Dato("insert into inventario set id_articulo = @0, id_sucursal = 13, id_tiposalida = 1, status = 1", art)
        Dim inicial = Dato("insert into inventariomovimiento set id_tipomovimientoinventario = 8, id_sucursal = 13, fechaalta = now(), status = 1")
        Dato("insert into inventariomovimientodetalle (id_inventariomovimiento, id_inventariomovimientosucursal, id_sucursal, id_articulo, cantidad, status) values (@0, 13, 13, @1, 4, 1), (@0, 13, 13, @1, 3, 1)", inicial, art)
        ' A type-10 movement of 1.5 at branch 2 is what the waste report must show.
        Dim mov = Dato("insert into inventariomovimiento set id_tipomovimientoinventario = 10, id_sucursal = 2, fechaalta = now(), status = 1")
        Dato("insert into inventariomovimientodetalle set id_inventariomovimiento = @0, id_inventariomovimientosucursal = 2, id_sucursal = 2, id_articulo = @1, cantidad = 1.5, status = 1", mov, art)
        Dim total As Decimal, merma As Decimal
        Correr(Sub()
                      Dim d As New FormDiferenciasInventario
                      d.Show()
                      d.ComboArea.SelectedValue = 2
                      d.btnGenerar.PerformClick()
                      ' The grid shows today's count of 8 as fisico.
                      Assert.Equal(8D, CDec(Fila(d.DataGridDiferencias, "id_articulo", art).Cells("fisico").Value))
                      ' Saving stores branch 2's differences, which are read back below.
                      d.TSGuardar.PerformClick()
                      d.ComboArea.SelectedValue = 14
                      d.btnGenerar.PerformClick()
                      Assert.Equal(6D, CDec(Fila(d.DataGridDiferencias, "id_articulo", art).Cells("inicial").Value))
                      d.ComboArea.SelectedValue = 13
                      d.btnGenerar.PerformClick()
                      ' 7 = 4 + 3, the two detail lines of today's initial-stock movement.
                      Assert.Equal(7D, CDec(Fila(d.DataGridDiferencias, "id_articulo", art).Cells("inicial").Value))
                      d.Close()
                      Dim v As New FormReporteValorInventario
                      v.Show()
                      v.ComboSucursal.SelectedValue = 2
                      v.TSGenerar.PerformClick()
                      ' The value row is found by the article name written in the ARTICULO column.
                      total = CDec(Fila(v.DataGridInventario, "ARTICULO", nombre).Cells("VALOR").Value)
                      v.Close()
                      Dim m As New FormReporteMermaSucursal
                      m.Show()
                      m.TSGenerar.PerformClick()
                      merma = CDec(Fila(m.DataGridMerma, "ARTICULO", nombre).Cells("CANTIDAD").Value)
                      m.Close()
                  End Sub)
        Assert.Equal(8D, CDec(Valor("select fisico from inventariodiferencias where id_sucursal = 2 and id_articulo = @0", art)))
        ' 30 = 10 × 3, from the quantity 10 and the price 3 given at branch 2.
        Assert.Equal(30D, total)
        ' This is the 1.5 written in the type-10 movement.
        Assert.Equal(1.5D, merma)
    End Sub

    <Fact>
    Public Sub Impresion_LotesCodigosYContenidoMaster()
        Dim nombre As String = "ETIQUETA" & Now.Ticks
        Dim art = Articulo(nombre, 0, 0)
        ' The lot must belong to the article's family, so the family id is read back from the
        ' article.
        Dim familia = Valor("select id_familia from articulo where id_articulo = @0", art)
        Dato("insert into lote set id_familia = @0, num_lote = @1, fechaalta = now(), status = 1", familia, "L" & art)
        ' The master code has label type 2 and the unit code has type 1. The detail row makes the
        ' unit code a component of the master.
        Dim master = Dato("insert into codigobarra set id_articulo = @0, id_tipoetiqueta = 2, codigo = @1, status = 1", art, "M" & art)
        Dim unitario = Dato("insert into codigobarra set id_articulo = @0, id_tipoetiqueta = 1, codigo = @1, status = 1", art, "U" & art)
        Dato("insert into codigobarra_detalle set id_codigobarra = @0, id_codigobarracompone = @1, codigobarracompone = @2, status = 1", master, unitario, "U" & art)
        ' Every print below writes etiquetas.txt in the startup folder. The file is read right
        ' after each print, so impresos holds the lot, code and master output in that order.
        Dim archivo As String = IO.Path.Combine(Application.StartupPath, "etiquetas.txt")
        Dim impresos As New List(Of String)
        Correr(Sub()
                      Dim l As New FormLotesPasados
                      l.Show()
                      ' Cons runs after the article and family are set in code, and row 0 is then
                      ' taken as the lot written above.
                      l.lblIDArticulo.Text = CStr(art) : l.txtFamilia.Text = CStr(familia) : l.Cons()
                      l.DataGridLotes.Rows(0).Cells("IMPRIMIR").Value = True
                      l.TSImprimir.PerformClick()
                      impresos.Add(IO.File.ReadAllText(archivo))
                      l.Close()
                      Dim c As New FormReporteCodigosBarra
                      c.Show()
                      c.TSGenerar.PerformClick()
                      c.TSImprimir.PerformClick()
                      impresos.Add(IO.File.ReadAllText(archivo))
                      c.Close()
                      Dim m As New FormReporteMaster
                      m.Show()
                      m.txtMaster.Text = "M" & art
                      Teclear(m.txtMaster, ChrW(Keys.Enter))
                      m.TSImprimir.PerformClick()
                      impresos.Add(IO.File.ReadAllText(archivo))
                      m.Close()
                  End Sub)
        ' The output holds the lot number followed by a | separator.
        Assert.Contains("L" & art & "|", impresos(0))
        Assert.Contains("M" & art & "|" & nombre, impresos(1))
        ' The master output starts with the master code and name, followed by its component code
        ' and name.
        Assert.StartsWith("M" & art & "|" & nombre & "|U" & art & "|" & nombre, impresos(2))
    End Sub

    <Fact>
    Public Sub CategoriasYAreas_SeDanDeAlta()
        ' The names include the clock ticks so they do not clash with rows from earlier runs.
        Dim categoria As String = "CATEGORIA " & Now.Ticks, area As String = "AREA " & Now.Ticks
        Dim art = Articulo("CATEGORIZADO" & Now.Ticks, 0, 0)
        Dim articulos As Integer
        Correr(Sub()
                      Dim c As New FormAltaCategorias
                      c.Show()
                      c.txtCategoria.Text = categoria
                      c.TSInsertar.PerformClick()
                      c.lblIdArticulo.Text = CStr(art)
                      ' btnAgregar adds the article in lblIdArticulo to the new category, and the
                      ' grid then holds exactly that one article.
                      c.btnAgregar.PerformClick()
                      articulos = c.DataGridArticulos.Rows.Count
                      c.Close()
                      Dim a As New FormAltaAreas
                      a.Show()
                      a.txtArea.Text = area : a.ComboSucursal.SelectedValue = 16
                      a.TSInsertar.PerformClick()
                      a.Close()
                  End Sub)
        Assert.Equal(1, articulos)
        Assert.Equal("1", Valor("select count(*) from categoriasarticulosdetalle d inner join categoriaarticulo c on c.id_categoriaarticulo = d.id_categoriaarticulo where c.categoria = @0 and d.id_articulo = @1", categoria, art))
        ' The branch chosen in the combo is stored as the area's id_sucursalproveedor.
        Assert.Equal("16", Valor("select id_sucursalproveedor from area where area = @0", area))
    End Sub

End Class
