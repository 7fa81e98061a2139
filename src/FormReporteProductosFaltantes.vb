''' <summary>
''' Report of the products a branch ran short of on a day (sucursalreporteinventario), by area and
''' cost centre, worked out by ClassReporteFaltantes, which reads this window's members. The user
''' corrects "Faltante Real"; the difference and the total at unit cost follow, with the totals row.
''' </summary>
Public Class FormReporteProductosFaltantes
    Dim cnx As New ClassConexion
    Dim reporte As New ClassReporteFaltantes
    Public Pertenece_A_Dia_Anterior As Boolean

    Public Function obtenerValor(combo As ComboBox) As String
        Return Trim(combo.Text)
    End Function

    Private Sub FormReporteProductosFaltantes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cnx.LlenarCombo("select id_sucursal, nombre from sucursal where status = 1 order by nombre;", cmbSucursal, "nombre", "id_sucursal")
        For Each fila As DataRow In cnx.DataTable("select distinct centrocostos from articulo where ifnull(centrocostos, '') <> '' order by 1;").Rows
            cboCentroCostos.Items.Add(fila(0))
        Next
        cmbArea.SelectedIndex = 0
        For Each columna As DataGridViewColumn In dgvFaltantes.Columns
            columna.ReadOnly = columna.Name <> "Faltante Real"
        Next
    End Sub

    Private Sub btnMostrar_Click(sender As Object, e As EventArgs) Handles btnMostrar.Click
        Pertenece_A_Dia_Anterior = chDiaAnterior.Checked
        reporte.consultaFaltas(cmbSucursal.SelectedValue, 0, obtenerValor(cboCentroCostos), cmbArea.SelectedIndex + 1, dgvFaltantes)
        For i As Integer = 0 To dgvFaltantes.Rows.Count - 2
            Calcular(dgvFaltantes.Rows(i))
        Next
        Totales()
    End Sub

    Private Sub Calcular(fila As DataGridViewRow)
        If Convert.ToString(fila.Cells("Faltante Real").Value).Trim = "" Then fila.Cells("Faltante Real").Value = Val(Convert.ToString(fila.Cells("Faltante").Value))
        Dim real As Double = Val(Convert.ToString(fila.Cells("Faltante Real").Value))
        fila.Cells("Diferencia").Value = real - Val(Convert.ToString(fila.Cells("Faltante").Value))
        fila.Cells("TOTAL").Value = real * Val(Convert.ToString(fila.Cells("costouni").Value))
    End Sub

    ''' <summary>
    ''' The last row is the totals row; its sums are cleared first because actualizarTotales adds
    ''' every row, that one included.
    ''' </summary>
    Private Sub Totales()
        If dgvFaltantes.Rows.Count = 0 Then Exit Sub
        For Each columna As String In {"Faltante", "Faltante Real", "Diferencia", "TOTAL"}
            dgvFaltantes.Rows(dgvFaltantes.Rows.Count - 1).Cells(columna).Value = 0
        Next
        reporte.actualizarTotales(dgvFaltantes)
    End Sub

    Private Sub dgvFaltantes_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFaltantes.CellEndEdit
        If e.RowIndex >= dgvFaltantes.Rows.Count - 1 Then Exit Sub
        Calcular(dgvFaltantes.Rows(e.RowIndex))
        Totales()
    End Sub

    Private Sub btnSucursales_Click(sender As Object, e As EventArgs) Handles btnSucursales.Click
        FormActualizarCantidades.ShowDialog()
    End Sub
End Class
