''' <summary>J021-J041: catalogues, articles, labels and lots, each run from its menu item through its own window.</summary>
Public Class CatalogosTests

    ''' <summary>Clicks the main menu item as the user does, after the globals the login leaves; the window goes to ventana.</summary>
    Private Shared Function Menu(item As ToolStripItem, ventana As Action(Of Form), Optional respuesta As DialogResult = DialogResult.OK) As List(Of String)
        ' Fixed session values: user 5 with profile 5 at branch 1 and server 1. Windows read these
        ' globals instead of a real login. Nombre reaches the texts that are checked: J034 expects
        ' "ADMINISTRADOR" inside its confirmation question.
        IDUsuario = 5 : IDUsuarioSucursal = 1 : IDPerfil = 5 : IDSucursal = 1 : Servidor = 1
        Usuario = "admin" : Nombre = "ADMINISTRADOR" : NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Today
        ' The menu item's PerformClick is the action that opens the window, and ventana receives
        ' the window it opens. Callers pass Yes or Cancel in respuesta when the answer to the
        ' window's confirmations matters. For example, J027 and J023 pass Cancel and then assert
        ' that no range row was written.
        Return Abrir(Of Form)(AddressOf item.PerformClick, ventana, respuesta)
    End Function

    ''' <summary>Inside a window: runs accion and, in the picker it opens, selects the row holding valor and closes it.</summary>
    Private Shared Function Elegir(accion As Action, valor As Object) As List(Of String)
        ' Takes a snapshot of the windows open before the picker appears. The handler uses it to
        ' skip the calling window and the main window, so only the new picker gets its row chosen
        ' and is closed.
        Dim antes = Abiertas()
        Return Responder(accion, DialogResult.OK, Sub(f)
                                                      ' A window that was already open is left alone.
                                                      ' Without this check, the handler would look for a
                                                      ' grid in the caller and close it.
                                                      If antes.Contains(f) Then Return
                                                      Dim g = Rejilla(f)
                                                      ' Every cell is compared as text with CStr(valor),
                                                      ' so both an Integer id and a name work. For
                                                      ' example, Elegir(..., 42) matches a cell showing
                                                      ' "42", and Elegir(..., "POLLO J029") matches the
                                                      ' name column. The first row with any equal cell
                                                      ' wins, so a number can also match another column of
                                                      ' an earlier row. First throws when no row matches.
                                                      ' Concatenating with "" lets a cell whose Value is
                                                      ' Nothing compare as an empty string.
                                                      Dim fila = g.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells.Cast(Of DataGridViewCell).Any(Function(c) CStr(c.Value & "") = CStr(valor)))
                                                      ' CurrentCell must be a visible cell, because
                                                      ' DataGridView refuses a hidden one. Setting it also
                                                      ' moves the current row to the chosen row.
                                                      g.CurrentCell = fila.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                                                      ' Clearing first leaves the chosen row as the only
                                                      ' selected row, whichever one the picker had
                                                      ' highlighted on load.
                                                      g.ClearSelection() : fila.Selected = True
                                                      ' Closing the picker ends the handler's work. The
                                                      ' row selected at this moment is the one left for
                                                      ' the calling window.
                                                      f.Close()
                                                  End Sub)
    End Function

    ''' <summary>
    ''' Depth-first search through the child controls. It returns the first DataGridView met in
    ''' Controls order, or Nothing when the tree has none.
    ''' </summary>
    Private Shared Function Rejilla(c As Control) As DataGridView
        ' The Control is returned as a DataGridView through an implicit narrowing conversion,
        ' which only runs after the TypeOf check passes.
        If TypeOf c Is DataGridView Then Return c
        For Each h As Control In c.Controls
            Dim g = Rejilla(h)
            If g IsNot Nothing Then Return g
        Next
        Return Nothing
    End Function

    ''' <summary>An article of type PRODUCTO with a new unit, inventory type, family and line; returns its id.</summary>
    Private Shared Function Articulo(nombre As String) As Integer
        ' Each call inserts a new 'PZA' unit and a new 'INVENTARIO' type. Repeated calls therefore
        ' leave rows with equal names, and the tests always refer to them by the ids returned.
        Dim u = Dato("insert into unidad set unidad = 'PZA', contenedor = 1, status = 1")
        Dim t = Dato("insert into tipoinventario set tipo = 'INVENTARIO', status = 1")
        ' The family and line names carry the article name, so each article gets its own family
        ' and line. J040 and J030 read them back through the article's id_familia and id_linea.
        Dim fa = Dato("insert into familia set familia = @0, status = 1", "FAMILIA " & nombre)
        Dim l = Dato("insert into linea set linea = @0, status = 1", "LINEA " & nombre)
        ' @0 fills both nombre and clave, so the key equals the name. J022 relies on this when it
        ' expects txtClave to show "ALA J022". The article type is fixed at 1.
        Return Dato("insert into articulo set nombre = @0, clave = @0, id_unidad = @1, id_tipoinventario = @2, id_familia = @3, id_linea = @4, id_tipoarticulo = 1, status = 1", nombre, u, t, fa, l)
    End Function

    <Fact>
    Public Sub J021_AltaDeUnidadYDeTipoDeInventario()
        ' The first TSInsertar runs with an empty unit. That is why textos(0) must start with the
        ' required-field message, while the second click, after typing, is the one that stores the
        ' unit.
        Dim textos = Menu(Ventanas.FormPrincipal.tFormAltaUnidades,
            Sub(f)
                Dim u As FormAltaUnidades = f
                u.TSInsertar.PerformClick()
                u.txtUnidad.Text = "CAJA J021"
                u.TSInsertar.PerformClick()
            End Sub)
        Assert.Equal("1", Valor("select count(*) from unidad where unidad = 'CAJA J021' and status = 1"))
        Assert.StartsWith("Este campo es requerido", textos(0))
        Menu(Ventanas.FormPrincipal.tFormAltaTipoInventario,
            Sub(f)
                Dim t As FormAltaTipoInventario = f
                ' numericRango is what ends up in tipoinventario.dias. Setting it to 3 gives the
                ' "3" checked right after the insert.
                t.txtInventario.Text = "PERECEDERO J021" : t.numericRango.Value = 3
                t.TSInsertar.PerformClick()
                Assert.Equal("3", Valor("select dias from tipoinventario where status = 1 and tipo = 'PERECEDERO J021'"))
                ' Looked up by its number (Enter), it is modified; looked up again, it is deactivated.
                Dim id = CStr(Valor("select id_tipoinventario from tipoinventario where tipo = 'PERECEDERO J021'"))
                Dim buscar = Sub()
                                 ' Evento raises OnKeyUp with Enter on the id box, which makes the
                                 ' window load the record. Save and delete showing together is
                                 ' taken as proof that the record was loaded.
                                 t.txtID.Text = id : Evento(t.txtID, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                                 Assert.True(t.TSGuardar.Visible And t.TSEliminar.Visible)
                             End Sub
                ' The sequence is: load, change days to 5, save, load again, delete. The row
                ' therefore keeps 5 days and ends with status 0, which gives the "5 0" checked
                ' afterwards.
                buscar() : t.numericRango.Value = 5 : t.TSGuardar.PerformClick()
                buscar() : t.TSEliminar.PerformClick()
            End Sub)
        Assert.Equal("5 0", Valor("select concat(dias, ' ', status) from tipoinventario where tipo = 'PERECEDERO J021'"))
        ' Each window's Excel holds its catalogue.
        Assert.Contains("CAJA J021", SistemaTests.Excel(Function(p) p.tFormAltaUnidades, Function(f As FormAltaUnidades) f.TSExcel))
        ' The export line holds the name, days and status, "PERECEDERO J021 5 0". So the
        ' deactivated type still appears in the Excel.
        Assert.Contains("PERECEDERO J021 5 0", SistemaTests.Excel(Function(p) p.tFormAltaTipoInventario, Function(f As FormAltaTipoInventario) f.TSExcel))
        ' TRASPASO ENTRADA is not inserted by this test, so this check depends on movement types
        ' already present in the database.
        Assert.Contains("TRASPASO ENTRADA", SistemaTests.Excel(Function(p) p.tFormAltaTipoMovimientoInventario, Function(f As FormAltaTipoMovimientoInventario) f.TSExcel))
    End Sub

    <Fact>
    Public Sub J029_TiempoDeProduccionDeUnArticulo()
        Dim id = Articulo("POLLO J029")
        Dim textos = Menu(Ventanas.FormPrincipal.tFormTiemposProduccion, Sub(f)
                                                                           Dim t As FormTiemposProduccion = f
                                                                           ' Saving before any article is chosen must give "Es
                                                                           ' necesario capturar el articulo." as the first
                                                                           ' text.
                                                                           t.TSGuardar.PerformClick()
                                                                           Elegir(Sub() t.btnBuscar.PerformClick(), id)
                                                                           ' The masked box takes digits only. "013000" is
                                                                           ' stored as the time 01:30:00.
                                                                           t.MaskedTextBox1.Text = "013000"
                                                                           t.TSGuardar.PerformClick()
                                                                       End Sub)
        Assert.Equal({"Es necesario capturar el articulo.", "Información guardada correctamente."}, textos)
        Assert.Equal("01:30:00", Valor("select tiempo_produccion from tiempoproduccion where status = 1 and id_articulo = @0", id))
        ' The saved folio, loaded again and given another article, is updated to that article.
        Dim otro = Articulo("PIERNA J029")
        textos = Menu(Ventanas.FormPrincipal.tFormTiemposProduccion, Sub(f)
                                                                       Dim t As FormTiemposProduccion = f
                                                                       ' The folio picker is matched by the article name
                                                                       ' that the first run saved, not by a folio number.
                                                                       Elegir(Sub() t.btnBuscarFolio.PerformClick(), "POLLO J029")
                                                                       Elegir(Sub() t.btnBuscar.PerformClick(), otro)
                                                                       t.TSGuardar.PerformClick()
                                                                   End Sub)
        Assert.Equal({"Registro actualizado correctamente."}, textos)
        ' group_concat over both ids returns only the new id. This shows that the loaded folio was
        ' rewritten to the other article rather than copied.
        Assert.Equal(CStr(otro), CStr(Valor("select group_concat(id_articulo) from tiempoproduccion where id_articulo in (@0, @1)", id, otro)))
    End Sub

    <Fact>
    Public Sub J037_PrecioPactadoAutorizado()
        Dim id = Articulo("POLLO J037")
        ' Gives the article an inventory row in area 16 with zero existence before the price
        ' window opens. The grid lookup that follows expects the article's ID to be listed.
        Dato("insert into inventario set id_articulo = @0, id_sucursal = 16, existencia = 0, status = 1", id)
        ' The extra user with id 152 is the name typed into the authorization window that the save
        ' opens.
        Dato("insert into usuario set id_usuario = 152, id_sucursal = 1, usuario = 'autoriza', password = md5('a'), nombre = 'AUTORIZA', id_perfil = 5, status = 1")
        Dim dentro As New List(Of String)
        Dim textos = Menu(Ventanas.FormPrincipal.tFormCompraPrecioProveedor,
            Sub(f)
                Dim c As FormCompraPrecioProveedor = f
                ' First throws if the price grid does not list the article's ID. The decimal is
                ' written straight into the bound cell.
                c.gridPrecioProveedor.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("ID").Value) = id).Cells("PRECIO").Value = 25.5D
                ' Ends the edit on the grid's binding source so the new price is committed to the
                ' data before TSGuardar runs.
                c.BindingContext(c.gridPrecioProveedor.DataSource).EndCurrentEdit()
                ' The save opens FormAutorizacionesSimples. The handler fills in the authorizing
                ' user and accepts, and the texts raised inside are returned separately in dentro.
                dentro = Responder(Sub() c.TSGuardar.PerformClick(), , Sub(a)
                                                                  Dim s As FormAutorizacionesSimples = a
                                                                  s.txtUsuario.Text = "autoriza" : s.btnAceptar.PerformClick()
                                                              End Sub)
            End Sub)
        ' The success text may come through either the outer window or the authorization step, so
        ' the assertion looks in the union of both lists.
        Assert.Contains("Modificación Exitosa", textos.Union(dentro))
        Assert.Equal(25.5D, CDec(Valor("select costopactoprov from articulo where id_articulo = @0", id)))
    End Sub

    <Fact>
    Public Sub J024_ConversionEntreArticulos()
        Dim a = Articulo("POLLO J024"), b = Articulo("PIERNA J024")
        Dim textos = Menu(Ventanas.FormPrincipal.tFormAltaArticulosConversion,
            Sub(f)
                Dim c As FormAltaArticulosConversion = f
                Elegir(Sub() c.btnBusquedaArticulo.PerformClick(), a)
                ' Adding with only the main article chosen must give "Favor de seleccionar". The
                ' conversion pair is added after the second article is picked.
                c.btnAgregar.PerformClick()
                Elegir(Sub() c.btnBusquedaArticuloConversion.PerformClick(), b)
                c.btnAgregar.PerformClick()
                ' TSInsertar asks "¿Desea guardar los articulos?". The default OK answer from Menu
                ' lets the save go ahead.
                c.TSInsertar.PerformClick()
            End Sub)
        Assert.Equal({"Favor de seleccionar", "¿Desea guardar los articulos?"}, textos)
        Assert.Equal("1", Valor("select count(*) from articuloconversion where status = 1 and id_articulo = @0 and id_articuloconvertir = @1", a, b))
    End Sub

    <Fact>
    Public Sub J040_LoteDeUnaFamiliaYSuMerma()
        Dim art = Articulo("PIERNA J040")
        Dim fam = CInt(Valor("select id_familia from articulo where id_articulo = @0", art))
        Dim textos = Menu(Ventanas.FormPrincipal.GeneraciónDeLotesToolStripMenuItem,
            Sub(f)
                Dim l As FormLotes = f
                l.comboFamilia.SelectedValue = fam
                ' The first insert has a family but no lot number, so the lot-number message comes
                ' first.
                l.TSInsertar.PerformClick()
                ' The lot is stored with number "7" and an expiry ten days ahead. The query below
                ' finds it by comparing the expiry date with curdate() plus ten days.
                l.txtLote.Text = "7" : l.dtpFechaCaduca.Value = Today.AddDays(10)
                l.TSInsertar.PerformClick()
            End Sub)
        Assert.Equal({"Es necesario capturar el número de lote. Favor de Verificar", "Información Guardada Correctamente."}, textos)
        Dim lote = CInt(Valor("select id_lote from lote where status = 1 and num_lote = '7' and date(fechacaduca) = curdate() + interval 10 day and id_familia = @0", fam))
        ' Stocks the lot with 10 units of the article, so the shrinkage has existence to take
        ' from.
        Dato("insert into existencialote set id_lote = @0, id_articulo = @1, existencia = 10, status = 1", lote, art)
        textos = Menu(Ventanas.FormPrincipal.tFormCapturaMermaLote,
            Sub(f)
                Dim m As FormCapturaMermaLote = f
                m.comboLote.SelectedValue = lote
                Elegir(Sub() m.btnBusquedaArticulo.PerformClick(), art)
                ' A shrinkage of 2 from the 10 units stocked leaves 8 in existencialote, as
                ' checked below.
                m.txtCantidad.Text = "2" : m.txtDetalles.Text = "CAIDA"
                m.btnAgregar.PerformClick()
                m.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal("SE CAPTURÓ LA MERMA CON ÉXITO.", textos.Last())
        Assert.Equal(8D, CDec(Valor("select existencia from existencialote where id_lote = @0 and id_articulo = @1", lote, art)))
        ' The movement created for the shrinkage is expected to carry movement type 10, linked
        ' through the lot in its detail row.
        Assert.Equal("10", Valor("select m.id_tipomovimientoinventario from inventariomovimientodetalle d join inventariomovimiento m on m.id_inventariomovimiento = d.id_inventariomovimiento where d.id_lote = @0", lote))
    End Sub

    <Fact>
    Public Sub J038_RangoDeEtiquetaMasterYSusCodigos()
        Dim id = Articulo("POLLO J038")
        ' Marks the article for area 16 in filtroarticulos. Saving the label range later sets
        ' etiqueta to 1 on this row.
        Dato("insert into filtroarticulos set id_articulo = @0, id_sucursal = 16, status = 1", id)
        ' The range of 12 stored here is the value expected in rangoetiqueta after saving, shown
        ' as "12.0000".
        Dato("insert into articulorango set id_articulo = @0, rango = 12, status = 1", id)
        Dim textos = Menu(Ventanas.FormPrincipal.tFormAltaCodeBar,
            Sub(f)
                Dim c As FormAltaCodeBar = f
                ' TSAlta with no article chosen must give the "No se ha seleccionado ningún
                ' articulo" text first.
                c.TSAlta.PerformClick()
                ' The label-type combo is given the string "2", and the assertion later looks for
                ' id_tipoetiqueta 2.
                c.ComboArea.SelectedValue = 16 : c.ComboTipoEtiqueta.SelectedValue = "2"
                Elegir(Sub() c.txtBuscar.PerformClick(), id)
                c.txtCantidad.Text = "2"
                c.TSAlta.PerformClick()
            End Sub)
        Assert.Equal({"No se ha seleccionado ningún articulo. Favor de Verificar", "Información Guardada Correctamente"}, textos)
        Assert.Equal("12.0000", Valor("select rango from rangoetiqueta where status = 1 and id_tipoetiqueta = 2 and cantidad = 2 and id_articulo = @0", id))
        Assert.Equal("1", Valor("select etiqueta from filtroarticulos where id_sucursal = 16 and id_articulo = @0", id))
        ' Seeds one code of type 2 as the master and two codes of type 1 as the units the master
        ' will contain.
        Dim master = Dato("insert into codigobarra set id_articulo = @0, id_tipoetiqueta = 2, codigo = 'M038', status = 1", id)
        For Each codigo In {"U0381", "U0382"}
            Dato("insert into codigobarra set id_articulo = @0, id_tipoetiqueta = 1, codigo = @1, status = 1", id, codigo)
        Next
        textos = Menu(Ventanas.FormPrincipal.tFormCodigosMaster,
            Sub(f)
                Dim m As FormCodigosMaster = f
                ' Saving before any master is loaded must give "No se ha seleccionado ningún
                ' Master".
                m.TSGuardar.PerformClick()
                ' Teclear sends Enter to the box so the window looks up the typed code. The same
                ' is done for each unit code.
                m.txtMaster.Text = "M038" : Teclear(m.txtMaster, ChrW(Keys.Enter))
                m.txtUnitario.Text = "U0381" : Teclear(m.txtUnitario, ChrW(Keys.Enter))
                m.txtUnitario.Text = "U0382" : Teclear(m.txtUnitario, ChrW(Keys.Enter))
                m.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal({"No se ha seleccionado ningún Master", "Información Guardada Correctamente"}, textos)
        ' Ordering inside group_concat makes the check independent of the order in which the
        ' detail rows were written.
        Assert.Equal("U0381,U0382", Valor("select group_concat(codigobarracompone order by codigobarracompone) from codigobarra_detalle where id_codigobarra = @0", master))
        ' Saving a master that already has its codes again leaves the codes of every other master as they are.
        Dim otro = Dato("insert into codigobarra set id_articulo = @0, id_tipoetiqueta = 2, codigo = 'M038B', status = 1", id)
        Dim unidad = Dato("insert into codigobarra set id_articulo = @0, id_tipoetiqueta = 1, codigo = 'U0383', status = 1", id)
        Dato("insert into codigobarra_detalle set id_sucursal = 1, id_codigobarracompone = @0, id_codigobarra = @1, codigobarracompone = 'U0383', status = 1", unidad, otro)
        textos = Menu(Ventanas.FormPrincipal.tFormCodigosMaster,
            Sub(f)
                Dim m As FormCodigosMaster = f
                m.txtMaster.Text = "M038" : Teclear(m.txtMaster, ChrW(Keys.Enter))
                ' Re-saving M038 with its codes already linked still gives the success text. M038
                ' keeps exactly its two units and the other master keeps U0383.
                m.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal({"Información Guardada Correctamente"}, textos)
        Assert.Equal("U0381,U0382", Valor("select group_concat(codigobarracompone order by codigobarracompone) from codigobarra_detalle where id_codigobarra = @0", master))
        Assert.Equal("U0383", Valor("select group_concat(codigobarracompone) from codigobarra_detalle where id_codigobarra = @0", otro))
    End Sub

    <Fact>
    Public Sub J039_ReimpresionDeEtiquetasMarcadas()
        Dim id = Articulo("ALAS J039")
        Dato("insert into codigobarra set id_articulo = @0, id_tipoetiqueta = 1, codigo = '0390391', status = 1", id)
        ' The window writes its label data to etiquetas.txt beside the program. The test reads
        ' that file and then deletes it.
        Dim archivo = IO.Path.Combine(Application.StartupPath, "etiquetas.txt"), escrito = ""
        Menu(Ventanas.FormPrincipal.tFormReimpresionCodigos,
            Sub(f)
                Dim r As FormReimpresionCodigos = f
                r.dtpFecha.Value = Today
                r.btnBuscar.PerformClick()
                ' Ticks the chk column of the row whose Codigo is the seeded code. First throws if
                ' the search for today did not list it.
                r.dgvCodigos.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("Codigo").Value) = "0390391").Cells("chk").Value = True
                ' Under the test host the program's folder is the host's, where no label program lies: the file is the result.
                Assert.Throws(Of ComponentModel.Win32Exception)(Sub() r.TSImprimir.PerformClick())
                ' The file is read inside the window callback, straight after the print attempt,
                ' and then deleted so later runs start without it.
                escrito = IO.File.ReadAllText(archivo)
                IO.File.Delete(archivo)
            End Sub)
        ' The written line is the code, the article name and two empty fields, separated by pipes.
        ' Trim removes the line break.
        Assert.Equal("0390391|ALAS J039||", escrito.Trim())
    End Sub

    <Fact>
    Public Sub J032_ArticuloFiltradoParaUnReporteYExcluidoDeAuditorias()
        Dim id = Articulo("MOLLEJA J032")
        ' Stocking the article in areas 16 and 17 makes a search with no area find it through two
        ' inventory rows. The grid must still show it once.
        Dato("insert into inventario set id_articulo = @0, id_sucursal = 16, existencia = 0, status = 1", id)
        Dato("insert into inventario set id_articulo = @0, id_sucursal = 17, existencia = 0, status = 1", id)
        Dim reporte As Integer = Dato("insert into tiporeporte set nombre = 'REPORTE J032', status = 1")
        Dim textos = Menu(Ventanas.FormPrincipal.tFormFiltroArticulos,
            Sub(f)
                Dim r As FormFiltroArticulos = f
                r.cmbTipoReporte.SelectedValue = reporte : r.cmbArea.SelectedValue = 16
                r.txtNombreArticulo.Text = "J032"
                r.btnBuscarArticulos.PerformClick()
                ' OnCellClick is protected, so it is invoked through reflection with column 2 of
                ' row 0. This mimics a click on the check cell.
                GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(r.DataGridFiltro, {New DataGridViewCellEventArgs(2, 0)})
                r.TSGuardar.PerformClick()
                ' With no area the article, stocked in two areas, is listed once; ticked and unticked it is saved unticked.
                r.cmbArea.SelectedValue = 0 : r.btnBuscarArticulos.PerformClick()
                ' One row, even though the article has two inventory rows, as the comment above
                ' states.
                Assert.Equal(1, r.DataGridFiltro.RowCount)
                ' Two clicks on the same cell tick and then untick it. The save then writes the
                ' row for area 0 with status 0.
                For Each vez In {1, 2} : Evento(r.DataGridFiltro, "OnCellClick", New DataGridViewCellEventArgs(2, 0)) : Next
                r.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal({"LOS CAMBIOS SE HAN REALIZADO", "LOS CAMBIOS SE HAN REALIZADO"}, textos)
        Assert.Equal("1", Valor("select status from filtroarticulos where id_sucursal = 16 and id_tiporeporte = @0 and id_articulo = @1", reporte, id))
        ' group_concat returns a single "0", so exactly one filter row exists for area 0 and it is
        ' unticked.
        Assert.Equal("0", Valor("select group_concat(status) from filtroarticulos where id_sucursal = 0 and id_tiporeporte = @0 and id_articulo = @1", reporte, id))
        textos = Menu(Ventanas.FormPrincipal.tFormArticulosExluidos,
            Sub(f)
                Dim x As FormArticulosExluidos = f
                x.txtArticulo.Text = "MOLLEJA J032"
                Dim g = x.DataGridBusquedaArticulo
                ' The first visible cell of the first result row becomes current, so the Enter
                ' sent next acts on that row.
                g.CurrentCell = g.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                ' OnKeyDown with Enter is invoked through reflection on the grid, which picks the
                ' current row as the article to exclude.
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New KeyEventArgs(Keys.Enter)})
                x.btnAgregar.PerformClick()
                x.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal({"Información guardada correctamente."}, textos)
        ' The configuration value equals the id alone, so after the save the excluded list holds
        ' just this article.
        Assert.Equal(CStr(id), Valor("select valor from configuracionesauditoria where configuracion = 'ARTICULOS EXCLUIDOS'"))
    End Sub

    <Fact>
    Public Sub J030_NuevoCostoDeUnArticuloDeLaLinea()
        Dim id = Articulo("PECHUGA J030")
        Dim linea = CInt(Valor("select id_linea from articulo where id_articulo = @0", id))
        ' A unit price of 10 from a day earlier gives the grid a previous cost. The new price must
        ' become the latest row by fechaalta.
        Dato("insert into compraprecioarticulo set id_sucursal = 1, id_articulo = @0, cantidad = 1, preciounitario = 10, fechaalta = now() - interval 1 day, status = 1", id)
        Dato("insert into inventariomovimiento set id_sucursal = 16, id_tipomovimientoinventario = 20, fechaalta = now() - interval 2 day, status = 1")
        Dim filas = 0
        Dim textos = Menu(Ventanas.FormPrincipal.tFormModificarCostoArticulo,
            Sub(f)
                Dim m As FormModificarCostoArticulo = f
                ' Saving before a line is chosen gives "Elija primero una linea". The second save,
                ' before any price is changed, gives "No ha modificado ningun precio".
                m.TSGuardar.PerformClick()
                m.cmbLinea.SelectedValue = linea
                m.btnBuscar.PerformClick()
                filas = m.DataGridModificarCosto.Rows.Count
                m.TSGuardar.PerformClick()
                ' The window reacts to a committed selection, so the protected handler is raised
                ' through reflection after the value was set in code.
                GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m.cmbLinea, {EventArgs.Empty})
                Dim g = m.DataGridModificarCosto
                g.CurrentCell = g.Rows(0).Cells("NUEVOPRECIO")
                ' The new price is written into the NUEVOPRECIO cell of the first row, then
                ' OnCellEndEdit is raised so the window handles it as an edit the user finished.
                g.CurrentCell.Value = 12.5D
                GetType(DataGridView).GetMethod("OnCellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(g.CurrentCell.ColumnIndex, 0)})
                ' The save asks "¿Desea modificar los costos de los articulos?". The Yes passed to
                ' Menu answers it, and then the justification is typed and accepted.
                m.TSGuardar.PerformClick()
                m.txtJustificacion.Text = "AJUSTE J030"
                m.btnAceptar.PerformClick()
            End Sub, DialogResult.Yes)
        ' The search button lists the chosen line; saving with no price changed is refused.
        Assert.Equal(1, filas)
        Assert.Equal({"Elija primero una linea", "No ha modificado ningun precio", "¿Desea modificar los costos de los articulos?"}, textos)
        ' The last audit entry starting with "Consulta de precios" must end with the line's name
        ' followed by one space.
        Assert.EndsWith("de la linea: " & CStr(Valor("select linea from linea where id_linea = @0", linea)) & " ", CStr(Valor("select movimiento from auditoria where movimiento like 'Consulta de precios%' order by 1 desc limit 1")))
        ' The latest price row for the article must hold 12.5 after the save.
        Assert.Equal(12.5D, CDec(Valor("select preciounitario from compraprecioarticulo where status = 1 and id_articulo = @0 order by fechaalta desc limit 1", id)))
    End Sub

    <Fact>
    Public Sub J027_RangoDeVentaDeUnArticulo()
        Dim id = Articulo("MUSLO J027")
        Dim textos = Menu(Ventanas.FormPrincipal.tFormRangoArticulo,
            Sub(f)
                Dim r As FormRangoArticulo = f
                ' Adding with nothing filled in must give the required-field text, which the test
                ' checks as textos(0).
                r.btnAgregar.PerformClick()
                ' The picker closed without a choice leaves the screen as it was.
                Responder(Sub() r.btnBuscarProveedor.PerformClick(), DialogResult.OK, Sub(d)
                                                                                          ' The picker's grid is cleared and the picker is
                                                                                          ' closed with nothing chosen. The next call then
                                                                                          ' picks the article normally.
                                                                                          Rejilla(d).ClearSelection() : d.Close()
                                                                                      End Sub)
                Elegir(Sub() r.btnBuscarProveedor.PerformClick(), id)
                r.txtCantidadSalida.Text = "1" : r.txtRangoSalida.Text = "20"
                ' The unit combo is set to the article's own unit, read from the database, so the
                ' added range row has a valid unit.
                r.ComboUnidadSalida.SelectedValue = CInt(Valor("select id_unidad from articulo where id_articulo = @0", id))
                r.btnAgregar.PerformClick()
                r.TSInsertar.PerformClick()
            End Sub)
        Assert.StartsWith("Este campo es requerido", textos(0))
        ' The confirmation is the last text. With the default OK answer the range of 20 is stored.
        Assert.Equal("¿Desea dar de alta los rangos de articulos?", textos.Last())
        Assert.Equal(20D, CDec(Valor("select rango from articulorango where status = 1 and id_articulo = @0", id)))
        ' Answering no to the confirmation keeps the ranges listed in the grid, unsaved.
        Dim ala = Articulo("ALA J027"), filas As Integer
        textos = Menu(Ventanas.FormPrincipal.tFormRangoArticulo,
            Sub(f)
                Dim r As FormRangoArticulo = f
                Elegir(Sub() r.btnBuscarProveedor.PerformClick(), ala)
                r.txtCantidadSalida.Text = "1" : r.txtRangoSalida.Text = "3"
                r.ComboUnidadSalida.SelectedValue = CInt(Valor("select id_unidad from articulo where id_articulo = @0", ala))
                r.btnAgregar.PerformClick()
                r.TSInsertar.PerformClick()
                ' Counted after the cancelled confirmation: the one added row is still in the
                ' grid.
                filas = r.DataGridUnidades.Rows.Count
            End Sub, DialogResult.Cancel)
        Assert.Equal({"¿Desea dar de alta los rangos de articulos?"}, textos)
        Assert.Equal(1, filas)
        Assert.Equal("0", CStr(Valor("select count(*) from articulorango where id_articulo = @0", ala)))
    End Sub

    <Fact>
    Public Sub J028_TextosDelTicketDeArticuloYSucursal()
        Dim id = Articulo("COMBO J028")
        ' venta = 1 is set on the article before the ticket window is used.
        Dato("update articulo set venta = 1 where id_articulo = @0", id)
        Dim textos = Menu(Ventanas.FormPrincipal.tFormDescripcionTicket,
            Sub(f)
                Dim d As FormDescripcionTicket = f
                Elegir(Sub() d.btnBuscar.PerformClick(), id)
                ' Adding with no quantity gives the quantity message first. The second add, with
                ' quantity 2 and a description, is the one that is saved.
                d.btnAgregar.PerformClick()
                d.txtCantidad.Text = "2" : d.txtDescripcion.Text = "PIEZAS DE POLLO"
                d.btnAgregar.PerformClick()
                d.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal({"Es necesario capturar la cantidad. Favor de verificar", "Información Guardada Correctamente."}, textos)
        Assert.Equal("PIEZAS DE POLLO", Valor("select descripcion from descripciondetalle where status = 1 and cantidad = 2 and id_articulo = @0", id))
        ' Looked up twice, the stored line shows once; a line added to it is saved.
        textos = Menu(Ventanas.FormPrincipal.tFormDescripcionTicket,
            Sub(f)
                Dim d As FormDescripcionTicket = f
                Elegir(Sub() d.btnBuscar.PerformClick(), id)
                ' Picking the same article twice must not duplicate the stored line in the grid,
                ' so the grid holds one row before REFRESCO is added.
                Elegir(Sub() d.btnBuscar.PerformClick(), id)
                Assert.Equal(1, d.dgvDetalles.Rows.Count)
                d.txtCantidad.Text = "1" : d.txtDescripcion.Text = "REFRESCO"
                d.btnAgregar.PerformClick()
                d.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal({"Información Guardada Correctamente."}, textos)
        ' Two active detail rows: the line kept from the first run and the one added now.
        Assert.Equal("2", Valor("select count(*) from descripciondetalle where status = 1 and id_articulo = @0", id))
        textos = Menu(Ventanas.FormPrincipal.tFormAltaMensajeTicket,
            Sub(f)
                Dim m As FormAltaMensajeTicket = f
                ' Saving with no message text gives the "Escribe el mensaje" text first.
                m.TSGuardar.PerformClick()
                m.txtMensaje.Text = "GRACIAS J028"
                ' Cells(1) of the branch grid holds the branch id. The row for branch 2 gets
                ' APLICA ticked, which becomes an active mensajeticketsucursal row.
                m.DataGridSucursal.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(1).Value) = 2).Cells("APLICA").Value = True
                m.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal({"Escribe el mensaje de texto para el ticket, por favor", "Se guardó la información correctamente."}, textos)
        Assert.Equal("1", Valor("select s.status from mensajeticketsucursal s join mensajeticket m using (id_mensajeticket) where m.mensaje = 'GRACIAS J028' and s.id_sucursal = 2"))
    End Sub

    <Fact>
    Public Sub J026_ArticuloEnElInventarioYEnLaVentaDeSucursales()
        Dim id = Articulo("HIGADO J026")
        Dim nombres As New List(Of String)
        Menu(Ventanas.FormPrincipal.tFormArticuloInventarioSucursal,
            Sub(f)
                Dim a As FormArticuloInventarioSucursal = f
                Elegir(Sub() a.btnBuscar.PerformClick(), id)
                ' With CheckReporte ticked, the added article is stored with reporte = 1.
                a.CheckReporte.Checked = True
                a.btnAgregar.PerformClick()
                ' The names are taken from column 2 of every grid row after the add, to show the
                ' article is listed.
                nombres = a.gridArticulos.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToList()
            End Sub)
        Assert.Contains("HIGADO J026", nombres)
        Assert.Equal("1", Valor("select reporte from articuloinventariosucursal where status = 1 and id_articulo = @0", id))
        Dato("update articulo set venta = 1 where id_articulo = @0", id)
        Dim textos = Menu(Ventanas.FormPrincipal.tFormArticuloporSucursal,
            Sub(f)
                Dim a As FormArticuloporSucursal = f
                a.txtArticulo.Text = "HIGADO J026"
                Dim g = a.dtgSucursal
                ' SUC02 is the column whose value becomes articuloporsucursal for branch 2.
                ' Writing 1 there and then raising the click handler makes the window take the
                ' change.
                g.CurrentCell = g.Rows(0).Cells("SUC02")
                g.CurrentCell.Value = 1
                GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(g.CurrentCell.ColumnIndex, 0)})
                a.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal({"Se actualizarón los registros con éxito"}, textos)
        Assert.Equal("1", Valor("select status from articuloporsucursal where id_sucursal = 2 and id_articulo = @0", id))
    End Sub

    <Fact>
    Public Sub J031_BajaDeArticuloSinMovimientos()
        Dim id = Articulo("PATA J031")
        Dato("insert into inventario set id_articulo = @0, id_sucursal = 16, existencia = 0, status = 1", id)
        Dim textos = Menu(Ventanas.FormPrincipal.tFormBajaArticulosxMovimientos,
            Sub(f)
                Dim b As FormBajaArticulosxMovimientos = f
                b.checkArticulo.Checked = True
                ' Generating with the article filter ticked but no article chosen gives the
                ' "ESPECIFICA EL ARTÍCULO" text, checked as textos(0).
                b.TSGenerar.PerformClick()
                Elegir(Sub() b.btnBuscar.PerformClick(), id)
                ' A movement filter of "0" is set, and the generated list must hold the article as
                ' its first row.
                b.checkMovimiento.Checked = True : b.txtMovimiento.Text = "0"
                b.TSGenerar.PerformClick()
                Dim g = b.DataGridView1
                Assert.Equal("PATA J031", CStr(g.Rows(0).Cells("nombre").Value))
                g.CurrentCell = g.Rows(0).Cells(0)
                ' Raising OnCellClick on column 0 of the first row marks it. TSBaja then acts on
                ' that row.
                GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(0, 0)})
                b.TSBaja.PerformClick()
                b.txtMotivo.Text = "SIN USO"
                ' After the reason is typed, btnCancelar is pressed with every confirmation
                ' answered Yes. The article and its inventory row both end with status 0.
                b.btnCancelar.PerformClick()
            End Sub, DialogResult.Yes)
        Assert.Equal("ESPECIFICA EL ARTÍCULO QUE DESEAS BUSCAR, POR FAVOR", textos(0))
        Assert.Equal("0", Valor("select status from articulo where id_articulo = @0", id))
        Assert.Equal("0", Valor("select status from inventario where id_articulo = @0", id))
    End Sub

    <Fact>
    Public Sub J025_CodigoDeBarrasDeUnArticulo()
        Dim id = Articulo("ALITAS J025")
        Dim textos = Menu(Ventanas.FormPrincipal.CodigosDeBarraToolStripMenuItem,
            Sub(f)
                Dim c As FormAltaArticulosCodigosBarra = f
                ' Saving before an article is chosen gives "ES NECESARIO SELECCIONAR UN ARTÍCULO".
                c.TSGuardar.PerformClick()
                Elegir(Sub() c.btnBuscar.PerformClick(), id)
                ' With chkVentaExterna ticked, the stored barcode row has ventaexterna = 1.
                c.txtCodigo.Text = "7501234567890" : c.txtCantidad.Text = "1" : c.chkVentaExterna.Checked = True
                c.cmbUnidad.SelectedValue = CInt(Valor("select id_unidad from articulo where id_articulo = @0", id))
                c.btnAgregar.PerformClick()
                c.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal({"ES NECESARIO SELECCIONAR UN ARTÍCULO", "INFORMACIÓN REGISTRADA CORRECTAMENTE"}, textos)
        Assert.Equal("1", Valor("select ventaexterna from articulocodigobarra where status = 1 and codigobarra = '7501234567890' and id_articulo = @0", id))
    End Sub

    <Fact>
    Public Sub J035_ArticulosQueDescuentaUnaVenta()
        Dim combo = Articulo("COMBO J035"), pollo = Articulo("POLLO J035"), papas = Articulo("PAPAS J035")
        ' The combo is made a composite sale article. The two detail rows that follow give it
        ' quantities 0.5 of chicken and 2 of potatoes.
        Dato("update articulo set venta = 1, compuesto = 1, produccion = 0 where id_articulo = @0", combo)
        Dato("insert into compuestodetalle set id_articulocompuesto = @0, id_articulo = @1, cantidad = 0.5, status = 1", combo, pollo)
        Dato("insert into compuestodetalle set id_articulocompuesto = @0, id_articulo = @1, cantidad = 2, status = 1", combo, papas)
        Dim filas As New List(Of String)
        Menu(Ventanas.FormPrincipal.tFormPlataformaDescuentoInventario,
            Sub(f)
                Dim p As FormPlataformaDescuentoInventario = f
                Elegir(Sub() p.btnBuscar.PerformClick(), combo)
                ' Each row becomes "name quantity" from columns 2 and 1. CDec keeps the four
                ' decimals of the stored value, which gives "2.0000" and "0.5000".
                filas = p.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value) & " " & CDec(r.Cells(1).Value)).ToList()
            End Sub)
        ' The expected list also fixes the row order: potatoes before chicken.
        Assert.Equal({"PAPAS J035 2.0000", "POLLO J035 0.5000"}, filas)
    End Sub

    <Fact>
    Public Sub J036_ArticuloDeUnProveedorConSuRango()
        Dim art = Articulo("POLLO J036")
        Dim prov = Dato("insert into proveedor set nombre = 'PROVEEDOR J036', status = 1")
        ' A relation removed earlier, added again with a new range.
        Dim viejo = Articulo("ALAS J036")
        ' The old article's relation and range are stored with status 0. Adding it again must make
        ' the range row active with the new value.
        Dato("insert into articuloproveedor set id_articulo = @0, id_proveedor = @1, status = 0", viejo, prov)
        Dato("insert into compraunidad set id_articulo = @0, id_proveedor = @1, rango = 5, status = 0", viejo, prov)
        Dim textos = Menu(Ventanas.FormPrincipal.tFormProveedorArticulo,
            Sub(f)
                Dim p As FormProveedorArticulo = f
                Elegir(Sub() p.btnBuscar.PerformClick(), prov)
                Elegir(Sub() p.btnBuscarProvArt.PerformClick(), art)
                ' Adding with no range typed gives "Favor de poner un rango.". The next add, with
                ' range 10, is accepted.
                p.btnAgregar.PerformClick()
                p.txtCantidad.Text = "1" : p.txtRango.Text = "10"
                p.btnAgregar.PerformClick()
                ' The removed relation is added again with range 20. After the save, its
                ' compraunidad row is active with 20 instead of the old 5.
                Elegir(Sub() p.btnBuscarProvArt.PerformClick(), viejo)
                p.txtRango.Text = "20"
                p.btnAgregar.PerformClick()
                p.TSInsertar.PerformClick()
            End Sub)
        Assert.Equal({"Favor de poner un rango.", "¿Desea guardar los cambios?"}, textos)
        Assert.Equal("1", Valor("select status from articuloproveedor where id_proveedor = @0 and id_articulo = @1", prov, art))
        Assert.Equal(10D, CDec(Valor("select rango from compraunidad where status = 1 and id_proveedor = @0 and id_articulo = @1", prov, art)))
        Assert.Equal(20D, CDec(Valor("select rango from compraunidad where status = 1 and id_proveedor = @0 and id_articulo = @1", prov, viejo)))
    End Sub

    <Fact>
    Public Sub J033_PromocionDeUnArticuloEnUnaSucursal()
        Dim art = Articulo("ALAS J033")
        Dato("update articulo set venta = 1 where id_articulo = @0", art)
        For Each s In {2, 5}
            ' Each pass inserts a promotion and links it to one branch: 2 in the first pass, 5 in
            ' the second. The inner Dato gives the promotion id used by the outer insert.
            Dato("insert into promocionsucursal set id_promocion = @0, id_sucursal = @1, status = 1", Dato("insert into promocion set nombre = @0, status = 1", "SUCURSAL " & s & " J033"), s)
        Next
        Dim sucursales As New List(Of Integer)
        Dim textos = Menu(Ventanas.FormPrincipal.tFormPromociones,
            Sub(f)
                Dim p As FormPromociones = f
                ' Inserting with nothing filled in gives the required-field text as textos(0).
                p.TSInsertar.PerformClick()
                p.txtNombre.Text = "PROMO J033" : p.txtPrecio.Text = "99"
                Elegir(Sub() p.btnBuscar.PerformClick(), art)
                p.txtCantidad.Text = "2"
                p.btnAgregar.PerformClick()
                ' The branch list is bound to DataRowView items. The index of the item whose
                ' id_sucursal is 2 is found and ticked.
                p.CheckedListSucursal.SetItemChecked(p.CheckedListSucursal.Items.Cast(Of DataRowView).ToList().FindIndex(Function(r) CInt(r("id_sucursal")) = 2), True)
                ' An end hour set before the start hour moves the start back to it.
                p.chkAplicaHora.Checked = True : p.dtpHoraInicio.Value = Today.AddHours(10) : p.dtpHoraFin.Value = Today.AddHours(9)
                ' Before saving, the end time of 9:00 is earlier than the start of 10:00. The
                ' promotion is stored as "09:00:00 09:00:00".
                p.TSInsertar.PerformClick()
                ' A promotion looked up after another shows only its own branches.
                Elegir(Sub() p.btnBuscarPromo.PerformClick(), "SUCURSAL 2 J033")
                Elegir(Sub() p.btnBuscarPromo.PerformClick(), "SUCURSAL 5 J033")
                ' Only the ids of the ticked items are read. Anything still ticked from the
                ' promotion loaded earlier would show up here.
                sucursales = p.CheckedListSucursal.CheckedItems.Cast(Of DataRowView).Select(Function(r) CInt(r("id_sucursal"))).ToList()
            End Sub)
        Assert.Equal({5}, sucursales)
        Assert.Equal("09:00:00 09:00:00", Valor("select concat(horainicio, ' ', horafin) from promocion where nombre = 'PROMO J033'"))
        Assert.StartsWith("Este campo es requerido", textos(0))
        Assert.Equal("¿Desea guardar la promoción?", textos.Last())
        Dim promo = Valor("select id_promocion from promocion where status = 1 and nombre = 'PROMO J033'")
        Assert.Equal(2D, CDec(Valor("select cantidad from promociondetalle where id_promocion = @0 and id_articulo = @1", promo, art)))
        ' The saved promotion is linked to branch 2 alone.
        Assert.Equal("2", Valor("select group_concat(id_sucursal) from promocionsucursal where id_promocion = @0", promo))
    End Sub

    <Fact>
    Public Sub J034_CortesiaDeUnArticuloImpresa()
        Dim art = Articulo("REFRESCO J034")
        Dato("update articulo set venta = 1 where id_articulo = @0", art)
        Dim reporte = "", dentro As New List(Of String)
        Dim textos = Menu(Ventanas.FormPrincipal.tFormCortesias,
            Sub(f)
                Dim c As FormCortesias = f
                c.txtNombre.Text = "EMPRESA J034" : c.txtCantidad.Text = "3"
                Elegir(Sub() c.btnBuscar.PerformClick(), art)
                ' comboUsuario takes the user name. The first confirmation names the responsible
                ' person by the Nombre global, with two spaces before "es".
                c.comboUsuario.SelectedValue = "admin"
                c.DataGridSucursal.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(1).Value) = 2).Cells("APLICA").Value = True
                ' Snapshot taken before saving, so the handler ignores the windows already open
                ' and reads the report window that the save opens.
                Dim antes = Abiertas()
                dentro = Responder(Sub() c.TSInsertar.PerformClick(), , Sub(r)
                                                                   If antes.Contains(r) Then Return
                                                                   ' The viewer's Text is kept so the test can check
                                                                   ' for the company and the article after the window
                                                                   ' has closed.
                                                                   reporte = DirectCast(r, FormReporte).CrystalReportViewer1.Text
                                                                   r.Close()
                                                               End Sub)
            End Sub)
        ' Union joins both lists without duplicates, in order, so the two questions must arrive in
        ' this order across the window and the report step.
        Assert.Equal({"¿Está seguro que ADMINISTRADOR  es responsable de la cortesía?", "¿Desea guardar la cortesia?"}, textos.Union(dentro))
        Dim id = Valor("select id_cortesia from cortesia where empresa = 'EMPRESA J034' and cantidad = 3 and id_articulo = @0", art)
        Assert.Equal("2", Valor("select group_concat(id_sucursal) from cortesiasucursal where status = 1 and id_cortesia = @0", id))
        Assert.Contains("EMPRESA J034", reporte)
        Assert.Contains("REFRESCO J034", reporte)
    End Sub

    <Fact>
    Public Sub J034_CortesiaSinProductoSeBuscaYSeAplicaATodas()
        Dim id = Dato("insert into cortesia set id_sucursal = 1, empresa = 'SIN PRODUCTO J034', cantidad = 1, status = 1")
        ' One cortesiasucursal row with status 0 is seeded for every active sales branch. Ticking
        ' CheckTodas and saving must turn all of them to 1.
        Dato("insert into cortesiasucursal (id_cortesia, id_sucursal, status) select @0, id_sucursal, 0 from sucursal where status = 1 and venta = 1", id)
        Menu(Ventanas.FormPrincipal.tFormCortesias,
            Sub(f)
                Dim c As FormCortesias = f
                Elegir(Sub() c.btnBuscarFolio.PerformClick(), "SIN PRODUCTO J034")
                c.CheckTodas.Checked = True
                c.TSGuardar.PerformClick()
            End Sub)
        ' The count of active links must equal the count of active sales branches.
        Assert.Equal(Valor("select count(*) from sucursal where status = 1 and venta = 1"), Valor("select count(*) from cortesiasucursal where status = 1 and id_cortesia = @0", id))
    End Sub

    <Fact>
    Public Sub J041_TrazabilidadDeUnLote()
        Dim art = Articulo("POLLO J041")
        ' The lot takes the article's family through a subquery, so the lot search can list it.
        Dim lote = Dato("insert into lote set num_lote = 'L041', id_familia = (select id_familia from articulo where id_articulo = @0), status = 1", art)
        Dim cb = Dato("insert into codigobarra set id_articulo = @0, id_lote = @1, id_tipoetiqueta = 1, codigo = '0410411', status = 1", art, lote)
        ' An inventory movement of type 2 from area 16, referencing area 17, gives the code one
        ' movement to trace.
        Dim mov = Dato("insert into inventariomovimiento set id_sucursal = 16, id_tipomovimientoinventario = 2, id_sucursalreferencia = 17, tabla = 'traspaso', id_tabla = 7, status = 1")
        Dato("insert into inventariomovimientodetalle set id_sucursal = 16, id_inventariomovimiento = @0, id_inventariomovimientosucursal = 16, id_articulo = @1, id_codigobarra = @2, id_lote = @3, cantidad = 1, status = 1", mov, art, cb, lote)
        Dim codigos As DataTable = Nothing, ruta = IO.Path.Combine(IO.Path.GetTempPath(), "trazabilidad-J041.xlsx")
        ' Removes an Excel file left by an earlier run, so the file read below can only be the one
        ' written now. File.Delete does not fail when the file is missing.
        IO.File.Delete(ruta)
        Menu(Ventanas.FormPrincipal.SeguimientoDeCódigosToolStripMenuItem,
            Sub(f)
                Dim d As SuperGridDemo.DemoMasterDetail = f
                d.rbLote.Checked = True
                Elegir(Sub() d.btnBuscar_Lote.PerformClick(), "L041")
                d.TSGenerar.PerformClick()
                ' The grid is a private field of the window, read through reflection. Its type is
                ' only known when the code runs.
                Dim grid = GetType(SuperGridDemo.DemoMasterDetail).GetField("superGridControl1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d)
                Dim limite = Now.AddSeconds(30)
                ' The search fills the grid's data source while the message loop is pumped. The
                ' test waits up to 30 seconds, in 50 ms steps, for it to appear.
                While grid.PrimaryGrid.DataSource Is Nothing AndAlso Now < limite
                    Application.DoEvents() : Threading.Thread.Sleep(50)
                End While
                ' The "codigos" table of the loaded DataSet holds one row per traced code.
                codigos = DirectCast(grid.PrimaryGrid.DataSource, DataSet).Tables("codigos")
                ' The Excel export, saved under the name typed in the save dialog and its Save button pressed.
                Responder(Sub() d.TSExcel.PerformClick(), DialogResult.No, Sub(g)
                                                                               Dim dialogo = g.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(g)
                                                                               Dim campo = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialogo)
                                                                               CType(campo("fileNameComboBox"), Control).Text = ruta
                                                                               CType(campo("openSaveButton"), Button).PerformClick()
                                                                           End Sub)
            End Sub)
        ' Single throws unless exactly one code row was traced.
        Dim fila = codigos.Rows.Cast(Of DataRow).Single()
        Assert.Equal({"0410411", "PLANTA", "ALMACEN", "TRASPASO ENTRADA"}, {fila("CODIGO"), fila("SUCURSAL"), fila("REFERENCIA"), fila("MOVIMIENTO")})
        Using libro As New ClosedXML.Excel.XLWorkbook(ruta)
            Dim hoja = libro.Worksheet(1)
            ' Row 2 is the first data row of the first sheet. Columns 1 to 6 and 9 hold lot,
            ' article, code, the two area names and the movement.
            Assert.Equal({"L041", "POLLO J041", "0410411", "PLANTA", "PLANTA", "ALMACEN", "TRASPASO ENTRADA"},
                         {hoja.Cell(2, 1).GetString(), hoja.Cell(2, 2).GetString(), hoja.Cell(2, 3).GetString(), hoja.Cell(2, 4).GetString(), hoja.Cell(2, 5).GetString(), hoja.Cell(2, 6).GetString(), hoja.Cell(2, 9).GetString()})
        End Using
    End Sub

    <Fact>
    Public Sub J022_AltaDeArticuloYDeFamiliaDeUnaLinea()
        Dim unidad As Integer = Dato("insert into unidad set unidad = 'KG J022', contenedor = 0, status = 1")
        Dim linea As Integer = Dato("insert into linea set linea = 'LINEA J022', status = 1")
        Dim tipo As Integer = Dato("insert into tipoinventario set tipo = 'TIPO J022', status = 1")
        Dim iva As Integer = Dato("insert into iva set iva = 0, status = 1")
        Dim grupo As Integer = Dato("insert into grupoarticulo set nombre = 'GRUPO J022', activo = 1")
        Dim textos = Menu(Ventanas.FormPrincipal.tFormAltaArticulos,
            Sub(f)
                Dim a As FormAltaArticulos = f
                ' Inserting with empty fields gives the required-field text as textos(0). The
                ' second insert confirms with "¿Desea guardar este registro?".
                a.TSInsertar.PerformClick()
                a.txtNombre.Text = "PECHUGA J022" : a.txtClave.Text = "PJ022" : a.txtPuntos.Text = "0" : a.txtPrecioVenta.Text = "0"
                ' The value put in ComboFamilia is the line id. The assertion below expects that
                ' same value in the article's id_linea.
                a.ComboUnidad.SelectedValue = unidad : a.ComboFamilia.SelectedValue = linea : a.ComboTipoArticulo.SelectedValue = 1
                a.ComboTipoInventario.SelectedValue = tipo : a.ComboIVA.SelectedValue = iva : a.comboGrupos.SelectedValue = grupo
                a.TSInsertar.PerformClick()
            End Sub)
        Assert.StartsWith("Este campo es requerido", textos(0))
        Assert.Equal("¿Desea guardar este registro?", textos.Last())
        ' concat_ws joins line, unit and inventory type with spaces, so a single string compares
        ' all three ids.
        Assert.Equal(linea & " " & unidad & " " & tipo, Valor("select concat_ws(' ', id_linea, id_unidad, id_tipoinventario) from articulo where status = 1 and nombre = 'PECHUGA J022'"))
        ' A seeded article loads whole, with its group 1000: the group Alta gives every new article.
        Menu(Ventanas.FormPrincipal.tFormAltaArticulos,
            Sub(f)
                Dim a As FormAltaArticulos = f
                Elegir(Sub() a.btnBuscar.PerformClick(), 217)
                Assert.Equal({"PAN COLCHON", "P", "PIEZA", "GENERAL"}, {a.txtNombre.Text, a.txtIdentificador.Text, a.ComboUnidad.Text, a.comboGrupos.Text})
            End Sub)
        ' An article with no identifier and no group (both null) loads as well.
        Dim ala = Articulo("ALA J022")
        textos = Menu(Ventanas.FormPrincipal.tFormAltaArticulos,
            Sub(f)
                Dim a As FormAltaArticulos = f
                Elegir(Sub() a.btnBuscar.PerformClick(), ala)
                ' The identifier box must show "" for the null identifier, and the load must not
                ' raise the loading-error text checked next.
                Assert.Equal({"ALA J022", "ALA J022", ""}, {a.txtNombre.Text, a.txtClave.Text, a.txtIdentificador.Text})
            End Sub)
        Assert.DoesNotContain("No cargaron correctamente los datos del Articulo.", textos)
        ' The article saved in the first step belongs to the GENERAL group, even though a new
        ' group was chosen in its window.
        Assert.Equal("GENERAL", Valor("select g.nombre from articulo a join grupoarticulo g on g.id_grupoarticulo = a.id_grupoarticulo where a.nombre = 'PECHUGA J022'"))
        textos = Menu(Ventanas.FormPrincipal.tFormAltaFamilia,
            Sub(f)
                Dim fa As FormAltaFamilia = f
                ' The family is saved with the line chosen in ComboLinea, as the stored id_linea
                ' shows.
                fa.txtFamilia.Text = "FAMILIA J022" : fa.ComboLinea.SelectedValue = linea
                fa.TSInsertar.PerformClick()
            End Sub)
        Assert.Equal({"¿Desea guardar el registro?"}, textos)
        Assert.Equal(CStr(linea), Valor("select id_linea from familia where familia = 'FAMILIA J022'"))
    End Sub

    <Fact>
    Public Sub J023_RecetaCambioDeComponenteYRangoDeProduccion()
        Dim combo = Articulo("COMBO J023"), pollo = Articulo("POLLO J023")
        Dato("update articulo set compuesto = 1, venta = 1 where id_articulo = @0", combo)
        Dim textos = Menu(Ventanas.FormPrincipal.tFormAltaCompuestos,
            Sub(f)
                Dim c As FormAltaCompuestos = f
                Elegir(Sub() c.btnBuscarArticulo.PerformClick(), combo)
                Elegir(Sub() c.btnBuscarDetalleCompuesto.PerformClick(), pollo)
                ' Adding the component with no quantity gives "Favor de escribir la cantidad". The
                ' second add, with 0.25, is stored.
                c.btnAgregar.PerformClick()
                c.txtCantidad.Text = "0.25"
                c.btnAgregar.PerformClick()
                c.TSInsertar.PerformClick()
            End Sub)
        Assert.Equal({"Favor de escribir la cantidad", "¿Desea guardar el compuesto?"}, textos)
        Assert.Equal(0.25D, CDec(Valor("select cantidad from compuestodetalle where status = 1 and id_articulocompuesto = @0 and id_articulo = @1", combo, pollo)))
        Dim muslo = Articulo("MUSLO J023")
        textos = Menu(Ventanas.FormPrincipal.tFormActualizarCompuestos,
            Sub(f)
                Dim a As FormActualizarCompuestos = f
                ' Button1 pressed before any component is chosen gives the "SELECCIONE PRIMERO"
                ' text as textos(0). The same button then opens the picker for the replacement.
                a.Button1.PerformClick()
                Elegir(Sub() a.btnBuscar.PerformClick(), pollo)
                Elegir(Sub() a.Button1.PerformClick(), muslo)
                a.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal("SELECCIONE PRIMERO EL ARTÍCULO COMPUESTO QUE SE VA REEMPLAZAR", textos(0))
        Assert.Equal("SE GUARDÓ CORRECTAMENTE LA INFORMACIÓN", textos.Last())
        ' Valor returns one id_articulo, and it is the new component. The chicken line was
        ' switched to the thigh.
        Assert.Equal(CStr(muslo), Valor("select id_articulo from compuestodetalle where status = 1 and id_articulocompuesto = @0", combo))
        Menu(Ventanas.FormPrincipal.tFormArticuloRangoProduccion,
            Sub(f)
                Dim r As FormArticuloRangoProduccion = f
                Elegir(Sub() r.btnBuscarProveedor.PerformClick(), muslo)
                r.txtCantidadSalida.Text = "1" : r.txtRangoSalida.Text = "5"
                r.ComboUnidadSalida.SelectedValue = CInt(Valor("select id_unidad from articulo where id_articulo = @0", muslo))
                r.btnAgregar.PerformClick()
                ' With the default OK answer, the range of 5 is stored in articulorangoproduccion
                ' for the thigh.
                r.TSInsertar.PerformClick()
            End Sub)
        Assert.Equal(5D, CDec(Valor("select rango from articulorangoproduccion where status = 1 and id_articulo = @0", muslo)))
        ' Answering no to the confirmation keeps the ranges listed in the grid, unsaved.
        Dim ala = Articulo("ALA J023"), filas As Integer
        textos = Menu(Ventanas.FormPrincipal.tFormArticuloRangoProduccion,
            Sub(f)
                Dim r As FormArticuloRangoProduccion = f
                Elegir(Sub() r.btnBuscarProveedor.PerformClick(), ala)
                r.txtCantidadSalida.Text = "1" : r.txtRangoSalida.Text = "3"
                r.ComboUnidadSalida.SelectedValue = CInt(Valor("select id_unidad from articulo where id_articulo = @0", ala))
                r.btnAgregar.PerformClick()
                r.TSInsertar.PerformClick()
                ' Counted after the confirmation was answered with Cancel: the added row is still
                ' listed and nothing is written.
                filas = r.DataGridUnidades.Rows.Count
            End Sub, DialogResult.Cancel)
        Assert.Equal({"¿Desea dar de alta los rangos de articulos?"}, textos)
        Assert.Equal(1, filas)
        Assert.Equal("0", CStr(Valor("select count(*) from articulorangoproduccion where id_articulo = @0", ala)))
    End Sub

End Class
