<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormActualizarCantidades
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGridSucursales = New System.Windows.Forms.DataGridView()
        Me.btnAceptar = New System.Windows.Forms.Button()
        CType(Me.DataGridSucursales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.DataGridSucursales.Location = New System.Drawing.Point(12, 12)
        Me.DataGridSucursales.Name = "DataGridSucursales"
        Me.DataGridSucursales.Size = New System.Drawing.Size(400, 400)
        Me.DataGridSucursales.AllowUserToAddRows = False
        Me.DataGridSucursales.AllowUserToDeleteRows = False
        Me.DataGridSucursales.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridSucursales.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridSucursales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridSucursales.Columns.Add(New System.Windows.Forms.DataGridViewCheckBoxColumn() With {.Name = "CSelect", .HeaderText = "", .TrueValue = 1, .FalseValue = 0})
        Me.DataGridSucursales.Columns.Add("CSucursal", "SUCURSAL")
        Me.DataGridSucursales.Columns.Add("CID", "ID")
        Me.DataGridSucursales.Columns("CID").Visible = False
        Me.DataGridSucursales.Columns("CSucursal").ReadOnly = True
        Me.btnAceptar.Location = New System.Drawing.Point(302, 418)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(110, 33)
        Me.btnAceptar.Text = "Aceptar"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(424, 462)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.DataGridSucursales, Me.btnAceptar})
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Name = "FormActualizarCantidades"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sucursales del Reporte de Faltantes"
        CType(Me.DataGridSucursales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents DataGridSucursales As System.Windows.Forms.DataGridView
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
End Class
