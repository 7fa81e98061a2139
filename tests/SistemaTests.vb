''' <summary>
''' Session, security, system, shared dialogs and the first catalogues (J002-J020): each job opened from
''' its menu item in the main window, filled and saved, with its result read back.
''' </summary>
Public Class SistemaTests

    ''' <summary>
    ''' Runs before each test, because xUnit builds a new instance for each test method. It resets
    ''' the shared session to branch 1, user 5 and profile 5, so changes that J004 and J007 make to
    ''' IDSucursal or IDUsuario do not reach the next test.
    ''' </summary>
    Public Sub New()
        IDSucursal = 1 : NombreSucursal = "PEDIDO NACIONAL" : Servidor = 1 : IDUsuario = 5 : IDUsuarioSucursal = 1 : IDPerfil = 5
    End Sub

    ''' <summary>
    ''' Clicks the menu item of the main window and runs trabajo on the window it opens (the window is closed
    ''' afterwards); the dialogs that window opens go to consulta. Message boxes are answered with respuesta; their
    ''' texts are returned.
    ''' </summary>
    Private Shared Function Menu(ByVal item As Func(Of FormPrincipal, ToolStripItem), ByVal trabajo As Action(Of Form), Optional ByVal respuesta As DialogResult = DialogResult.OK, Optional ByVal consulta As Action(Of Form) = Nothing) As List(Of String)
        ' fallo holds the first exception thrown by trabajo or by any consulta. primera is the
        ' first window Responder hands to the callback, which is the window the menu item opened.
        Dim fallo As Exception = Nothing, primera As Form = Nothing
        ' Each modal dialog is handled once: HashSet.Add returns False for a form already seen, so
        ' the timer's filter skips that form on later ticks.
        Dim vistos As New HashSet(Of Form)
        ' Under Mono a call handed on with BeginInvoke waits for the one running, so the dialogs that the window opens
        ' are answered from a timer of its own.
        Dim hacer = Sub(f As Form, accion As Action(Of Form))
                        Try
                            accion(f)
                        Catch ex As Exception
                            fallo = If(fallo, ex)
                        Finally
                            f.Close()
                        End Try
                    End Sub
        ' The callback receives the windows Responder reports, and its collected message texts are
        ' what Menu returns.
        Dim textos = Responder(Sub() item(Ventanas.FormPrincipal).PerformClick(), respuesta,
                               Sub(f)
                                   ' Only the first window is handled here; the dialogs it opens
                                   ' are picked up by the timer.
                                   If primera IsNot Nothing Then Return
                                   primera = f
                                   ' A modal dialog opened by trabajo runs its own message loop,
                                   ' so this Timer keeps ticking while trabajo waits on it. Using
                                   ' disposes the timer when trabajo returns, which stops the
                                   ' polling.
                                   Using reloj As New Windows.Forms.Timer With {.Interval = 100}
                                       AddHandler reloj.Tick, Sub()
                                                                  ' The filter takes only modal forms that are not the
                                                                  ' menu's own window and not message boxes, which are
                                                                  ' left to Responder's answer; vistos.Add makes each
                                                                  ' form count once.
                                                                  For Each d In Abiertas().Where(Function(v) v IsNot primera AndAlso v.Modal AndAlso v.GetType().Name <> "MessageBoxForm" AndAlso vistos.Add(v))
                                                                      hacer(d, consulta)
                                                                  Next
                                                              End Sub
                                       reloj.Start()
                                       ' trabajo runs synchronously, and hacer closes the window
                                       ' when trabajo ends, whether it succeeded or failed.
                                       hacer(f, trabajo)
                                   End Using
                               End Sub)
        ' A menu item that opened nothing fails the test at once instead of passing with no work
        ' done.
        If primera Is Nothing Then Throw New Exception("The menu item opened no window")
        ' The stored failure is rethrown with the original as InnerException, so an assertion that
        ' failed inside a window still fails the test.
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
        Return textos
    End Function

    ''' <summary>Picks, in a lookup window, the row holding texto, and closes the window with it.</summary>
    Private Shared Sub Elegir(ByVal f As Form, ByVal texto As String)
        Dim grid = Todos(f).OfType(Of DataGridView).First(Function(g) g.Visible)
        ' Takes the first row where any cell's displayed text equals texto exactly. texto must
        ' therefore be unique among the grid's displayed cells.
        Dim fila = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells.Cast(Of DataGridViewCell).Any(Function(c) CStr(c.FormattedValue) = texto))
        ' A hidden cell cannot become the current cell, so the first visible cell of the row is
        ' used to move the grid to that row before it is selected.
        grid.CurrentCell = fila.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        fila.Selected = True
        f.Close()
    End Sub

    ''' <summary>
    ''' Opens the menu item's window and exports its grid with the button boton, naming a new file in the save
    ''' dialog as the user does; returns the texts of the file's cells.
    ''' </summary>
    Friend Shared Function Excel(ByVal item As Func(Of FormPrincipal, ToolStripItem), ByVal boton As Func(Of Form, ToolStripItem)) As String
        ' A new Guid names each file, so each export is read from a file that only this call
        ' wrote.
        Dim ruta = IO.Path.Combine(IO.Path.GetTempPath(), "excel-" & Guid.NewGuid().ToString("N") & ".xlsx")
        ' Mono's save dialog: the file name is typed into its name box and its Save button pressed.
        Menu(item, Sub(f) boton(f).PerformClick(), consulta:=Sub(d)
                                                                 ' owner is a private field of Mono's dialog form
                                                                 ' that holds the FileDialog. Its private
                                                                 ' fileNameComboBox and openSaveButton are then read
                                                                 ' by name from FileDialog.
                                                                 Dim dialogo = d.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d)
                                                                 Dim campo = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialogo)
                                                                 CType(campo("fileNameComboBox"), Control).Text = ruta
                                                                 CType(campo("openSaveButton"), Button).PerformClick()
                                                             End Sub)
        ' Only the first worksheet is read, and its used cells are joined with spaces. Callers
        ' rely on neighbouring cells coming out next to each other, such as a city followed by its
        ' state in J017.
        Using libro As New ClosedXML.Excel.XLWorkbook(ruta)
            Return String.Join(" ", libro.Worksheet(1).CellsUsed().Select(Function(c) c.GetString()))
        End Using
    End Function

    ''' <summary>
    ''' Depth first: each child is followed by all of its descendants before the next child, so
    ''' every nested control is yielded, not only direct children.
    ''' </summary>
    Private Shared Function Todos(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(h) {h}.Concat(Todos(h)))
    End Function

    <Fact>
    Public Sub J002_MenusSegunLosPermisosDelPerfil()
        ' Sets the window-level permission row (id_ventanadetalle null) of FormAltaCiudad for
        ' profile 5 and raises TimerPermisos by hand. It then returns whether that window's menu
        ' item is enabled.
        Dim habilitado = Function(permiso As Integer)
                             Dato("update perfildetalle set status = @0 where id_perfil = 5 and id_ventanadetalle is null and id_ventana = (select id_ventana from ventana where formname = 'FormAltaCiudad')", permiso)
                             Dim activo As Boolean
                             EnPrograma(Sub()
                                            Evento(Ventanas.FormPrincipal.TimerPermisos, "OnTick", EventArgs.Empty)
                                            activo = Ventanas.FormPrincipal.tFormAltaCiudad.Enabled
                                        End Sub)
                             Return activo
                         End Function
        Assert.False(habilitado(0))
        ' The value 1 is applied last so the menu item stays enabled; J017 opens its window
        ' through that same item.
        Assert.True(habilitado(1))
    End Sub

    <Fact>
    Public Sub J002_LosTemporizadoresEnvianSusCorreos()
        ' The call-centre times go by mail to each zone with an address, once a day from HORA_CORREO_TCC on.
        Dim zona = "ZONA " & Now.Ticks
        ' The unique zone name lets this zone's mail be told apart from the mail of other zones by
        ' its subject line.
        Dato("insert into zona set descripcion = @0, correo = 'zona@localhost', status = 1", zona)
        Dim hora = CStr(Valor("select valor from configuracionesauditoria where configuracion = 'HORA_CORREO_TCC'"))
        ' Setting the hour to 00:00 makes any time of day count as past it. The Finally restores
        ' the saved hour even if the tick throws.
        Dato("update configuracionesauditoria set valor = '00:00' where configuracion = 'HORA_CORREO_TCC'")
        Dim correos As List(Of String)
        Try
            correos = Enviados(Sub() EnPrograma(Sub() Evento(Ventanas.FormPrincipal.timerReporteAutomatico, "OnTick", EventArgs.Empty)))
        Finally
            Dato("update configuracionesauditoria set valor = @0 where configuracion = 'HORA_CORREO_TCC'", hora)
        End Try
        ' Single fails if the zone got no mail or more than one. The subject carries the zone name
        ' and today's date as dd/MM/yyyy.
        Dim tiempos = correos.Single(Function(c) c.Contains("REPORTE TIEMPOS DE CALLCENTER " & zona & " FECHA: " & Today.ToString("dd/MM/yyyy")))
        Assert.Contains("Destinatarios: zona@localhost", tiempos)
        Assert.Contains("Subject: Reporte de Tiempos Call Center por Zona.", tiempos)
        ' MySQL returns count(*) as a 64-bit integer, hence 1L. A fechaenvio of today shows the
        ' zone was marked as mailed.
        Assert.Equal(1L, Valor("select count(*) from zona where descripcion = @0 and date(fechaenvio) = curdate()", zona))
        ' The day's incidents go by mail to CORREO INCIDENCIAS from 17:00 on, and are marked sent; no box is shown.
        Dim clave = "SUC" & Now.Ticks
        Dim criterio = Dato("insert into criterios_aceptacion set id_sucursal = 1, color = @0, tipo_informe = 'DIARIO', status = 1", clave)
        Dim suceso = Dato("insert into sucesos set id_sucursal = 2, sistema = 'SISTEMA ADMINISTRATIVO', procedimiento = 'Prueba', id_criterioaceptacion = @0, detalles = @1, id_usuario = 5, id_usuariosucursal = 1", criterio, "DETALLE " & clave)
        ' tarde is taken before the tick, so the expected result follows the clock: before 17:00
        ' the incident is not mailed and enviado stays 0.
        Dim tarde = Now.TimeOfDay >= New TimeSpan(17, 0, 0), textos As List(Of String) = Nothing
        correos = Enviados(Sub() textos = Responder(Sub() Evento(Ventanas.FormPrincipal.TimerCorreoSucesos, "OnTick", EventArgs.Empty)))
        ' Responder gathers message box texts, and none may appear while the timer mails.
        Assert.Empty(textos)
        ' The mail is found by both its recipient and this incident's detail inside a table cell,
        ' since other incidents may go out in the same tick.
        Assert.Equal(tarde, correos.Any(Function(c) c.Contains("Destinatarios: admin@localhost") AndAlso c.Contains(">DETALLE " & clave & "</td>")))
        Assert.Equal(If(tarde, 1, 0), CInt(Valor("select enviado from sucesos where id_suceso = @0", suceso)))
    End Sub

    <Fact>
    Public Sub J003_RecordatorioDeEventosYVerEvento()
        Dim nombre = "EVENTO " & Now.Ticks
        ' A client with surname X and an event for tomorrow; the reminder must show both the
        ' client and the event's information.
        Dim cliente = Dato("insert into cliente set id_sucursal = 1, nombre = @0, apellido = 'X', status = 1", nombre)
        Dim programado = Dato("insert into programacionevento set id_cliente = @0, id_clientesucursal = 1, diaevento = now() + interval 1 day, informacion = @1, status = 1", cliente, "INFO " & nombre)
        Dim visto As String = Nothing
        Responder(Sub()
                      ' Raising timerEvent by hand opens the reminder, which the steps below read
                      ' while it is still shown.
                      Evento(Ventanas.FormPrincipal.timerEvento, "OnTick", EventArgs.Empty)
                      Dim r = Ventanas.FormRecordatorio
                      visto = r.Visible & " " & r.lblCliente.Text & " " & r.lblInformacion.Text
                      r.BtnVer.PerformClick()
                      ' Ver opens the event window, whose id label must show the row inserted
                      ' above.
                      visto &= " " & Ventanas.FormProgramacionEvento.lblIdEvento.Text
                      Ventanas.FormProgramacionEvento.Close()
                      r.Close()
                  End Sub)
        ' For example, with ticks n and event id 42 the expected text is "True EVENTO n X INFO
        ' EVENTO n 42": name and surname joined by a space, then the information.
        Assert.Equal("True " & nombre & " X INFO " & nombre & " " & programado, visto)
    End Sub

    <Fact>
    Public Sub J004_AlertaDeRollosCuatroHorasAntesDelHorario()
        Dim horario = Now.AddHours(4)
        ' The program alerts only for today's slots: from 20:00 on, a slot four hours ahead is tomorrow's.
        If horario.Date <> Today Then Return
        ' The delivery time is cut to the minute so it matches the HH:mm:00 slot written to
        ' HORARIOS VENTA below; the order belongs to branch 17.
        Dim pedido = Dato("insert into pedidoespecial set id_sucursal = 17, fechaentrega = @0, status = 1, surtido = 0, entregado = 0", horario.ToString("yyyy-MM-dd HH:mm:00"))
        Dato("insert into pedidoespecialdetalle set id_pedidoespecial = @0, id_articulo = 598, cantidad = 3, status = 1", pedido)
        ' Both settings are changed only for the tick. The Finally sets the alarm back to '0' and
        ' restores the saved sales hours.
        Dato("update configuracionesauditoria set valor = '1' where configuracion = 'ALARMA PEDIDOS ESPECIALES ROLLO'")
        Dim horarios = CStr(Valor("select valor from configuracionesauditoria where configuracion = 'HORARIOS VENTA'"))
        Dato("update configuracionesauditoria set valor = @0 where configuracion = 'HORARIOS VENTA'", horario.ToString("HH:mm:00"))
        ' IDSucursal is set to the order's branch 17 before the tick; the constructor resets it
        ' for the next test.
        IDSucursal = 17
        Dim alerta As Form = Nothing
        Try
            ' The callback keeps the first window the tick opens and closes it so the call can
            ' return.
            Responder(Sub() Evento(Ventanas.FormPrincipal.TimerAlertaRollos, "OnTick", EventArgs.Empty), ventana:=Sub(f)
                                                                                                                  alerta = f
                                                                                                                  f.Close()
                                                                                                              End Sub)
        Finally
            Dato("update configuracionesauditoria set valor = '0' where configuracion = 'ALARMA PEDIDOS ESPECIALES ROLLO'")
            Dato("update configuracionesauditoria set valor = @0 where configuracion = 'HORARIOS VENTA'", horarios)
        End Try
        Assert.IsType(Of FormAlertaRollos)(alerta)
        Assert.True(DirectCast(alerta, FormAlertaRollos).PreguntarUsuario)
    End Sub

    <Fact>
    Public Sub J005_BajaYAltaDeUnUsuario()
        Dim nombre = "BAJA" & Now.Ticks
        ' Dato returns the new id. Login and name are the same unique text, so a search by name
        ' finds only this user.
        Dim id = Dato("insert into usuario set usuario = @0, id_sucursal = 1, nombre = @0, id_perfil = 5, id_tipousuario = 2, status = 1", nombre)
        ' Searches by name and clicks column 3 of the first row, raising CellClick by hand because
        ' setting CurrentCell does not raise it. The same steps mark the user for both Baja and
        ' Alta.
        Dim marcar = Sub(f As FormBajaUsuarios)
                         f.txtNombre.Text = nombre
                         f.btnBuscar.PerformClick()
                         f.gridUsuarios.CurrentCell = f.gridUsuarios.Rows(0).Cells(3)
                         Evento(f.gridUsuarios, "OnCellClick", New DataGridViewCellEventArgs(3, 0))
                     End Sub
        Dim textos = Menu(Function(p) p.tFormBajaUsuarios, Sub(f As FormBajaUsuarios)
                                                               marcar(f)
                                                               f.TSBaja.PerformClick()
                                                               ' Checked between the two actions: Baja sets status
                                                               ' 0 and prefixes the login with BAJA-.
                                                               Assert.Equal("BAJA-" & nombre, CStr(Valor("select usuario from usuario where status = 0 and id_usuario = @0", id)))
                                                               ' checkBajas makes the search include deactivated
                                                               ' users, so the user just put out can be found
                                                               ' again.
                                                               f.checkBajas.Checked = True
                                                               marcar(f)
                                                               f.TSAlta.PerformClick()
                                                           End Sub)
        ' Both confirmation texts in order; every message box is answered with Menu's default OK.
        Assert.Equal({"Se dieron de baja correctamente los usuarios seleccionados", "Se dieron de alta correctamente los usuarios seleccionados"}, textos)
        Assert.Equal("1", CStr(Valor("select status from usuario where id_usuario = @0", id)))
        ' The reactivated user signs in with the login it had, without the BAJA- prefix.
        Assert.Equal(nombre, CStr(Valor("select usuario from usuario where id_usuario = @0", id)))
        ' A new user given branch 2 at Alta and branch 5 at Modificación signs in at both.
        Dim usuario = "ALTA" & Now.Ticks
        ' Finds the row whose second column equals the branch id (First throws if there is none),
        ' moves the current cell to APLICA and ticks it.
        Dim aplicar = Sub(f As FormAltaUsuarios, sucursal As Integer)
                          Dim r = f.DataGridSucursal.Rows.Cast(Of DataGridViewRow).First(Function(g) CInt(g.Cells(1).Value) = sucursal)
                          f.DataGridSucursal.CurrentCell = r.Cells("APLICA")
                          r.Cells("APLICA").Value = True
                      End Sub
        Menu(Function(p) p.tFormAltaUsuarios, Sub(f As FormAltaUsuarios)
                                                  Assert.True(f.TSHuella.Enabled, "fingerprint enrolment is granted to profile 5")
                                                  f.txtNombre.Text = usuario : f.txtApellido.Text = "X" : f.txtUsuario.Text = usuario
                                                  f.txtPassword.Text = "clave" : f.txtConfirmar.Text = "clave"
                                                  f.ComboPerfil.SelectedValue = 5 : f.ComboTipoUsuario.SelectedValue = 1
                                                  aplicar(f, 2)
                                                  f.TSInsertar.PerformClick()
                                                  ' After the insert, the new id is looked up and
                                                  ' Enter is raised in txtID, which loads the saved
                                                  ' user so TSGuardar modifies it instead of inserting
                                                  ' another.
                                                  f.txtID.Text = CStr(Valor("select id_usuario from usuario where usuario = @0", usuario)) : f.lblIDUsuarioSucursal.Text = "1"
                                                  Evento(f.txtID, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                                  aplicar(f, 5)
                                                  f.TSGuardar.PerformClick()
                                              End Sub)
        ' group_concat ordered by branch gives "2,5" only if both branch rows are active and the
        ' password is stored as md5 of the typed text.
        Assert.Equal("2,5", CStr(Valor("select group_concat(i.id_sucursal order by i.id_sucursal) from usuario us, usuariosucursal i where us.id_usuario = i.id_usuario and us.status = 1 and i.status = 1 and us.usuario = @0 and us.password = md5('clave')", usuario)))
    End Sub

    <Fact>
    Public Sub J006_PerfilConSusPermisos()
        Dim nombre = "PERFIL " & Now.Ticks
        Dim filas As Integer
        Menu(Function(p) p.tFormAltaPerfiles, Sub(f As FormAltaPerfiles)
                                                  f.txtNombre.Text = nombre : f.txtDetalles.Text = "PRUEBA"
                                                  f.comboTipoUsuario.SelectedValue = 1
                                                  ' The first permission grid that has rows gets its
                                                  ' first row ticked, so at least one permission is
                                                  ' granted.
                                                  Dim grid = Todos(f.TabPermisos).OfType(Of DataGridView).First(Function(g) g.Rows.Count > 0)
                                                  grid.Rows(0).Cells(0).Value = True
                                                  ' Total rows over every permission grid; the
                                                  ' assertion expects one perfildetalle row for each
                                                  ' listed row, granted or not.
                                                  filas = Todos(f.TabPermisos).OfType(Of DataGridView).Sum(Function(g) g.Rows.Count)
                                                  f.TSInsertar.PerformClick()
                                                  ' btnBuscar opens the lookup, where consulta picks
                                                  ' the profile just inserted by its name; TSGuardar
                                                  ' then saves it again.
                                                  f.btnBuscar.PerformClick()
                                                  f.TSGuardar.PerformClick()
                                              End Sub, consulta:=Sub(c) Elegir(c, nombre))
        Dim perfil = Valor("select id_perfil from perfil where id_tipousuario = 1 and perfil = @0", nombre)
        Assert.Equal(CStr(filas), CStr(Valor("select count(*) from perfildetalle where id_perfil = @0", perfil)))
        ' A status sum other than 0 shows that the ticked row was saved as granted.
        Assert.NotEqual("0", CStr(Valor("select sum(status) from perfildetalle where id_perfil = @0", perfil)))
    End Sub

    <Fact>
    Public Sub J006_OtroPerfilBuscadoNoConservaLosPermisosDelAnterior()
        ' consulta reads buscado when the lookup opens, so it is set right before each btnBuscar
        ' click to pick A and then B.
        Dim nombre = "PERFIL " & Now.Ticks, buscado = ""
        Dim a = Dato("insert into perfil set perfil = @0, id_tipousuario = 1, status = 1", nombre & " A")
        Dato("insert into perfil set perfil = @0, id_tipousuario = 1, status = 1", nombre & " B")
        Dim marcadas As New List(Of Boolean)
        Menu(Function(p) p.tFormAltaPerfiles, Sub(f As FormAltaPerfiles)
                                                  ' Profile A grants the first window of a tab; profile B has no row for it.
                                                  Dim grid = Todos(f.TabPermisos).OfType(Of DataGridView).First(Function(g) g.Rows.Count > 0)
                                                  ' The row is inserted while the window is open,
                                                  ' taking the window id from cell 1 of that first
                                                  ' row, so only profile A grants that window.
                                                  Dato("insert into perfildetalle set id_perfil = @0, id_ventana = @1, status = 1", a, grid.Rows(0).Cells(1).Value)
                                                  buscado = nombre & " A" : f.btnBuscar.PerformClick()
                                                  marcadas.Add(CBool(grid.Rows(0).Cells(0).Value))
                                                  buscado = nombre & " B" : f.btnBuscar.PerformClick()
                                                  marcadas.Add(CBool(grid.Rows(0).Cells(0).Value))
                                              End Sub, consulta:=Sub(c) Elegir(c, buscado))
        ' A must show the tick and B must not, which shows the second search clears the first
        ' search's marks.
        Assert.Equal({True, False}, marcadas)
    End Sub

    <Fact>
    Public Sub J007_MiContrasenaYContrasenaTemporal()
        Dim usuario = "U" & Now.Ticks
        Dim id = Dato("insert into usuario set usuario = @0, id_sucursal = 1, password = md5('vieja'), nombre = 'PRUEBA', apellido = 'TEMPORAL', id_perfil = 5, status = 1", usuario)
        ' IDUsuario is switched to the new user, whose password FormMiUsuario then changes; the
        ' constructor resets it for the next test.
        IDUsuario = CInt(id)
        Dim textos = Menu(Function(p) p.tFormMiUsuario, Sub(f As FormMiUsuario)
                                                            ' The first save has a confirmation that differs
                                                            ' from the new password and gives the mismatch text;
                                                            ' the second save matches and succeeds.
                                                            f.txtContraActual.Text = "vieja" : f.txtContraNueva.Text = "nueva" : f.txtContraConfirmar.Text = "otra"
                                                            f.TSGuardar.PerformClick()
                                                            f.txtContraConfirmar.Text = "nueva"
                                                            f.TSGuardar.PerformClick()
                                                        End Sub, DialogResult.Yes)
        Assert.Equal("Las contraseñas no coinciden.", textos.First())
        Assert.Equal("Se actualizó correctamente.", textos.Last())
        ' The new password must be stored as md5 of "nueva".
        Assert.Equal("1", CStr(Valor("select count(*) from usuario where password = md5('nueva') and id_usuario = @0", id)))
        ' Empty new and confirmation boxes leave the password as it is.
        textos = Menu(Function(p) p.tFormMiUsuario, Sub(f As FormMiUsuario)
                                                        f.txtContraActual.Text = "nueva"
                                                        f.TSGuardar.PerformClick()
                                                    End Sub, DialogResult.Yes)
        Assert.Equal({"Favor de poner su contraseña nueva."}, textos)
        ' The password is still md5 of "nueva" after the empty attempt.
        Assert.Equal("1", CStr(Valor("select count(*) from usuario where password = md5('nueva') and id_usuario = @0", id)))
        Dim temporal As String = Nothing
        Menu(Function(p) p.tFormClaveTemporal, Sub(f As FormClaveTemporal)
                                                   ' btnBusquedaArticulo opens the user lookup, where
                                                   ' consulta picks the test user by login; the user's
                                                   ' name then fills txtNombre.
                                                   f.btnBusquedaArticulo.PerformClick()
                                                   Assert.Equal("PRUEBA", f.txtNombre.Text)
                                                   f.btnGenerar.PerformClick()
                                                   temporal = f.txtContraTemp.Text
                                                   f.TSGuardar.PerformClick()
                                               End Sub, consulta:=Sub(c) Elegir(c, usuario))
        ' The generated temporary password has 9 characters and is stored as plain text in
        ' temporal, with activotemporal set to 1.
        Assert.Equal(9, temporal.Length)
        Assert.Equal(temporal, CStr(Valor("select temporal from usuario where activotemporal = 1 and id_usuario = @0", id)))
    End Sub

    <Fact>
    Public Sub J009_PanelDeSincronizacion()
        ' Branch 2 synced just now and branch 5 seven minutes ago, so the panel must tell them
        ' apart.
        Dato("insert into sync set id_sucursal = 2, fechaactualiza = now()")
        Dato("insert into sync set id_sucursal = 5, fechaactualiza = now() - interval 7 minute")
        Dim estados As New Dictionary(Of String, String)
        Menu(Function(p) p.tFormAdministracionSync, Sub(f As FormAdministracionSync)
                                                        ' The grid fills after the window opens, so messages
                                                        ' are pumped with DoEvents until a row appears,
                                                        ' giving up after 10 seconds.
                                                        Dim hasta = Now.AddSeconds(10)
                                                        While f.DataGridAdministracion.Rows.Count = 0 AndAlso Now < hasta
                                                            System.Windows.Forms.Application.DoEvents()
                                                        End While
                                                        For Each r As DataGridViewRow In f.DataGridAdministracion.Rows
                                                            ' Keyed by branch name, so if a branch appears
                                                            ' twice, its last status wins.
                                                            estados(CStr(r.Cells("SUCURSAL").Value)) = CStr(r.Cells("ESTATUS").Value)
                                                        Next
                                                        f.TSSalir.PerformClick()
                                                    End Sub)
        Assert.Equal("ACTIVO", estados("SUCURSAL 2"))
        Assert.Equal("INACTIVO", estados("SUCURSAL 5"))
    End Sub

    <Fact>
    Public Sub J010_CriterioSucesoYMotivo()
        ' A unique colour names the criterion and is reused as the event key and in the reason
        ' text, so every query below matches this run only.
        Dim color = "COLOR " & Now.Ticks
        Menu(Function(p) p.tForm_CriteriosAceptacion, Sub(f As Form_CriteriosAceptacion)
                                                           f.btnNuevo.PerformClick()
                                                           f.txtColor.Text = color
                                                           ' The report type is set through the combo's Text.
                                                           f.ComboTipoInforme.Text = "DIARIO"
                                                           f.TSInsertar.PerformClick()
                                                       End Sub)
        ' The criterion's id is read back so the event window's combo can select it.
        Dim criterio = Valor("select id_criterioaceptacion from criterios_aceptacion where color = @0 and tipo_informe = 'DIARIO'", color)
        Dim textos = Menu(Function(p) p.tForm_CatalogoSucesos, Sub(f As Form_CatalogoSucesos)
                                                                   ' The key is entered with Enter before each save.
                                                                   ' The first save has no event text and is refused
                                                                   ' with the first message; the second save is
                                                                   ' complete and succeeds.
                                                                   f.txtID.Text = color
                                                                   Teclear(f.txtID, ChrW(Keys.Enter))
                                                                   f.ComboCriterio.SelectedValue = CInt(criterio)
                                                                   ' Index 0 of ComboSistema must be the administrative
                                                                   ' system, because the query below looks for that
                                                                   ' system.
                                                                   f.ComboSistema.SelectedIndex = 0
                                                                   f.TSInsertar.PerformClick()
                                                                   f.txtID.Text = color
                                                                   Teclear(f.txtID, ChrW(Keys.Enter))
                                                                   f.txtSuceso.Text = "SUCESO " & color
                                                                   f.ComboCriterio.SelectedValue = CInt(criterio)
                                                                   f.ComboSistema.SelectedIndex = 0
                                                                   f.TSInsertar.PerformClick()
                                                               End Sub)
        Assert.Equal({"Es necesario capturar el SUCESO", "Información guardada con éxito"}, textos)
        ' The saved event is found by its key, its criterion and the administrative system.
        Dim suceso = Valor("select id_tiposuceso from tipo_suceso where clave = @0 and id_criterioaceptacion = @1 and sistema = 'SISTEMA ADMINISTRATIVO'", color, criterio)
        Menu(Function(p) p.tForm_CatalogoMotivos, Sub(f As Form_CatalogoMotivos)
                                                      f.btnNuevo.PerformClick()
                                                      ' The reason is tied to that event type, which the
                                                      ' last assertion checks.
                                                      f.ComboSuceso.SelectedValue = CInt(suceso)
                                                      f.txtMotivo.Text = "MOTIVO " & color
                                                      f.TSInsertar.PerformClick()
                                                  End Sub)
        Assert.Equal(CStr(suceso), CStr(Valor("select id_tiposuceso from sucesos_motivos where motivo = @0", "MOTIVO " & color)))
    End Sub

    <Fact>
    Public Sub J010_SucesoBuscadoSeGuardaYSeDaDeBajaConSuSistemaYSuCriterio()
        Dim clave = "SUC" & Now.Ticks
        ' The criterion and the point-of-sale event share the key clave.
        Dim criterio = Dato("insert into criterios_aceptacion set id_sucursal = 1, color = @0, tipo_informe = 'DIARIO', status = 1", clave)
        Dato("insert into tipo_suceso set clave = @0, id_criterioaceptacion = @1, descripcion = 'TIPO J010', sistema = 'SISTEMA PUNTO DE VENTA', status = 1", clave, criterio)
        ' An event of the administrative system is added first; then the point-of-sale event is looked up, renamed and
        ' saved, and looked up again and deactivated.
        Dim textos = Menu(Function(p) p.tForm_CatalogoSucesos, Sub(f As Form_CatalogoSucesos)
                                                                   ' "N" & clave keeps the new event's key apart from
                                                                   ' clave. Because Elegir matches a cell's exact text,
                                                                   ' both lookups below pick the point-of-sale event
                                                                   ' keyed clave.
                                                                   f.txtID.Text = "N" & clave
                                                                   Teclear(f.txtID, ChrW(Keys.Enter))
                                                                   f.txtSuceso.Text = "NUEVO " & clave
                                                                   f.ComboCriterio.SelectedValue = CInt(criterio)
                                                                   f.ComboSistema.SelectedIndex = 0
                                                                   f.TSInsertar.PerformClick()
                                                                   ' The lookup picks the event keyed clave, and it is
                                                                   ' renamed and saved.
                                                                   f.btnBuscar.PerformClick()
                                                                   f.txtSuceso.Text = "RENOMBRADO " & clave
                                                                   f.TSInsertar.PerformClick()
                                                                   f.btnBuscar.PerformClick()
                                                                   f.TSEliminar.PerformClick()
                                                               End Sub, consulta:=Sub(c) Elegir(c, clave))
        ' Three saves report success: the new event, the rename and the deactivation.
        Assert.Equal({"Información guardada con éxito", "Información guardada con éxito", "Información guardada con éxito"}, textos)
        ' The renamed event keeps its point-of-sale system and its criterion, and status 0 shows
        ' it was deactivated.
        Assert.Equal("RENOMBRADO " & clave & "|SISTEMA PUNTO DE VENTA|" & criterio & "|0", CStr(Valor("select concat_ws('|', descripcion, sistema, id_criterioaceptacion, status) from tipo_suceso where clave = @0", clave)))
    End Sub

    <Fact>
    Public Sub J011_ReporteDeSucesosPorTipo()
        Dim clave = "SUC" & Now.Ticks
        ' A criterion, an event type and a reason, chained by the ids Dato returns.
        Dim criterio = Dato("insert into criterios_aceptacion set id_sucursal = 1, color = @0, tipo_informe = 'DIARIO', status = 1", clave)
        Dim tipo = Dato("insert into tipo_suceso set clave = @0, id_criterioaceptacion = @1, descripcion = @2, sistema = 'SISTEMA ADMINISTRATIVO', status = 1", clave, criterio, "TIPO " & clave)
        Dim motivo = Dato("insert into sucesos_motivos set id_sucursal = 1, id_tiposuceso = @0, motivo = @1, status = 1", tipo, "MOTIVO " & clave)
        ' GuardarSuceso records one incident at branch 2 for user 5 with that criterion and
        ' reason.
        EnPrograma(Sub() Call New ClassConexion().GuardarSuceso(2, "SISTEMA ADMINISTRATIVO", "FormPrueba", "Prueba", CInt(criterio), CInt(motivo), "DETALLE " & clave, 5, 1))
        Dim filas As New List(Of String), textos As List(Of String) = Nothing
        ' Enviados captures the mails sent while the report is generated and mailed.
        Dim correos = Enviados(Sub() textos = Menu(Function(p) p.tFormReporteSucesos, Sub(f As FormReporteSucesos)
                                                                                       ' The combo is selected with the event type's id.
                                                                                       f.ComboMotivo.SelectedValue = CInt(tipo)
                                                                                       f.TSGenerar.PerformClick()
                                                                                       For Each r As DataGridViewRow In f.dgvSucesos.Rows
                                                                                           ' Only the first six cells of each row are joined
                                                                                           ' with "|" to compare with the expected line.
                                                                                           filas.Add(String.Join("|", r.Cells.Cast(Of DataGridViewCell).Take(6).Select(Function(c) CStr(c.Value))))
                                                                                       Next
                                                                                       f.TSCorreo.PerformClick()
                                                                                   End Sub))
        ' One row: branch, system, type description, user name, reason and detail.
        Assert.Equal({"SUCURSAL 2|SISTEMA ADMINISTRATIVO|TIPO " & clave & "|ADMINISTRADOR|MOTIVO " & clave & "|DETALLE " & clave}, filas)
        ' The list goes by mail to the address of CORREO INCIDENCIAS.
        Assert.Equal({"CORREO ENVIADO"}, textos)
        Dim lista = correos.Single(Function(c) c.Contains("Subject: INFORMACION DE SUCESOS"))
        Assert.Contains("Destinatarios: admin@localhost", lista)
        ' The detail appears in a centred table cell of the mail's HTML body.
        Assert.Contains("<td align='center' style='padding: 5px;'>DETALLE " & clave & "</td>", lista)
    End Sub

    <Fact>
    Public Sub J013_ConsultaEligeUnRegistro()
        Dim nombre = "CONSULTA " & Now.Ticks, elegido As String = Nothing
        ' The purchase type is inserted with status 1, and the window must label its delete button
        ' Desactivar.
        Dim id = Dato("insert into tipocompra set tipo = @0, status = 1, fechaalta = now()", nombre)
        Menu(Function(p) p.tFormAltaTipoCompra, Sub(f As FormAltaTipoCompra)
                                                    ' btnBuscar opens FormConsultaSucursal, and consulta
                                                    ' types the name into its filter box before Elegir
                                                    ' picks the row.
                                                    f.btnBuscar.PerformClick()
                                                    elegido = f.txtID.Text & " " & f.txtCompra.Text & " " & f.TSEliminar.Text
                                                End Sub, consulta:=Sub(c As FormConsultaSucursal)
                                                                       c.txtBuscar.Text = nombre
                                                                       Elegir(c, nombre)
                                                                   End Sub)
        ' For example, id 42 gives "42 CONSULTA n Desactivar".
        Assert.Equal(id & " " & nombre & " Desactivar", elegido)
    End Sub

    <Fact>
    Public Sub J014_VistaPreviaDelReporteDeOtraVentana()
        Dim nombre = "PROVEEDOR " & Now.Ticks
        ' City, postal code, neighbourhood and supplier are chained by the ids Dato returns.
        Dim ciudad = Dato("insert into ciudad set ciudad = @0, id_estado = 1, status = 1", "CIUDAD " & nombre)
        Dim cp = Dato("insert into cp set cp = '54321', id_ciudad = @0, status = 1", ciudad)
        Dim colonia = Dato("insert into colonia set nombre = @0, id_cp = @1, id_sucursal = 1, status = 1", "COLONIA " & nombre, cp)
        Dato("insert into proveedor set nombre = @0, razonsocial = 'RAZON', rfc = 'RFC', calle = 'CALLE', numeroext = '1', colonia = @1, id_ciudad = @2, cp = @3, status = 1", nombre, colonia, ciudad, cp)
        Dim texto As String = Nothing
        Menu(Function(p) p.tFormReporteProveedores, Sub(f As FormProveedoresReporte)
                                                        f.txtBuscar.Text = nombre
                                                        f.TSImprimir.PerformClick()
                                                    End Sub, consulta:=Sub(r As FormReporte) texto = r.CrystalReportViewer1.Text)
        Assert.Contains(nombre, texto)
        Assert.Contains("FILTRADO", texto)
    End Sub

    <Fact>
    Public Sub J016_DatosDeFacturacionDeSucursal()
        ' Ticks Mod 10^10 keeps at most ten digits, so the RFC is "RFC" followed by up to ten
        ' digits.
        Dim rfc = "RFC" & Now.Ticks Mod 10000000000
        Dim ciudad = Dato("insert into ciudad set ciudad = @0, id_estado = 1, status = 1", "CIUDAD " & rfc)
        Dim textos = Menu(Function(p) p.tFormAltaSucursalFactura, Sub(f As FormAltaSucursalFactura)
                                                                      f.txtRFC.Text = rfc : f.txtRazon.Text = "RAZON " & rfc : f.txtCalle.Text = "CALLE"
                                                                      f.txtNumExt.Text = "10" : f.txtColonia.Text = "CENTRO" : f.txtCP.Text = "12345"
                                                                      f.ComboCiudad.SelectedValue = CInt(ciudad)
                                                                      ' The first insert has no branch ticked and is
                                                                      ' refused; the second follows ticking branch 2.
                                                                      f.TSInsertar.PerformClick()
                                                                      ' Items are DataRowViews, and FindIndex locates
                                                                      ' branch 2 by id_sucursal. FindIndex returns -1 when
                                                                      ' the branch is absent, and SetItemChecked rejects
                                                                      ' that index.
                                                                      f.chekedListSucursales.SetItemChecked(f.chekedListSucursales.Items.Cast(Of DataRowView).ToList().FindIndex(Function(r) CInt(r("id_sucursal")) = 2), True)
                                                                      f.TSInsertar.PerformClick()
                                                                  End Sub)
        Assert.Equal("Favor de elegir al menos una sucursal", textos.First())
        Dim id = Valor("select id_sucursalfactura from sucursalfactura where rfc = @0 and cp = '12345' and id_ciudad = @1", rfc, ciudad)
        ' Only branch 2 is linked, and active.
        Assert.Equal("2", CStr(Valor("select group_concat(id_sucursal) from sucursalfacturadetalle where status = 1 and id_sucursalfactura = @0", id)))
        ' The export from the same window must include the new business name.
        Assert.Contains("RAZON " & rfc, Excel(Function(p) p.tFormAltaSucursalFactura, Function(f As FormAltaSucursalFactura) f.TSExcel))
    End Sub

    <Fact>
    Public Sub J017_CiudadYCodigoPostal()
        ' The postal code is Ticks Mod 100000, up to five digits.
        Dim ciudad = "CIUDAD " & Now.Ticks, cp = CStr(Now.Ticks Mod 100000)
        ' Estado 14 must show as JALISCO in the combo.
        Dim estado = 14
        Menu(Function(p) p.tFormAltaCiudad, Sub(f As FormAltaCiudad)
                                    f.txtCiudad.Text = ciudad
                                    f.comboEstado.SelectedValue = estado
                                    Assert.Equal("JALISCO", f.comboEstado.Text)
                                    f.TSInsertar.PerformClick()
                                End Sub)
        Dim idCiudad = Valor("select id_ciudad from ciudad where ciudad = @0 and id_estado = @1", ciudad, estado)
        ' NotNull shows the city was saved under that state.
        Assert.NotNull(idCiudad)
        Dim sucursal As String = Nothing
        Menu(Function(p) p.tFormAltaCP, Sub(f As FormAltaCP)
                                f.txtCP.Text = cp
                                f.comboCiudad.SelectedValue = CInt(idCiudad)
                                f.comboSucursal.SelectedValue = 5
                                f.TSInsertar.PerformClick()
                                ' Looked up, the code shows its branch.
                                f.btnBuscar.PerformClick()
                                sucursal = f.comboSucursal.Text
                            End Sub, consulta:=Sub(c) Elegir(c, cp))
        ' The code must be stored with the new city and branch 5.
        Assert.Equal(CStr(idCiudad) & " 5", CStr(Valor("select concat(id_ciudad, ' ', id_sucursal) from cp where cp = @0", cp)))
        Assert.Equal("SUCURSAL 5", sucursal)
        ' Neighbouring cells join with spaces, so a city row reads as its name followed by its
        ' state.
        Assert.Contains(ciudad & " JALISCO ", Excel(Function(p) p.tFormAltaCiudad, Function(f As FormAltaCiudad) f.TSExcel))
        ' Spaces around the code keep it from matching inside a longer number.
        Assert.Contains(" " & cp & " ", Excel(Function(p) p.tFormAltaCP, Function(f As FormAltaCP) f.TSExcel))
        ' Two branches registered a code under the same folio: a double click loads the row clicked.
        Dato("insert into cp (id_cp,id_sucursal,id_sucursalalta,cp,id_ciudad,status) values (9017,1,1,'45017',1,1),(9017,2,2,'46017',1,1)")
        Dim cargado As String = Nothing
        Menu(Function(p) p.tFormAltaCP, Sub(f As FormAltaCP)
                                ' The row holding branch 2's code, found through the CP column.
                                Dim fila = f.DataGridCP.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("CP").Value) = "46017")
                                f.DataGridCP.CurrentCell = fila.Cells(0)
                                ' CellDoubleClick is raised for that row's index. The loaded code
                                ' must be 46017, not the other branch's 45017 under the same
                                ' folio.
                                Evento(f.DataGridCP, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, fila.Index))
                                cargado = f.txtCP.Text
                            End Sub)
        Assert.Equal("46017", cargado)
    End Sub

    <Fact>
    Public Sub J018_ColoniaRepartidaPorLasSucursales()
        Dim nombre = "COLONIA " & Now.Ticks, cp = CStr(Now.Ticks Mod 100000)
        ' The postal code belongs to branch 1.
        Dato("insert into cp set cp = @0, id_ciudad = 1, id_sucursal = 1, id_sucursalalta = 1, status = 1", cp)
        Menu(Function(p) p.tFormAltaColonias, Sub(f As FormAltaColonias)
                                                  f.txtColonia.Text = nombre : f.txtCosto.Text = "15"
                                                  f.comboCP.Text = cp
                                                  ' Setting Text does not raise
                                                  ' SelectionChangeCommitted, so the event is raised
                                                  ' by hand.
                                                  Evento(f.comboCP, "OnSelectionChangeCommitted", EventArgs.Empty)
                                                  ' With CheckTodas ticked, the last assertion expects
                                                  ' the neighbourhood at every active selling branch.
                                                  f.CheckTodas.Checked = True
                                                  f.TSInsertar.PerformClick()
                                              End Sub)
        ' Found by name, shipping cost 15 and postal-code branch 1.
        Dim colonia = Valor("select id_colonia from colonia where nombre = @0 and costoenvio = 15 and id_cpsucursal = 1", nombre)
        Assert.NotNull(colonia)
        ' One active coloniaporsucursal row per active selling branch; the two counts are compared
        ' as the objects Valor returns.
        Assert.Equal(Valor("select count(*) from sucursal where venta = 1 and status = 1"), Valor("select count(*) from coloniaporsucursal where status = 1 and id_colonia = @0", colonia))
    End Sub

    <Fact>
    Public Sub J015_SucursalConColoniaYSusAjustesDeInventario()
        Dim nombre = "SUC " & Now.Ticks
        Dim ciudad = Dato("insert into ciudad set ciudad = @0, id_estado = 1, status = 1", "CIUDAD " & nombre)
        Dim cp = Dato("insert into cp set cp = @0, id_ciudad = @1, id_sucursalalta = 1, status = 1", CStr(Now.Ticks Mod 100000), ciudad)
        Dim colonia = Dato("insert into colonia set nombre = @0, id_cp = @1, id_cpsucursal = 1, id_sucursal = 1, status = 1", "COLONIA " & nombre, cp)
        ' MyApplication log rows are counted first, so only errors raised during this test change
        ' the total.
        Dim errores = Valor("select count(*) from log where forma = 'MyApplication'")
        Dim buscado = "COLONIA " & nombre
        EnPrograma(ReportesVentasTests.EnMexico(Sub() Menu(Function(p) p.tFormAltaSucursales, Sub(f As FormAltaSucursales)
                                                    f.comboCiudad.SelectedValue = CInt(ciudad)
                                                    ' The branches found by name show in a list under the box; Escape closes it.
                                                    f.txtNombre.Text = nombre
                                                    ' OnKeyDown is protected on Control, so it is
                                                    ' invoked by reflection.
                                                    GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtNombre, {New KeyEventArgs(Keys.Escape)})
                                                    ' The neighbourhood's id makes the branch key
                                                    ' unique.
                                                    f.txtClave.Text = "S" & colonia : f.txtCalle.Text = "CALLE" : f.txtNumero.Text = "1"
                                                    f.txtTelefono.Text = "555" : f.txtIP.Text = "127.0.0.1"
                                                    ' buscado still holds the neighbourhood name, so
                                                    ' this lookup picks the new neighbourhood.
                                                    f.btnBuscarColonia.PerformClick()
                                                    ' Unticked, the branch must be saved with venta = 0,
                                                    ' as the query below requires.
                                                    f.CheckSucursalVenta.Checked = False
                                                    f.TSInsertar.PerformClick()
                                                    ' Reopened through the branch lookup and modified.
                                                    buscado = nombre : f.btnBuscarSucursal.PerformClick()
                                                    f.txtCalle.Text = "CALLE 2" : f.TSGuardar.PerformClick()
                                                End Sub, consulta:=Sub(c) Elegir(c, buscado))))
        Assert.Equal(CStr(colonia), CStr(Valor("select id_colonia from sucursal where nombre = @0 and ip = '127.0.0.1' and venta = 0 and calle = 'CALLE 2'", nombre)))
        ' Three configuration rows whose name ends in a space and the branch name must exist for
        ' the new branch.
        Assert.Equal("3", CStr(Valor("select count(*) from configuracionesauditoria where configuracion like @0", "% " & nombre)))
        ' Its search lists paint without an error on the window thread (which the program logs).
        Assert.Equal(errores, Valor("select count(*) from log where forma = 'MyApplication'"))
    End Sub

    <Fact>
    Public Sub J019_ClientesPasanALaColoniaCorregida()
        Dim nombre = "COL" & Now.Ticks
        Dim ciudad = Dato("insert into ciudad set ciudad = @0, id_estado = 1, status = 1", "CIUDAD " & nombre)
        Dim cp = Dato("insert into cp set cp = @0, id_ciudad = @1, id_sucursal = 1, id_sucursalalta = 1, status = 1", CStr(Now.Ticks Mod 100000), ciudad)
        Dim vieja = Dato("insert into colonia set nombre = @0, id_cp = @1, id_cpsucursal = 1, id_sucursal = 1, status = 1", "VIEJA " & nombre, cp)
        Dim nueva = Dato("insert into colonia set nombre = @0, id_cp = @1, id_cpsucursal = 1, id_sucursal = 1, status = 1", "NUEVA " & nombre, cp)
        Dim telefono = Dato("insert into telefono set id_sucursal = 1, telefono = @0", CStr(Now.Ticks Mod 10000000))
        Dim cliente = Dato("insert into cliente set id_sucursal = 1, nombre = @0, id_colonia = @1, id_coloniasucursal = 1, id_telefono = @2, id_telefonosucursal = 1, status = 1", "CLIENTE " & nombre, vieja, telefono)
        Dim total As String = Nothing
        ' The old neighbourhood is typed into its box and picked with Enter in the list that comes up under it;
        ' the new one is picked through its look-up button.
        Dim elegirColonia = Sub(caja As TextBox, lista As DataGridView, colonia As String)
                                caja.Text = colonia.ToLower()
                                lista.CurrentCell = lista.Rows(0).Cells(2)
                                Evento(lista, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                            End Sub
        Menu(Function(p) p.tFormColoniasActualizacion, Sub(f As FormColoniasActualizacion)
                                                           elegirColonia(f.txtColoniaActual, f.gridColonia, "VIEJA " & nombre)
                                                           ' lbTotal must count the one client inserted in the
                                                           ' old neighbourhood.
                                                           total = f.lbTotal.Text
                                                           ' The look-up button opens the lookup, where
                                                           ' consulta picks the new neighbourhood; TSActualizar
                                                           ' then moves the clients.
                                                           f.btnColoniaNueva.PerformClick()
                                                           f.TSActualizar.PerformClick()
                                                       End Sub, consulta:=Sub(c) Elegir(c, "NUEVA " & nombre))
        Assert.Equal("1", total)
        Assert.Equal(CStr(nueva), CStr(Valor("select id_colonia from cliente where id_cliente = @0", cliente)))
        ' Status 0 shows the old neighbourhood was deactivated.
        Assert.Equal("0", CStr(Valor("select status from colonia where id_colonia = @0", vieja)))
    End Sub

    <Fact>
    Public Sub J020_TiposDeCompraYVenta()
        Dim nombre = "T" & Now.Ticks
        Menu(Function(p) p.tFormAltaTipoCompra, Sub(f As FormAltaTipoCompra)
                                        f.txtCompra.Text = nombre
                                        f.TSInsertar.PerformClick()
                                        ' Looked up by its number (Enter), it is modified; looked up again, it is deactivated.
                                        Dim id = CStr(Valor("select id_tipocompra from tipocompra where tipo = @0", nombre))
                                        Dim buscar = Sub()
                                                         ' KeyUp with Enter loads the type by its number,
                                                         ' after which both buttons must be visible.
                                                         f.txtID.Text = id : Evento(f.txtID, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                                                         Assert.True(f.TSGuardar.Visible And f.TSEliminar.Visible)
                                                     End Sub
                                        ' Renamed and saved, then looked up again and deactivated,
                                        ' so the final status check uses the new name.
                                        buscar() : f.txtCompra.Text = nombre & " M" : f.TSGuardar.PerformClick()
                                        buscar() : f.TSEliminar.PerformClick()
                                    End Sub)
        Menu(Function(p) p.tFormAltaTipoPagoCompra, Sub(f As FormAltaTipoPagoCompra)
                                            f.txtPago.Text = nombre
                                            f.TSInsertar.PerformClick()
                                        End Sub)
        Menu(Function(p) p.tFormAltaTipoPlazoCompra, Sub(f As FormAltaTipoPlazoCompra)
                                             f.txtPlazo.Text = nombre
                                             f.TSInsertar.PerformClick()
                                         End Sub)
        Menu(Function(p) p.tFormAltaTipoVenta, Sub(f As FormAltaTipoVenta)
                                       f.txtTipoVenta.Text = nombre
                                       f.TSInsertar.PerformClick()
                                   End Sub)
        Menu(Function(p) p.tFormAltaTipoPagoVenta, Sub(f As FormAltaTipoPagoVenta)
                                           f.txtPago.Text = nombre
                                           f.TSInsertar.PerformClick()
                                       End Sub)
        ' The renamed purchase type must end with status 0.
        Assert.Equal("0", CStr(Valor("select status from tipocompra where tipo = @0", nombre & " M")))
        Assert.Equal("1", CStr(Valor("select count(*) from tipopagocompra where tipo = @0", nombre)))
        Assert.Equal("1", CStr(Valor("select count(*) from tipoplazocompra where plazo = @0", nombre)))
        Assert.Equal("1", CStr(Valor("select count(*) from tipoventa where tipo = @0", nombre)))
        Assert.Equal("1", CStr(Valor("select count(*) from tipopagoventa where tipo = @0", nombre)))
        ' Each window's Excel holds its catalogue.
        Assert.Contains(nombre, Excel(Function(p) p.tFormAltaTipoCompra, Function(f As FormAltaTipoCompra) f.TSExcel))
        Assert.Contains(nombre, Excel(Function(p) p.tFormAltaTipoPagoCompra, Function(f As FormAltaTipoPagoCompra) f.TSExcel))
        Assert.Contains(nombre, Excel(Function(p) p.tFormAltaTipoPlazoCompra, Function(f As FormAltaTipoPlazoCompra) f.TSExcel))
        Assert.Contains(nombre, Excel(Function(p) p.tFormAltaTipoVenta, Function(f As FormAltaTipoVenta) f.TSExcel))
        Assert.Contains(nombre, Excel(Function(p) p.tFormAltaTipoPagoVenta, Function(f As FormAltaTipoPagoVenta) f.TSExcel))
    End Sub

    <Fact>
    Public Sub J020_RenombrarUnTipoDeVentaInactivoLoDejaInactivo()
        Dim nombre = "T" & Now.Ticks
        ' An inactive sale type inserted directly.
        Dim id = Dato("insert into tipoventa set tipo = @0, status = 0", nombre)
        Menu(Function(p) p.tFormAltaTipoVenta, Sub(f As FormAltaTipoVenta)
                                       f.txtID.Text = CStr(id) : Evento(f.txtID, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                                       ' For an inactive type, the delete button reads Activar.
                                       Assert.Equal("Activar", f.TSEliminar.Text)
                                       f.txtTipoVenta.Text = nombre & " M" : f.TSGuardar.PerformClick()
                                   End Sub)
        ' Renaming keeps status 0, giving "T… M 0".
        Assert.Equal(nombre & " M 0", CStr(Valor("select concat(tipo, ' ', status) from tipoventa where id_tipoventa = @0", id)))
    End Sub

End Class
