' Declares the controls and form-level state of a Windows Forms window built around a results
' grid, with date and time pickers, check boxes beside text and combo boxes, two radio buttons and
' toolstrip buttons. The grid's column fields are a key column, an article column, sixteen
' SUC-prefixed columns and an accumulated column. Private fields hold helper-class instances,
' several DataTables, seventeen Decimal totals and a Crystal Reports parameter collection. The
' constructor has to run InitializeComponent before any control field is used, and Dispose
' releases the designer's container before the base form.
Imports System.Data.Sql
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormConcentradoPaquetes
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring a control field WithEvents makes any Handles clause for it attach when the field
    ''' is assigned. Each of these fields stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents DataGridConcentradoPedidos As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSGenerar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents DateInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents checkArticulo As System.Windows.Forms.CheckBox
    Friend WithEvents txtArticulo As System.Windows.Forms.TextBox
    Friend WithEvents cmbFamilia As System.Windows.Forms.ComboBox
    Friend WithEvents checkFamilia As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents checkSucursal As System.Windows.Forms.CheckBox
    Friend WithEvents txtIDArticulo As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    ''' <summary>
    ''' Each DataGridViewTextBoxColumn field refers to one column of the grid, in declaration order:
    ''' CLAVE, ARTICULO, sixteen SUC-prefixed columns ending with SUCTMP, then ACUMULADO.
    ''' </summary>
    Friend WithEvents CLAVE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCLO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCCE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCJU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCVV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCCA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCZD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCSR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCBI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCVG As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCVU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCGP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCGA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCMO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCTMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ACUMULADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Radio buttons in the same container are mutually exclusive, so checking one of these clears
    ''' the other if they share a parent.
    ''' </summary>
    Friend WithEvents rbPaquetes As System.Windows.Forms.RadioButton
    Friend WithEvents rbDinero As System.Windows.Forms.RadioButton
    Friend WithEvents checkMeses As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbDia As System.Windows.Forms.ComboBox
    Friend WithEvents checkDia As System.Windows.Forms.CheckBox
    Friend WithEvents hora2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents hora1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents checkHorario As System.Windows.Forms.CheckBox
    Friend WithEvents checkIntervalos As System.Windows.Forms.CheckBox
    Friend WithEvents pnlExcel As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoVenta As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label

    ''' <summary>
    ''' Field initializers run inside the constructor before its body, so these helpers and tables
    ''' already exist when InitializeComponent runs.
    ''' </summary>
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private perfil As New ClassPerfiles
    ''' <summary>
    ''' The DataTables are created empty, with only a table name and no columns or rows.
    ''' </summary>
    Private SucursalTable As New DataTable("SucursalTable")
    ''' <summary>
    ''' Holds a single grid row reference and is Nothing until something assigns it.
    ''' </summary>
    Private fila As DataGridViewRow
    Private tableArticulos As New DataTable("articulos")
    ''' <summary>
    ''' These Decimal fields start at 0 and keep their values for the life of the form, so any sum
    ''' built into them includes earlier runs unless they are set back to 0.
    ''' </summary>
    Private dTotalGP As Decimal
    Private dTotalGalerias As Decimal
    Private dTotalCamion As Decimal
    Private dTotalBi As Decimal
    Private dTotalZD As Decimal
    Private dTotalAl As Decimal
    Private dTotalLo As Decimal
    Private dTotalCe As Decimal
    Private dTotalJu As Decimal
    Private dTotalVV As Decimal
    Private dTotalCa As Decimal
    Private dTotalSr As Decimal
    Private dTotalVG As Decimal
    Private dTotalVu As Decimal
    Private dTotalPs As Decimal
    Private dTotalTmp As Decimal
    Private dACUMULADOTotal As Decimal
    ''' <summary>
    ''' Starts as an empty Crystal Reports parameter collection.
    ''' </summary>
    Private Parametros As New CrystalDecisions.Shared.ParameterFields
    Private dataMeses As New DataTable("meses")
    Private dataHoras As New DataTable("horas")

    ''' <summary>
    ''' InitializeComponent creates and lays out every control, so nothing may touch a control field
    ''' before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even when disposing the components
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, and the container is left
            ' alone. It is also skipped when components is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
