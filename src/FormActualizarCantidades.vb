''' <summary>
''' The branches the shortage report always lists, even those with no shortage (ClassReporteFaltantes
''' reads DataGridSucursales: CSelect 1 = listed, CSucursal the branch name).
''' </summary>
Public Class FormActualizarCantidades
    Dim cnx As New ClassConexion

    Private Sub FormActualizarCantidades_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If DataGridSucursales.Rows.Count > 0 Then Exit Sub
        For Each fila As DataRow In cnx.DataTable("select id_sucursal, nombre from sucursal where status = 1 order by nombre;").Rows
            DataGridSucursales.Rows.Add(1, fila("nombre"), fila("id_sucursal"))
        Next
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        DataGridSucursales.EndEdit()
        Close()
    End Sub
End Class
