''' <summary>
''' The special orders a branch has to deliver on a day, with payment and delivery state.
''' </summary>
Public Class FormPedidosEspecialesSucursal
    Dim cnx As New ClassConexion

    Private Sub FormPedidosEspecialesSucursal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cnx.LlenarCombo("select id_sucursal, nombre from sucursal where status = 1 order by nombre;", cmbSucursal, "nombre", "id_sucursal")
        ' Preselects the user's own branch, matching IDSucursal against the id_sucursal values the
        ' combo was filled with, so Mostrar can run at once.
        cmbSucursal.SelectedValue = IDSucursal
    End Sub

    Private Sub btnMostrar_Click(sender As Object, e As EventArgs) Handles btnMostrar.Click
        ' Orders are chosen by the branch that must deliver them, id_sucursalenviar, not the
        ' branch that took them. Only the date part of fechaentrega is compared, so any hour that
        ' day matches. The LEFT JOIN keeps orders with no matching client, whose CLIENTE comes out
        ' empty.
        dgvPedidos.DataSource = cnx.DataTableParametros("SELECT p.id_pedidoespecial AS FOLIO, concat_ws(' ', c.nombre, c.apellido) AS CLIENTE, p.fechaentrega AS ENTREGA, p.pagototal AS TOTAL, " &
            "IF(p.pagado = 1, 'SI', 'NO') AS PAGADO, IF(p.entregado = 1, 'SI', 'NO') AS ENTREGADO, p.observaciones AS OBSERVACIONES FROM pedidoespecial p " &
            "LEFT JOIN cliente c ON (c.id_cliente = p.id_cliente AND c.id_sucursal = p.id_clientesucursal) " &
            "WHERE p.status = 1 AND p.id_sucursalenviar = ?p0 AND DATE(p.fechaentrega) = ?p1 ORDER BY p.fechaentrega;", cmbSucursal.SelectedValue, dtpFecha.Value.Date)
        ' An empty result still binds an empty grid before this message.
        If dgvPedidos.Rows.Count = 0 Then ShowMsg("No hay pedidos especiales para la sucursal en esa fecha.", ShowMsgImage.Info)
    End Sub
End Class
