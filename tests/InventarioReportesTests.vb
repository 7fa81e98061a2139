Imports System.Threading

''' <summary>J088-J098: inventory control, compensations, branch inventories, cost, productivity and area consumption.</summary>
Public Class InventarioReportesTests

    ''' <summary>Signs in as the login would: user admin (5) of branch 1, profile 5, on the main server.</summary>
    Public Sub New()
        ' Every test starts with these session values: user 5 of branch 1. J089 sets IDUsuario to
        ' 152 for its compensation steps and puts it back to 5 after each of them.
        EnPrograma(Sub()
                       IDUsuario = 5 : IDUsuarioSucursal = 1 : IDSucursal = 1 : IDPerfil = 5 : Usuario = "admin" : Nombre = "ADMINISTRADOR"
                       NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Now : Servidor = 1
                   End Sub)
    End Sub

    ''' <summary>
    ''' One article of a one-day inventory type is seeded in area 34. It is counted 10 yesterday and
    ''' 6 today, and it has one movement each of types 10, 11, 14 and 17, so each column of the area
    ''' control can be checked against a distinct number.
    ''' </summary>
    <Fact>
    Public Sub J088_ControlDiarioDeUnAreaTeoricoContraContadoYSuImpresion()
        Dato("insert into tipoinventario (id_tipoinventario,tipo,dias,status) values (99500,'DIARIO CONTROL',1,1)")
        Dato("insert into articulo (id_articulo,nombre,id_tipoinventario,status) values (99500,'PIERNA CONTROL',99500,1)")
        Dato("insert into inventario (id_articulo,id_sucursal,status) values (99500,34,1)")
        ' The count from the day before becomes the opening figure, INICIAL 10. Today's count of 6
        ' is the physical figure that the theoretical closing is compared against.
        Dato("insert into inventariofisico (id_articulo,id_sucursal,fisico,fechaalta,status) values (99500,34,10,now()-interval 1 day,2),(99500,34,6,now(),2)")
        Dato("insert into inventariomovimiento (id_inventariomovimiento,id_sucursal,id_tipomovimientoinventario,status) values (99500,34,10,1),(99501,34,11,1),(99502,34,14,1),(99503,34,17,1)")
        ' The quantities 3, 2, 1 and 0.25 all differ, so each lands in a recognisable column. The
        ' type 11 line carries conversion = 1, and the expected values place it under CD.
        Dato("insert into inventariomovimientodetalle (id_sucursal,id_inventariomovimiento,id_inventariomovimientosucursal,id_articulo,cantidad,conversion,status) values (34,99500,34,99500,3,0,1),(34,99501,34,99500,2,1,1),(34,99502,34,99500,1,0,1),(34,99503,34,99500,0.25,0,1)")
        Dim f As frmControlInventarioAreas = Nothing
        Dim aviso = Responder(Sub()
                                  f = Ventanas.frmControlInventarioAreas
                                  f.Show()
                                  ' In range mode, a start date later than the end date must be
                                  ' refused. That message is the only text Responder returns from
                                  ' this first click.
                                  f.rbRango.Checked = True
                                  f.dtpFechaDesde.Value = Today : f.dtpFechaHasta.Value = Today.AddDays(-1)
                                  f.btnBuscar.PerformClick()
                              End Sub)
        Espera()
        Assert.Equal("La fecha desde no puede ser mayor a la fecha hasta", aviso.Single())
        ' After the warning the window must still be enabled. The second search switches to the
        ' specific mode and picks area 34.
        EnPrograma(Sub()
                       Assert.True(f.Enabled)
                       f.rbEspecifica.Checked = True
                       f.cmbArea.SelectedValue = 34
                       f.btnBuscar.PerformClick()
                   End Sub)
        Espera()
        Dim reporte = ""
        Dim textos = Responder(Sub()
                                   ' The grid is read from whichever tab the search left selected,
                                   ' taking its first control as the DataGridView.
                                   Dim g = CType(f.TabControl1.SelectedTab.Controls(0), DataGridView)
                                   Dim fila = g.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("ID_ARTICULO").Value) = 99500)
                                   ' Traced: FINAL = INICIAL 10 − MERMA 3 − CD 2 + AJUSTESUMA 1 −
                                   ' AJUSTERESTA 0.25 = 5.75, and DIFERENCIA = FISICO 6 − 5.75 =
                                   ' 0.25.
                                   Assert.Equal({10D, 3D, 2D, 1D, 0.25D, 5.75D, 6D, 0.25D}, {"INICIAL", "MERMA", "CD", "AJUSTESUMA", "AJUSTERESTA", "FINAL", "FISICO", "DIFERENCIA"}.Select(Function(c) CDec(fila.Cells(c).Value)))
                                   ' Printing opens a FormReporte, whose viewer text the callback
                                   ' keeps before closing it. btnAceptar and Close then finish the
                                   ' form inside the same Responder run.
                                   f.TSImprimir.PerformClick()
                                   f.btnAceptar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.OK, Sub(v)
                                                             reporte = DirectCast(v, FormReporte).CrystalReportViewer1.Text
                                                             v.Close()
                                                         End Sub)
        ' The print confirmation is compared exactly. The report text must carry the article name
        ' and today's cut-off date in dd/MM/yyyy.
        Assert.Equal("Presupuesto Impreso Correctamente", textos.Single())
        Assert.Contains("PIERNA CONTROL", reporte)
        Assert.Contains("CORTE DEL DIA: " & Format(Today, "dd/MM/yyyy"), reporte)
    End Sub

    ''' <summary>Runs accion on the window thread in the program's culture (es-MX, whose dates it writes and reads as dd/MM/yyyy).</summary>
    Private Shared Sub EnMexico(ByVal accion As Action)
        ' The previous culture is restored in Finally, so an assertion failing inside accion does
        ' not leave es-MX on the window thread for later steps.
        EnPrograma(Sub()
                       Dim antes = Thread.CurrentThread.CurrentCulture
                       Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
                       Try
                           accion()
                       Finally
                           Thread.CurrentThread.CurrentCulture = antes
                       End Try
                   End Sub)
    End Sub

    <Fact>
    Public Sub J089_DiferenciasDeUnaSucursalSeImprimenYSuCompensacionSeReporta()
        ' 99510 is a charged article (cobro = 1) priced at 15 at branch 1. It is counted 10 three
        ' days ago and 8 two days ago at branch 26, so the day two days back shows a shortage of 2
        ' worth 30.
        Dato("insert into articulo (id_articulo,clave,nombre,cobro,status) values (99510,'99510','ALA COMPENSA',1,1)")
        Dato("insert into inventario (id_articulo,id_sucursal,status) values (99510,26,1)")
        Dato("insert into compraprecioarticulo (id_articulo,id_sucursal,preciounitario,fechaalta,status) values (99510,1,15,now()-interval 30 day,1)")
        Dato("insert into inventariofisico (id_articulo,id_sucursal,fisico,fechaalta,status) values (99510,26,10,curdate()-interval 3 day,1),(99510,26,8,curdate()-interval 2 day,1)")
        ' User 152 sees the Compensar button (J037 may have added that user already).
        Dato("insert ignore into usuario (id_usuario,id_sucursal,usuario,nombre,apellido,id_perfil,status) values (152,1,'compensa','COMPENSA','',5,1)")
        ' A cross-offset group of two charged articles counted five and three days ago only, so their other days are empty.
        Dato("insert into articulo (id_articulo,clave,nombre,cobro,status) values (99511,'99511','ALA CRUZADA',1,1),(99512,'99512','PIERNA CRUZADA',1,1)")
        Dato("insert into inventario (id_articulo,id_sucursal,status) values (99511,26,1),(99512,26,1)")
        Dato("insert into inventariofisico (id_articulo,id_sucursal,fisico,fechaalta,status) values (99511,26,5,curdate()-interval 5 day,1),(99511,26,3,curdate()-interval 3 day,1),(99512,26,5,curdate()-interval 5 day,1),(99512,26,6,curdate()-interval 3 day,1)")
        ' The test appends 99511,99512 to the cross-compensation list and later removes exactly
        ' that text, so the setting returns to its earlier value.
        Dato("update configuracionesauditoria set valor = concat(valor,'|99511,99512') where configuracion = 'ARTICULOS COMPENSACION CRUZADA'")
        Dim f As FormInventarioSucursalCompensa = Nothing
        ' The first search is pressed before any branch is chosen, so the only text expected is
        ' the request to pick one.
        Dim aviso = Responder(Sub() EnMexico(Sub()
                                                 IDUsuario = 152
                                                 f = Ventanas.FormInventarioSucursalCompensa
                                                 f.Show()
                                                 f.btnBuscar.PerformClick()
                                             End Sub))
        Assert.Equal("Selecciona la sucursal que deseas consultar", aviso.Single())
        ' That search leaves no connection open.
        EnPrograma(Sub() Assert.Equal(Data.ConnectionState.Closed, CType(GetType(FormInventarioSucursalCompensa).GetField("cnx", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), ClassConexion).conexion.State))
        ' A start picked with the time of day, as the picker keeps it, still counts its first day.
        EnMexico(Sub()
                     f.cmbSucursales.SelectedValue = 26
                     ' Now carries the current time of day, yet the filter must still take in the
                     ' whole day two days back, giving the same −2 as a midnight start.
                     f.inicioPeriodo.Value = Now.AddDays(-2) : f.finPeriodo.Value = Now.AddDays(-2)
                     f.btnBuscar.PerformClick()
                 End Sub)
        Espera()
        EnMexico(Sub() Assert.Equal(-2D, CDec(f.gridInventarios.Rows.Cast(Of DataGridViewRow).Single(Function(x) Convert.ToString(x.Cells("ID_ARTICULO").Value) = "99510").Cells("FALTANTES").Value)))
        EnMexico(Sub()
                     ' The search is repeated with midnight dates so the following steps work on
                     ' that same single day.
                     f.inicioPeriodo.Value = Today.AddDays(-2) : f.finPeriodo.Value = Today.AddDays(-2)
                     f.btnBuscar.PerformClick()
                 End Sub)
        Espera()
        Dim reporte = "", id = 0
        Dim textos = Responder(Sub() EnMexico(Sub()
                                                  Dim fila = f.gridInventarios.Rows.Cast(Of DataGridViewRow).Single(Function(x) Convert.ToString(x.Cells("ID_ARTICULO").Value) = "99510")
                                                  ' FALTANTES −2 is 8 − 10, and COBRO 30 is 2 units at
                                                  ' the purchase price of 15.
                                                  Assert.Equal({-2D, 30D}, {CDec(fila.Cells("FALTANTES").Value), CDec(fila.Cells("COBRO").Value)})
                                                  ' Only charged articles are listed: the branch's uncharged TORTILLA (61) is not.
                                                  Assert.DoesNotContain("61", f.gridInventarios.Rows.Cast(Of DataGridViewRow).Select(Function(x) Convert.ToString(x.Cells("ID_ARTICULO").Value)))
                                                  ' The print happens before compensating, which is
                                                  ' why the printed report still reads SIN COMPENSAR.
                                                  f.TSImprimir.PerformClick()
                                                  Assert.True(f.btnCompensar.Visible)
                                                  ' Compensar followed by TSGuardar stores the
                                                  ' compensation under user 152. IDUsuario goes back
                                                  ' to 5 right after the form closes, before the
                                                  ' report window is opened.
                                                  f.btnCompensar.PerformClick()
                                                  f.TSGuardar.PerformClick()
                                                  f.Close()
                                                  IDUsuario = 5
                                                  ' The highest id for branch 26 and user 152 is the
                                                  ' compensation just saved. The callback uses it to
                                                  ' select that row in the FormConsultaCompensaciones
                                                  ' grid.
                                                  id = CInt(Valor("select max(id_compensacion) from compensacion where id_sucursalcompensacion = 26 and id_usuario = 152"))
                                                  Dim r = Ventanas.FormReporteCompensaciones
                                                  r.Show()
                                                  r.cmbSucursales.SelectedValue = 26
                                                  r.btnBuscarCompensacion.PerformClick()
                                                  fila = r.gridInventarios.Rows.Cast(Of DataGridViewRow).Single(Function(x) Convert.ToString(x.Cells("id_articulo").Value) = "99510")
                                                  ' In the compensation report the shortage appears as
                                                  ' a positive 2, both in the column named for the day
                                                  ' (yyyy-MM-dd) and under FALTANTES, still charged at
                                                  ' 30.
                                                  Assert.Equal({2D, 2D, 30D}, {CDec(fila.Cells(Format(Today.AddDays(-2), "yyyy-MM-dd")).Value), CDec(fila.Cells("FALTANTES").Value), CDec(fila.Cells("COBRO").Value)})
                                                  r.Close()
                                              End Sub), DialogResult.Yes, Sub(v)
                                                                             ' One callback serves every window the run opens. It
                                                                             ' keeps the text of a FormReporte, selects the saved
                                                                             ' compensation in the lookup grid, and closes each
                                                                             ' window.
                                                                             If TypeOf v Is FormReporte Then reporte = DirectCast(v, FormReporte).CrystalReportViewer1.Text
                                                                             If TypeOf v Is FormConsultaCompensaciones Then
                                                                                 Dim g = CType(v.Controls.Find("gridBusqueda", True)(0), DataGridView)
                                                                                 g.ClearSelection()
                                                                                 g.Rows.Cast(Of DataGridViewRow).First(Function(x) CInt(x.Cells(0).Value) = id).Selected = True
                                                                             End If
                                                                             v.Close()
                                                                         End Sub)
        ' Texts beginning with SE GUARDARAN are filtered out, so only the print and save messages
        ' are compared, and in that order.
        Assert.Equal({"COMPENSACIÓN IMPRESA CORRECTAMENTE", "LA COMPENSACION HA SIDO GUARDADA EXITOSAMENTE"}, textos.Where(Function(t) Not t.StartsWith("SE GUARDARAN")))
        Assert.Contains("SIN COMPENSAR", reporte)
        Assert.Contains("ALA COMPENSA", reporte)
        ' Over four and three days ago (the first day empty) the group's surplus of 1 offsets the shortage of 2, and the rest is saved for its day.
        EnMexico(Sub()
                     IDUsuario = 152
                     f = Ventanas.FormInventarioSucursalCompensa
                     f.Show()
                     f.cmbSucursales.SelectedValue = 26
                     ' Day −4 has no count for the group. On day −3, 99511 is at 3 against 5 (−2)
                     ' and 99512 is at 6 against 5 (+1).
                     f.inicioPeriodo.Value = Today.AddDays(-4) : f.finPeriodo.Value = Today.AddDays(-3)
                     f.btnBuscar.PerformClick()
                 End Sub)
        Espera()
        textos = Responder(Sub() EnMexico(Sub()
                                              f.btnCompensar.PerformClick()
                                              ' After Compensar, the surplus of 1 is offset
                                              ' against the shortage of 2, leaving 99511 with
                                              ' FALTANTES 1.
                                              Assert.Equal(1D, CDec(f.gridInventarios.Rows.Cast(Of DataGridViewRow).Single(Function(x) Convert.ToString(x.Cells("ID_ARTICULO").Value) = "99511").Cells("FALTANTES").Value))
                                              f.TSGuardar.PerformClick()
                                              f.Close()
                                              IDUsuario = 5
                                          End Sub), DialogResult.Yes)
        ' Cleanup runs before the last two assertions, so the user and the setting are restored
        ' even if those assertions fail.
        Dato("delete from usuario where id_usuario = 152 and usuario = 'compensa'")
        Dato("update configuracionesauditoria set valor = replace(valor,'|99511,99512','') where configuracion = 'ARTICULOS COMPENSACION CRUZADA'")
        Assert.Equal({"LA COMPENSACION HA SIDO GUARDADA EXITOSAMENTE"}, textos.Where(Function(t) Not t.StartsWith("SE GUARDARAN")))
        ' The only non-zero detail for 99511 is the remaining 1, read back as 1.0000 and dated
        ' three days ago, the day the difference arose.
        Assert.Equal("1.0000 " & Format(Today.AddDays(-3), "yyyy-MM-dd"), Valor("select concat(cantidad,' ',date(fechacompensacion)) from compensaciondetalle where id_articulo = 99511 and cantidad <> 0"))
    End Sub

    <Fact>
    Public Sub J092_InventarioDeUnaSucursalDetalladoYConcentrado()
        ' 99520, of type 1, is counted 12, 12 and 7 on the three days up to five days ago. It also
        ' has one type 15 movement of 4 on that last day.
        Dato("insert into articulo (id_articulo,nombre,id_tipoarticulo,status) values (99520,'MUSLO SUCURSAL',1,1)")
        Dato("insert into inventario (id_articulo,id_sucursal,status) values (99520,26,1)")
        Dato("insert into inventariofisico (id_articulo,id_sucursal,fisico,fechaalta,status) values (99520,26,12,curdate()-interval 7 day,1),(99520,26,12,curdate()-interval 6 day,1),(99520,26,7,curdate()-interval 5 day,1)")
        Dato("insert into inventariomovimiento (id_inventariomovimiento,id_sucursal,id_tipomovimientoinventario,fechaalta,status) values (99520,26,15,curdate()-interval 5 day,1)")
        Dato("insert into inventariomovimientodetalle (id_sucursal,id_inventariomovimiento,id_inventariomovimientosucursal,id_articulo,cantidad,status) values (26,99520,26,99520,4,1)")
        ' An article of another type, counted 5 the day before and 4 on the day: shown with MOSTRAR TODO.
        Dato("insert into articulo (id_articulo,nombre,id_tipoarticulo,status) values (99521,'BOLSA SUCURSAL',2,1)")
        Dato("insert into inventario (id_articulo,id_sucursal,status) values (99521,26,1)")
        Dato("insert into inventariofisico (id_articulo,id_sucursal,fisico,fechaalta,status) values (99521,26,5,curdate()-interval 6 day,1),(99521,26,4,curdate()-interval 5 day,1)")
        Dim d As FormReporteInventarioSucursales = Nothing, c As FormReporteInventarioSucursalesConcentrado = Nothing
        EnPrograma(Sub()
                       d = Ventanas.FormReporteInventarioSucursales
                       d.Show()
                       d.ComboSucursal.SelectedValue = 26
                       ' Reporting five days ago: INICIAL is the previous day's count of 12 and
                       ' VENTAS is the movement of 4. FINAL is 12 − 4 = 8, FISICO is the day's
                       ' count of 7, and DIFERENCIA is 7 − 8 = −1.
                       d.DateTimeFecha.Value = Today.AddDays(-5)
                       d.btnBuscar.PerformClick()
                   End Sub)
        Espera()
        EnPrograma(Sub()
                       Dim fila = d.DataGridAnalisisVenta.Rows.Cast(Of DataGridViewRow).Single(Function(x) CInt(x.Cells("id_articulo").Value) = 99520)
                       Assert.Equal({12D, 4D, 8D, 7D, -1D}, {"INICIAL", "VENTAS", "FINAL", "FISICO", "DIFERENCIA"}.Select(Function(n) CDec(fila.Cells(n).Value)))
                       d.Close()
                       ' The concentrated report spreads each branch over columns suffixed with
                       ' its id, so branch 26 is read from FINAL26, FISICO26 and DIFERENCIA26.
                       c = Ventanas.FormReporteInventarioSucursalesConcentrado
                       c.Show()
                       c.ComboSucursal.SelectedValue = 26
                       c.DateTimeFecha.Value = Today.AddDays(-5)
                       c.btnBuscar.PerformClick()
                   End Sub)
        Espera()
        EnPrograma(Sub()
                       Dim fila = c.DataGridAnalisisVenta.Rows.Cast(Of DataGridViewRow).Single(Function(x) CInt(x.Cells("ID_ARTICULO").Value) = 99520)
                       Assert.Equal({8D, 7D, -1D}, {"FINAL26", "FISICO26", "DIFERENCIA26"}.Select(Function(n) CDec(fila.Cells(n).Value)))
                       ' The second search, with value 0, must include 99521. It has no movements,
                       ' so its FINAL is the previous count of 5 and its difference is 4 − 5 = −1.
                       c.cmbArticulo.SelectedValue = 0
                       c.btnBuscar.PerformClick()
                   End Sub)
        Espera()
        EnPrograma(Sub()
                       Dim fila = c.DataGridAnalisisVenta.Rows.Cast(Of DataGridViewRow).Single(Function(x) CInt(x.Cells("ID_ARTICULO").Value) = 99521)
                       Assert.Equal({5D, 4D, -1D}, {"FINAL26", "FISICO26", "DIFERENCIA26"}.Select(Function(n) CDec(fila.Cells(n).Value)))
                       c.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub J094_CostoConsumidoGlobalYPorSucursal()
        ' There are two prices at branch 1, 20 and then 25. The amounts expected below all value
        ' the counts at the later 25.
        Dato("insert into articulo (id_articulo,nombre,id_tipoarticulo,status) values (99530,'PECHUGA COSTO',1,1)")
        Dato("insert into compraprecioarticulo (id_articulo,id_sucursal,preciounitario,fechaalta,status) values (99530,1,20,curdate()-interval 410 day,1)")
        Dato("insert into compraprecioarticulo (id_articulo,id_sucursal,preciounitario,fechaalta,status) values (99530,1,25,curdate()-interval 405 day,1)")
        Dato("insert into inventario (id_articulo,id_sucursal,status) values (99530,26,1)")
        ' The counts are 10 on the day before the period and 6 on its last day. At 25 each, they
        ' give 250 opening and 150 closing.
        Dato("insert into inventariofisico (id_articulo,id_sucursal,fisico,fechaalta,status) values (99530,26,10,curdate()-interval 401 day,1),(99530,26,6,curdate()-interval 399 day,1)")
        ' One purchase of 100 with no VAT at branch 1 and one sale paid 400 at branch 26 both fall
        ' on the first day of the period.
        Dato("insert into compra (id_compra,id_sucursal,status,fechaalta) values (99530,1,1,curdate()-interval 400 day)")
        Dato("insert into compradetalle (id_compra,id_sucursal,id_articulo,importe,iva,status) values (99530,1,99530,100,0,1)")
        Dato("insert into venta (id_venta,id_sucursal,id_tipoventa,status,fechaalta) values (99530,26,1,1,curdate()-interval 400 day)")
        Dato("insert into ventadetallepago (id_venta,id_ventasucursal,id_tipopagoventa,importereal,status) values (99530,26,1,400,1)")
        ' On the first day an adjustment adds 2 and a conversion takes them away (conversion = 1, the side that goes down): the stock stays 10.
        Dato("insert into inventariomovimiento (id_inventariomovimiento,id_sucursal,id_tipomovimientoinventario,fechaalta,status) values (99530,26,14,curdate()-interval 400 day,1),(99531,26,11,curdate()-interval 400 day,1)")
        Dato("insert into inventariomovimientodetalle (id_sucursal,id_inventariomovimiento,id_inventariomovimientosucursal,id_articulo,cantidad,conversion,status) values (26,99530,26,99530,2,0,1),(26,99531,26,99530,2,1,1)")
        Dim g As FormDeterminacionCosto = Nothing
        EnMexico(Sub()
                     g = Ventanas.FormDeterminacionCosto
                     g.Show()
                     g.DateInicio.Value = Today.AddDays(-400) : g.DateFin.Value = Today.AddDays(-399)
                     g.TSGenerar.PerformClick()
                 End Sub)
        Espera()
        EnMexico(Sub()
                     ' celda finds the first row whose first cell holds the concept and returns
                     ' the given column. The grid puts some amounts in column 1 and others in
                     ' column 2.
                     Dim celda = Function(concepto As String, c As Integer) g.DataGridCosto.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = concepto).Cells(c).Value
                     ' Global cost: 250 + 100 − 150 = 200 consumed, and 200 / 400 in sales gives
                     ' 50.00.
                     Assert.Equal({"$250.00", "$100.00", "$150.00", "$200.00", "$400.00", "50.00"}, {celda("INVENTARIO INICIAL", 1), celda("TOTAL DE COMPRAS", 1), celda("INVENTARIO FINAL", 2), celda("COSTO CONSUMIDO: ", 1), celda("VENTAS DEL PERIODO", 2), celda("% DE COSTO: ", 1)})
                     g.Close()
                     Dim s = Ventanas.FormDeterminacionCostoporSucursal
                     s.Show()
                     s.DateInicio.Value = Today.AddDays(-400) : s.DateFin.Value = Today.AddDays(-399)
                     s.btnBuscar.PerformClick()
                     Dim fila = s.DataGridCosto.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("SUCURSAL").Value) = "SUCURSAL 26")
                     ' Per branch, no purchase is added: consumed is 250 − 150 = 100, and 100 /
                     ' 400 gives 25.00%.
                     Assert.Equal({"$250.00", "$150.00", "$100.00", "$400.00", "25.00%"}, {"INVENTARIOINICIAL", "INVENTARIOFINAL", "INVENTARIOCONSUMIDO", "VENTASTOTALES", "COSTO"}.Select(Function(n) CStr(fila.Cells(n).Value)))
                     s.Close()
                 End Sub)
    End Sub

    <Fact>
    Public Sub J094_CostoDeUnPeriodoSinCompras()
        Dim g As FormDeterminacionCosto = Nothing
        EnMexico(Sub()
                     g = Ventanas.FormDeterminacionCosto
                     g.Show()
                     ' The period 430 to 429 days back has no seeded purchases, and the sheet must
                     ' still be built for it.
                     g.DateInicio.Value = Today.AddDays(-430) : g.DateFin.Value = Today.AddDays(-429)
                     g.TSGenerar.PerformClick()
                 End Sub)
        Espera()
        EnMexico(Sub()
                     ' Each label gets its row index appended, so repeated labels in the first
                     ' column cannot collide as dictionary keys.
                     Dim filas = g.DataGridCosto.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CStr(r.Cells(0).Value) & r.Index, Function(r) r.Cells(1).Value)
                     Assert.Equal("$0.00", filas.First(Function(p) p.Key.StartsWith("TOTAL DE COMPRAS")).Value)
                     ' The cost percentage row must still appear when total purchases are zero.
                     Assert.Contains(filas.Keys, Function(k) k.StartsWith("% DE COSTO: "))
                     g.Close()
                 End Sub)
    End Sub

    <Fact>
    Public Sub J095_FactorDeProductividadDeUnAreaEnUnPeriodoDeInventario()
        Dato("insert into articulo (id_articulo,nombre,id_tipoarticulo,status) values (99540,'ALA PRODUCTIVA',1,1)")
        Dato("insert into compraprecioarticulo (id_articulo,id_sucursal,preciounitario,fechaalta,status) values (99540,1,20,curdate()-interval 310 day,1)")
        Dato("insert into inventario (id_articulo,id_sucursal,status) values (99540,36,1)")
        ' Area 36 gets three inventory records, all with zero difference: 300 and 290 days back
        ' are active, and 295 days back is cancelled (status 0).
        Dato("insert into inventariodiferencias (id_articulo,id_sucursal,costo,diferencia,fechainventario,status) values (99540,36,20,0,curdate()-interval 300 day,1),(99540,36,20,0,curdate()-interval 290 day,1),(99540,36,20,0,curdate()-interval 295 day,0)")
        Dato("insert into inventariofisico (id_articulo,id_sucursal,fisico,fechaalta,status) values (99540,36,10,curdate()-interval 300 day,1),(99540,36,6,curdate()-interval 290 day,1)")
        Dato("insert into compra (id_compra,id_sucursal,status,fechaalta) values (99540,36,1,curdate()-interval 295 day)")
        Dato("insert into compradetalle (id_compra,id_sucursal,id_articulo,importe,iva,status) values (99540,36,99540,100,0,1)")
        Dato("insert into ventainterna (id_ventainterna,id_sucursal,status,fechaalta) values (99540,36,1,curdate()-interval 295 day)")
        ' Area 36 buys 100 and consumes 18 internally on day −295, inside the period.
        Dato("insert into ventainternadetalle (id_ventainterna,id_sucursal,id_articulo,cantidadtotal,status,fechaalta) values (99540,36,99540,18,1,curdate()-interval 295 day)")
        Dim f As frmFactorProductividad = Nothing
        EnPrograma(Sub()
                       f = Ventanas.frmFactorProductividad
                       f.Show()
                       f.cmbArea.SelectedValue = 36
                       ' The period whose inventory date is 290 days back is chosen by searching
                       ' the combo's DataRowView items for that fechainventario.
                       f.ComboPeriodo.SelectedIndex = f.ComboPeriodo.Items.Cast(Of DataRowView).ToList().FindIndex(Function(p) CDate(p("fechainventario")) = Today.AddDays(-290))
                       f.TSGenerar.PerformClick()
                   End Sub)
        Espera()
        EnPrograma(Sub()
                       Dim fila = f.dtgCostoArea.Rows(0)
                       Assert.Equal("AREA 36", fila.Cells(0).Value)
                       ' Columns 1 to 5 hold: opening 10 × 20 = 200, purchases 100, closing 6 × 20
                       ' = 120, internal sales 360 (which matches 18 × 20), and a factor of 50,
                       ' which is (200 + 100 − 120) / 360 = 180 / 360.
                       Assert.Equal({200D, 100D, 120D, 360D, 50D}, Enumerable.Range(1, 5).Select(Function(i) CDec(fila.Cells(i).Value)))
                       ' A cancelled inventory inside the period does not start it.
                       Assert.Equal(Today.AddDays(-299), f.DateInicio.Value.Date)
                       f.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub J098_ConsumoEnUnAreaDescuentaExistenciaEImprimeSuTicket()
        Dato("insert into unidad (id_unidad,unidad,status) values (99550,'PZA CONSUMO',1)")
        Dato("insert into articulo (id_articulo,nombre,id_unidad,status) values (99550,'REFRESCO CONSUMO',99550,1)")
        ' Branch 25 holds 99550 with venta = 1. It was counted 10 yesterday and is priced at 12.5
        ' at branch 1.
        Dato("insert into inventario (id_articulo,id_sucursal,venta,status) values (99550,25,1,1)")
        Dato("insert into inventariofisico (id_articulo,id_sucursal,fisico,fechaalta,status) values (99550,25,10,curdate()-interval 1 day,1)")
        Dato("insert into compraprecioarticulo (id_articulo,id_sucursal,preciounitario,fechaalta,status) values (99550,1,12.5,now()-interval 1 day,1)")
        Dim textos As List(Of String) = Nothing
        ' EnSpool wraps the whole run and returns a folder. The ticket printed while saving is
        ' read back from the single file in that folder.
        Dim spool = EnSpool(Sub() textos = Responder(Sub()
                                   Dim f = Ventanas.FormConsumoArea
                                   f.Show()
                                   f.comboArea.SelectedValue = 25
                                   ' BusquedaArt is set before the search button is pressed. The
                                   ' callback then selects 99550 in the FormConsultaArticulos
                                   ' grid.
                                   f.BusquedaArt = True
                                   f.btnBusquedaArticulo.PerformClick()
                                   f.txtCantidad.Text = "3"
                                   f.btnAgregar.PerformClick()
                                   f.TSGuardar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.OK, Sub(d)
                                                             If TypeOf d Is FormConsultaArticulos Then CType(d.Controls.Find("DataGridProveedores", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = 99550).Selected = True
                                                             ' Windows for which Impresora returns False are
                                                             ' closed here.
                                                             If Not Impresora(d) Then d.Close()
                                                         End Sub))
        Assert.Equal("Información Guardada Correctamente", textos.Single())
        ' The stored line total is 3 × 12.5 = 37.5.
        Assert.Equal("3.0000 37.5000", Valor("select concat(cantidad,' ',total) from ventaconsumodetalle where id_articulo=99550"))
        ' Existencia for today is the count of 10 less the 3 consumed.
        Assert.Equal(7D, CDec(Valor("select Existencia(25,99550,curdate())")))
        Assert.Contains("REFRESCO CONSUMO", IO.File.ReadAllText(IO.Directory.GetFiles(spool).Single()))
    End Sub

End Class
