Imports MySql.Data.MySqlClient
''' <summary>
''' Value of a branch's inventory: each article's stock (inventario.existencia) at its latest
''' purchase price in the branch, or at the article's cost when it has none, and the total.
''' </summary>
Public Class FormReporteValorInventario
    ''' <summary>
    ''' The same connection helper fills the branch combo and runs the report query.
    ''' </summary>
    Dim cnx As New ClassConexion

    Private Sub FormReporteValorInventario_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' ?p0 receives Servidor and ?p1 receives IDSucursal, so when Servidor is 1 every active
        ' branch is listed; otherwise only the branch whose id is IDSucursal is listed.
        cnx.LlenarComboParametros(ComboSucursal, "nombre", "id_sucursal", "select id_sucursal, nombre from sucursal where status = 1 and (?p0 = 1 or id_sucursal = ?p1) order by nombre;", Servidor, IDSucursal)
        ComboSucursal.SelectedValue = IDSucursal
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            ' COSTO comes from a correlated subquery that takes the newest active
            ' compraprecioarticulo price, by fechaalta, for that article in that branch. Without
            ' one it falls back to articulo.costo, then to 0. VALOR truncates instead of rounding,
            ' so 3 × 12.345 = 37.035 becomes 37.03.
            Dim valores As DataTable = cnx.DataTableParametros("select CLAVE, ARTICULO, UNIDAD, EXISTENCIA, COSTO, truncate(EXISTENCIA * COSTO, 2) as VALOR from (" &
                " select a.clave as CLAVE, a.nombre as ARTICULO, ifnull(u.unidad, '') as UNIDAD, i.existencia as EXISTENCIA," &
                " ifnull((select c.preciounitario from compraprecioarticulo c where c.id_articulo = i.id_articulo and c.id_sucursal = i.id_sucursal and c.status = 1 order by c.fechaalta desc limit 1), ifnull(a.costo, 0)) as COSTO" &
                " from inventario i inner join articulo a on (a.id_articulo = i.id_articulo) left join unidad u on (u.id_unidad = a.id_unidad)" &
                " where i.id_sucursal = ?p0 and i.status = 1 order by a.nombre) as inventario;", ComboSucursal.SelectedValue)
            DataGridInventario.DataSource = valores
            ' On an empty result the sum is DBNull, & "" turns it into "", and Val gives 0, so the
            ' label shows "Total: 0.00". A total of 1234.5 shows as "1,234.50".
            lblTotal.Text = "Total: " & Format(Val(valores.Compute("sum(VALOR)", "") & ""), "##,##0.00")
        Catch ex As MySqlException
            ' On a database error the message is logged, and the grid and total keep what they
            ' showed before.
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
