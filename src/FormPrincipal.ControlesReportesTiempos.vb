Partial Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field here is declared WithEvents, so a FormPrincipal method whose Handles clause
    ''' names the field receives that object's events. Assigning a new object to the field moves
    ''' those handlers to it, and assigning Nothing detaches them. Friend scope lets any code in the
    ''' same assembly reach these controls directly.
    ''' </summary>
    Friend WithEvents tFrmRelacionVentaSucursal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormBajaArticulosxMovimientos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteIncidenciasSucursal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tfrmFactorProductividad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormNotaCredito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAsignarFacturaCompraProveedor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormPlataformaDescuentoInventario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormActualizarCompuestos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormCatalogoVentanaDetalles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteProduccionSucursales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormTendenciaArticulo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormCorteFacturaCompras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteComparativoComprasVentas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaColores As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteCompensaciones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteRepartidores As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Items without the t prefix are still WithEvents, so they can carry their own handlers or act
    ''' as parent entries for other menu items.
    ''' </summary>
    Friend WithEvents InventarioFisicoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormInventarioFisicoDiario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormInventarioFisicoPlantaArea As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tfrmControlInventarioAreas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormFiltroArticulos As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripButton raises Click like the menu items, and a Handles clause on this field is
    ''' the only wiring this declaration sets up.
    ''' </summary>
    Friend WithEvents TSActualizarPermisos As System.Windows.Forms.ToolStripButton
    Friend WithEvents tFormReporteSatisfacionTiempos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormVentasExternas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReporteDeTiemposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteTiemposMostrador As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteTicketPromedioComparativo As ToolStripMenuItem
    ''' <summary>
    ''' Because this timer is WithEvents, its events reach a handler only through a Handles clause
    ''' naming this field. Replacing the timer object leaves the old instance without that handler.
    ''' </summary>
    Friend WithEvents timerReporteAutomatico As Timer
    Friend WithEvents tFormEntrasSalidasDeInventario As ToolStripMenuItem
    Friend WithEvents ContrarecibosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tFormReporteContrareciboFactura As ToolStripMenuItem
    Friend WithEvents tFormContraRecibos As ToolStripMenuItem
    Friend WithEvents tFormReporteVentasCallCenter As ToolStripMenuItem
    Friend WithEvents ImagenesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tFormReporteTiemposCallcenter As ToolStripMenuItem
    Friend WithEvents tFormReporteOrdenesServicio As ToolStripMenuItem
    Friend WithEvents tFormProgramacionEvento As ToolStripMenuItem
    ''' <summary>
    ''' Being a separate field, this timer's handlers and state are independent of
    ''' timerReporteAutomatico, so starting or stopping one does not affect the other.
    ''' </summary>
    Friend WithEvents timerEvento As Timer
    Friend WithEvents TSProduccion As ToolStripButton
    Friend WithEvents tTestService As ToolStripMenuItem
    ''' <summary>
    ''' The panel is WithEvents too, so its events can be handled the same way as the menu items
    ''' above.
    ''' </summary>
    Friend WithEvents PanelPendiente As Panel
End Class
