''' <summary>
''' Builds a delivery-time report for the checked branches, covering orders with id_tipoventa 2
''' whose time from c.fechaalta to c.fecharegreso is at most the limit typed in txtTiempo, within a
''' date range. Loading the form fills the branch checklist. Generar checks the dates, the limit and
''' the checked branches, builds a comma list of branch IDs, and runs one of two queries depending
''' on ChkDetallado. The detailed mode binds one row per order and driver to DgvDetallado. The
''' summary mode counts orders per driver in code and adds them to DgvDatos, and Exportar sends
''' whichever grid is visible to Excel.
''' </summary>
Public Class FormReporteTiempoReparto

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub FormReporteTiempoReparto_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            txtTiempo.Focus()
            ' Each item shows the branch nombre and carries id_sucursal as its value, which
            ' TSGenerar_Click reads back. Only branches with venta = 1 and a zone are listed.
            cnx.LlenarList("select id_sucursal,nombre from sucursal where venta = 1 and id_zona is not null;", CheckListSucursales, "nombre", "id_sucursal")
        Catch ex As Exception
            ShowMessage.ShowMsg("Se genero un error al cargar la información", ShowMsgImage.Critical, "Error")
            cnx.Log(ex.Message, Me.Name, "FormReporteTiempoReparto_Load")
        End Try

    End Sub

    Private Sub TSGenerar_Click(sender As System.Object, e As System.EventArgs) Handles TSGenerar.Click
        Dim fechainicio As String = ""
        Dim fechafin As String = ""
        Dim idsucursal As Integer
        Dim consulta As String
        Dim tabla As DataTable
        Dim sucursales As String = ""
        Dim suma As Integer = 0
        Dim vistos As New List(Of String)
        Try
            lblTotal.Visible = False
            Dim total As Integer = 0
            DgvDatos.DataSource = Nothing
            fechainicio = funciones.ConvertirFechaaMysql(dtpInicio.Value)
            fechafin = funciones.ConvertirFechaaMysql(dtpFin.Value)
            ' Only calendar dates are compared, so a start and end on the same day pass and give a
            ' one-day report.
            If dtpInicio.Value.Date > dtpFin.Value.Date Then
                ShowMessage.ShowMsg("La fecha de Inicio no puede ser mayor a la Final", ShowMsgImage.Alert)
                dtpInicio.Focus()
                Exit Sub
            ElseIf txtTiempo.Text = "" Then
                ShowMessage.ShowMsg("Es necesario especificar el tiempo de entrega", ShowMsgImage.Alert)
                txtTiempo.Focus()
                Exit Sub
            End If


            If funciones.validarchecklistbox(CheckListSucursales, "Favor de elegir al menos una sucursal") = False Then
                Exit Sub
            End If
            ' Each checked index is selected in turn because SelectedValue reports only the
            ' selected item, so the list's selection ends on the last checked entry. For example,
            ' IDs 3 and 7 build "3,7," and TrimEnd leaves "3,7" for the IN clause.
            For Each i In CheckListSucursales.CheckedIndices
                CheckListSucursales.SelectedIndex = i
                idsucursal = CheckListSucursales.SelectedValue
                sucursales += idsucursal & ","
            Next
            sucursales = sucursales.TrimEnd(",")

            If ChkDetallado.Checked = True Then
                DgvDatos.Visible = False
                DgvDetallado.Visible = True
                DgvDatos.DataSource = Nothing
                ' The filter compares the full date and time of both stamps, and the limit is the
                ' h:m:s text from txtTiempo's 00:00:00 mask.
                consulta = "SELECT s.nombre AS SUCURSAL,CONCAT(u.nombre, ' ', IFNULL(u.apellido, '')) AS REPARTIDOR, " +
                      "c.fechaalta, c.fecharegreso, TIMEDIFF(c.fecharegreso, " +
                      "c.fechaalta) as DIFERENCIA FROM callcenter_status_pedidos c " +
                      "INNER JOIN ventatmp v ON v.id_venta = c.id_ventatmp AND v.id_sucursal = c.id_ventatmpsucursal " +
                      "INNER JOIN ventatmpdetalle vd ON vd.id_venta = v.id_venta AND vd.id_ventasucursal = v.id_sucursal " +
                      "INNER JOIN venta v2 ON v2.id_venta = c.id_venta AND v2.id_sucursal = c.id_ventasucursal " +
                      "INNER JOIN tiempo t ON t.id_venta = v2.id_venta AND t.id_ventasucursal = v2.id_sucursal " +
                      "INNER JOIN sucursal s ON s.id_sucursal = v.id_sucursalenvia " +
                      "LEFT JOIN relacionventacolonia r ON r.id_venta = v2.id_venta AND r.id_ventasucursal = v2.id_sucursal " +
                      "LEFT JOIN colonia co ON co.id_colonia = r.id_colonia AND co.id_sucursal = r.id_coloniasucursal " +
                      "LEFT JOIN usuario u ON u.id_usuario = t.id_usuariorepartidor AND u.id_sucursal = t.id_usuariorepartidorsucursal " +
                      "WHERE DATE(c.fechaalta) BETWEEN '" + fechainicio + "' AND '" + fechafin + "' " +
                      "AND v.id_sucursalenvia IN (" + sucursales + ") " +
                      "AND c.id_tipoventa = 2 " +
                      "AND TIMEDIFF(c.fecharegreso, c.fechaalta) <= '" + txtTiempo.Text + "' " +
                      "GROUP BY c.id_ventatmp , t.id_sucursal , t.id_usuariorepartidor , t.id_usuariorepartidorsucursal " +
                      "ORDER BY s.nombre , t.id_usuariorepartidor , t.id_usuariorepartidorsucursal , c.fechaalta;"
                ' The join to ventatmpdetalle can give several rows per order, and grouping by
                ' c.id_ventatmp and driver collapses them to one. A NULL fecharegreso makes
                ' TIMEDIFF NULL, so that order fails the filter. A driver with no usuario row gets
                ' a NULL REPARTIDOR, because MySQL's CONCAT returns NULL when u.nombre is NULL.
                tabla = cnx.DataTable(consulta)
                DgvDetallado.DataSource = tabla
                ' The total is the number of bound rows, that is, one per order and driver.
                For i As Integer = 0 To DgvDetallado.Rows.Count - 1
                    total += 1
                Next
                lblTotal.Text = "Total Pedidos:" & " " & total

                lblTotal.Visible = True

                ' Rows can only be colored after binding has created them. Even indexes are light
                ' blue and odd ones light yellow, so rows 0 and 2 are blue and row 1 is yellow.
                For j As Integer = 0 To DgvDetallado.Rows.Count - 1
                    If j Mod 2 = 0 Then
                        DgvDetallado.Rows(j).DefaultCellStyle.BackColor = Color.LightBlue
                    Else
                        DgvDetallado.Rows(j).DefaultCellStyle.BackColor = Color.LightYellow
                    End If

                Next
            Else
                DgvDetallado.Visible = False
                DgvDatos.Visible = True
                ' DgvDatos is filled with Rows.Add rather than bound, so old rows must be cleared
                ' here. It relies on its own columns, taking values in the order branch, driver,
                ' count.
                DgvDatos.Rows.Clear()
                consulta = "SELECT concat(t.id_usuariorepartidor , '-',t.id_usuariorepartidorsucursal) as ID, s.nombre AS SUCURSAL, CONCAT(u.nombre, ' ', IFNULL(u.apellido, '')) AS REPARTIDOR, " +
                     "count(*) FROM callcenter_status_pedidos c " +
                     "INNER JOIN ventatmp v ON v.id_venta = c.id_ventatmp AND v.id_sucursal = c.id_ventatmpsucursal " +
                     "INNER JOIN ventatmpdetalle vd ON vd.id_venta = v.id_venta AND vd.id_ventasucursal = v.id_sucursal " +
                     "INNER JOIN venta v2 ON v2.id_venta = c.id_venta AND v2.id_sucursal = c.id_ventasucursal " +
                     "INNER JOIN tiempo t ON t.id_venta = v2.id_venta AND t.id_ventasucursal = v2.id_sucursal " +
                     "INNER JOIN sucursal s ON s.id_sucursal = v.id_sucursalenvia " +
                     "LEFT JOIN relacionventacolonia r ON r.id_venta = v2.id_venta AND r.id_ventasucursal = v2.id_sucursal " +
                     "LEFT JOIN colonia co ON co.id_colonia = r.id_colonia AND co.id_sucursal = r.id_coloniasucursal " +
                     "LEFT JOIN usuario u ON u.id_usuario = t.id_usuariorepartidor AND u.id_sucursal = t.id_usuariorepartidorsucursal " +
                     "WHERE DATE(c.fechaalta) BETWEEN '" + fechainicio + "' AND '" + fechafin + "' " +
                     "AND v.id_sucursalenvia in (" + sucursales + ") " +
                     "AND c.id_tipoventa = 2 " +
                     "AND TIMEDIFF(c.fecharegreso, c.fechaalta) <= '" + txtTiempo.Text + "' " +
                     "GROUP BY  c.id_ventatmp,t.id_sucursal , t.id_usuariorepartidor , t.id_usuariorepartidorsucursal " +
                     "ORDER BY s.nombre , t.id_usuariorepartidor , t.id_usuariorepartidorsucursal,c.fechaalta;"
                ' Each result row is one order for one driver. Column 0 is the driver key
                ' "id-branch", columns 1 and 2 are branch and driver names, and the count(*)
                ' column is not read.
                tabla = cnx.DataTable(consulta)
                If tabla.Rows.Count > 0 Then
                    ' For every row, all rows with the same key are counted, which is quadratic in
                    ' the row count. With keys "5-1", "5-1", "8-2", the first row counts 2 and is
                    ' added, the second also counts 2 but is skipped, and "8-2" counts 1. A driver
                    ' appearing under two branch names gets one combined count, shown with the
                    ' branch of its first row in the query's order.
                    For Each i As DataRow In tabla.Rows
                        For Each j As DataRow In tabla.Rows
                            If i.Item(0) = j.Item(0) Then
                                suma += 1
                            End If
                        Next
                        ' Only the first row for each driver ID is added to the grid. Later rows
                        ' for the same driver are counted but not added again.
                        If Not vistos.Contains(i.Item(0).ToString()) Then
                            vistos.Add(i.Item(0).ToString())
                            DgvDatos.Rows.Add(i.Item(1), i.Item(2), suma)
                        End If
                        ' suma is reset so the next row's count starts from zero.
                        suma = 0
                    Next
                End If
                ' The per-driver counts add up to the number of query rows, as in the example
                ' above, where 2 + 1 gives 3.
                For i As Integer = 0 To DgvDatos.Rows.Count - 1
                    total += DgvDatos.Rows(i).Cells(2).Value
                Next
            End If

            ' This tail runs in both modes. In detailed mode it rewrites the same total and
            ' recolors the hidden DgvDatos.
            lblTotal.Text = "Total Pedidos:" & " " & total
            lblTotal.Visible = True
            For j As Integer = 0 To DgvDatos.Rows.Count - 1
                If j Mod 2 = 0 Then
                    DgvDatos.Rows(j).DefaultCellStyle.BackColor = Color.LightBlue
                Else
                    DgvDatos.Rows(j).DefaultCellStyle.BackColor = Color.LightYellow
                End If
            Next
        Catch ex As Exception
            ' Failures here are logged and reported to the user.
            ShowMessage.ShowMsg("Se genero un error al generar el reporte", ShowMsgImage.Critical, "Error")
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub TSExportar_Click(sender As System.Object, e As System.EventArgs) Handles TSExportar.Click
        Try
            ' The grid on display is exported, and nothing happens when it has no rows.
            Dim grid As DataGridView = If(DgvDetallado.Visible, DgvDetallado, DgvDatos)
            If grid.Rows.Count > 0 Then
                funciones.GuardarExcel(ProgressBarAreas, grid, lblPorcentaje, "", True, True)
            End If
        Catch ex As Exception
            ' Export errors are only logged here, and unlike the other handlers no message is
            ' shown to the user.
            cnx.Log(ex.Message, Me.Name, "TSExportar_Click")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Dispose()
        Close()
    End Sub
End Class
