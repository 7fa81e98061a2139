''' <summary>
''' Schedules meetings (reunion): date and time, subject and participants. The grid lists the
''' meetings from today on; double-click cancels one.
''' </summary>
Public Class FormReuniones
    Private Sub Cargar()
        ' Only active meetings (status 1) dated today or later are listed. id_reunion stays in the
        ' data but is hidden, because the double-click handler reads it from the current row.
        dgvReuniones.DataSource = New ClassConexion().DataTableParametros("SELECT id_reunion, fecha AS FECHA, asunto AS ASUNTO, participantes AS PARTICIPANTES FROM reunion WHERE status = 1 AND fecha >= CURDATE() ORDER BY fecha;")
        dgvReuniones.Columns("id_reunion").Visible = False
    End Sub

    Private Sub FormReuniones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cargar()
    End Sub

    Private Sub btnAgendar_Click(sender As Object, e As EventArgs) Handles btnAgendar.Click
        ' The subject is the only required field; participants may be left blank.
        If Trim(txtAsunto.Text) = "" Then
            ShowMsg("Capture el asunto de la reunión.", ShowMsgImage.Alert)
            Exit Sub
        End If
        ' The picked date and time are stored with the user, user-branch and branch ids. Status 1
        ' is what makes the row appear in Cargar.
        Call New ClassConexion().manipuladorParametros("INSERT INTO reunion (fecha, asunto, participantes, id_usuario, id_usuariosucursal, id_sucursal, status, fechaalta) VALUES (?p0, ?p1, ?p2, ?p3, ?p4, ?p5, 1, now());",
                           dtpFecha.Value, Trim(txtAsunto.Text), Trim(txtParticipantes.Text), IDUsuario, IDUsuarioSucursal, IDSucursal)
        txtAsunto.Clear() : txtParticipantes.Clear()
        ' Reloading puts the new meeting in date order among the others.
        Cargar()
    End Sub

    Private Sub dgvReuniones_DoubleClick(sender As Object, e As EventArgs) Handles dgvReuniones.DoubleClick
        If dgvReuniones.CurrentRow Is Nothing Then Exit Sub
        ' Button2 is the default, so pressing Enter answers No.
        If ShowMsg("¿Cancelar la reunión seleccionada?", "Reuniones", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button2) = DialogResult.Yes Then
            ' Cancelling sets status to 0 rather than deleting, so the meeting disappears from
            ' Cargar but remains in the table.
            Call New ClassConexion().manipuladorParametros("UPDATE reunion SET status = 0 WHERE id_reunion = ?p0;", dgvReuniones.CurrentRow.Cells("id_reunion").Value)
            Cargar()
        End If
    End Sub
End Class
