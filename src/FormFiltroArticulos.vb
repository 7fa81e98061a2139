''' <summary>
''' Lets the user pick a report type and an area, list active articles that have active inventory,
''' toggle which ones are included, and save those choices to filtroarticulos. The Shown handler
''' fills the filter combos. Busqueda loads the grid, where each row carries seleccion, existe and
''' modificacion flags. Cell clicks flip seleccion and mark the row as modified. Save is enabled
''' only after such a click while a report type is chosen, and changing report type or area clears
''' the grid, so saved rows match the search that produced them.
''' </summary>
Public Class FormFiltroArticulos

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub FormFiltroArticulos_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            ' Save stays off until a grid row is toggled.
            Me.TSGuardar.Enabled = False

            ' Each combo gets a placeholder row with id 0. Busqueda and the cell-click handler
            ' treat 0 as "nothing chosen".
            cnx.LlenarCombo("SELECT 0 AS id_tiporeporte, 'Seleccione el tipo de reporte' AS nombre UNION " & _
                            "SELECT id_tiporeporte, nombre FROM tiporeporte WHERE status=1;", cmbTipoReporte, "nombre", "id_tiporeporte")
            cnx.LlenarCombo("SELECT 0 AS id_tipoarticulo, 'Seleccione el tipo de articulo' AS tipo UNION " &
                "SELECT id_tipoarticulo, tipo FROM tipoarticulo WHERE status=1;", cmbTipoArticulo, "tipo", "id_tipoarticulo")
            cnx.LlenarCombo("SELECT 0 AS id_tipoinventario, 'Seleccione el tipo de inventario' AS tipo UNION " &
                "SELECT id_tipoinventario, tipo FROM tipoinventario WHERE status=1;", cmbTipoInventario, "tipo", "id_tipoinventario")
            cnx.LlenarCombo("SELECT 0 AS id_linea, 'Seleccione el tipo de linea' AS linea UNION " &
                "SELECT id_linea, linea FROM linea WHERE status=1;", cmbLinea, "linea", "id_linea")
            ' The area list leaves out sucursal rows flagged as venta, servidor or ADMINISTRATIVO.
            cnx.LlenarCombo("SELECT 0 AS id_sucursal, 'Seleccione el area' AS nombre UNION " &
                "SELECT id_sucursal, nombre FROM sucursal WHERE status = 1 AND venta = 0 AND servidor = 0 and ADMINISTRATIVO = 0;", cmbArea, "nombre", "id_sucursal")

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormFiltroArticulos_Shown")
        End Try
    End Sub
  
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Try
            Dim sql As String = ""
            ' Only rows with modificacion = 1 are written. existe chooses between UPDATE and
            ' INSERT.
            For i = 0 To DataGridFiltro.Rows.Count - 1
                If DataGridFiltro.Rows(i).Cells.Item("modificacion").Value = 1 Then
                    If DataGridFiltro.Rows(i).Cells.Item("existe").Value = 1 Then
                        ' The row is keyed by article, report type and area. Its status becomes
                        ' the row's seleccion value, 0 or 1.
                        sql = "UPDATE filtroarticulos SET status = '" & DataGridFiltro.Rows(i).Cells.Item("seleccion").Value _
                            & "', actualizacion = now() " & "WHERE id_articulo = '" & DataGridFiltro.Rows(i).Cells.Item("id_articulo").Value _
                            & "' AND id_tiporeporte = '" & cmbTipoReporte.SelectedValue _
                            & "' AND id_sucursal ='" & cmbArea.SelectedValue & "'"
                    Else
                        sql = "INSERT INTO filtroarticulos (id_articulo, id_tiporeporte, fechaalta, id_sucursal, status) VALUES('" _
                            & DataGridFiltro.Rows(i).Cells.Item("id_articulo").Value & "', '" & cmbTipoReporte.SelectedValue _
                            & "' , NOW(), '" & cmbArea.SelectedValue & "', '" & DataGridFiltro.Rows(i).Cells.Item("seleccion").Value & "')"
                        ' Marking the row as existing makes a later save from the same grid update
                        ' it instead of inserting it again. modificacion stays 1, so that row is
                        ' written again on every later save.
                        DataGridFiltro.Rows(i).Cells.Item("existe").Value = 1
                    End If
                    ' Each row runs as its own statement. If one throws, the loop stops and the
                    ' catch logs the error. Earlier rows stay written and the success message is
                    ' skipped.
                    cnx.manipuladorDatos(sql, False)
                End If
            Next
            ' Shown even when no row was modified.
            ShowMessage.ShowMsg("LOS CAMBIOS SE HAN REALIZADO", ShowMsgImage.Info)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub

    Private Sub btnBuscarArticulos_Click(sender As Object, e As EventArgs) Handles btnBuscarArticulos.Click
        Try
            ' A new search turns save off until the next toggle.
            Me.TSGuardar.Enabled = False
            Busqueda()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarArticulos_Click")
        End Try
    End Sub

    Private Sub Busqueda()
        Try
            Dim sql As String = ""
            Dim where As String = ""
            Dim filtroestado As String = ""
            ' For example, article type 3 with inventory type and line left at 0 gives where =
            ' "AND a.id_tipoarticulo = '3' ".
            If cmbTipoArticulo.SelectedValue <> 0 Then
                where += "AND a.id_tipoarticulo = '" & cmbTipoArticulo.SelectedValue & "' "
            End If
            If cmbTipoInventario.SelectedValue <> 0 Then
                where += "AND a.id_tipoinventario = '" & cmbTipoInventario.SelectedValue & "' "
            End If
            If cmbLinea.SelectedValue <> 0 Then
                where += "AND a.id_linea = '" & cmbLinea.SelectedValue & "' "
            End If

            If txtNombreArticulo.Text <> "" Then
                where += "AND a.nombre LIKE '%" & txtNombreArticulo.Text.Replace("\", "\\").Replace("'", "''") & "%' "
            End If

            ' This has no trailing space, but the GROUP BY text that follows starts with one.
            If cmbArea.SelectedValue <> 0 Then
                where += "AND i.id_sucursal = '" & cmbArea.SelectedValue & "'"
            End If

            ' These conditions go into the LEFT JOIN's ON clause, not into WHERE. Articles without
            ' a filtroarticulos row for this report type and area therefore still appear, with
            ' seleccion 0 and existe 0.
            filtroestado += "AND f.id_tiporeporte = '" & cmbTipoReporte.SelectedValue & "' "
            filtroestado += "AND f.id_sucursal = '" & cmbArea.SelectedValue & "' "

            ' seleccion is 1 only when f.status is non-null and non-zero. existe is 1 when a
            ' matching filter row was joined. modificacion starts at 0. GROUP BY collapses an
            ' article's several inventory rows into one grid row.
            sql = "SELECT IF(IFNULL(f.status,0) = 0 , 0, 1) AS seleccion, a.id_articulo,a.nombre as NOMBRE, " & _
                "IF(IFNULL(f.id_filtroarticulo,0) = 0, 0, 1) AS existe,0 AS modificacion " & _
                    "FROM articulo a LEFT JOIN filtroarticulos f ON f.id_articulo = a.id_articulo " & _
                        filtroestado & _
                    "INNER JOIN inventario i ON (a.id_articulo = i.id_articulo AND i.status = 1) " & _
                    "WHERE a.status = 1 " & _
                        where & _
                    " GROUP BY a.id_articulo ORDER BY a.id_articulo;"

            Dim dt As DataTable = cnx.DataTable(sql)
            DataGridFiltro.DataSource = dt
            With DataGridFiltro
                .RowsDefaultCellStyle.BackColor = Color.LightBlue
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                ' The indices follow the SELECT order: 0 seleccion, 1 id_articulo, 2 NOMBRE, 3
                ' existe, 4 modificacion. Reordering the SELECT changes which columns are hidden.
                .Columns(1).Visible = False
                .Columns(2).Width = 300
                .Columns(3).Visible = False
                .Columns(4).Visible = False
            End With

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Busqueda()")
        End Try
    End Sub

    ''' <summary>
    ''' A click on any cell of a row toggles that row. A header click gives RowIndex -1, which
    ''' throws and is logged.
    ''' </summary>
    Private Sub DataGridFiltro_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridFiltro.CellClick
        Try
            If DataGridFiltro.Rows(e.RowIndex).Cells.Item("seleccion").Value = 1 Then
                DataGridFiltro.Rows(e.RowIndex).Cells.Item("seleccion").Value = 0
            Else
                DataGridFiltro.Rows(e.RowIndex).Cells.Item("seleccion").Value = 1
            End If
            DataGridFiltro.Rows(e.RowIndex).Cells.Item("modificacion").Value = 1
            ' Only the report type is checked here. The area may still be the placeholder 0.
            If cmbTipoReporte.SelectedValue <> 0 Then
                TSGuardar.Enabled = True
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridFiltro_CellClick_1")
        End Try
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If DataGridFiltro.RowCount > 0 Then
            ' Exports the grid together with the progress bar and percentage label. Nothing
            ' happens when the grid is empty.
            funciones.GuardarExcel(ProgressBarAreas, DataGridFiltro, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub FormFiltroArticulos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub txtNombreArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNombreArticulo.KeyDown
        Select Case e.KeyData
            Case Keys.Enter
                ' Pressing Enter in the name box runs the same search as the button.
                btnBuscarArticulos.PerformClick()
        End Select
    End Sub

    Private Sub FormFiltroArticulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmbTipoReporte_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoReporte.SelectedIndexChanged, cmbArea.SelectedIndexChanged
        ' The grid's existe flags belong to the report type and area of the last search.
        Me.TSGuardar.Enabled = False
        ' Clearing the grid drops pending toggles, so they cannot be saved under the new report
        ' type or area.
        DataGridFiltro.DataSource = Nothing
    End Sub
End Class
