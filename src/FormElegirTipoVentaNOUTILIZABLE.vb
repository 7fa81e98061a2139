''' <summary>
''' Windows form whose only handler, for btnConsumo clicks, runs no statements.
''' </summary>
Public Class FormElegirTipoVentaNOUTILIZABLE

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btnConsumo.Click

    End Sub
End Class
