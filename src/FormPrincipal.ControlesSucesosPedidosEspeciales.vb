Partial Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field here is Friend WithEvents, so any code in the same assembly can reach these
    ''' controls. Any FormPrincipal method whose Handles clause names one of these fields is
    ''' attached to whatever object the field holds at that moment. Assigning a new object to the
    ''' field detaches those handlers from the old item and attaches them to the new one.
    ''' </summary>
    Friend WithEvents tFormConsumoArea As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteMermaArea As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecalcularSaldosDeCuentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReporteDeFaltantesDeSucursalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormCancelacionGastosMovtos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tForm1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormExistenciaArticulos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormPedidosEspecialesSucursal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReportePedidosEspecialesAnticipos2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tForm_CriteriosAceptacion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tForm_CatalogoSucesos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tForm_CatalogoMotivos As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread through the message loop. Its handlers
    ''' can therefore update controls directly, but the form stops responding while they run. Tick
    ''' fires only while Enabled is True, once every Interval milliseconds.
    ''' </summary>
    Friend WithEvents TimerCorreoSucesos As System.Windows.Forms.Timer
    Friend WithEvents tFormReporteSucesos As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripMenuItem can hold child items in its DropDownItems collection. The field only
    ''' references the item and does not fix where the item sits in the menu tree.
    ''' </summary>
    Friend WithEvents PedidosEspecialesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReportePedidosEspeciales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteAnticiposRollos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormQuienEntregoPedidosEspeciales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormApartadoRollos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteTiempoReparto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormTiemposProduccion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormCalendarioProyeccion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormMermaACocina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReporteDeMedicionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormDescripcionTicket As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HojaCorteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PedidoAutomaticoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormArticulosPedidoAutomatico As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormStockSucursal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormSurtidoPedidoAutomatico As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAumentoPedidos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormArticulosExluidos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PresupuestosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PresupuestoDeVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NóminaPorSucursalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MedicionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguraciónDeMedicionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This timer has its own Enabled and Interval, separate from TimerCorreoSucesos. Both raise
    ''' Tick on the same UI thread, so their handlers never run at the same time, and a slow handler
    ''' on one delays the other.
    ''' </summary>
    Friend WithEvents TimerAlertaRollos As System.Windows.Forms.Timer
    Friend WithEvents SupervisorDeRollosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A WithEvents field is Nothing until an object is assigned to it. Reading its properties
    ''' before then throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents ReporteDeProveedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
