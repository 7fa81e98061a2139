''' <summary>
''' Directory of the active branches (phone and address); the box filters by name as you type.
''' </summary>
Public Class FormDirectorioSucursales
    Dim cnx As New ClassConexion
    Dim dt As DataTable

    Private Sub FormDirectorioSucursales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dt = cnx.DataTable("SELECT s.nombre AS SUCURSAL, s.telefono AS TELEFONO, concat_ws(' ', s.calle, s.numero, s.numeroint) AS DIRECCION, c.nombre AS COLONIA " &
                           "FROM sucursal s LEFT JOIN colonia c ON (c.id_colonia = s.id_colonia AND c.id_sucursal = s.id_coloniasucursal) WHERE s.status = 1 ORDER BY s.nombre;")
        dgvSucursales.DataSource = dt
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        ClassBusquedas.filtrarGridConDatatable(dt, txtBuscar.Text, dgvSucursales, "SUCURSAL")
    End Sub
End Class
