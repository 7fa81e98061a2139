' Declares the designer-maintained half of a partial Windows Forms class: the component container,
' a tab page, a grid and its columns, and four private helper fields. Friend WithEvents makes each
' control reachable within the assembly and lets handlers in the other partial half bind to its
' events through Handles clauses. Assigning a new object to such a field moves those handlers to
' the new object.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormAltaPerfiles
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cosMODIFICACION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tesSELECCION As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tesID_VENTANA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tesID_VENTANADETALLES As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tesVENTANA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tesNOMBRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tesBD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tesMODIFICACION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents T23 As System.Windows.Forms.TabPage
    Friend WithEvents gridCatalogosRH As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Designer-default names such as this one say nothing beyond the column's type. The designer
    ''' rewrites these declarations when the form is edited, so hand edits here can be lost.
    ''' </summary>
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn60 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level makes these four fields Private to the form. The three object fields
    ''' are created with the form and BD starts as False.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    Dim BD As Boolean
End Class
