''' <summary>
''' Moves an employee's rest day to another date, authorised through FormAutorizacionesSimples
''' ("CAMBIARDIADESCANSO"); the change is kept in descansocambio and listed in the grid.
''' </summary>
Public Class FormDescansoCambio
    Dim cnx As New ClassConexion

    Private Sub Cargar()
        ' Shows the latest 100 active changes, newest capture first. The join matches both the
        ' user id and the branch because a user is keyed by the pair.
        dgvCambios.DataSource = cnx.DataTableParametros("SELECT concat_ws(' ', u.nombre, u.apellido) AS EMPLEADO, d.fechadescanso AS DESCANSO, d.fechanueva AS 'NUEVO DESCANSO', d.motivo AS MOTIVO, d.fechaalta AS CAPTURA " &
            "FROM descansocambio d INNER JOIN usuario u ON (u.id_usuario = d.id_usuario AND u.id_sucursal = d.id_usuariosucursal) WHERE d.status = 1 ORDER BY d.fechaalta DESC LIMIT 100;")
    End Sub

    Private Sub FormDescansoCambio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The value packs id_usuario and id_sucursal as "id-branch", for example "15-3".
        ' btnGuardar splits it back on '-' into "15" and "3".
        cnx.LlenarCombo("select concat(id_usuario, '-', id_sucursal) as id, concat_ws(' ', nombre, apellido) as nombre from usuario where status = 1 order by nombre;", cmbUsuario, "nombre", "id")
        Cargar()
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        If cmbUsuario.SelectedIndex < 0 Or Trim(txtMotivo.Text) = "" Then
            ShowMsg("Seleccione el empleado y capture el motivo.", ShowMsgImage.Alert)
            Exit Sub
        End If
        ' opcion must be set before ShowDialog. permiso is read once the dialog closes, and when
        ' it is False nothing is stored.
        FormAutorizacionesSimples.opcion = "CAMBIARDIADESCANSO"
        FormAutorizacionesSimples.ShowDialog()
        If Not FormAutorizacionesSimples.permiso Then Exit Sub
        Dim usuario() As String = cmbUsuario.SelectedValue.ToString.Split("-"c)
        ' Both dates are cut to their Date part. Status 1 makes the row visible to Cargar.
        cnx.manipuladorParametros("INSERT INTO descansocambio (id_usuario, id_usuariosucursal, fechadescanso, fechanueva, motivo, id_usuarioautoriza, id_usuarioalta, id_usuarioaltasucursal, id_sucursal, status, fechaalta) " &
                           "VALUES (?p0, ?p1, ?p2, ?p3, ?p4, ?p5, ?p6, ?p7, ?p8, 1, now());", usuario(0), usuario(1), dtpDescanso.Value.Date, dtpNuevo.Value.Date, Trim(txtMotivo.Text),
                           IDUsuarioCambioDescanso, IDUsuario, IDUsuarioSucursal, IDSucursal)
        txtMotivo.Clear()
        ' Reloading puts the new change at the top of the grid.
        Cargar()
        ShowMsg("Se registró el cambio de día de descanso.", ShowMsgImage.Info)
    End Sub
End Class
