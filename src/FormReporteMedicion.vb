''' <summary>
''' Lists the active light, water and gas readings recorded on the chosen date, one row per reading
''' with its branch name. Clicking generate clears the grid, runs the query and binds the resulting
''' table, while any error shows a message and is logged with the form and handler name.
''' </summary>
Public Class FormReporteMedicion

    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            ' Clearing first leaves the grid empty if the query fails, rather than showing the
            ' previous date's rows.
            dgvReporte.DataSource = Nothing
            Dim dt As DataTable
            ' date() drops the time part of fechaalta, so a reading taken at any hour of the
            ' chosen day matches.
            Dim sql As String = "SELECT s.nombre AS SUCURSAL, medicion_luz AS 'LUZ', medicion_agua AS 'AGUA'," & _
                                " medicion_gas AS 'GAS', m.fechaalta AS FECHA FROM medicion m INNER JOIN" & _
                                " sucursal s ON m.id_sucursal = s.id_sucursal" & _
                                " WHERE m.status = 1 and date(m.fechaalta) = '" & funciones.ConvertirFechaaMysql(CStr(dtpFecha.Value)) & "';"
            dt = cnx.DataTable(sql)
            dgvReporte.DataSource = dt
        Catch ex As Exception
            ShowMessage.ShowMsg("Surgio un error al generar la información", ShowMsgImage.Critical)
            cnx.Log(ex.Message, Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Dispose()
    End Sub
End Class
