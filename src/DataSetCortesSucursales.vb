Partial Class DataSetCortesSucursales
    Partial Public Class CAJADataTable

    End Class

End Class
