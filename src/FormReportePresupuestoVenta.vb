' Shows yesterday's sales budget and the current month's period summary in two grids, and prints
' them through Crystal Reports. Buscar fills the budget grid from the PresupuestoVenta procedure
' and styles its last row as a total, then calls buscarPeriodos, which loads
' periodopresupuestoventa for yesterday's month and appends its own computed total row. The print
' button picks the report by the period grid: with rows it prints both data sets as subreports,
' without rows it prints the budget alone. Every query here uses the current date minus one day.
Imports System.Linq
Imports System.Data
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Math
Imports MySql.Data.MySqlClient
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports WindowsApplication1.ClassConexion
Imports WindowsApplication1.ClassFunciones
Imports WindowsApplication1.ShowMessage

Public Class FormReportePresupuestoVenta
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub Buscar()
        Try
            ' Yesterday is the reporting date, so a run on 1 March titles and queries the last day
            ' of February.
            Me.lblTitulo.Text = "PRESUPUESTO A LA FECHA DE: " & Now.AddDays(-1).ToLongDateString.ToUpper
            formulario = Me
            ' Input is blocked while the wait worker runs, and both the normal path and the Catch
            ' call quitarSplashEspera afterwards.
            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()
            ' Unbinding first makes the grid drop the previous result's columns before the new
            ' table binds.
            grdPresupuesto.DataSource = Nothing
            grdPresupuesto.DataSource = cnx.DataTable("CALL PresupuestoVenta('" & funciones.ConvertirFechaaMysql(Now().AddDays(-1).ToShortDateString) & "');")
            With grdPresupuesto
                ' Styling runs only when rows came back, and it treats the procedure's last row as
                ' the total row.
                If .RowCount > 0 Then
                    .Columns.Item(0).Visible = False
                    .Columns.Item(1).Visible = False
                    For i = 0 To .Columns.Count - 1
                        ' Column 2 holds the text label; the other visible columns are numbers
                        ' shown with two decimals, so 1234567.5 displays as 1,234,567.50.
                        If i <> 2 Then
                            .Columns.Item(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            .Columns.Item(i).DefaultCellStyle.Format = "###,##0.00"
                            .Columns.Item(i).Width = 180
                        Else
                            .Columns.Item(i).Width = 200
                        End If
                        ' Sorting is off so the total row cannot move away from the bottom, where
                        ' the green and bold styling is applied.
                        .Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
                        .Columns.Item(i).ReadOnly = True
                        .Rows(.Rows.Count - 1).Cells(i).Style.BackColor = Color.Green
                    Next
                    .Rows(.Rows.Count - 1).DefaultCellStyle.Font = New Font(grdPresupuesto.Font, FontStyle.Bold)
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With
            grdPresupuesto.Refresh()
            ' Periods are reloaded after every search, so the print button's choice follows the
            ' latest search.
            buscarPeriodos()
            funciones.quitarSplashEspera()
        Catch ex As Exception
            ' Errors are logged with the form and method name instead of being shown to the user.
            cnx.Log(ex.Message, Me.Name, "Buscar")
            funciones.quitarSplashEspera()
        End Try
    End Sub
    Private Sub buscarPeriodos()
        Try
            ' One accumulator for each of columns 1 to 4; column 0 holds the period label.
            Dim totals, totvta, totcto, totprev As Decimal
            totals = 0 : totvta = 0 : totcto = 0 : totprev = 0
            Dim mes As Integer = Now.AddDays(-1).Month
            Dim año As Integer = Now.AddDays(-1).Year
            ' Month and year come from yesterday, so on the first day of a month the previous
            ' month is summarized.
            Dim sql As String = "CALL periodopresupuestoventa('" & mes & "', '" & año & "');"
            Dim dt As DataTable = cnx.DataTable(sql)
            ' With no rows the grid is cleared, so the print button then prints only the budget.
            If dt.Rows.Count <= 0 Then
                dgvPeriodos.DataSource = Nothing
                ShowMsg("No se ha registrado información de periodos.", ShowMsgImage.Alert)
                Exit Sub
            End If
            ' A DBNull value makes CDec throw, which jumps to the Catch and leaves the grid with
            ' its earlier content.
            For Each datarow In dt.Rows
                totals += CDec(datarow(1))
                totvta += CDec(datarow(2))
                totcto += CDec(datarow(3))
                totprev += CDec(datarow(4))
            Next
            ' The total row goes into the same table as FormatNumber strings, e.g. 100.5 and 200
            ' in column 1 give 300.50.
            dt.Rows.Add("TOTAL MES:", FormatNumber(totals, 2), FormatNumber(totvta, 2), FormatNumber(totcto, 2), FormatNumber(totprev, 2))
            dgvPeriodos.DataSource = Nothing
            dgvPeriodos.DataSource = dt
            funciones.AlternarColoresGrid(Me.dgvPeriodos)
            For i = 0 To dgvPeriodos.Columns.Count - 1
                ' The appended total row is the grid's last row, so it gets the green and bold
                ' styling.
                dgvPeriodos.Rows(dgvPeriodos.Rows.Count - 1).Cells(i).Style.BackColor = Color.Green
            Next
            dgvPeriodos.Rows(dgvPeriodos.Rows.Count - 1).DefaultCellStyle.Font = New Font(dgvPeriodos.Font, FontStyle.Bold)
            dgvPeriodos.Refresh()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "buscarPeriodos")
        End Try
    End Sub
    Private Sub Imprimir()
        Try
            Dim mes As Integer = System.DateTime.Now.Month
            If ShowMsg("Reporte de Presupuesto de Venta de la fecha: " & Now.AddDays(-1).ToLongDateString.ToUpper & vbCrLf & "¿Desea continuar?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3) = Windows.Forms.DialogResult.Yes Then
                Dim dta As DataTable = New DataTable
                ' The budget is queried again instead of being read from the grid, so the report
                ' carries fresh data.
                dta = cnx.DataTable("CALL PresupuestoVenta('" & funciones.ConvertirFechaaMysql(Now().AddDays(-1).ToShortDateString) & "');")
                If dta.Rows.Count > 0 Then
                    Dim reporte As New CrystalReportPresupuestoVenta
                    reporte.Refresh()
                    ' The named text objects must exist in the report definition, or the lookup
                    ' fails and the error is logged.
                    CType(reporte.ReportDefinition.ReportObjects("txtTitulo"), TextObject).Text = "PRESUPUESTO DE VENTA DE: " & Now.AddDays(-1).ToLongDateString.ToUpper
                    CType(reporte.ReportDefinition.ReportObjects("txtUsuario"), TextObject).Text = Usuario
                    reporte.Database.Tables(0).SetDataSource(dta)
                    FormReporte.CrystalReportViewer1.ReportSource = reporte
                    ' ShowDialog blocks until the viewer closes; only then is the source detached
                    ' and the report closed and disposed.
                    FormReporte.ShowDialog()
                    FormReporte.CrystalReportViewer1.ReportSource = Nothing
                    reporte.Close()
                    reporte.Dispose()
                    ShowMsg("Presupuesto de Venta Impreso Correctamente", ShowMsgImage.Info)
                Else
                    ShowMsg("No existe información, verifique por favor.", ShowMsgImage.Alert)
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Imprimir")
        End Try
    End Sub
    Private Sub ImprimirConPeriodo()
        Try
            Dim mes As Integer = System.DateTime.Now.Month
            If ShowMsg("Reporte de Presupuesto de Venta de la fecha: " & Now.AddDays(-1).ToLongDateString.ToUpper & vbCrLf & "¿Desea continuar?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3) = Windows.Forms.DialogResult.Yes Then
                Dim dta As DataTable = New DataTable
                Dim dta2 As DataTable = New DataTable
                dta = cnx.DataTable("CALL PresupuestoVenta('" & funciones.ConvertirFechaaMysql(Now().AddDays(-1).ToShortDateString) & "');")
                ' Period data is taken from the grid's bound table, including the TOTAL MES row,
                ' which works because buscarPeriodos binds a DataTable.
                dta2 = dgvPeriodos.DataSource
                Dim reporte As New CRReportePresupuestoVenta2
                reporte.Refresh()
                CType(reporte.ReportDefinition.ReportObjects("txtTitulo"), TextObject).Text = "PRESUPUESTO DE VENTA DE: " & Now.AddDays(-1).ToLongDateString.ToUpper
                CType(reporte.ReportDefinition.ReportObjects("txtUsuario"), TextObject).Text = Usuario
                ' Subreport names must match those in the report definition for each data set to
                ' reach its section.
                reporte.Subreports("presupuestoVenta").SetDataSource(dta)
                reporte.Subreports("PeriodoPresupuestoVenta").SetDataSource(dta2)
                FormReporte.CrystalReportViewer1.ReportSource = reporte
                FormReporte.ShowDialog()
                FormReporte.CrystalReportViewer1.ReportSource = Nothing
                reporte.Close()
                reporte.Dispose()
                ShowMsg("Presupuesto de Venta Impreso Correctamente", ShowMsgImage.Info)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ImprimirConPeriodo")
        End Try
    End Sub

    ''' <summary>
    ''' Splits the current month into ranges that start on day 1 or a Friday and end on a Thursday
    ''' or the last day. If the 1st is a Thursday, no range closes that day, so the first range runs
    ''' to the next Thursday. If the last day is a Friday, it starts a range that is never added.
    ''' </summary>
    Private Sub crearPeriodos()
        Dim coleccion As New ArrayList
        Dim fechaInicio As String = ""
        Dim fechaFin As String = ""
        Dim RangoInicio As Date = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month rolls back to this month's last day, e.g. 31 for March.
        Dim RangoFin As Date = DateSerial(Year(Now), Month(Now) + 1, 0)
        Dim numeroDiasDelMes = Date.DaysInMonth(Year(Now), Month(Now))
        Dim i As Integer = 1
        While i <= numeroDiasDelMes
            Dim fecha As Date
            fecha = DateSerial(Year(Now), Month(Now), i)
            If i = 1 Then
                fechaInicio = fecha.ToString()
                i += 1
            ElseIf fecha.DayOfWeek = DayOfWeek.Friday Then
                fechaInicio = fecha.ToString()
                i += 1
            Else
                If i = numeroDiasDelMes Then
                    fechaFin = fecha.ToString()
                    coleccion.Add(fechaInicio & "-" & fechaFin)
                ElseIf fecha.DayOfWeek = DayOfWeek.Thursday Then
                    fechaFin = fecha.ToString()
                    coleccion.Add(fechaInicio & "-" & fechaFin)
                End If
                i += 1
            End If
        End While
    End Sub

    ''' <summary>
    ''' Opening the form only builds the period ranges; the grids fill when the show button runs
    ''' Buscar.
    ''' </summary>
    Private Sub FormReportePresupuestoVenta_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        crearPeriodos()
    End Sub
    Private Sub TSMostrarPresupuesto_Click(sender As Object, e As EventArgs) Handles TSMostrarPresupuesto.Click
        Buscar()
    End Sub
    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        ' With no search yet, or no period rows, the budget-only report is printed.
        If Me.dgvPeriodos.Rows.Count > 0 Then
            ImprimirConPeriodo()
        Else
            Imprimir()
        End If
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
