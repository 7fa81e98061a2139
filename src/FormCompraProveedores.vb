' Defines the designer-side part of a supplier purchase form, with disposal of its component
' container and the state it shares across the class. That state includes helper object instances,
' three search helpers that raise events, unit and temporary sales data tables, and folio,
' supplier and cost-authorization values. The constructor only builds the designer controls.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormCompraProveedores
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' Components are released only on explicit disposal; when disposing is False the call
            ' comes from finalization, and managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents id_sucursalventa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents vende As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_USUARIOAUTORIZACOSTO As System.Windows.Forms.DataGridViewTextBoxColumn

    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private inventario As New ClassInventario
    Private CancelarModificar As Boolean
    Private perfil As New ClassPerfiles
    ''' <summary>
    ''' WithEvents lets methods of this class handle the search helper's events through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    Private WithEvents mClassProveedor As BusquedaGrid
    Private WithEvents mClassFolio As BusquedaGrid
    Public IDSuc As String
    Dim Compra As New ClassCompra 'Clase compra 
    Public FOLIOCOMPRA As String 'Variable de tipo string para almacenar el folio
    Public folio As Boolean 'Valor verdadero si existe el folio, falso si no existe
    Private proveedor As Boolean

    Dim UnidadTable As New DataTable("Unidad")
    Dim UnidadRow As DataRow = UnidadTable.NewRow
    Dim UnidadPiezasTable As New DataTable("UnidadPiezas")
    Dim UnidadPiezasRow As DataRow = UnidadPiezasTable.NewRow
    Private bValidarImporte As Boolean = False
    Private TTemporalVenta As New DataTable("TTemporalVenta")
    Dim venta As New ClassVenta
    Private folioDeVentaInterna As String = "0"
    Private huella As New ClassHuella
    Private idusuarioAutorizaCosto As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run first so that designer controls exist before anything uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
