<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReporteFaltanteGrafico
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
        Me.dtpInicio = New System.Windows.Forms.DateTimePicker()
        Me.dtpFin = New System.Windows.Forms.DateTimePicker()
        Me.btnMostrar = New System.Windows.Forms.Button()
        Me.pnlGrafico = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        Me.dtpInicio.Location = New System.Drawing.Point(12, 12)
        Me.dtpInicio.Name = "dtpInicio"
        Me.dtpInicio.Size = New System.Drawing.Size(140, 29)
        Me.dtpInicio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFin.Location = New System.Drawing.Point(160, 12)
        Me.dtpFin.Name = "dtpFin"
        Me.dtpFin.Size = New System.Drawing.Size(140, 29)
        Me.dtpFin.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.btnMostrar.Location = New System.Drawing.Point(310, 10)
        Me.btnMostrar.Name = "btnMostrar"
        Me.btnMostrar.Size = New System.Drawing.Size(110, 33)
        Me.btnMostrar.Text = "Mostrar"
        Me.pnlGrafico.Location = New System.Drawing.Point(12, 50)
        Me.pnlGrafico.Name = "pnlGrafico"
        Me.pnlGrafico.Size = New System.Drawing.Size(860, 440)
        Me.pnlGrafico.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlGrafico.BackColor = System.Drawing.Color.White
        Me.pnlGrafico.AutoScroll = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(884, 502)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtpInicio, Me.dtpFin, Me.btnMostrar, Me.pnlGrafico})
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Name = "FormReporteFaltanteGrafico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte Gráfico de Faltantes"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents dtpInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnMostrar As System.Windows.Forms.Button
    Friend WithEvents pnlGrafico As System.Windows.Forms.Panel
End Class
