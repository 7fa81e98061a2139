''' <summary>
''' Blank report form whose Load handler does nothing.
''' </summary>
Public Class FormReporte

    Private Sub FormReporte_Load(sender As Object, e As System.EventArgs) Handles Me.Load

    End Sub
End Class
