' Menu and toolbar handlers for the main window open the warehouse, expense, shortage, route and
' treasury windows through their default form instances, either modal with ShowDialog or modeless
' with Show. Some handlers check conditions before opening. inventario.fnInventarioCapturado runs
' first, then IDSucursal, IDPerfil or IDUsuario are tested, and the treasury cash windows depend
' on what ventas.VerificarCaja reports. The file also drives a payment reminder grid:
' MostrarRecordatorio loads the recurring expense details due this month, GastoVencido paints the
' overdue ones, and a double click moves an expense's start forward and reloads the grid. Database
' work goes through the shared cnx object, and the try blocks send errors to cnx.Log instead of
' showing them.
Imports MySql.Data.MySqlClient

Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

#Region "Almacen"

    ''' <summary>
    ''' Show opens the window modeless, so the main window stays usable while it is open. Clicking
    ''' again reaches the same default instance rather than building a second window.
    ''' </summary>
    Private Sub tFormInventario_Click(sender As System.Object, e As System.EventArgs) Handles tFormInventario.Click
        FormReporteValorInventario.Show()
    End Sub

    Private Sub tFormMovimientosInventarioFecha_Click(sender As System.Object, e As System.EventArgs) Handles tFormMovimientosInventarioFecha.Click
        ' ShowDialog blocks this handler and the main menu until the dialog closes. A modal form
        ' is hidden on close, not disposed, so the default instance keeps its field values for the
        ' next time it opens.
        FormMovimientosInventarioFecha.ShowDialog()
    End Sub

    Private Sub tFormAjustesInventarioSucursal_Click(sender As System.Object, e As System.EventArgs) Handles tFormAjustesInventarioSucursal.Click
        FormAjustesInventarioSucursal.ShowDialog()
    End Sub

    Private Sub tFormInventarioFisico_Click(sender As System.Object, e As System.EventArgs) Handles tFormInventarioFisico.Click
        ' Physical inventory opens modeless and has no gate here, unlike the plant variant further
        ' down, which first checks fnInventarioCapturado.
        FormInventarioFisico.Show()
    End Sub

    Private Sub tFormReporteMermaSucursal_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteMermaSucursal.Click
        FormReporteMermaSucursal.ShowDialog()
    End Sub

    Private Sub tFormInventarioSucursalCompensa_Click(sender As System.Object, e As System.EventArgs) Handles tFormInventarioSucursalCompensa.Click

        FormInventarioSucursalCompensa.ShowDialog()
    End Sub

    Private Sub tFormConcentradoExtras_Click(sender As System.Object, e As System.EventArgs) Handles tFormConcentradoExtras.Click
        ' Opened modeless, so it can stay open next to other windows.
        FormConcentradoExtras.Show()
    End Sub

    ''' <summary>
    ''' The handler name does not match the item it serves; the Handles clause wires it to
    ''' tFormModificarCostoArticulo.
    ''' </summary>
    Private Sub ModificarCostoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormModificarCostoArticulo.Click
        FormModificarCostoArticulo.ShowDialog()
    End Sub

    Private Sub tFormConcentradoVentasInternas_Click(sender As System.Object, e As System.EventArgs) Handles tFormConcentradoVentasInternas.Click
        FormConcentradoVentasInternas.ShowDialog()

    End Sub
#End Region

#Region "Otros"

    Private Sub tFormCorteDiario_Click(sender As System.Object, e As System.EventArgs) Handles tFormCorteDiario.Click
        ' Opens the daily cut modal.
        FormCorteDiario.ShowDialog()
    End Sub

    Private Sub tFormFaltantes_Click(sender As System.Object, e As System.EventArgs) Handles tFormFaltantes.Click

        FormFaltantes.ShowDialog()

    End Sub

    Private Sub tFormCuentasporPagar_Click(sender As System.Object, e As System.EventArgs) Handles tFormCuentasporPagar.Click
        FormCuentasporPagar.ShowDialog()
    End Sub

    ''' <summary>
    ''' Wired to the TSContrarecibos toolbar button, not to a menu item named like the handler.
    ''' </summary>
    Private Sub tFormContraRecibos_Click(sender As System.Object, e As System.EventArgs) Handles TSContrarecibos.Click
        FormContraRecibos.ShowDialog()
    End Sub

    ''' <summary>
    ''' A single handler serves both the menu item and the TSGastos toolbar button, so the two entry
    ''' points always open the same expense capture window.
    ''' </summary>
    Private Sub tFormCompraGastos_Click_1(sender As System.Object, e As System.EventArgs) Handles tFormCompraGastos.Click, TSGastos.Click
        FormCompraGastos.ShowDialog()
    End Sub

    Private Sub tFormFacturarGastos_Click_1(sender As System.Object, e As System.EventArgs) Handles tFormFacturarGastos.Click
        FormFacturarGastos.ShowDialog()
    End Sub


    Private Sub tFormAltaEmpresa_Click(sender As System.Object, e As System.EventArgs) Handles tFormAltaEmpresa.Click
        FormAltaEmpresa.ShowDialog()
    End Sub

    Private Sub ReporteDeComprasToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs)
        FormReporteComprasArticulos.ShowDialog()
    End Sub

    ''' <summary>
    ''' Wired through tFormReporteGastos even though the handler name describes a menu item.
    ''' </summary>
    Private Sub ReporteDeGastosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteGastos.Click
        FormReporteGastos.ShowDialog()
    End Sub

    Private Sub tFormCuentasporPagarSucursal_Click(sender As System.Object, e As System.EventArgs) Handles tFormCuentasporPagarSucursal.Click
        FormCuentasporPagarSucursal.ShowDialog()
    End Sub

    Private Sub tFormPedidosAreas_Click(sender As System.Object, e As System.EventArgs) Handles tFormPedidosAreas.Click
        ' Opens area orders modal.
        FormPedidosAreas.ShowDialog()
    End Sub


    Private Sub tFormArticuloRangoProduccion_Click(sender As System.Object, e As System.EventArgs) Handles tFormArticuloRangoProduccion.Click
        FormArticuloRangoProduccion.ShowDialog()
    End Sub



    Private Sub tFormReporteVentaTicket_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteVentaTicket.Click
        ' Ticket sales report opens modeless.
        FormReporteVentaTicket.Show()
    End Sub

    Private Sub tFormHistoricoPedidos_Click(sender As System.Object, e As System.EventArgs) Handles tFormHistoricoPedidos.Click
        FormHistoricoPedidos.ShowDialog()

    End Sub

    Private Sub ConversionArticuloToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormConversionArticulo.Click
        ' This inventory check runs before any branch or profile test. When it returns False the
        ' handler leaves and no window opens.
        If Not inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then
            Exit Sub
        End If

        ' Entry requires IDSucursal 19 or IDPerfil 5. VB's Or evaluates both comparisons, which
        ' does no harm because both are plain value tests. Even then, the window opens only when
        ' pararOperaciones returns False; a True result ends the click silently here.
        If IDSucursal = 19 Or IDPerfil = 5 Then
            If Not inventario.pararOperaciones(Me.Name, IDSucursal, "") Then
                FormConversionArticulo.ShowDialog()
            End If
            Exit Sub
        Else
            ' Anyone who fails the branch or profile test gets a message asking them to log in as
            ' the kitchen area, shown with the Security image.
            ShowMessage.ShowMsg("POR FAVOR, ENTRE COMO ÁREA DE COCINA " & vbNewLine & "PARA PODER ACCEDER A ESTA VENTANA", ShowMsgImage.Security)
            Exit Sub
        End If
    End Sub

    Private Sub tFormBajaUsuarios_Click(sender As System.Object, e As System.EventArgs) Handles tFormBajaUsuarios.Click
        FormBajaUsuarios.ShowDialog()
    End Sub

    ''' <summary>
    ''' Closing the main window ends the session first. Application.Exit then closes every other
    ''' window, including modeless ones opened with Show; it closes this one again, so the handler lets go first.
    ''' </summary>
    Private Sub FormPrincipal_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The session ends before the handler detaches and exits, so it is closed whether the user
        ' or Application.Exit triggered the closing.
        cnx.cerrarSesion()
        RemoveHandler Me.FormClosing, AddressOf FormPrincipal_FormClosing
        Application.Exit()

    End Sub

    Private Sub tFormInventarioFisicoPlanta_Click(sender As System.Object, e As System.EventArgs) Handles tFormInventarioFisicoPlanta.Click
        ' Same inventory gate as the conversion window, but no branch or profile restriction
        ' follows.
        If Not inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then
            Exit Sub
        End If
        FormInventarioFisicoPlanta.Show()
    End Sub

    Private Sub tFormDiferenciasInventario_Click(sender As System.Object, e As System.EventArgs) Handles tFormDiferenciasInventario.Click
        ' The differences window opens modeless only after the inventory check passes.
        If Not inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then
            Exit Sub
        End If

        FormDiferenciasInventario.Show()
    End Sub

    Private Sub tFormAjusteInventarioArticulos_Click(sender As System.Object, e As System.EventArgs) Handles tFormAjusteInventarioArticulos.Click
        If Not inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then
            Exit Sub
        End If
        ' After the inventory gate, only users with IDUsuario 5 or 2472 can open the article
        ' adjustment window. Any other user sees an Info message and nothing opens.
        If IDUsuario = 5 Or IDUsuario = 2472 Then
            FormAjusteInventarioArticulos.ShowDialog()
        Else
            ShowMessage.ShowMsg("NO CUENTA CON LOS PERMISOS PARA ESTA VENTANA.", ShowMsgImage.Info)
        End If

    End Sub



    Private Sub tFormAjustesInventario_Click(sender As System.Object, e As System.EventArgs)
        FormAjustesInventario.ShowDialog()
    End Sub

    Private Sub tFormColoniasporSucursal_Click(sender As System.Object, e As System.EventArgs) Handles tFormColoniasporSucursal.Click
        FormColoniasporSucursal.ShowDialog()
    End Sub

    Private Sub tFormProduccionCocina_Click(sender As System.Object, e As System.EventArgs) Handles tFormProduccionCocina.Click
        If Not inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then
            Exit Sub
        End If
        ' Same rule as the conversion handler: branch 19 or profile 5, then pararOperaciones must
        ' return False. This denial message uses the ShowMsg overload without an image.
        If IDSucursal = 19 Or IDPerfil = 5 Then
            If Not inventario.pararOperaciones(Me.Name, IDSucursal, "") Then
                FormProduccionCocina.ShowDialog()
            End If
        Else
            ShowMessage.ShowMsg("Por favor, entre como área de cocina para poder acceder a esta ventana")
        End If

    End Sub

    Private Sub tFormDatosVentasPend_Click(sender As System.Object, e As System.EventArgs) Handles tFormDatosVentasPendientes.Click
        FormDatosVentasPendientes.ShowDialog()
    End Sub

    Private Sub tFormDeterminacionCosto_Click(sender As System.Object, e As System.EventArgs) Handles tFormDeterminacionCosto.Click
        ' Cost determination opens modeless.
        FormDeterminacionCosto.Show()
    End Sub

    Private Sub tFormColoniasActualizacion_Click(sender As System.Object, e As System.EventArgs) Handles tFormColoniasActualizacion.Click
        FormColoniasActualizacion.ShowDialog()
    End Sub

    Private Sub Conversion3ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

        FormConversionTres.ShowDialog()
    End Sub

    Private Sub TSAclientes_Click(sender As System.Object, e As System.EventArgs) Handles TSAclientes.Click
        ' The toolbar button forwards its own sender and arguments to the menu item's click
        ' handler, but only while that menu item is Enabled. Disabling the menu item therefore
        ' also turns off this shortcut.
        If tFormVentaAtencionClientes.Enabled Then
            tFormVentaAtencionClientes_Click(sender, e)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub tFormArticuloInventarioSucursal_Click(sender As System.Object, e As System.EventArgs) Handles tFormArticuloInventarioSucursal.Click
        ' Opens modeless. This is a different form from frmArticuloInventarioSucursal, which is
        ' opened further down.
        FormArticuloInventarioSucursal.Show()
    End Sub


    Private Sub MensajeTicketSucursalToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormAltaMensajeTicket.Click
        ' Ticket message setup opens modeless.
        FormAltaMensajeTicket.Show()
    End Sub

    Private Sub tFormDirectorioSucursales_Click(sender As System.Object, e As System.EventArgs) Handles tFormDirectorioSucursales.Click
        FormDirectorioSucursales.Show()
    End Sub

    Private Sub tFormPedidosDeSucursal_Click(sender As System.Object, e As System.EventArgs) Handles tFormPedidosDeSucursal.Click
        FormPedidosDeSucursal.ShowDialog()
    End Sub

    Private Sub ClientesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormAltaClientesAdministrativo.Click
        ' The name mentions clients, but the Handles clause ties it to
        ' tFormAltaClientesAdministrativo.
        FormAltaClientesAdministrativo.ShowDialog()

    End Sub

    Private Sub ReporteDeGastosPorDíaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteGastoDiario.Click
        FormReporteGastoDiario.ShowDialog()
    End Sub

    Private Sub tFormReporteCompraDia_Click(sender As System.Object, e As System.EventArgs)
        FormReporteCompraDia.ShowDialog()
    End Sub

    Private Sub ReporteDeCuentasPorPagarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteCuentasPagadas.Click
        FormReporteCuentasPagadas.ShowDialog()
    End Sub

    Private Sub ConsultaAjustesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormConsultaAjustes.Click
        FormConsultaAjustes.ShowDialog()
    End Sub

    Private Sub tFormRepartidoresSucursal_Click(sender As System.Object, e As System.EventArgs) Handles tFormRepartidoresSucursalAdmin.Click
        ' Wired to tFormRepartidoresSucursalAdmin, the admin variant of the delivery staff window.
        FormRepartidoresSucursalAdmin.ShowDialog()
    End Sub

    Private Sub tFormCompraGastosProveedor_Click(sender As System.Object, e As System.EventArgs) Handles tFormCompraGastosProveedor.Click
        FormCompraGastosProveedor.ShowDialog()
    End Sub

    Private Sub tFormReporteCxP_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteCxP.Click
        FormReporteCxP.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs)
        If Funciones.MensajeRespuesta("¿Desea enviar el correo?") = MsgBoxResult.Ok Then

            EnviaTotales.ArmarCorreo()
            ShowMessage.ShowMsg("Correo Enviado satisfactoriamente")
        End If


    End Sub

    Private Sub AbonosAProveedorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormAbonosProveedor.Click

        FormAbonosProveedor.ShowDialog()

    End Sub

    Private Sub ToolStripButton2_Click_1(sender As System.Object, e As System.EventArgs)
        Dim correoFaltantes As ClassEnviaCorreoAjuste


        correoFaltantes = New ClassEnviaCorreoAjuste


        correoFaltantes.Sucursal = 16
        correoFaltantes.FechaHoy = Funciones.ConvertirFechaaMysql("2014-12-19")
        correoFaltantes.ArmarCorreo()
    End Sub

    Private Sub AnálisisDetalleDeVentaNuevoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        FormAnalisisDetalleVentaNuevo.Show()
    End Sub

    Private Sub FormSupervisionCallCenter_Click(sender As System.Object, e As System.EventArgs) Handles tFormSupervisionCallCenter.Click
        ' Call center supervision opens modeless, so it can stay open alongside other work.
        FormSupervisionCallCenter.Show()
    End Sub

    Private Sub VentasDeProductosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormElegirArea.Click
        ' The item named for product sales opens FormElegirArea, which chooses an area.
        FormElegirArea.ShowDialog()
    End Sub

    Private Sub tFormReporteAnual_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteAnual.Click
        ' Annual report opens modeless.
        FormReporteAnual.Show()
    End Sub

    Private Sub tFormCallCenterConfiguracion_Click(sender As System.Object, e As System.EventArgs) Handles tFormCallCenterConfiguracion.Click
        FormCallCenterConfiguracion.ShowDialog()
    End Sub
#End Region

#Region "Faltantes"

    Private Sub tFormFaltanteInventario_Click(sender As System.Object, e As System.EventArgs) Handles tFormFaltanteInventario.Click
        ' Shortages region: each of these four handlers opens its window modal with no
        ' preconditions.
        FormFaltanteInventario.ShowDialog()
    End Sub

    Private Sub tFormReporteFaltantes_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteFaltantes.Click
        FormReporteFaltantes.ShowDialog()

    End Sub

    Private Sub tFormFaltantesPendientesCobrar_Click(sender As System.Object, e As System.EventArgs) Handles tFormFaltantesPendientesCobrar.Click
        FormFaltantesPendientesCobrar.ShowDialog()
    End Sub

    Private Sub tFormSobrantes_Click(sender As System.Object, e As System.EventArgs) Handles tFormSobrantes.Click
        FormSobrantes.ShowDialog()
    End Sub



#End Region
    Private Sub ToolStripMenuItem1_Click_2(sender As System.Object, e As System.EventArgs) Handles tFormVentasDiarias.Click
        ' Daily sales opens modal; it sits outside any region.
        FormVentasDiarias.ShowDialog()
    End Sub
#Region "QUEJAS"
    Private Sub tFormAltaQuejas_Click(sender As System.Object, e As System.EventArgs) Handles tFormAltaQuejas.Click
        ' Complaint capture opens modal.
        FormAltaQuejas.ShowDialog()
    End Sub
#End Region
    Private Sub MensajesInternosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormOrdenServicio.Click
        ' Wired to tFormOrdenServicio even though the handler name mentions internal messages.
        FormOrdenServicio.ShowDialog()
    End Sub

    Private Sub tFormRevisionCompras_Click(sender As System.Object, e As System.EventArgs) Handles tFormRevisionCompras.Click
        FormRevisionCompras.ShowDialog()
    End Sub

    Private Sub tFormCorteSucursalDetalles_Click(sender As System.Object, e As System.EventArgs) Handles tFormCorteSucursalDetalles.Click
        FormCorteSucursalDetalles.ShowDialog()
    End Sub

    Private Sub tFormMisComprasProveedor_Click(sender As System.Object, e As System.EventArgs) Handles tFormMisComprasProveedor.Click
        FormMisComprasProveedor.ShowDialog()

    End Sub

    Private Sub tFormClientesEncuestas_Click(sender As System.Object, e As System.EventArgs) Handles tFormClientesEncuestas.Click
        FormClientesEncuestas.ShowDialog()
    End Sub

    Private Sub tFormReporteFaltantesInventario_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteFaltantesInventario.Click
        FormReporteFaltantesInventario.ShowDialog()
    End Sub

    Private Sub AdministracionSincronizacionToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormAdministracionSync.Click
        FormAdministracionSync.ShowDialog()

    End Sub


    Private Sub ToolStripMenuItem1_Click_3(sender As System.Object, e As System.EventArgs) Handles tFormRevisionComprasCXP.Click
        ' CXP review of purchases, separate from the plain purchase review above.
        FormRevisionComprasCXP.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem1_Click_4(sender As System.Object, e As System.EventArgs) Handles tFormRuta.Click
        ' Only IDSucursal 16, 1 or 17 may open route assignment. Any other branch gets an Alert
        ' message and nothing opens.
        If IDSucursal = 16 Or IDSucursal = 1 Or IDSucursal = 17 Then
            FormRuta.ShowDialog()
        Else
            ShowMessage.ShowMsg("Sólo el área de Almacén y Comisariato puede asignar RUTAS.", ShowMsgImage.Alert)
            Exit Sub
        End If
    End Sub


    Private Sub tFormConsultaRuta_Click(sender As System.Object, e As System.EventArgs) Handles tFormConsultaRuta.Click
        FormConsultaRuta.ShowDialog()
    End Sub

    Private Sub tFormReporteReparto_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteReparto.Click
        ' The delivery report opens modeless.
        FormReporteReparto.Show()
    End Sub

    Private Sub tFormRegresoRuta_Click(sender As System.Object, e As System.EventArgs) Handles tFormRegresoRuta.Click

        ' Route return uses the same three-branch rule as route assignment, but its denial goes
        ' through Funciones.Mensaje instead of ShowMessage.
        If IDSucursal = 16 Or IDSucursal = 1 Or IDSucursal = 17 Then

            ' The query matches a row only when configuration LECTOR_HUELLA_PLANTA has valor 1, so
            ' the value stored in lectorHuella reflects whether that setting is on. It is assigned
            ' on the default instance before ShowDialog, so it is already in place when the
            ' confirmation window opens.
            FormRutaConfirma.lectorHuella = cnx.devolverRegistro(Me.Name, "select valor from configuracionesauditoria where configuracion='LECTOR_HUELLA_PLANTA' and valor=1;")

            ' FORM tells the shared confirmation window which caller opened it. It must be set
            ' before ShowDialog, like lectorHuella.
            FormRutaConfirma.FORM = "FormRegresoRuta"
            FormRutaConfirma.ShowDialog()

        Else
            Funciones.Mensaje("Sólo el área de Almacén o Comisariato puede dar Regreso a las RUTAS.", 1)
            Exit Sub
        End If
    End Sub

    Private Sub CodigosDeVentaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormCodigosVenta.Click
        ' Sale codes open modal.
        FormCodigosVenta.ShowDialog()
    End Sub
    ''' <summary>
    ''' This is public and reloads the whole reminder list. DataGridPagos_DoubleClick calls it again
    ''' after each change, so the grid is always rebuilt from the database, never edited in place.
    ''' </summary>
    Public Sub MostrarRecordatorio()
        Try

            ' The grid is shown before the query runs and hidden again only if the result is
            ' empty. If the query throws, the grid stays visible with whatever it held before.
            DataGridPagos.Visible = True
            ' Lists only active expense details (STATUS = 1) whose INICIA month number equals the
            ' current month, in this year or an earlier one; a start moved into a later year waits
            ' for it. PASO is 0 once today's day of month has reached DIAPAGO, else 1: DIAPAGO 15
            ' gives PASO 0 on day 15 or 20 and PASO 1 on day 10. The SELECT column order also
            ' fixes the cell indexes that DataGridPagos_DoubleClick reads.
            DataGridPagos.DataSource = cnx.DataTable(" SELECT ID_GASTODETALLE,DETALLE AS GASTO,S.NOMBRE as SUCURSAL,GD.DIAPAGO,MONTH(INICIA) as INICIA, if(DAY(NOW()) >= GD.DIAPAGO,0,1) as PASO " & _
                                                " FROM gastodetalle GD " & _
                                                " /*INNER JOIN GASTO G ON (GD.ID_GASTO = G.ID_GASTO)*/ " & _
                                                " INNER JOIN SUCURSAL S ON (GD.ID_SUCURSAL = S.ID_SUCURSAL) " & _
                                                " WHERE MONTH(INICIA) = MONTH(NOW()) and YEAR(INICIA) <= YEAR(NOW()) and GD.STATUS = 1 order by DIAPAGO;")
            ' An empty result hides the grid, so no blank reminder panel is left on the main
            ' window.
            If DataGridPagos.RowCount > 0 Then
                DataGridPagos.Visible = True
            Else
                DataGridPagos.Visible = False
            End If

            ' Painting must run after the DataSource is set. Rebinding rebuilds the rows and drops
            ' earlier row styles, so every reload repaints from scratch.
            GastoVencido()

        Catch ex As MySqlException
            ' Both catch branches only log with the method name, so the user sees no error and the
            ' grid keeps its previous state.
            cnx.Log(ex.Message, Me.Name, "MostrarRecordatorio")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarRecordatorio")
        End Try
    End Sub

    Private Sub GastoVencido()
        ' Rows are fresh after each rebind, so only the red case needs setting. Rows with PASO 1
        ' keep the default color.
        For Each dr As DataGridViewRow In DataGridPagos.Rows
            ' The cell is looked up by the column name PASO, which comes from the SELECT alias.
            ' Renaming that alias would break this lookup. A row with DIAPAGO 1 turns red on every
            ' day of the month, because any day of the month is at least 1.
            If dr.Cells("PASO").Value = 0 Then
                dr.DefaultCellStyle.BackColor = Color.Red
            End If
        Next
    End Sub

    ''' <summary>
    ''' The double click acts on CurrentRow. If there is no current row, reading its Index throws,
    ''' and the generic catch below only logs it. The grid is hidden when empty, which keeps this
    ''' case rare.
    ''' </summary>
    Private Sub DataGridPagos_DoubleClick(sender As Object, e As System.EventArgs) Handles DataGridPagos.DoubleClick
        Try
            ' Columns 1 and 2 are GASTO and SUCURSAL because of the SELECT order in
            ' MostrarRecordatorio. The expense is removed only when the answer equals
            ' MsgBoxResult.Ok.
            If Funciones.MensajeRespuesta("¿Desea quitar el gasto: " & DataGridPagos.Item(1, DataGridPagos.CurrentRow.Index).Value & " de " & DataGridPagos.Item(2, DataGridPagos.CurrentRow.Index).Value & " de la lista de Recordatorio?") = MsgBoxResult.Ok Then
                ' Column 0 is ID_GASTODETALLE, and the update below uses it to select the row.
                Dim idGASTODETALLE As Integer = DataGridPagos.Item(0, DataGridPagos.CurrentRow.Index).Value

                ' Moves the expense's start forward by its own PERIODO in months and stamps
                ' ACTUALIZACION. For example, INICIA in March with PERIODO 2 moves it to May, so
                ' the reload below drops the row until May. MySQL clamps the day when the target
                ' month is shorter, so day 31 plus one month lands on the last day of that month.
                ' With PERIODO 12 the month number stays and the year moves on, so the row leaves
                ' the list until then.
                cnx.manipuladorDatos(" UPDATE gastodetalle set INICIA = DATE_ADD(INICIA, INTERVAL PERIODO  MONTH), ACTUALIZACION=NOW() WHERE ID_GASTODETALLE = " & idGASTODETALLE & " ;", False)
                ' The reload usually drops the row because INICIA has moved to a later month. With
                ' PERIODO 0, DATE_ADD leaves INICIA unchanged, so the row stays and only
                ' ACTUALIZACION changes.
                MostrarRecordatorio()
            End If

        Catch ex As MySqlException
            ' Failures in the update or the reload are logged under this handler's name. Nothing
            ' is shown to the user.
            cnx.Log(ex.Message, Me.Name, "DataGridPagos_DoubleClick")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridPagos_DoubleClick")
        End Try
    End Sub

#Region "MENU PRINCIPAL exclusivo"
    Private Sub DetallesDeVentaPorTarjetaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        FormAnalisisDetalleVentaTarjeta.ShowDialog()
    End Sub

#End Region

#Region "Tesoreria"
    Private Sub tFormCuentasCatalogo_Click(sender As System.Object, e As System.EventArgs)
        FormCuentasCatalogo.ShowDialog()
    End Sub

    Private Sub tFormBancos_Click(sender As System.Object, e6 As System.EventArgs)
        FormBancos.ShowDialog()
    End Sub


    Private Sub DepositoDeCuentasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormDepositoCuentas.Click
        ' Treasury region: the account deposit window opens modal.
        FormDepositoCuentas.ShowDialog()
    End Sub

    Private Sub ReporteDeDepósitoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        FormReporteDepositos.ShowDialog()
    End Sub

    Private Sub SaldosDeCuentasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        FormSaldosCuentas.ShowDialog()
    End Sub

    Private Sub CancelarMovimientosDeCuentasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormCancelacionMovimientoCuenta.Click
        ' The item named for cancelling account movements opens FormCancelacionGastosMovtos.
        FormCancelacionGastosMovtos.ShowDialog()
    End Sub
    Private Sub tFormBancos_Click_1(sender As System.Object, e As System.EventArgs) Handles tFormBancos.Click
        ' This is the handler the Handles clause wires to tFormBancos.
        FormBancos.ShowDialog()
    End Sub

    Private Sub tFormSaldosCuentas_Click(sender As System.Object, e As System.EventArgs) Handles tFormSaldosCuentas.Click
        FormSaldosCuentas.ShowDialog()
    End Sub

    Private Sub DepósitarACuentaTESORERIAToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormDepositoPrincipal.Click
        ' Deposits into the main treasury account open modal.
        FormDepositoPrincipal.ShowDialog()
    End Sub

    Private Sub tFormSalidaCuenta_Click(sender As System.Object, e As System.EventArgs) Handles tFormSalidaCuenta.Click
        FormSalidaCuenta.ShowDialog()
    End Sub

    Private Sub tFormReporteMovimientodeCuentas_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteMovimientodeCuentas.Click
        FormReporteMovimientodeCuentas.ShowDialog()

    End Sub

    Private Sub SalidaDeCuentasBancariasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormSalidaTesoreria.Click
        ' Wired to tFormSalidaTesoreria, the treasury bank withdrawal window.
        FormSalidaTesoreria.ShowDialog()
    End Sub

    Private Sub tFormReporteCxPSucursal_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteCxPSucursal.Click
        FormReporteCxPSucursal.ShowDialog()
    End Sub

    Private Sub tFormReporteDepositos_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteDepositos.Click
        FormReporteDepositos.ShowDialog()
    End Sub

    Private Sub tFormTesoreriaCaja_Click(sender As System.Object, e As System.EventArgs) Handles tFormTesoreriaCaja.Click
        Try
            ' VerificarCaja("") returning True means a cash box is already open. In that case no
            ' new box may be started and the window stays closed, the reverse of the three cash
            ' handlers below.
            If ventas.VerificarCaja("") Then
                ' Reads the date of the box with status 1 and corte 0, which is open and not yet
                ' cut, so the message can name the day that still needs its cut.
                Dim FECHA_CAJA As String = cnx.DevolverCAMPO(Me.Name, "select date(fechacaja) from tesoreriacaja where status=1 and corte=0;")
                ShowMessage.ShowMsg("HAY UNA CAJA INICIADA DEL DÍA " & FECHA_CAJA & ", " & vbNewLine & "HAGA SU CORTE PARA ABRIR CAJA DE OTRO DÍA," & vbNewLine & "POR FAVOR", ShowMsgImage.Info)
                Exit Sub
            Else
                FormTesoreriaCaja.ShowDialog()
            End If
        Catch ex As Exception
            ' Any failure, including in VerificarCaja or the date lookup, is only logged and
            ' nothing opens.
            cnx.Log(ex.Message, Me.Name, "tFormTesoreriaCaja_Click")
        End Try

    End Sub


    Private Sub tFormTesoreriaMovimientosCaja_Click(sender As System.Object, e As System.EventArgs) Handles tFormTesoreriaMovimientosCaja.Click
        ' Cash movements need an open box: this is the opposite branch from opening a new box.
        If ventas.VerificarCaja("") Then
            FormTesoreriaMovimientosCaja.ShowDialog()
        Else
            ShowMessage.ShowMsg("ES NECESARIO INICIAR CAJA, PORFAVOR", ShowMsgImage.Info)
            Exit Sub
        End If

    End Sub

    Private Sub tFormCobroFaltantes_click(sender As System.Object, e As System.EventArgs) Handles tFormCobroFaltantes.Click
        FormAbonoFaltantes.ShowDialog()
    End Sub

    Private Sub tFormTesoreriaCorteCaja_Click(sender As System.Object, e As System.EventArgs) Handles tFormTesoreriaCorteCaja.Click
        ' A cut needs an open box to close, so the same check must return True here.
        If ventas.VerificarCaja("") Then
            FormTesoreriaCorteCaja.ShowDialog()
        Else
            ShowMessage.ShowMsg("NO HAY CAJA ABIERTA PARA HACER SU CORTE", ShowMsgImage.Info)
            Exit Sub
        End If

    End Sub

    Private Sub ReporteDeCortesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteCorteCuenta.Click
        FormReporteCorteCuenta.ShowDialog()
    End Sub

    Private Sub tFormCancelacionCorteCuenta_Click(sender As System.Object, e As System.EventArgs) Handles tFormCancelacionCorteCuenta.Click
        ' Cut cancellation opens without checking the cash box state.
        FormCancelacionCorteCuenta.ShowDialog()
    End Sub

    Private Sub tFormCuentasCatalogo_Click_1(sender As System.Object, e As System.EventArgs) Handles tFormCuentasCatalogo.Click
        ' This is the handler the Handles clause wires to tFormCuentasCatalogo.
        FormCuentasCatalogo.ShowDialog()
    End Sub

    Private Sub tFormBusquedaVentaCallCenter_Click(sender As System.Object, e As System.EventArgs) Handles tFormBusquedaVentaCallCenter.Click
        FormBusquedaVentaCallCenter.ShowDialog()
    End Sub

    Private Sub tFormGastosCorteDiario_Click(sender As Object, e As System.EventArgs) Handles tFormGastosCorteDiario.Click

        ' Daily cut expenses are recorded against the open box, so registering them without one is
        ' refused.
        If ventas.VerificarCaja("") Then
            FormGastosCorteDiario.ShowDialog()
        Else
            ShowMessage.ShowMsg("NO HAY CAJA ABIERTA PARA REGISTRAR GASTOS", ShowMsgImage.Info)
            Exit Sub
        End If

    End Sub

    Private Sub AbonosACuentasFiscalesToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles tFormEntradaCuenta.Click
        ' Wired to tFormEntradaCuenta, although the handler name mentions payments to fiscal
        ' accounts.
        FormEntradaCuenta.ShowDialog()
    End Sub

    Private Sub SaldosInicialesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormSaldosIniciales.Click
        ' Initial balances open modal with no preconditions.
        FormSaldosIniciales.ShowDialog()
    End Sub
#End Region

#Region "SUPERMANAGER"

    Private Sub CancelarConversionToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormCancelarConversion.Click
        ' Cancelling a conversion keeps only the inventory gate. The branch, profile and
        ' pararOperaciones checks used when creating a conversion are not repeated here.
        If Not inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then
            Exit Sub
        End If

        FormCancelarConversion.ShowDialog()
    End Sub


    Private Sub AsignarFacturasProveedorSucursalToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tFormAsignarFactura.Click
        ' Invoice assignment for supplier branches opens modal.
        FormAsignarFactura.ShowDialog()
    End Sub

#End Region

    Private Sub tFormReporteGastosCorteDiario_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteGastosCorteDiario.Click
        ' Reports the expenses recorded through the daily cut window.
        FormReporteGastosCorteDiario.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem1_Click_5(sender As System.Object, e As System.EventArgs)
        FormPruebaNoteEnojesZenlebexPrimero.Show()
    End Sub

    Private Sub tfrmArticulosInventarioSucursal_Click(sender As System.Object, e As System.EventArgs) Handles tfrmArticulosInventarioSucursal.Click
        ' Opens the frm-prefixed inventory form modal, distinct from the modeless
        ' FormArticuloInventarioSucursal above.
        frmArticuloInventarioSucursal.ShowDialog()
    End Sub

    Private Sub tFormReporteFaltanteGrafico_Click(sender As System.Object, e As System.EventArgs)
        FormReporteFaltanteGrafico.ShowDialog()
    End Sub
    Private Sub tFormReporteVentasAC_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteVentasAC.Click
        ' Opens the sales report modal.
        FormReporteVentasAC.ShowDialog()
    End Sub

    Private Sub tFormReporteQuejas_Click(sender As System.Object, e As System.EventArgs) Handles tFormReporteQuejas.Click
        ' Complaint report, the read side of the capture window in the QUEJAS region.
        FormReporteQuejas.ShowDialog()
    End Sub
End Class
