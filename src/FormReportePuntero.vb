' Loads each branch's denomination counts for the chosen date from a stored procedure into a grid,
' and can print them as a Crystal report. The fetch fills the form-level punteroSucursales table.
' The print step reads that table, reshapes it into one row per branch and denomination, and binds
' the result to the report. Printing before any fetch finds no rows and only shows a message.
Imports CrystalDecisions.CrystalReports.Engine

Public Class FormReportePuntero

    Dim cnx As New ClassConexion()

    Dim funciones As New ClassFunciones()

    Dim sql As String = ""

    ''' <summary>
    ''' Holds the result of the last fetch, so printing uses that data even if the date picker has
    ''' changed since then.
    ''' </summary>
    Dim punteroSucursales As New DataTable()

    Dim pivotPunteroSucursales As New DataTable()


    Private Sub obtenerPunteroSucursales()
        Try
            Dim fecha As String = ""
            Dim indiceDenominaciones As Integer = 0
            Dim indiceTotal As Integer = 0
            Dim indicePuntero As Integer = 0

            fecha = funciones.ConvertirFechaaMysql(dtpFecha.Value)

            ' The date text from ConvertirFechaaMysql is concatenated straight into the procedure
            ' call.
            sql = "call denominaciones('" & fecha & "');"

            punteroSucursales = cnx.DataTable(sql)

            If punteroSucursales.Rows.Count > 0 Then
                dgvPunteroSucursales.DataSource = punteroSucursales
                ' Widths are set by position, counting back from the last column, so the three
                ' trailing columns are sized however many denomination columns come before them.
                indiceDenominaciones = dgvPunteroSucursales.Columns.Count - 3
                indiceTotal = dgvPunteroSucursales.Columns.Count - 2
                indicePuntero = dgvPunteroSucursales.Columns.Count - 1
                With dgvPunteroSucursales
                    .Columns(0).Width = 180
                    .Columns(indiceDenominaciones).Width = 110
                    .Columns(indiceTotal).Width = 110
                    .Columns(indicePuntero).Width = 110
                End With

                funciones.AlternarColoresGrid(dgvPunteroSucursales)
            Else
                ' The grid is not rebound here and keeps its previous rows, but punteroSucursales
                ' is now the empty result, so printing reports no information.
                ShowMessage.ShowMsg("Información no encontrada.", ShowMsgImage.Alert)
            End If
            
        Catch ex As Exception
            ' Errors are logged here and the user is shown a message.
            cnx.Log(ex.Message, Me.Name, "obtenerPunteroSucursales")
            ShowMessage.ShowMsg("No se pudo obtener la información.", ShowMsgImage.Alert)
        End Try
    End Sub


    Private Sub reportePunteroSucursales()
        Try

            Dim reporteControl As New CRReportePuntero()
            Dim fecha As String = ""

            If punteroSucursales.Rows.Count > 0 Then

                pivotPunteroSucursales = pivotDataTable(punteroSucursales)

                reporteControl.Refresh()

                fecha = funciones.ConvertirFechaaMysql(dtpFecha.Value)

                CType(reporteControl.ReportDefinition.ReportObjects("txtUsuario"), TextObject).Text = Usuario
                CType(reporteControl.ReportDefinition.ReportObjects("txtTitulo"), TextObject).Text = "Reporte puntero de sucursales"
                CType(reporteControl.ReportDefinition.ReportObjects("txtFecha"), TextObject).Text = "Del día " & fecha

                reporteControl.SetDataSource(pivotPunteroSucursales)
                FormReporte.CrystalReportViewer1.ReportSource = reporteControl

                ' ShowDialog blocks until the viewer is closed, so the report is cleared and
                ' disposed only afterwards.
                FormReporte.ShowDialog()

                FormReporte.CrystalReportViewer1.ReportSource = Nothing
                reporteControl.Close()
                reporteControl.Dispose()
            Else
                ShowMessage.ShowMsg("No hay información.", ShowMsgImage.Alert)
            End If

        Catch ex As Exception
            ' Unlike the fetch, failures here are only logged and the user sees no message.
            cnx.Log(ex.Message, Me.Name, "reportePunteroSucursales")
        End Try
    End Sub


    ''' <summary>
    ''' Unpivots the wide result: each column whose name is numeric counts as a denomination and
    ''' yields one output row. For example, a branch row with columns "500" and "0.5" gives two rows
    ''' with DENOMINACIONES 500 and 0.5. Each row gets that cell's count, and the branch's TOTAL,
    ''' PUNTERO and DIFERENCIA repeated on every one of them.
    ''' </summary>
    Private Function pivotDataTable(dt As DataTable)
        Dim pivotPuntero As DataTable = New DataTable("punteroSucursal")

        Dim valorPivote As Decimal = 0

        pivotPuntero.Columns.Add("SUCURSAL", System.Type.GetType("System.String"))
        pivotPuntero.Columns.Add("DENOMINACIONES", System.Type.GetType("System.Decimal"))
        pivotPuntero.Columns.Add("CANTIDAD", System.Type.GetType("System.Decimal"))
        pivotPuntero.Columns.Add("TOTAL", System.Type.GetType("System.Decimal"))
        pivotPuntero.Columns.Add("PUNTERO", System.Type.GetType("System.Decimal"))
        pivotPuntero.Columns.Add("DIFERENCIA", System.Type.GetType("System.Decimal"))

        For Each row As DataRow In dt.Rows
            For Each column As DataColumn In dt.Columns
                If IsNumeric(column.ColumnName) Then
                    'iterate The column name And pivot.
                    pivotPuntero.Rows.Add()

                    pivotPuntero.Rows(pivotPuntero.Rows.Count - 1)("SUCURSAL") = row("SUCURSAL")


                    valorPivote = CDec(column.ColumnName)

                    pivotPuntero.Rows(pivotPuntero.Rows.Count - 1)("DENOMINACIONES") = valorPivote
                    ' CDec throws on a DBNull cell, and reportePunteroSucursales catches and logs
                    ' that.
                    pivotPuntero.Rows(pivotPuntero.Rows.Count - 1)("CANTIDAD") = CDec(row(column.ColumnName))
                    pivotPuntero.Rows(pivotPuntero.Rows.Count - 1)("TOTAL") = row("TOTAL")
                    pivotPuntero.Rows(pivotPuntero.Rows.Count - 1)("PUNTERO") = row("PUNTERO")
                    pivotPuntero.Rows(pivotPuntero.Rows.Count - 1)("DIFERENCIA") = row("DIFERENCIA")
                End If
            Next
        Next
        Return pivotPuntero
    End Function

    Private Sub TSReporte_Click(sender As Object, e As EventArgs) Handles TSReporte.Click
        ' Only fetches and displays the data; printing is the separate button below.
        obtenerPunteroSucursales()
    End Sub

    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        reportePunteroSucursales()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
