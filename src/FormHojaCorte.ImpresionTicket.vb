' Prints virtual cut-sheet tickets from a Crystal Reports template, either for the branch chosen
' in cmbSucursal or, when none is chosen, for every branch returned by a query on the sucursal
' table. Each ticket's text objects are filled from one MySQL data reader row (columns 0 to 13)
' and from the first row of the form-level DataTable dtTotales, then the ticket is sent to the
' default printer and released. The single-branch path uses dtTotales and dtDatosAnteriores as
' they stand, while the all-branches path reloads both for each branch before calling
' ConsultarTodasSucursales. The reader is closed and cnx.Desconectar is called after each query,
' and any exception is logged through cnx.Log rather than rethrown.
Partial Public Class FormHojaCorte
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds and prints one ticket per reader row, so a query returning several rows for a branch
    ''' and date prints several tickets.
    ''' </summary>
    Private Sub ImprimirTicket()
        Try
            Dim nombreImpresora As String = ""
            ' cont counts branches that printed at least one ticket, and noImpresos collects the
            ' names of branches with no data. Both are used only when all branches are printed.
            Dim cont As Integer = 0
            Dim noImpresos As String = ""

            ' A selected value above zero means one specific branch. Any other value, such as zero
            ' for an "all" entry, takes the multi-branch path in the Else branch.
            If cmbSucursal.SelectedValue > 0 Then
                ' Nothing is queried or printed unless the user answers Yes. Any other answer
                ' leaves the method without touching the database.
                If ShowMessage.ShowMsg("Hoja de Corte Virtual de la fecha " & dtpFecha.Value.ToString("dd-MM-yyyy") & vbCrLf & "¿Desea continuar?", , ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3) = Windows.Forms.DialogResult.Yes Then
                    ' Consultar is expected to return a reader whose columns follow the order used
                    ' below: 0 to 9 are amounts, 10 to 12 are names, and 13 is free text.
                    Dim dr As MySql.Data.MySqlClient.MySqlDataReader = Consultar()

                    ' A null reader and an empty reader are handled the same way, with the no-data
                    ' alert below.
                    If dr IsNot Nothing AndAlso dr.HasRows Then
                        While dr.Read
                            ' A new report instance is created for every row, so values from one
                            ' ticket cannot carry over into the next.
                            Dim ticket As New CRTicketHojaCorteVirtual
                            ticket.Refresh()
                            ' Each ReportObjects name must match a text object in the
                            ' CRTicketHojaCorteVirtual layout. The CType to TextObject is needed
                            ' because only text objects expose a settable Text property.
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtSucursal"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = cmbSucursal.Text
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtFecha"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = dtpFecha.Value.ToLongDateString.ToUpper

                            ' Values are assigned late-bound from GetValue. A DBNull in columns 10
                            ' to 12 will therefore fail the string conversion and end up in the
                            ' Catch block.
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtCoordinador"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = dr.GetValue(10)
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtCajero"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = dr.GetValue(11)
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtUsuarioModifico"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = dr.GetValue(12)

                            ' The pattern "$###,##0.00" adds thousands separators and always shows
                            ' two decimals, so 1234.5 prints as "$1,234.50" and 0 prints as
                            ' "$0.00".
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtRetiroEfectivoMostrador"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(0), "$###,##0.00")
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtRecoleccionFinalMostrador"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(1), "$###,##0.00")
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtGasto1"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(2), "$###,##0.00")
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtGasto2"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(3), "$###,##0.00")
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtGasto3"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(4), "$###,##0.00")
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtTotalGastos"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(5), "$###,##0.00")
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtTotalRecoleccionMostrador"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(6), "$###,##0.00")

                            CType(ticket.ReportDefinition.ReportObjects.Item("txtRetiroEfectivoTelemarketing"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(7), "$###,##0.00")
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtRecoleccionFinalTelemarketing"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(8), "$###,##0.00")
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtTotalCorteTelemarketing"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(9), "$###,##0.00")
                            Dim dr_det As DataRow = dtDatosAnteriores.Rows.Item(0)

                            ' Without a totals row, the surplus/shortage, card total and global
                            ' total fields keep whatever the report template defines for them.
                            If dtTotales.Rows.Count > 0 Then

                                ' Null totals are replaced in the shared dtTotales table itself,
                                ' not in a copy. The later numeric comparisons rely on this,
                                ' because the string "0.00" converts to 0 and never satisfies ">
                                ' 0".
                                If dtTotales.Rows.Item(0).Item(0) Is DBNull.Value Then
                                    dtTotales.Rows.Item(0).Item(0) = "0.00"
                                End If

                                If dtTotales.Rows.Item(0).Item(1) Is DBNull.Value Then
                                    dtTotales.Rows.Item(0).Item(1) = "0.00"
                                End If

                                ' Item 0 takes priority: a positive value is shown as SOBRANTE
                                ' (surplus), for example 150.5 gives "SOBRANTE:" and "150.50".
                                ' Item 1 is checked only when item 0 is not positive, so 0 and 20
                                ' give "FALTANTE:" and "20.00".
                                If dtTotales.Rows.Item(0).Item(0) > 0 Then
                                    CType(ticket.ReportDefinition.ReportObjects.Item("lblFaltanteSobrante"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "SOBRANTE:"
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtFaltanteSobrante"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dtTotales.Rows.Item(0).Item(0), "###,##0.00")
                                ElseIf dtTotales.Rows.Item(0).Item(1) > 0 Then
                                    CType(ticket.ReportDefinition.ReportObjects.Item("lblFaltanteSobrante"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "FALTANTE:"
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtFaltanteSobrante"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dtTotales.Rows.Item(0).Item(1), "###,##0.00")
                                Else
                                    ' Reached when neither value is positive, for example both
                                    ' null and replaced by "0.00" above. A combined label is then
                                    ' shown with a zero amount.
                                    CType(ticket.ReportDefinition.ReportObjects.Item("lblFaltanteSobrante"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "SOBRANTE Y FALTANTE:"
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtFaltanteSobrante"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "0.00"
                                End If

                                ' The card total has no currency sign, unlike the reader amounts
                                ' above, because it uses "###,##0.00".
                                If dtTotales.Rows.Item(0).Item(2) Is DBNull.Value Then
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtTotalTarjeta"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "0.00"
                                Else
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtTotalTarjeta"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dtTotales.Rows.Item(0).Item(2), "###,##0.00")
                                End If

                                ' The global total adds reader columns 6 and 9 (counter and
                                ' telemarketing collection totals). When item 3 is present it is
                                ' added as well, so 100 + 500 + 250 prints as "850.00". When item
                                ' 3 is null, only 500 + 250 is used, giving "750.00".
                                If dtTotales.Rows.Item(0).Item(3) Is DBNull.Value Then
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtTotalGlobal"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(6) + dr.GetValue(9), "###,##0.00")
                                Else
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtTotalGlobal"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dtTotales.Rows.Item(0).Item(3) + dr.GetValue(6) + dr.GetValue(9), "###,##0.00")
                                End If

                            End If


                            dr_det = Nothing

                            ' Column 13 is trimmed so that whitespace-only detail text counts as
                            ' empty in the visibility check below.
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtDetalle"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = (dr.GetValue(13)).ToString.Trim
                            ' Prints the application's current user, not a value from the queried
                            ' row.
                            CType(ticket.ReportDefinition.ReportObjects.Item("txtUsuario"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ModuloVariablesGlobales.Usuario

                            ' Section2 is made visible only when column 12 (txtUsuarioModifico) is
                            ' non-empty. Otherwise it keeps whatever suppression the template
                            ' defines.
                            If dr.GetValue(12) <> "" Then
                                ticket.Section2.SectionFormat.EnableSuppress = False
                            End If

                            ' The detail field is un-suppressed only when it has text, so an empty
                            ' detail takes no space on the ticket.
                            If (dr.GetValue(13)).ToString.Trim <> "" Then
                                CType(ticket.ReportDefinition.ReportObjects.Item("txtDetalle"), CrystalDecisions.CrystalReports.Engine.TextObject).ObjectFormat.EnableSuppress = False
                            End If
                            ' The viewer's source is overwritten on each row, so after the loop it
                            ' points to the last ticket, which is disposed just below.
                            FormReporte.CrystalReportViewer1.ReportSource = ticket
                            Dim pdImpresion As New System.Drawing.Printing.PrintDocument
                            ' A fresh PrintDocument reports the system default printer, which
                            ' becomes the ticket's target.
                            nombreImpresora = pdImpresion.PrinterSettings.PrinterName
                            ' When no default printer name is available, printing is skipped
                            ' silently, but the success message below is still shown.
                            If Trim(nombreImpresora).Length > 0 Then
                                ticket.PrintOptions.PrinterName = nombreImpresora
                                ' Prints one copy, uncollated. Page arguments 0 and 0 mean all
                                ' pages.
                                ticket.PrintToPrinter(1, False, 0, 0)
                            End If
                            ' The ticket is released after every row so that report engine
                            ' resources do not pile up across a multi-row or multi-branch run.
                            ticket.Refresh()
                            ticket.Dispose()
                            ticket.Close()
                            ' Shown once per printed row, so two rows produce two confirmation
                            ' messages.
                            ShowMessage.ShowMsg("Hoja de Corte Virtual Impresa Correctamente", ShowMsgImage.Info)
                        End While
                    Else
                        ShowMessage.ShowMsg("No existe información para la sucursal y fecha seleccionada.", ShowMsgImage.Alert)
                    End If

                    ' The reader is closed before disconnecting. This also covers the case where
                    ' it was opened but had no rows.
                    If dr IsNot Nothing Then dr.Close()
                    cnx.Desconectar()
                End If
            Else
                ' Uses the same confirmation as the single-branch path before doing any work.
                If ShowMessage.ShowMsg("Hoja de Corte Virtual de la fecha " & dtpFecha.Value.ToString("dd-MM-yyyy") & vbCrLf & "¿Desea continuar?", , ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3) = Windows.Forms.DialogResult.Yes Then

                    Dim sql As String = ""
                    ' The form is published to ModuloVariablesGlobales.formulario and disabled
                    ' before the background worker starts, so the user cannot start a second run
                    ' while branches are processed.
                    ModuloVariablesGlobales.formulario = Me
                    Me.Enabled = False
                    ' Starts FormPrincipal's bgwEspera worker. Every exit from this path,
                    ' including the Catch block, calls funciones.quitarSplashEspera to end the
                    ' wait display.
                    FormPrincipal.bgwEspera.RunWorkerAsync()

                    ' Lists branches with venta = 1 and status = 1, excluding id 26, in ascending
                    ' id order. Tickets and the no-data list follow this order.
                    sql = "SELECT id_sucursal, nombre FROM sucursal WHERE venta = 1 AND status = 1 AND id_sucursal <> 26 ORDER BY id_sucursal;"
                    Dim dtDetalle As DataTable = cnx.DataTable(sql)

                    If dtDetalle.Rows.Count > 0 Then
                        ' drDet(0) is the branch id and drDet(1) its name, matching the SELECT
                        ' column order.
                        For Each drDet In dtDetalle.Rows

                            ' Reloads the first matching hojacortevirtual row for this branch and
                            ' date into the form-level dtDatosAnteriores. The branch id and date
                            ' are concatenated into the SQL text.
                            dtDatosAnteriores = cnx.DataTable("SELECT retiroefectivomostrador," & vbCrLf & _
                                                            "recoleccionfinalmostrador," & vbCrLf & _
                                                            "gasto1," & vbCrLf & _
                                                            "gasto2," & vbCrLf & _
                                                            "gasto3," & vbCrLf & _
                                                            "totalgastos," & vbCrLf & _
                                                            "totalrecoleccionmostrador," & vbCrLf & _
                                                            "retiroefectivotelemarketing," & vbCrLf & _
                                                            "recoleccionfinaltelemarketing," & vbCrLf & _
                                                            "totalcortetelemarketing," & vbCrLf & _
                                                            "id_hojacortevirtual" & vbCrLf & _
                                                            "FROM hojacortevirtual" & vbCrLf & _
                                                            "WHERE id_sucursal = " & drDet(0) & "" & vbCrLf & _
                                                            "AND DATE(fechaalta) = '" & funciones.ConvertirFechaaMysql(funciones.ConvertirFechaaMysql(dtpFecha.Value.ToString)) & "'" & vbCrLf & _
                                                            "limit 1;")


                            ' Reloads dtTotales from the stored procedure for this date and
                            ' branch, replacing the previous branch's totals. The NULL-to-"0.00"
                            ' substitutions below therefore affect only the current branch's
                            ' table.
                            dtTotales = cnx.DataTable("CALL HojaCorteVirtualTotales('" & funciones.ConvertirFechaaMysql(funciones.ConvertirFechaaMysql(dtpFecha.Value.ToString)) & "'," & drDet(0) & ");")


                            ' Each branch gets its own reader, closed before moving on to the next
                            ' branch.
                            Dim dr As MySql.Data.MySqlClient.MySqlDataReader = ConsultarTodasSucursales(drDet(0))

                            ' The ticket-building steps that follow mirror the single-branch path,
                            ' except the branch name comes from drDet(1) instead of the combo box,
                            ' and no message is shown per ticket.
                            If dr IsNot Nothing AndAlso dr.HasRows Then
                                While dr.Read
                                    Dim ticket As New CRTicketHojaCorteVirtual
                                    ticket.Refresh()
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtSucursal"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = drDet(1)
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtFecha"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = dtpFecha.Value.ToLongDateString.ToUpper

                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtCoordinador"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = dr.GetValue(10)
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtCajero"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = dr.GetValue(11)
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtUsuarioModifico"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = dr.GetValue(12)

                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtRetiroEfectivoMostrador"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(0), "$###,##0.00")
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtRecoleccionFinalMostrador"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(1), "$###,##0.00")
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtGasto1"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(2), "$###,##0.00")
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtGasto2"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(3), "$###,##0.00")
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtGasto3"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(4), "$###,##0.00")
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtTotalGastos"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(5), "$###,##0.00")
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtTotalRecoleccionMostrador"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(6), "$###,##0.00")

                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtRetiroEfectivoTelemarketing"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(7), "$###,##0.00")
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtRecoleccionFinalTelemarketing"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(8), "$###,##0.00")
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtTotalCorteTelemarketing"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(9), "$###,##0.00")
                                    ' Rows.Item(0) requires dtDatosAnteriores to hold at least one
                                    ' row for this branch. An empty table raises an exception that
                                    ' ends the whole loop in the Catch block.
                                    Dim dr_det As DataRow = dtDatosAnteriores.Rows.Item(0)

                                    ' Same surplus/shortage, card total and global total rules as
                                    ' in the single-branch path, applied to this branch's freshly
                                    ' loaded dtTotales.
                                    If dtTotales.Rows.Count > 0 Then

                                        If dtTotales.Rows.Item(0).Item(0) Is DBNull.Value Then
                                            dtTotales.Rows.Item(0).Item(0) = "0.00"
                                        End If

                                        If dtTotales.Rows.Item(0).Item(1) Is DBNull.Value Then
                                            dtTotales.Rows.Item(0).Item(1) = "0.00"
                                        End If

                                        If dtTotales.Rows.Item(0).Item(0) > 0 Then
                                            CType(ticket.ReportDefinition.ReportObjects.Item("lblFaltanteSobrante"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "SOBRANTE:"
                                            CType(ticket.ReportDefinition.ReportObjects.Item("txtFaltanteSobrante"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dtTotales.Rows.Item(0).Item(0), "###,##0.00")
                                        ElseIf dtTotales.Rows.Item(0).Item(1) > 0 Then
                                            CType(ticket.ReportDefinition.ReportObjects.Item("lblFaltanteSobrante"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "FALTANTE:"
                                            CType(ticket.ReportDefinition.ReportObjects.Item("txtFaltanteSobrante"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dtTotales.Rows.Item(0).Item(1), "###,##0.00")
                                        Else
                                            CType(ticket.ReportDefinition.ReportObjects.Item("lblFaltanteSobrante"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "SOBRANTE Y FALTANTE:"
                                            CType(ticket.ReportDefinition.ReportObjects.Item("txtFaltanteSobrante"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "0.00"
                                        End If

                                        If dtTotales.Rows.Item(0).Item(2) Is DBNull.Value Then
                                            CType(ticket.ReportDefinition.ReportObjects.Item("txtTotalTarjeta"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "0.00"
                                        Else
                                            CType(ticket.ReportDefinition.ReportObjects.Item("txtTotalTarjeta"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dtTotales.Rows.Item(0).Item(2), "###,##0.00")
                                        End If

                                        If dtTotales.Rows.Item(0).Item(3) Is DBNull.Value Then
                                            CType(ticket.ReportDefinition.ReportObjects.Item("txtTotalGlobal"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dr.GetValue(6) + dr.GetValue(9), "###,##0.00")
                                        Else
                                            CType(ticket.ReportDefinition.ReportObjects.Item("txtTotalGlobal"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Format(dtTotales.Rows.Item(0).Item(3) + dr.GetValue(6) + dr.GetValue(9), "###,##0.00")
                                        End If

                                    End If


                                    dr_det = Nothing

                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtDetalle"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = (dr.GetValue(13)).ToString.Trim
                                    CType(ticket.ReportDefinition.ReportObjects.Item("txtUsuario"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ModuloVariablesGlobales.Usuario

                                    ' Same visibility rules as above: Section2 appears only with a
                                    ' non-empty modifier, and the detail only with non-blank text.
                                    If dr.GetValue(12) <> "" Then
                                        ticket.Section2.SectionFormat.EnableSuppress = False
                                    End If

                                    If (dr.GetValue(13)).ToString.Trim <> "" Then
                                        CType(ticket.ReportDefinition.ReportObjects.Item("txtDetalle"), CrystalDecisions.CrystalReports.Engine.TextObject).ObjectFormat.EnableSuppress = False
                                    End If
                                    ' As in the single-branch path, the viewer ends up pointing at
                                    ' the last printed ticket.
                                    FormReporte.CrystalReportViewer1.ReportSource = ticket
                                    Dim pdImpresion As New System.Drawing.Printing.PrintDocument
                                    nombreImpresora = pdImpresion.PrinterSettings.PrinterName
                                    ' With no default printer the ticket is skipped, but the
                                    ' branch still counts as printed in cont.
                                    If Trim(nombreImpresora).Length > 0 Then
                                        ticket.PrintOptions.PrinterName = nombreImpresora
                                        ticket.PrintToPrinter(1, False, 0, 0)
                                    End If
                                    ticket.Refresh()
                                    ticket.Dispose()
                                    ticket.Close()
                                End While
                                ' Incremented once per branch with rows, not per ticket, so cont
                                ' counts branches.
                                cont += 1
                            Else
                                ' Each name is followed by ", ", which the trailing trim after the
                                ' loop removes from the last entry.
                                noImpresos = noImpresos & drDet(1) & ", "
                            End If
                            ' Closing and disconnecting inside the loop means each branch's
                            ' queries start from a fresh connection state.
                            If dr IsNot Nothing Then dr.Close()
                            cnx.Desconectar()
                        Next
                        ' Ends the wait display before any message box, so the alert is not hidden
                        ' behind it.
                        funciones.quitarSplashEspera()
                        If noImpresos.Length > 0 Then
                            Dim c() As Char = {",", " "}
                            ' TrimEnd strips every trailing comma and space, so "Centro, Norte, "
                            ' becomes "Centro, Norte." after the period is added.
                            noImpresos = noImpresos.TrimEnd(c) & "."
                            noImpresos = "No existe información para las sucursales: " & vbCrLf & noImpresos
                            ShowMessage.ShowMsg(noImpresos, ShowMsgImage.Alert)
                        End If
                    Else
                        ' With no branches returned, the wait display is removed and nothing else
                        ' is shown, because cont stays zero.
                        funciones.quitarSplashEspera()
                    End If

                    ' One summary message is shown for the whole run, and only if at least one
                    ' branch had data.
                    If cont > 0 Then
                        ShowMessage.ShowMsg("Hojas de Corte Virtual Impresas Correctamente", ShowMsgImage.Info)
                    End If
                End If
            End If

        Catch ex As Exception
            ' Errors are only logged with the form and method name and are not shown to the user.
            ' The wait display is removed so the UI is not left blocked by it.
            cnx.Log(ex.Message, Me.Name, "ImprimirTicket")
            funciones.quitarSplashEspera()
        End Try
    End Sub

End Class
