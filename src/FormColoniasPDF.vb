''' <summary>
''' The neighbourhoods whose name contains strColonia, with their postcode, shipping cost and the
''' branches that deliver there (coloniaporsucursal). The box searches again as you type.
''' </summary>
Public Class FormColoniasPDF
    Public Property strColonia As String
        Get
            Return txtBuscar.Text
        End Get
        Set(value As String)
            txtBuscar.Text = value
        End Set
    End Property

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        dgvColonias.DataSource = New ClassConexion().DataTableParametros("SELECT c.nombre AS COLONIA, cp.cp AS CP, s.nombre AS SUCURSAL, c.costoenvio AS 'COSTO ENVIO' FROM colonia c " &
            "LEFT JOIN cp ON (cp.id_cp = c.id_cp AND cp.id_sucursalalta = c.id_cpsucursal) " &
            "LEFT JOIN coloniaporsucursal cs ON (cs.id_colonia = c.id_colonia AND cs.id_coloniasucursal = c.id_sucursal AND cs.status = 1) " &
            "LEFT JOIN sucursal s ON s.id_sucursal = cs.id_sucursal WHERE c.status = 1 AND c.nombre LIKE ?p0 ORDER BY c.nombre, s.nombre;", "%" & Trim(txtBuscar.Text) & "%")
    End Sub
End Class
