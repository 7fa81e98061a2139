''' <summary>
''' A lookup popup: the caller hands Configura a DataTable, the controls to fill and the column
''' index for each, and the grid shows that table. The search box re-filters the grid through
''' ClassBusquedas on every text change, using the criterion chosen in the combo. When the form is
''' shown, the criterion is preset and a first search runs. Escape or Enter closes the form, and
''' closing copies the selected row's cells into the caller's controls. Configura must run before
''' the form is shown, since loading and searching both read TablaParaBuscar.
''' </summary>
Public Class FormConsultaPedidosEspeciales
    Private c() As Control
    'Para la columna de búsqueda
    Dim posicion As Point
    Private tb As Label
    Private lb, tbU As TextBox
    Private iEncuentra, iTexto, iTextoU, iEx As Integer
    Private columnasBuscar() As Integer

    'Para la búsqueda
    Dim sFiltro As String
    Private TablaParaBuscar As DataTable = Nothing

    Private Sub FormConsultaGeneral_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gridBusqueda.ShowCellErrors = False
        Dim i As Integer = 0
        If gridBusqueda.Columns.Count > 0 And gridBusqueda.Rows.Count > 0 Then
            ' Walks the columns from last to first so that removing one does not shift the indexes
            ' still to be checked. Only row 0's value decides: a null there keeps the column even
            ' if later rows hold byte arrays.
            For i = gridBusqueda().Columns.Count - 1 To 0 Step -1
                If gridBusqueda(i, 0).Value IsNot Nothing AndAlso gridBusqueda(i, 0).Value.GetType().UnderlyingSystemType.FullName.Equals("System.Byte[]") Then
                    gridBusqueda.Columns.Remove(gridBusqueda.Columns(i))
                End If
            Next
        End If

        ' Headers are set after the byte-array columns are gone, so they apply to the columns that
        ' remain.
        Call ClassBusquedas.Encabezados(Me.gridBusqueda, Me.TablaParaBuscar)
        With Me.gridBusqueda
            If .RowCount > 0 Then
                .RowsDefaultCellStyle.BackColor = Color.LightBlue
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            End If
        End With
    End Sub

    Public Sub Configura(ByVal dt As DataTable, ByVal controles() As Control, ByVal pt As Point, ByVal columnaBusqueda() As Integer, Optional ByVal ocultaCampo As Boolean = False)
        c = controles 'arreglo de controles a los que se pasara un valor, en el mismo orden que aparecen las columnas (q no estan ocultas) TextBox Label etc
        columnasBuscar = columnaBusqueda 'arreglo de las columnas (q no estan ocultas)
        Me.MinimizeBox = False
        Me.MaximizeBox = False

        For i As Integer = 0 To controles.Length - 1
            c(i) = controles(i)
        Next

        posicion = pt
        Me.Location = pt
        Me.ShowInTaskbar = False
        Me.TopMost = True

        Me.TablaParaBuscar = dt
        ' The criterion list comes from the same table the grid shows, so each criterion lines up
        ' with a grid column.
        Call ClassBusquedas.CargarCriteriosDeBusqueda(Me.TablaParaBuscar, Me.comboCriterio)
        Me.gridBusqueda.DataSource = dt
        With Me.gridBusqueda
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With
        ' Hides the first, second and last columns, so the grid needs at least two columns when
        ' this flag is set.
        If ocultaCampo Then
            Me.gridBusqueda.Columns.Item(0).Visible = False
            Me.gridBusqueda.Columns.Item(1).Visible = False
            Me.gridBusqueda.Columns.Item(gridBusqueda.Columns.Count - 1).Visible = False
        End If
    End Sub

    Private Sub FormConsultaGeneral_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not gridBusqueda.DataSource Is Nothing Then
            Dim seleccion As DataGridViewSelectedRowCollection = gridBusqueda.SelectedRows
            ' Closing with no selected row leaves the caller's controls unchanged.
            If seleccion.Count > 0 Then
                For i As Integer = 0 To c.Length - 1
                    ' Pairs c(i) with columnasBuscar(i). For example, with controls {txtId,
                    ' lblNombre} and columns {0, 2}, txtId gets cell 0 and lblNombre gets cell 2.
                    ' Convert.ToString turns a DBNull cell into an empty string.
                    c(i).Text = Convert.ToString(seleccion(0).Cells(columnasBuscar(i)).Value)
                Next
                If iTextoU.ToString.Length > 0 And tbU IsNot Nothing Then
                    tbU.Text = CStr(seleccion(0).Cells(iTextoU).Value)
                End If
            End If
        End If
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Call ClassBusquedas.BuscarDataGrid(Me.comboCriterio.Text, Me.TablaParaBuscar, Me.txtBuscar.Text, gridBusqueda, Nothing, "")
    End Sub

    Private Sub FormConsultaGeneral_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' FindString matches the first item starting with NOMBRE. If none matches it returns -1,
        ' which leaves no criterion selected.
        Dim indiceNombre As Integer = Me.comboCriterio.FindString("NOMBRE")
        Me.comboCriterio.SelectedIndex = indiceNombre
        Me.txtBuscar.Focus()
        ' Runs the first search so the grid is filtered before the user types.
        Me.btnBuscar.PerformClick()
        Me.gridBusqueda.Focus()
    End Sub

    Private Sub txtBuscar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuscar.TextChanged
        Me.btnBuscar.PerformClick()
    End Sub

    Private Sub txtBuscar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuscar.KeyDown
        ' Up and Down move focus from the search box to the grid, so a row can be picked without
        ' the mouse.
        If (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Up) Then Me.gridBusqueda.Focus()
    End Sub

    Private Sub FormConsultaGeneral_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                Me.Close()
            Case Keys.Enter
                ' Enter and Escape both close; the selection is copied by the FormClosing handler
                ' either way.
                Me.Close()
        End Select
    End Sub

    Private Sub chkSucursales_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSucursales.CheckedChanged
        Me.btnBuscar.PerformClick()
    End Sub
End Class
