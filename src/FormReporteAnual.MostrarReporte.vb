' Builds yearly and single-month sales reports from a MySQL database and shows them in one of
' several grids on the form. The search button calls MostrarReporte, which reads the report radios
' and mode checkboxes, hides the grids it will not use, shows the target grid and calls the
' matching builder. Each builder reads the year from ComboAnio and, for month mode, the month from
' ComboMes. It splices these and any branch filter into SQL text, then fills its grid row by row
' from a reader or binds a returned table. The CheckedChanged handlers keep paired options
' mutually exclusive and enable, clear or reload controls for the chosen report type, so filters
' left from the previous report type are reset before the next search.
Imports WindowsApplication1.ClassConexion
Imports DevComponents.DotNetBar

Imports System.Data.DataTable
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports WindowsApplication1.ClassFunciones
Imports System

Partial Public Class FormReporteAnual
    Inherits System.Windows.Forms.Form

#Region "Reporte Colonias"

    ''' <summary>
    ''' Appends to DataColonia one row per active colonia with at least one sale of status 1 in the
    ''' chosen year: the name, twelve monthly counts and a total, ordered by total descending. Each
    ''' month is a correlated subquery counting relacionventacolonia rows joined to venta on both
    ''' id_venta and id_sucursal. Rows are added rather than replaced, so the caller must clear
    ''' DataColonia first, as MostrarReporte does.
    ''' </summary>
    Private Sub MostrarColonias()
        'Variables 
        Dim year As Integer = 0
        Dim data As MySqlDataReader
        ' Stays empty unless CheckSucursal is checked. When checked, the same branch clause is
        ' inserted into all twelve monthly subqueries, so every month is limited to one branch.
        Dim filterSucursal As String = ""

        ' The assignment of trimmed ComboAnio text to an Integer throws if the text is not
        ' numeric. The Catch then logs it and the grid stays empty.
        Try

            'verificamos que elija año 
            year = Trim(ComboAnio.Text)
            'verificamos que filtro 
            If CheckSucursal.Checked() Then
                ' SelectedValue comes from ComboSucursal, which CheckSucursal_CheckedChanged fills
                ' with active sales branches when the box is checked.
                filterSucursal = " and rvc.id_sucursal = " & ComboSucursal.SelectedValue & "  "
            Else
                filterSucursal = ""
            End If

            'Ejecutamos la consulta
            data = cnx.consulta("  SELECT * FROM (select C.NOMBRE,   @enero := (SELECT COUNT(*) FROM  relacionventacolonia rvc   inner join venta v on (v.id_venta = rvc.id_venta and v.id_sucursal=rvc.id_sucursal)  " & _
                                "WHERE RVC.ID_COLONIA = C.ID_COLONIA  and v.status=1  and year(rvc.fechaalta)='" & year & "' and month(rvc.fechaalta)= 1 " & filterSucursal & "  )  AS ENERO,  " & _
                                "@febrero :=  (SELECT COUNT(*) FROM  relacionventacolonia rvc   inner join venta v on (v.id_venta = rvc.id_venta and v.id_sucursal=rvc.id_sucursal)  " & _
                                "WHERE RVC.ID_COLONIA = C.ID_COLONIA   and v.status=1  and year(rvc.fechaalta)='" & year & "' and month(rvc.fechaalta)= 2 " & filterSucursal & " )  AS FEBRERO,  " & _
                                "@marzo := (SELECT COUNT(*) FROM  relacionventacolonia rvc   inner join venta v on (v.id_venta = rvc.id_venta and v.id_sucursal=rvc.id_sucursal)  " & _
                                "WHERE RVC.ID_COLONIA = C.ID_COLONIA   and v.status=1  and year(rvc.fechaalta)='" & year & "' and month(rvc.fechaalta)= 3 " & filterSucursal & " )  AS MARZO,   " & _
                                "@abril := (SELECT COUNT(*) FROM  relacionventacolonia rvc   inner join venta v on (v.id_venta = rvc.id_venta and v.id_sucursal=rvc.id_sucursal)  " & _
                                "WHERE RVC.ID_COLONIA = C.ID_COLONIA   and v.status=1  and year(rvc.fechaalta)='" & year & "' and month(rvc.fechaalta)= 4 " & filterSucursal & " )  AS ABRIL,   " & _
                                "@mayo := (SELECT COUNT(*) FROM  relacionventacolonia rvc   inner join venta v on (v.id_venta = rvc.id_venta and v.id_sucursal=rvc.id_sucursal)  " & _
                                "WHERE RVC.ID_COLONIA = C.ID_COLONIA   and v.status=1  and year(rvc.fechaalta)='" & year & "' and month(rvc.fechaalta)= 5 " & filterSucursal & " )  AS MAYO,  " & _
                                "@junio := (SELECT COUNT(*) FROM  relacionventacolonia rvc   inner join venta v on (v.id_venta = rvc.id_venta and v.id_sucursal=rvc.id_sucursal)  " & _
                                "WHERE RVC.ID_COLONIA = C.ID_COLONIA   and v.status=1  and year(rvc.fechaalta)='" & year & "' and month(rvc.fechaalta)= 6 " & filterSucursal & " )  AS JUNIO,  " & _
                                "@julio := (SELECT COUNT(*) FROM  relacionventacolonia rvc   inner join venta v on (v.id_venta = rvc.id_venta and v.id_sucursal=rvc.id_sucursal)  " & _
                                "WHERE RVC.ID_COLONIA = C.ID_COLONIA   and v.status=1  and year(rvc.fechaalta)='" & year & "' and month(rvc.fechaalta)= 7 " & filterSucursal & " )  AS JULIO,  " & _
                                "@agosto := (SELECT COUNT(*) FROM  relacionventacolonia rvc   inner join venta v on (v.id_venta = rvc.id_venta and v.id_sucursal=rvc.id_sucursal)   " & _
                                "WHERE RVC.ID_COLONIA = C.ID_COLONIA   and v.status=1  and year(rvc.fechaalta)='" & year & "' and month(rvc.fechaalta)= 8 " & filterSucursal & " )  AS AGOSTO , " & _
                                "@septiembre := (SELECT COUNT(*) FROM  relacionventacolonia rvc   inner join venta v on (v.id_venta = rvc.id_venta and v.id_sucursal=rvc.id_sucursal)  " & _
                                "WHERE RVC.ID_COLONIA = C.ID_COLONIA   and v.status=1  and year(rvc.fechaalta)='" & year & "' and month(rvc.fechaalta)= 9 " & filterSucursal & " )  AS SEPTIEMBRE,   " & _
                                "@octubre := (SELECT COUNT(*) FROM  relacionventacolonia rvc   inner join venta v on (v.id_venta = rvc.id_venta and v.id_sucursal=rvc.id_sucursal)  " & _
                                "WHERE RVC.ID_COLONIA = C.ID_COLONIA   and v.status=1  and year(rvc.fechaalta)='" & year & "' and month(rvc.fechaalta)= 10 " & filterSucursal & " )  AS OCTUBRE,   " & _
                                "@noviembre := (SELECT COUNT(*) FROM  relacionventacolonia rvc   inner join venta v on (v.id_venta = rvc.id_venta and v.id_sucursal=rvc.id_sucursal)  " & _
                                "WHERE RVC.ID_COLONIA = C.ID_COLONIA   and v.status=1  and year(rvc.fechaalta)='" & year & "' and month(rvc.fechaalta)= 11 " & filterSucursal & " )  AS NOVIEMBRE,  " & _
                                "@diciembre := (SELECT COUNT(*) FROM  relacionventacolonia rvc   inner join venta v on (v.id_venta = rvc.id_venta and v.id_sucursal=rvc.id_sucursal)  " & _
                                "WHERE RVC.ID_COLONIA = C.ID_COLONIA   and v.status=1  and year(rvc.fechaalta)='" & year & "' and month(rvc.fechaalta)= 12 " & filterSucursal & " )  AS DICIEMBRE,  " & _
                                "@enero + @febrero + @marzo + @abril + @mayo + @junio + @julio +  @agosto + @septiembre + @octubre + @noviembre + @diciembre as TOTAL  " & _
                                "from colonia c  where C.status=1) AS A  WHERE ENERO > 0 OR FEBRERO > 0 OR MARZO > 0 OR ABRIL > 0 OR MAYO > 0 OR JUNIO > 0 OR JULIO > 0 OR " & _
                                "AGOSTO > 0  OR SEPTIEMBRE > 0 OR OCTUBRE > 0 OR NOVIEMBRE > 0 OR DICIEMBRE > 0 ORDER BY TOTAL DESC ;")

            'Mostramos los datos en la tabla 
            If data.HasRows Then
                ' The query returns NOMBRE, ENERO through DICIEMBRE and TOTAL, which is 14 columns
                ' read as indexes 0 to 13. TOTAL adds the session variables @enero to @diciembre
                ' assigned earlier in the same select row. The outer WHERE drops colonias that are
                ' zero in every month. For example, 2 sales in March and 3 in July give TOTAL 5.
                While data.Read
                    ' Arguments follow the query's column order, so DataColonia needs at least 14
                    ' columns laid out as name, January to December, total.
                    DataColonia.Rows.Add(data.GetValue(0), data.GetValue(1), data.GetValue(2), data.GetValue(3), data.GetValue(4), data.GetValue(5), data.GetValue(6), _
                                  data.GetValue(7), data.GetValue(8), data.GetValue(9), data.GetValue(10), data.GetValue(11), data.GetValue(12), data.GetValue(13))
                End While
            End If
            ' The reader is closed before cnx.Desconectar so the connection is not released while
            ' the reader still holds it.
            data.Close()
            cnx.Desconectar()

        Catch ex As Exception
            ' Errors are only logged with the form name and method, never shown, so a failed query
            ' leaves the grid as it was after clearing.
            cnx.Log(ex.Message, Name, "MostrarColonias()")
        End Try

    End Sub
#End Region
#Region "Reporte Venta Por Mes"

    ''' <summary>
    ''' Builds a one-month report for the report type chosen by the radios and binds the result to
    ''' DataMes. mes is ComboMes.SelectedIndex + 1, so the combo items must run January to December
    ''' in order; index 2 gives mes 3. The combo text becomes the result column alias and the ORDER
    ''' BY target, so each month name must work as a bare SQL identifier.
    ''' </summary>
    Private Sub ReporteMes()
        'Variables 
        Dim mes As Integer = 0
        Dim mesSeleccionado As String = ""
        Dim year As Integer

        ' As in MostrarColonias, non-numeric year text throws on conversion and ends in the Catch.
        Try

            'Asignamos valores a las variables del filtro
            mes = ComboMes.SelectedIndex + 1
            mesSeleccionado = ComboMes.Text
            'validamos que se escriba el año 
            year = Trim(ComboAnio.Text)

            ' Stays empty when none of the three report radios is checked, and that empty text is
            ' then passed to cnx.DataTable.
            Dim query As String = ""
            Dim filterTicket As String = ""
            ' Alias for the money column in the ticket report, so the column header shows which
            ' sale type was summed.
            Dim TITULO_TOTAL As String = ""
            ' Shared by the colonia and product branches, each of which builds it with its own
            ' table prefixes.
            Dim filterSucursalColonia As String = ""

            'Colonia
            If RadioColonia.Checked Then
                'filter 
                If CheckSucursal.Checked Then
                    ' The colonia month filter compares both v.id_sucursal and
                    ' rvc.id_ventasucursal with the same selected branch value.
                    filterSucursalColonia = "and v.id_sucursal = " & ComboSucursal.SelectedValue & " and rvc.id_ventasucursal = " & ComboSucursal.SelectedValue & ""
                Else
                    filterSucursalColonia = " "
                End If

                ' Counts the same joined colonia sales as the yearly report, but for one month,
                ' then drops colonias with zero and sorts by that month's count descending.
                query = " SELECT * FROM (select C.NOMBRE,   @MES := (SELECT COUNT(*) FROM  relacionventacolonia rvc   inner join venta v on (v.id_venta = rvc.id_venta and v.id_sucursal=rvc.id_sucursal)  " & _
                        "WHERE RVC.ID_COLONIA = C.ID_COLONIA " & filterSucursalColonia & "  and v.status=1  and year(rvc.fechaalta)='" & year & "' and month(rvc.fechaalta)= " & mes & "  )  AS " & mesSeleccionado & "  from colonia c  " & _
                        "where C.status=1) AS A  WHERE " & mesSeleccionado & " > 0  ORDER BY " & mesSeleccionado & " DESC ;"

                'Sucursal
            ElseIf RadioVentaDes.Checked Then

                'Verificamos si se checo sucursal 
                If ckbSucursal2.Checked Then

                    'Si checaron sucursal
                    filterSucursalColonia = " and vd.id_sucursal = " & cmbSucursal2.SelectedValue & "  "

                Else
                    'Si no se consulta todo el reporte
                    filterSucursalColonia = " "
                End If
                ' One row per articulo except id_articulo 6: the month's summed
                ' ventadetalle.cantidad with status 1, truncated to a whole number. ifnull turns
                ' no sales into 0, and with no outer filter every product appears, even at zero.
                ' The branch filter here comes from ckbSucursal2 and cmbSucursal2, not
                ' CheckSucursal.
                query = " select * from (select a.nombre as NOMBRE, /*a.precioventa,*/  @MES := ifnull((select truncate(sum(vd.cantidad),0) from ventadetalle vd  where vd.id_articulo = a.id_articulo " & filterSucursalColonia & "And year(vd.fechaalta)='" & year & "'  " & _
                        "and month(vd.fechaalta)= " & mes & " and vd.status=1),0) as " & mesSeleccionado & "  from articulo a   where id_articulo <> 6 ) as A  order by " & mesSeleccionado & "  desc;"

                'Ticket Promedio
            ElseIf RadioTicketPromedio.Checked Then

                'filter
                'Verificamos que radio elegio 
                If CheckMostrador.Checked Then
                    'si eligio mostrador 
                    filterTicket = " and id_tipoventa=(select id_tipoventa from tipoventa where mostrador=1 and status=1) "
                    ' The subquery after = must yield one id_tipoventa, so exactly one active
                    ' tipoventa may have mostrador=1 for this filter to run.
                    TITULO_TOTAL = "TOTALMOSTRADOR"

                ElseIf CheckTelefono.Checked Then
                    'filters
                    filterTicket = " and id_tipoventa=(select id_tipoventa from tipoventa where domicilio=1 and status=1) "
                    TITULO_TOTAL = "TOTALTELEFONO"
                Else
                    ' With neither box checked, sales with id_tipoventa 1 or 2 are included and
                    ' the money column is named TOTAL.
                    filterTicket = " and (id_tipoventa= 1 or id_tipoventa=2) "
                    TITULO_TOTAL = "TOTAL"
                End If

                ' One row per active branch with venta=1: the month's ticket count, the summed
                ' pagototal and MEDIA as total divided by count, truncated to 4 decimals. For
                ' example, 8 tickets totalling 1000 give MEDIA 125.0000. With zero tickets MySQL
                ' returns NULL for the division, and ifnull turns it into 0.
                query = " select nombre as SUCURSAL , " & _
                        " @TotalTicketMostradorEnero :=  " & _
                        " (select count(id_venta) from venta  " & _
                        " where year(fechaalta)='" & year & "' and month(fechaalta)= " & mes & "   " & _
                        " and id_sucursal=s.id_sucursal and status=1 " & filterTicket & " ) as 'TICKET" & mesSeleccionado & "',  " & _
                        " @TotalMostradorEnero :=  " & _
                        " ifnull((select sum(ifnull(pagototal,0)) from venta " & _
                        " where year(fechaalta)='" & year & "' and month(fechaalta)= " & mes & "  " & _
                        " and id_sucursal=s.id_sucursal and status=1 " & filterTicket & " ),0) AS " & TITULO_TOTAL & ",  " & _
                        " @MediaMostradorEnero := truncate(ifnull(@TotalMostradorEnero / @TotalTicketMostradorEnero,0),4) as MEDIA  " & _
                        " from sucursal s where s.status=1 and s.venta=1;"

            End If

            ' Columns are generated from the result set, so their number depends on the report
            ' type: two for colonia and product, four for ticket.
            DataMes.DataSource = cnx.DataTable(query)

            'Ajuste de columnas
            DataMes.Columns(0).Width = 200
            ' Column 1 always holds a number (count, quantity or ticket count), hence the right
            ' alignment.
            DataMes.Columns(1).Width = 150
            DataMes.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Dim cantidad As Integer = DataMes.Columns.Count

            ' Only the ticket query returns more than two columns, and this guard keeps the
            ' colonia and product results from indexing columns 2 and 3.
            If cantidad > 2 Then
                DataMes.Columns(2).Width = 150
                DataMes.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                DataMes.Columns(3).Width = 150
                DataMes.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            End If

        Catch ex As Exception
            ' Logging here also covers failures from binding or from the column adjustments.
            cnx.Log(ex.Message, Name, "ReporteMes()")
        End Try

    End Sub
#End Region
#Region "Mostrar Reporte"

    ''' <summary>
    ''' The search button only delegates, so all choice of report happens in MostrarReporte.
    ''' </summary>
    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click

        MostrarReporte()

    End Sub

    ''' <summary>
    ''' Tests the branches in order and runs only the first match; CheckMes is tested first, so
    ''' month mode wins over every radio. Each branch sets visibility before calling its builder, so
    ''' the grid is shown even if the builder then fails and logs.
    ''' </summary>
    Private Sub MostrarReporte()
        Try
            ' Clears the bound month table and the product rows up front, so results from a
            ' previous search never remain behind a newly shown grid.
            DataMes.DataSource = Nothing
            DataVentaDesplazamiento.Rows.Clear()
            'colonia
            If CheckMes.Checked Then
                ' Month mode: whichever radio is selected, ReporteMes builds the report into
                ' DataMes.
                DataTicketPromedio.Visible = False
                DataColonia.Visible = False
                DataVentaDesplazamiento.Visible = False
                dtgSucursalAnual.Visible = False
                DataMes.Visible = True
                ReporteMes()

            ElseIf RadioVentaDes.Checked And CheckMes.Checked = False And ckbTodas.Checked = False Then
                ' Yearly product report without the all-branches option, run by
                ' VentaDesplazamiento into DataVentaDesplazamiento.
                DataTicketPromedio.Visible = False
                DataColonia.Visible = False
                DataMes.Visible = False
                dtgSucursalAnual.Visible = False
                DataVentaDesplazamiento.Visible = True
                VentaDesplazamiento()

            ElseIf RadioVentaDes.Checked And ckbTodas.Checked Then

                ' With ckbTodas checked, the report goes to dtgSucursalAnual through
                ' VentaDesXSucursal instead of DataVentaDesplazamiento.
                DataTicketPromedio.Visible = False
                DataColonia.Visible = False
                DataMes.Visible = False
                dtgSucursalAnual.Visible = False
                DataVentaDesplazamiento.Visible = False
                dtgSucursalAnual.Visible = True
                DataVentaDesplazamiento.Rows.Clear()
                VentaDesXSucursal()


            ElseIf RadioTicketPromedio.Checked And CheckMes.Checked = False Then

                ' Ticket report by year; the rows are cleared first because TicketPromedio fills
                ' DataTicketPromedio.
                DataColonia.Visible = False
                DataVentaDesplazamiento.Visible = False
                DataMes.Visible = False
                dtgSucursalAnual.Visible = False
                DataTicketPromedio.Visible = True
                DataTicketPromedio.Rows.Clear()
                TicketPromedio()

            ElseIf RadioColonia.Checked And CheckMes.Checked = False And checkPeriodo.Checked = False Then
                ' Yearly colonia report; clearing DataColonia is required because MostrarColonias
                ' only appends rows.
                dtgSucursalAnual.Visible = False
                DataVentaDesplazamiento.Visible = False
                DataTicketPromedio.Visible = False
                DataMes.Visible = False
                DataColonia.Visible = True
                DataColonia.Rows.Clear()
                MostrarColonias()

            ElseIf RadioVentaDes.Checked And ckbSucursal2.Checked And CheckMes.Checked = False Then
                DataVentaDesplazamiento.Visible = True
                DataTicketPromedio.Visible = False
                DataColonia.Visible = False
                DataMes.Visible = False
                dtgSucursalAnual.Visible = False
                DataVentaDesplazamiento.Rows.Clear()
                VentaDesplazamiento()
            ElseIf RadioColonia.Checked And checkPeriodo.Checked Then
                ' Colonia report over the date1 to date2 range, shown in DataMes by
                ' ReporteColoniaPeriodo; checkPeriodo_CheckedChanged enables those pickers.
                DataTicketPromedio.Visible = False
                DataColonia.Visible = False
                DataVentaDesplazamiento.Visible = False
                dtgSucursalAnual.Visible = False
                DataMes.Visible = True
                ReporteColoniaPeriodo()

            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "MostrarReporte()")
        End Try
    End Sub

#End Region

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Close()
    End Sub

    ''' <summary>
    ''' Chooses the grid to export with CheckMes first, then the report radio, in the same order
    ''' MostrarReporte tests them. An empty grid exports nothing.
    ''' </summary>
    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        'exportar a excel
        'Guardar datos en excel desde una datagrid
        If CheckMes.Checked Then
            If DataMes.Rows.Count > 0 Then
                funciones.GuardarExcel(ProgressBarAreas, DataMes, lblPorcentaje, "", True, True)
            End If
        ElseIf RadioVentaDes.Checked Then
            If DataVentaDesplazamiento.Rows.Count > 0 Then
                funciones.GuardarExcel(ProgressBarAreas, DataVentaDesplazamiento, lblPorcentaje, "", True, True)
            End If
        ElseIf RadioTicketPromedio.Checked Then
            If DataTicketPromedio.Rows.Count > 0 Then
                funciones.GuardarExcel(ProgressBarAreas, DataTicketPromedio, lblPorcentaje, "", True, True)
            End If
        ElseIf RadioColonia.Checked Then
            If DataColonia.Rows.Count > 0 Then
                funciones.GuardarExcel(ProgressBarAreas, DataColonia, lblPorcentaje, "", True, True)
            End If
        End If

    End Sub

#Region "Eventos Check"
    ''' <summary>
    ''' Together with CheckTelefono_CheckedChanged, this makes the two boxes mutually exclusive
    ''' while still allowing both to be off, which is the third case in ReporteMes.
    ''' </summary>
    Private Sub CheckMostrador_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckMostrador.CheckedChanged

        If CheckMostrador.Checked Then
            CheckTelefono.Checked = False
        End If

    End Sub
    Private Sub CheckTelefono_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckTelefono.CheckedChanged

        If CheckTelefono.Checked Then
            CheckMostrador.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Entering month mode selects the first month and turns off period mode, because
    ''' MostrarReporte would otherwise run ReporteMes ahead of the period report. Leaving it clears
    ''' the selection and disables the combo. DataMes is unbound in both cases.
    ''' </summary>
    Private Sub CheckMes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckMes.CheckedChanged

        If CheckMes.Checked Then
            ComboMes.SelectedIndex = 0
            ComboMes.Enabled = True
            DataMes.DataSource = Nothing

            ' The two handlers never loop: each one unchecks the other only while it is itself
            ' checked, and unchecking checkPeriodo just disables the date pickers.
            If checkPeriodo.Checked = True Then
                checkPeriodo.Checked = False
                date1.Enabled = False
                date2.Enabled = False
            End If
        Else

            ComboMes.SelectedIndex = -1
            ComboMes.Enabled = False
            DataMes.DataSource = Nothing
        End If


    End Sub

#End Region

    ''' <summary>
    ''' CheckedChanged also fires when this radio is deselected, so the resets above the If run on
    ''' both selection and deselection; only the If block checks which. It enables CheckSucursal,
    ''' the colonia branch filter, and disables the ticket type and product branch options.
    ''' </summary>
    Private Sub RadioColonia_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioColonia.CheckedChanged
        DataColonia.Visible = True
        DataTicketPromedio.Visible = False
        DataVentaDesplazamiento.Visible = False
        DataColonia.Rows.Clear()
        DataMes.DataSource = Nothing
        CheckSucursal.Checked = False
        CheckSucursal.Enabled = True
        cmbSucursal2.DataSource = Nothing
        CheckTelefono.Checked = False
        CheckMostrador.Checked = False
        CheckTelefono.Enabled = False
        CheckMostrador.Enabled = False
        ckbSucursal2.Enabled = False
        ckbSucursal2.Checked = False
        ckbTodas.Enabled = False
        ckbTodas.Checked = False
        If RadioColonia.Checked = True Then
            checkPeriodo.Visible = True
            checkPeriodo.Checked = False
            date1.Visible() = True
            date2.Visible = True

        End If

    End Sub
    ''' <summary>
    ''' Enables only the ticket type boxes and clears both branch combos, because the ticket report
    ''' groups by branch instead of filtering by one. The period controls are hidden, since only the
    ''' colonia report uses them.
    ''' </summary>
    Private Sub RadioTicketPromedio_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioTicketPromedio.CheckedChanged
        DataColonia.Visible = False
        DataTicketPromedio.Visible = True
        DataVentaDesplazamiento.Visible = False
        DataTicketPromedio.Rows.Clear()
        DataMes.DataSource = Nothing
        CheckSucursal.Checked = False
        CheckSucursal.Enabled = False
        ComboSucursal.DataSource = Nothing
        cmbSucursal2.DataSource = Nothing
        CheckTelefono.Checked = False
        CheckMostrador.Checked = False
        CheckTelefono.Enabled = True
        CheckMostrador.Enabled = True
        ckbSucursal2.Enabled = False
        ckbTodas.Enabled = False
        If RadioTicketPromedio.Checked = True Then
            checkPeriodo.Visible = False
            checkPeriodo.Checked = False
            date1.Visible() = False
            date2.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Enables the product branch options ckbSucursal2 and ckbTodas and disables the colonia filter
    ''' and ticket type boxes, so MostrarReporte sends the search down a product branch.
    ''' </summary>
    Private Sub RadioVentaDes_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioVentaDes.CheckedChanged
        DataColonia.Visible = False
        DataTicketPromedio.Visible = False
        DataVentaDesplazamiento.Visible = True
        DataVentaDesplazamiento.Rows.Clear()
        DataMes.DataSource = Nothing
        CheckSucursal.Checked = False
        CheckSucursal.Enabled = False
        ComboSucursal.DataSource = Nothing
        CheckTelefono.Checked = False
        CheckMostrador.Checked = False
        CheckTelefono.Enabled = False
        CheckMostrador.Enabled = False
        ckbSucursal2.Enabled = True
        ckbSucursal2.Checked = False
        ckbTodas.Enabled = True
        ckbTodas.Checked = False
        If RadioVentaDes.Checked = True Then
            checkPeriodo.Visible = False
            checkPeriodo.Checked = False
            date1.Visible() = False
            date2.Visible = False

        End If
    End Sub


#Region "Check Sucursal 2 Evento"

    ''' <summary>
    ''' Loads the active sales branches into ComboSucursal only while checked. The colonia queries
    ''' read its SelectedValue only when CheckSucursal is checked.
    ''' </summary>
    Private Sub CheckSucursal_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckSucursal.CheckedChanged

        If CheckSucursal.Checked Then
            cnx.LlenarCombo("select * from sucursal where status=1 and venta=1", ComboSucursal, "nombre", "id_sucursal")
        Else
            'Limpiamos el select
            ComboSucursal.DataSource = Nothing

        End If

    End Sub


    ''' <summary>
    ''' Choosing a single branch unchecks ckbTodas, so MostrarReporte does not route to the
    ''' all-branches report, then loads cmbSucursal2 for the product filter.
    ''' </summary>
    Private Sub ckbSucursal2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckbSucursal2.CheckedChanged
        If ckbSucursal2.Checked() Then
            ckbTodas.Checked = False
            cnx.LlenarCombo("select * from sucursal where status=1 and venta=1", cmbSucursal2, "nombre", "id_sucursal")

        Else
            'Limpiamos el select
            cmbSucursal2.DataSource = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Checking all branches unchecks ckbSucursal2, whose handler then clears cmbSucursal2.
    ''' </summary>
    Private Sub ckbTodas_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckbTodas.CheckedChanged
        If ckbTodas.Checked Then
            ckbSucursal2.Checked = False
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Period mode enables the date pickers and focuses date1. It also unchecks CheckMes, since
    ''' MostrarReporte tests month mode first and would otherwise never reach the period report.
    ''' </summary>
    Private Sub checkPeriodo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkPeriodo.CheckedChanged
        If checkPeriodo.Checked Then
            date1.Enabled = True
            date1.Focus()
            date2.Enabled = True

            If CheckMes.Checked Then
                CheckMes.Checked = False
            End If
        Else

            date1.Enabled = False
            date2.Enabled = False

        End If

    End Sub

End Class
