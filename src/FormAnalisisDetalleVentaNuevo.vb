' Holds the state of a Windows Forms sales-analysis form: its controls, helper objects, Decimal
' running totals, filter values and three DataTables. All of this lives as long as the form
' instance, so every method of the class sees the same values. The constructor has to run
' InitializeComponent first, because the designer pattern creates the controls there and they are
' Nothing until then. Dispose frees the designer component container and then the form itself.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormAnalisisDetalleVentaNuevo
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets handlers bind to them with Handles clauses, and the
    ''' bindings move along when a new control is assigned to the field.
    ''' </summary>
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSImprimirTodo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckPorTicket As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimeFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCorte As System.Windows.Forms.Label
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DataGridAnalisisVenta As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridporTicket As System.Windows.Forms.DataGridView
    Friend WithEvents DateTimeFechaFin As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Grid columns are kept as fields so code can refer to a column directly instead of by index
    ''' or by a name string.
    ''' </summary>
    Friend WithEvents TICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MOSTRADORTICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MOSTRADORTARJETATICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONOTICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONOTARJETATICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONO_APP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONOTARJETAAPP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONOTARJETACOMISIONAPP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CONSUMOTICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CONSUMOTARJETATICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TODOPAGADOTICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TODOPAGADOTARJETATICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CORTESIATICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ESTADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCURSALDETALLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VENTATOTAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CORTESIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VENTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MOSTRADOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MOSTRADORTARJETA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONOTARJETA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TelefonoAPP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONOAPPTARJETA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONOAPPCOMISION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CONSUMO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CONSUMOTARJETA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TODOPAGADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TODOPAGADOSUC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TODOPAGADOTARJETA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TODOPAGADOTARJETASUC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CORTE As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Each form instance creates its own helpers once, and all of its methods share them.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles

    ''' <summary>
    ''' The Crystal Reports parameter collection is a field, so parameters added to it stay between
    ''' uses until they are removed.
    ''' </summary>
    Dim Parametros As New CrystalDecisions.Shared.ParameterFields

    ' DataGriview Totales
    Dim dVentaTotalSuma As Decimal
    ''' <summary>
    ''' Decimal keeps currency sums exact in base ten, with no binary rounding drift. The sums start
    ''' at 0 and are never reset here, so they keep growing unless some code zeroes them.
    ''' </summary>
    Dim dVentaSuma As Decimal
    Dim dMostradorSuma As Decimal
    Dim dMostradorTarjetaSuma As Decimal
    Dim dTelefonoSuma As Decimal

    ''' <summary>
    ''' Card payments are summed separately from the plain amount for the same channel.
    ''' </summary>
    Dim dTelefonoTarjetaSuma As Decimal

    Dim dConsumoSuma As Decimal
    Dim dConsumoTarjetaSuma As Decimal

    Dim dTodoPagadoSuma As Decimal
    Dim dTodoPagadoTarjetaSuma As Decimal

    Dim dCortesiaSuma As Decimal

    ''' <summary>
    ''' Until they are set, the filters hold 0 and empty strings. The dates are kept as strings, so
    ''' their format depends on whoever fills them in.
    ''' </summary>
    Dim IDSucursal As Integer = 0 'IDSucursal
    Dim FechaA As String = ""
    Dim FechaAFin As String = ""
    Dim Sucursal As String = ""

    'Nueva consulta
    Dim dTelefonoSumaAPP As Decimal
    ''' <summary>
    ''' The app channel keeps its own card and commission totals next to the phone totals.
    ''' </summary>
    Dim dTelefonoAPPTarjetaSuma As Decimal
    Dim dTelefonoAPPTarjetaComisionSuma As Decimal

    ''' <summary>
    ''' The advance-payment totals also start at 0.
    ''' </summary>
    Dim danticiposSuma As Decimal
    Dim danticipostarjetaSuma As Decimal

    ' Datatable
    Dim AnalisisTable As New DataTable("UnidadPiezas")
    ''' <summary>
    ''' All three tables share the TableName "UnidadPiezas", so code can tell them apart only by the
    ''' field it uses, not by the name.
    ''' </summary>
    Dim AnalisisTableTicket As New DataTable("UnidadPiezas")
    Dim ArticulosTable As New DataTable("UnidadPiezas")

    ''' <summary>
    ''' InitializeComponent must run before any control field is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if disposing the components throws.
        Try
            ' When disposing is False the call comes from finalization, and managed components are
            ' not touched. The Nothing check covers a form that has no designer components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
