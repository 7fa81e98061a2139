''' <summary>J072-J105: cash cuts, shortages, inventory and production, each run through its own window.</summary>
Public Class CajaInventarioTests

    ''' <summary>Signs in as the login would: user admin (5) of branch 1, profile 5.</summary>
    Public Sub New()
        ' xUnit builds a new instance of the class for each Fact, so this sign-in runs before
        ' every test. EnPrograma runs it on the program's side, where the windows read these
        ' globals. Later tests such as J090 also set Servidor and IDUsuarioSucursal, and nothing
        ' here resets those two.
        EnPrograma(Sub()
                       ' User 5 of branch 1 is also the user that several rows inserted below
                       ' point at. Examples are id_supervisor 5 with branch 1 in J073, and
                       ' id_usuario 5 with id_usuariosucursal 1 in J080.
                       IDUsuario = 5 : IDSucursal = 1 : IDPerfil = 5 : Usuario = "admin" : Nombre = "ADMINISTRADOR"
                       NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Now
                   End Sub)
    End Sub

    ''' <summary>Runs accion on the window thread, answering its message boxes; any other dialog it opens is closed.</summary>
    Private Shared Function Correr(ByVal accion As Action, Optional ByVal respuesta As DialogResult = DialogResult.OK) As List(Of String)
        ' Correr gives respuesta as the answer to every message box and closes any other form the
        ' action opens. It returns the message texts in the order the boxes appeared, so the tests
        ' can check them by position (textos(0)) or as a whole ordered list.
        Return Responder(accion, respuesta, Sub(v) v.Close())
    End Function

    ''' <summary>An employee (not administrative) of branch 2.</summary>
    Private Shared Sub Empleado(ByVal id As Integer, ByVal nombre As String)
        ' insert ignore keeps a repeated id from failing the insert. The employee has user type 2
        ' and profile 5, and nombre doubles as the login name. apellido is empty, so lists that
        ' join name and surname show the name followed by a space, as J079 expects with "BETO CAJA
        ' ".
        Dato("insert ignore into usuario (id_usuario,id_sucursal,usuario,nombre,apellido,id_perfil,id_tipousuario,status) values (@0,2,@1,@1,'',5,2,1)", id, nombre)
        ' This row ties the employee to branch 2, the branch the shortage windows are then
        ' searched for.
        Dato("insert ignore into usuariosucursal (id_usuario,id_usuariosucursalalta,id_sucursal,id_sucursalalta,status) values (@0,2,2,2,1)", id)
    End Sub

    <Fact>
    Public Sub J077_FaltanteDeInventarioSeGuardaPorEmpleado()
        ' The new row the window lists for branch 2 is expected to be this employee's: the
        ' confirmation checked below names ANA FALTA.
        Empleado(900, "ANA FALTA")
        Dim textos = Correr(Sub()
                                   Dim f = Ventanas.FormFaltanteInventario
                                   f.Show()
                                   f.cmbSucursal.SelectedValue = 2
                                   f.btnNuevo.PerformClick()
                                   ' Column 3 of the new row receives the amount. 150D is a
                                   ' Decimal, so it is stored as 150.0000 by the four-place column
                                   ' checked below.
                                   f.DataGridView1.Rows(0).Cells(3).Value = 150D
                                   f.TSGuardar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.Yes)
        Assert.Contains("ANA FALTA , CANTIDAD: $ 150", textos(0))
        ' The stored row is an inventory shortage (tipofaltante 2) for branch 2 of 150. concat
        ' prints the decimal with its four places, giving "150.0000 2 2".
        Assert.Equal("150.0000 2 2", Valor("select concat(cantidad,' ',id_sucursalfaltante,' ',tipofaltante) from faltante where id_usuario=900"))
    End Sub

    ''' <summary>A pending shortage of the employee, of type 1 (cash) or 2 (inventory), dated yesterday.</summary>
    Private Shared Sub Faltante(ByVal usuario As Integer, ByVal cantidad As Decimal, ByVal tipo As Integer)
        ' Each row is entered by branch 1 for an employee of branch 2, with cobrado 0 (still
        ' pending) and sobrante 0. Dating it yesterday puts it inside any search that starts two
        ' days back and ends today.
        Dato("insert into faltante (id_sucursal,id_usuario,id_usuariosucursal,id_sucursalfaltante,cantidad,tipofaltante,fechafaltante,cobrado,status,sobrante) values (1,@0,2,2,@1,@2,curdate()-interval 1 day,0,1,0)", usuario, cantidad, tipo)
    End Sub

    <Fact>
    Public Sub J079_ReportesDeFaltantesPendientesYDeInventario()
        Empleado(901, "BETO CAJA")
        ' Two cash shortages of 80 and 20 make 100 of type 1. A single inventory shortage of 45 is
        ' type 2.
        Faltante(901, 80D, 1) : Faltante(901, 20D, 1) : Faltante(901, 45D, 2)
        Correr(Sub()
                       Dim p = Ventanas.FormFaltantesPendientesCobrar
                       p.Show()
                       ' The type combo is set to 1, so the pending list holds only the two cash
                       ' rows, and the 45 of inventory stays out.
                       p.cmbTipo.SelectedValue = 1
                       p.CheckTodos.Checked = True
                       p.btnBuscar.PerformClick()
                       Assert.Equal({"BETO CAJA ", "SUCURSAL 2", "CAJA"}, {p.gridFaltantes(0, 0).Value, p.gridFaltantes(1, 0).Value, p.gridFaltantes(3, 0).Value})
                       ' The last row carries the total of column 2: 80 + 20 = 100.
                       Assert.Equal(100D, CDec(p.gridFaltantes(2, p.gridFaltantes.RowCount - 1).Value))
                       p.Close()
                       Dim i = Ventanas.FormReporteFaltantesInventario
                       i.Show()
                       ' The report's start date is two days back, so yesterday's inventory
                       ' shortage falls inside it.
                       i.fecha1.Value = Today.AddDays(-2)
                       i.btnBuscar.PerformClick()
                       ' Only the type-2 row appears. Its amount is read through CStr, because the
                       ' cell holds the four-place decimal text "45.0000".
                       Assert.Equal({"BETO CAJA ", "45.0000", "INVENTARIO"}, {i.gridFaltantes(0, 0).Value, CStr(i.gridFaltantes(2, 0).Value), i.gridFaltantes(3, 0).Value})
                       i.Close()
                       Dim r = Ventanas.FormReporteFaltantes
                       r.Show()
                       r.fechaInicio.Value = Today.AddDays(-2) : r.fechaFin.Value = Today
                       ' This window stays open. Espera runs between the two Correr calls, and the
                       ' grid is read only in the second call, so the search started here has time
                       ' to fill it.
                       r.btnBuscar.PerformClick()
                   End Sub)
        Espera()
        Correr(Sub()
                       Dim r = Ventanas.FormReporteFaltantes
                       ' BETO CAJA's TOTAL comes out as 100. That is the 80 and 20 of cash; the 45
                       ' of inventory is not part of it. Single also fails the test if he appears
                       ' in more than one row.
                       Assert.Equal(100D, CDec(r.gridFaltantes.Rows.Cast(Of DataGridViewRow).Single(Function(x) CStr(x.Cells("NOMBRE").Value) = "BETO CAJA ").Cells("TOTAL").Value))
                       ' Closing a date picker empties the grid until the next search.
                       Evento(r.fechaInicio, "OnCloseUp", EventArgs.Empty)
                       ' The grid must be empty right after the close-up event is raised by hand.
                       Assert.Equal(0, r.gridFaltantes.RowCount)
                       r.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub J086_ConsultaDeAjustesTotalizaFaltantesYSobrantes()
        ' Both articles are inserted with fresh ids so that their names identify the rows of area
        ' 16.
        Dato("insert into articulo (id_articulo,nombre,status) values (9001,'PECHUGA AJUSTE',1),(9002,'ALA AJUSTE',1)")
        ' Each difference is priced at its cost. Article 9001 gives -2 × 10, a 20 shortfall, and
        ' 9002 gives +1 × 5, a 5 surplus. The two text boxes checked below show these totals.
        Dato("insert into inventariodiferencias (id_articulo,id_sucursal,costo,diferencia,fechainventario,status) values (9001,16,10,-2,now(),1),(9002,16,5,1,now(),1)")
        Correr(Sub()
                       Dim f = Ventanas.FormConsultaAjustes
                       f.Show()
                       f.ComboArea.SelectedValue = 16
                       f.btnBuscar.PerformClick()
                       ' Exactly two rows are expected, one per difference inserted. The first is
                       ' the shortfall article.
                       Assert.Equal(2, f.DataGridAjustes.RowCount)
                       Assert.Equal("PECHUGA AJUSTE", f.DataGridAjustes(0, 0).Value)
                       Assert.Equal({"20", "5"}, {f.txtAjusteFaltantes.Text, f.txtAjusteSobrantes.Text})
                       f.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub J093_ReporteDeMermaPorAreaSumaCantidadYCosto()
        ' The unit name is checked later in column 2 of the waste row.
        Dato("insert into unidad (id_unidad,unidad,status) values (901,'KG MERMA',1)")
        Dato("insert into articulo (id_articulo,nombre,id_unidad,status) values (9011,'MUSLO MERMA',901,1)")
        ' The purchase price of 40 is recorded for branch 1 and dated yesterday. The waste itself
        ' is in area 16, yet it is this price that values it.
        Dato("insert into compraprecioarticulo (id_articulo,id_sucursal,preciounitario,fechaalta,status) values (9011,1,40,now()-interval 1 day,1)")
        ' Two movements of type 10 in area 16 make the waste that the report sums per article.
        Dato("insert into inventariomovimiento (id_inventariomovimiento,id_sucursal,id_tipomovimientoinventario,status) values (9011,16,10,1),(9012,16,10,1)")
        ' The detail lines give 1.5 + 2 = 3.5 of the same article. At the price of 40 the cost is
        ' 3.5 × 40 = 140, which is what columns 1 and 3 must show.
        Dato("insert into inventariomovimientodetalle (id_sucursal,id_inventariomovimiento,id_articulo,cantidad,status) values (16,9011,9011,1.5,1),(16,9012,9011,2,1)")
        Correr(Sub()
                       Dim f = Ventanas.FormReporteMermaArea
                       f.Show()
                       f.ComboArea.SelectedValue = 16
                       f.TSGenerar.PerformClick()
                       Dim fila = f.dgvMerma.Rows(0)
                       Assert.Equal({"MUSLO MERMA", "KG MERMA"}, {fila.Cells(0).Value, fila.Cells(2).Value})
                       Assert.Equal({3.5D, 140D}, {CDec(fila.Cells(1).Value), CDec(fila.Cells(3).Value)})
                       f.Close()
                   End Sub)
        ' Entradas y salidas: the cost is the latest price up to the day before the end date.
        Dato("insert into articulo (id_articulo,nombre,status) values (9013,'ALA COSTO',1)")
        Dato("insert into inventario (id_articulo,id_sucursal,status) values (9013,16,1)")
        ' The price of 30 is three days old. The price of 45 sits at curdate() minus one second,
        ' the last second of yesterday, so it is still before today. The report must therefore
        ' pick 45, not 30.
        Dato("insert into compraprecioarticulo (id_articulo,id_sucursal,preciounitario,fechaalta,status) values (9013,1,30,curdate()-interval 3 day,1),(9013,1,45,curdate()-interval 1 second,1)")
        ' The window is declared outside both actions so that the second Correr, run after Espera,
        ' reads the same open window.
        Dim e As FormEntrasSalidasDeInventario = Nothing
        Correr(Sub()
                   e = Ventanas.FormEntrasSalidasDeInventario
                   e.Show()
                   e.cmbSucursal.SelectedValue = 16
                   e.btnGenerar.PerformClick()
               End Sub)
        Espera()
        Correr(Sub()
                   ' Column 5 shows the chosen cost formatted as currency, so the check compares
                   ' the text "$45.00".
                   Assert.Equal("$45.00", e.gridInventarios.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = "ALA COSTO").Cells(5).Value)
                   e.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub J073_CorteDeCajaDeSucursalMuestraVentasYCoordinador()
        ' Branch 5 gets a till with corte 1, dated four days back to match the date picked in the
        ' window.
        Dato("insert into caja (id_caja,id_sucursal,corte,fechaalta,status) values (9073,5,1,curdate()-interval 4 day,1)")
        ' The cut points its supervisor, cashier and phone user at user 5 of branch 1, the user
        ' signed in by the constructor.
        Dato("insert into corte (id_caja,id_cajasuc,id_sucursal,id_supervisor,id_supervisorsuc,id_usuariocaja,id_usuariocajasuc,id_usuariotel,id_usuariotelsuc,status) values (9073,5,5,5,1,5,1,5,1,1)")
        ' A single sale of 300 of type 1 on the till. Its payment row below of type 1 carries the
        ' same 300.
        Dato("insert into venta (id_venta,id_caja,id_cajasucursal,id_sucursal,pagototal,id_tipoventa,todopagado,status,fechaalta) values (9073,9073,5,5,300,1,0,1,curdate()-interval 4 day)")
        Dato("insert into ventadetallepago (id_venta,id_ventasucursal,id_tipopagoventa,importereal,status) values (9073,5,1,300,1)")
        Correr(Sub()
                       Dim f = Ventanas.FormCorteSucursalDetalles
                       f.Show()
                       f.date1.Value = Today.AddDays(-4)
                       f.cmbSucursal.SelectedValue = 5
                       f.TSGenerar.PerformClick()
                       Dim g = f.DataGridView1
                       ' Both row 0 and row 13 of column 1 must show the 300 of that one sale.
                       Assert.Equal({300D, 300D}, {CDec(g(1, 0).Value), CDec(g(1, 13).Value)})
                       ' The coordinator line is the last row. It is read as text and must begin
                       ' with the supervisor's name.
                       Assert.StartsWith("COORDINADOR: ADMINISTRADOR", CStr(g(0, g.RowCount - 1).Value))
                       f.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub J091_ExistenciaDeArticulosDelInventarioInicialYSusVentas()
        Dato("insert into articulo (id_articulo,nombre,status) values (9091,'ALITA EXISTENCIA',1)")
        ' The article's inventory row sits in branch 5 with reporte set to 1.
        Dato("insert into inventario (id_articulo,id_sucursal,reporte,status) values (9091,5,1,1)")
        ' The physical count of 7 is dated seven days back, one day before the movements.
        Dato("insert into inventariofisico (id_articulo,id_sucursal,fisico,fechaalta,status) values (9091,5,7,curdate()-interval 7 day,1)")
        Dato("insert into inventariomovimiento (id_inventariomovimiento,id_sucursal,id_tipomovimientoinventario,fechaalta,status) values (9091,5,15,curdate()-interval 6 day,1),(9092,5,8,curdate()-interval 6 day,1),(9093,5,11,curdate()-interval 6 day,1)")
        ' Four lines are inserted. Movement 9091 (type 15) carries 2, 9092 (type 8) carries 3, and
        ' 9093 (type 11) carries 4 with conversion 0 and 1 with conversion 1. With inicial 10 and
        ' sales 2, the final stock is 10 − 2 + 4 − 1 = 11.
        Dato("insert into inventariomovimientodetalle (id_sucursal,id_inventariomovimiento,id_inventariomovimientosucursal,id_articulo,cantidad,conversion,status) values (5,9091,5,9091,2,0,1),(5,9092,5,9091,3,0,1),(5,9093,5,9091,4,0,1),(5,9093,5,9091,1,1,1)")
        Correr(Sub()
                      Dim f = Ventanas.FormExistenciaArticulos
                      f.Show()
                      f.ComboSucursal.SelectedValue = 5
                      f.CheckBox1.Checked = True
                      ' The date is six days back, the day of all four movements.
                      f.dtpFecha.Value = Today.AddDays(-6)
                      f.TSGenerar.PerformClick()
                      ' The row is found by its name, because the grid holds every article of the
                      ' branch.
                      Dim fila = f.dgvExistencia.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("nombre").Value) = "ALITA EXISTENCIA")
                      ' An initial entry of 3 adds to the count of 7 once; the conversion brings in 4 and takes out 1.
                      Assert.Equal({10D, 2D, 11D}, {CDec(fila.Cells("inicial").Value), CDec(fila.Cells("ventas").Value), CDec(fila.Cells("final").Value)})
                      f.Close()
                  End Sub)
    End Sub

    <Fact>
    Public Sub J090_MovimientosDeInventarioPorFechaDeUnArea()
        ' A type-10 movement of area 16 is dated nine days back. The window lists it under MERMA.
        Dato("insert into inventariomovimiento (id_inventariomovimiento,id_sucursal,id_tipomovimientoinventario,fechaalta,status) values (9090,16,10,curdate()-interval 9 day,1)")
        Dato("insert into articulo (id_articulo,nombre,status) values (9090,'ALA MERMADA',1)")
        Dato("insert into inventariomovimientodetalle (id_sucursal,id_inventariomovimiento,id_inventariomovimientosucursal,id_articulo,cantidad,status) values (16,9090,16,9090,2.5,1)")
        Correr(Sub()
                   ' These two globals are set before the window is created.
                   Servidor = 1 : IDUsuarioSucursal = 1
                   Dim f = Ventanas.FormMovimientosInventarioFecha
                   f.Show()
                   f.comboArea.SelectedValue = 16
                   f.DateTimeInicio.Value = Today.AddDays(-9)
                   f.DateTimeFin.Value = Today.AddDays(-9)
                   f.btnBuscar.PerformClick()
                   ' Single requires folio 9090 to appear exactly once in the date range.
                   Dim fila = f.DataGridMovimientos.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("FOLIO").Value) = 9090)
                   Assert.Equal("MERMA", fila.Cells("MOVIMIENTO").Value)
                   ' Setting CurrentCell alone raises no CellClick event. The handler is therefore
                   ' raised through Evento with the row's index, and that click loads the detail
                   ' grid.
                   f.DataGridMovimientos.CurrentCell = fila.Cells("FECHA")
                   Evento(f.DataGridMovimientos, "OnCellClick", New DataGridViewCellEventArgs(0, fila.Index))
                   ' The quantity 2.5 shows with two decimals as "2.50".
                   Assert.Equal({"ALA MERMADA", "2.50"}, {CStr(f.DataGridDetalles.Rows(0).Cells("ARTICULO").Value), CStr(f.DataGridDetalles.Rows(0).Cells("CANTIDAD").Value)})
                   f.Close()
               End Sub)
        ' Movimientos de un artículo: a conversion's exit (conversion = 1) shows under SALIDAS and takes the balance from 20 to 12.
        Dato("insert into articulo (id_articulo,nombre,status) values (90900,'PECHUGA CONVERTIDA',1)")
        ' The article ends with 12 in area 16: the 20 that came in, less the 8 taken out by the
        ' conversion.
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,status) values (90900,16,12,1)")
        ' Entry 90900 (type 8) is dated ten days back, outside the range searched. The conversion
        ' 90901 (type 11) is dated nine days back, inside it.
        Dato("insert into inventariomovimiento (id_inventariomovimiento,id_sucursal,id_tipomovimientoinventario,fechaalta,status) values (90900,16,8,curdate()-interval 10 day,1),(90901,16,11,curdate()-interval 9 day,1)")
        ' Quantity 20 comes in with conversion 0, and 8 goes out with conversion 1.
        Dato("insert into inventariomovimientodetalle (id_sucursal,id_inventariomovimiento,id_inventariomovimientosucursal,id_articulo,cantidad,conversion,status) values (16,90900,16,90900,20,0,1),(16,90901,16,90900,8,1,1)")
        ' Abrir opens the window through the main form's menu item and hands it to the second
        ' action.
        Abrir(Of FormMovimientosArticulo)(Sub() Ventanas.FormPrincipal.tFormMovimientosArticulo.PerformClick(),
                                          Sub(f)
                                              f.ComboSucursal.SelectedValue = 16
                                              ' Dialogo opens the article search from the window's
                                              ' button and selects the row whose first cell is
                                              ' 90900, which is how the article gets picked.
                                              Dialogo(Of FormConsultaArticulos)(AddressOf f.btnBusquedaArticulo.PerformClick, Sub(d) d.DataGridProveedores.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = 90900).Selected = True)
                                              f.DateInicio.Value = Today.AddDays(-9) : f.DateFinal.Value = Today.AddDays(-9)
                                              ' The range is the one day of the conversion. The 20
                                              ' that came in the day before becomes the initial
                                              ' amount.
                                              f.btnBuscar.PerformClick()
                                              Dim fila = f.DataGridMovimientoArticulo.Rows(0)
                                              ' The expected values are initial 20, entries 0,
                                              ' exits 8, balance 20 − 8 = 12. Appending "" and
                                              ' passing through Val turns an empty ENTRADAS or
                                              ' SALIDAS cell into 0 instead of failing the
                                              ' conversion.
                                              Assert.Equal({20D, 0D, 8D, 12D}, {CDec(f.txtInicial.Text), CDec(Val(fila.Cells("ENTRADAS").Value & "")), CDec(Val(fila.Cells("SALIDAS").Value & "")), CDec(fila.Cells("SALDOS").Value)})
                                          End Sub)
    End Sub

    <Fact>
    Public Sub J096_MaximosYMinimosDeUnArticuloEnLaSucursal()
        ' The area is tied to 16 through id_sucursalproveedor, and 16 is the value then picked in
        ' ComboArea.
        Dato("insert into area (id_area,id_sucursalproveedor,area,status) values (9096,16,'AREA STOCK',1)")
        Dato("insert into linea (id_linea,linea,id_area,status) values (9096,'LINEA STOCK',9096,1)")
        Dato("insert into unidad (id_unidad,unidad,status) values (9096,'PZA STOCK',1)")
        Dato("insert into articulo (id_articulo,nombre,clave,id_linea,id_unidad,status) values (9096,'BOLSA STOCK','9096',9096,9096,1)")
        ' The inventory row in branch 5 starts with no minimum or maximum.
        Dato("insert into inventario (id_articulo,id_sucursal,status) values (9096,5,1)")
        Dim textos = Correr(Sub()
                                Dim f = Ventanas.FormStockSucursal
                                f.Show()
                                f.ComboSucursal.SelectedValue = 5
                                f.ComboArea.SelectedValue = 16
                                f.btnBuscar.PerformClick()
                                ' Column 0 holds the article id, and Single fails the test if 9096
                                ' appears twice.
                                Dim fila = f.dgvInventario.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = 9096)
                                fila.Cells("Minimo").Value = 3 : fila.Cells("Maximo").Value = 12
                                f.TSGuardar.PerformClick()
                                f.Close()
                            End Sub)
        ' Saving shows exactly one message box.
        Assert.Equal("Información guardado correctamente", textos.Single())
        ' The typed 3 and 12 land in minimo_automatico and maximo_automatico of branch 5.
        Assert.Equal("3 12", Valor("select concat(minimo_automatico,' ',maximo_automatico) from inventario where id_articulo=9096 and id_sucursal=5"))
        ' Another branch picked in the combo after the search: the save still goes to the branch the grid was loaded for.
        Dato("insert into inventario (id_articulo,id_sucursal,minimo_automatico,maximo_automatico,status) values (9096,2,1,2,1)")
        Correr(Sub()
                   Dim f = Ventanas.FormStockSucursal
                   f.Show()
                   f.ComboSucursal.SelectedValue = 5
                   f.ComboArea.SelectedValue = 16
                   f.btnBuscar.PerformClick()
                   Dim fila = f.dgvInventario.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = 9096)
                   fila.Cells("Minimo").Value = 4 : fila.Cells("Maximo").Value = 15
                   ' The branch combo is switched only after the grid was loaded and edited.
                   f.ComboSucursal.SelectedValue = 2
                   f.TSGuardar.PerformClick()
                   f.Close()
               End Sub)
        ' Branch 5 gets 4 and 15, while branch 2 keeps 1 and 2.
        Assert.Equal({"4 15", "1 2"}, {Valor("select concat(minimo_automatico,' ',maximo_automatico) from inventario where id_articulo=9096 and id_sucursal=5"), Valor("select concat(minimo_automatico,' ',maximo_automatico) from inventario where id_articulo=9096 and id_sucursal=2")})
        ' The plant's minimum and maximum: all its articles listed on opening, one found by name and saved.
        Dato("insert into inventario (id_articulo,id_sucursal,status) values (9096,16,1)")
        ' The article gets a range row for its own unit in articulorango.
        Dato("insert into articulorango (id_articulo,id_unidad,rango,status) values (9096,9096,1,1)")
        textos = Correr(Sub()
                   Dim m = Ventanas.FormMinimosInventarios
                   m.Show()
                   ' ids re-reads the id_articulo column on every call, so each check sees the
                   ' grid as it is at that moment, before or after filtering.
                   Dim g = m.gridArticulos, ids = Function() g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("id_articulo").Value)).ToList()
                   Assert.Contains(9096, ids())
                   m.txtArticulo.Text = "BOLSA STOCK"
                   ' The filter takes effect as soon as the text is set, leaving the one article.
                   Assert.Equal({9096}, ids())
                   ' Only the maximum typed first: the window asks for the minimum.
                   g.Rows(0).Cells("RangoMaximo").Value = "8"
                   g.CurrentCell = g.Rows(0).Cells("RangoMaximo")
                   ' Editing a cell by code raises no CellEndEdit event, so it is raised through
                   ' Evento for the cell just changed.
                   Evento(g, "OnCellEndEdit", New DataGridViewCellEventArgs(g.CurrentCell.ColumnIndex, 0))
                   ' This first save, with only a maximum, produces the message checked below.
                   m.TSGuardar.PerformClick()
                   g.Rows(0).Cells("RangoMinimo").Value = "2"
                   ' With the minimum typed, this second save stores both values and shows no box,
                   ' since only one text is expected.
                   m.TSGuardar.PerformClick()
                   m.Close()
               End Sub)
        Assert.Equal({"SE DEBE ESCRIBIR EL MINIMO DEL ARTICULO"}, textos)
        ' The article's stored selection (unticked) is kept.
        Assert.Equal("2.0000 8.0000 0", Valor("select concat(rangominimo,' ',rangomaximo,' ',seleccion) from minimoarticulo where id_articulo=9096"))
    End Sub

    <Fact>
    Public Sub J080_RetirosDeValoresDeUnaSucursalDelDia()
        ' The withdrawal is registered by branch 5 itself (id_sucursalalta 5) for user 5 of branch
        ' 1, with 900 handed over and 880 received by the carrier.
        Dato("insert into valoresretiros (id_sucursal,id_sucursalalta,id_usuario,id_usuariosucursal,fecharecoleccion,totalentregado,totalrecibido,status) values (5,5,5,1,curdate()-interval 11 day,900,880,1)")
        Correr(Sub()
                   Dim f = Ventanas.FormReporteRetirosdeValores
                   f.Show()
                   f.cmbSucursal.SelectedValue = 5
                   ' Ticking cbFecha makes the report filter on the picked date, eleven days back.
                   f.cbFecha.Checked = True
                   f.dtpFecha.Value = Today.AddDays(-11)
                   f.TSGenerar.PerformClick()
                   Dim fila = f.dgvRetirosValores.Rows(0)
                   Assert.Equal({"SUCURSAL 5", "ADMINISTRADOR "}, {fila.Cells("SUCURSAL").Value, fila.Cells("NOMBRE VALORES").Value})
                   Assert.Equal({900D, 880D}, {CDec(fila.Cells("ENTREGADOS EN SUC").Value), CDec(fila.Cells("RECIBIDO POR VALORES").Value)})
                   f.Close()
               End Sub)
        ' Treasury saves only the amount it received for a withdrawal registered at another branch: the amount is stored.
        Dato("insert into perfil (id_perfil,perfil,id_tipousuario,status) values (9080,'TESORERIA',1,1)")
        ' The password is stored with MySQL's md5, and the authorization handler below types it in
        ' plain text.
        Dato("insert into usuario (id_usuario,id_sucursal,usuario,password,nombre,apellido,id_perfil,id_tipousuario,status) values (9080,1,'tesorero',md5('tesoro'),'TESORERO','',9080,1,1)")
        ' Dato's return value is used as this withdrawal's id. It is registered at branch 1
        ' (id_sucursalalta) for branch 5.
        Dim retiro = Dato("insert into valoresretiros (id_sucursal,id_sucursalalta,id_usuario,id_usuariosucursal,fecharecoleccion,totalentregado,totalrecibido,status) values (5,1,5,1,curdate()-interval 11 day,700,700,1)")
        Responder(Sub()
                      Dim f = Ventanas.FormReporteRetirosdeValores
                      f.Show()
                      f.cmbSucursal.SelectedValue = 5
                      f.cbFecha.Checked = True
                      f.dtpFecha.Value = Today.AddDays(-11)
                      f.TSGenerar.PerformClick()
                      ' IDVALORES picks the row of the new withdrawal, and only its treasury
                      ' amount is filled in.
                      f.dgvRetirosValores.Rows.Cast(Of DataGridViewRow).Single(Function(r) CLng(r.Cells("IDVALORES").Value) = retiro).Cells("RECIBIDO POR TESORERIA").Value = 700D
                      f.TSGuardar.PerformClick()
                      f.Close()
                  End Sub, DialogResult.OK, Sub(d)
                                                ' Every non-message form opened during this action
                                                ' is treated as the authorization form, filled with
                                                ' the treasury user, and accepted.
                                                Dim a = CType(d, FormAutorizaciones)
                                                a.txtUsuario.Text = "tesorero" : a.txtPassword.Text = "tesoro"
                                                a.btnAceptar.PerformClick()
                                            End Sub)
        ' The 700 ends up in retirosrecibidos, shown with four places.
        Assert.Equal("700.0000", Valor("select retirosrecibidos from valoresretiros where id_valoresretiros=@0", retiro))
        ' Sales against withdrawals: two counter sales (no customer alias, as the branches write them) before a withdrawal.
        Dim dia = Today.AddDays(-11).ToString("yyyy-MM-dd")
        ' Two sales of branch 5, of 50 at 10:00 and 70 at 11:00, totalling 120. Venta returns each
        ' sale's id.
        Dim ventas = {ReportesVentasTests.Venta("ALITAS J080", 5, 1, 1, 50, dia & " 10:00:00"), ReportesVentasTests.Venta("MUSLOS J080", 5, 1, 1, 70, dia & " 11:00:00")}
        ' Each sale gets a cash payment equal to its pagototal.
        Dato("insert into ventadetallepago (id_venta,id_ventasucursal,id_tipopagoventa,importereal) select id_venta,id_sucursal,1,pagototal from venta where id_venta in (@0,@1)", ventas(0), ventas(1))
        ' A branch expense of 15 paid from the till before the withdrawal of 100: 120 - 15 - 100 = 5.
        Dato("insert into cajamovimiento (id_sucursal,id_tipomovimientocaja,id_tipoventa,id_usuario,id_usuariosucursal,cantidad,fechaalta) values (5,1,1,5,1,100,@0),(5,5,1,5,1,15,@1)", dia & " 20:00:00", dia & " 15:00:00")
        Dim folios As New List(Of String), diferencia As Decimal
        Correr(Sub()
                   Dim f = Ventanas.FormVentasVsRetiros
                   f.Show()
                   ' Both combos are picked by their visible text through FindStringExact.
                   f.cmbSucursal.SelectedIndex = f.cmbSucursal.FindStringExact("SUCURSAL 5") : f.cmbVenta.SelectedIndex = f.cmbVenta.FindStringExact("MOSTRADOR")
                   f.dateFecha.Value = Today.AddDays(-11)
                   f.TSGenerar.PerformClick()
                   ' Column 0 of every row is collected, including summary rows. The check then
                   ' keeps only the two sale ids.
                   folios.AddRange(f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
                   ' The difference sits in column 3 of the row labelled in column 1.
                   diferencia = f.DataGridView1.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = "DIFERENCIA VENTAS - RETIROS").Cells(3).Value
                   f.Close()
               End Sub)
        ' Intersect keeps the order of folios, so the check also requires the 10:00 sale to be
        ' listed before the 11:00 one.
        Assert.Equal(ventas.Select(Function(v) CStr(v)), folios.Intersect(ventas.Select(Function(v) CStr(v))))
        Assert.Equal(5D, diferencia)
    End Sub

    <Fact>
    Public Sub J080_VentasVsRetirosPorRepartidorConElRetiroDeUnCajero()
        ' Two drivers of branch 14 with a delivery each, and the withdrawals of the day: the cashier's, then each driver's.
        Dim dia = Today.AddDays(-14).ToString("yyyy-MM-dd")
        ' User 903 is type 2 (the cashier) and 904 and 905 are type 3 (the drivers), all of branch
        ' 14.
        Dato("insert ignore into usuario (id_usuario,id_sucursal,usuario,nombre,apellido,id_perfil,id_tipousuario,status) values (903,14,'AARON J080','AARON J080','',5,2,1),(904,14,'ANA J080','ANA J080','',5,3,1),(905,14,'BETO J080','BETO J080','',5,3,1)")
        For Each reparto In {New With {.usuario = 904, .total = 300D}, New With {.usuario = 905, .total = 200D}}
            ' Each driver has one sale of branch 14, of 300 for 904 and 200 for 905. Venta returns
            ' its id.
            Dim v = ReportesVentasTests.Venta("REPARTO " & reparto.usuario, 14, 1, 2, reparto.total, dia & " 10:00:00")
            ' The sale's payment type is set to 1 (the same as its payment row) and only this
            ' branch's row is touched.
            Dato("update venta set id_tipopagoventa = 1 where id_venta = @0 and id_sucursal = 14", v)
            Dato("insert into ventadetallepago (id_venta,id_ventasucursal,id_tipopagoventa,importereal,status) values (@0,14,1,@1,1)", v, reparto.total)
            ' The tiempo row ties the sale to its driver, and that link is how the report groups
            ' the sales by driver.
            Dato("insert into tiempo (id_sucursal,id_usuariorepartidor,id_usuariorepartidorsucursal,id_venta,id_ventasucursal) values (14,@0,14,@1,14)", reparto.usuario, v)
        Next
        ' The cashier withdraws 50 at 09:00. The drivers withdraw 250 and 180 at 12:00.
        Dato("insert into cajamovimiento (id_sucursal,id_tipomovimientocaja,id_tipoventa,id_usuario,id_usuariosucursal,cantidad,fechaalta) values (14,1,2,903,14,50,@0),(14,1,2,904,14,250,@1),(14,1,2,905,14,180,@1)", dia & " 09:00:00", dia & " 12:00:00")
        Dim cierres As New List(Of String)
        Correr(Sub()
                   Dim f = Ventanas.FormVentasVsRetiros
                   f.Show()
                   ' With comboReporte at 2, the results are read from dgvRepartidor.
                   f.comboReporte.SelectedValue = 2
                   f.cmbSucursal.SelectedIndex = f.cmbSucursal.FindStringExact("SUCURSAL 14") : f.cmbVenta.SelectedIndex = f.cmbVenta.FindStringExact("DOMICILIO")
                   f.dateFecha.Value = Today.AddDays(-14)
                   f.TSGenerar.PerformClick()
                   ' Each driver's group closes on the row after his last sale: its withdrawals, and sales minus withdrawals.
                   For Each repartidor In {904, 905}
                       ' This finds the index of the driver's last row. The closing row is the one
                       ' right after it.
                       Dim ultima = f.dgvRepartidor.Rows.Cast(Of DataGridViewRow).Last(Function(r) CStr(r.Cells("id_repartidor").Value) = CStr(repartidor)).Index
                       Dim cierre = f.dgvRepartidor.Rows(ultima + 1)
                       ' Each closing is kept as "withdrawals difference". For 904 that is 250 and
                       ' 300 − 250 = 50, for 905 it is 180 and 200 − 180 = 20. The cashier's 50
                       ' belongs to neither group.
                       cierres.Add(CDec(cierre.Cells("FECHARETIRO").Value) & " " & CDec(cierre.Cells(3).Value))
                   Next
                   f.Close()
               End Sub)
        Assert.Equal({"250 50", "180 20"}, cierres)
    End Sub

    <Fact>
    Public Sub J081_PunteroPorDenominacionEnPantallaYReporte()
        ' The count's reference amount is 1000. It is the PUNTERO column, against which the
        ' difference is taken.
        Dato("insert into puntero (id_puntero,id_sucursal,fecha,importe,status) values (9081,5,curdate()-interval 12 day,1000,1)")
        ' The denominations are 500 × 1, 200 × 2 and 50 × 3, so TOTAL = 500 + 400 + 150 = 1050 and
        ' DIFERENCIA = 1050 − 1000 = 50.
        Dato("insert into punterodetalle (id_puntero,denominacion,cantidad,status) values (9081,500,1,1),(9081,200,2,1),(9081,50,3,1)")
        Dim reporte = ""
        Responder(Sub()
                      Dim f = Ventanas.FormReportePuntero
                      f.Show()
                      f.dtpFecha.Value = Today.AddDays(-12)
                      f.TSReporte.PerformClick()
                      Dim g = f.dgvPunteroSucursales
                      ' The grid gets one column per denomination found, in the order checked,
                      ' between SUCURSAL and TOTAL.
                      Assert.Equal({"SUCURSAL", "500", "200", "50", "TOTAL", "PUNTERO", "DIFERENCIA"}, g.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name))
                      Assert.Equal({1D, 2D, 3D, 1050D, 50D}, {CDec(g(1, 0).Value), CDec(g(2, 0).Value), CDec(g(3, 0).Value), CDec(g(4, 0).Value), CDec(g(6, 0).Value)})
                      ' Printing opens a FormReporte. The handler reads its viewer text and closes
                      ' it.
                      f.TSImprimir.PerformClick()
                      f.Close()
                  End Sub, DialogResult.OK, Sub(v)
                                                reporte = DirectCast(v, FormReporte).CrystalReportViewer1.Text
                                                v.Close()
                                            End Sub)
        Assert.Contains("Reporte puntero de sucursales", reporte)
        Assert.Contains("SUCURSAL 5", reporte)
        ' A date without counts after one with them: the grid keeps the last rows, and nothing is printed.
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormReportePuntero
                                   f.Show()
                                   f.dtpFecha.Value = Today.AddDays(-12)
                                   f.TSReporte.PerformClick()
                                   f.dtpFecha.Value = Today.AddDays(-400)
                                   f.TSReporte.PerformClick()
                                   f.TSImprimir.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.OK, Sub(v) v.Close())
        ' The two texts are expected in this order: the first comes from the empty date's search,
        ' the second from the print attempt.
        Assert.Equal({"Información no encontrada.", "No hay información."}, textos)
    End Sub

    <Fact>
    Public Sub J097_ArticuloSinInventarioDadoDeAltaEnUnArea()
        ' The query is kept as text so that it can be run again after each step that may create
        ' the article.
        Dim articulo = "SELECT id_articulo FROM articulo_no_inventario WHERE nombre = 'SERVILLETA TRANSFER'"
        Dim textos = Correr(Sub()
                                Dim f = Ventanas.FormAltaInventarioTransferencia
                                f.Show()
                                f.btnArticuloNuevo.PerformClick()
                                ' The new article's name is typed in lower case. Every later
                                ' lookup uses the upper-case name.
                                f.txtArticuloAgregar.Text = "servilleta transfer" : f.btnAgregarAgregar.PerformClick()
                                f.cmbArea.SelectedValue = 16
                                ' Pressing Agregar before any article is chosen gives the first
                                ' expected message.
                                f.btnAgregar.PerformClick()
                                ' BusquedaArt and the id label are set as the article search would
                                ' leave them, so Agregar takes this article.
                                f.BusquedaArt = True : f.txtArticulo.Text = "SERVILLETA TRANSFER" : f.lblIdArticulo.Text = CStr(Valor(articulo))
                                f.txtCantidad.Text = "20"
                                f.btnAgregar.PerformClick()
                                ' Added again before saving, its quantity is summed into the unsaved row.
                                f.BusquedaArt = True : f.txtArticulo.Text = "SERVILLETA TRANSFER" : f.lblIdArticulo.Text = CStr(Valor(articulo))
                                f.txtCantidad.Text = "5"
                                ' This second add of 5 joins the earlier 20, so the area ends with
                                ' 20 + 5 = 25.
                                f.btnAgregar.PerformClick()
                                f.TSInsertar.PerformClick()
                                f.Close()
                            End Sub)
        Assert.Equal({"PORFAVOR SELECCIONE UNA ARTICULO PARA AGREGAR", "CAMBIOS REALIZADOS"}, textos)
        Dim id = CInt(Valor(articulo))
        Assert.Equal(25D, CDec(Valor("select existencia from articuloinventariotransferencia where id_articulo=@0 and id_sucursal=16", id)))
        ' Transferred from the area the window opens on (the plant, which holds it) to the warehouse, with its ticket.
        Dim spool = EnSpool(Sub() textos = Responder(Sub()
                                                         Dim f = Ventanas.FormTransferenciaInterna
                                                         f.Show()
                                                         Assert.Equal("PLANTA", f.cmbArea.Text)
                                                         ' The destination 17 is the warehouse, and the
                                                         ' origin is the plant shown in cmbArea.
                                                         f.cmbTransferencia.SelectedValue = 17
                                                         f.BusquedaArt = True : f.txtArticulo.Text = "SERVILLETA TRANSFER" : f.lblIdArticulo.Text = CStr(id)
                                                         f.txtCantidad.Text = "5"
                                                         f.btnAgregar.PerformClick()
                                                         f.TSGuardar.PerformClick()
                                                         f.Close()
                                                     End Sub, DialogResult.OK, Sub(d) Impresora(d)))
        Assert.Equal({"LA INFORMACION HA SIDO GUARDAR", "IMPRESION EXITOSA"}, textos)
        ' The transfer row records destination 17 and quantity 5. The plant's stock goes from 25
        ' to 25 − 5 = 20, the only stock row the join matches at this point.
        Assert.Equal("17 5 20.0000", Valor("select concat(t.id_sucursaltransferenciainterna,' ',d.pidio,' ',i.existencia) from transferenciainterna t join transferenciainternadetalle d on d.id_transferenciainterna=t.id_transferenciainterna and d.id_transferenciainternasucursal=t.id_sucursal join articuloinventariotransferencia i on i.id_articulo=d.id_articulo where t.id_sucursal=16 and d.id_articulo=@0", id))
        Assert.Contains("SERVILLETA TRANSFER", String.Join("", IO.Directory.GetFiles(spool).Select(AddressOf IO.File.ReadAllText)))
        ' Stocked in the warehouse too, a transfer from the plant lowers the plant's stock only.
        Dato("insert into articuloinventariotransferencia set id_articulo = @0, id_sucursal = 17, existencia = 7, status = 1", id)
        EnSpool(Sub() textos = Responder(Sub()
                                             Dim f = Ventanas.FormTransferenciaInterna
                                             f.Show()
                                             ' This time the destination is 19.
                                             f.cmbTransferencia.SelectedValue = 19
                                             f.BusquedaArt = True : f.txtArticulo.Text = "SERVILLETA TRANSFER" : f.lblIdArticulo.Text = CStr(id)
                                             f.txtCantidad.Text = "5"
                                             f.btnAgregar.PerformClick()
                                             f.TSGuardar.PerformClick()
                                             f.Close()
                                         End Sub, DialogResult.OK, Sub(d) Impresora(d)))
        Assert.Equal({"LA INFORMACION HA SIDO GUARDAR", "IMPRESION EXITOSA"}, textos)
        ' Rows are ordered by id_sucursal, first the plant (20 − 5 = 15) and then the warehouse,
        ' which keeps its 7.
        Assert.Equal("15.0000 7.0000", CStr(Valor("select group_concat(existencia order by id_sucursal separator ' ') from articuloinventariotransferencia where id_articulo = @0", id)))
        ' Added from the plant, then sent from an area that does not stock it: nothing is saved and the user is told.
        textos = Correr(Sub()
                            Dim f = Ventanas.FormTransferenciaInterna
                            f.Show()
                            f.cmbTransferencia.SelectedValue = 17
                            f.BusquedaArt = True : f.txtArticulo.Text = "SERVILLETA TRANSFER" : f.lblIdArticulo.Text = CStr(id)
                            f.txtCantidad.Text = "5"
                            f.btnAgregar.PerformClick()
                            ' The origin is switched to area 19 after the article was added from
                            ' the plant.
                            f.cmbArea.SelectedValue = 19
                            f.TSGuardar.PerformClick()
                            f.Close()
                        End Sub)
        Assert.Equal({"HUBO UN ERROR AL MOMENTO DE GUARDAR LA INFORMACION"}, textos)
        ' No transfer is saved for area 19.
        Assert.Equal("0", CStr(Valor("select count(*) from transferenciainterna where id_sucursal = 19")))
    End Sub

    <Fact>
    Public Sub J078_SobranteDeSucursalSeRegistraConSuMotivo()
        ' This opens the treasury day of branch 1 on the date the surplus is registered under.
        Dato("insert into tesoreriacaja (id_sucursal,fechacaja,corte,status) values (1,curdate()-interval 13 day,0,1)")
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormSobrantes
                                   f.Show()
                                   f.fechaSobrante.Value = Today.AddDays(-13)
                                   f.cmbSucursal.SelectedValue = 5
                                   ' The amount is typed with a decimal point. The confirmation
                                   ' repeats it as "$35.5".
                                   f.txtCantidad.Text = "35.5"
                                   f.txtDetalle.Text = "billete de mas"
                                   f.TSGuardar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.Yes, Sub(d) CType(d, FormMotivoSucesos).btnAceptar.PerformClick())
        Assert.StartsWith("Se registrará un sobrante de SUCURSAL 5 por la cantidad $35.5", textos.Single())
        ' The surplus is saved as a faltante row with sobrante 1 and its detail in upper case.
        Assert.Equal("35.5000 BILLETE DE MAS", Valor("select concat(cantidad,' ',observacionfaltante) from faltante where id_sucursalfaltante=5 and sobrante=1"))
        ' The incident is saved with the reason picked in the dialog.
        Assert.Equal(Valor("select id_motivo from sucesos_motivos where id_tiposuceso = 28"), Valor("select id_motivo from sucesos where detalles = 'SOBRANTE DE SUCURSAL: SUCURSAL 5 POR: $35.5'"))
        ' Found again and cancelled after its amount box was changed: the treasury balance gives back the 35.5 saved.
        Dim saldo = "select importe from tesoreriasaldo where id_tesoreriacuenta = 1 and corte = 0 and status = 1"
        ' The balance is read before the cancellation, so only the change is checked.
        Dim antes = CDec(Valor(saldo))
        Responder(Sub()
                      Dim f = Ventanas.FormSobrantes
                      f.Show()
                      f.fechaSobrante.Value = Today.AddDays(-13)
                      f.cmbSucursal.SelectedValue = 5
                      ' The name button opens the search form that lists the saved surplus.
                      f.btnNombre.PerformClick()
                      ' The amount box is overwritten with 50 before cancelling.
                      f.txtCantidad.Text = "50"
                      f.TSCancelar.PerformClick()
                      f.Close()
                  End Sub, DialogResult.Yes, Sub(d)
                                                 ' In a one-line If, the Return joined by the colon
                                                 ' belongs to Then. The reason form is accepted and
                                                 ' left, and any other form is treated as the search.
                                                 If TypeOf d Is FormMotivoSucesos Then CType(d, FormMotivoSucesos).btnAceptar.PerformClick() : Return
                                                 ' The first result is selected before the search
                                                 ' closes, which loads the surplus into the window.
                                                 CType(d, FormConsultaGeneral).gridBusqueda.Rows(0).Selected = True
                                                 d.Close()
                                             End Sub)
        ' The balance drops by the 35.5 that was saved, not by the 50 typed.
        Assert.Equal(antes - 35.5D, CDec(Valor(saldo)))
    End Sub

    <Fact>
    Public Sub J099_MermaDeSucursalConvertidaEnExistenciaDeCocina()
        Dato("insert into articulo (id_articulo,nombre,status) values (9099,'PIEL MERMA',1),(9098,'CHICHARRON COCINA',1)")
        ' Both articles have stock rows in area 17, and the kitchen article also has one in area
        ' 16, the area picked before saving.
        Dato("insert into inventario (id_articulo,id_sucursal,status) values (9099,17,1),(9098,17,1),(9098,16,1)")
        Dato("insert into inventariomovimiento (id_inventariomovimiento,id_sucursal,id_tipomovimientoinventario,fechaalta,status) values (9099,5,10,curdate()-interval 14 day,1)")
        ' The detail id is fixed at 9099 so that its tabla field can be read back.
        Dato("insert into inventariomovimientodetalle (id_inventariomovimientodetalle,id_sucursal,id_inventariomovimiento,id_inventariomovimientosucursal,id_articulo,cantidad,status) values (9099,5,9099,5,9099,4,1)")
        Dim textos = Correr(Sub()
                                Dim f = Ventanas.FormMermaACocina
                                f.Show()
                                f.dtpFecha.Value = Today.AddDays(-14)
                                f.BusquedaArt = True : f.txtArticuloMerma.Text = "PIEL MERMA" : f.lbl_IDArticuloMerma.Text = "9099"
                                ' BusquedaArtSuma and its label set the article the waste is
                                ' converted into.
                                f.BusquedaArtSuma = True : f.txtArticuloSuma.Text = "CHICHARRON COCINA" : f.lbl_IDArticuloSuma.Text = "9098"
                                f.btnBuscar.PerformClick()
                                ' Column 3 shows the branch and column 5 the waste quantity.
                                Assert.Equal({"SUCURSAL 5", "4.0000"}, {f.dgvMerma(3, 0).Value, CStr(f.dgvMerma(5, 0).Value)})
                                ' Columns 6 and 7 of the row are filled in by hand. The 1.5 comes
                                ' back as the quantity of the new line.
                                f.dgvMerma(6, 0).Value = 1.5 : f.dgvMerma(7, 0).Value = 1
                                f.comboArea.SelectedValue = 16
                                f.TSGuardar.PerformClick()
                                f.Close()
                            End Sub)
        Assert.Equal("Información Guardada Correctamente", textos.Single())
        ' The waste line's tabla is read as "id-area" and split on the dash.
        Dim ligado = CStr(Valor("select tabla from inventariomovimientodetalle where id_inventariomovimientodetalle=9099 and id_sucursal=5")).Split("-"c)
        Assert.Equal("16", ligado(1))
        ' The id before the dash is a new detail line in area 16 carrying 1.5 of the kitchen
        ' article.
        Assert.Equal("9098 1.5000", Valor("select concat(id_articulo,' ',cantidad) from inventariomovimientodetalle where id_inventariomovimientodetalle=@0 and id_sucursal=16", ligado(0)))
        ' Branch 2's waste of that day, listed before the converted one, is edited for another target: nothing is saved.
        Dato("insert into articulo (id_articulo,nombre,status) values (9097,'CHICHARRON OTRO',1)")
        Dato("insert into inventariomovimiento (id_inventariomovimiento,id_sucursal,id_tipomovimientoinventario,fechaalta,status) values (9097,2,10,curdate()-interval 14 day,1)")
        ' This waste line is of the same article, 3 of branch 2, on the same date.
        Dato("insert into inventariomovimientodetalle (id_inventariomovimientodetalle,id_sucursal,id_inventariomovimiento,id_inventariomovimientosucursal,id_articulo,cantidad,status) values (9097,2,9097,2,9099,3,1)")
        textos = Correr(Sub()
                            Dim f = Ventanas.FormMermaACocina
                            f.Show()
                            f.dtpFecha.Value = Today.AddDays(-14)
                            f.BusquedaArt = True : f.txtArticuloMerma.Text = "PIEL MERMA" : f.lbl_IDArticuloMerma.Text = "9099"
                            f.BusquedaArtSuma = True : f.txtArticuloSuma.Text = "CHICHARRON OTRO" : f.lbl_IDArticuloSuma.Text = "9097"
                            f.btnBuscar.PerformClick()
                            ' Row 0 is edited and saved toward area 16 again.
                            f.dgvMerma(6, 0).Value = 2 : f.dgvMerma(7, 0).Value = 1
                            f.comboArea.SelectedValue = 16
                            f.TSGuardar.PerformClick()
                            f.Close()
                        End Sub)
        Assert.Equal("El registro ya se encuentra ligado a otro articulo. FAVOR DE VERIFICAR", textos.Single())
        ' Article 9097 gets no detail line.
        Assert.Equal("0", CStr(Valor("select count(*) from inventariomovimientodetalle where id_articulo = 9097")))
    End Sub

    <Fact>
    Public Sub J076_AbonoQueSaldaUnFaltanteLoDaPorCobrado()
        Empleado(902, "CARLA ABONO")
        ' The employee has two cash shortages, 60 and then 30.
        Faltante(902, 60D, 1) : Faltante(902, 30D, 1)
        ' The balance is taken before any payment, so the sum of payments can be checked at the
        ' end.
        Dim saldo = CDec(Valor("select importe from tesoreriasaldo where id_tesoreriacuenta=1 and corte=0"))
        ' This opens the treasury day of branch 1 for the date picked in the window.
        Dato("insert into tesoreriacaja (id_sucursal,fechacaja,corte,status) values (1,curdate()-interval 15 day,0,1)")
        Dim deuda As Object = Nothing
        Dim textos = Correr(Sub()
                                Dim f = Ventanas.FormAbonoFaltantes
                                f.Show()
                                f.CheckFecha.Checked = True
                                f.DateTimeFecha.Value = Today.AddDays(-15)
                                ' The search flag and the id labels are set as a user search would
                                ' set them. BuscarUsuario is then called directly to load the
                                ' list.
                                f.BusquedaUsuario = True : f.txtUsuario.Text = "CARLA ABONO"
                                f.lblIDUsuario.Text = "902" : f.lbIDUsuarioSuc.Text = "2"
                                f.BuscarUsuario()
                                Dim g = f.DataGridAbonos
                                ' Mono draws a cell's text only when a whole line fits: the row less its bottom border and 3 px must hold the font's height.
                                For Each r As DataGridViewRow In g.Rows : Assert.True(r.Height - 4 >= g.DefaultCellStyle.Font.Height) : Next
                                ' As the user does: EFECTIVO picked in the row's TIPO list, the amount typed in APLICAR, the cell left.
                                Dim cobrar = Sub(fila As Integer, importe As String)
                                                 ' Entering a cell and BeginEdit(True) put the combo
                                                 ' cell in edit mode, so EditingControl is its
                                                 ' ComboBox.
                                                 g.CurrentCell = g.Rows(fila).Cells("TIPO")
                                                 g.BeginEdit(True)
                                                 Dim lista = CType(g.EditingControl, ComboBox)
                                                 lista.SelectedIndex = lista.FindStringExact("EFECTIVO")
                                                 ' Moving CurrentCell ends the edit of the previous
                                                 ' cell and commits its value.
                                                 g.CurrentCell = g.Rows(fila).Cells("APLICAR")
                                                 ' After the amount is typed, moving to USUARIO
                                                 ' commits it, just as leaving the cell would.
                                                 g.BeginEdit(True) : g.EditingControl.Text = importe : g.CurrentCell = g.Rows(fila).Cells("USUARIO")
                                             End Sub
                                ' The second shortage is paid whole, the first in part: the reloaded list shows what is left of it.
                                cobrar(1, "30") : cobrar(0, "45.50")
                                ' Row 0 is the 60 shortage and 45.50 is applied to it, leaving 60
                                ' − 45.50 = 14.50.
                                Assert.Equal("14.50", f.txtResto.Text)
                                f.TSInsertar.PerformClick()
                                ' After the save the list is reloaded. Row 0's DEUDA is what
                                ' remains of the 60.
                                deuda = g.Rows(0).Cells("DEUDA").Value
                                ' The rest is paid, so that no shortage is left pending.
                                cobrar(0, "14.50")
                                f.TSInsertar.PerformClick()
                                f.Close()
                            End Sub, DialogResult.Yes)
        ' The first confirmation names the employee (with the empty surname's extra space), the
        ' payment type, and the 45.50.
        Assert.Contains("CARLA ABONO  se hará en EFECTIVO con un abono de 45.50", textos(0))
        ' The 60 shortage ends up cobrado 1 with a payment of 45.5 of type 1.
        Assert.Equal("1 45.5000 1", Valor("select concat(f.cobrado,' ',p.cantidad,' ',p.id_tipopagofaltante) from faltante f join faltantedetallepago p on p.id_faltante=f.id_faltante where f.id_usuario=902 and f.cantidad=60 and p.cantidad=45.5"))
        Assert.Equal(14.5D, CDec(deuda))
        Assert.Equal("0", CStr(Valor("select count(*) from faltante where cobrado = 0 and id_usuario = 902")))
        ' The treasury balance grows by every payment: 30 + 45.5 + 14.5 = 90.
        Assert.Equal(saldo + 90D, CDec(Valor("select importe from tesoreriasaldo where id_tesoreriacuenta=1 and corte=0")))
        ' A new shortage is cancelled, though a shortage of another branch with its folio has a payment.
        Faltante(902, 25D, 1)
        Dim folio = Valor("select max(id_faltante) from faltante where id_usuario = 902 and id_sucursal = 1")
        ' The payment carries the same folio with id_faltantesucursal 7, so it belongs to a
        ' shortage of another branch.
        Dato("insert into faltantedetallepago (id_faltante,id_faltantesucursal,cantidad,status) values (@0,7,10,1)", folio)
        Correr(Sub()
                   Dim f = Ventanas.FormAbonoFaltantes
                   f.Show()
                   f.BusquedaUsuario = True : f.txtUsuario.Text = "CARLA ABONO"
                   f.lblIDUsuario.Text = "902" : f.lbIDUsuarioSuc.Text = "2"
                   f.BuscarUsuario()
                   ' Setting the current cell marks the row that the context menu's cancel acts
                   ' on.
                   f.DataGridAbonos.CurrentCell = f.DataGridAbonos.Rows(0).Cells("USUARIO")
                   f.CancelarFaltanteToolStripMenuItem.PerformClick()
                   f.Close()
               End Sub, DialogResult.Yes)
        ' The new shortage of branch 1 is cancelled, its status 0.
        Assert.Equal("0", CStr(Valor("select status from faltante where id_faltante = @0 and id_sucursal = 1", folio)))
    End Sub

End Class
