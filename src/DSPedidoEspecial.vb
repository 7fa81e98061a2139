''' <summary>
''' Typed DataSet of the special-order tickets (TicketPedidoEspecial2, TicketPedidoEspecialTermica); FormPedidosEspeciales fills its tables.
''' </summary>
Public Class DSPedidoEspecial
    Inherits DataSet

    Public Sub New()
        DataSetName = "DSPedidoEspecial"
        Tables.Add("Sucursal")
        Tables.Add("SucursalEnvio")
        Tables.Add("Cliente")
        Tables.Add("PedidosEspeciales")
        Tables.Add("HoraEntrega")
    End Sub
End Class
