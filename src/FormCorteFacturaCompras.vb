' Shows the purchase invoices recorded between two chosen date-times, lists them in a grid with a
' final total row, and can export that grid or print it as a Crystal report. MostrarReporte fills
' the grid and makes the print button visible, and Totales then appends the summary row.
' ImprimirTicket re-runs the same query into a dataset for the report and derives the grand total
' from the grid. Changing either date clears the grid and hides printing again, so a printout
' always matches a freshly generated grid.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine

Public Class FormCorteFacturaCompras

    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs)
        MostrarReporte()
    End Sub

    Private Sub Limpiar()
        DataGridFacturasCompras.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Clears the grid first, so rows never accumulate across runs. It includes only purchases with
    ''' status 1 or 2, from branches whose sucursal row has venta=0 and status=1, ordered by
    ''' supplier name.
    ''' </summary>
    Private Sub MostrarReporte()
        Dim Inicio, Fin As String
        Dim dr As MySqlDataReader

        Inicio = ""
        Fin = ""
        Limpiar()

        Inicio = funciones.ConvertirFechaHoraaMysql(DateTimeInicio.Value)
        Fin = funciones.ConvertirFechaHoraaMysql(DateTimeFin.Value)

        Try
            dr = cnx.consulta(" select c.ID_COMPRA,p.ID_PROVEEDOR,c.FACTURA,p.NOMBRE AS PROVEEDOR,FORMAT(c.TOTAL,2) AS TOTAL " &
                              "from compra c  inner join proveedor  p on (c.ID_PROVEEDOR=p.ID_PROVEEDOR)" &
                              " where c.ID_SUCURSAL in (select ID_SUCURSAL from sucursal where venta=0 and status=1) " &
                              " and c.fechaalta between '" & Inicio & "' and '" & Fin & "'" &
                              " and c.status in (1,2) order by p.NOMBRE")
            ' An empty result still reaches Totales, which then appends a total row of 0.
            If dr.HasRows Then
                While dr.Read
                    DataGridFacturasCompras.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4))
                End While
            End If
            dr.Close()
            cnx.Desconectar()
            ' Printing is enabled only after a successful query. If a MySqlException is thrown, it
            ' is logged and the print button keeps its previous state.
            TSImprimir.Visible = True
            Totales()
            funciones.AlternarColoresGrid(DataGridFacturasCompras)

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarReporte")
        End Try
    End Sub


    ''' <summary>
    ''' Sums the TOTALCOMPRAS cells of the rows already in the grid and appends one summary row with
    ''' the label in the supplier column.
    ''' </summary>
    Private Sub Totales()
        Dim total As Decimal = 0

        For Each r As Object In DataGridFacturasCompras.Rows
            total += r.Cells("TOTALCOMPRAS").Value
        Next

        DataGridFacturasCompras.Rows.Add("", "", "", "TOTAL :", total)

    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Limpiar()
        Me.Close()
    End Sub

    Private Sub FormCorteFacturaCompras_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Defaults the range to today from 08:00:00 to 17:00:00.
        DateTimeInicio.CustomFormat = "dd-MM-yyyy hh:mm:ss tt"
        DateTimeInicio.Value = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day, 8, 0, 0)
        DateTimeFin.CustomFormat = "dd-MM-yyyy hh:mm:ss tt"
        DateTimeFin.Value = New Date(Date.Now.Year, Date.Now.Month, Date.Now.Day, 17, 0, 0)
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If DataGridFacturasCompras.Rows.Count > 0 Then
            ' Export is skipped when the grid has no rows. The progress bar and label are handed
            ' over so the export can report its progress on this form.
            funciones.GuardarExcel(ProgressBarFacturaCompra, DataGridFacturasCompras, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        If DataGridFacturasCompras.Rows.Count > 0 Then
            ImprimirTicket()
        End If

    End Sub

    ''' <summary>
    ''' Returns False on any exception after logging it and showing its message. A True result does
    ''' not mean a printer was used.
    ''' </summary>
    Private Function ImprimirTicket() As Boolean
        Dim Inicio, Fin As String
        Inicio = ""
        Fin = ""

        Dim impresora As String
        Dim ds As DataSetFacturas
        Dim TotalGeneral As Decimal = 0

        ' The grid still holds the summary row added by Totales, so this loop counts every invoice
        ' twice. For example, invoices of 100 and 50 plus the 150 total row sum to 300.
        For Each r As Object In DataGridFacturasCompras.Rows
            TotalGeneral += r.Cells("TOTALCOMPRAS").Value
        Next

        ' Halving gives back the real total (300 / 2 = 150). This holds only while exactly one
        ' summary row is present, which the print button's visibility guarantees.
        TotalGeneral = TotalGeneral / 2

        ds = New DataSetFacturas

        impresora = cnx.DevolverCAMPO(Name, "select NOMBRETERMICA from impresora;")

        Inicio = funciones.ConvertirFechaHoraaMysql(DateTimeInicio.Value)
        Fin = funciones.ConvertirFechaHoraaMysql(DateTimeFin.Value)

        Try
            cnx.DataAdapter("select c.ID_COMPRA,p.ID_PROVEEDOR,c.FACTURA,p.NOMBRE AS PROVEEDOR,FORMAT(c.TOTAL,2) AS TOTAL " &
                              "from compra c  inner join proveedor  p on (c.ID_PROVEEDOR=p.ID_PROVEEDOR)" &
                              " where c.ID_SUCURSAL in (select ID_SUCURSAL from sucursal where venta=0 and status=1) " &
                              " and c.fechaalta between '" & Inicio & "' and '" & Fin & "'" &
                              " and c.status in (1,2) order by p.NOMBRE ").Fill(ds, "FACTURAS")

            Dim rpc As New CrystalReportFacturaCompras
            rpc.SetDataSource(ds)
            ' The report shows the pickers' displayed text in their custom format, not the
            ' MySQL-formatted values used in the query.
            rpc.SetParameterValue("INICIO", DateTimeInicio.Text)
            rpc.SetParameterValue("FIN", DateTimeFin.Text)
            rpc.SetParameterValue("TotalGeneral", Format(TotalGeneral, "###,###.##"))
            FormReporte.CrystalReportViewer1.ReportSource = rpc


            ' The printer actually used is the one returned here. If the name is blank, the report
            ' is only assigned to the viewer and nothing is printed.
            impresora = funciones.selecImpresora(Nothing)
            If Trim(impresora).Length > 0 Then
                rpc.PrintOptions.PrinterName = impresora
                rpc.PrintToPrinter(1, False, 0, 0)
            End If

            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ImprimirTicket")
            MessageBox.Show(ex.Message)
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ImprimirTicket")
            MessageBox.Show(ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Clearing the grid and hiding print whenever a date changes after a report keeps the halving
    ''' in ImprimirTicket and the printed range consistent with the grid.
    ''' </summary>
    Private Sub DateTime_ValueChanged(sender As Object, e As EventArgs) Handles DateTimeInicio.ValueChanged, DateTimeFin.ValueChanged
        If TSImprimir.Visible Then
            Limpiar()
            TSImprimir.Visible = False
        End If
    End Sub

    Private Sub FormCorteFacturaCompras_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'AQUI PREGUNTAMOS POR CADA SECUENCIA
        'DE TECLAS PRESIONADAS, PARA DARLE CLIC A
        'UN BOTON DETERMINADO

        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    TSSalir.PerformClick()
                Case Keys.F1
                    ' F1 mirrors the Generar button only while that button is both enabled and
                    ' visible.
                    If TSGenerar.Enabled = True And TSGenerar.Visible = True Then
                        TSGenerar.PerformClick()
                    End If
            End Select
        Catch ex As Exception
            cnx.Log(ex.Message(), Name, "FormCorteFacturaCompras_KeyDown")
        End Try

    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Label2.Focus() 'Se obliga a que pierda el foco ya que solo al salir del DateTimePicker se actualiza el Value
        MostrarReporte()
    End Sub

End Class
