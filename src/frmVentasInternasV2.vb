' Windows Forms partial class that declares the form's controls, private helper-class instances
' and four named DataTables, all created by field initializers when the form is constructed; the
' constructor then runs InitializeComponent.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmVentasInternasV2
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if releasing the components throws.
        Try
            ' Components are released only on explicit disposal, not during finalization, and the
            ' container may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ckMandar As System.Windows.Forms.CheckBox
    Friend WithEvents ckVender As System.Windows.Forms.CheckBox

    Dim venta As New ClassVenta
    Dim inventario As New ClassInventario
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles

    ''' <summary>
    ''' Public flag, initially False, that code outside the form can read and set.
    ''' </summary>
    Public BusquedaArt As Boolean = False
    Dim bSucursal As Boolean

    ''' <summary>
    ''' Each table has a name but starts with no columns or rows.
    ''' </summary>
    Dim ArticuloTable As New DataTable("Articulo")
    Dim InventarioTable As New DataTable("Inventario")
    Dim VentaCancelada As New DataTable("VentaCancelada")
    Dim ArticuloVentaPrecioTable As New DataTable("ArticuloVentaPrecioTable")

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
