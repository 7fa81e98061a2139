Partial Class DataSetAnalisisDetallesVenta
    Partial Class ANALISISDataTable

    End Class

End Class
