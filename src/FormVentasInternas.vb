' Windows form that keeps, as fields, the helper objects, in-memory tables and flags its event
' code works with. The constructor builds the designer controls, and Dispose releases the designer
' component container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVentasInternas
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, not during finalization,
            ' and only if the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base form is disposed even when releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents id_codigosdebarras As DataGridViewTextBoxColumn
    Friend WithEvents id_lote As DataGridViewTextBoxColumn

    Dim venta As New ClassVenta
    Dim inventario As New ClassInventario
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    Public BusquedaArt As Boolean = False
    Dim CodigoBarras As String
    Dim bSucursal As Boolean
    Dim ExistenciaLote As Double ''''variable de búsqueda'''''
    Dim IDLote As String  ''''variable de búsqueda'''''
    Dim Cocina As Integer = 1
    Dim DTCompuesto As New DataTable ''' productos compuestos
    Dim ArticuloTable As New DataTable("Articulo")
    Dim InventarioTable As New DataTable("Inventario")
    Dim VentaCancelada As New DataTable("VentaCancelada")
    Dim ArticuloVentaPrecioTable As New DataTable("ArticuloVentaPrecioTable") '' tabla para almacener el precio del articulo segun el tipo de rango
    Dim TTemporalVenta As New DataTable("TTemporalVenta")
    ''' <summary>
    ''' This initializer runs during construction, before InitializeComponent, and relies on cnx
    ''' being declared above it so that it already exists.
    ''' </summary>
    Dim valor As String = cnx.DevolverCAMPO(Me.Name, "Select valor from configuracionesauditoria where configuracion = 'AGREGARTEMPORALVENTA' ")
    Dim UsaEscaner As String

    Dim ID_VENTAINTERNA As Integer
    Dim IDCriterioAceptacion As Integer
    Dim cabeceroGuardado As Boolean = False
    Dim detalleGuardado As Boolean = False
End Class
