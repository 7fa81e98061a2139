''' <summary>
''' Builds a report of advance payments (anticipos) for a chosen date range, with one row per branch
''' and one column per day, and shows it in a grid. The toolbar search button or F1 starts a search
''' through buscarAnticipos. That method binds the DataTable that crearColumnasDias produces by
''' building one SQL query and running it through the shared connection object. The query is
''' filtered by the payment-type and oxxo checkboxes and by rbEventos. The Excel button exports
''' whatever the grid currently holds.
''' </summary>
Public Class FormReporteAnticiposRollos

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' Created once per form and shared by every search and export, so each query goes through the
    ''' same ClassConexion instance.
    ''' </summary>
    Dim cnx As ClassConexion = New ClassConexion
    Dim funciones As ClassFunciones = New ClassFunciones

    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        Label12.Focus()
        buscarAnticipos()
    End Sub

    Sub buscarAnticipos()
        Dim fecha_inicio = funciones.ConvertirFechaaMysql(dtFechaInicio.Value)
        Dim fecha_final = funciones.ConvertirFechaaMysql(dtFechaFinal.Value)

        ' Clearing the source first lets the new query's column set replace the old one, since
        ' each date range yields a different number of day columns.
        gridEspecifico.DataSource = Nothing
        gridEspecifico.DataSource = crearColumnasDias()
        gridEspecifico.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        funciones.AlternarColoresGrid(gridEspecifico)
        With gridEspecifico
            ' Keeps the SUCURSAL column visible while the user scrolls sideways through many day
            ' columns.
            .Columns(0).Frozen = True
        End With
    End Sub

    Private Function crearColumnasDias() As DataTable

        Dim fechaIni As Date = dtFechaInicio.Value.Date
        Dim fechaFinal As Date = dtFechaFinal.Value.Date

        Dim sumaAnticipos As String = ""
        Dim sumaTotales As String = ""
        Dim where As String = ""
        Dim empresas As String = ""
        Dim oxxo As String = ""
        Dim folio As String = ""
        Dim table As DataTable = New DataTable
        ' Adds one SUM per calendar day, inclusive at both ends, so 1 to 3 of a month gives
        ' SUCURSAL, three date columns and TOTAL, which is five columns.
        While fechaIni <= fechaFinal

            ' The branch query aliases each day column with the date's text, and that becomes the
            ' grid header. The totals query below has no aliases because UNION takes column names
            ' from the first SELECT.
            sumaAnticipos += ",SUM(CASE DATE(a.fechaalta) WHEN '" + funciones.ConvertirFechaaMysql(fechaIni) + "'  THEN a.anticipo ELSE 0 END) AS '" + fechaIni + "'"
            sumaTotales += ",SUM(CASE WHEN DATE(a.fechaalta) = '" + funciones.ConvertirFechaaMysql(fechaIni) + "' THEN a.anticipo ELSE 0 END)"
            fechaIni = fechaIni.AddDays(1)
        End While

        ' Each checkbox adds its own id: chkEfectivo 1, chkTarjeta 2, chkEfectivoTarjeta 3.
        ' Checking the first and third gives " IN( 1,3)".
        where = " AND a.id_tipopagoventa IN("
        If chkEfectivo.Checked = True Then
            where += " 1"
            If chkTarjeta.Checked = True Then
                where += ",2"
            End If
            If chkEfectivoTarjeta.Checked Then
                where += ",3"
            End If
            ' When any payment type is chosen, unchecking chkOxxo excludes oxxo rows. Checking it
            ' adds no oxxo filter.
            If chkOxxo.Checked = False Then
                oxxo = "AND a.oxxo = 0"
            End If
        ElseIf chkTarjeta.Checked = True Then
            where += "2"
            If chkEfectivoTarjeta.Checked Then
                where += ",3"
            End If
            If chkOxxo.Checked = False Then
                oxxo = "AND a.oxxo = 0"
            End If
        ElseIf chkEfectivoTarjeta.Checked Then
            where += "3"
            If chkOxxo.Checked = False Then
                oxxo = "AND a.oxxo = 0"
            End If
        ElseIf chkOxxo.Checked = True Then
            where = ""
            oxxo = " AND a.oxxo = 1"
        Else
            where = ""
        End If
        ' The closing parenthesis is added only when the IN list was started and not cleared.
        If where <> "" Then
            where += ")"
        End If

        Dim Sql As String = ""
        ' With rbEventos, the LEFT JOIN plus IS NULL keeps only advances whose order does not
        ' contain article 598. The second branch uses an INNER JOIN and keeps only those that do.
        ' Both parts of each UNION must carry the same filters so the totals row matches the
        ' branch rows.
        If rbEventos.Checked Then

            Sql = "SELECT s.nombre AS SUCURSAL" + sumaAnticipos + " ,SUM(a.anticipo) AS TOTAL FROM anticipos a INNER JOIN sucursal s ON s.id_sucursal = a.id_sucursal LEFT JOIN (select distinct p.id_pedidoespecial  from pedidoespecial p  inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial AND p.id_sucursal = pd.id_sucursal  where pd.id_articulo = 598 and p.status = 1) T ON T.id_pedidoespecial = a.id_pedidoespecial  WHERE DATE(a.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtFechaInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFechaFinal.Value) & "' AND T.id_pedidoespecial IS NULL AND a.status = 1" & where & oxxo & " GROUP BY s.id_sucursal UNION SELECT  CONVERT('TOTALES:' USING utf8)" & sumaTotales & " ,SUM(a.anticipo) AS TOTAL FROM anticipos a  LEFT JOIN (select p.id_pedidoespecial  from pedidoespecial p  inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial AND p.id_sucursal = pd.id_sucursal  where pd.id_articulo = 598 and p.status = 1) T ON T.id_pedidoespecial = a.id_pedidoespecial  WHERE DATE(a.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtFechaInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFechaFinal.Value) & "' AND T.id_pedidoespecial IS NULL AND a.status = 1" & where & oxxo & ";"
        Else
            Sql = "SELECT s.nombre AS SUCURSAL" + sumaAnticipos + " ,SUM(a.anticipo) AS TOTAL FROM anticipos a INNER JOIN sucursal s ON s.id_sucursal = a.id_sucursal INNER JOIN (select distinct p.id_pedidoespecial  from pedidoespecial p  inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial AND p.id_sucursal = pd.id_sucursal  where pd.id_articulo = 598 and p.status = 1) T ON T.id_pedidoespecial = a.id_pedidoespecial  WHERE DATE(a.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtFechaInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFechaFinal.Value) & "' AND a.status = 1" & where & oxxo & " GROUP BY s.id_sucursal UNION SELECT  CONVERT('TOTALES:' USING utf8)" & sumaTotales & " ,SUM(a.anticipo) AS TOTAL FROM anticipos a  INNER JOIN (select distinct p.id_pedidoespecial  from pedidoespecial p  inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial AND p.id_sucursal = pd.id_sucursal  where pd.id_articulo = 598 and p.status = 1) T ON T.id_pedidoespecial = a.id_pedidoespecial  WHERE DATE(a.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtFechaInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFechaFinal.Value) & "' AND a.status = 1" & where & oxxo & ";"
        End If

        ' The branch rows come first and are grouped by branch. The totals row has no GROUP BY, so
        ' it adds a single row summed over all branches.
        table = cnx.DataTable(Sql)
        Return table

    End Function

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormReporteAnticiposRollos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F1 Then
            ' F1 follows the same path as clicking the search button.
            TSBuscar.PerformClick()
        End If
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' The export is skipped on an empty grid. The panel holding the progress bar and
        ' percentage label is shown only while GuardarExcel runs.
        If gridEspecifico.RowCount > 0 Then
            pnlExcel.Visible = True
            funciones.Centrar(pnlExcel)
            funciones.GuardarExcel(ProgressBarAreas, gridEspecifico, lblPorcentaje, "", True, True)
            pnlExcel.Visible = False
        End If
    End Sub
End Class
