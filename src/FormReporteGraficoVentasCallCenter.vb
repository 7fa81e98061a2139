' Builds a call-center sales report for a chosen date range and hour range. Load shows a logo and
' sets the default hours, then Shown runs limpiar to reset the dates and fill the seller combo,
' and the report button runs grafico. grafico runs a sales query grouped per seller, fills the
' grid with one row per seller plus a totals row, and binds the same DataTable to a 3D pie chart.
' Each seller is keyed by user id and branch id joined with a dash, both in the combo and in the
' query filter.
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Public Class FormReporteGraficoVentasCallCenter

    ''''''conexion a base de datos
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Caps both date pickers at fechaHora and sets them to its date, so the default range covers a
    ''' single day.
    ''' </summary>
    Sub limpiar()
        fecha1.MaxDate = fechaHora
        fecha1.Value = fechaHora.Date
        fecha2.MaxDate = fechaHora
        fecha2.Value = fechaHora.Date

        'usuario
        cnx.LlenarCombo("select 0 as id_usuario,'VENTAS DE TODOS LOS USUARIOS' as nombre union select concat(id_usuario,'-',id_sucursal) as id_usuario, nombre from usuario where id_tipousuario=8 and status=1;", cmbUsuario, "nombre", "id_usuario")
        ' The union puts an id 0 row ahead of the active users of type 8, whose values look like
        ' '5-2' (user-branch). Selecting "0" picks that first row, which grafico reads as no
        ' seller filter.
        cmbUsuario.SelectedValue = "0"

        ' Unbinding the chart clears any pie left from an earlier report.
        Chart1.DataSource = Nothing
        ' Places the form at the top left and stretches it over the primary screen's working area.
        Me.Location = New Point(0, 0)
        ''''''''''tamaño de formulario
        Me.Size = New Size(Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' limpiar runs on Shown, which comes after Load has already set the hour pickers.
    ''' </summary>
    Private Sub FormReporteGraficoVentasCallCenter_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        limpiar()
    End Sub

    Private Sub TSReporte_Click(sender As Object, e As EventArgs) Handles TSReporte.Click
        grafico()
    End Sub
    Sub grafico()
        Dim dt As New DataTable()
        Try
            ' The grid and chart binding are emptied before querying, so an error partway through
            ' does not mix new rows with the previous report's rows.
            DataGridView1.Rows.Clear()
            dt.Rows.Clear()
            Chart1.DataSource = Nothing
            Dim sFecha1 As String
            Dim sFecha2 As String
            Dim horaI As String
            Dim horaF As String
            sFecha1 = funciones.ConvertirFechaaMysql(fecha1.Value)
            sFecha2 = funciones.ConvertirFechaaMysql(fecha2.Value)
            horaI = funciones.ConvertirHoraaMysql(hora1.Value)
            horaF = funciones.ConvertirHoraaMysql(hora2.Value)
            ' These 12-hour strings are only used in the chart titles, while horaI and horaF go
            ' into the query.
            Dim ho1 As String = String.Format("{0:hh:mm tt}", hora1.Value)
            Dim ho2 As String = String.Format("{0:hh:mm tt}", hora2.Value)
            Chart1.Titles.Clear()
            ' "0" is the all-sellers row added in limpiar. Any other value is a user-branch key
            ' used as an extra filter.
            If cmbUsuario.SelectedValue = "0" Then
                dt = cnx.DataTable("SELECT concat(u.nombre,' No. ',count(*)) as valorX, count(*) as valorY, u.nombre, count(*) as ticket, ifnull(sum(pagototal),0) as venta, truncate(ifnull(sum(pagototal),0)/count(*),2) as promedio FROM relacionventas r inner join ventatmp v on (v.id_venta=r.id_venta and v.id_sucursal=r.id_ventasucursal) inner join usuario u on (r.id_usuario=u.id_usuario and r.id_usuariosucursal=u.id_sucursal) WHERE DATE(r.FECHAALTA) BETWEEN  '" & sFecha1 & "' AND '" & sFecha2 & "' AND HOUR(r.FECHAALTA) BETWEEN '" & horaI & "' AND '" & horaF & "'  and r.status=1 group by concat(u.id_usuario,'-',u.id_sucursal);")
                ' The title depends on whether the grouped query returned any seller at all.
                If dt.Rows.Count <= 0 Then
                    Chart1.Titles.Add("NO HAY VENTAS DE CALL CENTER DE " & fecha1.Value.Date & " " & ho1 & " AL " & fecha2.Value.Date & " " & ho2)
                Else
                    Chart1.Titles.Add("VENTAS CALL CENTER DE " & fecha1.Value.Date & " " & ho1 & " AL " & fecha2.Value.Date & " " & ho2)
                End If
                'CONSULTA VENTA CALL CENTER
                Dim counV As Decimal = 0
                Dim counT As Decimal = 0
                Dim counP As Decimal = 0
                ' Adds one grid row per seller and accumulates tickets in counV and sales in
                ' counT. For example, sellers with 3 tickets for $300 and 1 ticket for $100 give
                ' counV 4 and counT 400.
                For Each fila As DataRow In dt.Rows
                    DataGridView1.Rows.Add(fila.Item("nombre"), fila.Item("ticket"), fila.Item("venta"), fila.Item("promedio"))
                    counV += fila.Item("ticket")
                    counT += fila.Item("venta")
                Next
                ' The totals row's average is total sales over total tickets, so 400 / 4 gives
                ' $100.00. When there are no rows, counV is 0 and the If returns 0, which avoids
                ' dividing by zero.
                DataGridView1.Rows.Add("TOTAL:", String.Format("{0:#,##0.00}", counV), String.Format("{0:$#,##0.00}", counT), String.Format("{0:$#,##0.00}", If(counV > 0, counT / counV, 0)))
            Else
                'CONSULTA VENTA CALL CENTER
                dt = cnx.DataTable("SELECT concat(u.nombre,' No. ',count(*)) as valorX, count(*) as valorY, u.nombre, count(*) as ticket, ifnull(sum(pagototal),0) as venta, if(count(*) > 0,truncate(ifnull(sum(pagototal),0)/count(*),2),0) as promedio FROM relacionventas r inner join ventatmp v on (v.id_venta=r.id_venta and v.id_sucursal=r.id_ventasucursal) inner join usuario u on (r.id_usuario=u.id_usuario and r.id_usuariosucursal=u.id_sucursal) WHERE DATE(r.FECHAALTA) BETWEEN  '" & sFecha1 & "' AND '" & sFecha2 & "' AND HOUR(r.FECHAALTA) BETWEEN '" & horaI & "' AND '" & horaF & "' " & " and r.status=1 " & " and concat(u.id_usuario,'-',u.id_sucursal) ='" & cmbUsuario.SelectedValue & "' " & "group by concat(u.id_usuario,'-',u.id_sucursal);")
                ' Because the query filters on a single user-branch key and groups by that key, it
                ' yields at most one row.
                If dt.Rows.Count <= 0 Then
                    Chart1.Titles.Add("NO HAY VENTAS DE " & cmbUsuario.Text & " DE " & fecha1.Value.Date & " " & ho1 & " AL " & fecha2.Value.Date & " " & ho2)
                Else
                    Chart1.Titles.Add("VENTAS DE " & cmbUsuario.Text & " DE " & fecha1.Value.Date & " " & ho1 & " AL " & fecha2.Value.Date & " " & ho2)
                End If


                Dim counV As Decimal = 0
                Dim counT As Decimal = 0
                Dim counP As Decimal = 0
                ' Same accumulation as the all-sellers branch, here over at most one row.
                For Each fila As DataRow In dt.Rows
                    DataGridView1.Rows.Add(fila.Item("nombre"), fila.Item("ticket"), fila.Item("venta"), fila.Item("promedio"))
                    counV += fila.Item("ticket")
                    counT += fila.Item("venta")
                Next
                DataGridView1.Rows.Add("TOTAL:", String.Format("{0:#,##0.00}", counV), String.Format("{0:$#,##0.00}", counT), String.Format("{0:$#,##0.00}", If(counV > 0, counT / counV, 0)))
            End If

            ' Titles(0) exists because exactly one title was added in whichever branch ran.
            Chart1.ChartAreas(0).AxisX.LabelStyle.Font = New Font("Arial", 12)
            Chart1.Titles(0).Font = New Font("Arial", 16, FontStyle.Bold)

            ' The points are cleared and valorX/valorY are set as members before the DataSource is
            ' assigned. As a result, each slice comes from a table row, labeled "name No. tickets"
            ' and sized by that seller's ticket count.
            Chart1.Series(0).Points.Clear()
            Chart1.Series(0).IsValueShownAsLabel = False
            Chart1.Series(0)("PieLabelStyle") = "Outside"
            Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Pie
            Chart1.ChartAreas(0).Area3DStyle.Enable3D = True
            Chart1.ChartAreas(0).Area3DStyle.Inclination = 10
            Chart1.Series(0).Color = Color.RoyalBlue
            Chart1.Palette = ChartColorPalette.SemiTransparent
            Chart1.Series(0).XValueMember = "valorX"
            Chart1.Series(0).YValueMembers = "valorY"
            ' The chart binds to the same table that fed the grid, so the slices and the grid rows
            ' match.
            Chart1.DataSource = dt

            With DataGridView1
                ' The totals row is always added on success, so the alternating colors apply
                ' whenever the queries succeed.
                If .RowCount > 0 Then
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With

        Catch ex As Exception
            ' Errors are logged and shown to the user. The grid may be left partly filled.
            cnx.Log(ex.Message, Me.Name, "grafico()")
            ShowMessage.ShowMsg(ex.Message, ShowMsgImage.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Runs before Shown, so the hour defaults are in place before limpiar and before any report.
    ''' </summary>
    Private Sub FormReporteGraficoVentasCallCenter_Load(sender As Object, e As EventArgs) Handles Me.Load

        'LOGO TEMPORAL
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")


        ' If several active images exist, the last one read is the logo. With none, imglogo keeps
        ' whatever it already held.
        For Each row As Object In dt.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        Me.PictureBox2.Image = imglogo

        'Formatos de Hora

        hora1.CustomFormat = "hh:mm tt"
        hora1.Format = DateTimePickerFormat.Custom
        ' Date.Parse of a time alone gives today's date at that time, but only the time matters
        ' because grafico reads the time part for the hour range.
        hora1.Value = Date.Parse("10:00 am")

        hora2.CustomFormat = "hh:mm tt"
        hora2.Format = DateTimePickerFormat.Custom
        hora2.Value = Date.Parse("07:00 pm")

    End Sub

    ''' <summary>
    ''' All four pickers hand their KeyPress to funciones.TAB, so key handling stays the same across
    ''' the date and hour fields.
    ''' </summary>
    Private Sub fecha1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles fecha1.KeyPress
        Call funciones.TAB(e)
    End Sub

    Private Sub fecha2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles fecha2.KeyPress
        Call funciones.TAB(e)
    End Sub

    Private Sub hora1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles hora1.KeyPress
        Call funciones.TAB(e)
    End Sub

    Private Sub hora2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles hora2.KeyPress
        Call funciones.TAB(e)
    End Sub

End Class
