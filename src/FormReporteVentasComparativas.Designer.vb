<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReporteVentasComparativas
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
        Me.dtpInicio1 = New System.Windows.Forms.DateTimePicker()
        Me.dtpFin1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpInicio2 = New System.Windows.Forms.DateTimePicker()
        Me.dtpFin2 = New System.Windows.Forms.DateTimePicker()
        Me.btnMostrar = New System.Windows.Forms.Button()
        Me.dgvVentas = New System.Windows.Forms.DataGridView()
        CType(Me.dgvVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Periodo 1:"
        Me.dtpInicio1.Location = New System.Drawing.Point(110, 12)
        Me.dtpInicio1.Name = "dtpInicio1"
        Me.dtpInicio1.Size = New System.Drawing.Size(140, 29)
        Me.dtpInicio1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFin1.Location = New System.Drawing.Point(260, 12)
        Me.dtpFin1.Name = "dtpFin1"
        Me.dtpFin1.Size = New System.Drawing.Size(140, 29)
        Me.dtpFin1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label2.Location = New System.Drawing.Point(12, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Periodo 2:"
        Me.dtpInicio2.Location = New System.Drawing.Point(110, 49)
        Me.dtpInicio2.Name = "dtpInicio2"
        Me.dtpInicio2.Size = New System.Drawing.Size(140, 29)
        Me.dtpInicio2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFin2.Location = New System.Drawing.Point(260, 49)
        Me.dtpFin2.Name = "dtpFin2"
        Me.dtpFin2.Size = New System.Drawing.Size(140, 29)
        Me.dtpFin2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.btnMostrar.Location = New System.Drawing.Point(410, 47)
        Me.btnMostrar.Name = "btnMostrar"
        Me.btnMostrar.Size = New System.Drawing.Size(110, 33)
        Me.btnMostrar.Text = "Mostrar"
        Me.dgvVentas.Location = New System.Drawing.Point(12, 90)
        Me.dgvVentas.Name = "dgvVentas"
        Me.dgvVentas.Size = New System.Drawing.Size(860, 400)
        Me.dgvVentas.AllowUserToAddRows = False
        Me.dgvVentas.AllowUserToDeleteRows = False
        Me.dgvVentas.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvVentas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvVentas.ReadOnly = True
        Me.dgvVentas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(884, 502)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.dtpInicio1, Me.dtpFin1, Me.Label2, Me.dtpInicio2, Me.dtpFin2, Me.btnMostrar, Me.dgvVentas})
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Name = "FormReporteVentasComparativas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte de Ventas Comparativas"
        CType(Me.dgvVentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpInicio1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFin1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpInicio2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFin2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnMostrar As System.Windows.Forms.Button
    Friend WithEvents dgvVentas As System.Windows.Forms.DataGridView
End Class
