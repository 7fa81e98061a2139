''' <summary>
''' Shows, for each selling branch and each day of a chosen date range, the amounts of card sales in
''' a grid that can be exported, with a totals row at the bottom. A search clears the grid, starts
''' the wait splash and picks one of two multi-statement MySQL scripts depending on chkAplicacion.
''' It runs the script, binds the single result set, formats the columns and highlights the totals
''' row through the hidden Orden column. Both scripts fill session temporary tables, use
''' GROUP_CONCAT to generate a SELECT with one column group per day, and run that SELECT with
''' PREPARE/EXECUTE. The checked variant covers a different set of card payments and adds a
''' commission and a net column for each day.
''' </summary>
Public Class FormAnalisisDetalleVentaTarjeta
    ''' <summary>
    ''' Shared connection helper: it runs the queries, writes the audit entry and logs the errors
    ''' caught in this form.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Helper for date-to-MySQL text conversion, turning image bytes into an image, closing the
    ''' wait splash and exporting to Excel.
    ''' </summary>
    Dim funciones As New ClassFunciones
    Dim IDSucursal As Integer = 0
    Dim FechaA As String = ""
    Dim FechaAFin As String = ""
    Dim Sucursal As String = ""
    ''' <summary>
    ''' A single instance serves the whole life of the form. limpiar binds it to the grid as the
    ''' empty state, and each search then binds the script's own table in its place.
    ''' </summary>
    Dim AnalisisTable As New DataTable("UnidadPiezas")

    Private Sub FormAnalisisDetalleVentaTarjeta_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        limpiar()
    End Sub
    ''' <summary>
    ''' Runs before Shown, so the logo is in place before limpiar clears the grid for the first
    ''' time.
    ''' </summary>
    Private Sub FormAnalisisDetalleVentaTarjeta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' If several images have status 1, the last row read wins. If there are none, imglogo
        ' keeps whatever it already held.
        For Each d In dt.Rows
            imglogo = funciones.Bytes_Imagen(d(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
#Region "Funciones"
    ''' <summary>
    ''' Builds the one-column placeholder table once; later calls only clear its rows, so the column
    ''' is never added twice. SUCURSAL matches the DataPropertyName of the grid's branch column.
    ''' </summary>
    Private Sub CrearDataTableAnalisis()
        Try
            If AnalisisTable.Columns.Contains("SUCURSAL") Then
                AnalisisTable.Rows.Clear()
            Else
                With AnalisisTable
                    .Columns.Add("SUCURSAL", Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception
            ' If this fails, the error is only logged, and the caller still binds whatever the
            ' table holds.
            cnx.Log(ex.Message, Me.Name, "CrearDataTableAnalisis()")
        End Try
    End Sub
#End Region
#Region "PROCESOS DE CADA CONSULTA"
    ''' <summary>
    ''' The query runs on the UI thread while FormPrincipal's background worker shows the wait
    ''' splash. RunWorkerAsync throws InvalidOperationException if that worker is still busy, and
    ''' nothing here catches it.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        limpiar()
        formulario = Me
        Enabled = False
        FormPrincipal.bgwEspera.RunWorkerAsync()
        ' The two scripts return different columns. The formatting after binding therefore depends
        ' only on the Orden column and the branch column name.
        If chkAplicacion.Checked = False Then
            Call IniciarAnalisis()
        Else
            Call IniciarAnalisisAplicacion()
        End If
        ' Runs after either branch returns, even when that branch caught and logged an error,
        ' because both branches catch every exception themselves.
        funciones.quitarSplashEspera()
    End Sub
    ''' <summary>
    ''' Runs the unchecked report. Every step after the binding assumes the script's column layout:
    ''' Orden first, then the branch name, one column per day and TOTAL last.
    ''' </summary>
    Private Sub IniciarAnalisis()
        Dim Consulta As String = ""
        Try
            CrearDataTableAnalisis()
            ' FechaA and FechaAFin feed only the audit text and the label. The scripts take their
            ' dates from the pickers' Value.
            FechaA = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
            FechaAFin = funciones.ConvertirFechaaMysql(DateTimeFechaFin.Text)

            ' The audit entry is written before the script runs, so the search is recorded even
            ' when the query then fails.
            cnx.auditoriaSystem(Me.Name, "ADMINISTRATIVO", "ANALISIS DETALLE VENTA DE " & Sucursal & " de la Fecha: " & FechaA & " a la fecha: '" & FechaAFin & "'")
            DataGridAnalisisVenta.Visible = True
            Consulta = ConsultaSinAplicacion()
            ' Binding the returned table replaces the placeholder, and the grid's columns now come
            ' from the script. For that reason, all the formatting below must come after this
            ' line.
            DataGridAnalisisVenta.DataSource = cnx.DataTable(Consulta)

            lblCorte.Text = " Información de la Fecha: '" & FechaA & " '  a la fecha: '" & FechaAFin & "'"
            ' Column 0 is Orden, the script's first column. It is hidden rather than removed
            ' because the highlighting loop below still reads it by name.
            DataGridAnalisisVenta.Columns(0).Visible = False
            For Each col As DataGridViewColumn In DataGridAnalisisVenta.Columns
                ' Every column except the branch name, including Orden and each day, is
                ' right-aligned with two decimals.
                If col.Name <> "SUCURSALDETALLE" Then
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    col.DefaultCellStyle.Format = "N2"
                Else
                    col.Width = 200
                End If
            Next
            With DataGridAnalisisVenta
                ' The band colours are set only when rows came back, so an empty result leaves the
                ' grid's previous row styles unchanged.
                If .RowCount > 0 Then
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With
            For Each row As DataGridViewRow In DataGridAnalisisVenta.Rows
                ' Orden 1 marks the query's total row, and a NULL Orden reads as "" through
                ' DBNull.ToString. The result must contain a column named Orden. Otherwise
                ' Cells("Orden") throws, the catch only logs it, and the grid is left partly
                ' formatted.
                If (row.Cells("Orden").Value.ToString() = "1") Or (row.Cells("Orden").Value.ToString() = "") Then
                    row.DefaultCellStyle.BackColor = Color.LightGreen
                End If
            Next
        Catch MyEx As MySql.Data.MySqlClient.MySqlException
            ' Database errors are logged and shown to the user. If the query fails before binding,
            ' the grid keeps the empty table that limpiar bound.
            cnx.Log(MyEx.Message, Me.Name, "IniciarAnalisis")
            MessageBox.Show("No se pudo obtener la información del reporte.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "IniciarAnalisis")
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same steps as IniciarAnalisis for the checked report. The grid ends up with
    ''' Orden, the branch, three columns per day (Ventas, Comision, Total) and the three overall
    ''' total columns, and the N2 loop formats all of them.
    ''' </summary>
    Private Sub IniciarAnalisisAplicacion()
        Dim Consulta As String = ""
        Try
            CrearDataTableAnalisis()
            FechaA = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
            FechaAFin = funciones.ConvertirFechaaMysql(DateTimeFechaFin.Text)

            cnx.auditoriaSystem(Me.Name, "ADMINISTRATIVO", "ANALISIS DETALLE VENTA DE " & Sucursal & " de la Fecha: " & FechaA & " a la fecha: '" & FechaAFin & "'")
            DataGridAnalisisVenta.Visible = True
            DevolverConsulta()
            Consulta = ConsultaAplicacion()
            DataGridAnalisisVenta.DataSource = cnx.DataTable(Consulta)

            lblCorte.Text = " Información de la Fecha: '" & FechaA & " '  a la fecha: '" & FechaAFin & "'"
            DataGridAnalisisVenta.Columns(0).Visible = False
            For Each col As DataGridViewColumn In DataGridAnalisisVenta.Columns
                If col.Name <> "SUCURSALDETALLE" Then
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    col.DefaultCellStyle.Format = "N2"
                Else
                    col.Width = 200
                End If
            Next
            With DataGridAnalisisVenta
                If .RowCount > 0 Then
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With
            For Each row As DataGridViewRow In DataGridAnalisisVenta.Rows
                ' Here too, Orden 1 marks the TOTAL DE VENTA row that comes from
                ' TablaResultadoTotales.
                If (row.Cells("Orden").Value.ToString() = "1") Or (row.Cells("Orden").Value.ToString() = "") Then
                    row.DefaultCellStyle.BackColor = Color.LightGreen
                End If
            Next
        Catch MyEx As MySql.Data.MySqlClient.MySqlException
            cnx.Log(MyEx.Message, Me.Name, "IniciarAnalisis")
            MessageBox.Show("No se pudo obtener la información del reporte.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "IniciarAnalisis")
        End Try
    End Sub
    ''' <summary>
    ''' Builds a single-statement query from a loop over the days, both ends included. Example: the
    ''' 1st to the 3rd gives DateDiff 2, so the loop runs for i = 0, 1 and 2. An end date before the
    ''' start date makes the loop run zero times.
    ''' </summary>
    Private Function DevolverConsulta() As String
        Dim ConsultaCambioPersonal As String = ""
        Dim Consulta As String = ""
        Dim ConsultaSUMA As String = ""

        Dim FechaAF As String = ""

        Dim IDT As Decimal = 0
        Dim OrdenVenta As String = ""
        Dim Orden As String = ""
        Try
            ' Follows the same checkbox as btnBuscar. Unchecked builds one correlated subquery
            ' column per day, and checked builds one LEFT JOIN per day.
            If chkAplicacion.Checked = False Then
                Dim dias As Integer = 0
                dias = DateDiff(DateInterval.Day, DateTimeFecha.Value, DateTimeFechaFin.Value)
                For i = 0 To dias
                    ' Day i is the start picker's value plus i days. The converted text serves
                    ' both as the date in the WHERE clause and as the column alias, so each column
                    ' is named after its own date.
                    FechaAF = funciones.ConvertirFechaaMysql(DateTimeFecha.Value.AddDays(Val(i)))
                    ' Each day becomes a correlated subquery whose result is stored in @i and
                    ' aliased with the date itself. TOTAL then adds these variables.
                    Consulta = Consulta & " @" & i & ":=(select ifnull(sum(importereal),0)"
                    Consulta = Consulta & "   from venta v "
                    Consulta = Consulta & "  inner join ventadetallepago vdp on (v.id_venta = vdp.id_venta and v.id_sucursal = vdp.id_sucursal)"
                    Consulta = Consulta & "  inner join tipoventa tv on (v.ID_TIPOVENTA = tv.ID_TIPOVENTA)"
                    ' The condition v.id_sucursal = s.id_sucursal ties each subquery to the outer
                    ' sucursal row, so each branch row gets its own daily sum. The payment filters
                    ' are the same as those in ConsultaSinAplicacion.
                    Consulta = Consulta & "  where date(v.fechaalta)='" & FechaAF & "' and v.status = 1 and v.id_sucursal = s.id_sucursal and cortesia=0 and vdp.ID_TIPOPAGOVENTA = 2 and vdp.id_remoto = 0 and (vdp.codigoout is null or vdp.codigoout = ''))  as '" & FechaAF & "', "

                    ' A leading " + " is added every time, and before the first term it acts as a
                    ' unary plus. With two days the text becomes " + IFNULL(@0,0) + IFNULL(@1,0)".
                    ConsultaSUMA = ConsultaSUMA + " + IFNULL(@" & i & ",0)"
                Next
                ' TRUNCATE drops digits beyond the second decimal instead of rounding, so 10.456
                ' becomes 10.45.
                ConsultaSUMA = "TRUNCATE(" & ConsultaSUMA & ",2) as TOTAL "
                Consulta = Consulta & ConsultaSUMA

                ' Rows are driven by sucursal itself, so every active selling branch gets a row,
                ' in id_sucursal order, even when all of its daily values are 0.
                ConsultaCambioPersonal = " select nombre as SUCURSAL, " & Consulta & " from  sucursal s  where s.status = 1 and s.venta=1 order by s.id_sucursal; "
            Else
                Dim dias As Integer = 0
                dias = DateDiff(DateInterval.Day, DateTimeFecha.Value, DateTimeFechaFin.Value)
                For i = 0 To dias
                    FechaAF = funciones.ConvertirFechaaMysql(DateTimeFecha.Value.AddDays(Val(i)))
                    ' Each day becomes a LEFT JOIN to a derived table named venta{i}, grouped by
                    ' branch, so a branch with no sales that day still gets a row with IFNULL
                    ' zeros. The commission uses the same factors as ConsultaAplicacion, counted
                    ' per branch and day and rounded to 2.
                    Consulta = Consulta & " LEFT JOIN (SELECT v.id_sucursal, IFNULL(SUM(importereal), 0) AS Venta, ROUND((IFNULL(SUM(importereal), 0) * 0.029 + (2.5 * count(v.id_venta))) * 1.16, 2) AS Comision, IFNULL(SUM(importereal), 0) - ROUND((IFNULL(SUM(importereal), 0) * 0.029 + (2.5 * count(v.id_venta))) * 1.16, 2) AS total FROM venta v INNER JOIN ventadetallepago vdp ON (v.id_venta = vdp.id_venta AND v.id_sucursal = vdp.id_sucursal) INNER JOIN tipoventa tv ON (v.ID_TIPOVENTA = tv.ID_TIPOVENTA) WHERE DATE(v.fechaalta) = '" & FechaAF & "' AND v.status = 1 AND cortesia = 0 AND vdp.ID_TIPOPAGOVENTA = 2 AND vdp.id_remoto <> 0 AND vdp.codigoout IS NOT NULL GROUP BY v.id_sucursal) AS venta" & i & " ON venta" & i & ".id_sucursal = s.id_sucursal"

                    ' Each day adds three columns named 'Ventas D', 'Comision D' and 'Total D',
                    ' and IFNULL turns them into zeros for branches the LEFT JOIN did not match.
                    Orden = Orden & "ifnull(venta" & i & ".Venta,0) as 'Ventas " & FechaAF & "', IFNULL(venta" & i & ".Comision, 0) AS 'Comision " & FechaAF & "', IFNULL(venta" & i & ".total, 0) AS 'Total " & FechaAF & "',"
                    ' These are the same three columns wrapped in sum(...) for the TOTALES half of
                    ' the UNION ALL. That half has no GROUP BY, so it collapses into one row.
                    OrdenVenta = OrdenVenta & "sum(ifnull(venta" & i & ".Venta,0)) as 'Ventas " & FechaAF & "', sum(IFNULL(venta" & i & ".Comision, 0)) AS 'Comision " & FechaAF & "', sum(IFNULL(venta" & i & ".total, 0)) AS 'Total " & FechaAF & "',"

                Next
                ' Removes the comma the loop leaves after the last day's columns.
                Orden = Orden.TrimEnd(",")
                OrdenVenta = OrdenVenta.TrimEnd(",")
                ' The UNION ALL adds a TOTALES row that sums the same day columns.
                ConsultaCambioPersonal = " select nombre as SUCURSAL, " & Orden & " from  sucursal s " & Consulta & " where s.status = 1 and s.venta=1 UNION ALL select 'TOTALES', " & OrdenVenta & " From sucursal s " & Consulta & ";"
            End If
            Return ConsultaCambioPersonal
        Catch MyEx As MySql.Data.MySqlClient.MySqlException
            cnx.Log(MyEx.Message, Me.Name, "DevolverConsulta")
            ' The caller receives an empty string when building the text fails.
            Return ""
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DevolverConsulta")
            Return ""
        End Try
    End Function
    Private Function ConsultaSinAplicacion() As String
        ' TablaVentas holds one row per sale and day, and its importe is the sum of that sale's
        ' qualifying card payments. Only active selling branches and non-cortesia sale types are
        ' kept. Branches with no qualifying sale in the range get no row at all, unlike the
        ' sucursal-driven query in DevolverConsulta.
        Dim Consulta As String = ""
        ' Every temporary table is dropped first because MySQL temporary tables last as long as
        ' the session; on a reused connection, or after a run that stopped halfway, the CREATE
        ' TEMPORARY TABLE steps would otherwise fail because the table already exists.
        Consulta = "DROP TABLE IF EXISTS `TablaFechas`; " & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaSucursales`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaVentas`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaResultado`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaResultadoTotales`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaVentaDetallePago`;" & vbNewLine & vbNewLine & _
                   "SET @FechaInicial = '" & funciones.ConvertirFechaaMysql(DateTimeFecha.Value.ToString) & "'/*CAST('2017-09-01' AS DATE)*/;" & vbNewLine & _
                   "SET @FechaFinal = '" & funciones.ConvertirFechaaMysql(DateTimeFechaFin.Value.ToString) & "'/*CAST('2017-09-10' AS DATE)*/;" & vbNewLine & vbNewLine & _
                   "/*SE INCREMENTA EL TAMAÑO DE CARACTERES PARA CONCATENACION POR EL PIVOT*/" & vbNewLine & _
                   "SET session group_concat_max_len=65000;" & vbNewLine & vbNewLine & _
                   "/*SE OBTIENE EL RANGO DE FECHAS*/" & vbNewLine & _
                   "CREATE TEMPORARY TABLE TablaFechas AS (" & vbNewLine & _
                   "SELECT CAST(fecha AS DATE) fecha FROM" & vbNewLine & _
                   "(SELECT ADDDATE('1900-01-01',t4*10000 + t3*1000 + t2*100 + t1*10 + t0) fecha FROM" & vbNewLine & _
                   " (SELECT 0 t0 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t0," & vbNewLine & _
                   " (SELECT 0 t1 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t1," & vbNewLine & _
                   " (SELECT 0 t2 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t2," & vbNewLine & _
                   " (SELECT 0 t3 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t3," & vbNewLine & _
                   " (SELECT 0 t4 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t4) v" & vbNewLine & _
                   "WHERE CAST(fecha AS DATE) BETWEEN @FechaInicial AND @FechaFinal" & vbNewLine & _
                   ");" & vbNewLine & vbNewLine & _
                   "CREATE TEMPORARY TABLE TablaSucursales AS (" & vbNewLine & _
                   "SELECT id_sucursal, nombre AS SUCURSAL" & vbNewLine & _
                   "FROM sucursal WHERE STATUS = 1 AND venta = 1);" & vbNewLine & _
                   "CREATE TEMPORARY TABLE TablaVentaDetallePago AS (" & vbNewLine & _
                   "SELECT vdp.id_venta, vdp.importereal, vdp.id_sucursal" & vbNewLine & _
                   "FROM ventadetallepago vdp" & vbNewLine & _
                   "INNER JOIN TablaSucursales s ON s.id_sucursal = vdp.id_sucursal" & vbNewLine & _
                   "        WHERE vdp.status = 1 And vdp.ID_TIPOPAGOVENTA = 2" & vbNewLine & _
                   "	AND vdp.id_remoto = 0" & vbNewLine & _
                   "	AND (vdp.codigoout IS NULL" & vbNewLine & _
                   "	OR vdp.codigoout = ''));" & vbNewLine & vbNewLine & _
                   "CREATE TEMPORARY TABLE TablaVentas AS (" & vbNewLine & _
                   "SELECT fe.fecha, v.ID_VENTA, IFNULL(SUM(vdp.importereal), 0) importe, s.id_sucursal, s.Sucursal" & vbNewLine & _
                   "FROM venta v" & vbNewLine & _
                   "INNER JOIN TablaSucursales s ON s.id_sucursal = v.id_sucursal" & vbNewLine & _
                   "INNER JOIN TablaFechas fe ON DATE(fe.fecha) = DATE(v.fechaalta)" & vbNewLine & _
                   "INNER JOIN TablaVentaDetallePago vdp ON (v.id_venta = vdp.id_venta AND v.id_sucursal = vdp.id_sucursal)" & vbNewLine & _
                   "INNER JOIN tipoventa tv ON (v.ID_TIPOVENTA = tv.ID_TIPOVENTA)" & vbNewLine & _
                   "        WHERE v.status = 1" & vbNewLine & _
                   "	AND tv.cortesia = 0" & vbNewLine & _
                   "GROUP BY fe.fecha, v.ID_VENTA, s.id_sucursal, s.Sucursal" & vbNewLine & _
                   "ORDER BY s.Sucursal);" & vbNewLine & vbNewLine & _
                   "SET @PivotQueryResultado = '';" & vbNewLine & _
                   "SET @PivotQuery = '';" & vbNewLine & _
                   "SET @PivotQueryTotales = '';" & vbNewLine & vbNewLine & _
                   "/*CONCATENA LOS CAMPOS DE LOS DIAS CON SUMATORIA DE LOS IMPORTES REALES PARA EL SELECT PRINCIPAL*/" & vbNewLine & _
                   "SELECT" & vbNewLine & _
                   "  GROUP_CONCAT(" & vbNewLine & _
                   "    CONCAT(" & vbNewLine & _
                   "        ' SUM(`',t.fecha,'`) '''," & vbNewLine & _
                   "      t.fecha,''''" & vbNewLine & _
                   "    )" & vbNewLine & _
                   "  ) INTO @PivotQuerySUM" & vbNewLine & _
                   "        FROM" & vbNewLine & _
                   "  (SELECT" & vbNewLine & _
                   "        fecha" & vbNewLine & _
                   "        FROM" & vbNewLine & _
                   "        TablaFechas" & vbNewLine & _
                   "        GROUP BY" & vbNewLine & _
                   "     fecha) t;" & vbNewLine & vbNewLine & _
                   "/*CONCATENA LOS CAMPOS DE LOS DIAS CON SUMATORIA DE LOS IMPORTES REALES PARA SELECT SECUNDARIO*/" & vbNewLine & _
                   "SELECT" & vbNewLine & _
                   "  GROUP_CONCAT(" & vbNewLine & _
                   "    CONCAT(" & vbNewLine & _
                   "        ' IF(v.fecha = '''," & vbNewLine & _
                   "      t.fecha," & vbNewLine & _
                   "        ''', SUM(v.importe), 0) AS '''," & vbNewLine & _
                   "        t.fecha,''''" & vbNewLine & _
                   "    )" & vbNewLine & _
                   "  ) INTO @PivotQuery" & vbNewLine & _
                   "        FROM" & vbNewLine & _
                   "  (SELECT" & vbNewLine & _
                   "        fecha" & vbNewLine & _
                   "        FROM" & vbNewLine & _
                   "        TablaFechas" & vbNewLine & _
                   "        GROUP BY" & vbNewLine & _
                   "     fecha) t;" & vbNewLine & vbNewLine & _
                   "SET @PivotQueryResultado = CONCAT('" & vbNewLine & _
                   "		                CREATE TEMPORARY TABLE TablaResultado AS (" & vbNewLine & _
                   "		                SELECT 0 AS Orden, SUCURSAL,' , @PivotQuerySUM, ', TRUNCATE(SUM(TOTAL),2) TOTAL" & vbNewLine & _
                   "		                FROM (" & vbNewLine & _
                   "			                SELECT v.sucursal,', @PivotQuery, ', TRUNCATE(SUM(v.importe),2) AS TOTAL" & vbNewLine & _
                   "							FROM TablaVentas v" & vbNewLine & _
                   "			                GROUP BY v.id_sucursal, v.sucursal, v.fecha" & vbNewLine & _
                   "		                ) T" & vbNewLine & _
                   "		                GROUP BY sucursal);');" & vbNewLine & vbNewLine & _
                   "SET @PivotQueryTotales = CONCAT('" & vbNewLine & _
                   "		                CREATE TEMPORARY TABLE TablaResultadoTotales AS (" & vbNewLine & _
                   "		                SELECT 1 AS Orden, ''TOTAL DE VENTA'' SUCURSAL,' , @PivotQuerySUM, ', TRUNCATE(SUM(TOTAL),2) TOTAL" & vbNewLine & _
                   "		                FROM (" & vbNewLine & _
                   "			                SELECT v.sucursal,', @PivotQuery, ', TRUNCATE(SUM(v.importe),2) AS TOTAL" & vbNewLine & _
                   "							FROM TablaVentas v" & vbNewLine & _
                   "			                GROUP BY v.id_sucursal, v.sucursal, v.fecha" & vbNewLine & _
                   "		                ) T);');" & vbNewLine & vbNewLine & _
                   "/*SELECT @PivotQueryTotales;*/" & vbNewLine & vbNewLine & _
                   "/*SE EJECUTA LA CONSULTA @PivotQueryResultado*/" & vbNewLine & _
                   "PREPARE statement FROM @PivotQueryResultado;" & vbNewLine & _
                   "EXECUTE statement;" & vbNewLine & _
                   "DEALLOCATE PREPARE statement;" & vbNewLine & vbNewLine & _
                   "/*SE EJECUTA LA CONSULTA @PivotQueryTotales*/" & vbNewLine & _
                   "PREPARE statement2 FROM @PivotQueryTotales;" & vbNewLine & _
                   "EXECUTE statement2;" & vbNewLine & _
                   "DEALLOCATE PREPARE statement2;" & vbNewLine & vbNewLine & _
                   "SELECT * FROM TablaResultado" & vbNewLine & _
                   "UNION ALL" & vbNewLine & _
                   "SELECT * FROM TablaResultadoTotales" & vbNewLine & _
                   "ORDER BY Orden, Sucursal;" & vbNewLine & vbNewLine & _
                   "/*BORRADO DE TODAS LAS TABLAS TEMPORALES Y VARIABLES */" & vbNewLine & _
                   "DROP TABLE IF EXISTS`TablaFechas`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaSucursales`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaVentas`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaResultado`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaResultadoTotales`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaVentaDetallePago`;" & vbNewLine & vbNewLine & _
                   "SET @PivotQueryResultado = '';" & vbNewLine & _
                   "SET @PivotQuery = '';" & vbNewLine & _
                   "SET @PivotQueryTotales = '';"

        ' Pivot example with days D1 and D2: @PivotQuery becomes "IF(v.fecha = 'D1',
        ' SUM(v.importe), 0) AS 'D1', IF(v.fecha = 'D2', ...) AS 'D2'". Grouping by branch and
        ' date leaves each inner row with a non-zero value only in its own day's column. The outer
        ' "SUM(`D1`) 'D1', ..." then merges those rows per branch. TOTAL truncates each branch-day
        ' sum before adding, and Orden 0 or 1 sorts the branches by name before the totals row.
        ' With an empty range, GROUP_CONCAT yields NULL, so CONCAT yields NULL and PREPARE raises
        ' an error that the caller's MySqlException handler reports.
        Return Consulta
    End Function
    ''' <summary>
    ''' Builds the same pipeline as ConsultaSinAplicacion, but TablaVentas also keeps a Comision for
    ''' each sale, rounded to 4 decimals. COUNT(v.id_venta) there counts that sale's joined payment
    ''' rows, so a sale paid through two qualifying card rows adds 2 × 2.5. Each day then becomes
    ''' three columns: the sales sum, ROUND(SUM(Comision), 2), and the sales minus that rounded
    ''' commission.
    ''' </summary>
    Private Function ConsultaAplicacion() As String
        ' Worked example for one day with sales of 100 and 50: the commissions are (2.9 + 2.5) *
        ' 1.16 = 6.264 and (1.45 + 2.5) * 1.16 = 4.582. Their sum of 10.846 rounds to 10.85, so
        ' the day shows Ventas 150, Comision 10.85 and Total 139.15.
        Dim Consulta As String = ""

        ' This variant takes card payments with id_remoto <> 0 and a non-null codigoout. The other
        ' report takes id_remoto = 0 with codigoout null or empty. A payment that fits neither
        ' pair of conditions appears in neither report.
        Consulta = "DROP TABLE IF EXISTS `TablaFechas`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaSucursales`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaVentas`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaResultado`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaResultadoTotales`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaVentaDetallePago`;" & vbNewLine & vbNewLine & _
                   "SET @FechaInicial = '" & funciones.ConvertirFechaaMysql(DateTimeFecha.Value.ToString) & "'/*CAST('2017-09-01' AS DATE)*/;" & vbNewLine & _
                   "SET @FechaFinal = '" & funciones.ConvertirFechaaMysql(DateTimeFechaFin.Value.ToString) & "'/*CAST('2017-09-10' AS DATE)*/;" & vbNewLine & vbNewLine & _
                   "/*SE INCREMENTA EL TAMAÑO DE CARACTERES PARA CONCATENACION POR EL PIVOT*/" & vbNewLine & _
                   "SET session group_concat_max_len=65000;" & vbNewLine & _
                   "/*SE OBTIENE EL RANGO DE FECHAS*/" & vbNewLine & _
                   "CREATE TEMPORARY TABLE TablaFechas AS (" & vbNewLine & _
                   "SELECT CAST(fecha AS DATE) fecha FROM" & vbNewLine & _
                   "(SELECT ADDDATE('1900-01-01',t4*10000 + t3*1000 + t2*100 + t1*10 + t0) fecha FROM" & vbNewLine & _
                   " (SELECT 0 t0 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t0," & vbNewLine & _
                   " (SELECT 0 t1 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t1," & vbNewLine & _
                   " (SELECT 0 t2 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t2," & vbNewLine & _
                   " (SELECT 0 t3 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t3," & vbNewLine & _
                   " (SELECT 0 t4 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t4) v" & vbNewLine & _
                   "WHERE CAST(fecha AS DATE) BETWEEN @FechaInicial AND @FechaFinal" & vbNewLine & _
                   ");" & vbNewLine & vbNewLine & _
                   "CREATE TEMPORARY TABLE TablaSucursales AS (" & vbNewLine & _
                   "SELECT id_sucursal, nombre AS SUCURSAL" & vbNewLine & _
                   "FROM sucursal WHERE STATUS = 1 AND venta = 1);" & vbNewLine & vbNewLine & _
                   "CREATE TEMPORARY TABLE TablaVentaDetallePago AS (" & vbNewLine & _
                   "SELECT vdp.id_venta, vdp.importereal, vdp.id_sucursal" & vbNewLine & _
                   "FROM ventadetallepago vdp" & vbNewLine & _
                   "INNER JOIN TablaSucursales s ON s.id_sucursal = vdp.id_sucursal" & vbNewLine & _
                   "WHERE vdp.status = 1 And vdp.ID_TIPOPAGOVENTA = 2" & vbNewLine & _
                   "	AND vdp.id_remoto <> 0" & vbNewLine & _
                   "	AND (vdp.codigoout IS NOT NULL));" & vbNewLine & vbNewLine & _
                   "CREATE TEMPORARY TABLE TablaVentas AS (" & vbNewLine & _
                   "SELECT fe.fecha, v.ID_VENTA, IFNULL(SUM(vdp.importereal), 0) Venta," & vbNewLine & _
                   "		ROUND((IFNULL(SUM(importereal), 0) * 0.029 + (2.5 * COUNT(v.id_venta))) * 1.16, 4) AS Comision," & vbNewLine & _
                   "        s.id_sucursal, s.Sucursal" & vbNewLine & _
                   "FROM venta v" & vbNewLine & _
                   "INNER JOIN TablaSucursales s ON s.id_sucursal = v.id_sucursal" & vbNewLine & _
                   "INNER JOIN TablaFechas fe ON DATE(fe.fecha) = DATE(v.fechaalta)" & vbNewLine & _
                   "INNER JOIN TablaVentaDetallePago vdp ON (v.id_venta = vdp.id_venta AND v.id_sucursal = vdp.id_sucursal)" & vbNewLine & _
                   "INNER JOIN tipoventa tv ON (v.ID_TIPOVENTA = tv.ID_TIPOVENTA)" & vbNewLine & _
                   "WHERE v.status = 1" & vbNewLine & _
                   "	AND tv.cortesia = 0" & vbNewLine & _
                   "GROUP BY fe.fecha, v.ID_VENTA, s.id_sucursal, s.Sucursal" & vbNewLine & _
                   "ORDER BY s.Sucursal);" & vbNewLine & vbNewLine & _
                   "SET @PivotQueryResultado = '';" & vbNewLine & _
                   "SET @PivotQuery = '';" & vbNewLine & _
                   "SET @PivotQueryTotales = '';" & vbNewLine & vbNewLine & _
                   "/*CONCATENA LOS CAMPOS DE LOS DIAS CON SUMATORIA DE LOS IMPORTES REALES PARA EL SELECT PRINCIPAL*/" & vbNewLine & _
                   "SELECT " & vbNewLine & _
                   "  GROUP_CONCAT(" & vbNewLine & _
                   "    CONCAT(" & vbNewLine & _
                   "        ' SUM(`Venta ',t.fecha,'`) ''Ventas '," & vbNewLine & _
                   "      t.fecha,''','," & vbNewLine & _
                   "        ' ROUND(SUM(`Comision ',t.fecha,'`), 2) ''Comision '," & vbNewLine & _
                   "      t.fecha,''','," & vbNewLine & _
                   "        ' SUM(`Venta ',t.fecha,'`) - ROUND(SUM(`Comision ',t.fecha,'`), 2) ''Total '," & vbNewLine & _
                   "      t.fecha,''''" & vbNewLine & _
                   "    )" & vbNewLine & _
                   "  ) INTO @PivotQuerySUM" & vbNewLine & _
                   "        FROM" & vbNewLine & _
                   "  (SELECT" & vbNewLine & _
                   "        fecha" & vbNewLine & _
                   "        FROM" & vbNewLine & _
                   "        TablaFechas" & vbNewLine & _
                   "        GROUP BY" & vbNewLine & _
                   "     fecha) t; " & vbNewLine & vbNewLine & _
                   "/*CONCATENA LOS CAMPOS DE LOS DIAS CON SUMATORIA DE LOS IMPORTES REALES PARA SELECT SECUNDARIO*/" & vbNewLine & _
                   "SELECT" & vbNewLine & _
                   "  GROUP_CONCAT(" & vbNewLine & _
                   "    CONCAT(" & vbNewLine & _
                   "' IF(v.fecha = ''', " & vbNewLine & _
                   "      t.fecha," & vbNewLine & _
                   "''', SUM(v.Venta), 0) AS ''Venta '," & vbNewLine & _
                   "        t.fecha,''','," & vbNewLine & _
                   "        ' IF(v.fecha = '''," & vbNewLine & _
                   "      t.fecha," & vbNewLine & _
                   "''', ROUND(SUM(v.Comision), 2), 0) AS ''Comision '," & vbNewLine & _
                   "        t.fecha,''','," & vbNewLine & _
                   "        ' IF(v.fecha = '''," & vbNewLine & _
                   "      t.fecha," & vbNewLine & _
                   "''', SUM(v.Venta) - ROUND(SUM(v.Comision), 2), 0) AS ''Total '," & vbNewLine & _
                   "        t.fecha,''''" & vbNewLine & _
                   "    )" & vbNewLine & _
                   "  ) INTO @PivotQuery" & vbNewLine & _
                   "        FROM" & vbNewLine & _
                   "  (SELECT" & vbNewLine & _
                   "        fecha" & vbNewLine & _
                   "        FROM" & vbNewLine & _
                   "        TablaFechas" & vbNewLine & _
                   "        GROUP BY" & vbNewLine & _
                   "     fecha) t;" & vbNewLine & vbNewLine & _
                   "SET @PivotQueryResultado = CONCAT('" & vbNewLine & _
                   "		                CREATE TEMPORARY TABLE TablaResultado AS (" & vbNewLine & _
                   "		                SELECT 0 AS Orden, SUCURSAL,' , @PivotQuerySUM, ', TRUNCATE(SUM(TOTALVENTA),2) ''TOTAL VENTA'', TRUNCATE(SUM(TOTALCOMISION),2) ''TOTAL COMISION'' , TRUNCATE(SUM(TOTALGENERAL),2) ''TOTAL GENERAL''" & vbNewLine & _
                   "		                FROM (" & vbNewLine & _
                   "			                SELECT v.sucursal,', @PivotQuery, ', TRUNCATE(SUM(v.Venta),2) AS TOTALVENTA, ROUND(SUM(v.Comision),2) AS TOTALCOMISION, TRUNCATE(SUM(v.Venta),2) - ROUND(SUM(v.Comision),2) AS TOTALGENERAL" & vbNewLine & _
                   "							FROM TablaVentas v" & vbNewLine & _
                   "			                GROUP BY v.id_sucursal, v.sucursal, v.fecha" & vbNewLine & _
                   "		                ) T" & vbNewLine & _
                   "		                GROUP BY sucursal);');" & vbNewLine & vbNewLine & _
                   "SET @PivotQueryTotales = CONCAT(' " & vbNewLine & _
                   "		                CREATE TEMPORARY TABLE TablaResultadoTotales AS (" & vbNewLine & _
                   "		                SELECT 1 AS Orden, ''TOTAL DE VENTA'' SUCURSAL,' , @PivotQuerySUM, ', TRUNCATE(SUM(TOTALVENTA),2) ''TOTAL VENTA'', TRUNCATE(SUM(TOTALCOMISION),2) ''TOTAL COMISION'' , TRUNCATE(SUM(TOTALGENERAL),2) ''TOTAL GENERAL''" & vbNewLine & _
                   "		                FROM (" & vbNewLine & _
                   "			                SELECT v.sucursal,', @PivotQuery, ', TRUNCATE(SUM(v.Venta),2) AS TOTALVENTA, ROUND(SUM(v.Comision),2) AS TOTALCOMISION, TRUNCATE(SUM(v.Venta),2) - ROUND(SUM(v.Comision),2) AS TOTALGENERAL" & vbNewLine & _
                   "							FROM TablaVentas v" & vbNewLine & _
                   "			                GROUP BY v.id_sucursal, v.sucursal, v.fecha" & vbNewLine & _
                   "		                ) T);');" & vbNewLine & vbNewLine & _
                   "/*SE EJECUTA LA CONSULTA @PivotQueryResultado*/" & vbNewLine & _
                   "PREPARE statement FROM @PivotQueryResultado;" & vbNewLine & _
                   "EXECUTE statement;" & vbNewLine & _
                   "DEALLOCATE PREPARE statement;" & vbNewLine & vbNewLine & _
                   "/*SE EJECUTA LA CONSULTA @PivotQueryTotales*/" & vbNewLine & _
                   "PREPARE statement2 FROM @PivotQueryTotales;" & vbNewLine & _
                   "EXECUTE statement2;" & vbNewLine & _
                   "DEALLOCATE PREPARE statement2;" & vbNewLine & vbNewLine & _
                   "SELECT * FROM TablaResultado" & vbNewLine & _
                   "UNION ALL" & vbNewLine & _
                   "SELECT * FROM TablaResultadoTotales" & vbNewLine & _
                   "ORDER BY Orden, Sucursal;" & vbNewLine & vbNewLine & _
                   "/*BORRADO DE TODAS LAS TABLAS TEMPORALES Y VARIABLES */" & vbNewLine & _
                   "DROP TABLE IF EXISTS`TablaFechas`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaSucursales`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaVentas`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaResultado`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaResultadoTotales`;" & vbNewLine & _
                   "DROP TABLE IF EXISTS `TablaVentaDetallePago`;" & vbNewLine & vbNewLine & _
                   "SET @PivotQueryResultado = '';" & vbNewLine & _
                   "SET @PivotQuery = '';"

        ' The overall columns follow the same scheme. Each branch-day contributes its truncated
        ' sales, its rounded commission and their difference, and the outer query sums those per
        ' branch, or across all rows for the TOTAL DE VENTA row.
        Return Consulta

    End Function
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
#End Region
#Region "Botones"
    ''' <summary>
    ''' Binds the empty placeholder table so old results disappear when the form is shown, when
    ''' either date picker closes, and before each search.
    ''' </summary>
    Private Sub limpiar()
        CrearDataTableAnalisis()
        DataGridAnalisisVenta.DataSource = AnalisisTable
        Dim dt As DataTable = DataGridAnalisisVenta.DataSource
        ' Clears the rows through the grid's DataSource, which at this point is the same
        ' AnalisisTable just bound, so the grid shows no rows and only the SUCURSAL column.
        dt.Rows.Clear()

        lblCorte.Text = ""
    End Sub
    Private Sub DateTimeFecha_CloseUp(sender As Object, e As EventArgs) Handles DateTimeFecha.CloseUp
        limpiar()
    End Sub
    Private Sub DateTimeFechaFin_CloseUp(sender As Object, e As EventArgs) Handles DateTimeFechaFin.CloseUp
        limpiar()
    End Sub
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Hands the grid, the progress bar and the percentage label to the shared export routine.
        ' The grid's content at that moment, whether the last result or the empty placeholder, is
        ' what gets passed.
        funciones.GuardarExcel(ProgressBarAreas, DataGridAnalisisVenta, lblPorcentaje, "", True, True)
    End Sub
#End Region

End Class
