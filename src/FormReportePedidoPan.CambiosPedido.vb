' Keeps the order grid consistent with the chosen product and date. For the two bread products, a
' cell edit recomputes column 1 of each row as six times column 2. Changing product or date while
' rows exist asks whether to start another order: yes clears the grid's data source, no restores
' the value kept in producto or fechaActiva.
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Partial Public Class FormReportePedidoPan
    Inherits System.Windows.Forms.Form

    Private Sub dgvPedido_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPedido.CellValueChanged

        Select Case cmbProducto.SelectedItem

            Case "PAN COLCHON"
                ' Every row is recalculated, not just the edited cell; for example, 4 in column 2
                ' gives 24, and non-numeric entries are skipped.
                For Each row In dgvPedido.Rows
                    If IsNumeric(row.cells(2).value) Then
                        row.Cells(1).value = row.Cells(2).Value * 6
                    End If
                Next
            Case "PAN BAGUETTE"
                For Each row In dgvPedido.Rows
                    If IsNumeric(row.cells(2).value) Then
                        row.Cells(1).value = row.Cells(2).Value * 6
                    End If
                Next
            ' Other products leave the grid untouched.
            Case Else
                Exit Sub
        End Select
    End Sub
    Private Sub cmbProducto_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbProducto.SelectionChangeCommitted
        If dgvPedido.Rows.Count > 0 Then
            ' Only prompts when the selection differs from the index kept in producto.
            If cmbProducto.SelectedIndex <> producto Then
                If ShowMessage.ShowMsg("PEDIDO", "¿DESEA REALIZAR OTRO PEDIDO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                    dgvPedido.DataSource = Nothing

                Else
                    cmbProducto.SelectedIndex = producto
                End If
            End If
        End If
    End Sub
    Private Sub dtpFecha_ValueChanged(sender As Object, e As System.EventArgs) Handles dtpFecha.ValueChanged
        If dgvPedido.Rows.Count > 0 Then
            If dtpFecha.Value <> fechaActiva Then
                If ShowMessage.ShowMsg("PEDIDO.", "¿DESEA REALIZAR OTRO PEDIDO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                    dgvPedido.DataSource = Nothing

                Else
                    ' Restoring the value raises ValueChanged again, but it then equals
                    ' fechaActiva, so no second prompt appears.
                    dtpFecha.Value = fechaActiva
                End If
            End If
        End If
    End Sub

End Class
