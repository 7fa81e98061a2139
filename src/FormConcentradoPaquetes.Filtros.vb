' Enables or disables the dependent inputs of the package summary form's filter controls as their
' checkboxes change. The month and day checkboxes exclude each other, and each handler unchecks
' the other one, which fires that handler in turn. Typing in the article box clears the separate
' article ID box.
Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Imports DevComponents.DotNetBar.Controls

Partial Public Class FormConcentradoPaquetes
    Inherits System.Windows.Forms.Form

    'EVENTO DE HABILITAR Y DESHABILITAR TEXTBOX
    Private Sub checkArticulo_CheckedChanged(sender As Object, e As EventArgs) Handles checkArticulo.CheckedChanged
        If checkArticulo.Checked = True Then
            ' Both branches clear the text, so any earlier article text is thrown away whenever
            ' the filter is toggled.
            txtArticulo.Clear()
            txtArticulo.Enabled = True
            txtArticulo.Focus()
            ' The search button is usable only while the article filter is on.
            btnBuscar.Enabled = True

        Else
            txtArticulo.Clear()
            txtArticulo.Enabled = False
            btnBuscar.Enabled = False

        End If
    End Sub

    'EVENTO PARA DAR CLICK EN EL ENCABEZADO DEL DATAGRID
    Private Sub DataGridView1_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick

    End Sub

    'EVENTO PARA SELECCIONAR TODOS LOS DÍAS DE UN PERIODO
    Private Sub checkMeses_CheckedChanged(sender As Object, e As EventArgs) Handles checkMeses.CheckedChanged
        If checkMeses.Checked = True Then
            ' Unchecking checkDia here runs its handler, which also disables cmbDia.
            checkDia.Checked = False
            cmbDia.SelectedValue = 0
            ShowMessage.ShowMsg("SE INCLUIRÁN TODOS LOS DÍAS DE CADA MES DEL PERIODO SELECCIONADO.", ShowMsgImage.Alert)
        End If
    End Sub
    Private Sub checkDia_CheckedChanged(sender As Object, e As EventArgs) Handles checkDia.CheckedChanged
        If checkDia.Checked = True Then
            ' Unchecking checkMeses runs its handler, but that handler acts only when checked, so
            ' nothing more happens.
            checkMeses.Checked = False
            cmbDia.Enabled = True
        Else
            cmbDia.SelectedValue = 0
            cmbDia.Enabled = False
        End If
    End Sub

    Private Sub txtArticulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtArticulo.KeyPress
        ' This runs on every keypress, even keys that change nothing, and clears the ID only when
        ' it holds non-blank text.
        If Trim(txtIDArticulo.Text).Length > 0 Then
            txtIDArticulo.Clear()
        End If
    End Sub


    Private Sub checkHorario_CheckedChanged(sender As Object, e As EventArgs) Handles checkHorario.CheckedChanged
        If checkHorario.Checked = True Then
            hora1.Enabled = True
            hora2.Enabled = True
            checkIntervalos.Enabled = True
            ' Turning on the hour range also checks the intervals option, and turning it off
            ' unchecks it.
            checkIntervalos.Checked = True
        Else
            hora1.Enabled = False
            hora2.Enabled = False
            checkIntervalos.Enabled = False
            checkIntervalos.Checked = False
        End If
    End Sub
End Class
