Imports MySql.Data.MySqlClient
''' <summary>
''' General physical count: the quantity counted of each inventoried article of an area or branch
''' on a date, stored in inventariofisico with status 1, the rows the differences report reads.
''' MostrarConteo and GuardarConteo also serve the daily and the plant-area counts.
''' </summary>
Public Class FormInventarioFisico
    Dim cnx As New ClassConexion

    Private Sub FormInventarioFisico_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        cnx.LlenarComboParametros(ComboArea, "nombre", "id_sucursal", "select id_sucursal, nombre from sucursal where status = 1 and (?p0 = 1 or id_sucursal = ?p1) order by nombre;", Servidor, IDSucursal)
        ComboArea.SelectedValue = IDSucursal
        DateFecha.MaxDate = Date.Today
    End Sub

    Private Sub btnGenerar_Click(sender As Object, e As EventArgs) Handles btnGenerar.Click
        MostrarConteo(DataGridConteo, Val(ComboArea.SelectedValue & ""), DateFecha.Value, 1)
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        If GuardarConteo(DataGridConteo, ComboArea.SelectedValue, ComboArea.Text, DateFecha.Value, 1) Then btnGenerar.PerformClick()
    End Sub

    ''' <summary>
    ''' Fills the grid with the branch's inventoried articles and the quantity already counted on
    ''' that date with that status; only CANTIDAD can be edited.
    ''' </summary>
    Public Shared Sub MostrarConteo(grid As DataGridView, sucursal As Integer, fecha As Date, status As Integer)
        grid.DataSource = New ClassConexion().DataTableParametros("select i.id_articulo as ID_ARTICULO, a.nombre as ARTICULO, u.unidad as UNIDAD, " &
            "ifnull((select sum(f.fisico) from inventariofisico f where f.id_sucursal = i.id_sucursal and f.id_articulo = i.id_articulo and date(f.fechaalta) = ?p1 and f.status = ?p2), 0) as CANTIDAD " &
            "from inventario i inner join articulo a on (a.id_articulo = i.id_articulo) inner join unidad u on (u.id_unidad = a.id_unidad) " &
            "where i.id_sucursal = ?p0 and i.status = 1 order by a.nombre;", sucursal, fecha.Date, status)
        For Each columna As DataGridViewColumn In grid.Columns
            columna.ReadOnly = columna.Name <> "CANTIDAD"
        Next
    End Sub

    ''' <summary>
    ''' Replaces the branch's count of that date and status: the earlier rows go to status 0 and one
    ''' row per article is written, the quantity as fisico and captura and the article's latest
    ''' purchase price as costo. False when the user declines or the save fails.
    ''' </summary>
    Public Shared Function GuardarConteo(grid As DataGridView, sucursal As Integer, nombre As String, fecha As Date, status As Integer) As Boolean
        Dim cnx As New ClassConexion
        If grid.Rows.Count = 0 OrElse ShowMessage.ShowMsg("Verifique que los datos sean correctos." & vbCrLf & "¿Desea guardar el inventario físico de: '" & nombre & "'?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then Return False
        Try
            grid.EndEdit()
            cnx.manipuladorParametros("update inventariofisico set status = 0, actualizacion = now() where id_sucursal = ?p0 and date(fechaalta) = ?p1 and status = ?p2;", sucursal, fecha.Date, status)
            For Each fila As DataGridViewRow In grid.Rows
                cnx.manipuladorParametros("insert into inventariofisico set id_sucursal = ?p0, id_articulo = ?p1, fisico = ?p2, captura = ?p2, " &
                    "costo = ifnull((select preciounitario from compraprecioarticulo where id_articulo = ?p1 and status = 1 order by fechaalta desc limit 1), 0), " &
                    "fechaalta = ?p3, id_usuario = ?p4, id_usuariosucursal = ?p5, status = ?p6, enviado = 0;",
                    sucursal, fila.Cells("ID_ARTICULO").Value, If(IsDBNull(fila.Cells("CANTIDAD").Value), 0, fila.Cells("CANTIDAD").Value),
                    fecha.Date.Add(Now.TimeOfDay), IDUsuario, IDUsuarioSucursal, status)
            Next
            ShowMessage.ShowMsg("Se guardó con éxito", ShowMsgImage.Info)
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "FormInventarioFisico", "GuardarConteo")
            ShowMessage.ShowMsg("No se pudo guardar el inventario físico.", ShowMsgImage.Critical)
            Return False
        End Try
    End Function

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
