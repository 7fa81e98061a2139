''' <summary>
''' Which delivery people (user type repartidor) work at a branch: ticking one assigns it through
''' usuariosucursal, unticking deactivates that assignment.
''' </summary>
Public Class FormRepartidoresSucursalAdmin
    Dim cnx As New ClassConexion
    Dim dt As DataTable

    Private Sub FormRepartidoresSucursalAdmin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cnx.LlenarCombo("select id_sucursal, nombre from sucursal where status = 1 order by nombre;", cmbSucursal, "nombre", "id_sucursal")
        ' The handler is called directly so the grid is filled for whichever branch the combo
        ' selected while filling.
        cmbSucursal_SelectedIndexChanged(cmbSucursal, e)
    End Sub

    Private Sub cmbSucursal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSucursal.SelectedIndexChanged
        ' Skips any moment when SelectedValue is not a number, such as when the combo has no
        ' selection.
        If Not IsNumeric(cmbSucursal.SelectedValue) Then Exit Sub
        ' ASIGNADO is true only when an active usuariosucursal row links the user, matched by id
        ' and home branch, to the chosen branch.
        dt = cnx.TablaCasilla("ASIGNADO", "SELECT u.id_usuario, u.id_sucursal, concat_ws(' ', u.nombre, u.apellido) AS REPARTIDOR, EXISTS(SELECT 1 FROM usuariosucursal us WHERE us.id_usuario = u.id_usuario " &
            "AND us.id_usuariosucursalalta = u.id_sucursal AND us.id_sucursal = ?p0 AND us.status = 1) AS ASIGNADO FROM usuario u INNER JOIN tipousuario t ON t.id_tipousuario = u.id_tipousuario " &
            "WHERE u.status = 1 AND t.repartidor = 1 ORDER BY REPARTIDOR;", cmbSucursal.SelectedValue)
        dgvRepartidores.DataSource = dt
        dgvRepartidores.Columns("id_usuario").Visible = False
        dgvRepartidores.Columns("id_sucursal").Visible = False
        ' Only ASIGNADO stays editable.
        dgvRepartidores.Columns("REPARTIDOR").ReadOnly = True
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        dgvRepartidores.EndEdit()
        ' Both calls push a pending tick into dt, so the last clicked cell counts as a
        ' modification.
        BindingContext(dt).EndCurrentEdit()
        ' Only rows changed since loading or the last save are sent.
        For Each fila As DataRow In dt.Select("", "", DataViewRowState.ModifiedCurrent)
            ' A tick or untick updates the existing link's status. When no row is affected and the
            ' row is ticked, a new link is inserted. Unticking a user who has no link does
            ' nothing.
            If cnx.manipuladorParametros("UPDATE usuariosucursal SET status = ?p0, actualizacion = now(), id_sucursalactualiza = ?p4 WHERE id_usuario = ?p1 AND id_usuariosucursalalta = ?p2 AND id_sucursal = ?p3;",
                                  If(fila("ASIGNADO"), 1, 0), fila("id_usuario"), fila("id_sucursal"), cmbSucursal.SelectedValue, IDSucursal) = 0 And fila("ASIGNADO") Then
                cnx.manipuladorParametros("INSERT INTO usuariosucursal (id_sucursal, id_usuario, id_sucursalalta, id_usuariosucursalalta, fechaalta, status) VALUES (?p0, ?p1, ?p2, ?p3, now(), 1);",
                                   cmbSucursal.SelectedValue, fila("id_usuario"), IDSucursal, fila("id_sucursal"))
            End If
        Next
        ' Clears the modified state, so saving again does not resend the same rows.
        dt.AcceptChanges()
        ShowMsg("Se guardaron los repartidores de la sucursal.", ShowMsgImage.Info)
    End Sub
End Class
