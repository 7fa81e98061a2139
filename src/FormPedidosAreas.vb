Imports MySql.Data.MySqlClient
''' <summary>
''' What the branches ordered on a date from one area: the articles of the area's lines in the
''' branch orders (pedidosucursal), summed per branch and article.
''' </summary>
Public Class FormPedidosAreas
    Dim cnx As New ClassConexion

    Private Sub FormPedidosAreas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The combo's value is id_area, which TSGenerar_Click passes as the area filter.
        cnx.LlenarCombo("select id_area, area from area where status = 1 order by area;", ComboArea, "area", "id_area")
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            ' Detail rows are joined on both order id and branch, since one order is identified by
            ' the pair. Only articles whose line belongs to the area show, and only active orders
            ' and details count. date(p.fechaalta) compares days only, matching
            ' DateFecha.Value.Date. Grouping sums per branch and article: two orders from one
            ' branch that day with 3 and 2 of an article give one row of 5.
            DataGridPedidos.DataSource = cnx.DataTableParametros("select s.nombre as SUCURSAL, a.nombre as ARTICULO, u.unidad as UNIDAD, sum(pd.cantidad) as CANTIDAD " &
                "from pedidosucursal p " &
                "inner join pedidosucursaldetalle pd on (pd.id_pedidosucursal = p.id_pedidosucursal and pd.id_pedidosucursalsucursal = p.id_sucursal) " &
                "inner join articulo a on (a.id_articulo = pd.id_articulo) inner join linea l on (l.id_linea = a.id_linea) " &
                "inner join unidad u on (u.id_unidad = a.id_unidad) inner join sucursal s on (s.id_sucursal = p.id_sucursal) " &
                "where l.id_area = ?p0 and date(p.fechaalta) = ?p1 and p.status = 1 and pd.status = 1 " &
                "group by p.id_sucursal, a.id_articulo order by s.nombre, a.nombre;", ComboArea.SelectedValue, DateFecha.Value.Date)
        Catch ex As MySqlException
            ' Only database errors are caught, and they are only logged, so the grid keeps what it
            ' showed before.
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
