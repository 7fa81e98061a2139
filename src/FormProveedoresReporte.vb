''' <summary>
''' Shows suppliers in a grid, filtered by the search box and by active or inactive status, and
''' prints the current list as a Crystal report. Every search goes through Buscar: when the form is
''' shown, when the checkbox is toggled, on each text change and after printing. Buscar fills the
''' grid and also keeps the rows in informacion. Imprimir reads only that stored table, so a
''' printout reflects the last search. A checked cbInactivos means status 0, and unchecked means
''' status 1.
''' </summary>
Public Class FormProveedoresReporte

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim informacion As DataTable


    '##############################################################################################################
    '####################################### FUNCIONES ###################################################
    '##############################################################################################################

    Private Sub Buscar(Optional ByVal status As Integer = 1)

        Try
            ' Backslashes and single quotes are doubled so the typed text stays inside the quoted
            ' LIKE literals. For example, ab'c becomes ab''c.
            Dim filtro As String = txtBuscar.Text.Replace("\", "\\").Replace("'", "''")
            ' Name and business name match anywhere in the text, but the phone matches only as a
            ' prefix. Because of the inner joins, a supplier whose colonia, city or postal code
            ' has no matching row is left out.
            Dim consultaProveedores As String = "SELECT
p.nombre AS Proveedor,
p.razonsocial AS RazonSocial,
p.rfc AS RFC,
p.email AS EMail,
CONCAT(p.calle,' ',p.numeroext,' ',c.nombre,' ',cd.ciudad,' ',cp.cp) AS Direccion,
p.telefono AS Telefono
FROM proveedor p
INNER JOIN colonia c ON p.colonia = c.id_colonia
INNER JOIN ciudad cd ON p.id_ciudad = cd.id_ciudad
INNER JOIN cp cp ON p.cp = cp.id_cp
WHERE (p.nombre LIKE '%" & filtro & "%'
OR p.razonsocial LIKE '%" & filtro & "%'
OR p.telefono LIKE '" & filtro & "%')
AND (p.status = " & status & ")"

            dgvProveedores.DataSource = cnx.DataTable(consultaProveedores)
            ' Kept for Imprimir, which builds the report from this table rather than from the
            ' grid.
            informacion = cnx.DataTable(consultaProveedores)

            With dgvProveedores
                .RowHeadersVisible = False
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                ' Indexes follow the SELECT order: 0 Proveedor, 1 RazonSocial, 2 RFC, 3 EMail, 4
                ' Direccion, 5 Telefono.
                .Columns(0).Width = 200
                .Columns(1).Width = 250
                .Columns(4).Width = 300
                .Columns(5).Width = 100
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

            funciones.AlternarColoresGrid(dgvProveedores)

        Catch ex As Exception
            ' Errors are only logged, and the grid and informacion keep whatever they held before.
            cnx.Log(ex.Message, Me.Name, "Buscar")
        End Try

    End Sub

    Private Sub Imprimir()

        Try

            informacion.TableName = "Proveedores"

            ' An empty result shows an alert instead of opening the report.
            If informacion.Rows.Count > 0 Then

                Dim report As New CRPRoveedoresReporte
                report.Refresh()

                ' These header text objects are changed only when a filter or the inactive option
                ' applies. Otherwise they keep the report's designed text.
                If Me.txtBuscar.Text <> "" Then
                    CType(report.ReportDefinition.ReportObjects.Item("txtFiltrado"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "FILTRADO"
                End If

                If Me.cbInactivos.Checked = True Then
                    CType(report.ReportDefinition.ReportObjects.Item("txtActivo"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "INACTIVOS"
                End If

                CType(report.ReportDefinition.ReportObjects.Item("txtUsuario"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Usuario
                report.SetDataSource(informacion)

                FormReporte.CrystalReportViewer1.ReportSource = report
                FormReporte.ShowDialog()
                ' The viewer is detached before the report is closed and disposed, so the reused
                ' FormReporte instance holds no disposed report.
                FormReporte.CrystalReportViewer1.ReportSource = Nothing
                report.Close()
                report.Dispose()

                ' Clearing the search raises TextChanged if the box held text. The explicit Buscar
                ' call refreshes the list even when the box was already empty, and it keeps the
                ' current status.
                txtBuscar.Text = ""
                Dim status As Integer = 1
                If cbInactivos.Checked Then status = 0
                Me.Buscar(status)
            Else
                ShowMessage.ShowMsg("No existe información.", ShowMsgImage.Alert)
            End If


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Imprimir")
        End Try

    End Sub

    '##############################################################################################################
    '####################################### EVENTOS ###################################################
    '##############################################################################################################

    Private Sub FormProveedoresReporte_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.Buscar(1)
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checked lists inactive suppliers (status 0), and unchecked lists active ones (status 1).
    ''' </summary>
    Private Sub cbInactivos_CheckedChanged(sender As Object, e As EventArgs) Handles cbInactivos.CheckedChanged
        Dim status As Integer = 1
        If cbInactivos.Checked Then status = 0
        Me.Buscar(status)
    End Sub

    ''' <summary>
    ''' Every keystroke reruns the query with the current status.
    ''' </summary>
    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        Dim status As Integer = 1
        If cbInactivos.Checked Then status = 0
        Me.Buscar(status)
    End Sub

    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        Me.Imprimir()
    End Sub
End Class
