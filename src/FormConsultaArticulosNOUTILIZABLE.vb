''' <summary>
''' Declares no members, so this code adds no behavior or state.
''' </summary>
Public Class FormConsultaArticulosNOUTILIZABLE

End Class
