' Builds a report of special-order advance payments for one article, with one row per destination
' branch and one column per configured sales time slot. On Shown, the form attaches a BusquedaGrid
' to the article text box, so typing lists matching articles from pending special-order lines. It
' also fills the branch and time-slot combos. TSBuscar_Click validates the inputs, resolves the
' article id into lblIDArt and checks that orders fall inside the chosen time window. It then
' builds one SUM column per slot and appends a TOTAL row.
Imports MySql.Data.MySqlClient

Public Class FormReportePedidoEspecialAnticipos

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' This table is kept on the form across searches. Each search clears its rows, and its columns
    ''' are added only the first time.
    ''' </summary>
    Dim dataHoras As New DataTable("horas")

    ''' <summary>
    ''' This helper is created in the Shown handler. txtArticulo_TextChanged relies on it, so a text
    ''' change before Shown ends in the logged exception.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid

    ''' <summary>
    ''' When True, the next txtArticulo change skips refreshing the list, and the flag is then reset
    ''' to False. It suppresses exactly one change.
    ''' </summary>
    Public BusquedaArt As Boolean = False

    Private Sub FormReportePedidoEspecialAnticipos_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = Keys.D
        End With

        ' Id 0 is prepended as "all branches", and TSBuscar_Click treats 0 as no branch filter.
        ' Only branches with venta = 1 and status = 1 are listed.
        cnx.LlenarCombo("SELECT 0 AS id_sucursal,'TODAS LAS SUCURSALES' AS nombre UNION SELECT id_sucursal,nombre FROM sucursal WHERE venta = 1 AND status = 1", cmbSucursal, "nombre", "id_sucursal")
        llenarCombosHorarios(cmbInicio, cmbFinal)
    End Sub

    ''' <summary>
    ''' Each combo gets its own DataTable, because two combos bound to one table would share a
    ''' position and move together. The placeholder has id 0 and the slots are numbered from 1. For
    ''' example, the value "09:00,10:00" gives the rows (0, SELECCIONE HORARIO), (1, 09:00) and (2,
    ''' 10:00).
    ''' </summary>
    Private Sub llenarCombosHorarios(ParamArray cmb() As ComboBox)
        Dim horario = Split(cnx.DevolverCAMPO(Me.Name, "SELECT valor FROM configuracionesauditoria WHERE configuracion = 'HORARIOS VENTA';"), ",")
        Dim dtFins As New DataTable
        Dim dtIni As New DataTable

        dtFins.Columns.Add("id")
        dtFins.Columns.Add("horario")
        dtFins.Rows.Add("0", "SELECCIONE HORARIO")

        dtIni.Columns.Add("id")
        dtIni.Columns.Add("horario")
        dtIni.Rows.Add("0", "SELECCIONE HORARIO")

        For i As Integer = 0 To horario.Length - 1
            dtFins.Rows.Add(i + 1, horario(i))
            dtIni.Rows.Add(i + 1, horario(i))
        Next

        cmbInicio.DataSource = dtIni
        cmbInicio.DisplayMember = "horario"
        cmbInicio.ValueMember = "id"

        cmbFinal.DataSource = dtFins
        cmbFinal.DisplayMember = "horario"
        cmbFinal.ValueMember = "id"
    End Sub

    ''' <summary>
    ''' Keys typed while the result grid has focus are forwarded to txtArticulo. Each edit fires
    ''' TextChanged, which refreshes the list, so the user can keep refining the search from the
    ''' grid.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticulo.Text = txtArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtArticulo.Text.Length > 0 Then
                    txtArticulo.Text = Mid(txtArticulo.Text, 1, Len(txtArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(32) Then
                txtArticulo.Text = txtArticulo.Text & " "
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the distinct articles on special-order lines with status 1 or 2, ordered by name.
    ''' When filtering, backslashes and quotes are doubled so the typed text stays inside the MySQL
    ''' string literal, but % and _ still act as LIKE wildcards. A MySqlException is logged and an
    ''' empty table is returned.
    ''' </summary>
    Private Function DataTableArticulos(Optional Filtrar As Boolean = False) As DataTable
        Dim dt As DataTable = New DataTable
        Dim sql As String = ""
        Dim filtro As String

        Try
            If Filtrar Then
                filtro = " AND a.nombre LIKE '%" & txtArticulo.Text.Replace("\", "\\").Replace("'", "''") & "%'"
            Else
                filtro = ""
            End If
            sql = "SELECT a.id_articulo, a.nombre FROM pedidoespecial p INNER JOIN pedidoespecialdetalle pd ON pd.id_pedidoespecial = p.id_pedidoespecial AND pd.id_pedidoespecialsucursal = p.id_sucursal INNER JOIN articulo a ON a.id_articulo = pd.id_articulo WHERE pd.status IN(1,2)" & filtro & " GROUP BY pd.id_articulo ORDER BY a.nombre;"
            Return cnx.DataTable(sql)

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos.. CONSULTA: " & sql)
            Return dt
        End Try
    End Function

    ''' <summary>
    ''' Among rows whose trimmed name equals the trimmed text, the current lblIDArt wins if it
    ''' matches. Otherwise the first matching row is used, and "" is returned when nothing matches.
    ''' For example, with two articles named "PAN" with ids 5 and 9 and lblIDArt "9", the result is
    ''' "9".
    ''' </summary>
    Private Function IdArticuloSeleccionado() As String
        Dim encontrado As String = ""
        For Each rw As DataRow In DataTableArticulos(True).Rows
            If Trim(rw("nombre").ToString()) = Trim(txtArticulo.Text) Then
                If rw("id_articulo").ToString() = lblIDArt.Text Then Return lblIDArt.Text
                If encontrado = "" Then encontrado = rw("id_articulo").ToString()
            End If
        Next
        Return encontrado
    End Function

    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        Try
            ' Empty text leaves the list unchanged.
            If BusquedaArt = False Then
                With mClassArticulo
                    If txtArticulo.Text.Length > 0 Then
                        .LlenarGrid(DataTableArticulos(True))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .m_DataGridView.Focus()
                        .showList()
                    End If
                End With
            End If
            BusquedaArt = False
        Catch exSql As MySqlException
            cnx.Log(exSql.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnbuscarPedido_Click(sender As Object, e As EventArgs) Handles btnbuscarPedido.Click
        ' Uses the same article set as DataTableArticulos, without the name filter. Columns 0 and
        ' 1 of the chosen row fill lblIDArt and txtArticulo.
        Dim sql As String = "SELECT a.id_articulo, a.nombre FROM pedidoespecial p INNER JOIN pedidoespecialdetalle pd ON pd.id_pedidoespecial = p.id_pedidoespecial AND pd.id_pedidoespecialsucursal = p.id_sucursal INNER JOIN articulo a ON a.id_articulo = pd.id_articulo WHERE pd.status IN(1,2) GROUP BY pd.id_articulo ORDER BY a.nombre;"
        Dim controles() As Control = {Me.lblIDArt, Me.txtArticulo}

        ClassBusquedas.Busqueda(cnx.DataTable(sql), controles, {0, 1}, Me, False)
    End Sub

    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        ' A value of 0 is the placeholder row added by llenarCombosHorarios.
        If cmbInicio.SelectedValue <= 0 Then
            ShowMessage.ShowMsg("SELECCIONE UNA HORA DE INICIO")
            Exit Sub
        End If

        If cmbFinal.SelectedValue <= 0 Then
            ShowMessage.ShowMsg("SELECCIONE UNA HORA FINAL")
            Exit Sub
        End If

        If Trim(txtArticulo.Text) = "" Then
            ShowMessage.ShowMsg("SELEECIONE UN ARTICULO PARA BUSCAR")
            Exit Sub
        End If

        ' The id is resolved again because the text may have been edited after a pick from the
        ' search dialog.
        lblIDArt.Text = IdArticuloSeleccionado()

        Dim fechas As String = ""
        Dim estatus As String = ""
        Dim sucursal As String = ""
        Dim sql As String = ""

        gridEspecifico.DataSource = Nothing
        dataHoras.Rows.Clear()

        ' The date filter compares only the date part of the delivery time, inclusive at both
        ' ends.
        If chkFecha.Checked Then
            fechas = " AND DATE(p.fechaentrega) BETWEEN '" & funciones.ConvertirFechaaMysql(dtFechaInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFechaFinal.Value) & "'"
        End If

        If rbEntregados.Checked Then
            estatus = " AND p.entregado = 2"
        End If

        ' The radio buttons are exclusive, so at most one status filter applies. With neither
        ' checked, every delivery state is included.
        If rbEnviados.Checked Then
            estatus = " AND p.entregado = 1"
        End If

        If cmbSucursal.SelectedValue <> 0 Then
            sucursal = " AND p.id_sucursalenviar = '" & cmbSucursal.SelectedValue & "'"
        End If

        ' This probe looks for active orders whose delivery time falls in the slot window on any
        ' date and at any branch, ignoring the other filters. MIN and MAX always return one row,
        ' and it is NULL when nothing matches, which shows lblAviso and stops the search.
        sql = "SELECT MIN(TIME(fechaentrega)) AS INICIO, MAX(TIME(fechaentrega)) AS FIN FROM pedidoespecial p WHERE TIME(fechaentrega) >= '" & funciones.ConvertirHoraaMysql(cmbInicio.Text) & "' AND TIME(fechaentrega) <= '" & funciones.ConvertirHoraaMysql(cmbFinal.Text) & "' AND p.status = 1"
        Dim data = cnx.consulta(sql)
        data.Read()
        Dim horaInicio As Date
        Dim horaFin As Date

        If data.GetValue(0) IsNot DBNull.Value Then
            ' The slot bounds come from the combo selections, not from the MIN and MAX that were
            ' found.
            horaInicio = funciones.ConvertirHoraaMysql(cmbInicio.Text)
            If data.GetValue(0) IsNot DBNull.Value Then
                horaFin = funciones.ConvertirHoraaMysql(cmbFinal.Text)
                lblAviso.Visible = False
            End If

        Else
            lblAviso.Visible = True
            data.Close()
            cnx.Desconectar()
            Exit Sub
        End If

        data.Close()
        cnx.Desconectar()

        If Not dataHoras.Columns.Contains("inicio") Then
            dataHoras.Columns.Add("inicio")
        End If

        If Not dataHoras.Columns.Contains("fin") Then
            dataHoras.Columns.Add("fin")
        End If

        ' Slots are kept when they lie within the chosen start and end, inclusive. For example,
        ' slots 08:00, 10:00 and 12:00 with a start of 10:00 and an end of 12:00 keep 10:00 and
        ' 12:00.
        Dim listaHorarios() As String = Split(cnx.DevolverCAMPO(Me.Name, "SELECT valor FROM configuracionesauditoria WHERE configuracion LIKE '%HORARIOS VENTA%'"), ",")

        Dim horarios As New DataTable
        If Not horarios.Columns.Contains("inicio") Then
            horarios.Columns.Add("inicio")
        End If

        For Each hor As String In listaHorarios
            If CDate(hor) >= horaInicio And CDate(hor) <= horaFin Then
                horarios.Rows.Add(hor)
            End If
        Next

        Dim CasesHoras As String = ""

        For Each rw As DataRow In horarios.Rows
            ' Each slot column sums only the advances whose delivery time equals that slot
            ' exactly, so times between slots land in no column. With no ELSE, a branch with no
            ' match in a slot gets NULL rather than 0.
            CasesHoras &= " ,SUM(CASE WHEN TIME(p.fechaentrega) = '" & funciones.ConvertirHoraaMysql(rw(0)) & "' THEN a.anticipo /*ELSE 0*/ END) AS '" & rw(0) & "'"
        Next

        ' lblIDArt holds the id of the article whose name is in the text box, resolved before the
        ' search. Results are grouped one row per destination branch.
        sql = "SELECT s.nombre AS 'ENVIADO A'" & CasesHoras & " FROM pedidoespecial p INNER JOIN pedidoespecialdetalle pd ON pd.id_pedidoespecial = p.id_pedidoespecial AND pd.id_pedidoespecialsucursal = p.id_sucursal INNER JOIN anticipos a on a.id_pedidoespecial = p.id_pedidoespecial AND a.id_pedidoespecialsucursal = p.id_sucursal  INNER JOIN sucursal s ON s.id_sucursal = p.id_sucursalenviar WHERE s.venta = 1 " & sucursal & fechas & estatus & " AND p.status = 1 AND a.anticipo > 0 AND pd.id_articulo = '" & lblIDArt.Text & "' GROUP BY p.id_sucursalenviar;"
        Dim data2 As DataTable = cnx.DataTable(sql)

        ' The TOTAL row is added before summing. Its cells are still NULL while the loop runs, so
        ' it never adds itself. Column 0 holds the branch name and is skipped. For example, branch
        ' A with 100 and branch B with NULL give a TOTAL of 100.
        data2.Rows.Add()
        data2.Rows(data2.Rows.Count - 1)(0) = "TOTAL"

        Dim total As Double = 0

        For c As Integer = 1 To data2.Columns.Count - 1
            For i As Integer = 0 To data2.Rows.Count - 1
                If Not data2.Rows(i)(c) Is DBNull.Value Then
                    total += data2.Rows(i)(c)
                End If
            Next
            data2.Rows(data2.Rows.Count - 1)(c) = total
            total = 0
        Next

        gridEspecifico.DataSource = data2
        funciones.AlternarColoresGrid(gridEspecifico)

        With gridEspecifico
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        End With
        ' The selection is cleared so that no result row appears selected after binding.
        gridEspecifico.ClearSelection()
    End Sub

    Private Sub chkHora_CheckedChanged(sender As Object, e As EventArgs) Handles chkHora.CheckedChanged
        gbHoras.Enabled = chkHora.Checked
    End Sub

    Private Sub chkFecha_CheckedChanged(sender As Object, e As EventArgs) Handles chkFecha.CheckedChanged
        ' The group is disabled when chkFecha is off, and TSBuscar_Click also skips the date
        ' filter then.
        gbFecha.Enabled = chkFecha.Checked
    End Sub
End Class
