''' <summary>
''' Shows the active logo and fills a grid with today's route detail codes: route id, accepting
''' user's name, branch name, code, and arrival and departure values. The grid is filled when the
''' form is first shown and again on each search click. The chkTodo checkbox decides whether rows
''' whose status is not 1 are included.
''' </summary>
Public Class FormCodigosVenta
    Dim cnx As New ClassConexion, funciones As New ClassFunciones

    Private Sub FormCodigosVenta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dat As DataTable
        dat = New DataTable

        dat = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' If several images have status 1, the last one read is kept. With none, imglogo keeps its
        ' previous value.
        For Each r In dat.Rows
            imglogo = funciones.Bytes_Imagen(r(0))
        Next

        PictureBox2.Image = imglogo

    End Sub

    Private Sub FormCodigosVenta_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        MostrarCodigos()
    End Sub

    Private Sub MostrarCodigos()
        ' Clearing first keeps repeated searches from duplicating rows.
        DataGridRuta.Rows.Clear()

        Dim criterio As String
        If chkTodo.Checked.Equals(True) Then
            ' An empty criterion leaves only the date filter, so every status is listed.
            criterio = ""
        Else
            criterio = " and rd.status = 1;"
        End If

        ' IFNULL turns missing arrival or departure values into empty strings. The date comparison
        ' uses the database server's current date.
        Dim rst = cnx.consulta(" select r.id_ruta, u.nombre, s.nombre, rd.CODIGO, IFNULL(rd.FECHALLEGADA,''),IFNULL(RD.FECHASALIDA,'') from rutadetalle rd " &
       " inner join ruta r on (r.id_ruta = rd.id_ruta and r.id_rutasucursal = rd.ID_RUTASUCURSAL)  " &
       " inner join usuario u on (u.id_usuario = r.ID_USUARIOACEPTA and u.ID_SUCURSAL = r.ID_USUARIOACEPTASUCURSAL) " &
       " inner join sucursal s on (s.id_sucursal = rd.id_sucursal) where date(r.fechaalta)=date(now())" & criterio)
        If rst.HasRows Then
            While rst.Read
                DataGridRuta.Rows.Add(rst.GetValue(0), rst.GetValue(1), rst.GetValue(2), rst.GetValue(3), rst.GetValue(4), rst.GetValue(5))
            End While
        End If
        cnx.Desconectar()
        rst.Close()

        ' Colors run after filling so the new rows receive them.
        funciones.AlternarColoresGrid(DataGridRuta)

        With DataGridRuta
            .Columns(3).Visible = True
        End With
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Close()
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        MostrarCodigos()
    End Sub
End Class
