Partial Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control field here is declared WithEvents, so any FormPrincipal method whose Handles
    ''' clause names it is attached to whatever object the field currently holds. Assigning a new
    ''' control to the field moves those handlers to the new object, and while the field is Nothing
    ''' none of them run. Friend scope lets any code in the same assembly reach these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents tFormInventarioFisico As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteMermaSucursal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormInventarioSucursalCompensa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReporteInventarioPlantaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormMovimientosArticulo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormInventario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormMinimosInventario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormMovimientosInventarioFecha As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormConcentradoExtras As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The two picture boxes follow the same WithEvents rule as the menu items, so handlers bound
    ''' to them through Handles clauses follow the field's current value rather than one fixed
    ''' control.
    ''' </summary>
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tFormModificarCostoArticulo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormConcentradoVentasInternas As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These fields are typed ToolStripMenuItem, so each can act as a clickable entry and can also
    ''' hold child items in its DropDownItems collection.
    ''' </summary>
    Friend WithEvents TesoreriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GastosToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormCompraGastos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormFacturarGastos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormCuentasporPagar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaEmpresa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteGastos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormCuentasporPagarSucursal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormPedidosAreas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormArticuloRangoProduccion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormFaltantesPendientesCobrar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteVentaTicket As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormHistoricoPedidos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormConversionArticulo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormBajaUsuarios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuditoriaPlantaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormInventarioFisicoPlanta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormDiferenciasInventario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAjusteInventarioArticulos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormColoniasporSucursal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormProduccionCocina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormDatosVentasPendientes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormDeterminacionCosto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormColoniasActualizacion As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' TSAclientes is a ToolStripButton rather than a menu item, so it raises Click events but has
    ''' no DropDownItems collection of its own.
    ''' </summary>
    Friend WithEvents TSAclientes As System.Windows.Forms.ToolStripButton
    Friend WithEvents tFormArticuloInventarioSucursal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaMensajeTicket As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormConversionCompuestos As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Renaming or removing any of these fields means updating every Handles clause that names it,
    ''' because Visual Basic rejects a Handles clause whose WithEvents variable does not exist.
    ''' </summary>
    Friend WithEvents tFormDirectorioSucursales As System.Windows.Forms.ToolStripMenuItem
End Class
