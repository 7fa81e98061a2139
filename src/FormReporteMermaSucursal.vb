Imports MySql.Data.MySqlClient
''' <summary>
''' Waste of the selling branches between two dates: the movements of a merma type, per branch and
''' article, valued at the latest purchase price up to the final date, as FormReporteMermaArea
''' shows it for an area.
''' </summary>
Public Class FormReporteMermaSucursal
    Dim cnx As New ClassConexion

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        ' An inverted range stops here before any query is run.
        If DateInicio.Value.Date > DateFinal.Value.Date Then
            ShowMessage.ShowMsg("La fecha de Inicio no puede ser mayor a la final")
            Exit Sub
        End If
        Try
            ' Quantities are summed for each branch and article, over active movements of a merma
            ' type at branches with venta = 1. The detail rows are joined on both the movement and
            ' the branch. The sum is multiplied by the newest active purchase price dated up to
            ' the final date (?p1), or by 0 when there is none, and truncated to 2 decimals: 12.5
            ' units at 3.333 give 41.66.
            DataGridMerma.DataSource = cnx.DataTableParametros("select s.nombre as SUCURSAL, a.nombre as ARTICULO, u.unidad as UNIDAD, sum(imd.cantidad) as CANTIDAD, " &
                "truncate(sum(imd.cantidad) * ifnull((select c.preciounitario from compraprecioarticulo c where c.id_articulo = imd.id_articulo and c.status = 1 and date(c.fechaalta) <= ?p1 order by c.fechaalta desc limit 1), 0), 2) as COSTO " &
                "from inventariomovimiento im " &
                "inner join tipomovimientoinventario t on (t.id_tipomovimientoinventario = im.id_tipomovimientoinventario and t.merma = 1) " &
                "inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_sucursal = im.id_sucursal) " &
                "inner join sucursal s on (s.id_sucursal = im.id_sucursal and s.venta = 1) " &
                "inner join articulo a on (a.id_articulo = imd.id_articulo) inner join unidad u on (u.id_unidad = a.id_unidad) " &
                "where im.status = 1 and imd.status = 1 and date(im.fechaalta) between ?p0 and ?p1 " &
                "group by im.id_sucursal, imd.id_articulo order by s.nombre, a.nombre;", DateInicio.Value.Date, DateFinal.Value.Date)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
