''' <summary>
''' Typed DataSet behind the units binding source of FormAltaArticulosCodigosBarra (member dtUnidades).
''' </summary>
Public Class DSUnidades
    Inherits DataSet

    Public Sub New()
        DataSetName = "DSUnidades"
        Tables.Add("dtUnidades")
    End Sub
End Class
