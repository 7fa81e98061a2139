''' <summary>
''' Each instance creates its own ClassConexion and ClassFunciones objects at construction and keeps
''' them in private fields.
''' </summary>
Public Class FormConfiguracionMediciones2

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
End Class
