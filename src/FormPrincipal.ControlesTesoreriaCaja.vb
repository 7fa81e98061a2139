Partial Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field here is declared WithEvents, so any Handles clause naming it attaches when the
    ''' field is assigned and detaches when it is reassigned or set to Nothing. Until they are
    ''' assigned, all of these fields are Nothing.
    ''' </summary>
    Friend WithEvents SaldosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tFormSaldosCuentas As ToolStripMenuItem
    Friend WithEvents tFormReporteDepositos As ToolStripMenuItem
    Friend WithEvents tFormDepositoPrincipal As ToolStripMenuItem
    Friend WithEvents tFormReporteMovimientodeCuentas As ToolStripMenuItem
    Friend WithEvents tFormReporteCorteCuenta As ToolStripMenuItem
    Friend WithEvents tFormSalidaTesoreria As ToolStripMenuItem
    Friend WithEvents tFormSalidaCuenta As ToolStripMenuItem
    Friend WithEvents tFormReporteCxPSucursal As ToolStripMenuItem
    ''' <summary>
    ''' Being Friend, these menu items can be read or replaced from any code in the same assembly,
    ''' not only from inside FormPrincipal.
    ''' </summary>
    Friend WithEvents CajaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tFormFaltantes As ToolStripMenuItem
    Friend WithEvents tFormTesoreriaCaja As ToolStripMenuItem
    Friend WithEvents tFormTesoreriaMovimientosCaja As ToolStripMenuItem
    Friend WithEvents tFormSobrantes As ToolStripMenuItem
    Friend WithEvents tFormCobroFaltantes As ToolStripMenuItem
    Friend WithEvents tFormCorteDiario As ToolStripMenuItem
    Friend WithEvents tFormTesoreriaCorteCaja As ToolStripMenuItem
    Friend WithEvents tFormCancelacionCorteCuenta As ToolStripMenuItem
    Friend WithEvents tFormBusquedaVentaCallCenter As ToolStripMenuItem
    Friend WithEvents tFormGastosCorteDiario As ToolStripMenuItem
    Friend WithEvents tFormEntradaCuenta As ToolStripMenuItem
    Friend WithEvents tFormSaldosIniciales As ToolStripMenuItem
    Friend WithEvents tFormCancelarConversion As ToolStripMenuItem
    Friend WithEvents tFormAsignarFactura As ToolStripMenuItem
    Friend WithEvents tFormReporteGastosCorteDiario As ToolStripMenuItem
    Friend WithEvents tfrmArticulosInventarioSucursal As ToolStripMenuItem
    Friend WithEvents ReportesToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents tFormReporteVentasAC As ToolStripMenuItem
    Friend WithEvents tFormReporteQuejas As ToolStripMenuItem
    Friend WithEvents tResultadosEncuestas As ToolStripMenuItem
    Friend WithEvents tFormReporteGraficoVentasCallCenter As ToolStripMenuItem
    Friend WithEvents tFormReporteProveedores As ToolStripMenuItem
    Friend WithEvents tFormReporteGastosAcreedores As ToolStripMenuItem
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so it must not touch these menu items directly.
    ''' ProgressChanged and RunWorkerCompleted come back on the calling UI thread, and calling
    ''' RunWorkerAsync while IsBusy is True throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents bgwEspera As System.ComponentModel.BackgroundWorker
    Friend WithEvents SistemasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tFormVentasVsRetiros As ToolStripMenuItem
    Friend WithEvents tFormReporteRetirosdeValores As ToolStripMenuItem
    Friend WithEvents tFormReimpresionDeTickets As ToolStripMenuItem
    Friend WithEvents tFormReporteVentasComparativas As ToolStripMenuItem
    Friend WithEvents tFormConcentradoPedidoAreas As ToolStripMenuItem
    ''' <summary>
    ''' Replacing any of these items at run time with a new ToolStripMenuItem does not put the new
    ''' one into a menu. Only the event wiring moves with the field.
    ''' </summary>
    Friend WithEvents tFormReporteComprasPorAreas As ToolStripMenuItem
End Class
