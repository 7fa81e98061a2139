' Builds a report that counts sales per colonia for each day between date1 and date2 and shows it
' in DataMes. The date loop first turns each day into a conditional sum column. The query then
' groups the matching sales by colonia. The grid code appends a TOTALES row and fills it by
' summing each numeric column. A reversed date range stops early with a message, and any exception
' is logged and leaves the grid empty.
Imports DevComponents.DotNetBar
Imports WindowsApplication1.ShowMessage
Imports System.Drawing.Bitmap
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class FormReporteAnual
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "REPORTE COLONIA POR PERIODO DE TIEMPO"
    Private Sub ReporteColoniaPeriodo()
        Dim sqlcoloniaanual As String = ""
        Dim sqlcoloniaanual2 As String = ""
        Dim sucursal As String = ""
        Dim dia As Date
        Dim fecha, campos As String

        fecha = ""
        campos = ""

        Dim dtVentaColoniaAnual As New DataTable

        Try

            dia = date1.Value.Date

            ' The range is inclusive, so a three-day period gives three day columns plus TOTAL,
            ' each day column named by its MySQL-formatted date.
            If date1.Value.Date <= date2.Value.Date Then
                Do While dia <= date2.Value.Date
                    fecha = funciones.ConvertirFechaaMysql(dia)
                    ' Every fragment ends in a comma, which the count(*) column that follows in
                    ' the select closes off.
                    campos = campos & "sum(case when date(v.fechaalta)='" & fecha & "' then 1 else 0 end) as '" & fecha & "',"
                    dia = dia.AddDays(1)
                Loop
            Else
                date1.Focus()
                ShowMsg("Seleccione correctamente las fechas del periodo", ShowMsgImage.Alert)
                Return
            End If

            If RadioColonia.Checked Then

                If CheckSucursal.Checked = True Then
                    sucursal = "and v.id_sucursal = " & ComboSucursal.SelectedValue & " "
                Else
                    sucursal = " "
                End If

                ' The query is only built when RadioColonia is checked. It counts only sales with
                ' status 1 and type 2 in active colonias, and it groups on colonia id joined with
                ' branch id, so a colonia id in two branches gives two rows.
                sqlcoloniaanual = "select upper(co.nombre) as COLONIA, " & campos &
                    "count(*) as TOTAL from venta v  inner join relacionventacolonia rc on rc.id_venta=v.id_venta and rc.id_ventasucursal=v.id_sucursal" &
                    " inner join colonia co on co.id_colonia=rc.id_colonia and co.id_sucursal=rc.id_coloniasucursal " &
                    "where date(v.fechaalta) between '" & funciones.ConvertirFechaaMysql(date1.Value) &
                    "' and '" & funciones.ConvertirFechaaMysql(date2.Value) & "' and v.status=1 and v.id_tipoventa=2 and co.status=1 " & sucursal &
                    "group by concat(co.id_colonia,'-',co.id_sucursal);"
            End If

            dtVentaColoniaAnual = cnx.DataTable(sqlcoloniaanual)

            If dtVentaColoniaAnual.Rows.Count > 0 Then
                ' The totals row gets only its label in the first column; the loop below writes
                ' its numeric cells.
                dtVentaColoniaAnual.Rows.Add("TOTALES:")
            End If

            DataMes.DataSource = dtVentaColoniaAnual

            Dim SumaVenta As Double

            For Each C In DataMes.Columns
                SumaVenta = 0

                If C.index > 0 Then  'Se omite la primera columna que contiene el dato de la colonia
                    ' The loop stops one row short of the last so the totals row is not added into
                    ' its own sum.
                    For R = 0 To DataMes.Rows.Count - 2
                        SumaVenta = SumaVenta + DataMes.Item(C.index, R).value
                    Next
                    DataMes.Item(C.index, DataMes.Rows.Count - 1).value = SumaVenta
                End If
            Next

            ' The first column is widened for colonia names; the rest are right-aligned below as
            ' numbers.
            DataMes.Columns(0).Width = 200

            For Each C In DataMes.Columns   'Quitar ordenación de dataGridsView
                C.SortMode = DataGridViewColumnSortMode.NotSortable

                If C.index > 0 Then
                    C.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
            Next

        Catch ex As Exception
            ' Errors are logged, the grid is cleared and the user is told.
            cnx.Log(ex.Message, Me.Name, "ReporteColoniaPeriodo()")
            DataMes.DataSource = Nothing
            ShowMsg("No se pudo generar el reporte", ShowMsgImage.Alert)
        End Try
    End Sub
#End Region

End Class
