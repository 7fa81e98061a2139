' Holds the designer-side fields of a Windows Forms report window: two DataGridViews whose text
' columns are named after months and a total, paired check boxes and combo boxes for month and
' branch filters, and two date pickers beside a period check box. The constructor calls
' InitializeComponent first, so any code that reads these control fields must run after it.
' Dispose releases the component container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormReporteAnual
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both helper objects are created with each form instance, before the constructor body runs,
    ''' and stay for the form's lifetime.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' The container is only released on an explicit dispose; the Nothing check covers a
            ' form that never created one.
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
    ''' WithEvents lets methods elsewhere in the class attach to these fields with Handles clauses.
    ''' </summary>
    Friend WithEvents NOVIEMBRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DICIEMBRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTALVENTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COLONIA As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These twelve month columns plus TOTALCOLONIA follow the COLONIA column.
    ''' </summary>
    Friend WithEvents ENEROCOLONIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEBREROCOLONIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MARZOCOLONIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ABRILCOLONIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MAYOCOLONIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JUNIOCOLONIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JULIOCOLONIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AGOSTOCOLONIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SEPTIEMBRECOLONIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OCTUBRECOLONIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOVIEMBRECOLONIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DICIEMBRECOLONIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTALCOLONIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckMes As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents DataMes As System.Windows.Forms.DataGridView
    Friend WithEvents ComboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents CheckSucursal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSucursal2 As System.Windows.Forms.ComboBox
    Friend WithEvents ckbSucursal2 As System.Windows.Forms.CheckBox
    Friend WithEvents ckbTodas As System.Windows.Forms.CheckBox
    Friend WithEvents dtgSucursalAnual As System.Windows.Forms.DataGridView
    Friend WithEvents articulo As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' date1 and date2 sit next to checkPeriodo.
    ''' </summary>
    Friend WithEvents date2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents date1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents checkPeriodo As System.Windows.Forms.CheckBox
End Class
