''' <summary>
''' A lookup dialog that shows a DataTable in a grid, refilters it through ClassBusquedas as the
''' user types, and copies three cells of the selected row into the caller's text boxes when it
''' closes. Configura must run before the form is shown, because it supplies the table and the
''' target boxes. It also supplies the column indexes that Load and FormClosing rely on. Escape,
''' Enter and a grid double-click all close the form. Any close with a selected row writes those
''' cells back.
''' </summary>
Public Class FormConsultaProduccion
    Dim posicion As Point
    ''' <summary>
    ''' Caller-owned text boxes that FormClosing fills from the selected row.
    ''' </summary>
    Dim tb, lb, Exlb As TextBox
    ''' <summary>
    ''' Cell indexes in the selected row for tb, lb and Exlb respectively.
    ''' </summary>
    Dim iEncuentra, iTexto, iEx As Integer
    Dim sFiltro As String
    Dim TablaParaBuscar As DataTable = Nothing
    Private Sub FormConsultaProduccion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                Me.Close()
            ' Enter closes as well, so it accepts the current row through FormClosing.
            Case Keys.Enter
                Me.Close()
        End Select
    End Sub
    Private Sub FormConsultaProduccion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridPromociones.ShowCellErrors = False
        Dim i As Integer = 0
        If DataGridPromociones.Columns.Count > 0 And DataGridPromociones.Rows.Count > 0 Then
            ' Columns are walked from last to first so each removal leaves the indexes still to be
            ' checked unchanged.
            For i = DataGridPromociones.Columns.Count - 1 To 0 Step -1
                ' The type is read from the first row only; a byte-array value there drops the
                ' whole column.
                If DataGridPromociones.Item(i, 0).Value.GetType.UnderlyingSystemType.FullName.Equals("System.Byte[]") Then
                    DataGridPromociones.Columns.Remove(DataGridPromociones.Columns(i))
                End If
            Next
        End If
        ClassBusquedas.Encabezados(DataGridPromociones, TablaParaBuscar)
    End Sub
    Public Sub Configura(ByVal dt As DataTable, ByVal temp As TextBox, ByVal ltemp As TextBox, ByVal TempExlb As TextBox, ByVal pt As Point, ByVal iCol As Integer, ByVal iText As Integer, ByVal TempiEx As Integer)
        '   DESHABILITA MINIMIZADO Y HACE VISIBLE LAS KEY DATOS A ENVIAR
        Me.MinimizeBox = False
        Me.MaximizeBox = False


        tb = temp
        lb = ltemp
        Exlb = TempExlb
        posicion = pt
        Location = pt
        ShowInTaskbar = False
        TopMost = True
        iEncuentra = iCol
        iTexto = iText
        iEx = TempiEx

        TablaParaBuscar = dt
        ' Criteria come from the same table that btnBuscar_Click searches.
        ClassBusquedas.CargarCriteriosDeBusqueda(TablaParaBuscar, comboCriterio)

        DataGridPromociones.DataSource = dt

    End Sub
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' An empty string means the search succeeded; any other text is shown as an error.
        Dim msg As String = ClassBusquedas.Buscar(comboCriterio, cbBool, TablaParaBuscar, txtBuscar.Text, dtpFecha, DataGridPromociones, "")
        If msg <> "" Then
            MessageBox.Show(msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub FormConsultaProduccion_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If DataGridPromociones.DataSource IsNot Nothing Then
            Dim Fila As DataGridViewSelectedRowCollection = DataGridPromociones.SelectedRows
            If Fila.Count > 0 Then
                ' These are grid cell indexes, so after Load drops byte-array columns they count
                ' only the columns that remain.
                tb.Text = Convert.ToString(Fila.Item(0).Cells(iEncuentra).Value)
                lb.Text = Convert.ToString(Fila.Item(0).Cells(iTexto).Value)
                Exlb.Text = Convert.ToString(Fila.Item(0).Cells(iEx).Value)
            End If
        End If
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        ' Every keystroke reruns the search.
        btnBuscar.PerformClick()
    End Sub

    Private Sub FormConsultaProduccion_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' FindString gives -1 when no item starts with "NOMBRE", which leaves nothing selected.
        Dim index As Integer = comboCriterio.FindString("NOMBRE")
        comboCriterio.SelectedIndex = index
        txtBuscar.Focus()
    End Sub

    Private Sub txtBuscar_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBuscar.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            ' Up or Down moves focus to the grid so a row can be picked from the keyboard.
            DataGridPromociones.Focus()
        End If
    End Sub

    Private Sub DataGridPromociones_DoubleClick(sender As Object, e As EventArgs) Handles DataGridPromociones.DoubleClick
        Me.Close()
    End Sub
End Class
