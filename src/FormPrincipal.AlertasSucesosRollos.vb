' Ties the main window's menu items to the forms they open, mostly as modal dialogs through
' ShowDialog and otherwise as modeless windows through Show; some items first check the current
' profile, user or inventory status. Two timer handlers do background work against the database
' connection cnx. TimerCorreoSucesos_Tick emails unsent event records after 17:00 and then flags
' each one as sent. TimerAlertaRollos_Tick compares configured sales times against open special
' orders and raises an alert window ahead of them. A floating panel lists today's forecast
' availability per branch: buscarProySuc fills its grid and then calls formatoDvg, which hides,
' styles and colours the columns.
Imports System.Data.SqlTypes
Imports WindowsApplication1.ClassConexion
Imports WindowsApplication1.ClassFunciones
Imports WindowsApplication1.ClassInventario

Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub AsignaciónDeCódigosAMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormCodigosMaster.Click
        FormCodigosMaster.ShowDialog()
    End Sub
    Private Sub ReImpresiónDeEtiquetasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormReimpresionCodigos.Click
        FormReimpresionCodigos.ShowDialog()
    End Sub

    ''' <summary>
    ''' Hands the branch id to the separate Etiquetas.exe through a text file beside the executable,
    ''' then launches that program; any failure is logged rather than shown to the user.
    ''' </summary>
    Private Sub GeneraciónDeEtiquetaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormEtiquetas.Click
        Dim escribir As System.IO.FileStream
        Dim Resp As String = ""
        Dim archivo As String = ""
        Try
            archivo = IO.Path.Combine(Application.StartupPath, "etiquetas.txt")
            ' The shared connection is closed before the external label program starts; this
            ' handler does not reopen it.
            cnx.Desconectar()
            ' Both branches end with a new empty file, so a file left from an earlier run never
            ' carries old content into this one.
            If Not System.IO.File.Exists(archivo) Then
                escribir = System.IO.File.Create(archivo)
            Else
                System.IO.File.Delete(archivo)
                escribir = System.IO.File.Create(archivo)
            End If
            escribir.Close()
            ' Opening in append mode on a file that was just emptied leaves a single line with
            ' IDSucursal as the whole content.
            Dim Escritor As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(archivo, True)
            Escritor.WriteLine(IDSucursal)
            Escritor.Close()
            Dim PathExe As String
            Dim ProcessExec As New System.Diagnostics.Process
            PathExe = IO.Path.Combine(Application.StartupPath, "Etiquetas.exe")
            ' Process.Start returns as soon as the program is launched, so this handler does not
            ' wait for label printing to finish.
            Process.Start(PathExe)
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "GeneraciónDeEtiquetaToolStripMenuItem_Click")
        End Try
    End Sub

    Private Sub SeguimientoDeCódigosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeguimientoDeCódigosToolStripMenuItem.Click
        SuperGridDemo.DemoMasterDetail.ShowDialog()
    End Sub
    Private Sub tFormAltaCategorias_Click(sender As Object, e As EventArgs) Handles tFormAltaCategorias.Click
        FormAltaCategorias.Show()
    End Sub

    Private Sub ContenidoDeCódigosMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContenidoDeCódigosMasterToolStripMenuItem.Click
        FormReporteMaster.ShowDialog()
    End Sub
    Private Sub tFormCapturaMermaLote_Click(sender As Object, e As EventArgs) Handles tFormCapturaMermaLote.Click
        ' The capture form opens only when fnInventarioCapturado returns True; on False the
        ' handler exits without opening anything.
        If inventario.fnInventarioCapturado(Name, IDSucursal, NombreSucursal) = False Then Exit Sub
        FormCapturaMermaLote.ShowDialog()
    End Sub

    Private Sub tFormAltaInventarioTranspaso_Click(sender As Object, e As EventArgs) Handles tFormAltaInventarioTransferencia.Click
        FormAltaInventarioTransferencia.Show()
    End Sub

    Private Sub tFormInventarioTransferencia_Click(sender As Object, e As EventArgs) Handles tFormTransferenciaInterna.Click
        FormTransferenciaInterna.Show()
    End Sub

    Private Sub ReporteNumeroDeVentasPorTelefonoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormReportVentasTelefono.Click
        FormReportVentasTelefono.ShowDialog()
    End Sub

    Private Sub ConsumoEnAreaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormConsumoArea.Click
        FormConsumoArea.ShowDialog()
    End Sub
    Private Sub tFormReporteMermaArea_Click(sender As Object, e As EventArgs) Handles tFormReporteMermaArea.Click
        FormReporteMermaArea.ShowDialog()
    End Sub

    Private Sub RecalcularSaldosDeCuentasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecalcularSaldosDeCuentasToolStripMenuItem.Click
        FormRecalcularSaldos.ShowDialog()
    End Sub
    Private Sub CancelarMovimientosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormCancelacionGastosMovtos.Click
        FormCancelacionGastosMovtos.ShowDialog()
    End Sub

    Private Sub tFormAumentoPedidos_Click(sender As Object, e As EventArgs)
        FormAumentoPedidos.ShowDialog()
    End Sub

    Private Sub SubirActualizacionPuntoDeVentaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tForm1.Click
        Form1.ShowDialog()

    End Sub

    Private Sub tFormStockSucursal_Click(sender As Object, e As EventArgs)
        FormStockSucursal.ShowDialog()
    End Sub

    Private Sub SurtidoPedidoAutomáticoToolStripMenuItem_Click(sender As Object, e As EventArgs)
        FormSurtidoPedidoAutomatico.ShowDialog()
    End Sub

    Private Sub tFormExistenciaArticulos_Click(sender As Object, e As EventArgs) Handles tFormExistenciaArticulos.Click
        FormExistenciaArticulos.ShowDialog()
    End Sub

    Private Sub tFormPedidosEspecialesSucursal_Click(sender As Object, e As EventArgs) Handles tFormPedidosEspecialesSucursal.Click
        FormPedidosEspecialesSucursal.Show()
    End Sub
    Private Sub tFormReportePedidosEspecialesAnticipos_Click(sender As Object, e As EventArgs) Handles tFormReportePedidosEspecialesAnticipos2.Click
        FormReportePedidoEspecialAnticipos.Show()
    End Sub

    Private Sub CriteriosDeAceptaciónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tForm_CriteriosAceptacion.Click
        Form_CriteriosAceptacion.ShowDialog()
    End Sub

    Private Sub CatalogoDeSucesosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tForm_CatalogoSucesos.Click
        Form_CatalogoSucesos.ShowDialog()
    End Sub

    Private Sub CatalogoDeMotivosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tForm_CatalogoMotivos.Click
        Form_CatalogoMotivos.ShowDialog()
    End Sub

    ''' <summary>
    ''' Collects unsent event records, emails them as one report and marks each one as sent, so a
    ''' later tick never resends the same record. Before 17:00 tabla stays the empty DataTable
    ''' created above, and nothing is queried or sent.
    ''' </summary>
    Private Sub TimerCorreoSucesos_Tick(sender As Object, e As EventArgs) Handles TimerCorreoSucesos.Tick
        Dim FechaActual As DateTime = Date.Now
        Dim tabla As DataTable
        Dim HoraActual As TimeSpan = Date.Now.TimeOfDay
        Dim Hora As TimeSpan
        Dim tipo As Integer
        Dim Sucesos As String = ""
        tabla = New DataTable
        ' The 17:00 cutoff used by both report branches below.
        Hora = New TimeSpan(17, 0, 0)
        Try
            tipo = FechaActual.DayOfWeek
            ' TimeSpan text starts with zero-padded hours, so comparing as text follows clock
            ' order. For example, "17:30:00.1234567" >= "17:00:00" is true because the fourth
            ' character '3' sorts after '0', while "09:15:00" fails at the first character.
            If tipo = DayOfWeek.Saturday And HoraActual.ToString >= Hora.ToString Then
                ' On Saturdays the query has no date filter, so it picks up every unsent DIARIO or
                ' SEMANAL record, including ones left over from earlier days.
                tabla = cnx.DataTable("Select ID_Suceso, su.ID_Sucursal, Sistema, s.nombre as Sucursal, procedimiento, su.detalles, u.nombre as Usuario, su.fechaalta From Sucesos su inner join sucursal s on su.id_sucursal = s.id_sucursal inner join usuario u on su.id_usuario = u.id_usuario and su.id_usuariosucursal = u.id_sucursal inner join criterios_aceptacion ca on su.id_criterioaceptacion = ca.id_criterioaceptacion Where enviado = 0 and ca.tipo_informe in ('DIARIO', 'SEMANAL');")
                Sucesos = "Informe Semanal y Diario de Sucesos"
            Else
                If HoraActual.ToString >= Hora.ToString Then
                    ' On other days only DIARIO records created today are taken; unsent records
                    ' from earlier days are left until the next Saturday run.
                    tabla = cnx.DataTable("Select ID_Suceso, su.ID_Sucursal, Sistema, s.nombre as Sucursal, procedimiento, su.detalles, u.nombre as Usuario, su.fechaalta From Sucesos su inner join sucursal s on su.id_sucursal = s.id_sucursal inner join usuario u on su.id_usuario = u.id_usuario and su.id_usuariosucursal = u.id_sucursal inner join criterios_aceptacion ca on su.id_criterioaceptacion = ca.id_criterioaceptacion Where enviado = 0 and date(su.fechaalta) = date(now()) and ca.tipo_informe = 'DIARIO';")
                    Sucesos = "Informe de Sucesos del Dia: " & Funciones.ConvertirFechaaMysql(Date.Now)
                End If
            End If
            ' The email is built before any record is flagged, so an exception raised while
            ' building it leaves every row with enviado = 0 for the next tick.
            If tabla.Rows.Count > 0 Then
                CorreoSuceso.ArmarCorreo(Sucesos, tabla, False)
                For Each item As DataRow In tabla.Rows
                    ' item(0) and item(1) are ID_Suceso and su.ID_Sucursal, the first two columns
                    ' of the SELECT. Records are matched on both because the suceso id is paired
                    ' with its branch.
                    cnx.manipuladorDatos("update sucesos set enviado = 1 where id_suceso = " & item(0) & " and id_sucursal = " & item(1), False)
                Next
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TimerCorreoSucesos_Tick")
        End Try
    End Sub
    Private Sub ReporteDeSucesosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormReporteSucesos.Click
        FormReporteSucesos.ShowDialog()
    End Sub

    Private Sub tFormPedidosEspecialesAnticipos_Click(sender As Object, e As EventArgs) Handles tFormReporteAnticiposRollos.Click
        FormReporteAnticiposRollos.Show()
    End Sub

    Private Sub QuienEntregoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormQuienEntregoPedidosEspeciales.Click
        FormQuienEntregoPedidosEspeciales.Show()
    End Sub

    Private Sub tFormApartadoRollos_Click(sender As Object, e As EventArgs) Handles tFormApartadoRollos.Click
        FormApartadosRollos.Show()
    End Sub

    Private Sub ReporteEntregaDePedidosTiemposToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormReporteTiempoReparto.Click
        FormReporteTiempoReparto.ShowDialog()
    End Sub

    Private Sub ArticulosTiempoProducciónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormTiemposProduccion.Click
        FormTiemposProduccion.ShowDialog()
    End Sub

    Private Sub tFormMinimosInventario_Click(sender As Object, e As EventArgs) Handles tFormMinimosInventario.Click
        FormMinimosInventarios.Show()
    End Sub

    Private Sub DiasDePronosticoTiemposDeProducciónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormCalendarioProyeccion.Click
        FormCalendarioProyeccion.ShowDialog()
    End Sub

    Private Sub CapturaMermaSucursalAÁreaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormMermaACocina.Click
        If inventario.fnInventarioCapturado(Name, IDSucursal, NombreSucursal) = False Then Exit Sub
        FormMermaACocina.ShowDialog()
    End Sub

    Private Sub ReporteDeMedicionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReporteDeMedicionesToolStripMenuItem.Click
        FormReporteMedicion.ShowDialog()
    End Sub

    Private Sub DescripcionTicketDetalleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormDescripcionTicket.Click
        FormDescripcionTicket.ShowDialog()
    End Sub

    Private Sub HojaCorteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HojaCorteToolStripMenuItem.Click
        ' Only profiles 7, 17, 5, 28 and 23 may open the cut sheet; any other profile gets an
        ' information message instead.
        If IDPerfil = 7 Or IDPerfil = 17 Or IDPerfil = 5 _
            Or IDPerfil = 28 Or IDPerfil = 23 Then
            FormHojaCorte.ShowDialog()
        Else
            ShowMessage.ShowMsg("Solo personal de tesorería o gerencia puede ver ésta información.", ShowMsgImage.Info)
        End If
    End Sub

    Private Sub ArticulosDeCapturaManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormArticulosPedidoAutomatico.Click
        FormArticulosPedidoAutomatico.ShowDialog()
    End Sub

    Private Sub MáximosMínimosSucursalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormStockSucursal.Click
        FormStockSucursal.ShowDialog()
    End Sub

    Private Sub SurtidoPedidoAutomáticoToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles tFormSurtidoPedidoAutomatico.Click
        FormSurtidoPedidoAutomatico.ShowDialog()
    End Sub

    Private Sub AumentoPedidoAutomaticoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormAumentoPedidos.Click
        FormAumentoPedidos.ShowDialog()
    End Sub

    Private Sub ArticulosExcluidosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormArticulosExluidos.Click
        FormArticulosExluidos.ShowDialog()
    End Sub

    Private Sub PresupuestosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PresupuestosToolStripMenuItem.Click
    End Sub

    Private Sub PresupuestoDeVentaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PresupuestoDeVentaToolStripMenuItem.Click
        ' Uses the same profile list as the cut-sheet item.
        If IDPerfil = 7 Or IDPerfil = 17 Or IDPerfil = 5 _
            Or IDPerfil = 28 Or IDPerfil = 23 Then
            FormReportePresupuestoVenta.ShowDialog()
        Else
            ShowMessage.ShowMsg("Solo personal de tesorería o gerencia puede ver ésta información.", ShowMsgImage.Info)
        End If
    End Sub
    Private Sub NóminaPorSucursalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NóminaPorSucursalToolStripMenuItem.Click
        FormNominaSucursal.ShowDialog()
    End Sub

    Private Sub ConfiguraciónDeMedicionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfiguraciónDeMedicionesToolStripMenuItem.Click
        FormConfiguracionMediciones.ShowDialog()
    End Sub

    ''' <summary>
    ''' Raises the roll-order alert at branch 17 when the audit setting is "1" and special orders
    ''' for article 598 are still pending for a configured sales hour. A setting of "0" closes any
    ''' open alert; any other value does nothing.
    ''' </summary>
    Private Sub TimerAlertaRollos_Tick(sender As Object, e As EventArgs) Handles TimerAlertaRollos.Tick
        Try
            Dim HoraVenta As String
            Dim Hora As DateTime
            Dim Pedidos As String
            Dim HorarioEnvio As String()
            Dim Alarma As String

            Alarma = ""
            Pedidos = ""

            ' HORARIOS VENTA is stored as comma-separated times, so each time becomes one pass of
            ' the loop below.
            HorarioEnvio = Split(cnx.DevolverCAMPO(Me.Name, "SELECT valor FROM configuracionesauditoria WHERE configuracion = 'HORARIOS VENTA';"), ",")
            Alarma = cnx.DevolverCAMPO(Me.Name, "SELECT valor FROM configuracionesauditoria WHERE CONFIGURACION = 'ALARMA PEDIDOS ESPECIALES ROLLO';")

            ' Both conditions must hold. With Alarma "1" at any other branch, neither this branch
            ' nor the "0" branch runs.
            If Alarma = "1" And IDSucursal = 17 Then
                For i As Integer = 0 To HorarioEnvio.Length - 1
                    ' Builds year/month/day plus the configured time as text for today. For
                    ' example, a time of "14:00" becomes today's date followed by " 14:00".
                    HoraVenta = Date.Now.Year & "/" & Date.Now.Month & "/" & Date.Now.Day & " " & HorarioEnvio(i)

                    Pedidos = cnx.DevolverCAMPO(Me.Name, "SELECT SUM(cantidad) cantidad" & vbCrLf _
                                               & "FROM pedidoespecial p" & vbCrLf _
                                               & "INNER JOIN pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial" & vbCrLf _
                                               & "WHERE DATE(p.fechaentrega) = CURDATE() AND HOUR(p.fechaentrega) = HOUR('" & Funciones.ConvertirFechaHoraaMysql(HoraVenta) & "') AND p.status = 1 AND pd.status = 1 AND pd.id_articulo = 598 AND p.surtido = 0 AND entregado = 0;")
                    ' The empty check runs before the text comparison. That comparison is done on
                    ' strings, so "12" passes because '1' sorts after '0'.
                    If Pedidos <> "" Then
                        If Pedidos > "0" Then
                            ' This is set whenever pending quantity exists, even on ticks where
                            ' the alert window is not shown.
                            FormAlertaRollos.PreguntarUsuario = True
                            Hora = DateTime.Now
                            Dim DtHoraVenta As DateTime
                            DtHoraVenta = DateTime.Parse(HoraVenta)
                            ' First warning: four hours before the sales time. For "14:00" it
                            ' fires only on a tick that falls within 10:00–10:00:59, because both
                            ' hour and minute must match.
                            DtHoraVenta = DtHoraVenta.AddHours(-4)
                            If Hora.Hour = DtHoraVenta.Hour And Hora.Minute = DtHoraVenta.Minute Then
                                ' This check stops a second copy from opening if the alert is
                                ' already showing. ShowDialog blocks this handler until the user
                                ' closes the window.
                                If Not Funciones.EstaAbierto(FormAlertaRollos) Then
                                    FormAlertaRollos.banderaalerta = True
                                    FormAlertaRollos.TimerColorFondo.Enabled = True
                                    FormAlertaRollos.ShowDialog()
                                End If
                            Else
                                Hora = DateTime.Now
                                DtHoraVenta = DateTime.Parse(HoraVenta)
                                ' Second warning: two hours before, for example at 12:00 for
                                ' "14:00". It is checked only when the four-hour match fails,
                                ' which is always the case at a different minute.
                                DtHoraVenta = DtHoraVenta.AddHours(-2)
                                If Hora.Hour = DtHoraVenta.Hour And Hora.Minute = DtHoraVenta.Minute Then
                                    If Not Funciones.EstaAbierto(FormAlertaRollos) Then
                                        FormAlertaRollos.banderaalerta = True
                                        FormAlertaRollos.TimerColorFondo.Enabled = True
                                        FormAlertaRollos.ShowDialog()
                                    End If
                                End If
                            End If

                        End If
                    End If
                Next
            ElseIf Alarma = "0" Then
                ' Turning the setting off closes an open alert by disposing it. PreguntarUsuario
                ' is cleared first so the form sees the shutdown as not user-driven.
                If Funciones.EstaAbierto(FormAlertaRollos) Then
                    FormAlertaRollos.PreguntarUsuario = False
                    FormAlertaRollos.Dispose()
                End If
            End If
        Catch ex As Exception
            ' Errors from any configured time end the whole loop, so the times after the failing
            ' one are not checked on this tick.
            cnx.Log(ex.Message, Me.Name, "TimerAlertaRollos_Tick")
        End Try
    End Sub

    Private Sub SupervisorDeRollosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupervisorDeRollosToolStripMenuItem.Click
        FormSupervisionRollos.Show()
    End Sub

    Private Sub PanelPendiente_Paint(sender As Object, e As PaintEventArgs) Handles PanelPendiente.Paint

    End Sub

    Private Sub AaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AaToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem.Click

    End Sub

    Private Sub CatalogosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CatalogosToolStripMenuItem.Click

    End Sub

    Private Sub ArticulosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArticulosToolStripMenuItem.Click

    End Sub

    Private Sub TesoreriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TesoreriaToolStripMenuItem.Click

    End Sub

    Private Sub CajaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CajaToolStripMenuItem.Click

    End Sub

    Private Sub ComprasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasToolStripMenuItem.Click

    End Sub

    Private Sub GastosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GastosToolStripMenuItem.Click

    End Sub

    Private Sub DireccionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DireccionesToolStripMenuItem.Click

    End Sub

    Private Sub AuditoriaPlantaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AuditoriaPlantaToolStripMenuItem.Click

    End Sub

    Private Sub ComprasInternasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ComprasInternasToolStripMenuItem.Click

    End Sub

    Private Sub CompraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CompraToolStripMenuItem.Click

    End Sub

    Private Sub ReporteDeInventariosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReporteDeInventariosToolStripMenuItem.Click

    End Sub

    Private Sub ReporteDeProveedoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReporteDeProveedoresToolStripMenuItem.Click
        FormProveedoresReporte.Show()
    End Sub
    Private Sub ReportePanColchonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportePanColchonToolStripMenuItem.Click
        FormReportePedidoPan.Show()
    End Sub

    Private Sub AumentoPedidoPanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AumentoPedidoPanToolStripMenuItem.Click
        FormAumentoPedidoPan.Show()
    End Sub

    Private Sub CambioDiaDescansoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CambioDiaDescansoToolStripMenuItem.Click
        FormDescansoCambio.Show()
    End Sub

    Private Sub SupervisorDeHorneadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupervisorDeHorneadosToolStripMenuItem.Click
        FormSupervisorHorneados.Show()
    End Sub

    Private Sub ReporteDePunteroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReporteDePunteroToolStripMenuItem.Click
        FormReportePuntero.Show()
    End Sub

    ''' <summary>
    ''' Places the forecast panel at a fixed position and size, shows it, and loads its data right
    ''' away. This opens the panel as well as refreshing it.
    ''' </summary>
    Private Sub TSHorneados_Click(sender As Object, e As EventArgs) Handles TSHorneados.Click
        PnlProyeccionSucursales.Location = New Point(640, 145)
        PnlProyeccionSucursales.Size = New Size(325, 534)
        dgvProyeccionSucursales.Size = New Size(302, 470)
        PnlProyeccionSucursales.Visible = True

        buscarProySuc()
    End Sub
    Private Sub btnBuscarProySuc_Click(sender As Object, e As EventArgs) Handles btnBuscarProySuc.Click
        buscarProySuc()
    End Sub
    ''' <summary>
    ''' Loads the active forecast rows recorded today for each branch and binds them to the grid.
    ''' formatoDvg runs after every load, so colours follow the fresh values each time.
    ''' </summary>
    Private Sub buscarProySuc()
        Try
            Dim tabla As DataTable
            ' The column aliases here (ID_ARTICULOPRONOSTICOS, ID_SUCURSAL, SUCURSAL, ID_ARTICULO,
            ' DISPONIBLE) are the names formatoDvg looks up. Renaming one makes that lookup return
            ' no column, and the resulting error reaches the catch blocks below.
            tabla = cnx.DataTable("SELECT AP.ID_ARTICULOPRONOSTICOS, AP.ID_SUCURSAL, S.NOMBRE AS SUCURSAL, AP.ID_ARTICULO, AP.DISPONIBLE FROM ARTICULOPRONOSTICOS AP INNER JOIN SUCURSAL S ON S.ID_SUCURSAL=AP.ID_SUCURSAL WHERE DATE(AP.FECHAALTA)=CURDATE() AND AP.STATUS=1;")
            dgvProyeccionSucursales.DataSource = tabla

            formatoDvg()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBuscarProySuc_Click()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarProySuc_Click()")
        End Try
    End Sub
    ''' <summary>
    ''' Hides the key columns, centres the content, bolds the branch and availability cells, and
    ''' colours each availability cell by its value. It expects the grid to be already bound to the
    ''' result of buscarProySuc.
    ''' </summary>
    Private Sub formatoDvg()
        dgvProyeccionSucursales.Columns("ID_ARTICULOPRONOSTICOS").Visible = False
        dgvProyeccionSucursales.Columns("ID_SUCURSAL").Visible = False
        dgvProyeccionSucursales.Columns("ID_ARTICULO").Visible = False

        dgvProyeccionSucursales.Columns("SUCURSAL").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        dgvProyeccionSucursales.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvProyeccionSucursales.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvProyeccionSucursales.AutoResizeColumns()
        dgvProyeccionSucursales.AllowUserToOrderColumns = False

        Dim estiloBold = New DataGridViewCellStyle()
        estiloBold.Font = New Font(dgvProyeccionSucursales.Font, FontStyle.Bold)

        dgvProyeccionSucursales.Columns("DISPONIBLE").DefaultCellStyle = estiloBold
        ' Availability shows with two decimals, so 3 displays as "3.00".
        dgvProyeccionSucursales.Columns("DISPONIBLE").DefaultCellStyle.Format = "#0.00"

        Funciones.AlternarColoresGrid(dgvProyeccionSucursales)


        ' Sorting by clicking a header is turned off for every column, and column drag-reordering
        ' is disabled above. The grid keeps the order returned by the query.
        For Each c As DataGridViewColumn In dgvProyeccionSucursales.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        For Each r As DataGridViewRow In dgvProyeccionSucursales.Rows
            r.Cells("SUCURSAL").Style = estiloBold

            ' The thresholds centre on 2. For example, 1.5 turns red, 2 turns dark orange and 3
            ' turns green; in each case the text turns white.
            If r.Cells("DISPONIBLE").Value < 2 Then
                r.Cells("DISPONIBLE").Style.BackColor = Color.Red
                r.Cells("DISPONIBLE").Style.ForeColor = Color.White
            ElseIf r.Cells("DISPONIBLE").Value > 2 Then
                r.Cells("DISPONIBLE").Style.BackColor = Color.Green
                r.Cells("DISPONIBLE").Style.ForeColor = Color.White
            ElseIf r.Cells("DISPONIBLE").Value = 2 Then
                r.Cells("DISPONIBLE").Style.BackColor = Color.DarkOrange
                r.Cells("DISPONIBLE").Style.ForeColor = Color.White
            End If
        Next
    End Sub
    ''' <summary>
    ''' Hiding the panel leaves the grid's data in place; the next open reloads it through
    ''' buscarProySuc anyway.
    ''' </summary>
    Private Sub btnCerrarProySuc_Click(sender As Object, e As EventArgs) Handles btnCerrarProySuc.Click
        PnlProyeccionSucursales.Visible = False
        TSHorneados.Visible = True
    End Sub

    Private Sub PresupuestoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PresupuestoToolStripMenuItem.Click
        ' User 1023 gets access no matter the profile; everyone else needs profile 17, 7 or 5.
        If IDUsuario = 1023 Or IDPerfil = 17 Or IDPerfil = 7 Or IDPerfil = 5 Then
            FormPresupuestos.ShowDialog()
        Else
            ShowMessage.ShowMsg("Solo personal de análisis de presupuestos o tesorería puede ver ésta información.", ShowMsgImage.Info)
        End If
    End Sub

    Private Sub PeriodosPresupuestoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PeriodosPresupuestoToolStripMenuItem.Click
        ' Same profile list as the budget item, without the user exception.
        If IDPerfil = 17 Or IDPerfil = 7 Or IDPerfil = 5 Then
            FormPeriodosPresupuesto.ShowDialog()
        Else
            ShowMessage.ShowMsg("Solo personal de análisis de presupuestos o tesorería puede ver ésta información.", ShowMsgImage.Info)
        End If
    End Sub

    Private Sub CreadorDeEventosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreadorDeEventosToolStripMenuItem.Click
        FormEventos.Show()
    End Sub

    Private Sub ProyecciónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProyecciónToolStripMenuItem.Click

    End Sub

    Private Sub AjusteInventarioArticulosSucursalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AjusteInventarioArticulosSucursalToolStripMenuItem.Click
        ' Access here depends on the user id rather than the profile: only users 5 and 2472 may
        ' open the adjustment window.
        If IDUsuario = 5 Or IDUsuario = 2472 Then
            FormAjusteInventarioArticulosSucursal.Show()
        Else
            ShowMessage.ShowMsg("NO CUENTA CON LOS PERMISOS PARA ESTA VENTANA.", ShowMsgImage.Info)
        End If
    End Sub

    Private Sub CodigosDeBarraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CodigosDeBarraToolStripMenuItem.Click
        FormAltaArticulosCodigosBarra.Show()
    End Sub

    Private Sub DefiniciónDeCostosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DefiniciónDeCostosToolStripMenuItem.Click
        FormDefinicionCostos.Show()
    End Sub
End Class
