' Prints the sales analysis straight to the printer without showing any message. CheckPorTicket
' chooses between an article-level report and a per-ticket report. Whenever the ticket mode, start
' date or end date changes, the form's tables and running totals are reset. Printing copies the
' shared rows from AnalisisTable or AnalisisTableTicket into a typed dataset and binds it to a
' Crystal report, together with the branch, the date and the sums accumulated elsewhere in the
' form. Clearing everything on each change keeps a later print from mixing rows or totals from
' another mode or date range.
Imports DevComponents.DotNetBar
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FormAnalisisDetalleVentaNuevo
    Inherits System.Windows.Forms.Form

#Region "VARIABLES"

#End Region

    ''' <summary>
    ''' Builds and prints whichever report matches the current CheckPorTicket state, reading rows
    ''' and sums that must already have been filled for that same mode.
    ''' </summary>
    Private Sub ImprimirTicketSinMensajes()
        Try
            ' Declared once outside the branches because each branch fills them from a different
            ' source.
            Dim Sucur As New ParameterDiscreteValue()
            Dim Fecha As New ParameterDiscreteValue()


            ' Unchecked means the article-level report, fed from AnalisisTable.
            If CheckPorTicket.Checked = False Then


                Dim DtsAnalisis As New DataSetAnalisisDetallesVenta
                Dim dr As DataRow

                For Each row As DataRow In AnalisisTable.Rows
                    dr = DtsAnalisis.Tables("ANALISIS").NewRow
                    dr.Item("CLAVE") = row.Item("CLAVE")
                    dr.Item("ARTICULO") = row.Item("ARTICULO")
                    dr.Item("FRECUENCIA") = row.Item("FRECUENCIA")
                    dr.Item("ventaTotal") = row.Item("ventaTotal")
                    dr.Item("Mostrador") = row.Item("Mostrador")
                    dr.Item("MOSTRADORTARJETA") = row.Item("MOSTRADORTARJETA")
                    dr.Item("Telefono") = row.Item("Telefono")
                    dr.Item("TELEFONOTARJETA") = row.Item("TELEFONOTARJETA")
                    dr.Item("Consumos") = row.Item("Consumos")
                    dr.Item("ConsumoTarjeta") = row.Item("ConsumosTarjeta")
                    dr.Item("TodoPagados") = row.Item("TodoPagados")
                    dr.Item("TodoPagadosSuc") = row.Item("TodoPagadosSUC")
                    dr.Item("TodoPagadosTarjeta") = row.Item("TodoPagadosTarjeta")
                    dr.Item("TodoPagadosTarjetaSUC") = row.Item("TodoPagadosTarjetaSUC")
                    dr.Item("Cortesia") = row.Item("Cortesia")
                    DtsAnalisis.Tables("ANALISIS").Rows.Add(dr)
                Next

                Dim CRAnalisisVenta As New CrystalReportAnalisisVenta()
                CRAnalisisVenta.Refresh()

                ' This branch takes branch and date from the form fields Sucursal and FechaA, not
                ' from the controls used in the ticket branch.
                Sucur.Value = Sucursal
                Fecha.Value = FechaA


                CRAnalisisVenta.SetDataSource(DtsAnalisis)
                CRAnalisisVenta.SetParameterValue("SUCURSAL", Sucur)
                CRAnalisisVenta.SetParameterValue("FECHA", Fecha)
                ' "$#,##,##0.00" groups digits with the current culture's separators and keeps two
                ' decimals. For example, 1234.5 becomes $1,234.50 under a culture that uses a
                ' comma and a period.
                CRAnalisisVenta.SetParameterValue("TOTALVENTATOTAL", Format(dVentaTotalSuma, "$#,##,##0.00"))
                CRAnalisisVenta.SetParameterValue("TOTALMOSTRADOR", Format(dMostradorSuma, "$#,##,##0.00"))
                CRAnalisisVenta.SetParameterValue("TOTALMOSTRADORTARJETA", Format(dMostradorTarjetaSuma, "$#,##,##0.00"))
                CRAnalisisVenta.SetParameterValue("TOTALTELEFONO", Format(dTelefonoSuma, "$#,##,##0.00"))
                CRAnalisisVenta.SetParameterValue("TOTALTELEFONOTARJETA", Format(dTelefonoTarjetaSuma, "$#,##,##0.00"))
                CRAnalisisVenta.SetParameterValue("TOTALCONSUMOS", Format(dConsumoSuma, "$#,##,##0.00"))
                CRAnalisisVenta.SetParameterValue("TOTALCONSUMOTARJETA", Format(dConsumoTarjetaSuma, "$#,##,##0.00"))
                CRAnalisisVenta.SetParameterValue("TOTALTODOPAGADO", Format(dTodoPagadoSuma, "$#,##,##0.00"))
                CRAnalisisVenta.SetParameterValue("TODOPAGADOSTARJETA", Format(dTodoPagadoTarjetaSuma, "$#,##,##0.00"))
                CRAnalisisVenta.SetParameterValue("TOTALCORTESIA", Format(dCortesiaSuma, "$#,##,##0.00"))

                ' Assigning the viewer's source does not open the viewer form here. It only leaves
                ' the report ready there.
                FormReporte.CrystalReportViewer1.ReportSource = CRAnalisisVenta

                ' Prints one uncollated copy; a start and end page of 0 means every page.
                CRAnalisisVenta.PrintToPrinter(1, False, 0, 0)
            Else

                ' Ticket mode uses a separate typed dataset whose table has one row per FOLIO
                ' instead of per article.
                Dim DtsAnalisisticket As New DataSetAnalisisDetallesVentaTicket
                Dim dr As DataRow

                For Each row As DataRow In AnalisisTableTicket.Rows
                    dr = DtsAnalisisticket.Tables("ANALISISTICKET").NewRow
                    dr.Item("FOLIO") = row.Item("FOLIO")
                    dr.Item("MOSTRADOR") = row.Item("MOSTRADOR")
                    dr.Item("MOSTRADORTARJETA") = row.Item("MOSTRADORTARJETA")
                    dr.Item("TELEFONO") = row.Item("TELEFONO")
                    dr.Item("TELEFONOTARJETA") = row.Item("TELEFONOTARJETA")
                    dr.Item("CONSUMO") = row.Item("CONSUMO")
                    dr.Item("CONSUMOTARJETA") = row.Item("CONSUMOTARJETA")
                    dr.Item("TODOPAGADO") = row.Item("TODOPAGADO")
                    dr.Item("TODOPAGADOTARJETA") = row.Item("TODOPAGADOTARJETA")
                    dr.Item("CORTESIA") = row.Item("CORTESIA")
                    DtsAnalisisticket.Tables("ANALISISTICKET").Rows.Add(dr)
                Next

                Dim CRAnalisisVentaTicket As New CrystalReportAnalisisVentaTicket()
                CRAnalisisVentaTicket.Refresh()
                ' Branch and date are read from the controls here, with the picker text converted
                ' by funciones.ConvertirFechaaMysql.
                Sucur.Value = ComboSucursal.Text
                Fecha.Value = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)

                CRAnalisisVentaTicket.SetDataSource(DtsAnalisisticket)
                CRAnalisisVentaTicket.SetParameterValue("SUCURSAL", Sucur)
                CRAnalisisVentaTicket.SetParameterValue("FECHA", Fecha)
                CRAnalisisVentaTicket.SetParameterValue("TOTALMOSTRADOR", Format(dMostradorSuma, "$#,##,##0.00"))
                CRAnalisisVentaTicket.SetParameterValue("TOTALMOSTRADORTARJETA", Format(dMostradorTarjetaSuma, "$#,##,##0.00"))
                CRAnalisisVentaTicket.SetParameterValue("TOTALTELEFONO", Format(dTelefonoSuma, "$#,##,##0.00"))
                CRAnalisisVentaTicket.SetParameterValue("TOTALTELEFONOTARJETA", Format(dTelefonoTarjetaSuma, "$#,##,##0.00"))
                CRAnalisisVentaTicket.SetParameterValue("TOTALCONSUMOS", Format(dConsumoSuma, "$#,##,##0.00"))
                CRAnalisisVentaTicket.SetParameterValue("TOTALCONSUMOTARJETA", Format(dConsumoTarjetaSuma, "$#,##,##0.00"))
                CRAnalisisVentaTicket.SetParameterValue("TOTALTODOPAGADO", Format(dTodoPagadoSuma, "$#,##,##0.00"))
                CRAnalisisVentaTicket.SetParameterValue("TOTALTODOPAGADOTARJETA", Format(dTodoPagadoTarjetaSuma, "$#,##,##0.00"))
                CRAnalisisVentaTicket.SetParameterValue("TOTALCORTESIA", Format(dCortesiaSuma, "$#,##,##0.00"))

                ' Adds the nine payment-type sums, leaving out dVentaTotalSuma. For example, 100
                ' counter plus 50 phone plus 25 courtesy, with the rest zero, gives 175. It is
                ' formatted without the dollar sign, unlike the other totals.
                Dim TOTALGENERAL As Decimal = dMostradorSuma + dMostradorTarjetaSuma + dTelefonoSuma + dTelefonoTarjetaSuma + dConsumoSuma + dConsumoTarjetaSuma + dTodoPagadoSuma + dTodoPagadoTarjetaSuma + dCortesiaSuma
                CRAnalisisVentaTicket.SetParameterValue("TOTALGENERAL", Format(TOTALGENERAL, "##,##0.00"))


                FormReporte.CrystalReportViewer1.ReportSource = CRAnalisisVentaTicket

                CRAnalisisVentaTicket.PrintToPrinter(1, False, 0, 0)
            End If


        Catch ex As MySqlException
            ' Both handlers only log through cnx.Log with the form and method name, so a failure
            ' prints nothing and tells the user nothing.
            cnx.Log(ex.Message, Me.Name, "ImprimirTicketSinMensajes")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ImprimirTicketSinMensajes")
        End Try
    End Sub

    ''' <summary>
    ''' Clears before reloading the branch list, because the rows and sums from the previous mode do
    ''' not fit the new one. The Boolean passed to CargarSucursal follows the checkbox state.
    ''' </summary>
    Private Sub CheckPorTicket_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPorTicket.CheckedChanged
        limpiar()
        If CheckPorTicket.Checked = True Then
            CargarSucursal(True)
        Else
            CargarSucursal(False)
        End If
    End Sub

    ''' <summary>
    ''' Closing the start-date picker discards results computed for the previous date.
    ''' </summary>
    Private Sub DateTimeFecha_CloseUp(sender As Object, e As EventArgs) Handles DateTimeFecha.CloseUp
        limpiar()
    End Sub

    ''' <summary>
    ''' Returns the form to an empty state: fresh tables, zeroed sums, empty grids and a blank cut
    ''' label.
    ''' </summary>
    Private Sub limpiar()
        ' Recreates both shared tables before the grids are bound to them below.
        CrearDataTableAnalisisTicket()
        CrearDataTableAnalisis()

        ' Assigning Nothing gives each sum its type's default value, which is zero for numeric
        ' types, so the next calculation starts from zero.
        dVentaTotalSuma = Nothing
        dVentaSuma = Nothing

        dMostradorSuma = Nothing
        dMostradorTarjetaSuma = Nothing

        dTelefonoSuma = Nothing
        dTelefonoTarjetaSuma = Nothing

        dConsumoSuma = Nothing
        dConsumoTarjetaSuma = Nothing

        dTodoPagadoSuma = Nothing
        dTodoPagadoTarjetaSuma = Nothing

        dCortesiaSuma = Nothing

        ' Rebinds each grid to the newly created table and clears its rows through the binding, so
        ' grid and table are both left empty.
        DataGridAnalisisVenta.DataSource = AnalisisTable
        Dim table As DataTable = DirectCast(DataGridAnalisisVenta.DataSource, DataTable)
        table.Rows.Clear()

        DataGridporTicket.DataSource = AnalisisTableTicket
        Dim tabl As DataTable = DirectCast(DataGridporTicket.DataSource, DataTable)
        tabl.Rows.Clear()


        ' Blanks the cut label so no stale text stays alongside the emptied results.
        lblCorte.Text = ""
    End Sub

    ''' <summary>
    ''' Closing the end-date picker resets for the same reason as the start-date picker.
    ''' </summary>
    Private Sub DateTimeFechaFin_CloseUp(sender As Object, e As EventArgs) Handles DateTimeFechaFin.CloseUp
        limpiar()
    End Sub
End Class
