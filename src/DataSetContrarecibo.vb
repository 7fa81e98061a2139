Partial Public Class DataSetContrarecibo
End Class
