' Shows the forecast and stock figures for one date, either for every branch or for one branch
' picked from a combo box. On load, the combo is filled with active sales branches that have an
' active inventory row for article 61. The radio buttons only enable or disable the combo. A
' search runs one query, binds the result to the grid, then formatoDvg hides the id columns,
' renames the slot headers and colours each DISPONIBLE cell against 2.
Imports MySql.Data.MySqlClient
Public Class FormSupervisorHorneados
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim busqueda As New ClassBusquedas
    ''' <summary>
    ''' Holds the last search result as the grid's DataSource and is replaced on every search.
    ''' </summary>
    Dim dtSucursales As DataTable

    Private Sub FormSupervisorHorneados_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call llenarCmbSucursales()
    End Sub

    Private Sub rdbSucursales_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbSucursales.CheckedChanged
        If rdbSucursales.Checked Then
            cmbSucursales.Enabled = False
        End If
    End Sub

    Private Sub rdbSucursalEspecifica_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbSucursalEspecifica.CheckedChanged
        If rdbSucursalEspecifica.Checked Then
            cmbSucursales.Enabled = True
        End If
    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub


    Private Sub btnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscar.Click
        Try
            ' Unbinding first keeps a failed query from leaving the previous date's rows on
            ' screen.
            dgvProyeccionSucursales.DataSource = Nothing
            Dim idSucursal As Integer
            Dim fecha As String = funciones.ConvertirFechaaMysql(dtpFecha.Value)
            ' Zero means all branches, because the filter "(AP.ID_SUCURSAL=x OR x=0)" is then true
            ' for every row. For example, 5 gives "(AP.ID_SUCURSAL=5 OR 5=0)", which matches only
            ' branch 5.
            If rdbSucursales.Checked = True Then
                idSucursal = 0
            Else
                ' SelectedValue comes from the id_sucursal value member set in
                ' llenarCmbSucursales.
                idSucursal = cmbSucursales.SelectedValue
            End If
            ' DATE() drops the time from FECHAALTA, so every active row created on the chosen day
            ' matches the date string from ConvertirFechaaMysql.
            dtSucursales = cnx.DataTable("SELECT AP.ID_ARTICULOPRONOSTICOS, AP.ID_SUCURSAL, S.NOMBRE AS SUCURSAL, AP.ID_ARTICULO, AP._10_A_1, AP._1_A_4, AP._4_A_6, AP.TOTAL, AP.PRODUCIDOS, AP.EXTRA, AP.TRASP_ENT, AP.TRASP_SAL, AP.VENDIDOS, AP.MERMA, AP.DISPONIBLE FROM ARTICULOPRONOSTICOS AP INNER JOIN SUCURSAL S ON S.ID_SUCURSAL=AP.ID_SUCURSAL WHERE (AP.ID_SUCURSAL=" & idSucursal & " OR " & idSucursal & "=0) AND DATE(AP.FECHAALTA)='" & fecha & "' AND AP.STATUS=1;")
            dgvProyeccionSucursales.DataSource = dtSucursales
            ' formatoDvg finds columns by the names and aliases in this SELECT, so it must run
            ' after binding and those names must not change.
            Call formatoDvg()
        Catch ex As MySqlException
            ' Errors are logged and shown to the user over the empty grid.
            cnx.Log(ex.Message, Name, "btnBuscar()")
            ShowMessage.ShowMsg("Error al buscar: " & ex.Message, ShowMsgImage.Critical)
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "btnBuscar()")
            ShowMessage.ShowMsg("Error al buscar: " & ex.Message, ShowMsgImage.Critical)
        End Try
    End Sub

    Private Sub llenarCmbSucursales()
        cnx.LlenarCombo("SELECT s.ID_SUCURSAL, s.NOMBRE FROM sucursal s INNER JOIN INVENTARIO i on i.ID_SUCURSAL=s.ID_SUCURSAL WHERE s.VENTA=1 and s.STATUS = 1 and i.status=1 and i.ID_ARTICULO=61 ORDER BY s.ID_SUCURSAL;", cmbSucursales, "nombre", "id_sucursal")
    End Sub
    Private Sub formatoDvg()
        dgvProyeccionSucursales.Columns.Item("ID_ARTICULOPRONOSTICOS").Visible = False
        dgvProyeccionSucursales.Columns.Item("ID_SUCURSAL").Visible = False
        dgvProyeccionSucursales.Columns.Item("ID_ARTICULO").Visible = False
        dgvProyeccionSucursales.Columns.Item("SUCURSAL").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        dgvProyeccionSucursales.Columns.Item("_10_A_1").HeaderText = "10 A 13"
        dgvProyeccionSucursales.Columns.Item("_1_A_4").HeaderText = "13 A 16"
        dgvProyeccionSucursales.Columns.Item("_4_A_6").HeaderText = "16 A 18"
        dgvProyeccionSucursales.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvProyeccionSucursales.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvProyeccionSucursales.AutoResizeColumns()
        dgvProyeccionSucursales.AllowUserToOrderColumns = False
        ' This one style object becomes both the DISPONIBLE column default and every SUCURSAL
        ' cell's style, so the Format set below also lands on those cells.
        Dim style As New DataGridViewCellStyle
        style.Font = New Font(dgvProyeccionSucursales.Font, FontStyle.Bold)
        dgvProyeccionSucursales.Columns.Item("DISPONIBLE").DefaultCellStyle = style
        dgvProyeccionSucursales.Columns.Item("DISPONIBLE").DefaultCellStyle.Format = "#0.00"

        funciones.AlternarColoresGrid(dgvProyeccionSucursales)
        ' Turning off sorting on every column stops header clicks from reordering the rows.
        For Each Columna As DataGridViewColumn In dgvProyeccionSucursales.Columns
            Columna.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        For Each row As DataGridViewRow In dgvProyeccionSucursales.Rows
            row.Cells("SUCURSAL").Style = style
            ' Cells below 2 turn red, above 2 green, and exactly 2 dark orange. For example, 1.5
            ' is red and 3 is green.
            If row.Cells("DISPONIBLE").Value < 2 Then
                row.Cells("DISPONIBLE").Style.BackColor = Color.Red
                row.Cells("DISPONIBLE").Style.ForeColor = Color.White
            ElseIf row.Cells("DISPONIBLE").Value > 2 Then
                row.Cells("DISPONIBLE").Style.BackColor = Color.Green
                row.Cells("DISPONIBLE").Style.ForeColor = Color.White
            ElseIf row.Cells("DISPONIBLE").Value = 2 Then
                row.Cells("DISPONIBLE").Style.BackColor = Color.DarkOrange
                row.Cells("DISPONIBLE").Style.ForeColor = Color.White
            End If

        Next
    End Sub
End Class
