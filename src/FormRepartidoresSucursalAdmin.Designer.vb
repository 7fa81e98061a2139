<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRepartidoresSucursalAdmin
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
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.dgvRepartidores = New System.Windows.Forms.DataGridView()
        CType(Me.dgvRepartidores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.cmbSucursal.Location = New System.Drawing.Point(12, 12)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(300, 29)
        Me.cmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.btnGuardar.Location = New System.Drawing.Point(320, 10)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(110, 33)
        Me.btnGuardar.Text = "Guardar"
        Me.dgvRepartidores.Location = New System.Drawing.Point(12, 50)
        Me.dgvRepartidores.Name = "dgvRepartidores"
        Me.dgvRepartidores.Size = New System.Drawing.Size(560, 400)
        Me.dgvRepartidores.AllowUserToAddRows = False
        Me.dgvRepartidores.AllowUserToDeleteRows = False
        Me.dgvRepartidores.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvRepartidores.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvRepartidores.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(584, 462)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmbSucursal, Me.btnGuardar, Me.dgvRepartidores})
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Name = "FormRepartidoresSucursalAdmin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Repartidores por Sucursal"
        CType(Me.dgvRepartidores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents cmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents dgvRepartidores As System.Windows.Forms.DataGridView
End Class
