<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VerificationForm
    Inherits CaptureForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'VerificationForm
        '
        Me.Name = "VerificationForm"
        Me.Text = "Verificación de Huella"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
