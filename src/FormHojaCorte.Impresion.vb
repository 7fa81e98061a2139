' Builds and shows the virtual cut sheet report for the selected branch and date. Imprimir asks
' the user to confirm, then reads rows from Consultar. For each row it fills a Crystal Reports
' document's text objects from reader columns and from the first row of dtTotales, then shows it
' modally in FormReporte. It relies on form state set elsewhere: cmbSucursal, dtpFecha, dtTotales,
' dtDatosAnteriores, cnx and Usuario. Any exception goes to cnx.Log with the form and method name.
Imports CrystalDecisions.CrystalReports.Engine
Imports FluentFTP
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Partial Public Class FormHojaCorte
    Inherits System.Windows.Forms.Form

#Region "Impresion"
    Private Sub Imprimir()
        Try
            ' A branch must be chosen; a selected value of zero or less skips to the alert at the
            ' bottom.
            If cmbSucursal.SelectedValue > 0 Then
                ' Only a Yes answer continues; any other answer leaves the method without touching
                ' the database.
                If ShowMessage.ShowMsg("Hoja de Corte Virtual de la fecha " & dtpFecha.Value.ToString("dd-MM-yyyy") & vbCrLf & "¿Desea continuar?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3) = DialogResult.Yes Then
                    Dim dr As MySqlDataReader = Consultar()
                    If dr IsNot Nothing AndAlso dr.HasRows Then
                        ' Each row gets its own report, shown and disposed before the next read,
                        ' so three rows mean three dialogs and three success messages.
                        While dr.Read
                            Dim objReporte As New CrystalReportHojaCorteVirtual
                            objReporte.Refresh()
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtSucursal"), TextObject).Text = cmbSucursal.Text
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtFecha"), TextObject).Text = dtpFecha.Value.ToLongDateString.ToUpper
                            ' Reader columns are used by position: 10 to 12 hold names, 0 to 9
                            ' amounts, 13 the detail text. Reordering the query's columns would
                            ' put values in the wrong fields.
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtCoordinador"), TextObject).Text = dr(10)
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtCajero"), TextObject).Text = dr(11)
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtUsuarioModifico"), TextObject).Text = dr(12)
                            ' The amount format rounds to two decimals with a dollar sign, so
                            ' 1234.5 becomes "$1,234.50".
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtRetiroEfectivoMostrador"), TextObject).Text = Format(dr(0), "$###,##0.00")
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtRecoleccionFinalMostrador"), TextObject).Text = Format(dr(1), "$###,##0.00")
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtGasto1"), TextObject).Text = Format(dr(2), "$###,##0.00")
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtGasto2"), TextObject).Text = Format(dr(3), "$###,##0.00")
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtGasto3"), TextObject).Text = Format(dr(4), "$###,##0.00")
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtTotalGastos"), TextObject).Text = Format(dr(5), "$###,##0.00")
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtTotalRecoleccionMostrador"), TextObject).Text = Format(dr(6), "$###,##0.00")
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtRetiroEfectivoTelemarketing"), TextObject).Text = Format(dr(7), "$###,##0.00")
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtRecoleccionFinalTelemarketing"), TextObject).Text = Format(dr(8), "$###,##0.00")
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtTotalCorteTelemarketing"), TextObject).Text = Format(dr(9), "$###,##0.00")

                            ' Rows(0) needs dtDatosAnteriores to have at least one row; if it is
                            ' empty, the exception lands in the general Catch and no report is
                            ' shown.
                            Dim drAnterior As DataRow = dtDatosAnteriores.Rows(0)

                            ' When dtTotales is empty, the surplus, card and global total objects
                            ' keep the text from the report design.
                            If dtTotales.Rows.Count > 0 Then
                                ' The nulls are replaced inside the table itself, so the change
                                ' stays for later rows and later calls.
                                If dtTotales.Rows(0)(0) Is DBNull.Value Then
                                    dtTotales.Rows(0)(0) = "0.00"
                                End If
                                If dtTotales.Rows(0)(1) Is DBNull.Value Then
                                    dtTotales.Rows(0)(1) = "0.00"
                                End If
                                ' A surplus in column 0 takes precedence over a shortage in column
                                ' 1. For example, 0 and 150 give "FALTANTE:" and "150.00". If both
                                ' are zero, the combined label and "0.00" are shown.
                                If dtTotales.Rows(0)(0) > 0 Then
                                    CType(objReporte.ReportDefinition.ReportObjects.Item("lblFaltanteSobrante"), TextObject).Text = "SOBRANTE:"
                                    CType(objReporte.ReportDefinition.ReportObjects.Item("txtFaltanteSobrante"), TextObject).Text = Format(dtTotales.Rows(0)(0), "###,##0.00")
                                ElseIf dtTotales.Rows(0)(1) > 0 Then
                                    CType(objReporte.ReportDefinition.ReportObjects.Item("lblFaltanteSobrante"), TextObject).Text = "FALTANTE:"
                                    CType(objReporte.ReportDefinition.ReportObjects.Item("txtFaltanteSobrante"), TextObject).Text = Format(dtTotales.Rows(0)(1), "###,##0.00")
                                Else
                                    CType(objReporte.ReportDefinition.ReportObjects.Item("lblFaltanteSobrante"), TextObject).Text = "SOBRANTE Y FALTANTE:"
                                    CType(objReporte.ReportDefinition.ReportObjects.Item("txtFaltanteSobrante"), TextObject).Text = "0.00"
                                End If
                                If dtTotales.Rows(0)(2) Is DBNull.Value Then
                                    CType(objReporte.ReportDefinition.ReportObjects.Item("txtTotalTarjeta"), TextObject).Text = "0.00"
                                Else
                                    CType(objReporte.ReportDefinition.ReportObjects.Item("txtTotalTarjeta"), TextObject).Text = Format(dtTotales.Rows(0)(2), "###,##0.00")
                                End If
                                ' The global total adds counter total dr(6) and telemarketing
                                ' total dr(9) to column 3 when present: 1000 + 500 + 250 gives
                                ' "1,750.00", without a dollar sign.
                                If dtTotales.Rows(0)(3) Is DBNull.Value Then
                                    CType(objReporte.ReportDefinition.ReportObjects.Item("txtTotalGlobal"), TextObject).Text = Format(dr(6) + dr(9), "###,##0.00")
                                Else
                                    CType(objReporte.ReportDefinition.ReportObjects.Item("txtTotalGlobal"), TextObject).Text = Format(dtTotales.Rows(0)(3) + dr(6) + dr(9), "###,##0.00")
                                End If
                            End If
                            drAnterior = Nothing

                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtDetalle"), TextObject).Text = dr(13)
                            CType(objReporte.ReportDefinition.ReportObjects.Item("txtUsuario"), TextObject).Text = Usuario

                            ' A non-empty modifying user in column 12 un-suppresses Section2 so
                            ' that section appears on the sheet.
                            If dr(12) <> "" Then
                                objReporte.Section2.SectionFormat.EnableSuppress = False
                            End If

                            ' ShowDialog blocks until the viewer closes. The source is cleared
                            ' before Close and Dispose so the form does not keep the freed report.
                            My.Forms.FormReporte.CrystalReportViewer1.ReportSource = objReporte
                            My.Forms.FormReporte.ShowDialog()
                            My.Forms.FormReporte.CrystalReportViewer1.ReportSource = Nothing
                            objReporte.Close()
                            objReporte.Dispose()
                            ShowMessage.ShowMsg("Hoja de Corte Virtual Impresa Correctamente", ShowMsgImage.Info)
                        End While
                    Else
                        ShowMessage.ShowMsg("No existe información para la sucursal y fecha seleccionada.", ShowMsgImage.Alert)
                    End If
                    ' The reader is closed only after the whole loop, on both the rows and no-rows
                    ' paths, and before the connection is released.
                    If dr IsNot Nothing Then dr.Close()
                    cnx.Desconectar()
                End If
            Else
                ShowMessage.ShowMsg("Es necesario seleccionar una sucursal.", ShowMsgImage.Alert)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Imprimir")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Imprimir")
        End Try
    End Sub
#End Region

End Class
