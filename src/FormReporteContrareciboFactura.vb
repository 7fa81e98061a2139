''' <summary>
''' Lists supplier receipts with unpaid payables for a chosen date range, one row per billing branch
''' and supplier, and can export that grid to Excel. The generate button calls LlenarGrid, which
''' checks the range, builds the query and binds the result. Changing the end date clears the grid.
''' Loading the form shows a logo read from the database. The cnx and funciones fields are shared by
''' all these handlers.
''' </summary>
Public Class FormReporteContrareciboFactura

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub LlenarGrid(Optional ByVal PorDinero As Boolean = False)
        ' Only the date parts are compared, so a start and end on the same day pass.
        If DateInicio.Value.Date > DateFin.Value.Date Then
            ShowMessage.ShowMsg("La fecha de Inicio no puede ser mayor a la fecha de Fin. Favor de Verificar")
            Exit Sub
        End If
        Dim query As String
        ' Each group lists its distinct receipt ids and invoice numbers and sums the detail
        ' totals. The sum is returned as text, so details of 1500 and 250.5 show as "$1,750.50".
        ' The LEFT JOIN keeps suppliers that have no bank.
        query = "SELECT SF.RAZONSOCIAL AS CUENTA, P.NOMBRE AS PROVEEDOR, TB.BANCO as BANCO, GROUP_CONCAT(distinct C.ID_CONTRARECIBO) CONTRARECIBO, " & _
                "CONCAT('$',FORMAT(SUM(CD.TOTAL), 2)) AS IMPORTE, GROUP_CONCAT(distinct CD.FACTURA) AS 'NO.FACTURAS' " & _
                "FROM contrarecibo C " & _
                "INNER JOIN contrarecibodetalles CD ON C.ID_CONTRARECIBO = CD.ID_CONTRARECIBO " & _
                "INNER JOIN proveedor P ON P.ID_PROVEEDOR = C.ID_PROVEEDOR " & _
                "LEFT JOIN tesoreriabanco TB ON TB.ID_TESORERIABANCO = P.ID_TESORERIABANCO " & _
                "INNER JOIN sucursalfactura SF ON SF.ID_SUCURSALFACTURA = C.ID_SUCURSALFACTURA " & _
                "INNER JOIN cuentaporpagar CP ON CP.ID_CUENTAPORPAGAR = CD.ID_CUENTAPORPAGAR AND CP.ID_SUCURSAL = CD.ID_CUENTAPORPAGARSUCURSAL " & _
                "WHERE date(C.FECHAALTA) BETWEEN '" & funciones.ConvertirFechaaMysql(DateInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(DateFin.Value) & "' AND CP.PAGADO = 0 AND C.status = 1 And CD.status = 1 " & _
                "GROUP BY SF.ID_SUCURSALFACTURA , P.ID_PROVEEDOR"

        Try
            dgv_contrafact.DataSource = cnx.DataTable(query)
            funciones.AlternarColoresGrid(dgv_contrafact)
        Catch ex As Exception
            MsgBox(ex.Message)
            cnx.Desconectar()
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        funciones.GuardarExcel(ProgressBarAreas, dgv_contrafact, lblPorcentaje, "", True, True)
    End Sub

    Private Sub DateInicio_ValueChanged(sender As Object, e As EventArgs) Handles DateInicio.ValueChanged

    End Sub

    Private Sub DateFin_ValueChanged(sender As Object, e As EventArgs) Handles DateFin.ValueChanged
        funciones.limpiarGrid(dgv_contrafact)
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            LlenarGrid()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub DataGridView1_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)

    End Sub

    Private Sub FormReporteCancelacionVentas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir_Click(sender, e)
        End If
    End Sub

    Private Sub FormReporteContrareciboFactura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim bits_img As DataTable = New DataTable
        bits_img = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' Each active image row overwrites imglogo, so the last row returned is shown.
        For Each row In bits_img.Rows()
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
End Class
