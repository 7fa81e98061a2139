''' <summary>
''' Form that closes itself when its ToolStripSalir toolbar button is clicked.
''' </summary>
Public Class FormConsultaTipoArticulo

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSalir.Click
        Me.Close()
    End Sub
End Class
