''' <summary>
''' Publishes a new point-of-sale version: an actualizacion row of type 'P' and one
''' actualizacionsucursal row for each ticked branch, which the branches then pick up.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Branch list behind the grid; its ACTUALIZAR column holds the ticks that btnSubir_Click
    ''' filters on.
    ''' </summary>
    Dim dt As DataTable

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Every active branch starts unticked (0 AS ACTUALIZAR).
        dt = New ClassConexion().TablaCasilla("ACTUALIZAR", "SELECT id_sucursal, nombre AS SUCURSAL, 0 AS ACTUALIZAR FROM sucursal WHERE status = 1 ORDER BY nombre;")
        dgvSucursales.DataSource = dt
        ' The id stays in the table for the inserts but is hidden; only the tick column is left
        ' editable.
        dgvSucursales.Columns("id_sucursal").Visible = False
        dgvSucursales.Columns("SUCURSAL").ReadOnly = True
    End Sub

    Private Sub btnSubir_Click(sender As Object, e As EventArgs) Handles btnSubir.Click
        ' Both the grid edit and the bound row edit are committed first, so a tick still being
        ' edited is counted by the Select below.
        dgvSucursales.EndEdit()
        BindingContext(dt).EndCurrentEdit()
        Dim sucursales() As DataRow = dt.Select("ACTUALIZAR = True")
        If Trim(txtVersion.Text) = "" Or sucursales.Length = 0 Then
            ShowMsg("Capture la versión y marque al menos una sucursal.", ShowMsgImage.Alert)
            Exit Sub
        End If
        ' The insert and LAST_INSERT_ID run in one call, so the new actualizacion id comes back in
        ' row 0, column 0 and is reused for every branch row.
        Dim id As Object = New ClassConexion().DataTableParametros("INSERT INTO actualizacion (tipo, version, status) VALUES ('P', ?p0, 1); SELECT LAST_INSERT_ID();", Trim(txtVersion.Text)).Rows(0)(0)
        For Each fila As DataRow In sucursales
            Call New ClassConexion().manipuladorParametros("INSERT INTO actualizacionsucursal (id_actualizacion, id_sucursal, status) VALUES (?p0, ?p1, 1);", id, fila("id_sucursal"))
        Next
        ShowMsg("Se publicó la versión " & Trim(txtVersion.Text) & " para " & sucursales.Length & " sucursal(es).", ShowMsgImage.Info)
        Close()
    End Sub
End Class
