' Windows form that shows a logo read from the imagen table when it loads, and can fill
' DataInventario with produced articles from inventario. Rows come from a MySqlDataReader, and the
' connection is released after each read.
Imports MySql.Data.MySqlClient
Public Class FormInventarioCocina

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub FormInventarioCocina_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' If several rows have status 1, only the last one's image ends up in imglogo; with no
        ' rows, imglogo keeps its earlier value.
        For Each a In dt.Rows
            imglogo = funciones.Bytes_Imagen(a(0))
        Next
        PictureBox2.Image = imglogo
    End Sub

    Private Sub FormInventarioCocina_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    End Sub
    Private Sub MostrarInventario()
        ' This selects articles with produccion = 1 stocked under id_sucursal 19 that have no
        ' inventario row under id_sucursal 21.
        Dim cn As MySqlDataReader = cnx.consulta(" select a.id_articulo,nombre,produccion  from inventario i inner join articulo a on (a.id_articulo = i.id_articulo)  where id_sucursal = 19 And produccion = 1  and (select id_articulo from inventario i2 where id_articulo = i.id_articulo and id_sucursal=21) is null")

        Try
        If cn.HasRows Then
            While cn.Read
                ' The third cell always starts at 0, and the fourth takes the produccion value.
                DataInventario.Rows.Add(cn.GetValue(0), cn.GetValue(1), 0, cn.GetValue(2))
            End While
        End If
        Finally
        ' The reader is closed before disconnecting, and both run even if reading throws.
        cn.Close()
        cnx.Desconectar()
        End Try


    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click

    End Sub

End Class
