Partial Public Class FormAnalisisDetalleVentaNuevo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the per-article sales report for the date range held in the FechaA and FechaAFin
    ''' fields, then sends it to the printer. FechaReporte only changes the printed label, because
    ''' the query reads FechaA directly. The only caller shown is ImprimirTicket, which passes
    ''' FechaA, so the label and the query agree on the start date.
    ''' </summary>
    Private Sub ImprimirAnalisisArticulos(ByVal FechaReporte As String)
        Dim PARAMETRO1 As New CrystalDecisions.Shared.ParameterDiscreteValue()
        Dim Reporte1 As CrystalReportAnalisisDetalleArticulo
        ' The query counts only detail rows with status 1 whose fechaalta date lies within FechaA
        ' and FechaAFin, both ends included. Each branch sum is cut to a whole number by TRUNCATE,
        ' and ifnull turns "no sales" into 0. For example, sales of 3.5 at branch 2 and 2 at
        ' branch 5 give SUCLO 3, SUCVV 2 and TOTAL 5. The outer select wraps everything as
        ' Consulta because WHERE cannot refer to the TOTAL alias at the same level. That filter
        ' drops articles with no sales, and the rest come out sorted from most to least sold into
        ' the ARTICULOS table of DS1.
        Dim DS1 As New DataSetAnalisisDetalleArticulo

        ' Each per-branch subquery stores its count in a user variable so TOTAL can add them in
        ' the same row. This relies on MySQL evaluating the select list left to right. A branch id
        ' not listed here is left out of every column and of TOTAL.
        cnx.DataAdapter(" select * from (select a.nombre as NOMBRE, /*a.precioventa,*/  " _
                                + "@SUCLO :=ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd  " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 2  and date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) as SUCLO, " _
            + " @SUCCE := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd  " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 3  and " _
            + "date(vd.fechaalta)>='" + FechaA + "'and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) as SUCCE,  " _
            + "@SUCJU := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd   " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 4  and " _
            + "date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) as SUCJU, " _
            + " @SUCVV := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd   " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 5  and " _
            + "date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) as SUCVV,  " _
            + "@SUCCA := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd    " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 6  and " _
            + "date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) as SUCCA,  " _
            + "@SUCZD := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd  " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 7  and date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) as SUCZD,  " _
            + "@SUCSR := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd  " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 8  and " _
            + "date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) as SUCSR,  " _
            + "@SUCBI := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd  " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 9  and " _
            + "date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) as SUCBI,  " _
            + "@SUCVG := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd  " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 10  and " _
            + "date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) as SUCVG,  " _
            + "@SUCVU := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd  " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 11  and " _
            + "date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) as SUCVU, " _
             + "@SUCAL := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd  " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 12  and " _
            + "date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) as SUCAL,  " _
            + "@SUCPS := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd  " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 13  and " _
            + "date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) as SUCPS,  " _
            + "@SUCGP := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd  " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 14  and " _
            + "date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) as SUCGP, " _
            + " @SUCGA := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd  " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 15  and " _
            + "date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) " _
            + "as SUCGA, " _
             + " @SUCMO := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd  " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 18  and " _
            + "date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) " _
            + "as SUCMO, " _
             + " @SUCTMP := ifnull((select TRUNCATE(sum(vd.cantidad),0) from ventadetalle vd  " _
            + "where vd.id_articulo = a.id_articulo And vd.id_sucursal = 26  and " _
            + "date(vd.fechaalta)>='" + FechaA + "' and date(vd.fechaalta)<='" + FechaAFin + "' and vd.status=1),0) " _
            + "as SUCTMP, " _
            + " @TOTAL := TRUNCATE((@SUCLO + @SUCCE + @SUCJU + @SUCVV + @SUCCA + @SUCZD + @SUCSR + @SUCBI + @SUCVG + @SUCVU + @SUCAL + @SUCPS + @SUCGP  + @SUCGA +  @SUCMO + @SUCTMP),0) AS TOTAL from articulo a) as Consulta   where total > 0 order by total desc ;").Fill(DS1, "ARTICULOS")

        ' A fresh report object is built on each call, and it is closed and disposed at the end,
        ' so none is kept between prints.
        Reporte1 = New CrystalReportAnalisisDetalleArticulo
        ' The report shows the range as "start a end". FechaReporte supplies the start, and the
        ' end always comes from FechaAFin.
        PARAMETRO1.Value = FechaReporte + " a " + FechaAFin

        ' The data source is set before the FECHA parameter and before printing, so the report
        ' reads the ARTICULOS rows just filled.
        Reporte1.SetDataSource(DS1)
        Reporte1.SetParameterValue("FECHA", PARAMETRO1)
        FormReporte.CrystalReportViewer1.ReportSource = Reporte1
        ' Prints one uncollated copy straight to the default printer with no preview. A page range
        ' of 0 to 0 prints all pages.
        Reporte1.PrintToPrinter(1, False, 0, 0)
        ' Close and Dispose release the report's resources once printing returns. Reporte1 must
        ' not be used after this point.
        Reporte1.Close()
        Reporte1.Dispose()

    End Sub
    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        ' This is also reached from the Escape key through TSSalir.PerformClick in the KeyDown
        ' handler.
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(sender As System.Object, e As System.EventArgs) Handles TSExcel.Click

        ' Exports whichever grid matches the current mode. An empty grid is skipped without any
        ' message.
        If CheckPorTicket.Checked = True Then
            If DataGridporTicket.RowCount > 0 Then
                ' The progress bar and label of this form are handed to GuardarExcel along with
                ' the grid being exported.
                funciones.GuardarExcel(ProgressBarAreas, DataGridporTicket, lblPorcentaje, "", True, True)
            End If
        ElseIf DataGridAnalisisVenta.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridAnalisisVenta, lblPorcentaje, "", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Prints the report for the current mode without the article report, because ImprimirTicket is
    ''' called with its default of False.
    ''' </summary>
    Private Sub TSImprimir_Click(sender As System.Object, e As System.EventArgs) Handles TSImprimir.Click
        ' Disabling the button during the dialogs and printing stops a second click from starting
        ' another print run.
        TSImprimir.Enabled = False
        ImprimirTicket()
        ' ImprimirTicket catches and logs its own exceptions, so this line still runs after a
        ' failed print and the button is enabled again.
        TSImprimir.Enabled = True
    End Sub
    ''' <summary>
    ''' ImprimirTodo adds the per-article report. It only applies in the by-branch mode.
    ''' </summary>
    Private Sub ImprimirTicket(Optional ImprimirTodo As Boolean = False)
        ' In VB, a Dim that lists several names followed by As New creates a separate instance for
        ' each name. PARAMETRO1 and PARAMETRO2 are therefore two independent values.
        Dim PARAMETRO1, PARAMETRO2 As New CrystalDecisions.Shared.ParameterDiscreteValue()
        Try
            ' The CheckPorTicket box picks the source table and report. Unchecked uses
            ' AnalisisTable and the by-branch report, and checked uses AnalisisTableTicket and the
            ' ticket report.
            If CheckPorTicket.Checked = False Then
                ' Any answer other than Yes skips the whole branch, so nothing is printed and no
                ' message is shown.
                If ShowMessage.ShowMsg("Análisis de Ventas de la fecha " + FechaA + vbCrLf + "¿Desea continuar?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3) = Windows.Forms.DialogResult.Yes Then

                    Dim DS1 As New DataSetAnalisisDetallesVenta
                    Dim Reporte1 As CrystalReportAnalisisVentaNuevo

                    ' AnalisisTable exists only after a search by branch. Printing before one
                    ' raises an exception, which is logged below and shows no message.
                    For Each VENTASCORTE As DataRow In AnalisisTable.Rows
                        ' The totals row is skipped because the report gets its totals from the
                        ' parameters below. Copying that row too would count the totals twice.
                        If Trim(VENTASCORTE("SUCURSALDETALLE").ToString) <> "TOTALES:" Then
                            ' NewRow takes the typed ANALISIS schema, so every column name
                            ' assigned below must exist in that table or the assignment throws.
                            Dim REGISTRO1 As DataRow = DS1.Tables("ANALISIS").NewRow()
                            ' The branch label in SUCURSALDETALLE becomes the SUCURSAL column that
                            ' the report groups by.
                            REGISTRO1("SUCURSAL") = VENTASCORTE("SUCURSALDETALLE")
                            REGISTRO1("Cortesia") = VENTASCORTE("Cortesia")
                            REGISTRO1("ventaTotal") = VENTASCORTE("ventaTotal")
                            REGISTRO1("venta") = VENTASCORTE("venta")
                            REGISTRO1("Mostrador") = VENTASCORTE("Mostrador")
                            REGISTRO1("MOSTRADORTARJETA") = VENTASCORTE("MOSTRADORTARJETA")
                            REGISTRO1("Telefono") = VENTASCORTE("Telefono")
                            REGISTRO1("TELEFONOTARJETA") = VENTASCORTE("TELEFONOTARJETA")
                            REGISTRO1("Consumos") = VENTASCORTE("Consumos")
                            ' The source and target column names differ here (ConsumosTarjeta and
                            ' ConsumoTarjeta). Renaming either side breaks the copy.
                            REGISTRO1("ConsumoTarjeta") = VENTASCORTE("ConsumosTarjeta")
                            REGISTRO1("TodoPagados") = VENTASCORTE("TodoPagados")
                            REGISTRO1("TodoPagadosSuc") = VENTASCORTE("TodoPagadosSUC")
                            REGISTRO1("TodoPagadosTarjeta") = VENTASCORTE("TodoPagadosTarjeta")
                            REGISTRO1("TodoPagadosTarjetaSUC") = VENTASCORTE("TodoPagadosTarjetaSUC")

                            ' A row only appears in the report once it is added here. NewRow alone
                            ' does not put it in the table.
                            DS1.Tables("ANALISIS").Rows.Add(REGISTRO1)
                        End If
                    Next
                    ' Refresh runs on the new report before its data source and parameters are
                    ' set.
                    Reporte1 = New CrystalReportAnalisisVentaNuevo
                    Reporte1.Refresh()
                    ' The same Sucursal and FechaA fields shown in the confirmation dialog are
                    ' printed in the report header.
                    PARAMETRO1.Value = Sucursal
                    PARAMETRO2.Value = FechaA
                    Reporte1.SetDataSource(DS1)
                    Reporte1.SetParameterValue("SUCURSAL", PARAMETRO1)
                    Reporte1.SetParameterValue("FECHA", PARAMETRO2)
                    ' Format uses the current culture's separators. In en-US, 1234567.5 becomes
                    ' "$1,234,567.50".
                    Reporte1.SetParameterValue("TOTALVENTATOTAL", Format(dVentaTotalSuma, "$#,##,##0.00"))
                    ' The extra commas in the pattern do not change the grouping, because the
                    ' group sizes come from the culture. A negative sum gets its minus sign in
                    ' front, so -5 becomes "-$5.00".
                    Reporte1.SetParameterValue("TOTALMOSTRADOR", Format(dMostradorSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALMOSTRADORTARJETA", Format(dMostradorTarjetaSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALTELEFONO", Format(dTelefonoSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALTELEFONOTARJETA", Format(dTelefonoTarjetaSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALCONSUMOS", Format(dConsumoSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALCONSUMOTARJETA", Format(dConsumoTarjetaSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALTODOPAGADO", Format(dTodoPagadoSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TODOPAGADOSTARJETA", Format(dTodoPagadoTarjetaSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALCORTESIA", Format(dCortesiaSuma, "$#,##,##0.00"))
                    ' The totals come from the d...Suma fields of the form, not from the copied
                    ' rows. They must already hold the figures of the search that filled
                    ' AnalisisTable.
                    Reporte1.SetParameterValue("TOTALVENTA", Format(dVentaSuma, "$#,##,##0.00"))
                    ' Setting the viewer's source before ShowDialog is what lets the preview
                    ' window display this report.
                    FormReporte.CrystalReportViewer1.ReportSource = Reporte1
                    ' The preview is modal, so the article report prints only after the preview
                    ' window is closed.
                    FormReporte.ShowDialog()
                    ' This runs only after the preview window is closed, so the report stays
                    ' usable for the whole time it is on screen.
                    Reporte1.Close()
                    Reporte1.Dispose()
                    'PRINT REPORTE DE ARTICULOS
                    If ImprimirTodo = True Then
                        ' The article report reuses FechaA as its start label, and its end label
                        ' comes from FechaAFin inside ImprimirAnalisisArticulos.
                        ImprimirAnalisisArticulos(FechaA)
                    End If
                    ' This message appears once the dialogs return without an exception. Any
                    ' failure goes to the log instead, and the user sees no message.
                    ShowMessage.ShowMsg("Análisis Impreso Correctamente", ShowMsgImage.Info)


                End If
            Else
                'IMPRIMIR POR TICKET--------------
                If ShowMessage.ShowMsg("Análisis por Ticket de Sucursal " + Sucursal + " de la fecha " + FechaA + vbCrLf + "¿Desea continuar?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3) = Windows.Forms.DialogResult.Yes Then

                    ' The ticket path uses its own typed dataset and report, which have the
                    ' ANALISISTICKET table and their own parameter set.
                    Dim DS1 As New DataSetAnalisisDetallesVentaTicket
                    Dim Reporte1 As CrystalReportAnalisisVentaTicket

                    ' Unlike the by-branch loop, every row is copied here, because no totals row
                    ' is filtered out.
                    For Each VENTASCORTE As DataRow In AnalisisTableTicket.Rows
                        Dim REGISTRO1 As DataRow = DS1.Tables("ANALISISTICKET").NewRow()
                        ' FOLIO identifies each ticket line. The ticket rows have no branch
                        ' column, since the branch comes only through the SUCURSAL parameter.
                        REGISTRO1("FOLIO") = VENTASCORTE("FOLIO")

                        REGISTRO1("MOSTRADOR") = VENTASCORTE("MOSTRADOR")
                        REGISTRO1("MOSTRADORTARJETA") = VENTASCORTE("MOSTRADORTARJETA")
                        REGISTRO1("TELEFONO") = VENTASCORTE("TELEFONO")
                        REGISTRO1("TELEFONOTARJETA") = VENTASCORTE("TELEFONOTARJETA")
                        REGISTRO1("CONSUMO") = VENTASCORTE("CONSUMO")
                        REGISTRO1("CONSUMOTARJETA") = VENTASCORTE("CONSUMOTARJETA")
                        REGISTRO1("TODOPAGADO") = VENTASCORTE("TODOPAGADO")
                        REGISTRO1("TODOPAGADOTARJETA") = VENTASCORTE("TODOPAGADOTARJETA")
                        REGISTRO1("CORTESIA") = VENTASCORTE("CORTESIA")

                        ' Rows are added in the order of AnalisisTableTicket, so the printed order
                        ' follows that table.
                        DS1.Tables("ANALISISTICKET").Rows.Add(REGISTRO1)

                    Next
                    ' The Refresh, data source and parameter steps follow the same order as the
                    ' by-branch report.
                    Reporte1 = New CrystalReportAnalisisVentaTicket
                    Reporte1.Refresh()
                    ' The ticket report, like the branch report, uses the Sucursal and FechaA
                    ' fields.
                    PARAMETRO1.Value = Sucursal
                    PARAMETRO2.Value = FechaA
                    Reporte1.SetDataSource(DS1)
                    Reporte1.SetParameterValue("SUCURSAL", PARAMETRO1)
                    Reporte1.SetParameterValue("FECHA", PARAMETRO2)
                    ' The ticket report takes no TOTALVENTATOTAL or TOTALVENTA parameters. It gets
                    ' the nine channel totals plus TOTALGENERAL instead.
                    Reporte1.SetParameterValue("TOTALMOSTRADOR", Format(dMostradorSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALMOSTRADORTARJETA", Format(dMostradorTarjetaSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALTELEFONO", Format(dTelefonoSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALTELEFONOTARJETA", Format(dTelefonoTarjetaSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALCONSUMOS", Format(dConsumoSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALCONSUMOTARJETA", Format(dConsumoTarjetaSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALTODOPAGADO", Format(dTodoPagadoSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALTODOPAGADOTARJETA", Format(dTodoPagadoTarjetaSuma, "$#,##,##0.00"))
                    Reporte1.SetParameterValue("TOTALCORTESIA", Format(dCortesiaSuma, "$#,##,##0.00"))
                    ' The grand total is the sum of all nine channel totals. For example, 100 + 50
                    ' + 0 + 0 + 25 + 0 + 0 + 0 + 10 gives "185.00". Unlike the other totals, it
                    ' has no currency sign.
                    Reporte1.SetParameterValue("TOTALGENERAL", Format(dMostradorSuma + dMostradorTarjetaSuma + dTelefonoSuma + dTelefonoTarjetaSuma + dConsumoSuma + dConsumoTarjetaSuma + dTodoPagadoSuma + dTodoPagadoTarjetaSuma + dCortesiaSuma, "##,##0.00"))
                    ' The viewer gets this report as its source, but on this path FormReporte is
                    ' not shown.
                    FormReporte.CrystalReportViewer1.ReportSource = Reporte1
                    ' In ticket mode the report goes straight to the printer, with no preview.
                    Reporte1.PrintToPrinter(1, False, 0, 0)
                    ' Closing and disposing right after PrintToPrinter returns frees the report
                    ' before the success message appears.
                    Reporte1.Close()
                    Reporte1.Dispose()
                    ' The success message shows only when no exception came up during the copy or
                    ' the printing.
                    ShowMessage.ShowMsg("Análisis Impreso Correctamente", ShowMsgImage.Info)
                End If
            End If

        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' MySqlException is listed before the general Exception so that its handler can run at
            ' all. Both handlers write the message to the same log under the method name.
            cnx.Log(ex.Message, Me.Name, "ImprimirTicket")
        Catch ex As Exception
            ' Any other failure, such as a missing column or AnalisisTable still being Nothing,
            ' ends up here without any message to the user.
            cnx.Log(ex.Message, Me.Name, "ImprimirTicket")
        End Try
    End Sub
    ''' <summary>
    ''' The search runs the analysis that fills the tables and sums later used by the print
    ''' handlers.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscar.Click
        Try


            ' Runs before either analysis, so every search starts from limpiar.
            limpiar()
            If CheckPorTicket.Checked = False Then

                ' The by-branch analysis is chosen when CheckPorTicket is unchecked, which matches
                ' the mode test in ImprimirTicket.
                IniciarAnalisis()
            Else
                IniciarAnalisisporTicket()
            End If
        Catch ex As Exception
            ' Failures are only logged, so a failed search shows no error to the user.
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        Finally
            ' Runs after every search, including one that failed.
            cnx.FlushMemory()
        End Try
    End Sub


    ''' <summary>
    ''' Keyboard shortcuts for the form, handled in its KeyDown event.
    ''' </summary>
    Private Sub FormAnalisisDetalleVentaNuevo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                ' F12 prints both the branch report and the article report, and Escape closes the
                ' form.
                TSImprimirTodo_Click(sender, e)
            Case Keys.Escape
                ' PerformClick runs TSSalir_Click, the same way a click on the toolbar item does.
                TSSalir.PerformClick()
        End Select
    End Sub

    Private Sub TSImprimirTodo_Click(sender As System.Object, e As System.EventArgs) Handles TSImprimirTodo.Click
        ' Passing True adds the article report. In by-branch mode it prints after the preview
        ' closes and before the success message.
        ImprimirTicket(True)
    End Sub

End Class
