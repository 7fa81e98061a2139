' Windows Forms dialog made of a check box, a grid with two check-box columns and many text
' columns, a title label and an accept button, plus helper objects and public fields that outside
' code can set or read. The constructor builds the controls through InitializeComponent. Dispose
' releases the container of designer components before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormSurtirPedido
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents chkTodos As System.Windows.Forms.CheckBox
    Friend WithEvents grdFolios As System.Windows.Forms.DataGridView
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents CHK As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ID_PEDIDOSUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHKSOLOCONGELADO As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents SUPERVISOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDUNICO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ETIQUETA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AREA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOMBRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RANGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EXISTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents INVENTARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EXISTEMAYOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COSTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SURTIDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUPERVISOR1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDUNICO1 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Each form instance creates its own helpers, and these initializers run before
    ''' InitializeComponent.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim venta As New ClassVenta
    Dim inv As New ClassInventario

    ''' <summary>
    ''' Until assigned, the Int32 fields hold zero and FechaPedido holds Nothing.
    ''' </summary>
    Public BusquedaArt As Boolean = False
    Public IDSucursal As Int32

    Public IDPedido As Int32
    Public FechaPedido As String

    Public PedidoPara As Int32
    ''' <summary>
    ''' Declared with Dim at class level, so private to the form and Nothing until assigned.
    ''' </summary>
    Dim Restriccion As String


    Dim DTCodigos As DataTable

    Dim huella As New ClassHuella
    ''' <summary>
    ''' Holds zero until assigned.
    ''' </summary>
    Dim idusuarioAutoriza As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base Form disposal still runs even if components.Dispose throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone; components is Nothing if no designer component was added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
