''' <summary>
''' To which branches a branch (area) may make internal sales: the relation relacionventasucursal
''' that the internal-sale windows list. Tick the branches and save.
''' </summary>
Public Class FrmRelacionVentaSucursal
    Dim cnx As New ClassConexion
    Dim dt As DataTable

    Private Sub FrmRelacionVentaSucursal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cnx.LlenarCombo("select id_sucursal, nombre from sucursal where status = 1 order by nombre;", cmbSucursal, "nombre", "id_sucursal")
        cmbSucursal_SelectedIndexChanged(cmbSucursal, e)
    End Sub

    Private Sub cmbSucursal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSucursal.SelectedIndexChanged
        If Not IsNumeric(cmbSucursal.SelectedValue) Then Exit Sub
        ' EXISTS gives VENDE as 1 or 0, which TablaCasilla turns into a Boolean check-box column;
        ' the chosen branch itself is left out of the list.
        dt = cnx.TablaCasilla("VENDE", "SELECT s.id_sucursal, s.nombre AS SUCURSAL, EXISTS(SELECT 1 FROM relacionventasucursal r WHERE r.id_sucursal = ?p0 AND r.id_sucursalventa = s.id_sucursal AND r.status = 1) AS VENDE " &
            "FROM sucursal s WHERE s.status = 1 AND s.id_sucursal <> ?p0 ORDER BY s.nombre;", cmbSucursal.SelectedValue)
        dgvSucursales.DataSource = dt
        dgvSucursales.Columns("id_sucursal").Visible = False
        dgvSucursales.Columns("SUCURSAL").ReadOnly = True
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        dgvSucursales.EndEdit()
        ' Commits the cell being edited into its DataRow, so a tick not yet left counts as
        ' Modified below.
        BindingContext(dt).EndCurrentEdit()
        For Each fila As DataRow In dt.Select("", "", DataViewRowState.ModifiedCurrent)
            ' The update comes first; when it changes no row and the box is ticked, the relation
            ' is new. For example, a branch never related updates 0 rows, so it is inserted with
            ' status 1.
            If cnx.manipuladorParametros("UPDATE relacionventasucursal SET status = ?p0 WHERE id_sucursal = ?p1 AND id_sucursalventa = ?p2;", If(fila("VENDE"), 1, 0), cmbSucursal.SelectedValue, fila("id_sucursal")) = 0 And fila("VENDE") Then
                cnx.manipuladorParametros("INSERT INTO relacionventasucursal (id_sucursal, id_sucursalventa, status) VALUES (?p0, ?p1, 1);", cmbSucursal.SelectedValue, fila("id_sucursal"))
            End If
        Next
        ' Marks the saved rows unchanged, so saving again resends only later ticks.
        dt.AcceptChanges()
        ShowMsg("Se guardó la relación de venta de la sucursal.", ShowMsgImage.Info)
    End Sub
End Class
