''' <summary>
''' Typed DataSet of the consumption ticket (CRTicketConsumo); FormConsumoArea fills its table.
''' </summary>
Public Class DSConsumo
    Inherits DataSet

    Public Sub New()
        DataSetName = "DSConsumo"
        Tables.Add("Consumo")
    End Sub
End Class
