''' <summary>
''' Typed DataSet of the purchase ticket (ticketCompraSucursal); ClassVentaAC fills its tables.
''' </summary>
Public Class DataSetTicketCompraProveedor
    Inherits DataSet

    Public Sub New()
        DataSetName = "DataSetTicketCompraProveedor"
        Tables.Add("COMPRA")
        Tables.Add("COMPRADETALLE")
    End Sub
End Class
