' Attaches handlers for the row-changing events of the Transferencia and Fecha tables of a typed
' DataSet; both handlers are empty and leave each changing row untouched.
Partial Class DSTransferenciasInternas
    Partial Class TransferenciaDataTable

        Private Sub TransferenciaDataTable_TransferenciaRowChanging(ByVal sender As System.Object, ByVal e As TransferenciaRowChangeEvent) Handles Me.TransferenciaRowChanging

        End Sub

    End Class

    Partial Class FechaDataTable

        Private Sub FechaDataTable_FechaRowChanging(ByVal sender As System.Object, ByVal e As FechaRowChangeEvent) Handles Me.FechaRowChanging

        End Sub

    End Class
End Class
