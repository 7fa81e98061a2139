Partial Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods elsewhere in the partial class attach to these controls with a
    ''' Handles clause. Assigning a new control to a field moves those handlers to it, and setting
    ''' the field to Nothing detaches them. Friend scope exposes each control to any code in the
    ''' same assembly.
    ''' </summary>
    Friend WithEvents pbtnRefrescar As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pbtn_cerrar As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Like every field here, this is Nothing until code assigns it, so a Handles clause naming it
    ''' raises nothing before that assignment.
    ''' </summary>
    Friend WithEvents TSPendientes As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The grid and its column are separate fields, so the column appears only after it is added to
    ''' the grid's Columns collection.
    ''' </summary>
    Friend WithEvents gridPendientes As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' As a DataGridViewTextBoxColumn, it displays cell values as text and edits them through a
    ''' text box.
    ''' </summary>
    Friend WithEvents pendiente As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Declaration order does not set the menu structure: an item nests under another only when it
    ''' is added to that parent's DropDownItems collection.
    ''' </summary>
    Friend WithEvents ReporteDeVentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAnalisisDetalleVentaNuevo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAnalisisDetalleVentaTarjeta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormConcentradoPaquetes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteCortesias As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteVentaPromocion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteVentasDeSucursalPorPiezas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormProyeccionArticulos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteVentasExternas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormPronosticoVentas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteCancelacionVentas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReporteDeInventariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteInventarioSucursales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteTraspasos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteComprasArticulos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteCompraDia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReporteFaltanteGrafico As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormPedidosEspeciales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PedidosDeSucursalPorVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneraciónDeLotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may touch these controls
    ''' directly, but a slow handler freezes the form. It stays idle until Enabled is set or Start
    ''' is called.
    ''' </summary>
    Friend WithEvents TimerInvCorreo As System.Windows.Forms.Timer
    Friend WithEvents tEtiquetado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaCodeBar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormEtiquetas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormCodigosMaster As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormLotesPasados As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormReimpresionCodigos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tDemoMasterDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeguimientoDeCódigosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContenidoDeCódigosMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaCategorias As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormCapturaMermaLote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tInventarioTranspaso As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaInventarioTransferencia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormTransferenciaInterna As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A field declared last still needs its own assignment and placement in a menu before it can
    ''' raise Click.
    ''' </summary>
    Friend WithEvents tFormReportVentasTelefono As System.Windows.Forms.ToolStripMenuItem

End Class
