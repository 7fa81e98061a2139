''' <summary>
''' Builds special-order reports from the database on two tabs and refreshes a side grid of
''' undelivered articles. The general tab turns payment, delivery, branch, article and date controls
''' into a WHERE clause and lists one row per order detail, coloured by payment state. The specific
''' tab takes one article chosen through btnbuscarPedido and pivots its quantities into one column
''' per configured sales time slot inside the chosen slot range, one row per destination branch,
''' with a TOTAL row added locally. Shown must run before typing in txtArticulo, because it creates
''' the search helper that the text handler uses. The field table keeps the last general result so
''' that txtBuscar can filter it.
''' </summary>
Public Class FormReportePedidosEspeciales
    ''' <summary>
    ''' Shared connection helper used by every query and by the error log. reporteEspecifico closes
    ''' its reader and calls Desconectar by hand after the raw consulta call.
    ''' </summary>
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    ''' <summary>
    ''' Holds the last general-report result. txtBuscar_TextChanged filters this table, so it goes
    ''' stale until reporteGeneral runs again.
    ''' </summary>
    Dim table As DataTable = New DataTable
    ''' <summary>
    ''' Cleared on every specific run and by btnLimpiar. Its inicio and fin columns are added only
    ''' once, the first time reporteEspecifico gets past the slot check.
    ''' </summary>
    Dim dataHoras As New DataTable("horas")
    ''' <summary>
    ''' Created in the Shown handler, so txtArticulo_TextChanged depends on Shown having run first.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid

    Private Sub FormReportePedidosEspeciales_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The helper binds txtArticulo to DataGridBusquedaCodigo; the results list opens 400 high
        ' with column 1 as its default.
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 68
        End With
        buscarPedidos()
        consultaArticulos()
        llenarCombosHorarios(cmbInicio, cmbFinal)
    End Sub

    ''' <summary>
    ''' Reads the comma-separated HORARIOS VENTA setting and fills cmbInicio and cmbFinal directly.
    ''' Each combo gets its own DataTable so choosing a value in one does not move the other, as
    ''' would happen with a shared binding source.
    ''' </summary>
    Private Sub llenarCombosHorarios(ByVal ParamArray cmb As ComboBox())

        ' Entries are split on "," and not trimmed, so any spaces in the setting stay in the
        ' display text that reporteEspecifico later parses.
        Dim str As String() = Split(cnx.DevolverCAMPO(Me.Name, "SELECT valor FROM configuracionesauditoria WHERE configuracion = 'HORARIOS VENTA';"), ",")

        Dim tableInicio As New DataTable
        Dim tableFinal As New DataTable

        tableInicio.Columns.Add("id")
        tableInicio.Columns.Add("horario")
        ' Row with id 0 is the placeholder at the top of each list.
        tableInicio.Rows.Add("0", "SELECCIONE HORARIO")

        tableFinal.Columns.Add("id")
        tableFinal.Columns.Add("horario")
        tableFinal.Rows.Add("0", "SELECCIONE HORARIO")

        For i = 0 To str.Length - 1
            ' Slot ids are 1-based positions: a setting of "10:00,12:00" gives ids 1 and 2 after
            ' the placeholder 0.
            tableInicio.Rows.Add(i + 1, str(i))
            tableFinal.Rows.Add(i + 1, str(i))
        Next

        cmbInicio.DataSource = tableInicio
        cmbInicio.DisplayMember = "horario"
        cmbInicio.ValueMember = "id"

        cmbFinal.DataSource = tableFinal
        cmbFinal.DisplayMember = "horario"
        cmbFinal.ValueMember = "id"

    End Sub

    ''' <summary>
    ''' Totals the quantity of each article in active, undelivered (entregado = 0) orders, one row
    ''' per article, sorted by name.
    ''' </summary>
    Private Sub consultaArticulos()
        Dim QueryArticulosApartados As String = " SELECT a.id_articulo, a.nombre AS ARTICULO, SUM(pd.cantidad) AS CANTIDAD " &
        "FROM pedidoespecial p " &
        " INNER JOIN pedidoespecialdetalle pd ON pd.id_pedidoespecial = p.id_pedidoespecial AND pd.id_pedidoespecialsucursal = p.id_sucursal " &
        " INNER JOIN articulo a ON a.id_articulo = pd.id_articulo " &
        " WHERE p.status = 1 AND pd.status = 1  AND p.entregado = 0 GROUP BY pd.id_articulo ORDER BY a.nombre;"

        Dim dtArticulos As DataTable = cnx.DataTable(QueryArticulosApartados)
        gridArticulosApartados.DataSource = dtArticulos
        gridArticulosApartados.AutoResizeColumns()

        With gridArticulosApartados
            ' The id column is hidden but still holds the value that
            ' gridArticulosApartados_CellDoubleClick reads from index 0.
            .Columns(0).Visible = False
        End With

        gridArticulosApartados.ClearSelection()

        funciones.AlternarColoresGrid(gridArticulosApartados)

    End Sub

    ''' <summary>
    ''' Chooses the report by the selected tab. The specific report needs an article in lblIDArt,
    ''' set through btnbuscarPedido, and stops with a message when it is empty.
    ''' </summary>
    Private Sub buscarPedidos()
        If tbReportes.SelectedIndex = 0 Then  'REPORTE GENERAL
            reporteGeneral()
        End If

        If tbReportes.SelectedIndex = 1 Then  'REPORTE ESPECIFICO
            If lblIDArt.Text = "" Then
                ShowMessage.ShowMsg("PORFAVOR SELECCION UN ARTICULO PARA MOSTRAR")
                Return
            End If
            reporteEspecifico()
        End If

    End Sub

    Private Sub reporteGeneral()
        Try
            Dim QueryBuscarPedidos As String = ""
            Dim sql As String = ""
            Dim identificador As String = ""
            Dim sucursal As String = ""
            Dim fechas As String = ""
            Dim estados As String = ""
            Dim estadoEnviado As String = ""

            ' Payment filter. Pagados alone gives " AND (p.pagado = 1)", Sin pagar alone gives "
            ' AND p.pagado = 0", and both give " AND (p.pagado = 1 OR p.pagado = 0)". With neither
            ' checked there is no payment filter.
            If chkPagados.Checked Then
                identificador = identificador & " AND (p.pagado = 1)"
                If chkSinPagar.Checked Then
                    ' Removing ")" from " AND (p.pagado = 1)" leaves the parenthesis open so the
                    ' OR term can close it.
                    identificador = identificador.Replace(")", "")
                    identificador = identificador & " OR p.pagado = 0)"
                End If
            Else
                If chkSinPagar.Checked Then
                    identificador = identificador & " AND p.pagado = 0"
                End If
            End If

            ' The delivery term opens the WHERE clause, so it has no leading AND and is never
            ' empty. Enviados alone gives IN(1), both give IN(1,2), Entregados alone gives = 2,
            ' and neither gives = 0.
            If chkEnviados.Checked Then
                estadoEnviado = " p.entregado IN(1)"
                If chkEntregados.Checked Then
                    ' "p.entregado IN(1)" becomes "p.entregado IN(1", and appending ",2)"
                    ' completes the list.
                    estadoEnviado = estadoEnviado.TrimEnd.TrimEnd(")"c)
                    estadoEnviado = estadoEnviado & ",2)"
                End If
            Else
                If chkEntregados.Checked Then
                    estadoEnviado = "p.entregado = 2"
                Else
                    estadoEnviado = "p.entregado  = 0"
                End If
            End If

            ' lblIdArticulo is cleared at the end of each successful run, so an article picked by
            ' double-click or by btnProducto filters only the next search.
            If lblIdArticulo.Text <> "" Then
                sql = " AND pd.id_articulo = '" & lblIdArticulo.Text & "'"
            End If

            ' Value 0 is the "TODAS LAS SUCURSALES" row added in Load; any other branch filters on
            ' the destination branch.
            If cmbSucursal.SelectedValue <> 0 Then
                sucursal = " AND p.id_sucursalenviar = '" & cmbSucursal.SelectedValue & "'"
            End If

            If ChkporFecha.Checked Then
                ' An inverted date range stops the search and leaves the grid holding the previous
                ' results.
                If dtInicio.Value > dtFinal.Value Then
                    ShowMessage.ShowMsg("Porfavor seleccione una fecha")
                    Exit Sub
                End If
                fechas = " AND DATE(p.fechaentrega) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "'"
            End If

            ' When the selected branch id is 1, the destination-branch filter is replaced by a
            ' filter on the branch that created the order.
            If cmbSucursal.SelectedValue = 1 Then
                sucursal = " AND p.id_sucursal = '" & cmbSucursal.SelectedValue & "'"
            End If

            ' @anticipo is assigned inside the ANTICIPO column and reused by FALTANTE on the same
            ' row. A total of 500 with active advances of 200 shows FALTANTE 300.00. With no
            ' advances, SUM is NULL and so are both columns. The query returns one row per detail
            ' line, so an order with several products appears several times.
            QueryBuscarPedidos = "SELECT p.id_pedidoespecial AS 'id_pedidoespecial',p.id_sucursal AS 'sucursal',s.nombre AS 'SUCURSAL ALTA' ,CONCAT(c.nombre,' ',c.apellido) AS CLIENTE ,IFNULL(DATE(p.fechaentrega), '-') AS 'FECHA ENTREGA',IF(pagado = 1, 'PAGADO', 'SIN PAGAR') AS ESTADO ,s2.nombre AS 'ENVIADO A '," &
                "a.nombre AS 'PRODUCTO',pd.cantidad AS CANTIDAD ,FORMAT(@anticipo := (SELECT SUM(anticipo) FROM anticipos WHERE id_pedidoespecial = p.id_pedidoespecial AND " &
                "id_pedidoespecialsucursal = p.id_sucursal AND status = 1),2) AS ANTICIPO ,p.pagototal AS TOTAL,FORMAT((p.pagototal - @anticipo),2) AS FALTANTE,IFNULL(p.observaciones,'-') AS OBSERVACIONES " &
                "FROM pedidoespecial p " &
                "INNER JOIN pedidoespecialdetalle pd ON pd.id_pedidoespecial = p.id_pedidoespecial AND pd.id_pedidoespecialsucursal = p.id_sucursal " &
                "INNER JOIN articulo a ON a.id_articulo = pd.id_articulo " &
                "INNER JOIN cliente c ON c.id_cliente  = p.id_cliente AND c.id_sucursal = p.id_clientesucursal " &
                "INNER JOIN sucursal s ON s.id_sucursal = p.id_sucursal " &
                "INNER JOIN sucursal s2 ON s2.id_sucursal = p.id_sucursalenviar " &
                "WHERE " & estadoEnviado & sql & sucursal & fechas & identificador & " AND p.status = 1 and pd.status = 1 ORDER BY id_pedidoespecial DESC;"


            ' Stored in the field so that txtBuscar can filter the same data later.
            table = cnx.DataTable(QueryBuscarPedidos)
            gridReporte.DataSource = table
            lblContadorBusqueda.Text = "SE ENCONTRARON " & gridReporte.RowCount & " PEDIDOS"
            funciones.AlternarColoresGrid(gridReporte)

            With gridReporte
                ' Hides the order id and creating-branch columns. colorear finds ESTADO by name,
                ' so that alias must not change.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            End With
            lblIdArticulo.Text = ""
            colorear()
        Catch ex As Exception
            ' Failures are only logged; the grid keeps whatever it showed before.
            cnx.Log(ex.Message, Me.Name, "Reporte General")
        End Try
    End Sub

    Private Sub reporteEspecifico()
        Try
            Dim tabla As String = ""
            Dim inner As String = ""
            Dim campos As String = ""
            Dim where As String = ""
            Dim fechas As String = ""
            Dim estado As String = ""
            Dim busSuc As String = ""


            gridEspecifico.DataSource = Nothing
            dataHoras.Clear()
            ' Filters on the delivery date or the creation date depending on the radio button;
            ' with neither radio checked there is no date filter.
            If chkFecha.Checked Then
                If rbEntrega.Checked Then
                    fechas = " AND DATE(p.fechaentrega) BETWEEN '" & funciones.ConvertirFechaaMysql(dtFechaInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFechaFinal.Value) & "'"
                End If
                If rbAlta.Checked Then
                    fechas = " AND DATE(p.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtFechaInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFechaFinal.Value) & "'"
                End If

            End If

            ' If neither status radio is checked, orders of every entregado value are included.
            If rbEntregados2.Checked Then
                estado = " AND p.entregado = 2"
            End If
            If rbEnviados.Checked Then
                estado = " AND p.entregado = 1"
            End If

            If cmbSucursal2.SelectedValue <> 0 Then
                busSuc = " AND p.id_sucursalenviar = '" & cmbSucursal2.SelectedValue & "'"
            End If

            ' Only checks that some active order has a delivery time between the two chosen slots;
            ' MIN returns NULL when no row matches, and that NULL is what the next check tests.
            Dim QueryBuscarHorario1 As String = "SELECT MIN(TIME(fechaentrega)) AS INICIO, MAX(TIME(fechaentrega)) AS FIN FROM pedidoespecial p WHERE TIME(fechaentrega) >= '" & funciones.ConvertirHoraaMysql(cmbInicio.Text) & "' AND TIME(fechaentrega) <= '" & funciones.ConvertirHoraaMysql(cmbFinal.Text) & "' AND p.status = 1"

            Dim dr = cnx.consulta(QueryBuscarHorario1)
            dr.Read()

            Dim iniciador As Date
            Dim finalizacion As Date

            If Not dr.GetValue(0) Is DBNull.Value Then
                ' The bounds come from the combo text, not from the MIN and MAX the query
                ' returned.
                iniciador = funciones.ConvertirHoraaMysql(cmbInicio.Text)
                If Not dr.GetValue(0) Is DBNull.Value Then

                    finalizacion = funciones.ConvertirHoraaMysql(cmbFinal.Text)
                    lblAviso.Visible = False
                End If
            Else
                ' No order falls in the slot range: the notice is shown and the reader and
                ' connection are closed before leaving.
                lblAviso.Visible = True
                dr.Close()
                cnx.Desconectar()
                Exit Sub
            End If
            dr.Close()
            cnx.Desconectar()

            If Not dataHoras.Columns.Contains("inicio") Then
                dataHoras.Columns.Add("inicio")
            End If

            If Not dataHoras.Columns.Contains("fin") Then
                dataHoras.Columns.Add("fin")
            End If
            ' Uses a LIKE match on the setting name, while llenarCombosHorarios uses an exact
            ' match.
            Dim str As String() = Split(cnx.DevolverCAMPO(Me.Name, "SELECT valor FROM configuracionesauditoria WHERE configuracion LIKE '%HORARIOS VENTA%'"), ",")

            '/Agregando columnas de horarios
            Dim dtHoras As New DataTable
            If Not dtHoras.Columns.Contains("inicio") Then
                dtHoras.Columns.Add("inicio")
            End If

            ' Keeps the configured slots between the chosen bounds, both ends included. With
            ' "10:00,12:00,14:00" and a range of 10:00 to 12:00, the columns are 10:00 and 12:00.
            ' An entry that CDate cannot parse throws and is logged by the Catch.
            For Each horario As String In str
                If CDate(horario) >= iniciador And CDate(horario) <= finalizacion Then
                    dtHoras.Rows.Add(horario)
                End If
            Next

            Dim campos2 As String = ""
            For Each row As DataRow In dtHoras.Rows
                ' Each slot becomes a conditional SUM named after the slot text. Only delivery
                ' times exactly equal to a slot are counted, so a 10:30 delivery lands in no
                ' column, and a slot with no match is NULL.
                campos2 = campos2 & " ,SUM(CASE WHEN TIME(p.fechaentrega) = '" & funciones.ConvertirHoraaMysql(row(0)) & "' THEN pd.cantidad END) AS '" & row(0) & "'"
            Next

            ' One row per destination branch, limited to sales branches (venta = 1) and to the
            ' selected article.
            tabla = "SELECT s.nombre AS 'ENVIADO A'" & campos2 & " FROM pedidoespecial p INNER JOIN pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial AND pd.id_pedidoespecialsucursal = p.id_sucursal INNER JOIN sucursal s ON s.id_sucursal = p.id_sucursalenviar WHERE s.venta = 1 AND pd.id_articulo = '" & lblIDArt.Text & "'" & busSuc & fechas & estado & " AND p.status = 1 AND pd.status = 1 GROUP BY p.id_sucursalenviar;"


            Dim dtReporteEspecifico As DataTable = cnx.DataTable(tabla)

            ' Appends the totals row with the label in the branch-name column; its other cells
            ' stay DBNull until the loop below fills them.
            dtReporteEspecifico.Rows.Add()
            dtReporteEspecifico.Rows(dtReporteEspecifico.Rows.Count - 1)(0) = "TOTAL"

            Dim Total As Double = 0
            ' Sums each slot column down every row, skipping nulls; the new totals row adds
            ' nothing because it is still null. Column values 3, null and 5 give 8.
            For i = 1 To dtReporteEspecifico.Columns.Count - 1
                For ind = 0 To dtReporteEspecifico.Rows.Count - 1
                    If Not dtReporteEspecifico.Rows(ind)(i) Is DBNull.Value Then
                        Total += dtReporteEspecifico.Rows(ind)(i)
                    End If
                Next
                dtReporteEspecifico.Rows(dtReporteEspecifico.Rows.Count - 1)(i) = Total
                Total = 0
            Next

            gridEspecifico.DataSource = dtReporteEspecifico

            funciones.AlternarColoresGrid(gridEspecifico)
            With gridEspecifico
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            End With
            gridEspecifico.ClearSelection()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "reporteEspecifico")
        End Try

    End Sub

    ''' <summary>
    ''' Paints PAGADO rows light green and every other row salmon. It is called again after sorting
    ''' and after text filtering so that the colours stay with their rows.
    ''' </summary>
    Private Sub colorear()
        For Each d As DataGridViewRow In gridReporte.Rows
            If d.Cells("ESTADO").Value = "PAGADO" Then
                d.DefaultCellStyle.BackColor = Color.LightGreen
            Else
                d.DefaultCellStyle.BackColor = Color.Salmon
            End If
        Next
    End Sub

    Private Sub gridReporte_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub pbtn_cerrar_Click(sender As Object, e As EventArgs) Handles pbtn_cerrar.Click
        Me.pnlArticulos.Visible = False
    End Sub

    ''' <summary>
    ''' Escape hides the articles panel if it is open. Then it hides the totals panel if that is
    ''' open, and otherwise closes the form.
    ''' </summary>
    Private Sub FormReportePedidosEspeciales_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If pnlArticulos.Visible = True Then
                pnlArticulos.Visible = False
            End If
            If pnlTotalVentas.Visible = True Then
                pnlTotalVentas.Visible = False
            Else
                Me.Close()
            End If

        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs)
        buscarPedidos()
    End Sub

    Private Sub txtNombre_TextChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Filters the stored general result by the chosen criterion into gridArticulos, then recolours
    ''' gridReporte.
    ''' </summary>
    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        Call ClassBusquedas.BuscarDataGrid(ComboCriterio.Text, table, txtBuscar.Text, gridArticulos, Nothing, "")
        colorear()
    End Sub

    ''' <summary>
    ''' Both branch combos get an id 0 "TODAS LAS SUCURSALES" row through the UNION; the report
    ''' methods treat 0 as no branch filter.
    ''' </summary>
    Private Sub FormReportePedidosEspeciales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cnx.LlenarCombo("SELECT 'CLIENTE' AS nombre,0 AS id_criterio", ComboCriterio, "nombre", "id_criterio")
        cnx.LlenarCombo("SELECT 'TODAS LAS SUCURSALES' AS NOMBRE,0 as id_sucursal UNION SELECT nombre,id_sucursal FROM sucursal WHERE venta = 1 OR administrativo = 1", cmbSucursal, "nombre", "id_sucursal")
        cnx.LlenarCombo("SELECT 'TODAS LAS SUCURSALES' AS NOMBRE,0 as id_sucursal UNION SELECT nombre,id_sucursal FROM sucursal WHERE venta = 1 OR administrativo = 1", cmbSucursal2, "nombre", "id_sucursal")
    End Sub

    Private Sub btnBuscar_Click_1(sender As Object, e As EventArgs)
        buscarPedidos()
    End Sub

    ''' <summary>
    ''' When True, the next change to txtArticulo skips the search list, and the handler then resets
    ''' it to False.
    ''' </summary>
    Public BusquedaArt As Boolean = False

    Private Sub btnProducto_Click(sender As Object, e As EventArgs) Handles btnProducto.Click
        ' The article list comes from DataTableArticulos without a name filter, and the choice is
        ' written to lblIdArticulo and txtProducto for the general report.
        ClassBusquedas.MuestraArticulo(DataTableArticulos, lblIdArticulo, txtProducto, 0, 1, Me, 5, Nothing, 0)
    End Sub

    ''' <summary>
    ''' Lists articles found in detail lines with status 1 or 2, filtered by txtArticulo (escaped
    ''' for MySQL) when Filtrar is True. On a MySQL error it logs the query and returns an empty
    ''' table.
    ''' </summary>
    Private Function DataTableArticulos(Optional ByVal Filtrar As Boolean = False) As DataTable
        Dim table As New DataTable
        Dim QueryBuscar As String = ""

        Try
            Dim flTrato As String
            If Filtrar Then
                flTrato = " AND a.nombre LIKE '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtArticulo.Text) & "%'"
            Else
                flTrato = ""
            End If

            QueryBuscar = "SELECT a.id_articulo, a.nombre FROM pedidoespecial p " &
                    "INNER JOIN pedidoespecialdetalle pd ON pd.id_pedidoespecial = p.id_pedidoespecial AND pd.id_pedidoespecialsucursal = p.id_sucursal " &
                    "INNER JOIN articulo a ON a.id_articulo = pd.id_articulo WHERE pd.status IN(1,2)" & flTrato & " GROUP BY pd.id_articulo ORDER BY a.nombre;"

            table = cnx.DataTable(QueryBuscar)

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos.. CONSULTA: " & QueryBuscar)
            Return table
        End Try
        Return table
    End Function

    Private Sub gridArticulosApartados_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        ' Reads the hidden id in column 0 of the current row and reruns the report for the active
        ' tab.
        lblIdArticulo.Text = gridArticulosApartados(0, gridArticulosApartados.CurrentRow.Index).Value
        buscarPedidos()
    End Sub

    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        ' Refreshes both the report and the pending-articles grid, then clears row selection in
        ' both.
        lblAviso.Focus()
        buscarPedidos()
        consultaArticulos()
        For Each row As DataGridViewRow In gridReporte.Rows
            row.Selected = False
        Next
        For Each row As DataGridViewRow In gridArticulosApartados.Rows
            row.Selected = False
        Next
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Exports whichever tab's grid is active; the progress panel is centred and shown only
        ' while GuardarExcel runs.
        pnlExcel.Visible = True
        funciones.Centrar(pnlExcel)
        If tbReportes.SelectedIndex = 0 Then  'REPORTE GENERAL
            funciones.GuardarExcel(ProgressBarAreas, gridReporte, lblPorcentaje, "", True, True)
        End If

        If tbReportes.SelectedIndex = 1 Then  'REPORTE ESPECIFICO
            funciones.GuardarExcel(ProgressBarAreas, gridEspecifico, lblPorcentaje, "", True, True)
        End If
        pnlExcel.Visible = False
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub ChkporFecha_CheckedChanged(sender As Object, e As EventArgs) Handles ChkporFecha.CheckedChanged
        dtInicio.Enabled = ChkporFecha.Checked
        dtFinal.Enabled = ChkporFecha.Checked
    End Sub

    Private Sub gridReporte_Sorted(sender As Object, e As EventArgs) Handles gridReporte.Sorted
        colorear()
    End Sub

    Private Sub tpEspecifico_Click(sender As Object, e As EventArgs) Handles tpEspecifico.Click

    End Sub

    Private Sub tpEspecifico_Enter(sender As Object, e As EventArgs) Handles tpEspecifico.Enter

    End Sub

    Private Sub btnbuscarPedido_Click(sender As Object, e As EventArgs) Handles btnbuscarPedido.Click
        ' Same article list as DataTableArticulos without the name filter. The chosen id and name
        ' go to lblIDArt and txtArticulo, which the specific report requires.
        Dim qr As String = "SELECT a.id_articulo, a.nombre FROM pedidoespecial p " &
         "INNER JOIN pedidoespecialdetalle pd ON pd.id_pedidoespecial = p.id_pedidoespecial AND pd.id_pedidoespecialsucursal = p.id_sucursal " &
         "INNER JOIN articulo a ON a.id_articulo = pd.id_articulo WHERE pd.status IN(1,2) GROUP BY pd.id_articulo ORDER BY a.nombre;"

        Dim dt As DataTable = cnx.DataTable(qr)
        ClassBusquedas.Busqueda(dt, {lblIDArt, txtArticulo}, {0, 1}, Me, False)
    End Sub

    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click
        ' Clearing lblIDArt makes buscarPedidos refuse the specific report until a new article is
        ' chosen.
        lblIDArt.Text = ""
        dataHoras.Clear()
        gridEspecifico.DataSource = Nothing
    End Sub

    Private Sub chkFecha_CheckedChanged(sender As Object, e As EventArgs) Handles chkFecha.CheckedChanged
        dtFechaInicio.Enabled = chkFecha.Checked
        dtFechaFinal.Enabled = chkFecha.Checked
    End Sub

    Private Sub DataGridView1_KeyPress(sender As Object, e As KeyPressEventArgs)
        Try
            ' Letters, digits, backspace (8) and space (32) typed in the grid are applied to
            ' txtArticulo, which fires its TextChanged search again.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticulo.Text = txtArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(8) Then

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
    ''' Non-empty text reloads the search grid with the name filter and opens the list; empty text
    ''' leaves the list unchanged.
    ''' </summary>
    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged

        Try
            If Not BusquedaArt Then
                With mClassArticulo
                    If txtArticulo.Text.Length > 0 Then
                        .LlenarGrid(DataTableArticulos(True))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .m_DataGridView.Focus()
                        .showList()
                    Else
                    End If
                End With
            End If

            BusquedaArt = False

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
            Exit Sub
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user keep typing while focus is in the results grid. Letters, digits, backspace and
    ''' space edit txtArticulo so the search refines itself.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticulo.Text = txtArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(8) Then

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

    Private Sub btnVentasSucursal_Click(sender As Object, e As EventArgs) Handles btnVentasSucursal.Click
        ' Totals the quantity per destination branch for the article id written in the query. It
        ' uses the general tab's date pickers whether or not ChkporFecha is checked.
        Dim query As String = " SELECT s.nombre, SUM(pd.cantidad) FROM pedidoespecial p INNER JOIN pedidoespecialdetalle pd ON pd.id_pedidoespecial = p.id_pedidoespecial AND pd.id_pedidoespecialsucursal = p.id_sucursal INNER JOIN sucursal s ON s.id_sucursal = p.id_sucursalenviar WHERE p.status = 1 AND pd.status = 1 AND pd.id_articulo = 598 AND DATE(Fechaentrega) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' GROUP BY p.id_sucursalenviar;"
        Dim dt As DataTable = cnx.DataTable(query)
        Dim total As Decimal = 0
        For Each row As DataRow In dt.Rows
            total += row(1)
        Next
        ' Adds a TOTAL row holding the sum of column 1 from every returned row.
        dt.Rows.Add()
        dt.Rows(dt.Rows.Count - 1)(0) = "TOTAL"
        dt.Rows(dt.Rows.Count - 1)(1) = total
        gridVentasSucursal.DataSource = dt
        funciones.AlternarColoresGrid(gridVentasSucursal)
        pnlTotalVentas.Visible = True
        funciones.Centrar(pnlTotalVentas)
        With gridVentasSucursal
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        End With
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        pnlTotalVentas.Visible = False
    End Sub

    Private Sub gridReporte_CellDoubleClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles gridReporte.CellDoubleClick

    End Sub

End Class
