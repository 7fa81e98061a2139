''' <summary>J072-J087: the daily cash cut, shortages and their charge, and inventory movements, each through its own window.</summary>
Public Class InventarioMovimientosTests

    ''' <summary>Signs in as the login would: user admin (5) of branch 1, profile 5, at the server.</summary>
    Public Sub New()
        ' xUnit builds a new instance for each test, so this constructor signs every test in again
        ' on the program's side.
        EnPrograma(Sub()
                       IDUsuario = 5 : IDSucursal = 1 : IDPerfil = 5 : Usuario = "admin" : Nombre = "ADMINISTRADOR"
                       NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Now : IDUsuarioSucursal = 1 : Servidor = 1
                   End Sub)
    End Sub

    ''' <summary>Answers the authorisation dialog as user admin, the print dialog with the ticket printer; closes any other.</summary>
    Private Shared Sub Autorizar(ByVal d As Form)
        ' Impresora handles the print dialog and returns True when it did.
        If Impresora(d) Then Return
        Dim a = TryCast(d, FormAutorizacionesSimples)
        If a Is Nothing Then d.Close() : Return
        ' Authorisation only needs the user name admin and Aceptar.
        a.txtUsuario.Text = "admin" : a.btnAceptar.PerformClick()
    End Sub

    ''' <summary>The type and quantity of the article's movement line.</summary>
    Private Shared Function Movimiento(ByVal articulo As Integer) As Object
        ' The detail is joined to its movement on both id and branch.
        Return Valor("select concat(m.id_tipomovimientoinventario,' ',d.cantidad) from inventariomovimientodetalle d join inventariomovimiento m on m.id_inventariomovimiento=d.id_inventariomovimiento and m.id_sucursal=d.id_sucursal where d.id_articulo=@0", articulo)
    End Function

    <Fact>
    Public Sub J072_CorteDiarioDeSucursalesYSusAtajos()
        Dato("insert into usuario (id_usuario,id_sucursal,usuario,nombre,apellido,id_perfil,id_tipousuario,status) values (98072,26,'elsa','ELSA CORTE','',5,2,1)")
        ' A 500 sale 27 days back at branch 26, 100 of it paid with type 2 (the TARJETA column).
        ' With the 30 shortage, the TOTAL is 500 − 30 − 100 = 370.
        Dato("insert into venta (id_venta,id_caja,id_cajasucursal,id_sucursal,pagototal,id_tipoventa,status,fechaalta) values (98072,1,26,26,500,1,1,curdate()-interval 27 day)")
        Dato("insert into ventadetallepago (id_venta,id_ventasucursal,id_tipopagoventa,importereal,status) values (98072,26,2,100,1)")
        Dato("insert into faltante (id_sucursal,id_usuario,id_usuariosucursal,id_sucursalfaltante,cantidad,tipofaltante,fechafaltante,observacionfaltante,cobrado,status,sobrante) values (1,98072,26,26,30,1,curdate()-interval 27 day,'CAJA CORTA',1,1,0)")
        Dim f As FormCorteDiario = Nothing
        ' The window is shown non-modally on the program's side. Espera afterwards lets the search
        ' finish before the grid is read.
        EnPrograma(Sub()
                       f = Ventanas.FormCorteDiario
                       f.Show()
                       f.fecha.Value = Today.AddDays(-27)
                       f.btnBuscar.PerformClick()
                   End Sub)
        Espera()
        Dim abiertas As New List(Of Form)
        EnPrograma(Sub()
                       Dim fila = f.gridCorte.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("SUCURSAL").Value) = "SUCURSAL 26")
                       Assert.Equal({"$500.00", "$30.00", "$100.00", "$370.00"}, {"VENTA", "FALTANTE", "TARJETA", "TOTAL"}.Select(Function(c) CStr(fila.Cells(c).Value)))
                       ' Cells 16 and 15 hold the shortage text and its amount. The space before
                       ' ")" matches the user's empty apellido.
                       Assert.Contains(f.gridCorte.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(16).Value) = "SUCURSAL 26 (ELSA CORTE ) CAJA CORTA" AndAlso CStr(r.Cells(15).Value) = "$30.00")
                   End Sub)
        ' Each toolbar shortcut opens one window, which the handler records and closes. Espera
        ' lets each finish before the next.
        For Each atajo In {"TSFaltante", "TSSobrantes", "TSCobrarFaltantes", "TSNominaSucursal"}
            Responder(Sub() f.ToolStrip.Items(atajo).PerformClick(), DialogResult.OK, Sub(d)
                                                                                      abiertas.Add(d)
                                                                                      d.Close()
                                                                                  End Sub)
            Espera()
        Next
        ' A cash shortage of 50 paid 20 and 30 on its day leaves nothing pending in that week's payroll.
        Dato("insert into faltante (id_sucursal,id_usuario,id_usuariosucursal,id_sucursalfaltante,cantidad,tipofaltante,fechafaltante,cobrado,status,sobrante) values (3,98072,26,3,50,1,'2020-06-10',1,1,0)")
        ' Two payments, 20 and 30, on the 50 shortage found by branch 3 and date.
        Dato("insert into faltantedetallepago (id_faltante,id_faltantesucursal,cantidad,fechacobro,status) values (@0,3,20,'2020-06-10',1),(@0,3,30,'2020-06-10',1)", Valor("select id_faltante from faltante where id_sucursal=3 and fechafaltante='2020-06-10'"))
        Dim nomina As New List(Of Decimal)
        Responder(Sub() f.ToolStrip.Items("TSNominaSucursal").PerformClick(), DialogResult.OK, Sub(d)
                                                                                                Dim n = CType(d, FormNominaSucursal)
                                                                                                ' The year index Today.Year − 2020 relies on the
                                                                                                ' combo listing years in order from 2020.
                                                                                                n.cmbAnio.SelectedIndex = Today.Year - 2020
                                                                                                Dim semanas = CType(n.cmbSemanas.DataSource, DataTable)
                                                                                                ' The week-24 row is found in the combo's DataTable
                                                                                                ' and its index is selected.
                                                                                                n.cmbSemanas.SelectedIndex = semanas.Rows.IndexOf(semanas.Select("numeroSemana = 24")(0))
                                                                                                n.TSBuscar.PerformClick()
                                                                                                Dim fila = n.grdNominaSucursales.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = 3)
                                                                                                ' Branch 3's row and the row two from the end, both
                                                                                                ' in cell 3.
                                                                                                nomina.AddRange({CDec(fila.Cells(3).Value), CDec(n.grdNominaSucursales.Rows(n.grdNominaSucursales.Rows.Count - 2).Cells(3).Value)})
                                                                                                d.Close()
                                                                                            End Sub)
        Espera()
        ' 20 + 30 covers the 50, so both figures are 0.
        Assert.Equal({0D, 0D}, nomina)
        EnPrograma(Sub()
                       ' The shortcuts' windows did not leave the cut window disabled.
                       Assert.True(f.Enabled)
                       f.Close()
                       abiertas.ForEach(Sub(d) d.Dispose())
                   End Sub)
        ' The names follow the loop's order, one window for each shortcut.
        Assert.Equal({"FormFaltantes", "FormSobrantes", "FormAbonoFaltantes", "FormNominaSucursal"}, abiertas.Select(Function(d) d.Name))
    End Sub

    <Fact>
    Public Sub J075_FaltanteDeEmpleadoSeRegistraYSeCobra()
        Dato("insert into usuario (id_usuario,id_sucursal,usuario,nombre,apellido,id_perfil,id_tipousuario,status) values (98075,2,'dora','DORA FALTANTE','',5,2,1)")
        Dato("insert into usuariosucursal (id_usuario,id_usuariosucursalalta,id_sucursal,id_sucursalalta,status) values (98075,2,2,2,1)")
        ' An open treasury box at branch 1 dated on the shortage's day.
        Dato("insert into tesoreriacaja (id_sucursal,fechacaja,corte,status) values (1,curdate()-interval 21 day,0,1)")
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormFaltantes
                                   f.Show()
                                   f.cmbSucursal.SelectedValue = 2
                                   f.fechaFaltante.Value = Today.AddDays(-21)
                                   f.txtIDUsuario.Text = "98075" : f.lbIDUsuarioSuc.Text = "2" : f.txtNombre.Text = "DORA FALTANTE"
                                   ' Type index 0 with 120.5. The 20 paid later leaves 100.5 for
                                   ' the collection.
                                   f.cmbTipo.SelectedIndex = 0 : f.txtCantidad.Text = "120.5"
                                   f.TSGuardar.PerformClick()
                               End Sub, DialogResult.Yes, Sub(d) CType(d, FormMotivoSucesos).btnAceptar.PerformClick())
        ' 20 already paid on account: the collection pays the 100.5 still owed.
        Dato("insert into faltantedetallepago (id_faltante,id_faltantesucursal,cantidad,status) select id_faltante,id_sucursal,20,1 from faltante where id_usuario=98075")
        Responder(Sub()
                      Ventanas.FormFaltantes.TSCobrarFaltantes.PerformClick()
                      Ventanas.FormFaltantes.Close()
                  End Sub, DialogResult.OK, Sub(d)
                                                Dim c = CType(d, FormCobroFaltantes)
                                                c.fechaCobro.Value = Today.AddDays(-21)
                                                ' The name cell ends in a space. Setting cell 0 to 1
                                                ' ticks the row for collection.
                                                c.gridFaltantes.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("nombre").Value = "DORA FALTANTE ").Cells(0).Value = 1
                                                c.TSCobrar.PerformClick()
                                                c.Close()
                                            End Sub)
        ' Exactly one box appeared: the confirmation naming the employee and branch.
        Assert.StartsWith("Se registrará un faltante de CAJA" & vbCrLf & "a DORA FALTANTE de sucursal SUCURSAL 2", textos.Single())
        ' Payments total 20 + 100.5 = 120.5, the whole shortage, and it is marked cobrado 1.
        Assert.Equal("120.5000 1 1 120.5000", Valor("select concat(f.cantidad,' ',f.tipofaltante,' ',f.cobrado,' ',sum(p.cantidad)) from faltante f join faltantedetallepago p on p.id_faltante=f.id_faltante and p.id_faltantesucursal=f.id_sucursal where f.id_usuario=98075 group by f.id_faltante"))
        Assert.Equal("FormFaltantes", Valor("select forma from sucesos where detalles like '%DORA FALTANTE%'"))
    End Sub

    <Fact>
    Public Sub J082_InventarioInicialEntraConSuPrecio()
        Dato("insert into articulo (id_articulo,nombre,status) values (98082,'PIERNA INICIAL',1)")
        ' Starting stock 0 at branch 20, so the existence after saving equals the 12 entered.
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,status) values (98082,20,0,1)")
        Responder(Sub()
                      Dim f = Ventanas.FormMovimientoInventarioEntrada
                      f.Show()
                      f.ComboSucursal.SelectedValue = 20
                      f.txtNombreArticulo.Text = "PIERNA INICIAL" : f.lblIDArticulo.Text = "98082"
                      f.txtCantidad.Text = "12" : f.txtUnidad.Text = "KG" : f.txtPrecio.Text = "35.5"
                      f.btnAgregar.PerformClick()
                      f.TSGuardar.PerformClick()
                      f.Close()
                  End Sub, DialogResult.OK, Sub(d) d.Close())
        Assert.Equal(12D, CDec(Valor("select existencia from inventario where id_articulo=98082 and id_sucursal=20")))
        ' One movement line of type 8 with the 12 units.
        Assert.Equal("8 12.0000", Movimiento(98082))
        ' The entered price is stored as the article's unit purchase price for that branch.
        Assert.Equal(35.5D, CDec(Valor("select preciounitario from compraprecioarticulo where id_articulo=98082 and id_sucursal=20")))
    End Sub

    <Fact>
    Public Sub J083_MermaAutorizadaDescuentaExistenciaEImprimeSuTicket()
        Dato("insert into articulo (id_articulo,nombre,status) values (98083,'HIGADO MERMA',1)")
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,status) values (98083,36,8,1)")
        Dim textos As List(Of String) = Nothing
        ' EnSpool gives the folder where printed output is captured; the ticket ends up in
        ' TICKETS.txt.
        Dim spool = EnSpool(Sub() textos = Responder(Sub()
                                   Dim f = Ventanas.FormMovimientoInventarioSalida
                                   f.Show()
                                   f.ComboSucursal.SelectedValue = 36
                                   f.txtNombreArticulo.Text = "HIGADO MERMA" : f.lblIDArticulo.Text = "98083"
                                   f.txtCantidad.Text = "2.5" : f.txtUnidad.Text = "KG"
                                   f.btnAgregar.PerformClick()
                                   f.TSGuardar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.OK, AddressOf Autorizar))
        Assert.Equal("SE CAPTURÓ LA MERMA CON ÉXITO.", textos.Last())
        ' 8 − 2.5 = 5.5 left at branch 36.
        Assert.Equal(5.5D, CDec(Valor("select existencia from inventario where id_articulo=98083 and id_sucursal=36")))
        Assert.Equal("10 2.5000", Movimiento(98083))
        Assert.Contains("HIGADO MERMA", IO.File.ReadAllText(IO.Path.Combine(spool, "TICKETS.txt")))
        ' Deleting the line from the day's grid gives the 2.5 back to this area only.
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,status) values (98083,16,8,1)")
        Responder(Sub()
                      Dim f = Ventanas.FormMovimientoInventarioSalida
                      f.Show()
                      f.ComboSucursal.SelectedValue = 36
                      ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so
                      ' it is raised by hand to load the day's grid.
                      Evento(f.ComboSucursal, "OnSelectionChangeCommitted", EventArgs.Empty)
                      f.DataGridMermaDia.CurrentCell = f.DataGridMermaDia.Rows(0).Cells("ARTICULO")
                      ' Delete pressed on the grid's current row, raised through OnKeyDown.
                      Evento(f.DataGridMermaDia, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                      f.Close()
                  End Sub)
        ' Both branches show 8: branch 36 is back to its first stock and branch 16 is unchanged.
        Assert.Equal("16:8.0000 36:8.0000", Valor("select group_concat(id_sucursal,':',existencia order by id_sucursal separator ' ') from inventario where id_articulo=98083"))
    End Sub

    <Fact>
    Public Sub J084_AjusteAutorizadoSumaExistenciaDeUnArea()
        Dato("insert into articulo (id_articulo,nombre,status) values (98084,'MOLLEJA AJUSTE',1)")
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,status) values (98084,16,10,1)")
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormAjusteInventarioArticulos
                                   f.Show()
                                   f.ComboArea.SelectedValue = 16
                                   ' Adjustment type 14 adds 3 to the 10 in area 16, giving 13.
                                   f.ComboTipoAjuste.SelectedValue = 14
                                   f.txtNombreArticulo.Text = "MOLLEJA AJUSTE" : f.lblIDArticulo.Text = "98084"
                                   f.txtCantidad.Text = "3" : f.txtUnidad.Text = "KG"
                                   f.btnAgregar.PerformClick()
                                   f.txtDetalles.Text = "CONTEO"
                                   f.TSGuardar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.OK, AddressOf Autorizar)
        Assert.Equal("LA INFROMACIÓN SE HA REGISTRADO EXITOSAMENTE.", textos.Last())
        Assert.Equal(13D, CDec(Valor("select existencia from inventario where id_articulo=98084 and id_sucursal=16")))
        Assert.Equal("14 3.0000", Movimiento(98084))
    End Sub

    <Fact>
    Public Sub J085_AjusteDeSucursalSeGuardaEnLaBaseDeLaSucursal()
        Dato("insert into articulo (id_articulo,nombre,status) values (98085,'ALA SUCURSAL',1)")
        Dato("insert into inventario (id_articulo,id_sucursal,existencia,status) values (98085,5,6,1)")
        Dato("insert into compraprecioarticulo (id_compraprecioarticulo,id_articulo,id_sucursal,preciounitario,fechaalta,status) values (98085,98085,5,22,now(),1)")
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormAjusteInventarioArticulosSucursal
                                   f.Show()
                                   f.ComboSucursal.SelectedValue = 5
                                   f.ComboTipoAjuste.SelectedValue = 14
                                   f.txtNombreArticulo.Text = "ALA SUCURSAL" : f.lblIDArticulo.Text = "98085"
                                   f.txtCantidad.Text = "4" : f.txtUnidad.Text = "KG"
                                   f.btnAgregar.PerformClick()
                                   ' The first save has no reason yet and gives the reason
                                   ' message. The second save, after the details are filled,
                                   ' stores it.
                                   f.TSGuardar.PerformClick()
                                   f.txtDetalles.Text = "CONTEO SUCURSAL"
                                   f.TSGuardar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.OK, AddressOf Autorizar)
        ' The "¿" question boxes are filtered out before the two results are compared.
        Assert.Equal({"DEBE AGREGAR EL MOTIVO DEL AJUSTE.", "LA INFROMACIÓN SE HA REGISTRADO EXITOSAMENTE."}, textos.Where(Function(t) Not t.StartsWith("¿")))
        ' Read from the lannenex schema, with its detail joined by id and branch.
        Assert.Equal("14 4.0000 CONTEO SUCURSAL", Valor("select concat(m.id_tipomovimientoinventario,' ',d.cantidad,' ',m.detalles) from lannenex.inventariomovimientodetalle d join lannenex.inventariomovimiento m on m.id_inventariomovimiento=d.id_inventariomovimiento and m.id_sucursal=d.id_sucursal where d.id_articulo=98085 and d.id_sucursal=5"))
    End Sub

    <Fact>
    Public Sub J087_InventarioFisicoDePlantaSeGuardaAutorizado()
        Dato("insert into unidad (id_unidad,unidad,status) values (98087,'KG FISICO',1)")
        Dato("insert into articulo (id_articulo,nombre,id_unidad,status) values (98087,'PECHUGA FISICO',98087,1)")
        ' The row is marked inventariable, with no existence given.
        Dato("insert into inventario (id_articulo,id_sucursal,inventariable,status) values (98087,39,1,1)")
        ' Yesterday's price of 50 becomes the count's cost.
        Dato("insert into compraprecioarticulo (id_articulo,id_sucursal,preciounitario,fechaalta,status) values (98087,39,50,now()-interval 1 day,1)")
        Dim textos = Responder(Sub()
                                   Dim f = Ventanas.FormInventarioFisicoPlanta
                                   f.Show()
                                   f.ComboArea.SelectedValue = 39
                                   f.btnGenerar.PerformClick()
                                   Dim g = f.DataGridModificarCosto
                                   Assert.Equal({"PECHUGA FISICO", "VALOR DE INVENTARIO"}, {g(1, 0).Value, g(1, 1).Value})
                                   g.CurrentCell = g(2, 0)
                                   ' Typing into the editing control and then moving CurrentCell
                                   ' ends the edit, committing 7.5 to the cell at column 2, row 0.
                                   g.BeginEdit(True) : g.EditingControl.Text = "7.5" : g.CurrentCell = g(7, 0)
                                   f.TSInsertar.PerformClick()
                                   ' TSInsertar is hidden once the count is saved.
                                   Assert.False(f.TSInsertar.Visible)
                                   f.Close()
                               End Sub, DialogResult.Yes, AddressOf Autorizar)
        Assert.Equal("Se guardó con éxito", textos.Last())
        Assert.Equal("7.5000 50.0000 1", Valor("select concat(fisico,' ',costo,' ',enviado) from inventariofisico where id_articulo=98087 and id_sucursal=39"))
        ' The count is stored as a type-20 movement of 7.5.
        Assert.Equal("20 7.5000", Movimiento(98087))
    End Sub

End Class
