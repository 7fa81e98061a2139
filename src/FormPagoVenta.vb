''' <summary>
''' Payment of a call-centre sale. The caller sets form, btnGuardar.Enabled and txtTotalVenta.Text
''' before ShowDialog. Payments are added by type (tipopagoventa) until the total is covered;
''' IMPORTE is what was handed over and IMPORTEREAL the part of the total it covers, so only cash
''' (type 1) may exceed what is left and give change. Saving hands over to the calling form, which
''' stores the sale through ClassVentaAC reading gridPagos.
''' </summary>
Public Class FormPagoVenta
    Dim cnx As New ClassConexion
    Public form As String = ""

    Private Function Cubierto() As Decimal
        Dim suma As Decimal = 0
        For Each fila As DataGridViewRow In gridPagos.Rows
            suma += CDec(fila.Cells("IMPORTEREAL").Value)
        Next
        Return suma
    End Function

    Private Sub Resumen()
        Dim recibido As Decimal = 0
        For Each fila As DataGridViewRow In gridPagos.Rows
            recibido += CDec(fila.Cells("IMPORTE").Value)
        Next
        lbResumen.Text = "RESTA: " & Format(CDec(txtTotalVenta.Text) - Cubierto(), "##,##0.00") & "   CAMBIO: " & Format(recibido - Cubierto(), "##,##0.00")
        txtImporte.Clear()
        txtImporte.Focus()
    End Sub

    Private Sub FormPagoVenta_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        If cmbTipoPago.DataSource Is Nothing Then cnx.LlenarCombo("select id_tipopagoventa, tipo from tipopagoventa where status = 1 order by id_tipopagoventa;", cmbTipoPago, "tipo", "id_tipopagoventa")
        gridPagos.Rows.Clear()
        Resumen()
    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        Dim resta As Decimal = CDec(txtTotalVenta.Text) - Cubierto()
        If Not IsNumeric(txtImporte.Text) OrElse CDec(txtImporte.Text) <= 0 OrElse cmbTipoPago.SelectedIndex < 0 Then
            ShowMsg("CAPTURE LA FORMA DE PAGO Y UN IMPORTE VÁLIDO.", ShowMsgImage.Alert)
        ElseIf resta <= 0 Then
            ShowMsg("EL TOTAL DE LA VENTA YA ESTÁ CUBIERTO.", ShowMsgImage.Info)
        ElseIf CDec(txtImporte.Text) > resta And cmbTipoPago.SelectedValue <> 1 Then
            ShowMsg("SOLO EL PAGO EN EFECTIVO PUEDE SER MAYOR A LO QUE RESTA.", ShowMsgImage.Alert)
        Else
            gridPagos.Rows.Add(cmbTipoPago.SelectedValue, cmbTipoPago.Text, CDec(txtImporte.Text), Math.Min(CDec(txtImporte.Text), resta))
        End If
        Resumen()
    End Sub

    Private Sub txtImporte_KeyDown(sender As Object, e As KeyEventArgs) Handles txtImporte.KeyDown
        If e.KeyCode = Keys.Enter Then btnAgregar.PerformClick()
    End Sub

    Private Sub gridPagos_DoubleClick(sender As Object, e As EventArgs) Handles gridPagos.DoubleClick
        ' Double-click takes the selected payment off so it can be entered again.
        If gridPagos.CurrentRow IsNot Nothing Then gridPagos.Rows.Remove(gridPagos.CurrentRow)
        Resumen()
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        If Cubierto() < CDec(txtTotalVenta.Text) Then
            ShowMsg("LOS PAGOS NO CUBREN EL TOTAL DE LA VENTA.", ShowMsgImage.Alert)
            Exit Sub
        End If
        Dim efectivo As Decimal = 0
        For Each fila As DataGridViewRow In gridPagos.Rows
            If fila.Cells("ID_TIPOPAGOVENTA").Value = 1 Then efectivo += CDec(fila.Cells("IMPORTE").Value)
        Next
        btnGuardar.Enabled = False
        If form = "FORMVENTAATENCIONCLIENTES" Then FormVentaAtencionClientes.guardarVenta(efectivo)
        Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Close()
    End Sub
End Class
