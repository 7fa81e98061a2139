' Declares the state and control references for a Windows Forms order-entry form. The fields cover
' customer details, product lines, payments, advance payments, delivery date and time, branch
' selection and a timer. The constructor calls InitializeComponent, which fills in every control
' field. Dispose releases the designer's component container and then the base form. Two
' BusquedaGrid instances are declared WithEvents, so their events can be handled by methods on
' this form.
Imports System.Data.SqlClient
Imports Newtonsoft.Json.Linq
Imports WindowsApplication1.ClassFunciones

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormPedidosEspeciales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' funciones and cnx are created when each form instance is constructed, before the constructor
    ''' body runs, so every open form gets its own helper and connection objects.
    ''' </summary>
    Dim funciones As New ClassFunciones
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' WithEvents lets handlers attach to these two search grids through Handles clauses. Both
    ''' start as Nothing, so no events arrive until something assigns them.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    Private WithEvents mClassBuscaTel As BusquedaGrid
    ''' <summary>
    ''' These public flags and the anticiposDados text are plain fields that other code can read or
    ''' set. They start as False or an empty string until assigned.
    ''' </summary>
    Public BusquedaArt As Boolean = False
    Public anticiposDados As String = ""
    Public cambioAnticipo As Boolean = False
    Public callCenter As Boolean = False
    Public surtido As Boolean = False
    ''' <summary>
    ''' Held as text rather than a number, starting at "0".
    ''' </summary>
    Private ValorOriginalRollos As String = "0"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The base Dispose sits in Finally so the form's own resources are released even if
        ' disposing the component container throws.
        Try
            ' components is disposed only on an explicit Dispose call, when disposing is True.
            ' During finalization other managed objects may already be collected, so this step is
            ' skipped.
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
    ''' Control references are declared WithEvents so handlers can attach with Handles. They are
    ''' assigned during InitializeComponent.
    ''' </summary>
    Friend WithEvents txtCalle As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAgregarProducto As System.Windows.Forms.Button
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnProducto As System.Windows.Forms.Button
    Friend WithEvents txtProducto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnCobrar As System.Windows.Forms.Button
    Friend WithEvents txtAnticipoDado As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTotalPagado As System.Windows.Forms.Label
    Friend WithEvents dtFechaEntrega As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkEntrega As System.Windows.Forms.CheckBox
    Friend WithEvents lblAvisoTel As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblIdPedidoSucursal As System.Windows.Forms.Label
    Friend WithEvents txtIdOrdenSucursal As System.Windows.Forms.TextBox
    Friend WithEvents lblIdArticulo As System.Windows.Forms.Label
    Friend WithEvents lblIdTipoPago As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmbSucursal As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' gridPagos is paired with the four columns declared next: a payment-type id, the payment
    ''' form, and two amount columns.
    ''' </summary>
    Friend WithEvents gridPagos As System.Windows.Forms.DataGridView
    Friend WithEvents ID_TIPOPAGOVENTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FORMADEPAGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMPORTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMPORTEREAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkEntregados As System.Windows.Forms.CheckBox
    Friend WithEvents txtAnticipoTotales As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents pnlAnticipos As System.Windows.Forms.Panel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents gridAnticipos As System.Windows.Forms.DataGridView
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnAnticipos As System.Windows.Forms.Button
    Friend WithEvents TSTerminarVenta As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents chkEnviados As System.Windows.Forms.CheckBox
    Friend WithEvents id_articulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents articulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precioTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents modificado As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' agregar and quitar are button columns, so their clicks reach the owning grid's cell-click
    ''' events rather than a Button.Click handler.
    ''' </summary>
    Friend WithEvents agregar As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents quitar As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents cmbHorarios As System.Windows.Forms.ComboBox
    Friend WithEvents lblCantidadRollos As System.Windows.Forms.Label
    Friend WithEvents lblRollosDisponibles As System.Windows.Forms.Label
    ''' <summary>
    ''' Timer1 raises Tick only while Enabled. Because it is a Windows Forms timer, Tick runs on the
    ''' UI thread, so handlers can update controls directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents chkOxxo As System.Windows.Forms.CheckBox
    Friend WithEvents pbOxxo As System.Windows.Forms.PictureBox
End Class
