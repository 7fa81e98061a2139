' A lookup window: the caller hands it a DataTable, two TextBoxes and two column indices through
' Configura, and the grid shows that table filtered by the chosen criterion and the typed text.
' Each change in the search box reruns ClassBusquedas.Buscar, the arrow keys move focus into the
' grid, and a double-click, Enter or Escape close the form. Closing by any of these routes copies
' the first selected row's two cells into the caller's TextBoxes, so the selection is the form's
' result. Configura must run before the form is shown, because Load and FormClosing read the
' fields it sets.
Imports MySql.Data.MySqlClient

Public Class FormConsultaSucursal
    Private cnx As ClassConexion
    Private posicion As Point
    Private tb As TextBox
    Private lb As TextBox
    ''' <summary>
    ''' Column indices read from the selected row on close: iEncuentra is copied to tb and iTexto to
    ''' lb.
    ''' </summary>
    Private iEncuentra, iTexto As Integer
    Private sFiltro As String
    Private TablaParaBuscar As DataTable = Nothing

    Private Sub FormConsultaSucursal_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load


        DataGridProveedores.ShowCellErrors = False

        Dim r As Integer = 0

        ' Walks the columns from last to first so that removing one does not shift the indices
        ' still to visit, and only the first row's value decides whether a column holding byte
        ' arrays is dropped.
        If DataGridProveedores.Columns.Count > 0 And DataGridProveedores.Rows.Count > 0 Then
            For r = DataGridProveedores.Columns.Count - 1 To 0 Step -1
                If DataGridProveedores.Item(r, 0).Value.GetType().UnderlyingSystemType.FullName.Equals("System.Byte[]") Then
                    DataGridProveedores.Columns.Remove(DataGridProveedores.Columns.Item(r))
                End If
            Next
        End If

        Call ClassBusquedas.Encabezados(DataGridProveedores, TablaParaBuscar)
    End Sub


    Public Sub Configura(dt As DataTable, temp As TextBox, ltemp As TextBox, pt As Point, iCol As Integer, iText As Integer)
        ''CARGA LOS ASPECTOS DE LA VENTANA
        MinimizeBox = False : MaximizeBox = False
        tb = temp : lb = ltemp : posicion = pt : Location = pt : ShowInTaskbar = False : TopMost = True
        iEncuentra = iCol : iTexto = iText
        TablaParaBuscar = dt

        ClassBusquedas.CargarCriteriosDeBusqueda(TablaParaBuscar, comboCriterio)
        DataGridProveedores.DataSource = dt
    End Sub

    Private Sub FormConsultaSucursal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not IsNothing(DataGridProveedores.DataSource) Then
            Dim slctDatos As DataGridViewSelectedRowCollection = DataGridProveedores.SelectedRows

            If slctDatos.Count > 0 Then
                ' With no row selected, the caller's TextBoxes keep their previous text.
                tb.Text = Convert.ToString(slctDatos(0).Cells(iEncuentra).Value)
                lb.Text = Convert.ToString(slctDatos(0).Cells(iTexto).Value)
            End If
        End If

    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click

        Dim mensaje As String = ClassBusquedas.Buscar(comboCriterio, cbBool, TablaParaBuscar, txtBuscar.Text, dtpFecha, DataGridProveedores, "")
        If mensaje <> "" Then
            MessageBox.Show(mensaje, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub DataGridProveedores_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridProveedores.DoubleClick
        Me.Close()
    End Sub

    Private Sub FormConsultaSucursal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                Me.Close()
            Case Keys.Enter
                Me.Close()
        End Select

    End Sub

    Private Sub DataGridProveedores_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridProveedores.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            Me.Close()
        End If
    End Sub

    Private Sub FormConsultaSucursal_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' FindString returns -1 when no item starts with the text, and that index leaves the combo
        ' with no selection.
        Dim index As Integer = comboCriterio.FindString("NOMBRE")
        comboCriterio.SelectedIndex = index
        txtBuscar.Focus()
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        ' Runs the search on every change, so the grid stays filtered as the user types.
        btnBuscar.PerformClick()
    End Sub

    Private Sub txtBuscar_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBuscar.KeyDown
        ' Up or Down hands focus to the grid so the user can pick a row without the mouse.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            DataGridProveedores.Focus()
        End If
    End Sub
End Class
