' Holds the state of a sales and customer-service Windows Forms form: its controls, per-instance
' helper objects, and fields for button arrays, promotions, branch closing hours and panel moving.
' The only executable code is the Dispose override, which releases the component container before
' disposing the base form.
Imports System.Data.SqlClient
Imports System.Drawing.Color
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVentaAtencionClientes
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's disposal run even if disposing the components throws.
        Try
            ' When disposing is False, the call comes from finalization, so the managed components
            ' are left alone; components may be Nothing if the form holds no container-managed
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblPedidos As System.Windows.Forms.Label
    Friend WithEvents comboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblPedidosMes As System.Windows.Forms.Label
    Friend WithEvents lblPromocionMes As System.Windows.Forms.Label
    Friend WithEvents cmbPlataformas As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes these Private; each form instance gets its own.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim ventas As New ClassVentaAC
    Dim cliente As New ClassClientesAC

    ''' <summary>
    ''' Handlers declared with Handles BOTON follow whichever Button is currently assigned, so
    ''' reassigning this field moves the event wiring to the new button.
    ''' </summary>
    Friend WithEvents BOTON As Button

    ''' <summary>
    ''' These arrays stay Nothing until something allocates them, so they must be sized before their
    ''' elements are read or written.
    ''' </summary>
    Dim BotonFamilia(,) As String
    Dim BotonImagen() As Drawing.Image
    Dim BotonArticulo(,) As String

    Dim Recorrer As Integer
    Dim Digito As String
    Dim palabra As String


    Dim RecordCount As Integer

    Dim id_producto_cambio As Integer
    Dim id_padre As Integer
    Dim num_tarjeta As String

    Dim caja As TextBox

    Dim promocion As Boolean
    Dim consumo As Boolean

    Dim ArregloIdArticulo As String

    Private codigoCortesia As String
    Private IDPromo As String

    Dim busquedaColonia As Boolean

    Dim actualizar As Boolean
    Dim encontrado As Boolean

    Public horaCierreSucursal As String
    Public horaCierreSucursal2 As String
    Public busquedaGrid As Boolean

    Private blink As Boolean

    Dim cantidadPromo As Decimal
    Public registroNuevo As Boolean
    Dim ListaPrecios As Integer
    Public abortaValueChanged As Boolean

    'Para mover panel.
    Private panloc As Point
    Private curloc As Point
End Class
