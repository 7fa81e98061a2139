' Adds partial members to a typed DataSet's tables; only the conversion table subscribes to its
' row-changing event.
Partial Class DataSetConversion
    Partial Class ConversionDataTable

        ''' <summary>
        ''' Handles the table's own row-changing event; the empty body changes nothing about the
        ''' row.
        ''' </summary>
        Private Sub ConversionDataTable_ConversionRowChanging(ByVal sender As System.Object, ByVal e As ConversionRowChangeEvent) Handles Me.ConversionRowChanging

        End Sub

    End Class

    Partial Class Conversion_DetalleDataTable

    End Class

End Class
