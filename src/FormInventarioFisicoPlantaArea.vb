Imports MySql.Data.MySqlClient
''' <summary>
''' Today's count of the logged-in plant area, stored like the general count (status 1) together
''' with the physical-count movement FormInventarioFisicoPlanta writes (the type with tipooperacion
''' 3 and status 2), by which FormPrincipal knows the area has made its cut.
''' </summary>
Public Class FormInventarioFisicoPlantaArea
    Dim cnx As New ClassConexion

    Private Sub FormInventarioFisicoPlantaArea_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        lblArea.Text = NombreSucursal
        FormInventarioFisico.MostrarConteo(DataGridConteo, IDSucursal, Date.Today, 1)
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        If Not FormInventarioFisico.GuardarConteo(DataGridConteo, IDSucursal, NombreSucursal, Date.Today, 1) Then Exit Sub
        Try
            Dim tipo As String = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where tipooperacion = 3 and status = 2 limit 1;")
            ' One movement per area and day; a second save of the count only replaces the count.
            If tipo <> "" AndAlso cnx.DevolverCampoParametros("select count(*) from inventariomovimiento where id_sucursal = ?p0 and id_tipomovimientoinventario = ?p1 and date(fechaalta) = curdate();", IDSucursal, tipo) = "0" Then
                Dim idMovimiento As Long = cnx.manipuladorParametros("insert into inventariomovimiento set id_tipomovimientoinventario = ?p0, id_sucursal = ?p1, fechaalta = now(), id_usuario = ?p2, id_usuariosucursal = ?p3, status = 2, tabla = 'INVENTARIOINICIAL';",
                                                                     tipo, IDSucursal, IDUsuario, IDUsuarioSucursal)
                For Each fila As DataGridViewRow In DataGridConteo.Rows
                    cnx.manipuladorParametros("insert into inventariomovimientodetalle set id_inventariomovimiento = ?p0, id_inventariomovimientosucursal = ?p1, id_sucursal = ?p1, id_articulo = ?p2, cantidad = ?p3, produccion = 0, conversion = 0, fechaalta = now(), status = 2;",
                                              idMovimiento, IDSucursal, fila.Cells("ID_ARTICULO").Value, If(IsDBNull(fila.Cells("CANTIDAD").Value), 0, fila.Cells("CANTIDAD").Value))
                Next
            End If
            Me.Close()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
