Imports System.Data.SqlClient
Imports WindowsApplication1.ClassTienda
Imports WindowsApplication1.ClassSincronizacion
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar.Metro.ColorTables
Imports System.Threading
Imports WindowsApplication1.My
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar.Controls


Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form


    ' The active window is kept by the forms themselves: user32 is not to be had where the program runs.
    Public Class User32
        ''' <summary>
        ''' Returns 0 when no form of this application is active, for example while another program
        ''' has the focus; otherwise it returns the active form's window handle converted to Integer
        ''' with ToInt32.
        ''' </summary>
        Public Shared Function GetActiveWindow() As Integer
            Return If(Form.ActiveForm Is Nothing, 0, Form.ActiveForm.Handle.ToInt32())
        End Function
        Public Shared Function SetActiveWindow(ByVal hwnd As Integer) As Integer
            ' Control.FromHandle resolves only handles of controls created in this process.
            ' TryCast gives Nothing when the handle is unknown or belongs to a control that is not
            ' a Form, and in that case nothing is activated.
            Dim ventana = TryCast(Control.FromHandle(New IntPtr(hwnd)), Form)
            If ventana IsNot Nothing Then ventana.Activate()
            ' The handle passed in is returned whether or not a form was activated, so a caller
            ' cannot use the result to tell success from failure.
            Return hwnd
        End Function
    End Class


#Region "Reportes"

    Private Sub ReporteChecadorDeEncargadosOperativosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReporteChecadorDeEncargadosOperativosToolStripMenuItem.Click

        ' Show is non-modal, so the main window stays usable while the report is open. Unlike the
        ' neighbouring report items, this one has no user check.
        FormReporteChecadorEncargadosOP.Show()

    End Sub

#End Region

#Region "Menu Producto Acciones"


    Private Sub ConversiónPorCompuestoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConversiónPorCompuestoToolStripMenuItem.Click

        ' The conversion form opens only when fnInventarioCapturado returns True. On False nothing
        ' further happens in this handler.
        If inventario.fnInventarioCapturado(Name, IDSucursal, NombreSucursal) = False Then

            Return

        End If

        ' Opened non-modally, so more main-menu windows can be opened while the conversion is in
        ' progress.
        FormConversionPorCompuesto.Show()


    End Sub


    Private Sub ReporteDeAjustesDeInventarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReporteDeAjustesDeInventarioToolStripMenuItem.Click

        ' Only users whose IDUsuario is 5 or 2472 may open this report. Everyone else gets the
        ' permissions message.
        If IDUsuario = 5 Or IDUsuario = 2472 Then

            FormReporteAjustesInventario.Show()
        Else
            ' Users who are denied get an Info message and no form instance is shown.
            ShowMessage.ShowMsg("NO CUENTA CON LOS PERMISOS PARA ESTA VENTANA.", ShowMsgImage.Info)

        End If

    End Sub


#End Region

    Private Sub CancelarVentaSucursalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelarVentaSucursalToolStripMenuItem.Click
        ' Only users 3139 and 935 may cancel a sale.
        If IDUsuario = 3139 Or IDUsuario = 935 Then

            ' This form opens modally, unlike the others, so the main window is blocked until it
            ' closes.
            FormCancelarFolioVenta.ShowDialog()

        Else

            ShowMessage.ShowMsg("NO CUENTA CON LOS PERMISOS PARA ESTA VENTANA.", ShowMsgImage.Info)

        End If

    End Sub


    Private Sub ReporteDeSucursalesConcentradoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReporteDeSucursalesConcentradoToolStripMenuItem.Click
        ' Users 5, 2472 and 4 may open the consolidated branch report.
        If IDUsuario = 5 Or IDUsuario = 2472 Or IDUsuario = 4 Then

            FormReporteInventarioSucursalesConcentrado.Show()

        Else

            ShowMessage.ShowMsg("NO CUENTA CON LOS PERMISOS PARA ESTA VENTANA.", ShowMsgImage.Info)

        End If
    End Sub

    ''' <summary>
    ''' The Handles clause, not the method name, decides what fires this. It runs on
    ''' tFormCompraPrecioProveedor.Click and opens the supplier price form non-modally.
    ''' </summary>
    Private Sub ModificarPrecioPactadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tFormCompraPrecioProveedor.Click

        FormCompraPrecioProveedor.Show()

    End Sub

    Private Sub ImpresiónDeCódigosDeBarrasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresiónDeCódigosDeBarrasToolStripMenuItem.Click

        ' There is no permission check here, so any user who can reach the enabled menu item can
        ' open the barcode report.
        FormReporteCodigosBarra.Show()

    End Sub

#Region "Cronómetro"


    Private Sub TSCronometro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSCronometro.Click
        Try
            ' Size and location are reapplied on every open, so the panel always returns to 12,152
            ' at 475×324 even if it was moved or resized earlier.
            pnlCronometro.Visible = True
            pnlCronometro.Size = New Size(475, 324)
            pnlCronometro.Location = New Point(12, 152)

            ' Each time the panel opens, the alarm target is reset to 3 minutes, 0 seconds and 0
            ' ticks.
            nudMinutos.Value = 3
            nudSegundos.Value = 0
            nudMilisegundos.Value = 0


        Catch ex As Exception
            ' Failures are only written through cnx.Log with the form name and a method label. The
            ' user sees no message, and the panel may be left partly configured.
            cnx.Log(ex.Message, Me.Name, "pcbPlay_Click()")
        End Try
    End Sub

    Private Sub pcbPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pcbPlay.Click
        Try
            ' The count continues from whatever the labels hold, which after a Pause is the paused
            ' value. Calling Start on a timer that is already running just leaves it enabled.
            TimerCronometro.Start()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "pcbPlay_Click()")
        End Try
    End Sub
    ''' <summary>
    ''' Pause keeps the labels, so Play resumes from the same count.
    ''' </summary>
    Private Sub pcbPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pcbPause.Click
        Try
            ' Stopping only disables the timer's Tick event; the three labels are untouched.
            TimerCronometro.Stop()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "pcbPause_Click()")
        End Try
    End Sub

    ''' <summary>
    ''' Stop resets the labels to "00" so the next Play starts from zero.
    ''' </summary>
    Private Sub pcbStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pcbStop.Click
        Try
            ' Every label is written back as the two-digit text "00". This keeps them parseable by
            ' CDbl in the next tick.
            TimerCronometro.Stop()
            lblMilisegundos.Text = "00"
            lblSegundos.Text = "00"
            lblMinutos.Text = "00"
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "pcbStop_Click()")
        End Try
    End Sub

    ''' <summary>
    ''' Each tick adds one to the "milisegundos" label, which rolls over at 60, so 60 ticks make one
    ''' second. The carries cascade in the same tick: 00:59:59 plus one tick gives 01:00:00. The
    ''' labels are parsed with CDbl every tick, so they must always hold numeric text.
    ''' </summary>
    Private Sub TimerCronometro_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCronometro.Tick
        Try
            ' The label is parsed, incremented and padded back to two characters. For example,
            ' "07" becomes 7, then 8, then "8", which PadLeft turns into "08". A value of 100 or
            ' more would simply grow beyond two characters.
            lblMilisegundos.Text = (CDbl(lblMilisegundos.Text) + 1).ToString.PadLeft(2, "0")
            ' The rollover is tested on the value just written. "59" + 1 gives "60", which is
            ' replaced by "00" in the same tick and carried into the seconds.
            If CDbl(lblMilisegundos.Text) = 60 Then
                lblMilisegundos.Text = "00"
                lblSegundos.Text = (CDbl(lblSegundos.Text) + 1).ToString.PadLeft(2, "0")
            End If
            ' This test comes after the tick block so that a carry from the ticks into 60 seconds
            ' is handled in the same tick. Moving it above would leave "60" showing for one tick.
            If CDbl(lblSegundos.Text) = 60 Then
                lblSegundos.Text = "00"
                lblMinutos.Text = (CDbl(lblMinutos.Text) + 1).ToString.PadLeft(2, "0")
            End If
            ' Minutes wrap to 00 after 60.
            If CDbl(lblMinutos.Text) = 60 Then
                lblMinutos.Text = "00"
                If CDbl(lblSegundos.Text) = 59 Then
                    If CDbl(lblMilisegundos.Text) = 59 Then
                        TimerCronometro.Stop()
                    End If
                End If
            End If

            ' The alarm fires only on the tick where all three labels equal the up-down values
            ' exactly, so it sounds once per pass. With the defaults set when the panel opens,
            ' that is at 03:00:00. Background play returns at once, so the timer keeps counting.
            If CDbl(nudMilisegundos.Value) = CDbl(lblMilisegundos.Text) And CDbl(nudSegundos.Value) = CDbl(lblSegundos.Text) And CDbl(nudMinutos.Value) = CDbl(lblMinutos.Text) Then
                ' The sound comes from the embedded resource ring, read through My.Resources.
                My.Computer.Audio.Play(My.Resources.ring, AudioPlayMode.Background)
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TimerCronometro_Tick()")
        End Try
    End Sub

    Private Sub pcbCerrarCronometro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pcbCerrarCronometro.Click
        Try

            ' Closing does the same reset as Stop and then hides the panel. Reopening from the
            ' menu therefore shows 00:00:00, with the alarm set back to 3:00:00 by
            ' TSCronometro_Click.
            TimerCronometro.Stop()
            lblMilisegundos.Text = "00"
            lblSegundos.Text = "00"
            lblMinutos.Text = "00"
            pnlCronometro.Visible = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "pcbCerrarCronometro_Click()")
        End Try
    End Sub


#End Region


    Private Sub AnalisisDeProyectosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalisisDeProyectosToolStripMenuItem.Click
        ' Non-modal, like the other report and meeting windows opened near this point, unlike the
        ' catalog forms further down.
        AnalisisProyectos.Show()
    End Sub

    Private Sub AgendarReunionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgendarReunionesToolStripMenuItem.Click
        ' The meetings window opens with Show, so it can stay open beside the main window.
        FormReuniones.Show()
    End Sub

#Region "Menú y barras"

    ''' <summary>
    ''' Reloads the menu permissions of the signed-in profile. Every item is enabled first, so that
    ''' after Cambiar Usuario no item stays locked by the previous profile; ValidaPermisos then
    ''' applies the profile's rows.
    ''' </summary>
    Public Sub iniciar()
        ' Enabling must come before ValidaPermisos. Reversed, the blanket enable would undo every
        ' restriction the profile had just applied.
        habilitarMenu(MenuPrincipal.Items)
        perfil.ValidaPermisos(MenuPrincipal)
    End Sub

    Private Sub habilitarMenu(ByVal items As ToolStripItemCollection)
        ' The method walks the whole menu tree recursively, one level per submenu. Every item is
        ' enabled, but only ToolStripMenuItem entries have their DropDownItems descended into;
        ' other item kinds are enabled without looking at any children.
        For Each item As ToolStripItem In items
            item.Enabled = True
            If TypeOf item Is ToolStripMenuItem Then habilitarMenu(CType(item, ToolStripMenuItem).DropDownItems)
        Next
    End Sub

    ''' <summary>
    ''' The background timers run from the moment the main window opens after sign-in;
    ''' TimerCronometro waits for pcbPlay.
    ''' </summary>
    Private Sub FormPrincipal_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Each timer is started once per Load. The intervals and the work done on each tick belong
        ' to those timers' own handlers.
        TimerPermisos.Start()
        timerReporteAutomatico.Start()
        timerEvento.Start()
        TimerInvCorreo.Start()
        TimerCorreoSucesos.Start()
        TimerAlertaRollos.Start()
    End Sub

    ''' <summary>
    ''' Keeps the menu in step with permission changes made while the user works.
    ''' </summary>
    Private Sub TimerPermisos_Tick(sender As Object, e As EventArgs) Handles TimerPermisos.Tick
        Try
            ' Because iniciar re-enables everything before reapplying the profile, each tick
            ' rebuilds the menu state from scratch instead of only changing what differs.
            iniciar()
        Catch ex As Exception
            ' Errors are logged so that a failed permission refresh does not stop the timer or
            ' raise a message on every tick.
            cnx.Log(ex.Message, Me.Name, "TimerPermisos_Tick")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        ' Closing this form differs from Cambiar Usuario, which only hides it so it can be shown
        ' again after the next sign-in.
        Me.Close()
    End Sub

    Private Sub TSCalculadora_Click(sender As Object, e As EventArgs) Handles TSCalculadora.Click
        Try
            ' calc.exe is launched through Process.Start. If it cannot be started, the exception
            ' is logged and the user sees nothing.
            Process.Start("calc.exe")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSCalculadora_Click")
        End Try
    End Sub

    Private Sub TSAvisos_Click(sender As Object, e As EventArgs) Handles TSAvisos.Click
        ' Opened modally, so the main window is blocked until the notices form is closed.
        FormAviso.ShowDialog()
    End Sub

    ''' <summary>
    ''' Hides the main window and shows the login again; the next sign-in calls iniciar() and
    ''' shows this window with that user's menu.
    ''' </summary>
    Private Sub TSCambiarUsuario_Click(sender As Object, e As EventArgs) Handles TSCambiarUsuario.Click
        ' Switching users goes ahead only when Funciones.CheckForm(Nothing) returns Nothing. Any
        ' other result leaves the current session and window as they are.
        If Funciones.CheckForm(Nothing) Is Nothing Then
            ' The session is closed before the window is hidden, and the login fields are cleared
            ' so the previous user's credentials are not prefilled.
            cnx.cerrarSesion()
            Me.Hide()
            FormLogin.UsernameTextBox.Text = ""
            FormLogin.PasswordTextBox.Text = ""
            FormLogin.Show()
            ' Focus is set after Show because a control only takes focus once its form is visible.
            FormLogin.UsernameTextBox.Focus()
        Else
            ShowMessage.ShowMsg("Cierre los formularios abiertos para poder cambiar de usuario.", ShowMsgImage.Alert)
        End If
    End Sub

    Private Sub AcercaDeToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AcercaDeToolStripMenuItem1.Click
        ' Product name and version are read from the assembly information at run time, so they
        ' follow whatever the build declares.
        ShowMessage.ShowMsg(My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString(), ShowMsgImage.Info, "Acerca de")
    End Sub

    Private Sub tFormAltaProveedores_Click(sender As Object, e As EventArgs) Handles tFormAltaProveedores.Click
        ' The query runs on every click, so the dialog always starts from current data. The left
        ' join keeps suppliers with no matching city, whose CIUDAD shows as null. The arguments 0
        ' and 1 are passed to Configura as they stand.
        FormAltaProveedores.Configura(cnx.DataTable("select p.ID_PROVEEDOR, p.HOMOCLAVE, p.NOMBRE, p.RFC, c.CIUDAD, p.EMAIL, p.STATUS from proveedor p left join ciudad c on (c.id_ciudad = p.id_ciudad);"), 0, 1)
        FormAltaProveedores.ShowDialog()
    End Sub

    Private Sub tFormAltaAreas_Click(sender As Object, e As EventArgs) Handles tFormAltaAreas.Click
        ' Catalog and operation forms from here on open with ShowDialog, so only one of them can
        ' be in use at a time from the main window.
        FormAltaAreas.ShowDialog()
    End Sub

    Private Sub tFormAltaArticulos_Click(sender As Object, e As EventArgs) Handles tFormAltaArticulos.Click
        FormAltaArticulos.ShowDialog()
    End Sub

    Private Sub tFormAltaArticulosConversion_Click(sender As Object, e As EventArgs) Handles tFormAltaArticulosConversion.Click
        FormAltaArticulosConversion.ShowDialog()
    End Sub

    Private Sub tFormAltaCompuestos_Click(sender As Object, e As EventArgs) Handles tFormAltaCompuestos.Click
        FormAltaCompuestos.ShowDialog()
    End Sub

    Private Sub tFormAltaFamilia_Click(sender As Object, e As EventArgs) Handles tFormAltaFamilia.Click
        FormAltaFamilia.ShowDialog()
    End Sub

    Private Sub tFormAltaLineas_Click(sender As Object, e As EventArgs) Handles tFormAltaLineas.Click
        FormAltaLineas.ShowDialog()
    End Sub

    Private Sub tFormRangoArticulo_Click(sender As Object, e As EventArgs) Handles tFormRangoArticulo.Click
        FormRangoArticulo.ShowDialog()
    End Sub

    Private Sub tFormArticuloporSucursal_Click(sender As Object, e As EventArgs) Handles tFormArticuloporSucursal.Click
        FormArticuloporSucursal.ShowDialog()
    End Sub

    Private Sub tFormCambiarArticulos_Click(sender As Object, e As EventArgs) Handles tFormCambiarArticulos.Click
        FormCambiarArticulos.ShowDialog()
    End Sub

    Private Sub tFormAltaCiudad_Click(sender As Object, e As EventArgs) Handles tFormAltaCiudad.Click
        ' This follows the same pattern as suppliers: cities without a matching state still
        ' appear, with an empty ESTADO column.
        FormAltaCiudad.Configura(cnx.DataTable("select c.ID_CIUDAD, c.CIUDAD, e.ESTADO, c.STATUS from ciudad c left join estado e on (e.id_estado = c.id_estado);"), 0, 1)
        FormAltaCiudad.ShowDialog()
    End Sub

    Private Sub tFormAltaColonias_Click(sender As Object, e As EventArgs) Handles tFormAltaColonias.Click
        FormAltaColonias.ShowDialog()
    End Sub

    Private Sub tFormAltaCP_Click(sender As Object, e As EventArgs) Handles tFormAltaCP.Click
        ' The postal-code form is not configured through Configura. Its grid is bound directly,
        ' and the aliases ID and SUCURSAL become the column names the grid sees. The left join
        ' keeps postal codes whose branch is missing.
        FormAltaCP.DataGridCP.DataSource = cnx.DataTable("select c.id_cp as ID, c.CP, s.nombre as SUCURSAL, c.STATUS, c.id_sucursalalta from cp c left join sucursal s on (s.id_sucursal = c.id_sucursal);")
        FormAltaCP.ShowDialog()
    End Sub

    Private Sub tFormAltaInventario_Click(sender As Object, e As EventArgs) Handles tFormAltaInventario.Click
        FormAltaInventario.ShowDialog()
    End Sub

    Private Sub tFormAltaUnidades_Click(sender As Object, e As EventArgs) Handles tFormAltaUnidades.Click
        ' This is the simple catalog pattern: a single-table query handed to Configura with 0 and
        ' 1, then a modal dialog. The type catalogs that follow repeat it with their own columns.
        FormAltaUnidades.Configura(cnx.DataTable("select ID_UNIDAD, UNIDAD, STATUS from unidad;"), 0, 1)
        FormAltaUnidades.ShowDialog()
    End Sub

    Private Sub tFormAltaTipoInventario_Click(sender As Object, e As EventArgs) Handles tFormAltaTipoInventario.Click
        FormAltaTipoInventario.Configura(cnx.DataTable("select ID_TIPOINVENTARIO, TIPO, DIAS, STATUS from tipoinventario;"), 0, 1)
        FormAltaTipoInventario.ShowDialog()
    End Sub

    Private Sub tFormAltaTipoMovimientoInventario_Click(sender As Object, e As EventArgs) Handles tFormAltaTipoMovimientoInventario.Click
        FormAltaTipoMovimientoInventario.Configura(cnx.DataTable("select ID_TIPOMOVIMIENTOINVENTARIO, TIPO, STATUS from tipomovimientoinventario;"), 0, 1)
        FormAltaTipoMovimientoInventario.ShowDialog()
    End Sub

    Private Sub tFormAltaTipoCompra_Click(sender As Object, e As EventArgs) Handles tFormAltaTipoCompra.Click
        FormAltaTipoCompra.Configura(cnx.DataTable("select ID_TIPOCOMPRA, TIPO, STATUS from tipocompra;"), 0, 1)
        FormAltaTipoCompra.ShowDialog()
    End Sub

    Private Sub tFormAltaTipoPagoCompra_Click(sender As Object, e As EventArgs) Handles tFormAltaTipoPagoCompra.Click
        ' Like the postal codes, this catalog binds its grid's DataSource directly instead of
        ' going through Configura.
        FormAltaTipoPagoCompra.DataGridTipoPagoCompra.DataSource = cnx.DataTable("select ID_TIPOPAGOCOMPRA, TIPO, STATUS from tipopagocompra;")
        FormAltaTipoPagoCompra.ShowDialog()
    End Sub

    Private Sub tFormAltaTipoPlazoCompra_Click(sender As Object, e As EventArgs) Handles tFormAltaTipoPlazoCompra.Click
        ' The plazo catalog is the only type catalog here with an extra CANTIDAD column next to
        ' the name.
        FormAltaTipoPlazoCompra.Configura(cnx.DataTable("select ID_TIPOPLAZOCOMPRA, PLAZO, CANTIDAD, STATUS from tipoplazocompra;"), 0, 1)
        FormAltaTipoPlazoCompra.ShowDialog()
    End Sub

    Private Sub tFormAltaTipoVenta_Click(sender As Object, e As EventArgs) Handles tFormAltaTipoVenta.Click
        ' The sale-type grid is also bound directly, with the same three columns as the other type
        ' catalogs.
        FormAltaTipoVenta.DataGridTipoVenta.DataSource = cnx.DataTable("select ID_TIPOVENTA, TIPO, STATUS from tipoventa;")
        FormAltaTipoVenta.ShowDialog()
    End Sub

    Private Sub tFormAltaTipoPagoVenta_Click(sender As Object, e As EventArgs) Handles tFormAltaTipoPagoVenta.Click
        FormAltaTipoPagoVenta.Configura(cnx.DataTable("select ID_TIPOPAGOVENTA, TIPO, STATUS from tipopagoventa;"), 0, 1)
        FormAltaTipoPagoVenta.ShowDialog()
    End Sub

    Private Sub tFormPromociones_Click(sender As Object, e As EventArgs) Handles tFormPromociones.Click
        FormPromociones.ShowDialog()
    End Sub

    Private Sub tFormAltaTarjetaCortesia_Click(sender As Object, e As EventArgs) Handles tFormAltaTarjetaCortesia.Click
        FormAltaTarjetaCortesia.ShowDialog()
    End Sub

    Private Sub tFormAltaGastos_Click(sender As Object, e As EventArgs) Handles tFormAltaGastos.Click
        FormAltaGastos.ShowDialog()
    End Sub

    Private Sub tFormAltaGastoRecordatorio_Click(sender As Object, e As EventArgs) Handles tFormAltaGastoRecordatorio.Click
        FormAltaGastoRecordatorio.ShowDialog()
    End Sub

    Private Sub tFormAltaSucursales_Click(sender As Object, e As EventArgs) Handles tFormAltaSucursales.Click
        FormAltaSucursales.ShowDialog()
    End Sub

    Private Sub tFormAltaSucursalFactura_Click(sender As Object, e As EventArgs) Handles tFormAltaSucursalFactura.Click
        ' The invoicing-branch query carries the full address columns and resolves the city by a
        ' left join, so a branch without a matching city is still listed.
        FormAltaSucursalFactura.Configura(cnx.DataTable("select s.ID_SUCURSALFACTURA, s.RFC, s.RAZONSOCIAL, s.CALLE, s.NUMEROINT, s.NUMEROEXT, s.COLONIA, s.CP, c.CIUDAD from sucursalfactura s left join ciudad c on (c.id_ciudad = s.id_ciudad);"), 0, 1)
        FormAltaSucursalFactura.ShowDialog()
    End Sub

    Private Sub tFormProveedorArticulo_Click(sender As Object, e As EventArgs) Handles tFormProveedorArticulo.Click
        FormProveedorArticulo.ShowDialog()
    End Sub

    Private Sub tFormMovimientoInventarioEntrada_Click(sender As Object, e As EventArgs) Handles tFormMovimientoInventarioEntrada.Click
        FormMovimientoInventarioEntrada.ShowDialog()
    End Sub

    Private Sub tFormMovimientoInventarioSalida_Click(sender As Object, e As EventArgs) Handles tFormMovimientoInventarioSalida.Click
        FormMovimientoInventarioSalida.ShowDialog()
    End Sub

    Private Sub tFormCortesias_Click(sender As Object, e As EventArgs) Handles tFormCortesias.Click
        FormCortesias.ShowDialog()
    End Sub

    Private Sub tFormPedidos_Click(sender As Object, e As EventArgs) Handles tFormPedidos.Click
        ' The order forms (capture, branch query and consolidated view) each open modally from
        ' their own menu items and load their own data.
        FormPedidos.ShowDialog()
    End Sub

    Private Sub tFormConsultaPedidoSucursal_Click(sender As Object, e As EventArgs) Handles tFormConsultaPedidoSucursal.Click
        FormConsultaPedidoSucursal.ShowDialog()
    End Sub

    Private Sub tFormConcentradoPedido_Click(sender As Object, e As EventArgs) Handles tFormConcentradoPedido.Click
        FormConcentradoPedido.ShowDialog()
    End Sub

    Private Sub tFormFacturarCompras_Click(sender As Object, e As EventArgs) Handles tFormFacturarCompras.Click
        FormFacturarCompras.ShowDialog()
    End Sub

    Private Sub tFormConfirmarCompra_Click(sender As Object, e As EventArgs) Handles tFormConfirmarCompra.Click
        ' Purchase confirmation, manual purchase and the purchase report are separate modal
        ' dialogs. None of them gets data from this form.
        FormConfirmarCompra.ShowDialog()
    End Sub

    Private Sub tFormCompraManual_Click(sender As Object, e As EventArgs) Handles tFormCompraManual.Click
        FormCompraManual.ShowDialog()
    End Sub

    Private Sub tFormReporteCompras_Click(sender As Object, e As EventArgs) Handles tFormReporteCompras.Click
        FormReporteCompras.ShowDialog()
    End Sub

    Private Sub tFormMovimientosArticulo_Click(sender As Object, e As EventArgs) Handles tFormMovimientosArticulo.Click
        FormMovimientosArticulo.ShowDialog()
    End Sub

    Private Sub tFormProduccion_Click(sender As Object, e As EventArgs) Handles tFormProduccion.Click
        ' The production and conversion forms open with no precheck, unlike the conversion by
        ' compound near the top, which first asks fnInventarioCapturado.
        FormProduccion.ShowDialog()
    End Sub

    Private Sub tFormConversion_Click(sender As Object, e As EventArgs) Handles tFormConversion.Click
        FormConversion.ShowDialog()
    End Sub

    Private Sub tFormConversionCompuestos_Click(sender As Object, e As EventArgs) Handles tFormConversionCompuestos.Click
        FormConversionCompuestos.ShowDialog()
    End Sub

    Private Sub tFormDeterminacionCostoporSucursal_Click(sender As Object, e As EventArgs) Handles tFormDeterminacionCostoporSucursal.Click
        FormDeterminacionCostoporSucursal.ShowDialog()
    End Sub

    Private Sub tFormReporteTarjetaPuntos_Click(sender As Object, e As EventArgs) Handles tFormReporteTarjetaPuntos.Click
        FormReporteTarjetaPuntos.ShowDialog()
    End Sub

    Private Sub tFormAltaUsuarios_Click(sender As Object, e As EventArgs) Handles tFormAltaUsuarios.Click
        ' The user, profile, own-user and temporary-password forms open without any extra ID check
        ' here; access rests only on whether the menu item is enabled.
        FormAltaUsuarios.ShowDialog()
    End Sub

    Private Sub tFormAltaPerfiles_Click(sender As Object, e As EventArgs) Handles tFormAltaPerfiles.Click
        FormAltaPerfiles.ShowDialog()
    End Sub

    Private Sub tFormMiUsuario_Click(sender As Object, e As EventArgs) Handles tFormMiUsuario.Click
        FormMiUsuario.ShowDialog()
    End Sub

    Private Sub tFormClaveTemporal_Click(sender As Object, e As EventArgs) Handles tFormClaveTemporal.Click
        FormClaveTemporal.ShowDialog()
    End Sub

    ''' <summary>
    ''' One handler serves both the menu item and the toolbar button TSCompras, so both open the
    ''' same modal purchase window.
    ''' </summary>
    Private Sub tFormCompraProveedores_Click(sender As Object, e As EventArgs) Handles tFormCompraProveedores.Click, TSCompras.Click
        FormCompraProveedores.ShowDialog()
    End Sub

    ''' <summary>
    ''' This is shared by the menu item and the toolbar button TSVentasInternas, in the same way as
    ''' purchases.
    ''' </summary>
    Private Sub tFormVentasInternas_Click(sender As Object, e As EventArgs) Handles tFormVentasInternas.Click, TSVentasInternas.Click
        FormVentasInternas.ShowDialog()
    End Sub

    Private Sub tFormVentaAtencionClientes_Click(sender As Object, e As EventArgs) Handles tFormVentaAtencionClientes.Click
        ' This is the last menu handler; like most catalog entries, it opens its form modally
        ' without loading data first.
        FormVentaAtencionClientes.ShowDialog()
    End Sub

#End Region

End Class
