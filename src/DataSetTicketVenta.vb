''' <summary>
''' Typed DataSet of the sale ticket (ticketVentas); ClassVentaAC fills its tables.
''' </summary>
Public Class DataSetTicketVenta
    Inherits DataSet

    Public Sub New()
        DataSetName = "DataSetTicketVenta"
        Tables.Add("ventadetalle")
        Tables.Add("sucursal")
        Tables.Add("venta")
        Tables.Add("cliente")
        Tables.Add("tarjetapuntos")
    End Sub
End Class
