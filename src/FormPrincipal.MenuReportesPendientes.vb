' Handles the main form's menu, timer and background-worker events for reports, inventory and
' reminders. Most menu handlers just open another form, either modally with ShowDialog or modeless
' with Show. A few handlers first run inventario checks, and any of those checks can keep the form
' from opening. When the form is first shown it fills the pending-items grid, loads the logo, runs
' the event reminder, applies window permissions and may raise the roll alert. The timerEvento
' tick retires past events and runs the reminder again, and the reminder itself sets that timer's
' interval. The bgwEspera worker keeps a splash screen busy until the shared finProceso flag is
' set or cancellation is requested, and on completion it re-enables formulario.
Option Strict Off
Imports WindowsApplication1.PruebaDB
Imports Newtonsoft.Json
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar.Rendering
Imports System.Timers
Imports System.Threading
Imports DevComponents.DotNetBar
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar.Controls

Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads a configured target and hands it to Process as the file to start. A blank setting does
    ''' nothing, and a target that cannot be started is logged and reported to the user.
    ''' </summary>
    Private Sub tResultadosEncuestas_Click(sender As Object, e As EventArgs) Handles tResultadosEncuestas.Click
        Dim Proceso As New Process
        Dim link As String = ""

        ' The setting is queried on every click, so a change in configuracionesauditoria takes
        ' effect without restarting the program.
        link = cnx.DevolverCAMPO(Me.Name, "select valor from configuracionesauditoria where configuracion='RESULTADO_ENCUESTAS'")

        ' Trim makes a value of only spaces count as empty, and such a value skips the launch
        ' without any message.
        If Trim(link).Length > 0 Then
            Try
                With Proceso
                    .StartInfo.FileName = link
                    .Start()
                End With
            Catch ex As Exception
                ' The exception text is logged under this handler's name before the user sees the
                ' generic message.
                cnx.Log(ex.Message, Me.Name, "tResultadosEncuestas_Click")
                ShowMessage.ShowMsg("No se ha encontrado la página " & _
                                    vbCrLf & "de los resultados de las encuestas, " & _
                                       vbCrLf & "contácte el departamento de sistemas. Por favor.", ShowMsgImage.Alert)
            End Try
        End If

    End Sub

    Private Sub tFormReporteGraficoVentasCallCenter_Click(sender As Object, e As EventArgs) Handles tFormReporteGraficoVentasCallCenter.Click
        FormReporteGraficoVentasCallCenter.ShowDialog()
    End Sub

    Private Sub tFormReporteProveedores_Click(sender As Object, e As EventArgs) Handles tFormReporteProveedores.Click
        FormProveedoresReporte.ShowDialog()
    End Sub

    Private Sub tFormReporteGastosAcreedores_Click(sender As Object, e As EventArgs) Handles tFormReporteGastosAcreedores.Click
        FormReporteGastosAcreedores.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the wait splash, then cycles its progress bar until either finProceso becomes True or
    ''' the worker is cancelled. The loop condition Value = 0 stays true because each pass resets
    ''' the bar to 0. Only the two Exit Do branches end the loop.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles bgwEspera.DoWork
        Funciones.invocarSplashEspera()

        SplashScreen1.ProgressBar1.Value = 0

        ' Each pass calls Increment with 0, 1, 2 … 10000. The running total passes the bar's
        ' Maximum almost immediately, and Increment clamps at Maximum, so the bar fills and is
        ' then reset to empty on every pass.
        Do While SplashScreen1.ProgressBar1.Value = 0
            For i = 0 To 10000
                SplashScreen1.ProgressBar1.Increment(i)
            Next
            SplashScreen1.ProgressBar1.Value = 0

            ' finProceso is the shared completion flag. When it is True, the splash is disposed
            ' and e.Cancel makes RunWorkerCompleted report the run as cancelled.
            If finProceso = True Then
                SplashScreen1.ProgressBar1.Value = 1
                SplashScreen1.Dispose()
                e.Cancel = True
                Exit Do
            End If

            ' WorkerSupportsCancellation is switched on inside the loop.
            ' BackgroundWorker.CancelAsync throws while this is False, so a cancel request works
            ' only after the first pass has run this line.
            bgwEspera.WorkerSupportsCancellation = True
            If bgwEspera.CancellationPending Then
                e.Cancel = True 'termina programa
                SplashScreen1.Dispose() 'donde se invoco el bgwEspera se cierrar el splash
                Exit Do
            End If

        Loop

        ' The flag is cleared on both exit paths so the next run of the worker waits again instead
        ' of stopping on its first pass.
        finProceso = False
    End Sub


    Private Sub tFormVentasVsRetiros_Click(sender As Object, e As EventArgs) Handles tFormVentasVsRetiros.Click
        FormVentasVsRetiros.ShowDialog()
    End Sub

    Private Sub tFormReporteTiemposCallcenter_Click(sender As Object, e As EventArgs) Handles tFormReporteTiemposCallcenter.Click
        ' Opened modeless with Show, so the main menu stays usable while this report is open,
        ' unlike the ShowDialog handlers.
        FormReporteTiemposCallcenter.Show()
    End Sub

    Private Sub tFormReporteRetirosdeValores_Click(sender As Object, e As EventArgs) Handles tFormReporteRetirosdeValores.Click
        FormReporteRetirosdeValores.ShowDialog()
    End Sub

    Private Sub tFormReimpresionDeTickets_Click(sender As Object, e As EventArgs) Handles tFormReimpresionDeTickets.Click
        FormReimpresionDeTickets.ShowDialog()
    End Sub

    Private Sub tFormReporteVentasComparativas_Click(sender As Object, e As EventArgs) Handles tFormReporteVentasComparativas.Click
        FormReporteVentasComparativas.ShowDialog()
    End Sub
    Private Sub tFormReporteVentasDeSucursalPorPiezas_Click(sender As Object, e As EventArgs)
        FormReporteVentasDeSucursalPorPiezas.ShowDialog()
    End Sub

    Private Sub tFormConcentradoPedidoAreas_Click(sender As Object, e As EventArgs) Handles tFormConcentradoPedidoAreas.Click
        FormConcentradoPedidoAreas.ShowDialog()
    End Sub

    Private Sub tFormReporteComprasPorAreas_Click(sender As Object, e As EventArgs) Handles tFormReporteComprasPorAreas.Click
        FormReporteComprasPorAreas.ShowDialog()
    End Sub

    Private Sub RelaciónSucursalVentaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFrmRelacionVentaSucursal.Click
        FrmRelacionVentaSucursal.ShowDialog()
    End Sub
    Private Sub tFormBajaArticulosxMovimientos_Click(sender As Object, e As EventArgs) Handles tFormBajaArticulosxMovimientos.Click
        FormBajaArticulosxMovimientos.ShowDialog()
    End Sub
    Private Sub tFormReporteIncidenciasSucursal_Click(sender As Object, e As EventArgs) Handles tFormReporteIncidenciasSucursal.Click
        FormReporteIncidenciasSucursal.ShowDialog()
    End Sub
    Private Sub tfrmFactorProductividad_Click(sender As Object, e As EventArgs) Handles tfrmFactorProductividad.Click
        frmFactorProductividad.ShowDialog()
    End Sub

    ''' <summary>
    ''' The credit-note form opens only when fnInventarioCapturado returns True for the current
    ''' branch. A False result leaves the click with no visible effect here.
    ''' </summary>
    Private Sub tFormNotaCredito_Click(sender As Object, e As EventArgs) Handles tFormNotaCredito.Click
        If inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) = False Then

        Else
            FormNotaCredito.ShowDialog()
        End If
    End Sub

    Private Sub tFormAsignarFacturaCompraProveedor_Click(sender As Object, e As EventArgs) Handles tFormAsignarFacturaCompraProveedor.Click
        FormAsignarFacturaCompraProveedor.ShowDialog()
    End Sub

    Private Sub tFormPlataformaDescuentoInventario_Click(sender As Object, e As EventArgs) Handles tFormPlataformaDescuentoInventario.Click
        FormPlataformaDescuentoInventario.ShowDialog()
    End Sub

    Private Sub tFormActualizarCompuestos_Click(sender As Object, e As EventArgs) Handles tFormActualizarCompuestos.Click
        FormActualizarCompuestos.ShowDialog()
    End Sub

    Private Sub tFormCatalogoVentanaDetalles_Click(sender As Object, e As EventArgs) Handles tFormCatalogoVentanaDetalles.Click
        FormCatalogoVentanaDetalles.ShowDialog()
    End Sub

    Private Sub tFormReporteProduccionSucursales_Click(sender As Object, e As EventArgs) Handles tFormReporteProduccionSucursales.Click
        FormReporteProduccionSucursales.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs when bgwEspera ends, whether it was cancelled or not, and gives input and focus back to
    ''' formulario.
    ''' </summary>
    Private Sub bgwEspera_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwEspera.RunWorkerCompleted
        formulario.Enabled = True
        formulario.Activate()
    End Sub

    Private Sub tFormTendenciaArticulo_Click(sender As Object, e As EventArgs) Handles tFormTendenciaArticulo.Click
        FormTendenciaArticulo.Show()
    End Sub

    Private Sub tFormCorteFacturaCompras_Click(sender As Object, e As EventArgs) Handles tFormCorteFacturaCompras.Click
        FormCorteFacturaCompras.Show()
    End Sub

    Private Sub ReporteComparativoVentasYComprasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormReporteComparativoComprasVentas.Click
        FormReporteComparativoComprasVentas.Show()
    End Sub

    Private Sub tFormAltaColores_Click(sender As Object, e As EventArgs) Handles tFormAltaColores.Click
        FormAltaColores.Show()
    End Sub
    Private Sub tFormProyeccionArticulos_Click(sender As Object, e As EventArgs)
        FormProyeccionArticulos.Show()
    End Sub
    Private Sub tFormReporteCompensaciones_Click(sender As Object, e As EventArgs) Handles tFormReporteCompensaciones.Click
        FormReporteCompensaciones.Show()
    End Sub

    Private Sub tFormReporteRepartidores_Click(sender As Object, e As EventArgs) Handles tFormReporteRepartidores.Click
        FormReporteRepartidores.Show()
    End Sub

    ''' <summary>
    ''' Pending deliveries take priority: if comprasPendientes returns True, the
    ''' purchase-confirmation form opens instead. Otherwise the area inventory opens only when
    ''' checarHoraOperacion is True and pararOperaciones is False.
    ''' </summary>
    Private Sub tFormInventarioFisicoPlantaArea_Click(sender As Object, e As EventArgs) Handles tFormInventarioFisicoPlantaArea.Click

        'comprobar si hay compras pendientes de entregar
        If inventario.comprasPendientes(Me.Name, IDSucursal, True) = True Then
            FormConfirmarCompra.ShowDialog()
        Else

            If inventario.checarHoraOperacion(Me.Name, IDSucursal, "") = True Then
                If inventario.pararOperaciones(Me.Name, IDSucursal, "") = False Then
                    FormInventarioFisicoPlantaArea.ShowDialog()
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' The daily count form opens only after a fixed sequence of checks, and the first check that
    ''' blocks ends the handler. fnareasevaluarinvcomisariato and fnHorarioCapturaInventarioFisico
    ''' block on False. The purchase, route and authorization checks block on True.
    ''' </summary>
    Private Sub tFormInventarioFisicoDiario_Click(sender As Object, e As EventArgs) Handles tFormInventarioFisicoDiario.Click

        If inventario.fnareasevaluarinvcomisariato(Me.Name) = False Then
            Exit Sub
        End If

        'comprobar si hay compras pendientes de entregar
        If inventario.comprasPendientes(Me.Name, IDSucursal, True) = True Then
            ' Opening the purchase-confirmation form replaces the daily count for this click. The
            ' user must click again after confirming.
            FormConfirmarCompra.ShowDialog()
        Else
            ' The branch name is read by ID for the route and schedule messages below.
            Dim NombreSucursal2 As String = cnx.DevolverCAMPO(Me.Name, "SELECT NOMBRE FROM SUCURSAL WHERE ID_SUCURSAL = " & IDSucursal & ";")

            If inventario.checarHoraOperacion(Me.Name, IDSucursal, "") = True Then

                ' These purchase checks exit without a message of their own in this handler.
                If inventario.comprassinrevisar(Me.Name, IDSucursal, True) = True Then
                    Exit Sub
                End If
                If inventario.comprassinautorizar(Me.Name, IDSucursal, True) = True Then
                    Exit Sub
                End If
                ' Sales still waiting for a route block the count, and the message names the
                ' branch.
                If inventario.VentasSinRuta(Me.Name, IDSucursal, True) = True Then
                    ShowMessage.ShowMsg("EXISTEN VENTAS PENDIENTES DE DAR RUTA PARA LA SUCURSAL: " & NombreSucursal2 & " VERIFIQUE POR FAVOR..")
                    Exit Sub
                End If
                If inventario.compraspendientesautorizar(Me.Name, IDSucursal, True) = True Then
                    Exit Sub
                End If
                ' A False result means the capture time has not been reached yet, so the count is
                ' refused with a message naming the branch.
                If inventario.fnHorarioCapturaInventarioFisico(Me.Name) = False Then
                    ShowMessage.ShowMsg("NO SE HA CUMPLIDO LA HORA PARA CAPTURAR INVENTARIO DE " & NombreSucursal2 & " VERIFIQUE POR FAVOR..")
                    Exit Sub
                End If

                ' Looks for a status-2 inventariofisico row for this branch created today. Only
                ' when devolverRegistro reports none does the capture form open, so a second daily
                ' count is refused.
                If cnx.devolverRegistro(Me.Name, "select id_inventariofisico from inventariofisico where id_sucursal='" & IDSucursal & "' and date(fechaalta)=date(now()) and status=2 limit 1") = False Then
                    FormInventarioFisicoDiario.ShowDialog()
                Else
                    ShowMessage.ShowMsg("Ya se a capturado el inventario diario del área: " & NombreSucursal)
                End If

            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' Any inventariofisico row for this branch created today with a status other than 0 counts as
    ''' captured here. This rule is looser than the status-2 test used by the daily count.
    ''' </summary>
    Private Sub tfrmControlInventarioAreas_Click(sender As Object, e As EventArgs) Handles tfrmControlInventarioAreas.Click
        'verificar que se haya capturado el inventario diario
        If cnx.devolverRegistro(Me.Name, "select id_inventariofisico from inventariofisico where id_sucursal='" & IDSucursal & "' and date(fechaalta)=date(now()) and status <> 0 limit 1") = True Then
            frmControlInventarioAreas.ShowDialog()
        Else
            ' These four profile IDs may open the control screen even when today's count has not
            ' been captured.
            If IDPerfil = 5 Or IDPerfil = 30 Or IDPerfil = 7 Or IDPerfil = 28 Then
                frmControlInventarioAreas.ShowDialog()
            Else
                ShowMessage.ShowMsg("Es necesario capturar el inventario fisico diario para continuar.", ShowMsgImage.Alert)
            End If
        End If

    End Sub
    Private Sub FIltroDeArticulosParaReporteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormFiltroArticulos.Click
        FormFiltroArticulos.ShowDialog()
    End Sub
    Private Sub TSActualizarPermisos_Click(sender As Object, e As EventArgs) Handles TSActualizarPermisos.Click
        ' Permissions are reloaded through iniciar only when CheckForm(Nothing) returns Nothing.
        ' The message treats any other result as other forms still being open.
        If Funciones.CheckForm(Nothing) Is Nothing Then
            Me.iniciar()
            ShowMessage.ShowMsg("Se actualizaron los permisos con éxito")
        Else
            ShowMessage.ShowMsg("Cierre los formularios abiertos para poder actualizar los permisos.", ShowMsgImage.Alert)
        End If

    End Sub

    Private Sub tFormReporteSatisfacionTiempos_Click(sender As Object, e As EventArgs) Handles tFormReporteSatisfacionTiempos.Click
        FormReporteSatisfacionTiempos.Show()
    End Sub


    Private Sub tVentasExternas_Click(sender As Object, e As EventArgs) Handles tFormVentasExternas.Click
        FormVentasExternas.ShowDialog()
    End Sub

    Private Sub tFormReporteVentasExternas_Click(sender As Object, e As EventArgs)
        FormReporteVentasExternas.Show()
    End Sub

    Private Sub tFormReporteTiemposMostrador_Click(sender As Object, e As EventArgs) Handles tFormReporteTiemposMostrador.Click
        FormReporteTiemposMostrador.Show()
    End Sub
    Private Sub tFormTicketPromedioComparativo_Click(sender As Object, e As EventArgs) Handles tFormReporteTicketPromedioComparativo.Click
        FormReporteTicketPromedioComparativo.Show()
    End Sub

    ''' <summary>
    ''' The timer is stopped before correoCallcenter so ticks cannot pile up while the mail runs. It
    ''' is restarted only after a successful send. If correoCallcenter throws, the Catch logs the
    ''' error and the timer stays stopped.
    ''' </summary>
    Private Sub timerReporteAutomatico_Tick(sender As Object, e As EventArgs) Handles timerReporteAutomatico.Tick
        Try
            timerReporteAutomatico.Stop()
            Funciones.correoCallcenter()

            timerReporteAutomatico.Start()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "timerReporteAutomatico_Tick")
        End Try
    End Sub

    Private Sub tFormEntrasSalidasDeInventario_Click(sender As Object, e As EventArgs) Handles tFormEntrasSalidasDeInventario.Click

        FormEntrasSalidasDeInventario.Show()
    End Sub
    Private Sub tFormPronosticoVentas_Click(sender As Object, e As EventArgs)
        FormReportePronosticoVentas.ShowDialog()
    End Sub

    Private Sub tFormReporteCancelacionVentas_Click(sender As Object, e As EventArgs)
        FormReporteCancelacionVentas.ShowDialog()
    End Sub

    Private Sub tFormReporteContrareciboFactura_Click(sender As Object, e As EventArgs) Handles tFormReporteContrareciboFactura.Click
        FormReporteContrareciboFactura.ShowDialog()
    End Sub

    Private Sub tFormContraRecibos_Click_1(sender As Object, e As EventArgs) Handles tFormContraRecibos.Click
        FormContraRecibos.ShowDialog()
    End Sub

    Private Sub tFormReporteVentasCallCenter_Click(sender As Object, e As EventArgs) Handles tFormReporteVentasCallCenter.Click
        FormReporteVentasCallCenter.ShowDialog()
    End Sub

    ''' <summary>
    ''' Startup sequence once the window is visible: pending list and grid colours, logo, reminders,
    ''' window permissions, the oil-change order, then the roll alert.
    ''' </summary>
    Private Sub FormPrincipal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim csa As String = ""
        Dim pedido As ClassPedidosAceite

        Dim disponibles As String = ""
        Dim table As New DataTable

        Pendientes()
        Funciones.AlternarColoresGrid(gridPendientes)

        Dim LOGO As String = ""
        LOGO = "select img from imagen where status = 1;"
        table = cnx.DataTable(LOGO)
        ' Every status-1 image is converted in turn, so with several rows the last one read
        ' becomes the logo. With no rows, imglogo keeps whatever value it already held.
        For Each r As DataRow In table.Rows
            imglogo = Funciones.Bytes_Imagen(r(0))
        Next
        PictureBox2.Image = imglogo

        recordatorio()

        perfil.PermisosVentana(Me)

        pedido = New ClassPedidosAceite()
        Dim pedidoAutomatico As New ClassPedidoAutomaticoAceite
        ' pedidoCambioAceite runs on every startup, before the roll alert check.
        pedido.pedidoCambioAceite()


        csa = cnx.DevolverCAMPO(Me.Name, "SELECT valor FROM configuracionesauditoria WHERE CONFIGURACION = 'ALARMA PEDIDOS ESPECIALES ROLLO';")

        ' The roll alarm applies only to branch 17 with the setting equal to "1". The query sums
        ' the quantity of article 598 in today's active special orders that are neither filled nor
        ' delivered.
        If csa = "1" And IDSucursal = 17 Then
            disponibles = cnx.DevolverCAMPO(Me.Name, "SELECT SUM(cantidad) cantidad" & vbCrLf & _
                                                      "FROM pedidoespecial p" & vbCrLf & _
                                                      "INNER JOIN pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial" & vbCrLf & _
                                                      "WHERE DATE(p.fechaentrega) = CURDATE() AND p.status = 1 AND pd.status = 1 AND pd.id_articulo = 598 AND p.surtido = 0 AND entregado = 0;")

            ' An empty result skips the alert entirely.
            If Not disponibles = "" Then


                ' Both operands are strings, so this is a text comparison rather than a numeric
                ' one. For example, "5" and "12" both compare greater than "0".
                If disponibles > "0" Then

                    ' The flags are set before the dialog opens so it starts with the colour timer
                    ' running. The dialog is shown only if EstaAbierto reports it is not already
                    ' open.
                    FormAlertaRollos.PreguntarUsuario = True
                    If Not Funciones.EstaAbierto(FormAlertaRollos) Then
                        FormAlertaRollos.banderaalerta = True
                        FormAlertaRollos.TimerColorFondo.Enabled = True
                        FormAlertaRollos.ShowDialog()
                    End If

                End If
            End If

        End If


    End Sub


    ''' <summary>
    ''' Reads the reminder settings, builds a date filter for programacionevento from the configured
    ''' day offsets, and shows FormRecordatorio if any active event matches and the user's profile
    ''' is listed.
    ''' </summary>
    Private Sub recordatorio()
        Dim csa, queryDIAS As String
        Dim DIAS() As String = Nothing
        Dim query As String = ""
        query = "SELECT valor FROM configuracionesauditoria WHERE id_configuracionesauditoria = 16; "
        csa = cnx.DevolverCAMPO(Me.Name, query)
        ' The value is expected as "day offsets/hours", e.g. "0,1,3/2": remind about events today,
        ' tomorrow and in three days, and repeat every 2 hours. DIAS and the timer interval are
        ' only set when a slash is present; without one there is nothing to remind.
        If csa.Contains("/") Then
            Dim vector() As String = Split(csa, "/")
            queryDIAS = vector(0)
            DIAS = Split(queryDIAS, ",")
            Dim hora() As String = Split(vector(1), ",")
            ' The first hour value is turned into milliseconds. For example, "2" gives 2 × 60 × 60
            ' × 1000 = 7,200,000, so timerEvento fires every two hours.
            timerEvento.Interval = hora(0) * 60 * 60 * 1000
        End If
        If DIAS Is Nothing Then Exit Sub

        Dim wheredia As String = ""
        ' Each offset adds one clause. For "0,1,3" the filter matches events dated today, tomorrow
        ' and three days from now.
        For Each d As String In DIAS
            wheredia = wheredia + "OR DATE(diaevento) = DATE(DATE_ADD(NOW(), INTERVAL " & d & " DAY))"
            Continue For
        Next

        ' TrimStart strips the leading "OR" from the first clause only. "OR DATE(a)OR DATE(b)"
        ' becomes " DATE(a)OR DATE(b)", because trimming stops at the space.
        wheredia = wheredia.TrimStart(New Char() {"O", "R"})


        query = "SELECT CONCAT(c.nombre,' ', TRIM(c.apellido)) AS nombre,DATE(diaevento),IFNULL(informacion,'NO HAY INFORMACION DISPONIBLE SOBRE EL EVENTO') FROM programacionevento pv INNER JOIN cliente c " & _
                "ON c.id_cliente = pv.id_cliente AND c.id_sucursal = pv.id_clientesucursal WHERE pv.status = 1 AND(" + wheredia + ") ORDER BY id_programacionevento;"
        ' Setting 17 holds the allowed profile IDs separated by commas. The current IDPerfil must
        ' match an entry exactly as text, so "5,28" matches 5, but "5, 28" would give " 28" and
        ' would not match 28.
        Dim queryPerfiles As String = "SELECT valor FROM configuracionesauditoria WHERE id_configuracionesauditoria = 17;"
        Dim perfiles() As String = Split(cnx.DevolverCAMPO(Me.Name, queryPerfiles), ",")

        ' DevolverCAMPO is used here only to test whether the event query returns anything.
        If cnx.DevolverCAMPO(Me.Name, query) <> "" And perfiles.Contains(CStr(IDPerfil)) Then
            ' The active window is saved and restored around Show, so the TopMost reminder stays
            ' visible without taking focus from the user.
            Dim ventanaactiva As Integer = User32.GetActiveWindow()
            FormRecordatorio.TopMost = True
            FormRecordatorio.Show()
            User32.SetActiveWindow(ventanaactiva)
        End If
    End Sub
    Private Sub ImagenesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImagenesToolStripMenuItem.Click
        Prueba.ShowDialog()
    End Sub

    Private Sub tFormReporteOrdenesServicio_Click(sender As Object, e As EventArgs) Handles tFormReporteOrdenesServicio.Click
        FormReporteOrdenesServicio.ShowDialog()
    End Sub
    Private Sub tFormProgramacionEvento_Click(sender As Object, e As EventArgs) Handles tFormProgramacionEvento.Click
        FormProgramacionEvento.ShowDialog()
    End Sub
    ''' <summary>
    ''' Events whose diaevento is already past are set to status 0 before the reminder reruns. An
    ''' event stored as today at 00:00 is already before NOW(), so after the first tick it no longer
    ''' counts for offset 0.
    ''' </summary>
    Private Sub timerEvento_Tick(sender As Object, e As EventArgs) Handles timerEvento.Tick
        Dim query As String
        query = "UPDATE programacionevento SET status = 0 WHERE diaevento  < NOW() and status = 1"

        cnx.manipuladorDatos(query, False)
        recordatorio()
    End Sub

    ''' <summary>
    ''' Report mode, an empty sucursal and the Excel button are assigned on the default instance
    ''' before each opening.
    ''' </summary>
    Private Sub TSProduccion_Click(sender As Object, e As EventArgs) Handles TSProduccion.Click
        FormProducciones.reporte = True
        FormProducciones.sucursal = ""
        FormProducciones.TSExcel.Visible = True
        FormProducciones.ShowDialog()
    End Sub

    Private Sub RastreoDePedidosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tTestService.Click
        TestService.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds the pending-items grid from scratch: inventory reminders for branches other than 1,
    ''' plus stock-limit warnings for branches 16 and 17. Any error is logged, and the grid keeps
    ''' the rows added so far.
    ''' </summary>
    Sub Pendientes()
        Dim table As DataTable
        Dim FechaAct As Date = Date.Now.Date
        Dim FechaActual As String = FechaAct.ToString("yyyy-MM-dd")
        Dim fechaVactual = DateTime.Now 'FECHA CON HORA 
        ' Last day of the current month. For example, in February of a leap year DaysInMonth
        ' returns 29, giving the 29th.
        Dim fecha As Date = New Date(Date.Now.Year, Date.Now.Month, Date.DaysInMonth(Date.Now.Year, fechaVactual.Month))
        Dim FechaFinMes As String = fecha.ToString("yyyy-MM-dd")
        Dim diaactual As DayOfWeek = FechaAct.DayOfWeek

        ' Clearing first keeps a refresh from duplicating rows.
        gridPendientes.Rows.Clear()

        Try

            If IDSucursal <> 1 Then ' SI ES DIFERENTE DE PEDIDO NACIONAL
                table = cnx.DataTable("SELECT * FROM inventariofisico WHERE date(fechaalta) = date(now()) and id_sucursal = " & IDSucursal)
                ' The reminder appears only when the branch has no inventariofisico row created
                ' today, whatever its status.
                If table.Rows.Count = 0 Then


                    ' Month-end outranks Thursday, and Thursday outranks daily. A Thursday that is
                    ' also the last day of the month shows only the month-end message.
                    If FechaActual = FechaFinMes Then

                        gridPendientes.Rows.Add("NO OLVIDE CAPTURAR EL INVENTARIO DE FIN DE MES")
                        PanelPendiente.Visible = True
                    ElseIf diaactual = DayOfWeek.Thursday Then

                        gridPendientes.Rows.Add("NO OLVIDE CAPTURAR EL INVENTARIO SEMANAL")
                        PanelPendiente.Visible = True
                    Else

                        gridPendientes.Rows.Add("NO OLVIDE CAPTURAR EL INVENTARIO DIARIO")
                        PanelPendiente.Visible = True

                    End If
                End If
            End If

            ' The two stock queries each add a row when devolverRegistro reports True. These rows
            ' do not make PanelPendiente visible, unlike the inventory reminders.
            If IDSucursal = 17 Or IDSucursal = 16 Then
                If cnx.devolverRegistro(Me.Name, "SELECT * FROM inventario WHERE id_sucursal = " & IDSucursal & " AND Existencia < Minimo AND status = 1") = True Then
                    gridPendientes.Rows.Add("HAY ARTICULOS QUE NO CUENTAN CON EXISTENCIA SUFICIENTE")
                End If

                If cnx.devolverRegistro(Me.Name, "SELECT * FROM inventario WHERE id_sucursal = " & IDSucursal & " AND Existencia > Maximo AND status = 1") = True Then
                    gridPendientes.Rows.Add("HAY ARTICULOS QUE SUPERÁN LA EXISTENCIA MÁXIMA")
                End If
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Pendientes()")
        End Try
    End Sub

    Private Sub pbtnRefrescar_Click(sender As Object, e As EventArgs) Handles pbtnRefrescar.Click
        ' Refreshing never hides the panel, even when the rebuilt list is empty.
        Pendientes()
    End Sub

    Private Sub pbtn_cerrar_Click(sender As Object, e As EventArgs) Handles pbtn_cerrar.Click
        ' Only hides the panel. Its rows remain, so TSPendientes or F10 can show them again.
        PanelPendiente.Visible = False

    End Sub

    Private Sub TSPendientes_Click(sender As Object, e As EventArgs) Handles TSPendientes.Click
        PanelPendiente.Visible = True
    End Sub

    Private Sub FormPrincipal_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' The form gets KeyDown for F10 only when KeyPreview is on or no child control has focus.
        If e.KeyCode = Keys.F10 Then

            PanelPendiente.Visible = True

        End If

    End Sub
    Private Sub tFormAnalisisDetalleVentaNuevo_Click(sender As Object, e As EventArgs) Handles tFormAnalisisDetalleVentaNuevo.Click
        FormAnalisisDetalleVentaNuevo.Show()
    End Sub

    Private Sub tFormAnalisisDetalleVentaTarjeta_Click(sender As Object, e As EventArgs) Handles tFormAnalisisDetalleVentaTarjeta.Click
        FormAnalisisDetalleVentaTarjeta.ShowDialog()
    End Sub

    Private Sub tFormConcentradoPaquetes_Click(sender As Object, e As EventArgs) Handles tFormConcentradoPaquetes.Click
        FormConcentradoPaquetes.Show()
    End Sub

    Private Sub tFormReporteCortesias_Click(sender As Object, e As EventArgs) Handles tFormReporteCortesias.Click
        FormReporteCortesias.ShowDialog()
    End Sub

    Private Sub tFormReporteVentaPromocion_Click(sender As Object, e As EventArgs) Handles tFormReporteVentaPromocion.Click
        FormReporteVentaPromocion.ShowDialog()
    End Sub

    Private Sub tFormReporteVentasDeSucursalPorPiezas_Click_1(sender As Object, e As EventArgs) Handles tFormReporteVentasDeSucursalPorPiezas.Click
        FormReporteVentasDeSucursalPorPiezas.ShowDialog()
    End Sub

    Private Sub tFormProyeccionArticulos_Click_1(sender As Object, e As EventArgs) Handles tFormProyeccionArticulos.Click
        FormProyeccionArticulos.Show()
    End Sub

    Private Sub tFormReporteVentasExternas_Click_1(sender As Object, e As EventArgs) Handles tFormReporteVentasExternas.Click
        FormReporteVentasExternas.Show()
    End Sub

    Private Sub tFormPronosticoVentas_Click_1(sender As Object, e As EventArgs) Handles tFormPronosticoVentas.Click
        FormReportePronosticoVentas.ShowDialog()
    End Sub

    Private Sub tFormReporteCancelacionVentas_Click_1(sender As Object, e As EventArgs) Handles tFormReporteCancelacionVentas.Click
        FormReporteCancelacionVentas.ShowDialog()
    End Sub

    Private Sub tFormReporteInventarioSucursales_Click(sender As Object, e As EventArgs) Handles tFormReporteInventarioSucursales.Click
        FormReporteInventarioSucursales.Show()
    End Sub

    Private Sub tFormReporteTraspasos_Click(sender As Object, e As EventArgs) Handles tFormReporteTraspasos.Click
        FormReporteTraspasos.ShowDialog()
    End Sub

    Private Sub tFormReporteComprasArticulos_Click(sender As Object, e As EventArgs) Handles tFormReporteComprasArticulos.Click
        FormReporteComprasArticulos.ShowDialog()
    End Sub

    Private Sub tFormReporteCompraDia_Click_1(sender As Object, e As EventArgs) Handles tFormReporteCompraDia.Click
        FormReporteCompraDia.ShowDialog()
    End Sub

    Private Sub tFormReporteFaltanteGrafico_Click_1(sender As Object, e As EventArgs) Handles tFormReporteFaltanteGrafico.Click
        FormReporteFaltanteGrafico.ShowDialog()
    End Sub

    Private Sub tFormPedidosEspeciales_Click(sender As Object, e As EventArgs) Handles tFormPedidosEspeciales.Click
        FormPedidosEspeciales.ShowDialog()
    End Sub

    Private Sub ReportesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportesToolStripMenuItem.Click

    End Sub

    Private Sub tFormReportePedidosEspeciales_Click(sender As Object, e As EventArgs) Handles tFormReportePedidosEspeciales.Click
        FormReportePedidosEspeciales.Show()
    End Sub

    Private Sub PedidosDeSucursalPorVentaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PedidosDeSucursalPorVentaToolStripMenuItem.Click
    End Sub

    Private Sub GeneraciónDeLotesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GeneraciónDeLotesToolStripMenuItem.Click
        FormLotes.ShowDialog()
    End Sub

    Private Sub TimerInvCorreo_Tick(sender As Object, e As EventArgs) Handles TimerInvCorreo.Tick
        Dim hora As String = "18:00:00"
        Dim mihora As String
        mihora = Now.ToString("HH:mm:ss")
    End Sub
    Private Sub AltaArticuloEtiquetaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormAltaCodeBar.Click
        FormAltaCodeBar.ShowDialog()
    End Sub

    Private Sub ImpresiónLotesPasadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tFormLotesPasados.Click
        FormLotesPasados.ShowDialog()
    End Sub

#Region "variables"
#End Region

End Class
