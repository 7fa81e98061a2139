<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDescansoCambio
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbUsuario = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpDescanso = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpNuevo = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.dgvCambios = New System.Windows.Forms.DataGridView()
        CType(Me.dgvCambios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Empleado:"
        Me.cmbUsuario.Location = New System.Drawing.Point(120, 12)
        Me.cmbUsuario.Name = "cmbUsuario"
        Me.cmbUsuario.Size = New System.Drawing.Size(430, 29)
        Me.cmbUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Label2.Location = New System.Drawing.Point(12, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Descanso:"
        Me.dtpDescanso.Location = New System.Drawing.Point(120, 49)
        Me.dtpDescanso.Name = "dtpDescanso"
        Me.dtpDescanso.Size = New System.Drawing.Size(140, 29)
        Me.dtpDescanso.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label3.Location = New System.Drawing.Point(280, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Nuevo:"
        Me.dtpNuevo.Location = New System.Drawing.Point(350, 49)
        Me.dtpNuevo.Name = "dtpNuevo"
        Me.dtpNuevo.Size = New System.Drawing.Size(140, 29)
        Me.dtpNuevo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label4.Location = New System.Drawing.Point(12, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Motivo:"
        Me.txtMotivo.Location = New System.Drawing.Point(120, 86)
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.Size = New System.Drawing.Size(430, 29)
        Me.btnGuardar.Location = New System.Drawing.Point(560, 84)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(110, 33)
        Me.btnGuardar.Text = "Guardar"
        Me.dgvCambios.Location = New System.Drawing.Point(12, 126)
        Me.dgvCambios.Name = "dgvCambios"
        Me.dgvCambios.Size = New System.Drawing.Size(660, 324)
        Me.dgvCambios.AllowUserToAddRows = False
        Me.dgvCambios.AllowUserToDeleteRows = False
        Me.dgvCambios.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvCambios.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvCambios.ReadOnly = True
        Me.dgvCambios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(684, 462)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.cmbUsuario, Me.Label2, Me.dtpDescanso, Me.Label3, Me.dtpNuevo, Me.Label4, Me.txtMotivo, Me.btnGuardar, Me.dgvCambios})
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Name = "FormDescansoCambio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cambio de Día de Descanso"
        CType(Me.dgvCambios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbUsuario As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpDescanso As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpNuevo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMotivo As System.Windows.Forms.TextBox
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents dgvCambios As System.Windows.Forms.DataGridView
End Class
