''' <summary>
''' Loading this form immediately opens FormAltaClienteFactura modally, blocking until that dialog
''' closes.
''' </summary>
Public Class FormAltaPerfilesNOUTILIZABLE
    Private Sub FormAltaPerfilesNOUTILIZABLE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormAltaClienteFactura.ShowDialog()
    End Sub
    Private Sub Prueba()

    End Sub
End Class
