''' <summary>
''' Sets a temporary password for an active user. The search button fills the user id and branch id,
''' then loads that user's first and last name. The generate button produces a 9-character string.
''' Saving writes that string to the usuario row matched by both ids. The search must run first,
''' because the hidden branch label and txtID together select the row that is read and updated.
''' </summary>
Public Class FormClaveTemporal
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones

    Private Sub FormClaveTemporal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnBusquedaArticulo_Click(sender As Object, e As EventArgs) Handles btnBusquedaArticulo.Click
        ClassBusquedas.MuestraUsuario(cnx.DataTable("select id_usuario,id_sucursal, usuario,nombre,apellido from usuario where status=1;"), txtID, txtUsuario, lblIDUsuarioSucursal, 0, 2, 1, Me, 5, False)
        ' The name lookup runs only if the search left an id in txtID.
        If txtID.Text.Length > 0 Then
            MostrarNombreApellido()
        End If
    End Sub

    Private Sub btnGenerar_Click(sender As Object, e As EventArgs) Handles btnGenerar.Click
        txtContraTemp.Text = funciones.GenerarCadena(9)
    End Sub

    Private Sub MostrarNombreApellido()
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader = Nothing
        Try
            ' Matching on both id_usuario and id_sucursal means the same id under another branch
            ' is not touched.
            dr = cnx.consulta("select nombre,apellido from usuario where id_usuario = '" + MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) + "' and id_sucursal='" + MySql.Data.MySqlClient.MySqlHelper.EscapeString(lblIDUsuarioSucursal.Text) + "'; ")

            ' With no matching row, the name and surname boxes keep whatever they already showed.
            If dr.HasRows Then
                dr.Read()
                If Not dr.GetValue(0) Is DBNull.Value Then
                    txtNombre.Text = CStr(dr.GetValue(0))
                Else
                    txtNombre.Text = ""
                End If

                If Not dr.GetValue(1) Is DBNull.Value Then
                    txtApellido.Text = CStr(dr.GetValue(1))
                Else
                    txtApellido.Text = ""
                End If
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarNombreApellido")
        Finally
            ' The reader is closed before disconnecting, even after a logged query error.
            If dr IsNot Nothing Then
                dr.Close()
            End If
            cnx.Desconectar()
        End Try
    End Sub

    Private Sub guardar()
        Try
            ' Any answer other than Ok clears the form without saving.
            If (funciones.MensajeRespuesta("¿Desea guardar la contraseña temporal?") = MsgBoxResult.Ok) Then
                funciones.RecorrerControles(Me, True) 'recorre los controles obligatorios
                ' A True validar after the control check stops the save and is reset, so the next
                ' attempt starts fresh.
                If (validar = True) Then
                    validar = False
                    Exit Sub
                End If
                ' Sets activotemporal to 1 and stamps both actualizacion and fechavalida with the
                ' server's current time.
                cnx.manipuladorDatos(" update usuario set  temporal = '" + MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtContraTemp.Text) + "', " + _
                                     " activotemporal = 1, actualizacion = now(), fechavalida = now() where id_usuario = '" + MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) + "' " + _
                                     " and id_sucursal = '" + MySql.Data.MySqlClient.MySqlHelper.EscapeString(lblIDUsuarioSucursal.Text) + "'  ;", False)
                ' Clearing after the update leaves the form empty for the next user.
                limpiar()
            Else
                limpiar()
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "guardar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "guardar")
        End Try
    End Sub

    Private Sub limpiar()
        funciones.RecorrerControles(Me, False)
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        guardar()
    End Sub
End Class
