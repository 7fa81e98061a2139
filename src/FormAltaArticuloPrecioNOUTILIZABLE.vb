''' <summary>
''' Declares a class whose body defines no members, state or behavior.
''' </summary>
Public Class FormAltaArticuloPrecioNOUTILIZABLE

End Class
