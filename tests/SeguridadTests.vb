''' <summary>
''' Security and shared dialogs (J008, J012): the permissions window opened from its menu item, and the
''' authorisation, reason and summary dialogs opened by their callers.
''' </summary>
Public Class SeguridadTests

    ''' <summary>
    ''' Runs before each test, since xUnit builds a new instance of the class for every test method.
    ''' Each test therefore starts signed in as user 5 with profile 5 at branch 1, and J008 later
    ''' reads the permission row for that same profile 5.
    ''' </summary>
    Public Sub New()
        IDSucursal = 1 : NombreSucursal = "PEDIDO NACIONAL" : Servidor = 1 : IDUsuario = 5 : IDUsuarioSucursal = 1 : IDPerfil = 5
    End Sub

    ''' <summary>Runs the caller's own private routine that opens the dialog.</summary>
    Private Shared Function Llamar(f As Form, rutina As String, ParamArray args() As Object) As Object
        ' Finds the method by name among the non-public instance members of the form's runtime
        ' type and invokes it with args, returning its result boxed. When no method has that name,
        ' GetMethod returns Nothing and the Invoke call throws.
        Return f.GetType().GetMethod(rutina, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, args)
    End Function

    <Fact>
    Public Sub J008_CatalogoVentanaYBotones()
        ' Ticks give the catalogue a new name on each run, so the FindStringExact lookups and the
        ' queries below match only the rows this run saved.
        Dim nombre = "CAT" & Now.Ticks
        Dim textos = Dialogo(Of FormCatalogoVentanaDetalles)(Sub() Ventanas.FormPrincipal.tFormCatalogoVentanaDetalles.PerformClick(),
            Sub(f)
                f.txtCatalogo.Text = nombre : f.rbA.Checked = True
                f.btnAltaCatalogo.PerformClick()
                f.TabControl1.SelectedTab = f.TabPage2
                f.ComboCatalogo.SelectedIndex = f.ComboCatalogo.FindStringExact(nombre)
                f.txtVentana.Text = "VENTANA " & nombre : f.txtFormName.Text = "Form" & nombre
                f.btnAltaVentana.PerformClick()
                f.TabControl1.SelectedTab = f.TabPage3
                f.cmbCatalogos.SelectedIndex = f.cmbCatalogos.FindStringExact(nombre)
                ' Setting SelectedIndex from code does not raise SelectionChangeCommitted, which
                ' only a user's pick raises. The event is raised by hand so the window's handlers
                ' react as they would to a user, and the same is done for ComboVentana.
                Evento(f.cmbCatalogos, "OnSelectionChangeCommitted", EventArgs.Empty)
                f.ComboVentana.SelectedIndex = f.ComboVentana.FindStringExact("Form" & nombre)
                Evento(f.ComboVentana, "OnSelectionChangeCommitted", EventArgs.Empty)
                ' The first two values are the caption and object name that the last assertion
                ' reads back from ventanadetalles.
                f.DataGridBotones.Rows.Add("GUARDAR", "TSGuardar", "ToolStripButton")
                f.btnAltaBotones.PerformClick()
            End Sub)
        Assert.Equal({"¿Desea guardar el catalogo?", "¿Desea guardar la ventana?", "SE GUARDÓ CON ÉXITO.", "¿Desea los botones?"}, textos)
        Dim ventana = Valor("select v.id_ventana from ventana v inner join catalogos c on c.id_catalogos = v.id_catalogo where c.administrativo = 1 and c.nombre = @0 and v.formname = @1", nombre, "Form" & nombre)
        ' The new window must get a permission row with status 1 for profile 5.
        Assert.Equal("1", CStr(Valor("select status from perfildetalle where id_perfil = 5 and id_ventana = @0", ventana)))
        Assert.Equal("TSGuardar", CStr(Valor("select nombreobjeto from ventanadetalles where nombre = 'GUARDAR' and id_ventana = @0", ventana)))
    End Sub

    <Fact>
    Public Sub J012_AutorizacionMotivoYResumen()
        ' A stock adjustment asks for a supervisor: a user without the right is refused, admin is returned and the adjustment window takes input again.
        Dim ajuste As New FormAjusteInventarioArticulos, autorizado As Object = Nothing, usable As Boolean
        EnPrograma(Sub() ajuste.Show())
        ' Autorizar is private, so Llamar reaches it by reflection. The dialog callback first
        ' tries an unknown user, which yields the one refusal text, and then admin.
        Dim textos = Responder(Sub() autorizado = Llamar(ajuste, "Autorizar", "AUTORIZAAJUSTE"), DialogResult.OK,
            Sub(a As FormAutorizacionesSimples)
                a.txtUsuario.Text = "NADIE" : a.btnAceptar.PerformClick()
                a.txtUsuario.Text = "admin" : a.btnAceptar.PerformClick()
            End Sub)
        EnPrograma(Sub() usable = ajuste.Enabled)
        EnPrograma(Sub() ajuste.Dispose())
        Assert.True(usable)
        Assert.Equal({"EL USUARIO QUE INGRESO NO TIENE PERMISOS " & vbNewLine & "PARA LA ACCIÓN QUE QUIERE REALIZAR"}, textos)
        Assert.True(CBool(autorizado))
        Assert.Equal(5, IDUsuarioAjuste)
        ' IDUsuarioAjuste is shared state that keeps the authorising user (5 here) after the test,
        ' so it is put back to 0 for the tests that follow.
        IDUsuarioAjuste = 0
        ' Cancelling payables asks for the reason: a dismissed dialog saves nothing, the reason picked is saved.
        Dato("insert into sucesos_motivos set id_motivo = 93012, id_sucursal = 1, id_tiposuceso = 25, motivo = 'MOTIVO J012', status = 1")
        ' Kept as a lambda so that each call queries again: it is read once between the two
        ' dialogs and once after the window closes.
        Dim sucesos = Function() CInt(Valor("select count(*) from sucesos where forma = 'FormCuentasporPagar' and id_motivo = 93012"))
        Dialogo(Of FormCuentasporPagar)(Sub() Ventanas.FormPrincipal.tFormCuentasporPagar.PerformClick(),
            Sub(c)
                Dialogo(Of FormMotivoSucesos)(Sub() c.TSEliminar.PerformClick(), Sub(m)
                                                                                      m.ComboMotivo.SelectedValue = 93012
                                                                                      m.btnCancelar.PerformClick()
                                                                                  End Sub)
                ' Checked inside the window's work, between the two dialogs, so the dismissed
                ' dialog is shown to have saved nothing before the accepted one runs.
                Assert.Equal(0, sucesos())
                Dialogo(Of FormMotivoSucesos)(Sub() c.TSEliminar.PerformClick(), Sub(m)
                                                                                      Assert.Equal("Motivo de la cancelación de la Cuenta por Pagar", m.lblTitulo.Text)
                                                                                      m.ComboMotivo.SelectedValue = 93012
                                                                                      m.btnAceptar.PerformClick()
                                                                                  End Sub)
            End Sub)
        Assert.Equal(1, sucesos())
        ' A conversion shows its summary, locked until its time passes: refused, the conversion stops; confirmed, it goes on.
        Dim conversion As New FormConversionArticulo, resumen As String = Nothing
        EnPrograma(Sub()
                       conversion.txtIDArticulo.Text = "1" : conversion.txtNombreArticulo.Text = "POLLO J012" : conversion.txtSumaTotal.Text = "4"
                   End Sub)
        ' Each call opens the summary by invoking the private Alta and returns the texts Dialogo
        ' collects. The closure also keeps the summary's label text in resumen for the assertion
        ' below.
        Dim mostrar = Function(aceptar As Boolean) Dialogo(Of formMsgValidar)(Sub() Llamar(conversion, "Alta"),
            Sub(v)
                resumen = v.lblTexto.Text
                Assert.False(v.btnAceptar.Enabled)
                ' One tick raised by hand takes the place of waiting for the lock to run out, so
                ' the chosen button can then be pressed.
                Evento(v.Tiempo, "OnTick", EventArgs.Empty)
                If aceptar Then v.btnAceptar.PerformClick() Else v.btnCancelar.PerformClick()
            End Sub, DialogResult.No)
        Assert.Empty(mostrar(False))
        Assert.Contains("Articulo a convertir: POLLO J012", resumen)
        ' Confirmed, exactly one text follows, the conversion question; refused, none did.
        Assert.StartsWith("¿Deseas dar Conversión al articulo", mostrar(True).Single())
        EnPrograma(Sub() conversion.Dispose())
    End Sub

End Class
