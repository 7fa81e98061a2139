''' <summary>
''' Handles change events from two radio buttons, but both handler bodies are empty, so toggling
''' either does nothing.
''' </summary>
Public Class AnalisisProyectos

    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged

    End Sub

    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged

    End Sub
End Class
