''' <summary>
''' Keeps the connection passed in by the caller instead of creating its own.
''' </summary>
Public Class ClassReporteTraspasos
    'Variable de la clase de conexion
    Dim cnx As ClassConexion
    Dim funciones As ClassFunciones
    'El constructor que se creo de la clase
    Public Sub New(ByVal conexion As ClassConexion)
        'Se asigna la variable global con la que llega como parametro
        cnx = conexion
        funciones = New ClassFunciones
    End Sub

End Class
