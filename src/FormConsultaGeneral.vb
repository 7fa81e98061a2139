''' <summary>
''' A pop-up lookup window: the caller passes a table, the controls to fill and the column indexes
''' to read, and the user filters the grid and picks a row. Configura must run before the form is
''' shown, because it stores the table, the target controls and the column indexes, fills the
''' criteria combo and binds the grid. On load, binary columns are dropped and headers are set
''' through ClassBusquedas. Typing in the search box re-runs ClassBusquedas.Buscar against the
''' stored table. When the form closes, the selected row's values are written back into the caller's
''' controls.
''' </summary>
Public Class FormConsultaGeneral

    Private c() As Control  ' Matriz para controlar cuantos controles recibe
    Private posicion As Point

    Private tb As Label
    Private lb As TextBox 'Almacena el innerText del control que se busca deacuerdo a la busqueda
    Private tbU As TextBox ' almacena el resultado de un campox

    Private iEncuentra As Integer
    Private iTexto As Integer
    Private iTextoU As Integer
    Private iEx As Integer
    Private columnasBuscar() As Integer
    Private sFiltro As String
    Private ocultar As Boolean

    Private TablaParaBuscar As DataTable = Nothing

    Private Sub FormConsultaGeneral_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gridBusqueda.ShowCellErrors = False

        Dim i As Integer = 0

        If gridBusqueda.Columns.Count > 0 And gridBusqueda.Rows.Count > 0 Then
            ' Walks the columns from last to first, so removing one does not shift the indexes of
            ' columns still to be checked.
            For i = gridBusqueda.Columns.Count - 1 To 0 Step -1
                ' Only the first row is tested. A column whose first value is not a byte array
                ' stays even if later rows hold bytes.
                If TypeOf gridBusqueda(i, 0).Value Is Byte() Then
                    gridBusqueda.Columns.Remove(gridBusqueda.Columns(i))
                End If
            Next i
        End If

        ClassBusquedas.Encabezados(gridBusqueda, TablaParaBuscar)
        ' Hidden again here: the columns hidden in Configura come back when the grid binds on showing.
        If ocultar Then gridBusqueda.Columns(0).Visible = False : gridBusqueda.Columns(1).Visible = False

        With gridBusqueda
            If .RowCount > 0 Then
                .RowsDefaultCellStyle.BackColor = System.Drawing.Color.LightBlue
                .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.LightGoldenrodYellow
            End If
        End With
    End Sub

    ''' <summary>
    ''' ocultaCampo hides grid columns 0 and 1, which requires the table to have at least two
    ''' columns. columnaBusqueda holds one grid column index per entry in controles, in the same
    ''' order.
    ''' </summary>
    Public Sub Configura(ByVal dt As DataTable, ByVal controles() As Control, ByVal pt As Point, ByVal columnaBusqueda() As Integer, Optional ByVal ocultaCampo As Boolean = False)
        c = controles
        ocultar = ocultaCampo
        columnasBuscar = columnaBusqueda
        Me.MinimizeBox = False
        Me.MaximizeBox = False

        For i As Integer = 0 To controles.Length - 1
            c(i) = controles(i)
        Next

        posicion = pt

        Me.Location = pt
        ShowInTaskbar = False
        TopMost = True

        TablaParaBuscar = dt
        ' The combo gets its choices from this same table, and the search later reads the choice
        ' back from the combo.
        ClassBusquedas.CargarCriteriosDeBusqueda(TablaParaBuscar, comboCriterio)

        gridBusqueda.DataSource = dt
        With gridBusqueda
            .RowsDefaultCellStyle.BackColor = System.Drawing.Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.LightGoldenrodYellow
            If ocultaCampo = True Then
                gridBusqueda.Columns(0).Visible = False
                gridBusqueda.Columns(1).Visible = False
            End If
        End With

    End Sub

    Private Sub FormConsultaGeneral_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If gridBusqueda.DataSource Is Nothing = False Then
            With gridBusqueda.SelectedRows
                If .Count > 0 Then
                    ' c(i) receives the cell at columnasBuscar(i) of the first selected row.
                    ' Example: with controls {txtId, txtNombre} and columns {0, 2}, txtId gets
                    ' cell 0 and txtNombre gets cell 2. columnasBuscar therefore needs at least as
                    ' many entries as c.
                    For i As Integer = 0 To c.Length - 1 Step 1
                        c(i).Text = Convert.ToString(.Item(0).Cells(columnasBuscar(i)).Value)
                    Next i

                    If iTextoU.ToString.Length > 0 And (tbU Is Nothing) = False Then
                        tbU.Text = .Item(0).Cells(iTextoU).Value
                    End If
                End If
            End With
        End If
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        ' Buscar filters the grid using the chosen criterion, the text, the check box or the date.
        ' It returns a message, and a non-empty message is shown as an error.
        Dim Mensaje As String = ClassBusquedas.Buscar(comboCriterio, cbBool, TablaParaBuscar, txtBuscar.Text, dtpFecha, gridBusqueda, "")
        If Mensaje <> "" Then
            System.Windows.Forms.MessageBox.Show(Mensaje, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub FormConsultaGeneral_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' FindString returns -1 when no item starts with "NOMBRE". Setting SelectedIndex to -1
        ' leaves the combo with no selection.
        Dim indice As Integer = comboCriterio.FindString("NOMBRE")
        comboCriterio.SelectedIndex = indice
        txtBuscar.Focus()
    End Sub

    Private Sub txtBuscar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuscar.TextChanged
        ' Every change to the text, including each keystroke, triggers a full search.
        btnBuscar.PerformClick()
    End Sub

    Private Sub txtBuscar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuscar.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            ' Up and Down move focus to the grid, so the arrow keys then move through rows.
            gridBusqueda.Focus()
        End If
    End Sub

    Private Sub FormConsultaGeneral_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape and Enter both close the form. Either way, FormClosing copies the selected row
        ' into the caller's controls.
        Select Case e.KeyData
            Case Keys.Escape
                Me.Close()
            Case Keys.Enter
                Me.Close()
        End Select
    End Sub

End Class
