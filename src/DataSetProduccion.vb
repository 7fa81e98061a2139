''' <summary>
''' Typed DataSet of the production cut ticket (CRTicketCorteProduccion); FormProduccion fills its table.
''' </summary>
Public Class DataSetProduccion
    Inherits DataSet

    Public Sub New()
        DataSetName = "DataSetProduccion"
        Tables.Add("DataTable1")
    End Sub
End Class
