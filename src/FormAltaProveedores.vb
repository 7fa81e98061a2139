' Partial form class holding shared helper instances, three Boolean flags, an initially Nothing
' search table and a Telefono table with one prepared row.
Partial Public Class FormAltaProveedores


    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private perfil As New ClassPerfiles
    Private insertar As Boolean
    Private insertartelefono As Boolean
    Private activo As Boolean

    Private TablaParaBuscar As DataTable = Nothing
    Private TelTable As New DataTable("Telefono")
    ''' <summary>
    ''' Field initializers run in declaration order, so TelTable exists here; since it has no
    ''' columns yet, this row starts with none.
    ''' </summary>
    Private TelRow As DataRow = TelTable.NewRow

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
