''' <summary>
''' Lists the routes created on the chosen date in a grid, one row per route with the driver's full
''' name, the route's branch names and a status label. The search button runs Buscar, which clears
''' the grid, queries through cnx, adds rows and then closes the reader and the connection; Escape
''' closes the form through the exit button.
''' </summary>
Public Class FormConsultaRuta
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub Buscar()
        Dim fecha As String = ""
        ' Clearing first makes each search replace the grid's rows instead of appending to them.
        DataGridRuta.Rows.Clear()

        fecha = funciones.ConvertirFechaaMysql(DateFecha.Value)
        ' Status 1 reads EN RUTA, 2 reads FINALIZADA and any other value reads CANCELADA; only the
        ' date part of fechaalta is compared with the picked day.
        Dim reader As MySql.Data.MySqlClient.MySqlDataReader = cnx.consulta("select concat(nombre,' ',apellido) as repartidor,  (select group_concat(nombre) from sucursal s inner join rutadetalle rd on (rd.id_sucursal = s.id_sucursal) where ID_RUTA=r.ID_RUTA and rd.id_rutasucursal=r.id_rutasucursal) as sucursales,  if(R.status=1,'EN RUTA',IF(R.STATUS=2,'FINALIZADA','CANCELADA')) AS estatus   from ruta r inner join usuario u on (r.id_usuarioacepta = u.id_usuario and r.id_usuarioaceptasucursal = u.id_sucursal) where date(r.fechaalta) = '" + fecha + "';")

        If reader.HasRows Then
            While reader.Read
                DataGridRuta.Rows.Add(reader.GetValue(0), reader.GetValue(1), reader.GetValue(2))
            End While
        End If
        reader.Close()
        ' The reader is closed before disconnecting, even when no rows came back.
        cnx.Desconectar()
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Buscar()
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    Private Sub FormConsultaRuta_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape reuses the exit button's handler, so both close the form the same way.
                TSSalir.PerformClick()

        End Select
    End Sub
End Class
