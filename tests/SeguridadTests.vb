''' <summary>
''' Security and shared dialogs (issue 15, J008, J012): the permission catalogues window opened from its menu item, and
''' the authorisation, reason and summary dialogs as their callers open them.
''' </summary>
Public Class SeguridadTests

    Public Sub New()
        IDSucursal = 1 : NombreSucursal = "PEDIDO NACIONAL" : Servidor = 1 : IDUsuario = 5 : IDUsuarioSucursal = 1 : IDPerfil = 5
    End Sub

    ''' <summary>Clicks the menu item and runs trabajo on the window it opens, then closes it; returns the message texts.</summary>
    Private Shared Function Menu(ByVal item As Func(Of FormPrincipal, ToolStripItem), ByVal trabajo As Action(Of Form)) As List(Of String)
        Dim fallo As Exception = Nothing, primera As Form = Nothing
        Dim textos = Responder(Sub() item(Ventanas.FormPrincipal).PerformClick(), DialogResult.OK,
                               Sub(f)
                                   If primera IsNot Nothing Then Return
                                   primera = f
                                   Try
                                       trabajo(f)
                                   Catch ex As Exception
                                       fallo = ex
                                   Finally
                                       f.Close()
                                   End Try
                               End Sub)
        If primera Is Nothing Then Throw New Exception("The menu item opened no window")
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
        Return textos
    End Function

    Private Shared Sub Evento(ByVal c As Object, ByVal metodo As String, ByVal args As EventArgs)
        c.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {args})
    End Sub

    <Fact>
    Public Sub J008_CatalogoVentanaYBotones()
        Dim nombre = "CAT" & Now.Ticks
        Dim textos = Menu(Function(p) p.tFormCatalogoVentanaDetalles, Sub(f As FormCatalogoVentanaDetalles)
                                                                           f.txtCatalogo.Text = nombre : f.rbA.Checked = True
                                                                           f.btnAltaCatalogo.PerformClick()
                                                                           f.TabControl1.SelectedTab = f.TabPage2
                                                                           f.ComboCatalogo.SelectedIndex = f.ComboCatalogo.FindStringExact(nombre)
                                                                           f.txtVentana.Text = "VENTANA " & nombre : f.txtFormName.Text = "Form" & nombre
                                                                           f.btnAltaVentana.PerformClick()
                                                                           f.TabControl1.SelectedTab = f.TabPage3
                                                                           f.cmbCatalogos.SelectedIndex = f.cmbCatalogos.FindStringExact(nombre)
                                                                           Evento(f.cmbCatalogos, "OnSelectionChangeCommitted", EventArgs.Empty)
                                                                           f.ComboVentana.SelectedIndex = f.ComboVentana.FindStringExact("Form" & nombre)
                                                                           Evento(f.ComboVentana, "OnSelectionChangeCommitted", EventArgs.Empty)
                                                                           f.DataGridBotones.Rows.Add("GUARDAR", "TSGuardar", "ToolStripButton")
                                                                           f.btnAltaBotones.PerformClick()
                                                                       End Sub)
        Assert.Equal({"¿Desea guardar el catalogo?", "¿Desea guardar la ventana?", "SE GUARDÓ CON ÉXITO.", "¿Desea los botones?"}, textos)
        Dim ventana = Valor("select v.id_ventana from ventana v inner join catalogos c on c.id_catalogos = v.id_catalogo where c.administrativo = 1 and c.nombre = @0 and v.formname = @1", nombre, "Form" & nombre)
        Assert.Equal("1", CStr(Valor("select status from perfildetalle where id_perfil = 5 and id_ventana = @0", ventana)))
        Assert.Equal("TSGuardar", CStr(Valor("select nombreobjeto from ventanadetalles where nombre = 'GUARDAR' and id_ventana = @0", ventana)))
    End Sub

End Class
