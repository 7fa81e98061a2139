' Declares the window's controls and the state it keeps, and frees the window's components on
' disposal. The fields cover the fecha and sucursal pickers, the mostrador, gasto and
' telemarketing text boxes and their group boxes, a two-column grid with a progress bar, and the
' toolbar buttons. The last four fields are class-wide state: one integer, one MySQL reader and
' two DataTables.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormHojaCorte
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws, so
        ' the form's own handles are still released.
        Try
            ' When disposing is False, the call comes from the finalizer, so managed objects are
            ' left alone. components stays Nothing when the designer created no components that
            ' need disposal.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents lblSucursal As System.Windows.Forms.Label
    Friend WithEvents txtRetiroEfectivoMostrador As System.Windows.Forms.TextBox
    Friend WithEvents txtRecoleccionFinal As System.Windows.Forms.TextBox
    Friend WithEvents txtGasto1 As System.Windows.Forms.TextBox
    Friend WithEvents txtGasto2 As System.Windows.Forms.TextBox
    Friend WithEvents txtGasto3 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalGastos As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalRecoleccionMostrador As System.Windows.Forms.TextBox
    Friend WithEvents txtEfectivoTelemarketing As System.Windows.Forms.TextBox
    Friend WithEvents txtRecoleccionFinalTelemarketing As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalCorteTelemarketing As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalCorteTelemarketing As System.Windows.Forms.Label
    Friend WithEvents lblRecoleccionFinalTelemarketing As System.Windows.Forms.Label
    Friend WithEvents lblEfectivoTelemarketing As System.Windows.Forms.Label
    Friend WithEvents grpTelemarketing As System.Windows.Forms.GroupBox
    Friend WithEvents lblTotalGastos As System.Windows.Forms.Label
    Friend WithEvents lblTotalRecoleccionMostrador As System.Windows.Forms.Label
    Friend WithEvents grpTotales As System.Windows.Forms.GroupBox
    Friend WithEvents lblGasto3 As System.Windows.Forms.Label
    Friend WithEvents lblGasto2 As System.Windows.Forms.Label
    Friend WithEvents lblGasto1 As System.Windows.Forms.Label
    Friend WithEvents grpGastos As System.Windows.Forms.GroupBox
    Friend WithEvents lblRetiroEfectivoMostrador As System.Windows.Forms.Label
    Friend WithEvents lblRecoleccionFinal As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpMostrador As System.Windows.Forms.GroupBox
    Friend WithEvents grpPrincipal As System.Windows.Forms.GroupBox
    Friend WithEvents TSMostrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The grid's two declared columns are concepto and importes.
    ''' </summary>
    Friend WithEvents grdHojaCorteVirtual As System.Windows.Forms.DataGridView
    Friend WithEvents concepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents importes As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The progress bar and its label sit next to the grid and share its hojacortevirtual naming.
    ''' </summary>
    Friend WithEvents pbHojaCorteVirtual As System.Windows.Forms.ProgressBar
    Friend WithEvents lblHojaCorteVirtual As System.Windows.Forms.Label
    Friend WithEvents TSImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelDetalles As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnPruebaFacturacion As System.Windows.Forms.Button
    ''' <summary>
    ''' These short type names, unlike the fully qualified ones above, resolve only because
    ''' System.Windows.Forms is imported for the project; this file imports just
    ''' MySql.Data.MySqlClient.
    ''' </summary>
    Friend WithEvents lblTotalGlobal As Label
    Friend WithEvents txtTotalGlobal As TextBox
    Friend WithEvents lblFaltanteSobrante As Label
    Friend WithEvents txtFaltanteSobrante As TextBox
    Friend WithEvents grpTotalGlobal As GroupBox
    Friend WithEvents txtPagoTarjeta As TextBox
    Friend WithEvents lblPagoTarjeta As Label

    ''' <summary>
    ''' Dim at class level makes these fields Private. They are shared by every method of the form
    ''' and start as 0 or Nothing until assigned.
    ''' </summary>
    Dim id_hojacortevirtual As Integer
    ''' <summary>
    ''' A MySqlDataReader keeps its connection busy until it is closed, so that connection can run
    ''' no other command while this reader is open.
    ''' </summary>
    Dim datosanteriores As MySqlDataReader
    Dim dtDatosAnteriores As DataTable
    Dim dtTotales As DataTable
End Class
