' Builds a filtered report of service orders and shows it in a grid whose rows are colored by
' state. Opening the form fills three combo boxes, and each one starts with a 0 row that means "no
' filter". Generating the report appends a condition for every filter that is set, binds the
' result and colors the rows. Double-clicking a row reads that order's descriptions into a detail
' panel. Escape hides that panel first and closes the form on a later press.
Imports MySql.Data.MySqlClient
Public Class FormReporteOrdenesServicio
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones


    ''' <summary>
    ''' The panel check comes first, so with the panel open Escape only hides it and the form stays
    ''' open.
    ''' </summary>
    Private Sub FormReporteOrdenesServicio_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) And (panelDetalles.Visible = True) Then
            panelDetalles.Visible = False
        ElseIf (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            Me.Label1.Focus()

            Dim consulta As String
            ' Each condition starts with " AND " and is appended after "WHERE u.status = 1", so
            ' when it stays empty the query has no extra conditions.
            Dim filtros As String = ""

            If chkTiempos.Checked = True Then
                ' BETWEEN compares only the date part of fechaalta and includes both ends, so
                ' choosing the same day for start and end returns that whole day.
                filtros += " AND DATE(o.fechaalta) BETWEEN '" + funciones.ConvertirFechaaMysql(dtInicio.Value) + "' AND '" + funciones.ConvertirFechaaMysql(dtFin.Value) + "'"
            End If
            ' A value of 0 is the placeholder row added when the form is shown, so it adds no
            ' condition.
            If cmbDepartamento.SelectedValue <> 0 Then
                filtros += (" AND o.id_departamentos = '" & cmbDepartamento.SelectedValue & "'")
            End If
            If cmbEstado.SelectedValue <> 0 Then
                filtros += (" AND o.status = '" & cmbEstado.SelectedValue & "'")
            End If

            If cmbArea.SelectedValue <> 0 Then
                filtros += (" AND o.id_sucursalrealiza = '" & cmbArea.SelectedValue & "'")
            End If

            ' Status values other than 1, 2 or 3 give a NULL ESTADO, and colorearGrid leaves those
            ' rows uncolored. The requester join needs both the user id and the user's sucursal to
            ' match.
            consulta = "SELECT o.id_sucursal AS SUCURSAL,o.id_ordenservicio AS '# DE ORDEN',CONCAT(u.nombre,' ',u.apellido) AS 'SOLICITANTE',DATE(o.fechaalta) AS 'FECHA',s.nombre AS 'AREA DE PROBLEMA',d.nombre AS 'DEPARTAMENTO', " &
                "CASE o.status " &
                "   WHEN 1 THEN 'ACTIVO'  " &
                " WHEN 2 THEN 'PENDIENTE'  " &
                " WHEN 3 THEN 'RESUELTO' END AS ESTADO " &
                "FROM ordenservicio o " &
                "INNER JOIN sucursal s ON s.id_sucursal = o.id_sucursalrealiza " &
                "INNER JOIN departamentos d ON d.id_departamentos = o.id_departamentos " &
                "INNER JOIN usuario u ON u.id_usuario = o.ID_USUARIOSOLICITA AND u.id_sucursal = o.id_usuariosucursalsolicita " &
                "WHERE u.status = 1" & filtros & " ORDER BY o.id_ordenservicio DESC"
            gridReporte.DataSource = cnx.DataTable(consulta)
            ' Colors are set per row after binding and set again after every sort, so they follow
            ' each row's ESTADO value.
            colorearGrid()

            With Me.gridReporte
                ' Column 0 is SUCURSAL; it is hidden but still read on double-click to find the
                ' order.
                .Columns(0).Visible = False
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            End With

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub FormReporteOrdenesServicio_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim tabla As New DataTable
            tabla = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
            ' When several rows have status 1, the image from the last row read is kept; when none
            ' do, imglogo keeps its earlier value.
            For Each fila As Object In tabla.Rows
                imglogo = funciones.Bytes_Imagen(fila(0))
            Next
            PictureBox1.BackgroundImage = imglogo

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormReporteOrdenesServicio_Load")
        End Try
    End Sub

    Private Sub gridReporte_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridReporte.CellDoubleClick
        Try
            ' Row index -1 is the header row, so double-clicking a column header does nothing.
            If (e.RowIndex = -1) Then Exit Sub
            Dim query As String
            Dim dr As MySqlDataReader

            ' The order is found by number and sucursal together. IFNULL gives a placeholder text
            ' when no solution has been written yet.
            query = "select descripcionsolicitado,IFNULL(descripcionejecutado,'SIN DIAGNOSTICO AUN') FROM ordenservicio WHERE id_ordenservicio = '" & gridReporte.Rows(e.RowIndex).Cells("# DE ORDEN").Value & "'" &
                " AND id_sucursal = '" & gridReporte.Rows(e.RowIndex).Cells("SUCURSAL").Value & "'"
            dr = cnx.consulta(query)
            ' Only the first matching row is read into the two text boxes.
            dr.Read()
            rtxtProblema.Text = dr.GetValue(0)
            rtxtSolucion.Text = dr.GetValue(1)
            panelDetalles.Visible = True
            ' The reader is closed before disconnecting.
            dr.Close()
            cnx.Desconectar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridReporte_CellDoubleClick")
        End Try
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        panelDetalles.Visible = False
    End Sub

    Private Sub gridReporte_ColumnSortModeChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles gridReporte.ColumnSortModeChanged
    End Sub

    Private Sub gridReporte_Sorted(sender As Object, e As EventArgs) Handles gridReporte.Sorted
        colorearGrid()
    End Sub

    Private Sub limpiar()
        Me.gridReporte.DataSource = Nothing
        ' Setting 0 selects the placeholder rows, which leaves every filter off.
        Me.cmbArea.SelectedValue = 0
        Me.cmbDepartamento.SelectedValue = 0
        Me.cmbEstado.SelectedValue = 0

    End Sub

    Private Sub colorearGrid()
        Try
            For Each row As DataGridViewRow In gridReporte.Rows
                With row
                    ' Convert.ToString turns DBNull into an empty string, which matches no Case,
                    ' so that row keeps its default colors. PENDIENTE changes only the background,
                    ' so its text color stays as it was.
                    Select Case (Convert.ToString(.Cells("ESTADO").Value))
                        Case ("ACTIVO")
                            .DefaultCellStyle.BackColor = Color.IndianRed
                            .DefaultCellStyle.ForeColor = Color.White
                        Case ("PENDIENTE")
                            .DefaultCellStyle.BackColor = Color.Gold

                        Case ("RESUELTO")
                            .DefaultCellStyle.BackColor = Color.LightGreen
                            .DefaultCellStyle.ForeColor = Color.Black
                    End Select
                End With
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "colorearGrid")
        End Try
    End Sub

    Private Sub FormReporteOrdenesServicio_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            limpiar()
            ' Each query puts a 0 row ahead of the real rows with UNION. TSGenerar_Click treats 0
            ' as "no filter".
            cnx.LlenarCombo("SELECT 0 AS id_departamentos,'SELECCIONE UN DEPARTAMENTO' AS nombre union SELECT id_departamentos,nombre FROM departamentos WHERE status = 1 and servicio = 1", cmbDepartamento, "nombre", "id_departamentos")
            cnx.LlenarCombo("SELECT 0 AS id_sucursal,'SELECCIONE UN AREA' AS nombre union SELECT id_sucursal,nombre FROM sucursal WHERE status = 1;", cmbArea, "nombre", "id_sucursal")
            cnx.LlenarCombo(" SELECT 0 AS id_estado,'SELECCIONE UN ESTADO' AS nombre UNION SELECT 1 AS id_estado,'ACTIVO' AS nombre UNION SELECT 2 AS id_estado,'PENDIENTE' AS nombre UNION SELECT 3 AS id_estado,'TERMINADO' AS nombre", cmbEstado, "nombre", "id_estado")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormReporteOrdenesServicio_Shown")
        End Try
    End Sub

    Private Sub chkTiempos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTiempos.CheckedChanged
        ' The date pickers are enabled only while the checkbox is checked, and that checkbox also
        ' decides whether the date condition is added.
        dtInicio.Enabled = chkTiempos.Checked
        dtFin.Enabled = chkTiempos.Checked
    End Sub

End Class
