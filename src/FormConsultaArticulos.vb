''' <summary>
''' A pick-list window for choosing a row from a DataTable and copying its values back into the
''' caller's controls. The caller calls Configura first, which stores the target controls and column
''' indexes, binds the grid and loads the search criteria. Load then drops binary columns and
''' stripes the rows. Each edit of the search box re-runs the search through the button handler.
''' Every way of closing (Escape, Enter, double-click) ends in FormClosing, which writes the
''' selected row's cells back to the stored controls.
''' </summary>
Public Class FormConsultaArticulos

    ''' <summary>
    ''' tb, lb and tbU are the caller's controls that receive the chosen values; iEncuentra, iTexto
    ''' and iTextoU are the grid column indexes read for each of them.
    ''' </summary>
    Private posicion As Point, tb As Label, lb As TextBox, tbU As TextBox, iEncuentra As Integer, iTexto As Integer, iTextoU As Integer, sFiltro As String
    Private TablaParaBuscar As DataTable = Nothing

    Private Sub FormConsultaArticulos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridProveedores.ShowCellErrors = False
        Dim i As Integer = 0
        If DataGridProveedores.Columns.Count > 0 And DataGridProveedores.Rows.Count > 0 Then
            ' The loop runs backwards so removing a column does not shift columns still to be
            ' checked; removing column 3 of 5 leaves 0 to 2 where they were.
            For i = DataGridProveedores.Columns.Count - 1 To 0 Step -1
                ' Only the first row's cell types decide which columns are removed.
                If DataGridProveedores.Item(i, 0).Value.GetType().UnderlyingSystemType.FullName.Equals("System.Byte[]") = True Then
                    DataGridProveedores.Columns.Remove(DataGridProveedores.Columns(i))
                End If
            Next
        End If
        ClassBusquedas.Encabezados(Me.DataGridProveedores, TablaParaBuscar)
        With Me.DataGridProveedores
            If .RowCount > 0 Then
                .RowsDefaultCellStyle.BackColor = System.Drawing.Color.LightBlue
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            End If
        End With
    End Sub

    ''' <summary>
    ''' Must run before the form is shown, because Load reads the bound grid and FormClosing uses
    ''' these fields.
    ''' </summary>
    Sub Configura(ByVal dt As DataTable, ByVal temp As Label, ByVal ltemp As TextBox, ByVal pt As Point, ByVal iCol As Integer, ByVal iText As Integer, Optional ByVal tTemp As TextBox = Nothing, Optional ByVal iTemp As Integer = 0)
        Me.MinimizeBox = False : MaximizeBox = False   'La siguiente configuracion para la ventana
        tb = temp : lb = ltemp : tbU = tTemp : posicion = pt : Me.Location = pt : Me.ShowInTaskbar = False
        Me.TopMost = True
        iEncuentra = iCol : iTexto = iText : iTextoU = iTemp : TablaParaBuscar = dt
        ClassBusquedas.CargarCriteriosDeBusqueda(Me.TablaParaBuscar, comboCriterio)
        DataGridProveedores.DataSource = dt
    End Sub

    Private Sub FormConsultaArticulos_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Escape also reaches this path, so it copies the current selection just as Enter does.
        If Me.DataGridProveedores.DataSource IsNot Nothing Then
            Dim Selected As DataGridViewSelectedRowCollection = Me.DataGridProveedores.SelectedRows
            If Selected.Count > 0 Then
                tb.Text = Convert.ToString(Selected(0).Cells(iEncuentra).Value)
                lb.Text = Convert.ToString(Selected(0).Cells(iTexto).Value)
                ' The third target is optional and is filled only when a TextBox was passed to
                ' Configura.
                If iTextoU.ToString.Length > 0 And Not IsNothing(tbU) Then tbU.Text = Convert.ToString(Selected(0).Cells(iTextoU).Value)
            End If
        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' Any non-empty string returned by the search is treated as an error message.
        Dim result As String = ClassBusquedas.Buscar(Me.comboCriterio, Me.cbBool, Me.TablaParaBuscar, txtBuscar.Text, dtpFecha, Me.DataGridProveedores, "")
        If result <> "" Then MessageBox.Show(result, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
    End Sub

    Private Sub FormConsultaArticulos_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' FindString returns -1 when no item starts with "NOMBRE", which leaves the combo with no
        ' selection.
        Dim varint As Integer = Me.comboCriterio.FindString("NOMBRE")
        comboCriterio.SelectedIndex = varint
        txtBuscar.Focus()
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        ' Each keystroke triggers a full search.
        btnBuscar.PerformClick()
    End Sub

    Private Sub txtBuscar_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBuscar.KeyDown
        ' The arrow keys move focus to the grid so a row can be picked without the mouse.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            DataGridProveedores.Focus()
        End If
    End Sub

    Private Sub FormConsultaArticulos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                Close()
            Case Keys.Enter
                Close()
        End Select
    End Sub

    Private Sub DataGridProveedores_DoubleClick(sender As Object, e As EventArgs) Handles DataGridProveedores.DoubleClick
        Close()
    End Sub
End Class
