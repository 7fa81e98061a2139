' Builds a per-branch sales report over a date range, optionally limited to one zone, splitting
' ticket counts and amounts between the counter sale type and the home-delivery sale type and
' closing with a totals row. Loading fills the logo and the zone combo. Showing the form or
' closing either date picker clears the grid. The Generate button or F1 runs llenarGrid, which
' validates the range, checks that sales exist, looks up both sale-type ids, runs one aggregate
' query and then sums the grid rows. Header clicks sort the rows numerically while keeping the
' totals row last.
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Public Class FormReporteVentaTicket
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private VentaTable As New DataTable("SucursalTable")
    ''' <summary>
    ''' Holds the totals row while the grid is sorted, so it can be added back at the bottom
    ''' afterwards.
    ''' </summary>
    Dim fila As DataGridViewRow
    Private SucursalTable As New DataTable("SUCURSALES")

    Private Sub FormReporteVentaTicket_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim dt_IMG As New DataTable
        ' Each active image row overwrites imglogo, so when several rows match, the last one
        ' returned becomes the logo.
        dt_IMG = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        For Each Valor In dt_IMG.Rows
            imglogo = funciones.Bytes_Imagen(Valor(0))
        Next
        PictureBox2.Image = imglogo

        ' The synthetic entry with id 0 stands for all branches; llenarGrid adds a zone filter
        ' only when SelectedValue is above 0.
        cnx.LlenarCombo("select 0 as id_zona, 'MOSTRAR TODAS LAS SUCURSALES' as descripcion union select id_zona,descripcion from zona where status=1;", cmbZona, "descripcion", "id_zona")

        With DataGridVentaPorTicket
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With
    End Sub

    Private Sub FormReporteVentaTicket_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Starts with an empty grid and the zone set to "all", so nothing shows until the report
        ' is generated.
        limpiar()
    End Sub



    ''' <summary>
    ''' Runs the validation, lookup, aggregate query and totals steps in that order; any failure is
    ''' logged with the form name, and memory is flushed on every exit path.
    ''' </summary>
    Private Sub llenarGrid()
        Dim Fecha_inicio As String = ""
        Dim Fecha_Fin As String = ""
        Dim idx_mostrador As Integer
        Dim idx_telefono As Integer
        Dim sql_AND_ZONA As String = ""
        Dim Dr As MySqlDataReader = Nothing

        Dim total_ticket_mostrador As Decimal = 0
        Dim total_importe_mostrador As Decimal = 0
        Dim total_ticket_telefono As Decimal = 0
        Dim total_importe_telefono As Decimal = 0
        Dim total_ticket_general As Decimal = 0
        Dim total_importe_general As Decimal = 0
        Dim media_mostrador As Decimal = 0
        Dim media_telefono As Decimal = 0
        Dim media_general As Decimal = 0




        Try

            ' Stops when the end date is earlier than the start date; equal dates are allowed and
            ' cover a single day.
            If Date.Compare(DateTimeFin.Value.Date, DateTimeInicio.Value.Date) < 0 Then
                ShowMessage.ShowMsg("La fecha final no puede ser mayor a la de inicio.", ShowMsgImage.Alert)
                DateTimeInicio.Focus()
                Exit Sub
            End If


            Fecha_inicio = funciones.ConvertirFechaaMysql(DateTimeInicio.Text)
            Fecha_Fin = funciones.ConvertirFechaaMysql(DateTimeFin.Text)
            ' A cheap LIMIT 1 existence check, so an empty period exits before the heavier
            ' aggregate query runs.
            If Not cnx.devolverRegistro(Me.Name, "select id_venta from venta where  date(fechaalta) between '" & Fecha_inicio & "' and '" & Fecha_Fin & "' and status=1 limit 1;") Then
                ShowMessage.ShowMsg("No hay registros de ventas en el periodo seleccionado.", ShowMsgImage.Alert)
                DateTimeInicio.Focus()
                Exit Sub
            End If

            ' These ids are inserted into every CASE in the query, so sales of any other type
            ' count in no column.
            idx_mostrador = cnx.DevolverCAMPO(Me.Name, "select id_tipoventa from tipoventa where mostrador=1 and status=1 limit 1")
            idx_telefono = cnx.DevolverCAMPO(Me.Name, "select id_tipoventa from tipoventa where domicilio=1 and status=1 limit 1")



            DataGridVentaPorTicket.Rows.Clear()
            ' With "all" (0) selected, sql_AND_ZONA stays empty and every active sales branch is
            ' included.
            If cmbZona.SelectedValue > 0 Then
                sql_AND_ZONA = " and s.id_zona = '" & cmbZona.SelectedValue & "' "
            End If

            ' Returns one row per active sales branch. Each average is amount over ticket count,
            ' truncated to 4 decimals. A zero count makes MySQL return NULL for the division,
            ' which IFNULL turns into 0. Each share is that type's amount over the combined
            ' amount. Example: 3 counter tickets totalling 300 and 1 delivery ticket of 100 give
            ' MEDIAMOSTRADOR 100.0000 and PARTICIPACION_MOSTRADOR 0.7500.
            Dr = cnx.consulta("select s.nombre as SUCURSAL, ifnull(sum(case when v.id_tipoventa=" & idx_mostrador & " then 1 else 0 end),0) as TICKETMOSTRADOR, ifnull(sum(case when v.id_tipoventa=" & idx_mostrador & " then ifnull(pagototal,0) else 0 end),0) as TOTALMOSTRADOR, ifnull(truncate(sum(case when v.id_tipoventa=" & idx_mostrador & " then ifnull(pagototal,0) else 0 end) /sum(case when v.id_tipoventa=" & idx_mostrador & " then 1 else 0 end),4),0) as MEDIAMOSTRADOR, ifnull(truncate(sum(case when v.id_tipoventa=" & idx_mostrador & " then ifnull(pagototal,0) else 0 end) / sum(case when v.id_tipoventa=" & idx_mostrador & " or v.id_tipoventa=" & idx_telefono & " then ifnull(v.pagototal,0) else 0 end),4),0)  as PARTICIPACION_MOSTRADOR, ifnull(sum(case when v.id_tipoventa=" & idx_telefono & " then 1 else 0 end),0) as TICKETTELEFONO, ifnull(sum(case when v.id_tipoventa=" & idx_telefono & " then ifnull(v.pagototal,0) else 0 end),0) as TOTALTELEFONO, ifnull(truncate(sum(case when v.id_tipoventa=" & idx_telefono & " then ifnull(v.pagototal,0) else 0 end)/ sum(case when v.id_tipoventa=" & idx_telefono & " then 1 else 0 end),4),0) as MEDIATELEFONO, ifnull(truncate(sum(case when v.id_tipoventa=" & idx_telefono & " then ifnull(v.pagototal,0) else 0 end) / sum(case when v.id_tipoventa=" & idx_mostrador & " or v.id_tipoventa=" & idx_telefono & " then ifnull(v.pagototal,0) else 0 end),4),0) as PARTICIPACION_TELEFONO, ifnull(sum(case when v.id_tipoventa=" & idx_mostrador & " or v.id_tipoventa=" & idx_telefono & " then 1 else 0 end),0) as TICKETGRAL, ifnull(sum(case when v.id_tipoventa=" & idx_mostrador & " or v.id_tipoventa=" & idx_telefono & " then ifnull(v.pagototal,0) else 0 end),0) as TOTALGRAL, ifnull(truncate(sum(case when v.id_tipoventa=" & idx_mostrador & " or v.id_tipoventa=" & idx_telefono & " then ifnull(v.pagototal,0) else 0 end) / sum(case when v.id_tipoventa=" & idx_mostrador & " or v.id_tipoventa=" & idx_telefono & " then 1 else 0 end),4),0)  as MEDIAGRAL  " &
                                 ",IFNULL(SUM(CASE WHEN v.id_tipoventa = " & idx_mostrador & " THEN IFNULL(v.parallevar, 0) ELSE 0 END),0) AS PARALLEVAR " &
                                 " ,IFNULL(SUM(CASE WHEN v.id_tipoventa = " & idx_mostrador & " AND v.parallevar = 0  /*AND v.id_sucursal = 30*/ THEN 1 ELSE 0 END),0) AS PARACOMER" &
                                 " from venta v inner join sucursal s on s.id_sucursal=v.id_sucursal" &
                                 " where date(v.fechaalta) between '" & Fecha_inicio & "' and '" & Fecha_Fin & "' and v.status=1 " &
                                     " and s.venta=1 and s.status=1 " & sql_AND_ZONA & "group by s.id_sucursal;")

            If Dr.HasRows Then
                While Dr.Read
                    ' Values go in SELECT column order, so the grid's columns must follow that
                    ' order. Amounts are stored as "$"-prefixed text, which SortCompare strips
                    ' again.
                    DataGridVentaPorTicket.Rows.Add(Dr.GetValue(0), Dr.GetValue(1), Format(Dr.GetValue(2), "$#,#0.00"), Format(Dr.GetValue(3), "$#,#0.00"), Dr.GetValue(4), Dr.GetValue(5), Format(Dr.GetValue(6), "$#,#0.00"), Format(Dr.GetValue(7), "$#,#0.00"), Dr.GetValue(8), Dr.GetValue(9), Format(Dr.GetValue(10), "$#,#0.00"), Format(Dr.GetValue(11), "$#,#0.00"), Dr.GetValue(12), Dr.GetValue(13))
                End While
            End If

            Dr.Close()


            cnx.Desconectar()

            ' Totals are rebuilt from the rows now in the grid, so they cover only the branches
            ' the zone filter kept. The cell names must match the grid's column names.
            For Each row In DataGridVentaPorTicket.Rows
                total_ticket_general += row.cells("TICKETGRAL").value
                total_importe_general += row.cells("TOTALGRAL").value

                total_ticket_mostrador += row.cells("TICKETMOSTRADOR").value
                total_importe_mostrador += row.cells("TOTALMOSTRADOR").value

                total_ticket_telefono += row.cells("TICKETTELEFONO").value
                total_importe_telefono += row.cells("TOTALTELEFONO").value

            Next


            ' An average is computed only when both the count and the amount are positive;
            ' otherwise it stays 0. Example: 10 tickets for 2500 give 250.
            If total_ticket_mostrador > 0 And total_importe_mostrador > 0 Then
                media_mostrador = total_importe_mostrador / total_ticket_mostrador
            End If

            If total_ticket_telefono > 0 And total_importe_telefono > 0 Then
                media_telefono = total_importe_telefono / total_ticket_telefono
            End If

            If total_ticket_general > 0 And total_importe_general > 0 Then
                media_general = total_importe_general / total_ticket_general
            End If

            Dim part_domicilio As Decimal = 0
            Dim part_mostrador As Decimal = 0

            ' Shares are fractions of the combined amount. Example: 600 by delivery out of 2400
            ' gives part_domicilio 0.25. With no sales amount, both shares stay 0.
            If total_importe_general > 0 Then
                part_domicilio = Format(total_importe_telefono / total_importe_general, "$#,#0.00")
                part_mostrador = Format(total_importe_mostrador / total_importe_general, "$#,#0.00")
            End If

            ' The first cell "TOTALES:" is the marker the header-click handler looks for. Only 12
            ' values are given, so the last two columns stay empty on this row.
            DataGridVentaPorTicket.Rows.Add("TOTALES:",
                                            Format(total_ticket_mostrador, "##,##0.00"),
                                            Format(total_importe_mostrador, "$#,##,##0.00"),
                                            Format(media_mostrador, "$#,##,##0.00"),
                                            part_mostrador,
                                            Format(total_ticket_telefono, "##,##0.00"),
                                            Format(total_importe_telefono, "$#,##,##0.00"),
                                            Format(media_telefono, "$#,##,##0.00"),
                                            part_domicilio,
                                            Format(total_ticket_general, "##,##0.00"),
                                            Format(total_importe_general, "$#,##,##0.00"),
                                            Format(media_general, "$#,##,####0.0000"))

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "llenarGrid")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenarGrid()")
        Finally
            cnx.FlushMemory()
        End Try
    End Sub


    ''' <summary>
    ''' Clears the results and resets the zone to "all". Changing a date therefore needs a fresh
    ''' Generate.
    ''' </summary>
    Private Sub limpiar()
        DataGridVentaPorTicket.Rows.Clear()
        cmbZona.SelectedValue = 0
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        ' The progress bar and the percentage label show export progress while the grid is written
        ' out.
        funciones.GuardarExcel(Me.ProgressBarAreas, Me.DataGridVentaPorTicket, Me.lblPorcentaje, "", True, True)
    End Sub

    Private Sub DateTimeInicio_CloseUp(sender As Object, e As EventArgs) Handles DateTimeInicio.CloseUp
        limpiar()

    End Sub

    Private Sub DateTimeFin_CloseUp(sender As Object, e As EventArgs) Handles DateTimeFin.CloseUp
        limpiar()

    End Sub

#Region "ORDENAR COLUMNAS"

    ''' <summary>
    ''' Clicks on column 0 (branch name) do nothing. Any other column is sorted with its totals row
    ''' lifted out first and appended again afterwards, so the totals never mix with the branch
    ''' rows.
    ''' </summary>
    Private Sub DataGridVentaPorTicket_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridVentaPorTicket.ColumnHeaderMouseClick
        Dim newColumn As DataGridViewColumn = DataGridVentaPorTicket.Columns(e.ColumnIndex)
        Dim oldColumn As DataGridViewColumn = DataGridVentaPorTicket.SortedColumn
        Dim direction As ListSortDirection

        If newColumn.Index = 0 Then
        Else

            'BORRAR FILA DE TOTALES PARA AGREGARLAS AL FINAL.
            fila = Nothing
            For Each row In DataGridVentaPorTicket.Rows
                ' A reference to the row is kept in fila before it is removed, so it can be
                ' re-added after sorting.
                If row.Cells(0).Value = "TOTALES:" Then
                    fila = DataGridVentaPorTicket.Rows(row.index)
                    DataGridVentaPorTicket.Rows.Remove(row)
                End If
            Next

            If Not oldColumn Is Nothing Then

                ' Clicking the column that is already ascending switches it to descending. Any
                ' other click sorts ascending and clears the previous column's arrow.
                If oldColumn Is newColumn AndAlso _
                DataGridVentaPorTicket.SortOrder = SortOrder.Ascending Then
                    direction = System.ComponentModel.ListSortDirection.Descending
                Else
                    direction = System.ComponentModel.ListSortDirection.Ascending
                    oldColumn.HeaderCell.SortGlyphDirection = SortOrder.None
                End If
            Else
                direction = System.ComponentModel.ListSortDirection.Ascending
            End If

            ' Sorting by column object raises SortCompare for each compared pair of rows.
            DataGridVentaPorTicket.Sort(newColumn, direction)
            If direction = System.ComponentModel.ListSortDirection.Ascending Then
                newColumn.HeaderCell.SortGlyphDirection = SortOrder.Ascending
            Else
                newColumn.HeaderCell.SortGlyphDirection = SortOrder.Descending
            End If


            'AGREGAR FILA DE TOTALES AL FINAL.
            If fila IsNot Nothing Then
                ' Re-adds the saved totals row, which lands after the sorted branch rows.
                DataGridVentaPorTicket.Rows.Add(fila)
            End If

        End If
    End Sub

    ''' <summary>
    ''' For numeric columns, "$" is stripped and the text parsed as Double under the current
    ''' culture, so the comparison is by value. Example: "$900.00" versus "$1,000.00" compares 900
    ''' with 1000 and gives -1, while a text comparison would put "$1,000.00" first. Column 0 keeps
    ''' the default text comparison because Handled stays False.
    ''' </summary>
    Private Sub DataGridVentaPorTicket_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles DataGridVentaPorTicket.SortCompare
        If e.Column.Index > 0 Then
            If Double.Parse(e.CellValue1.ToString.Replace("$", "")) > Double.Parse(e.CellValue2.ToString.Replace("$", "")) Then
                e.SortResult = 1
            ElseIf Double.Parse(e.CellValue1.ToString.Replace("$", "")) < Double.Parse(e.CellValue2.ToString.Replace("$", "")) Then
                e.SortResult = -1
            Else
                e.SortResult = 0
            End If

            e.Handled = True
        End If
    End Sub


#End Region


    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        ' Reached from the toolbar button or, through PerformClick, from F1.
        llenarGrid()

    End Sub


    Private Sub FormReporteVentaTicket_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form through the exit button. F1 generates the report only while that
        ' button is enabled and visible.
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()
            Case Keys.F1
                If TSGenerar.Enabled And TSGenerar.Visible Then
                    TSGenerar.PerformClick()
                End If

        End Select
    End Sub
End Class
