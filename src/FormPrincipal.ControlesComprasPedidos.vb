Partial Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each field is declared WithEvents, so assigning a new instance to it moves any handlers
    ''' bound with a Handles clause from the old instance to the new one, and setting it to Nothing
    ''' detaches them. Friend access lets other code in the same assembly reach these controls
    ''' directly, not only code inside the form.
    ''' </summary>
    Friend WithEvents tFormAltaTipoPagoCompra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaTipoVenta As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The ToolStrip is a strip of its own, separate from the menu items around it. The three
    ''' ToolStripButton fields after it are buttons rather than menu entries, so each raises Click
    ''' without opening a drop-down.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSCalculadora As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSAvisos As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSCambiarUsuario As System.Windows.Forms.ToolStripButton
    Friend WithEvents tFormMovimientoInventarioEntrada As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormMovimientoInventarioSalida As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormVentasInternas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaArticulosConversion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GastosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaGastoRecordatorio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteCompras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormRangoArticulo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaCompuestos As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is a status-strip label, not a menu item. Its Text can be changed at run time, and
    ''' because it is WithEvents it can still take a Handles clause, such as one for Click.
    ''' </summary>
    Friend WithEvents ToolStripNombreSucursal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CostosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormPromociones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaGastos As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread through the message loop, so its handler
    ''' can touch these menu items directly. A slow handler freezes the form, though. It ticks only
    ''' while Enabled is True, every Interval milliseconds.
    ''' </summary>
    Friend WithEvents TimerPermisos As System.Windows.Forms.Timer
    Friend WithEvents tFormProveedorArticulo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormCortesias As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteTarjetaPuntos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormMiUsuario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormClaveTemporal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormCambiarArticulos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormConsultaPedidoSucursal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormArticuloporSucursal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormConcentradoPedido As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormCortesdeSucursales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaTarjetaCortesia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormDeterminacionCostoporSucursal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteTiempos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProveedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormCompraProveedores As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormFacturarCompras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprasInternasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormConfirmarCompra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormCompraManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormPedidos As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite the TS prefix it shares with the buttons above, this field is typed as a
    ''' ToolStripMenuItem. It therefore has DropDownItems and can host a submenu, which a
    ''' ToolStripButton cannot.
    ''' </summary>
    Friend WithEvents TSAtencionaClientes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormVentaAtencionClientes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventarioSucursalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAjustesInventarioSucursal As System.Windows.Forms.ToolStripMenuItem
End Class
