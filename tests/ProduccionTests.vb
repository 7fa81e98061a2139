''' <summary>J100-J105: production and conversion, each run through its own window.</summary>
Public Class ProduccionTests

    ''' <summary>Signs in as the login would: user admin (5) of branch 1, profile 5.</summary>
    Public Sub New()
        ' Same login globals as the other test class, set once for each test instance.
        EnPrograma(Sub()
                       IDUsuario = 5 : IDUsuarioSucursal = 1 : IDSucursal = 1 : IDPerfil = 5 : Usuario = "admin" : Nombre = "ADMINISTRADOR"
                       NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Now : Servidor = 1
                   End Sub)
    End Sub

    ''' <summary>Presses Enter (or the key given) on a control (a grid's current row, a box).</summary>
    Private Shared Sub Enter(ByVal control As Control, Optional ByVal tecla As Keys = Keys.Enter)
        ' Takes OnKeyDown from Control and invokes it on the given control. The call dispatches to
        ' the control's own override, such as a grid's, and then raises KeyDown, so handlers run
        ' as for a real key press. J105 passes Delete instead of Enter.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {New KeyEventArgs(tecla)})
    End Sub

    ''' <summary>Answers a window's dialogs: picks one of the articles in the lookup, accepts the check (its wait over), prints on TICKETS.</summary>
    Private Shared Function Dialogos(ParamArray articulos() As Integer) As Action(Of Form)
        ' The returned handler is given to Responder. The ids name the rows the lookup windows
        ' pick, so a test that opens several lookups can pass one id for each.
        Return Sub(d)
                   If TypeOf d Is FormConsultaArticulos OrElse TypeOf d Is FormConsultaSucursal Then
                       ' Finds the grid by name anywhere inside the lookup window and selects the
                       ' first row whose first cell is one of the ids. First throws when no listed
                       ' row matches.
                       CType(d.Controls.Find("DataGridProveedores", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).First(Function(r) articulos.Contains(CInt(r.Cells(0).Value))).Selected = True
                   ElseIf TypeOf d Is formMsgValidar Then
                       ' The check window's accept button is enabled by hand, skipping its wait,
                       ' and then clicked.
                       CType(d, formMsgValidar).btnAceptar.Enabled = True
                       CType(d, formMsgValidar).btnAceptar.PerformClick()
                   ElseIf Impresora(d) Then
                       ' Print dialogs are left to Impresora and are not closed here.
                       Return
                   End If
                   ' Every other window is closed, which returns control to the code that opened
                   ' it, with the chosen row still selected.
                   d.Close()
               End Sub
    End Function

    <Fact>
    Public Sub J100_ProduccionDeLaPlantaYSuTicketDeCorte()
        Dato("insert into unidad (id_unidad,unidad,status) values (99100,'PZA PLANTA',1)")
        ' The cake is a production compound made from one bread each.
        Dato("insert into articulo (id_articulo,nombre,id_unidad,compuesto,produccion,status) values (99100,'TORTA PLANTA',99100,1,1,1),(99103,'PAN PLANTA',99100,0,0,1)")
        Dato("insert into compuestodetalle (id_articulocompuesto,id_articulo,cantidad,status) values (99100,99103,1,1)")
        ' Plant 16 starts with 0 cakes and 20 breads.
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,maximo,status) values (99100,16,0,50,1),(99103,16,20,50,1)")
        Dim textos As List(Of String) = Nothing
        ' EnSpool catches the cut ticket. textos is assigned inside so it can be read once the
        ' spool folder comes back.
        Dim spool = EnSpool(Sub() textos = Responder(Sub()
                                   Dim f = Ventanas.FormProduccion
                                   f.Show()
                                   ' The plant branch is chosen before searching, so the lookup
                                   ' works on branch 16.
                                   f.ComboSucursal.SelectedValue = 16
                                   f.btnBuscar.PerformClick()
                                   f.txtCantidad.Text = "5"
                                   ' Enter in the quantity box takes the 5 into the production
                                   ' line.
                                   Enter(f.txtCantidad)
                                   f.TSInsertar.PerformClick()
                                   ' The cut prints the ticket that lands in the spool folder.
                                   f.TSCorte.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.Yes, Dialogos(99100)))
        ' Only the last message is checked, the success one shown after the Yes answers.
        Assert.Equal("Producción Exitosa", textos.Last())
        ' The cake rises 0 + 5 = 5, and the bread falls 20 − 5 × 1 = 15.
        Assert.Equal("5.0000 15.0000", Valor("select group_concat(existencia order by id_articulo separator ' ') from inventario where id_articulo in (99100,99103) and id_sucursal=16"))
        ' Single requires exactly one printed file.
        Assert.Contains("TORTA PLANTA", IO.File.ReadAllText(IO.Directory.GetFiles(spool).Single()))
    End Sub

    <Fact>
    Public Sub J101_ProduccionCocinaConsumeLaRecetaPorRango()
        Dato("insert into unidad (id_unidad,unidad,status) values (99101,'KG COCINA',1)")
        Dato("insert into articulo (id_articulo,nombre,id_unidad,compuesto,produccion,status) values (99101,'SALSA COCINA',99101,1,1,1),(99102,'CHILE COCINA',99101,0,0,1)")
        ' Each unit of sauce takes half a chile.
        Dato("insert into compuestodetalle (id_articulocompuesto,id_articulo,cantidad,status) values (99101,99102,0.5,1)")
        ' The sauce has a production range of 2.
        Dato("insert into articulorangoproduccion (id_articulo,rango,status) values (99101,2,1)")
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,maximo,status) values (99101,19,0,100,1),(99102,19,10,100,1)")
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormProduccionCocina
                                   f.Show()
                                   f.btnBuscar.PerformClick()
                                   f.txtCantidad.Text = "4"
                                   Enter(f.txtCantidad)
                                   f.TSInsertar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.Yes, Dialogos(99101))
        Assert.Equal("Producción Exitosa", textos.Last())
        ' The production row keeps total 4 and range 2. The sauce rises to 4 × 2 = 8, while the
        ' chile falls by 4 × 0.5 = 2, from 10 to 8. The query joins the production row with both
        ' stock rows and concatenates their values.
        Assert.Equal("4.0000 2.0000 8.0000 8.0000", Valor("select concat(p.total,' ',p.rango,' ',group_concat(i.existencia order by i.id_articulo separator ' ')) from produccion p, inventario i where p.id_articulo=99101 and i.id_articulo in (99101,99102) and i.id_sucursal=19"))
    End Sub

    <Fact>
    Public Sub J100_ProduccionEnCeroNoSeDaPorExitosa()
        Dato("insert into unidad (id_unidad,unidad,status) values (99110,'PZA CERO',1)")
        Dato("insert into articulo (id_articulo,nombre,id_unidad,compuesto,produccion,status) values (99110,'TORTA CERO',99110,1,1,1),(99111,'PAN CERO',99110,0,0,1)")
        Dato("insert into compuestodetalle (id_articulocompuesto,id_articulo,cantidad,status) values (99110,99111,1,1)")
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,maximo,status) values (99110,16,0,50,1),(99111,16,20,50,1)")
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormProduccion
                                   f.Show()
                                   f.ComboSucursal.SelectedValue = 16
                                   f.btnBuscar.PerformClick()
                                   ' Zero is entered to reach the window's minimum-quantity check.
                                   f.txtCantidad.Text = "0"
                                   Enter(f.txtCantidad)
                                   f.TSInsertar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.Yes, Dialogos(99110))
        ' Only the warning text is checked here.
        Assert.Equal("Debe producir al menos 1", textos.Last())
    End Sub

    ''' <summary>Cancelling a kitchen production takes its quick-sale quantity back in its own area; another area's pending row stays.</summary>
    <Fact>
    Public Sub J101_CancelarProduccionCocinaSoloEnSuArea()
        Dato("insert into unidad (id_unidad,unidad,status) values (99108,'KG CALDO',1)")
        Dato("insert into articulo (id_articulo,nombre,id_unidad,compuesto,produccion,status) values (99108,'CALDO CANCELA',99108,1,1,1),(99109,'HUESO CANCELA',99108,0,0,1)")
        Dato("insert into compuestodetalle (id_articulocompuesto,id_articulo,cantidad,status) values (99108,99109,1,1)")
        ' The broth is sellable in kitchen 19, so its production feeds quick sale there.
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,maximo,venta,status) values (99108,19,0,100,1,1),(99109,19,10,100,0,1)")
        ' A pending quick-sale row of 7 in area 16, dated an hour ahead. Cancelling the kitchen
        ' production must not touch it.
        Dato("insert into temporalventa (id_area,id_articulo,id_sucursal,cantidad,tipoarticulo,fechaalta,status) values (16,99108,1,7,2,now() + interval 1 hour,1)")
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormProduccionCocina
                                   f.Show()
                                   f.btnBuscar.PerformClick()
                                   f.txtCantidad.Text = "3"
                                   Enter(f.txtCantidad)
                                   f.TSInsertar.PerformClick()
                                   ' After 3 are produced, this opens the window the handler below
                                   ' uses to pick the production to cancel.
                                   f.btnBuscarProduccion.PerformClick()
                                   f.TSEliminar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.Yes, Sub(d)
                                                              If TypeOf d Is FormConsultaPerfiles Then
                                                                  ' Selects the row whose second cell names the broth,
                                                                  ' then closes the window.
                                                                  CType(d, FormConsultaPerfiles).DataGridPromociones.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "CALDO CANCELA").Selected = True
                                                                  d.Close()
                                                              Else
                                                                  ' Any other dialog goes to the shared handler with
                                                                  ' the broth's id.
                                                                  Dialogos(99108)(d)
                                                              End If
                                                          End Sub)
        ' StartsWith is used because the folio number follows this text.
        Assert.StartsWith("Producción con el folio", textos.Last())
        ' Concatenating the distinct statuses gives "0" only when every movement of the broth is
        ' cancelled.
        Assert.Equal("0", CStr(Valor("select group_concat(distinct im.status) from inventariomovimiento im join inventariomovimientodetalle d on d.id_inventariomovimiento=im.id_inventariomovimiento and d.id_sucursal=im.id_sucursal where d.id_articulo=99108")))
        ' The area 16 row is still active with its 7.
        Assert.Equal("16 7.0000 1", Valor("select group_concat(id_area,' ',cantidad,' ',status) from temporalventa where id_articulo=99108 and status=1"))
    End Sub

    <Fact>
    Public Sub J102_ConversionDeArticuloEnLaCocina()
        Dato("insert into unidad (id_unidad,unidad,status) values (99120,'KG CONV',1)")
        Dato("insert into articulo (id_articulo,nombre,id_unidad,id_linea,status) values (99121,'POLLO CONV',99120,10,1),(99122,'PIERNA CONV',99120,0,1)")
        ' Chicken may be converted into leg.
        Dato("insert into articuloconversion (id_articulo,id_articuloconvertir,status) values (99121,99122,1)")
        ' Chicken costs 50 at kitchen 19.
        Dato("insert into compraprecioarticulo (id_articulo,id_sucursal,preciounitario,fechaalta,status) values (99121,19,50,now()-interval 1 day,1)")
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,status) values (99121,19,10,1),(99122,19,0,1)")
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormConversionArticulo
                                   f.Show()
                                   f.btnBusquedaArticulo.PerformClick()
                                   Dim g = f.DataGridConversion
                                   g.Rows(0).Cells("CANTIDAD").Value = 3
                                   g.CurrentCell = g.Rows(0).Cells("CANTIDAD")
                                   ' Setting a cell value in code raises no CellEndEdit, so it is
                                   ' invoked through reflection with the cell's column and row 0.
                                   ' That lets the window act on the new quantity.
                                   GetType(DataGridView).GetMethod("OnCellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(g.CurrentCell.ColumnIndex, 0)})
                                   f.TSInsertar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.Yes, Dialogos(99121))
        Assert.Equal("Conversión Exitosa", textos.Last())
        ' Chicken falls 10 − 3 = 7, and leg rises 0 + 3 = 3.
        Assert.Equal("7.0000 3.0000", Valor("select group_concat(existencia order by id_articulo separator ' ') from inventario where id_articulo in (99121,99122) and id_sucursal=19"))
        ' The leg takes the chicken's price of 50.
        Assert.Equal("50.0000", CStr(Valor("select preciounitario from compraprecioarticulo where id_articulo=99122")))
    End Sub

    <Fact>
    Public Sub J102_ConversionEnArticuloDeProduccionSubeSuExistenciaAlCostoUnitario()
        Dato("insert into unidad (id_unidad,unidad,status) values (99123,'KG PROD',1)")
        ' Chicken and sauce are plain articles; the wings and the cake are production compounds.
        Dato("insert into articulo (id_articulo,nombre,id_unidad,id_linea,compuesto,produccion,status) values (99123,'POLLO PROD',99123,10,0,0,1),(99124,'ALITA PROD',99123,0,1,1,1),(99125,'SALSA PROD',99123,0,0,0,1),(99126,'TORTA PROD',99123,0,1,1,1)")
        ' The chicken may become wings or cake, so the grid lists two rows.
        Dato("insert into articuloconversion (id_articulo,id_articuloconvertir,status) values (99123,99124,1),(99123,99126,1)")
        ' Each wing takes half a sauce.
        Dato("insert into compuestodetalle (id_articulocompuesto,id_articulo,cantidad,status) values (99124,99125,0.5,1)")
        ' Sauce costs 4 at kitchen 19; the chicken has no price.
        Dato("insert into compraprecioarticulo (id_articulo,id_sucursal,preciounitario,fechaalta,status) values (99125,19,4,now()-interval 1 day,1)")
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,status) values (99123,19,10,1),(99124,19,0,1),(99125,19,5,1),(99126,19,0,1)")
        ' Two wings from a recipe of half a sauce each, the cake left at zero.
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormConversionArticulo
                                   f.Show()
                                   f.btnBusquedaArticulo.PerformClick()
                                   ' The row is picked by article id because two conversions are
                                   ' listed.
                                   Dim g = f.DataGridConversion, r = g.Rows.Cast(Of DataGridViewRow).Single(Function(x) CInt(x.Cells("ID_ARTICULO").Value) = 99124)
                                   r.Cells("CANTIDAD").Value = 2
                                   g.CurrentCell = r.Cells("CANTIDAD")
                                   GetType(DataGridView).GetMethod("OnCellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(g.CurrentCell.ColumnIndex, r.Index)})
                                   f.TSInsertar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.Yes, Dialogos(99123))
        Assert.Equal("Conversión Exitosa", textos.Last())
        ' Chicken falls 10 − 2 = 8, the wings reach 2, the sauce stays at 5 and the cake stays at
        ' 0.
        Assert.Equal("8.0000 2.0000 5.0000 0.0000", Valor("select group_concat(existencia order by id_articulo separator ' ') from inventario where id_articulo in (99123,99124,99125,99126) and id_sucursal=19"))
        ' The wings' movement price is the recipe cost, 0.5 × 4 = 2 per unit.
        Assert.Equal("2.0000", CStr(Valor("select group_concat(preciounitario) from inventariomovimientodetalleprecio where id_articulo=99124")))
    End Sub

    <Fact>
    Public Sub J103_ConversionPorCompuestoSobreElMaximoConHuellaYTicket()
        Dato("insert into unidad (id_unidad,unidad,status) values (99130,'KG COMP',1)")
        Dato("insert into articulo (id_articulo,nombre,id_unidad,compuesto,esprodconv,status) values (99131,'MILANESA COMP',99130,1,1,1),(99132,'PECHUGA COMP',99130,0,0,1),(99133,'PAN COMP',99130,0,0,1)")
        Dato("insert into articuloconversion (id_articulo,id_articuloconvertir,status) values (99132,99131,1)")
        ' Each milanesa takes a tenth of a bread.
        Dato("insert into compuestodetalle (id_articulocompuesto,id_articulo,cantidad,status) values (99131,99133,0.1,1)")
        ' At plant 16, breast costs 60 and bread costs 5.
        Dato("insert into compraprecioarticulo (id_articulo,id_sucursal,preciounitario,fechaalta,status) values (99132,16,60,now()-interval 1 day,1),(99133,16,5,now()-interval 1 day,1)")
        ' The milanesa's maximum of 5 is below the 10 to be produced, which brings up the
        ' authorization window below.
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,maximo,status) values (99131,16,0,5,1),(99132,16,20,50,1),(99133,16,3,50,1)")
        ' The supervisor user, with profile 5, who authorizes the production.
        Dato("insert into usuario (id_usuario,id_sucursal,usuario,nombre,apellido,id_perfil,status) values (2475,1,'superplanta','SUPER','PLANTA',5,1)")
        ' Turns on the fingerprint reader for the plant.
        Dato("insert into configuracionesauditoria (configuracion,valor) values ('LECTOR_HUELLA_PLANTA','1')")
        Dim muestra = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(muestra, {1, 2, 3, 103})
        ' The stored fingerprint image is the SHA-256 hash of the sample file's bytes.
        Dato("insert into usuario_huella (id_usuario,id_usuariosucursal,dedo,imagen,status) values (2475,1,1,@0,1)", Security.Cryptography.SHA256.Create().ComputeHash(IO.File.ReadAllBytes(muestra)))
        ' DPFP_SAMPLE points the reader at the sample file written above.
        Environment.SetEnvironmentVariable("DPFP_SAMPLE", muestra)
        Dim textos As List(Of String) = Nothing
        Dim spool = EnSpool(Sub() textos = Responder(Sub()
                                   Dim f = Ventanas.FormConversionPorCompuesto
                                   f.Show()
                                   f.cmbArea.SelectedValue = 16
                                   f.btnBusquedaArticuloFinal.PerformClick()
                                   f.btnBusquedaMateriaPrima.PerformClick()
                                   ' 10 milanesas are made from 8 of breast.
                                   f.txtTotalArticuloFinal.Text = "10" : f.txtTotalMateriaPrima.Text = "8"
                                   ' One bread is set in the first component row.
                                   f.grdCompuestos.Rows(0).Cells("CANTIDAD").Value = "1"
                                   f.TSInsertar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.OK, Sub(d)
                                                             If TypeOf d Is FormAutorizacionesSimples Then
                                                                 ' The supervisor's user name is typed into the
                                                                 ' authorization window, then accepted.
                                                                 CType(d, FormAutorizacionesSimples).txtUsuario.Text = "superplanta"
                                                                 CType(d, FormAutorizacionesSimples).btnAceptar.PerformClick()
                                                             Else
                                                                 ' Each lookup picks whichever of the final article
                                                                 ' or the raw material it lists.
                                                                 Dialogos(99131, 99132)(d)
                                                             End If
                                                         End Sub))
        ' The sample and the reader setting are cleared after the run, before the asserts.
        Environment.SetEnvironmentVariable("DPFP_SAMPLE", Nothing)
        Dato("delete from configuracionesauditoria where configuracion = 'LECTOR_HUELLA_PLANTA'")
        Assert.Equal("Conversión Por Compuesto Exitosa", textos.Last())
        ' Stores the quantity of 10 and the authorizing user 2475.
        Assert.Equal("10.0000 2475", Valor("select concat(cantidad,' ',id_usuariomaximo) from conversionporcompuesto where id_articulofinal=99131"))
        ' Milanesa rises 0 + 10 = 10, breast falls 20 − 8 = 12, and bread falls 3 − 1 = 2.
        Assert.Equal("10.0000 12.0000 2.0000", Valor("select group_concat(existencia order by id_articulo separator ' ') from inventario where id_articulo in (99131,99132,99133) and id_sucursal=16"))
        ' The stock functions move each article as its stock moved: the final up 10, the raw material and the component down.
        Assert.Equal("10.0000 -8.0000 -1.0000", Valor("select group_concat(MovimientoNeto(16,id_articulo,curdate(),curdate(),0) order by id_articulo separator ' ') from inventario where id_articulo in (99131,99132,99133) and id_sucursal=16"))
        ' The unit cost is (8 × 60 + 1 × 5) / 10 = 485 / 10 = 48.5.
        Assert.Equal("48.5000", CStr(Valor("select preciounitario from compraprecioarticulo where id_articulo=99131")))
        Assert.Contains("MILANESA COMP", IO.File.ReadAllText(IO.Directory.GetFiles(spool).Single()))
    End Sub

    <Fact>
    Public Sub J104_CancelarConversionDevuelveLaExistencia()
        Dato("insert into articulo (id_articulo,nombre,status) values (99104,'POLLO CANCELA',1),(99105,'PIEZA CANCELA',1)")
        ' Chicken starts at 0 and the piece at 4.
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,status) values (99104,16,0,1),(99105,16,4,1)")
        Dato("update inventario set venta=1 where id_articulo=99105 and id_sucursal=16")
        ' A quick-sale row of 4 pieces that the cancellation must zero.
        Dato("insert into temporalventa (id_temporalventa,id_area,id_articulo,id_sucursal,id_usuario,cantidad,tipoarticulo,status) values (99104,16,99105,1,5,4,1,1)")
        Dato("insert into inventariomovimiento (id_sucursal,id_tipomovimientoinventario,detalles,fechaalta,status) values (16,11,'',now(),1)")
        ' The folio is read as the highest movement id right after the insert.
        Dim folio = CInt(Valor("select max(id_inventariomovimiento) from inventariomovimiento"))
        ' The chicken row carries conversion = 1 with 2 units; the piece row carries the 4 units.
        Dato("insert into inventariomovimientodetalle (id_sucursal,id_inventariomovimiento,id_inventariomovimientosucursal,id_articulo,cantidad,conversion,status) values (16,@0,16,99104,2,1,1),(16,@0,16,99105,4,0,1)", folio)
        ' The waste movement of another conversion, whose folio begins with this folio's digits, is left alone.
        Dato("insert into articulo (id_articulo,nombre,status) values (99106,'OTRA PIEZA CANCELA',1)")
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,status) values (99106,16,7,1)")
        ' Dato returns the new movement's id. The detail text ends with the folio followed by "1",
        ' so folio 57 would read "...: 571".
        Dim otro = Dato("insert into inventariomovimiento (id_sucursal,id_tipomovimientoinventario,detalles,fechaalta,status) values (16,11,@0,now() - interval 1 day,1)", "MERMA DEL ARTICULO 99106 DEL MOVIMIENTO: " & folio & "1")
        Dato("insert into inventariomovimientodetalle (id_sucursal,id_inventariomovimiento,id_inventariomovimientosucursal,id_articulo,cantidad,conversion,status) values (16,@0,16,99106,3,0,1)", otro)
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormCancelarConversion
                                   f.Show()
                                   f.comboArea.SelectedValue = 16
                                   f.btnBuscar.PerformClick()
                                   ' Selects the row whose second cell holds the folio.
                                   f.DataGridMovimientos.CurrentCell = f.DataGridMovimientos.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(1).Value) = folio).Cells(1)
                                   ' Enter on the grid takes the chosen movement.
                                   Enter(f.DataGridMovimientos)
                                   f.TSEliminar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.Yes, Sub(m) CType(m, FormMotivoSucesos).btnAceptar.PerformClick())
        Assert.Equal("CANCELACION EXITOSA DEL FOLIO: " & folio, textos.Last())
        ' The movement's status becomes 0, chicken returns to 0 + 2 = 2, and the piece goes to 4 −
        ' 4 = 0.
        Assert.Equal("0 2.0000 0.0000", Valor("select concat(im.status,' ',group_concat(i.existencia order by i.id_articulo separator ' ')) from inventariomovimiento im, inventario i where im.id_inventariomovimiento=@0 and i.id_articulo in (99104,99105) and i.id_sucursal=16", folio))
        ' The quick-sale row is zeroed and switched off.
        Assert.Equal("0.0000 0", Valor("select concat(cantidad,' ',status) from temporalventa where id_temporalventa=99104"))
        Assert.Equal("7.0000", Valor("select existencia from inventario where id_articulo=99106 and id_sucursal=16"))
        ' The event log records the cancelled folio.
        Assert.Contains("CON FOLIO: " & folio, CStr(Valor("select group_concat(detalles) from sucesos")))
    End Sub

    <Fact>
    Public Sub J105_VentaInternaRapidaDesdeProduccionYMermaAInventario()
        Dato("insert into unidad (id_unidad,unidad,status) values (99400,'PZA RAPIDA',1)")
        Dato("insert into articulo (id_articulo,nombre,id_unidad,status) values (99400,'POLLO RAPIDO',99400,1),(99401,'PAN RAPIDO',99400,1)")
        ' Kitchen 19 stock is sellable; branch 5 rows are buyers with no stock.
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,venta,compra,status) values (99400,19,10,1,0,1),(99401,19,6,1,0,1),(99400,5,0,0,1,1),(99401,5,0,0,1,1)")
        ' Chicken costs 40 and bread costs 5 at kitchen 19.
        Dato("insert into compraprecioarticulo (id_articulo,id_sucursal,preciounitario,fechaalta,status) values (99400,19,40,now()-interval 1 day,1),(99401,19,5,now()-interval 1 day,1)")
        ' Kitchen 19 may sell to branch 5.
        Dato("insert into relacionventasucursal (id_relacionventasucursal,id_sucursal,id_sucursalventa,status) values (99400,19,5,1)")
        ' Two pending chicken rows: 4 to sell, and 1 that is sent to waste below.
        Dato("insert into temporalventa (id_temporalventa,id_area,id_articulo,id_sucursal,id_usuario,id_usuariosucursal,cantidad,rango,tipoarticulo,status) values (99400,19,99400,1,5,1,4,1,1,1),(99401,19,99400,1,5,1,1,1,1,1)")
        ' elegir sets the combo and then raises SelectionChangeCommitted, which setting a value in
        ' code does not raise.
        Dim elegir = Sub(c As ComboBox, v As Integer)
                         c.SelectedValue = v
                         GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
                     End Sub
        Dim textos As New List(Of String)
        textos.AddRange(Responder(Sub()
                                      Ventanas.FormProduccion.Show()
                                      ' The production window's sale button opens the sale window,
                                      ' which the handler below works through.
                                      Ventanas.FormProduccion.btnVentaInterna.PerformClick()
                                  End Sub, DialogResult.Yes, Sub(d)
                                                                 ' The sale window's own dialogs need a Responder inside it, which must leave that window itself alone.
                                                                 Dim f = CType(d, frmVentasInternasV2), g = f.DataGridVentas
                                                                 textos.AddRange(Responder(Sub()
                                                                                               elegir(f.comboArea, 19) : elegir(f.ComboSucursal, 5)
                                                                                               ' The waste row is picked by its pending-row id.
                                                                                               Dim merma = g.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("ID_TEMPORALVENTA").Value) = 99401)
                                                                                               merma.Cells("MANDAR").Value = True
                                                                                               g.CurrentCell = merma.Cells("NOMBRE")
                                                                                               ' Delete on that row asks for the justification
                                                                                               ' filled in next.
                                                                                               Enter(g, Keys.Delete)
                                                                                               f.txtJustificacion.Text = "SOBRANTE" : f.btnAceptar.PerformClick()
                                                                                               ' The lookup picks bread through Dialogos(99401).
                                                                                               f.btnBusquedaArticulo.PerformClick()
                                                                                               f.txtCantidad.Text = "2" : f.btnAgregar.PerformClick()
                                                                                               f.TSGuardar.PerformClick()
                                                                                           End Sub, DialogResult.Yes, Sub(x) If x IsNot f Then Dialogos(99401)(x)))
                                                                 ' Closing the sale window lets the outer call
                                                                 ' return.
                                                                 f.Close()
                                                             End Sub))
        ' Checks the last line of the last message.
        Assert.Equal("¿Desea continuar con la venta?", textos.Last().Split(CChar(vbLf)).Last())
        ' Branch 5 pays 170: 4 × 40 = 160 for chicken plus 2 × 5 = 10 for bread.
        Assert.Equal("5 170.0000 4.0000 160.0000 2.0000 10.0000", Valor("select concat(v.id_sucursalventa,' ',v.pagototal,' ',group_concat(concat(d.cantidadtotal,' ',d.preciototal) order by d.id_articulo separator ' ')) from ventainterna v join ventainternadetalle d on d.id_ventainterna=v.id_ventainterna and d.id_ventainternasucursal=19 where v.id_sucursal=19 and d.id_articulo in (99400,99401) group by v.id_ventainterna"))
        ' Chicken falls 10 − 4 = 6 and bread falls 6 − 2 = 4; the waste unit does not leave stock.
        Assert.Equal("6.0000 4.0000", Valor("select group_concat(existencia order by id_articulo separator ' ') from inventario where id_articulo in (99400,99401) and id_sucursal=19"))
        ' The sold row ends at 0 with status 0. The waste row keeps its 1 with status 0, and its
        ' justification ends with SOBRANTE.
        Assert.Equal("0.0000 0 1.0000 0 1", Valor("select concat(group_concat(cantidad,' ',status order by id_temporalventa separator ' '),' ',max(justificacion like '%por que: SOBRANTE')) from temporalventa where id_temporalventa in (99400,99401)"))
    End Sub

End Class
