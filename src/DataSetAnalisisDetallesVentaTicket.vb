''' <summary>
''' Typed DataSet of the sale analysis by ticket (CrystalReportAnalisisVentaTicket). The analysis forms add the rows of
''' ANALISISTICKET by hand, so the table and its columns are defined here.
''' </summary>
Public Class DataSetAnalisisDetallesVentaTicket
    Inherits DataSet

    Public Sub New()
        DataSetName = "DataSetAnalisisDetallesVentaTicket"
        Dim t = Tables.Add("ANALISISTICKET")
        For Each c In {"FOLIO", "MOSTRADOR", "MOSTRADORTARJETA", "TELEFONO", "TELEFONOTARJETA", "CONSUMO", "CONSUMOTARJETA", "TODOPAGADO", "TODOPAGADOTARJETA", "CORTESIA"}
            t.Columns.Add(c, GetType(String))
        Next
    End Sub
End Class
