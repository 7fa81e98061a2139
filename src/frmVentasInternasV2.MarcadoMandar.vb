' Marks every grid row for sending instead of selling when the send box is checked, or clears all
' send marks when it is unchecked, then recomputes the total from rows still marked to sell.
' Escape and F1 act as the exit and save toolbar buttons.
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar

Partial Public Class frmVentasInternasV2
    Inherits System.Windows.Forms.Form

    Private Sub ckMandar_CheckedChanged(sender As Object, e As EventArgs) Handles ckMandar.CheckedChanged
        Dim row, rows, ROWS2
        Dim SUM As Decimal = 0

        If ckMandar.Checked = True Then
            If DataGridVentas.RowCount > 0 Then
                For Each row In DataGridVentas.Rows
                    row.cells("VENDER2").value = False
                    row.cells("MANDAR").value = True
                    ckVender.Checked = False
                Next
            Else
                ' An empty grid cannot be checked; unchecking re-raises this handler, which then
                ' just resets the total.
                ckMandar.Checked = False
            End If

        Else
            If DataGridVentas.RowCount > 0 Then
                For Each rows In DataGridVentas.Rows
                    rows.cells("MANDAR").value = False
                Next
            End If
        End If

        SUM = 0
        txtTotal.Text = "0.00"
        ' After checking, every VENDER2 is False, so the total stays 0.00.
        For Each ROWS2 In DataGridVentas.Rows
            If Convert.ToInt32(ROWS2.Cells("VENDER2").Value) = 1 Then
                SUM += ROWS2.Cells("PRECIOTOTAL").Value
                txtTotal.Text = Format(SUM, "#####0.00")
            End If
        Next
        DataGridVentas.Focus()

    End Sub

    Private Sub frmVentasInternasV2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()
            Case Keys.F1
                ' F1 saves only when the save button is both enabled and visible.
                If TSGuardar.Enabled = True And TSGuardar.Visible = True Then
                    TSGuardar.PerformClick()
                End If
        End Select
    End Sub

End Class
