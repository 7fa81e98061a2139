' Lists users in a grid and lets the operator deactivate checked active users or reactivate
' checked inactive ones. A search builds one query from the branch combo, the all-branches box,
' the inactive box and a name filter, then fills the grid so that column 0 is the check mark and
' columns 1 and 2 hold id_usuario and id_sucursal. The Baja and Alta buttons loop over checked
' rows, run updates, and then rerun the Shown handler, which clears the grid and resets the
' filters. Changing the branch, the all-branches box or the inactive box empties the grid, so the
' search must be run again.
Imports MySql.Data.MySqlClient
Public Class FormBajaUsuarios
    Dim cnx As New ClassConexion()
    Dim funciones As New ClassFunciones()
    Private Sub FormBajaUsuarios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape closes the form. F1 and F2 act only while their toolbar button is enabled and
            ' visible, so they follow the state set by checkBajas. F3 runs the search.
            If (e.KeyValue = Keys.Escape) Then
                TSSalir_Click(sender, e)
            End If
            If (e.KeyCode = Keys.F1) Then
                If (TSAlta.Enabled = True And TSAlta.Visible = True) Then
                    TSAlta_Click(sender, e)
                End If
            End If
            If (e.KeyCode = Keys.F2) Then
                If (TSBaja.Enabled = True And TSBaja.Visible = True) Then
                    TSBaja_Click(sender, e)
                End If
            End If
            If (e.KeyCode = Keys.F3) Then
                btnBuscar_Click(sender, e)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormBajaUsuarios_KeyDown()")
        End Try
    End Sub

    Private Sub TSBaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBaja.Click
        Try
            ' Once the updates finish, the Shown handler empties the grid and resets the filters,
            ' so the changed users are only seen after a new search.
            If (gridUsuarios.RowCount > 0) Then
                darBaja()
                FormBajaUsuarios_Shown(sender, e)
                MsgBox("Se dieron de baja correctamente los usuarios seleccionados", MsgBoxStyle.Information, "BAJA DE USUARIOS")
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSBaja_Click()")
            MsgBox("No se pudieron dar de baja todos los usuarios seleccionados", MsgBoxStyle.Critical, "BAJA DE USUARIOS")
        End Try
    End Sub
    Private Sub darBaja()
        Try
            ' A row counts as checked when cell 0 holds True from a checkbox edit or 1 from
            ' CellClick. Cells 1 and 2 hold the user's key pair.
            For i As Integer = (gridUsuarios.Rows.Count - 1) To 0 Step -1
                If ((gridUsuarios.Rows(i).Cells(0).Value = True) Or (gridUsuarios.Rows(i).Cells(0).Value = 1)) Then
                    ' The user gets status 0 and a prefixed login, so 'jperez' becomes
                    ' 'BAJA-jperez'. The next statement deactivates the user's branch assignments
                    ' whose id_usuariosucursalalta matches the user's id_sucursal. IDSucursal
                    ' records which branch made the change.
                    cnx.manipuladorDatos("update usuario set status=0, actualizacion=now(),usuario=concat('BAJA-',usuario),id_sucursalactualiza='" & IDSucursal & "' where " & "id_usuario='" & gridUsuarios.Rows(i).Cells(1).Value & "' and id_sucursal='" & gridUsuarios.Rows(i).Cells(2).Value & "';", False)
                    cnx.manipuladorDatos("update usuariosucursal set status=0, actualizacion=now(),id_sucursalactualiza='" & IDSucursal & "' where " & "id_usuario='" & gridUsuarios.Rows(i).Cells(1).Value & "' and id_usuariosucursalalta='" & gridUsuarios.Rows(i).Cells(2).Value & "';", False)
                End If
            Next
        Catch ex As Exception
            ' The exception is rethrown so TSBaja_Click shows the failure message. Updates already
            ' run for earlier rows are not undone here.
            cnx.Log(ex.Message, Me.Name, "darBaja()")
            Throw
        End Try
    End Sub
    Private Sub darAlta()
        Try
            For i As Integer = (gridUsuarios.Rows.Count - 1) To 0 Step -1
                If ((gridUsuarios.Rows(i).Cells(0).Value = True) Or (gridUsuarios.Rows(i).Cells(0).Value = 1)) Then
                    ' The 'BAJA-' prefix is removed from the login. The usuariosucursal rows are
                    ' left as they are: branches are granted again in FormAltaUsuarios.
                    cnx.manipuladorDatos("update usuario set status=1, actualizacion=now(),usuario=if(usuario like 'BAJA-%',substring(usuario,6),usuario),id_sucursalactualiza='" & IDSucursal & "' where " & "id_usuario='" & gridUsuarios.Rows(i).Cells(1).Value & "' and id_sucursal='" & gridUsuarios.Rows(i).Cells(2).Value & "';", False)
                End If
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "darBaja()")
            Throw
        End Try
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()

    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Try
            gridUsuarios.Rows.Clear()
            llenarUsuario()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click()")
        End Try
    End Sub
    Private Sub llenarUsuario()
        Dim resultado As MySqlDataReader
        Dim subcon As String = ""
        Dim subcon2 As String = ""
        Dim subcon3 As String = ""
        Try
            gridUsuarios.Rows.Clear()
            ' When the all-branches box is unchecked, results are limited to users with an active
            ' assignment at the chosen branch. The match compares the string
            ' 'id_usuario-id_sucursal' against 'id_usuario-id_usuariosucursalalta'.
            If checkTodos.Checked Then
                subcon = ""
            Else
                subcon = "and concat(u.id_usuario,'-',u.id_sucursal) in (select concat(id_usuario,'-',id_usuariosucursalalta) from usuariosucursal where id_sucursal='" & cmbArea.SelectedValue & "' and status=1)"
            End If
            ' subcon3 comes right after WHERE, so it can never be empty. Both branches fill it.
            If checkBajas.Checked Then
                subcon3 = " u.status=0 "
            Else
                subcon3 = " u.status=1 "
            End If
            ' The name filter matches any substring of "nombre apellido", with a null surname
            ' treated as empty. The typed text is escaped before it goes into the query.
            If (Trim(txtNombre.Text).Length > 0) Then
                subcon2 = " and concat(u.nombre,' ',ifnull(u.apellido,'')) like '%" & MySqlHelper.EscapeString(Trim(txtNombre.Text)) & "%'"
            Else
                subcon2 = ""
            End If

            ' sucursalactiva is a comma-joined list of the user's active branches in active
            ' sucursal rows. The final clause leaves out user types returned by the tipousuario
            ' flag subquery.
            resultado = cnx.consulta("select u.id_usuario,u.id_sucursal,concat(u.nombre,' ',ifnull(u.apellido,'')) as nombre,u.usuario,t.tipo,p.perfil, (select group_concat(s.nombre) as sucursal from usuariosucursal us inner join sucursal s on (s.id_sucursal=us.id_sucursal) where us.status=1 and s.status=1 and us.id_usuario=u.id_usuario and us.ID_USUARIOSUCURSALALTA=u.id_sucursal) as sucursalactiva, if(u.status=0,'BAJA','ACTIVO') as estado from usuario u inner join tipousuario t on (t.id_tipousuario=u.id_tipousuario) inner join perfil p on (p.id_perfil=u.id_perfil) WHERE " & subcon3 & subcon & subcon2 & " and u.id_tipousuario not in (select id_tipousuario from tipousuario where administrativo=1 or supervisor=1 or repartidor=1 and status=1);")
            If (resultado.HasRows()) Then
                While resultado.Read
                    ' The first cell is set to Nothing, so the row starts unchecked. The cell
                    ' order must stay as it is, because darBaja and darAlta read cells 1 and 2.
                    gridUsuarios.Rows.Add(Nothing, resultado.GetValue(0), resultado.GetValue(1), resultado.GetValue(2), resultado.GetValue(3), resultado.GetValue(4), resultado.GetValue(5), resultado.GetValue(6), resultado.GetValue(7))
                End While
            End If
            ' The reader is closed before the connection is released.
            resultado.Close()
            cnx.Desconectar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenarUsuario()")
        End Try
    End Sub

    Private Sub checkTodos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkTodos.CheckedChanged
        If checkTodos.Checked Then
            ' Choosing all branches sets the combo to value 0, which clears the branch selection.
            cmbArea.SelectedValue = 0
        End If
        gridUsuarios.Rows.Clear()
    End Sub

    Private Sub cmbArea_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbArea.SelectionChangeCommitted
        ' Picking a branch unchecks the all-branches box, so the branch filter applies on the next
        ' search.
        checkTodos.Checked = False
        gridUsuarios.Rows.Clear()
    End Sub

    Private Sub FormBajaUsuarios_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        gridUsuarios.Rows.Clear()
        ' The combo is reloaded with active sales branches. Setting checkBajas to False fires its
        ' handler only if the value changes, and that handler re-enables Baja.
        cnx.LlenarCombo("select * from sucursal where venta= 1 and status=1;", cmbArea, "nombre", "id_sucursal")
        checkTodos.Checked = True
        checkBajas.Checked = False
    End Sub

    Private Sub gridUsuarios_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridUsuarios.CellClick
        If (e.RowIndex < 0 OrElse gridUsuarios.CurrentRow Is Nothing) Then
            Exit Sub
        End If
        ' Convert.ToInt32 turns Nothing and False into 0 and True into 1. Clicking any cell of a
        ' row therefore toggles its check mark, and a new row becomes 1 on the first click.
        If (Convert.ToInt32(gridUsuarios.Rows(gridUsuarios.CurrentRow.Index).Cells(0).Value) = 0) Then
            gridUsuarios.Rows(gridUsuarios.CurrentRow.Index).Cells(0).Value = 1
        Else
            gridUsuarios.Rows(gridUsuarios.CurrentRow.Index).Cells(0).Value = 0
        End If
    End Sub

    Private Sub checkBajas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBajas.CheckedChanged
        If (checkBajas.Checked) Then
            ' Only one action is enabled at a time: Alta while inactive users are listed, and Baja
            ' otherwise.
            TSBaja.Enabled = False
            TSAlta.Enabled = True
        Else
            TSBaja.Enabled = True
            TSAlta.Enabled = False
        End If
        gridUsuarios.Rows.Clear()
    End Sub

    Private Sub TSAlta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSAlta.Click
        Try
            ' Same flow as TSBaja_Click, with the updates done by darAlta.
            If (gridUsuarios.RowCount > 0) Then
                darAlta()
                FormBajaUsuarios_Shown(sender, e)
                MsgBox("Se dieron de alta correctamente los usuarios seleccionados", MsgBoxStyle.Information, "ALTA DE USUARIOS")
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSAlta_Click()")
            MsgBox("No se pudieron dar de alta todos los usuarios seleccionados", MsgBoxStyle.Critical, "ALTA DE USUARIOS")
        End Try
    End Sub
End Class
