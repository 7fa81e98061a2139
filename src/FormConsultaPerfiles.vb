''' <summary>
''' Lookup dialog that shows a DataTable in a grid, lets the user filter it, and on close writes
''' three column values of the selected row back into text boxes owned by the caller. Configura must
''' run before the form is shown: it stores the target text boxes, column indexes and table that the
''' Load, search and FormClosing handlers read later. Searches go through ClassBusquedas using the
''' chosen criterion, and typing in txtBuscar runs a new search on each change. Double-click, Escape
''' and Enter all close the form, so the write-back in FormClosing is the single exit path.
''' </summary>
Public Class FormConsultaPerfiles

    ''' <summary>
    ''' Location given to Configura; stored here and also applied to the form.
    ''' </summary>
    Dim posicion As Point
    Dim tb As TextBox
    Dim lb As TextBox
    Dim Exlb As TextBox
    ''' <summary>
    ''' Grid column indexes whose values are copied to tb, lb and Exlb, in that order, on close.
    ''' </summary>
    Dim iEncuentra As Integer
    Dim iTexto As Integer
    Dim iEx As Integer
    Dim sFiltro As String
    Dim TablaParaBuscar As DataTable = Nothing

    Private Sub FormConsultaPerfiles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DataGridPromociones.ShowCellErrors = False
        Dim indice As Integer
        indice = 0
        ' Only row 0 is inspected to decide a column's type, so the grid needs at least one row.
        ' Looping backwards keeps the remaining lower indexes valid after each removal.
        If DataGridPromociones.Columns.Count > 0 And DataGridPromociones.Rows.Count > 0 Then
            For indice = DataGridPromociones.Columns.Count - 1 To 0 Step -1
                If DataGridPromociones.Item(indice, 0).Value.GetType().UnderlyingSystemType.FullName.Equals("System.Byte[]") Then
                    DataGridPromociones.Columns.Remove(DataGridPromociones.Columns.Item(indice))
                End If
            Next
        End If
        ClassBusquedas.Encabezados(DataGridPromociones, TablaParaBuscar)
    End Sub

    Sub Configura(ByVal dt As DataTable, ByVal temp As TextBox, ByVal ltemp As TextBox, ByVal TempExlb As TextBox, ByVal pt As Point, ByVal iCol As Integer, ByVal iText As Integer, ByVal TempiEx As Integer)
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        tb = temp
        lb = ltemp
        Exlb = TempExlb
        posicion = pt
        Me.Location = pt
        Me.ShowInTaskbar = False
        Me.TopMost = True
        iEncuentra = iCol
        iTexto = iText
        iEx = TempiEx
        TablaParaBuscar = dt
        
        ClassBusquedas.CargarCriteriosDeBusqueda(TablaParaBuscar, Me.comboCriterio)

        Me.DataGridPromociones.DataSource = dt

    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim sResumen As String = ClassBusquedas.Buscar(Me.comboCriterio, Me.cbBool, TablaParaBuscar, Me.txtBuscar.Text, Me.dtpFecha, Me.DataGridPromociones, "")
        If sResumen <> "" Then
            MessageBox.Show(sResumen, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub FormConsultaPerfiles_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Not DataGridPromociones.DataSource Is Nothing Then
            With DataGridPromociones.SelectedRows
                If .Count > 0 Then
                    ' Convert.ToString turns a Nothing or DBNull cell into an empty string instead
                    ' of throwing.
                    tb.Text = Convert.ToString(.Item(0).Cells(iEncuentra).Value)
                    lb.Text = Convert.ToString(.Item(0).Cells(iTexto).Value)
                    Exlb.Text = Convert.ToString(.Item(0).Cells(iEx).Value)
                End If
            End With
        End If


    End Sub

    Private Sub txtBuscar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuscar.TextChanged
        ' Re-runs the search on every keystroke, so the grid follows the text as it is typed.
        Me.btnBuscar.PerformClick()
    End Sub

    Private Sub FormConsultaPerfiles_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' FindString does a case-insensitive prefix match and returns -1 when no criterion starts
        ' with "PERFIL", which leaves the combo with no selection.
        Dim iIndice As Integer = Me.comboCriterio.FindString("PERFIL")
        Me.comboCriterio.SelectedIndex = iIndice
        Me.txtBuscar.Focus()
    End Sub

    Private Sub txtBuscar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuscar.KeyDown
        ' Up or Down moves focus into the grid so the user can pick a row without the mouse.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            Me.DataGridPromociones.Focus()
        End If
    End Sub

    Private Sub DataGridPromociones_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridPromociones.DoubleClick
        Me.Close()
    End Sub

    Private Sub FormConsultaPerfiles_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            ' Escape and Enter both close, so FormClosing copies the selected row back in either
            ' case.
            Case Keys.Escape
                Me.Close()
            Case Keys.Enter
                Me.Close()
        End Select
    End Sub

End Class
