Imports MySql.Data.MySqlClient

''' <summary>
''' Shows shortages per user and branch for the range picked in fechaInicio and fechaFin, with one
''' column per day and a total column, and can export the grid to Excel. A search click runs
''' llenadoGrid, which gets a single multi-statement MySQL batch from ConsultaFaltantes and runs it
''' through cnx.DataTable. It then binds the returned table to gridFaltantes and styles it, with
''' PintarGrid last. The batch builds session temporary tables and generates the day columns as
''' dynamic SQL. It returns the detail rows followed by a TOTAL DE FALTANTES line and a FALTANTES
''' COBRADOS line. Closing either date picker unbinds the grid, so a new search is needed, and the
''' Load handler only sets the logo picture.
''' </summary>
Public Class FormReporteFaltantes

    ''' <summary>
    ''' Connection helper that runs the report batch and the logo query, disconnects after a failed
    ''' search and logs errors with the form and method names.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Helper for the MySQL date text, the wait splash, the Excel export and turning stored image
    ''' bytes into a picture.
    ''' </summary>
    Dim funciones As New ClassFunciones

    Private Sub CreandoConsulta()
        Dim dt As New DataTable
        Dim dtTableFaltante As New DataTable
        Try

        Catch ex As Exception
            ' Errors are logged with this form's Name and the method name as context.
            cnx.Log(ex.Message, Me.Name, "CreandoConsulta()")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the whole SQL batch text for the chosen range and the state of the checkbox. It does
    ''' not run the batch.
    ''' </summary>
    Private Function ConsultaFaltantes()

        Dim strsqlFaltante As String
        Dim strsqlFechas As String
        Dim strsqlFaltantesTotales As String
        Dim strsqlFaltantesTotalesFaltantes As String
        Dim strsqlUsuarios As String
        Dim strsqlConsolidado As String

        ' The dates are taken from the pickers' displayed text, so Convert.ToDateTime parses them
        ' with the current culture.
        Dim fechaTemporalInicio As DateTime = Convert.ToDateTime(fechaInicio.Text)
        ' These two values become @FechaInicial and @FechaFinal. TablaFechas cross-joins five
        ' digit tables of 0 to 9, so t4*10000 + t3*1000 + t2*100 + t1*10 + t0 yields each offset
        ' from 0 to 99999 days after the ADDDATE base exactly once. BETWEEN then keeps one row per
        ' day of the range, both ends included: the 1st to the 10th of a month gives 10 rows and
        ' so 10 day columns. The dates reach the SQL as text spliced in through Convert.ToString
        ' and funciones.ConvertirFechaaMysql, not as command parameters.
        Dim fechaTemporalFin As DateTime = Convert.ToDateTime(fechaFin.Text)

        ' Holds the CREATE for TablaFaltante, the only table that depends on checkCobrados, and
        ' all three pivots read it, so the checkbox changes the detail lines and both total lines.
        ' Example with the box unchecked: a shortage of 100 with active payments of 30 and 20 gets
        ' T.cantidadfaltante 50, so cantidad is 50 and cantidadfaltante is 50. Rows are grouped on
        ' the raw FECHAFALTANTE, so several rows can share one fe.fecha; the pivot sums them again
        ' per day.
        Dim consultaTablaFaltante As String
        '''FALTANTES'

        If checkCobrados.Checked = True Then
            ' When collected shortages are included, cantidad is the full charged amount and
            ' cantidadfaltante is always 0, so the FALTANTES COBRADOS line shows zeros.
            consultaTablaFaltante = "CREATE TEMPORARY TABLE TablaFaltante AS ( " & vbNewLine &
                                                "SELECT fe.fecha, " & vbNewLine &
                                                "        f.id_usuario, f.id_sucursalfaltante, IFNULL(TRUNCATE(SUM(f.cantidad), 2), 0) cantidad, 0 cantidadfaltante " & vbNewLine &
                                                "FROM " & vbNewLine &
                                                "faltante f " & vbNewLine &
                                                "        INNER JOIN TablaFechas fe ON DATE(fe.fecha) = DATE(f.FECHAFALTANTE) " & vbNewLine &
                                                "WHERE " & vbNewLine &
                                                "f.status = 1 " & vbNewLine &
                                                "            AND f.sobrante = 0 " & vbNewLine &
                                                "            AND f.tipofaltante = 1 " & vbNewLine &
                                                "GROUP BY f.FECHAFALTANTE, f.id_usuario, f.id_sucursalfaltante); "
        Else
            ' Payments are summed per id_faltante and id_faltantesucursal before the join. A
            ' shortage with several payments therefore still joins once, and its cantidad is not
            ' multiplied. Payments are matched on the shortage's id_sucursal, not on
            ' id_sucursalfaltante.
            consultaTablaFaltante =
                            "    CREATE TEMPORARY TABLE TablaFaltante AS ( " & vbNewLine &
                            "    SELECT fe.fecha, " & vbNewLine &
                            "        f.id_usuario, f.id_sucursalfaltante, IFNULL(TRUNCATE(SUM(f.cantidad), 2), 0) - IFNULL(TRUNCATE(SUM(T.cantidadfaltante), 2),0) cantidad, " & vbNewLine &
                            "        IFNULL(TRUNCATE(SUM(T.cantidadfaltante), 2),0) cantidadfaltante " & vbNewLine &
                            "FROM " & vbNewLine &
                            "faltante f " & vbNewLine &
                            "        INNER JOIN TablaFechas fe ON DATE(fe.fecha) = DATE(f.FECHAFALTANTE) " & vbNewLine &
                            "        LEFT JOIN (SELECT id_faltante, id_faltantesucursal, SUM(cantidad) cantidadfaltante " & vbNewLine &
                            "FROM faltantedetallepago " & vbNewLine &
                            "WHERE status = 1 " & vbNewLine &
                            "	                GROUP BY id_faltante, id_faltantesucursal " & vbNewLine &
                            "	                ) T ON T.id_faltante = f.id_faltante AND T.id_faltantesucursal = f.id_sucursal " & vbNewLine &
                            "WHERE " & vbNewLine &
                            "f.status = 1 " & vbNewLine &
                            "            AND f.sobrante = 0 " & vbNewLine &
                            "            AND f.tipofaltante = 1 " & vbNewLine &
                            "            AND f.COBRADO = 0 " & vbNewLine &
                            "    GROUP BY f.FECHAFALTANTE, f.id_usuario, f.id_sucursalfaltante); "
        End If

        ' The batch runs as one multi-statement string. The temporary tables live only in this
        ' session, so the leading DROP ... IF EXISTS clears any that an earlier run left behind
        ' before it reached the trailing drops.
        Dim consulta =
            "DROP TABLE IF EXISTS `TablaFechas`; " & vbNewLine &
            "DROP TABLE IF EXISTS `TablaFaltante`; " & vbNewLine &
            "DROP TABLE IF EXISTS `TablaFaltanteTotales`; " & vbNewLine &
            "DROP TABLE IF EXISTS `TablaUsuarios`; " & vbNewLine &
            "DROP TABLE IF EXISTS `TablaResultado`; " & vbNewLine &
            "DROP TABLE IF EXISTS `TablaResultadoTotales`; " & vbNewLine &
            "DROP TABLE IF EXISTS `TablaResultadoTotalesFaltantes`; " & vbNewLine &
            "SET @FechaInicial = '" & funciones.ConvertirFechaaMysql(Convert.ToString(fechaTemporalInicio)) & "'/*CAST('2017-09-01' AS DATE)*/; " & vbNewLine &
            "SET @FechaFinal = '" & funciones.ConvertirFechaaMysql(Convert.ToString(fechaTemporalFin)) & "'/*CAST('2017-09-10' AS DATE)*/; " & vbNewLine &
                                                      "/*SE INCREMENTA EL TAMAÑO DE CARACTERES PARA CONCATENACION POR EL PIVOT*/ " & vbNewLine &
                                                       "SET session group_concat_max_len=65000; " & vbNewLine &
                                                       "/*SE OBTIENE EL RANGO DE FECHAS*/ " & vbNewLine &
                                                       "CREATE TEMPORARY TABLE TablaFechas AS ( " & vbNewLine &
                                                       "SELECT CAST(fecha AS DATE) fecha FROM " & vbNewLine &
                                                       "(SELECT ADDDATE('1900-01-01',t4*10000 + t3*1000 + t2*100 + t1*10 + t0) fecha FROM " & vbNewLine &
                                                       " (SELECT 0 t0 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t0, " & vbNewLine &
                                                       " (SELECT 0 t1 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t1, " & vbNewLine &
                                                       " (SELECT 0 t2 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t2, " & vbNewLine &
                                                       " (SELECT 0 t3 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t3, " & vbNewLine &
                                                       " (SELECT 0 t4 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t4) v " & vbNewLine &
                                                       "WHERE CAST(fecha AS DATE) BETWEEN @FechaInicial AND @FechaFinal " & vbNewLine &
                                                       "); " & vbNewLine &
                                                       "/*SE OBTIENEN LOS TOTALES FALTANTES POR EL RANGO DE FECHAS*/ " & vbNewLine &
                                                       "CREATE TEMPORARY TABLE TablaFaltanteTotales AS ( " & vbNewLine &
                                                       "SELECT fe.fecha, " & vbNewLine &
                                                        "    f.id_usuario, f.id_sucursalfaltante, IFNULL(TRUNCATE(SUM(f.cantidad), 2), 0) - IFNULL(TRUNCATE(SUM(T.cantidadfaltante), 2),0) cantidad, " & vbNewLine &
                                                        "    IFNULL(TRUNCATE(SUM(T.cantidadfaltante), 2),0) cantidadfaltante " & vbNewLine &
                                                        "FROM " & vbNewLine &
                                                        "faltante f " & vbNewLine &
                                                        "    INNER JOIN TablaFechas fe ON DATE(fe.fecha) = DATE(f.FECHAFALTANTE) " & vbNewLine &
                                                        "    LEFT JOIN (SELECT id_faltante, id_faltantesucursal, SUM(cantidad) cantidadfaltante " & vbNewLine &
                                                        "               FROM faltantedetallepago " & vbNewLine &
                                                        "               WHERE status = 1 " & vbNewLine &
                                                        "                GROUP BY id_faltante, id_faltantesucursal " & vbNewLine &
                                                        "                ) T ON T.id_faltante = f.id_faltante AND T.id_faltantesucursal = f.id_sucursal " & vbNewLine &
                                                        "WHERE " & vbNewLine &
                                                        "f.status = 1 " & vbNewLine &
                                                        "AND f.sobrante = 0 " & vbNewLine &
                                                        "AND f.tipofaltante = 1 " & vbNewLine &
                                                        "GROUP BY f.FECHAFALTANTE, f.id_usuario, f.id_sucursalfaltante); " & vbNewLine &
                                                       "/*SE OBTIENEN LOS FALTANTES POR EL RANGO DE FECHAS*/ " & vbNewLine &
            consultaTablaFaltante & vbNewLine &
                                                       "/*SE OBTIENEN LOS USUARIOS QUE NO SON NI REPARTIDOR NI ADMINISTRADOR*/ " & vbNewLine &
                                                       "CREATE TEMPORARY TABLE TablaUsuarios AS ( " & vbNewLine &
                                                       "SELECT  u.id_usuario, u.id_sucursal, " & vbNewLine &
                                                       "    CONCAT(u.NOMBRE, ' ', IFNULL(u.APELLIDO, '')) AS NOMBRE " & vbNewLine &
                                                       "FROM usuario u " & vbNewLine &
                                                       "LEFT JOIN tipousuario tu on tu.id_tipousuario = u.id_tipousuario AND (tu.administrativo = 1 or tu.repartidor = 1) and tu.status = 1 " & vbNewLine &
                                                       "WHERE u.status = 1 AND tu.id_tipousuario Is NULL " & vbNewLine &
                                                       "); " & vbNewLine &
                                                       "SET @PivotQuery = ''; " & vbNewLine &
                                                       "SET @PivotQuerySUM = ''; " & vbNewLine &
                                                       "SET @PivotQueryResultado = ''; " & vbNewLine &
                                                       "SET @PivotQueryTotales = ''; " & vbNewLine &
                                                       "SET @PivotQueryTotalesFaltantes = ''; " & vbNewLine &
                                                       "/*CONCATENA LOS CAMPOS DE LOS DIAS CON SUMATORIA DE LAS CANTIDADES PARA EL SELECT PRINCIPAL*/ " & vbNewLine &
                                                       "SELECT " & vbNewLine &
                                                        "  GROUP_CONCAT( " & vbNewLine &
                                                        "    CONCAT( " & vbNewLine &
                                                        "' SUM(`',t.fecha,'`) ''', " & vbNewLine &
                                                        "      t.fecha,'''' " & vbNewLine &
                                                        "    ) " & vbNewLine &
                                                        "  ) INTO @PivotQuerySUM " & vbNewLine &
                                                        "FROM " & vbNewLine &
                                                        "  (SELECT " & vbNewLine &
                                                        "fecha " & vbNewLine &
                                                        "FROM " & vbNewLine &
                                                        "TablaFechas " & vbNewLine &
                                                        "GROUP BY " & vbNewLine &
                                                        "     fecha) t; " & vbNewLine &
                                                        "/*CONCATENA LOS CAMPOS DE LOS DIAS CON SUMATORIA DE LAS CANTIDADES PARA EL SELECT SECUNDARIO*/ " & vbNewLine &
                                                        "SELECT " & vbNewLine &
                                                        "  GROUP_CONCAT( " & vbNewLine &
                                                        "    CONCAT( " & vbNewLine &
                                                        "' IF(f.fecha = ''', " & vbNewLine &
                                                        "      t.fecha, " & vbNewLine &
                                                        "''', SUM(f.cantidad), 0) AS ''', " & vbNewLine &
                                                        "        t.fecha,'''' " & vbNewLine &
                                                        "    ) " & vbNewLine &
                                                        "  ) INTO @PivotQuery " & vbNewLine &
                                                        "FROM " & vbNewLine &
                                                        "  (SELECT " & vbNewLine &
                                                        "     fecha " & vbNewLine &
                                                        "   FROM " & vbNewLine &
                                                        "     TablaFechas " & vbNewLine &
                                                        "   GROUP BY " & vbNewLine &
                                                        "     fecha) t; " & vbNewLine &
                                                        "/*CONCATENA LOS CAMPOS DE LOS DIAS CON SUMATORIA DE LAS CANTIDADES DE FALTANTES PARA EL SELECT SECUNDARIO FALTANTES*/ " & vbNewLine &
                                                        "SELECT " & vbNewLine &
                                                        "  GROUP_CONCAT( " & vbNewLine &
                                                        "    CONCAT( " & vbNewLine &
                                                        " ' IF(f.fecha = ''', " & vbNewLine &
                                                        "      t.fecha, " & vbNewLine &
                                                        "''', SUM(f.cantidadfaltante), 0) AS ''', " & vbNewLine &
                                                        "        t.fecha,'''' " & vbNewLine &
                                                        "    ) " & vbNewLine &
                                                        "  ) INTO @PivotQueryFaltante " & vbNewLine &
                                                        "FROM " & vbNewLine &
                                                        "  (SELECT " & vbNewLine &
                                                        "    fecha " & vbNewLine &
                                                        "   FROM " & vbNewLine &
                                                        "   TablaFechas " & vbNewLine &
                                                        "   GROUP BY " & vbNewLine &
                                                        "     fecha) t; " & vbNewLine &
                                                        "/*SET @PivotQuery = CONCAT('SELECT ProductID,', @PivotQuery, ' FROM ProductOld GROUP BY ProductID');*/ " & vbNewLine &
                                                        "SET @PivotQueryResultado = CONCAT(' " & vbNewLine &
            "		                CREATE TEMPORARY TABLE TablaResultado AS ( " & vbNewLine &
            "		                SELECT 0 AS Orden,id_sucursalfaltante,ID, SUCURSAL, NOMBRE, ' , @PivotQuerySUM, ', TRUNCATE(SUM(TOTAL),2) TOTAL  " & vbNewLine &
            "		                FROM ( " & vbNewLine &
            "			                SELECT f.id_sucursalfaltante, CONCAT(u.id_usuario, ''-'', f.id_sucursalfaltante) ID, u.NOMBRE, s.nombre sucursal,', @PivotQuery, ', TRUNCATE(SUM(f.cantidad),2) AS TOTAL " & vbNewLine &
            "			                FROM TablaUsuarios u " & vbNewLine &
            "			                INNER JOIN TablaFaltante f ON f.id_usuario = u.id_usuario " & vbNewLine &
            "			                INNER JOIN sucursal s ON S.id_sucursal = f.id_sucursalfaltante " & vbNewLine &
            "			                GROUP BY f.id_sucursalfaltante, CONCAT(u.id_usuario, ''-'', f.id_sucursalfaltante), u.NOMBRE, s.nombre, f.fecha " & vbNewLine &
            "		                ) T " & vbNewLine &
            "		                GROUP BY ID, nombre, sucursal); " & vbNewLine &
        "'); " & vbNewLine &
        "SET @PivotQueryTotales =  CONCAT('CREATE TEMPORARY TABLE TablaResultadoTotales AS ( " & vbNewLine &
        "			                SELECT 1 AS Orden, id_sucursalfaltante,'''' ID, ''TOTAL DE FALTANTES'' SUCURSAL, '''' NOMBRE,' , @PivotQuerySUM,',TRUNCATE(SUM(TOTAL),2) TOTAL  FROM (  " & vbNewLine &
        "				                SELECT f.id_sucursalfaltante, CONCAT(u.id_usuario, ''-'', f.id_sucursalfaltante) ID, u.NOMBRE, s.nombre sucursal,', @PivotQuery, ', TRUNCATE(SUM(f.cantidad),2) AS TOTAL " & vbNewLine &
        "				                FROM TablaUsuarios AS u " & vbNewLine &
        "			                    INNER JOIN TablaFaltante f ON f.id_usuario = u.id_usuario " & vbNewLine &
        "				                INNER JOIN sucursal s ON S.id_sucursal = f.id_sucursalfaltante " & vbNewLine &
        "				                GROUP BY f.id_sucursalfaltante, CONCAT(u.id_usuario, ''-'', f.id_sucursalfaltante), u.NOMBRE, s.nombre, f.fecha " & vbNewLine &
        "			                ) T1);'); " & vbNewLine &
                                                      "SET @PivotQueryTotalesFaltantes =  CONCAT('CREATE TEMPORARY TABLE TablaResultadoTotalesFaltantes AS ( " & vbNewLine &
        "			                SELECT 2 AS Orden, id_sucursalfaltante,'''' ID, ''FALTANTES COBRADOS'' SUCURSAL, '''' NOMBRE,' , @PivotQuerySUM,',TRUNCATE(SUM(TOTAL),2) TOTAL  FROM ( " & vbNewLine &
        "				                SELECT f.id_sucursalfaltante, CONCAT(u.id_usuario, ''-'', f.id_sucursalfaltante) ID, u.NOMBRE, s.nombre sucursal,', @PivotQueryFaltante, ', TRUNCATE(SUM(f.cantidadfaltante),2) AS TOTAL " & vbNewLine &
        "				                FROM TablaUsuarios AS u " & vbNewLine &
        "			                    INNER JOIN TablaFaltante f ON f.id_usuario = u.id_usuario " & vbNewLine &
        "				                INNER JOIN sucursal s ON S.id_sucursal = f.id_sucursalfaltante " & vbNewLine &
        "				                GROUP BY f.id_sucursalfaltante, CONCAT(u.id_usuario, ''-'', f.id_sucursalfaltante), u.NOMBRE, s.nombre, f.fecha " & vbNewLine &
        "			                ) T2);'); " & vbNewLine &
                                                      "/*SELECT @PivotQueryResultado;*/ " & vbNewLine &
                                                      "/*SELECT @PivotQueryTotales*/ " & vbNewLine &
                                                      "/*SELECT @PivotQueryTotalesFaltantes*/ " & vbNewLine &
                                                      "/*SE EJECUTA LA CONSULTA @PivotQueryResultado*/ " & vbNewLine &
                                                      "PREPARE statement FROM @PivotQueryResultado; " & vbNewLine &
                                                      "EXECUTE statement; " & vbNewLine &
                                                      "DEALLOCATE PREPARE statement; " & vbNewLine &
                                                      "/*SE EJECUTA LA CONSULTA @PivotQueryTotales*/ " & vbNewLine &
                                                      "PREPARE statement2 FROM @PivotQueryTotales; " & vbNewLine &
                                                      "EXECUTE statement2; " & vbNewLine &
                                                      "DEALLOCATE PREPARE statement2; " & vbNewLine &
                                                      "/*SE EJECUTA LA CONSULTA @PivotQueryTotalesFaltantes*/ " & vbNewLine &
                                                      "PREPARE statement3 FROM @PivotQueryTotalesFaltantes; " & vbNewLine &
                                                      "EXECUTE statement3; " & vbNewLine &
                                                      "DEALLOCATE PREPARE statement3; " & vbNewLine &
                                                      "/*SE OBTIENE EL RESULTADO FINAL CON TOTALES*/ " & vbNewLine &
                                                      "SELECT * FROM TablaResultado " & vbNewLine &
                                                      "UNION ALL " & vbNewLine &
                                                      "SELECT * FROM TablaResultadoTotales " & vbNewLine &
                                                      "UNION ALL " & vbNewLine &
                                                      "SELECT * FROM TablaResultadoTotalesFaltantes " & vbNewLine &
                                                      "ORDER BY Orden,id_sucursalfaltante,nombre; " & vbNewLine &
        "/*BORRADO DE TODAS LAS TABLAS TEMPORALES Y VARIABLES */ " & vbNewLine &
        "DROP TABLE `TablaFechas`; " & vbNewLine &
        "DROP TABLE `TablaFaltante`; " & vbNewLine &
        "DROP TABLE `TablaFaltanteTotales`; " & vbNewLine &
        "DROP TABLE `TablaUsuarios`; " & vbNewLine &
        "DROP TABLE `TablaResultado`; " & vbNewLine &
        "DROP TABLE `TablaResultadoTotales`; " & vbNewLine &
        "DROP TABLE `TablaResultadoTotalesFaltantes`; " & vbNewLine &
        "SET @PivotQuery = ''; " & vbNewLine &
        "SET @PivotQuerySUM = ''; " & vbNewLine &
        "SET @PivotQueryResultado = ''; " & vbNewLine &
        "SET @PivotQueryTotales = ''; " & vbNewLine &
        "SET @PivotQueryTotalesFaltantes = '';"

        ' For each day D in TablaFechas, @PivotQuery gets IF(f.fecha = 'D', SUM(f.cantidad), 0) AS
        ' 'D' and @PivotQuerySUM gets SUM(`D`) 'D'. The inner query groups by user, branch and
        ' day, so each inner row fills only its own day column, and the outer SUM folds them into
        ' one row per ID. Example: user 7 in branch 3 with 100 on day 1 and 50 on day 2 gives
        ' inner rows (100, 0) and (0, 50), then one row with ID 7-3, 100, 50 and TOTAL 150.
        ' group_concat_max_len is raised so that long ranges do not cut these column lists.
        Return consulta
    End Function

    ''' <summary>
    ''' Runs the report for the pickers' range and formats the result. The grid is unbound before
    ''' the new table is bound, and column styling runs only after binding. PintarGrid runs last,
    ''' and a row's DefaultCellStyle takes precedence over its column's, so the total lines turn
    ''' green across every column despite the alternating column colours.
    ''' </summary>
    Private Sub llenadoGrid()

        Dim consulta As String = ""
        Dim pivotQueryConsolidado As String = ""
        Dim pivotQuerySumConsolidado As String = ""
        Dim pivotquery As String = ""
        Dim pivotQuerySUM As String = ""
        Dim parametroSQLSEC As String = ""
        Dim parametroGridSEC As String = ""
        Dim dt As DataTable = New DataTable("registros")
        Dim dtFuncional As DataTable = New DataTable("registrosCobrados")
        Dim dtFaltantes As DataTable = New DataTable("registrosFaltantes")
        Dim contadoCeldas As Integer = 0

        Try

            formulario = Me

            ' The form takes no input while the wait splash shows and the report is built.
            Me.Enabled = False
            ''Llamada al hilo para carga de espera
            FormPrincipal.bgwEspera.RunWorkerAsync()


            ' When the start date is after the end date no query runs, and the grid keeps whatever
            ' it already showed.
            If Convert.ToDateTime(fechaInicio.Text) <= Convert.ToDateTime(fechaFin.Text) Then
                Dim d1 As DateTime
                Dim d2 As DateTime
                d1 = Convert.ToDateTime(fechaInicio.Text)
                d2 = Convert.ToDateTime(fechaFin.Text)
                dt.Rows.Clear()
                ' Unbinding first removes the previous range's day columns before a table with a
                ' different set of columns is bound.
                gridFaltantes.DataSource = Nothing
                gridFaltantes.Refresh()
                ' The batch yields one result set, the final UNION ALL, because its DROP, SET,
                ' CREATE and SELECT ... INTO statements return none. The rows are the Orden 0
                ' detail lines sorted by branch and then name, followed by the Orden 1 and Orden 2
                ' total lines with an empty ID. Only active users whose type is not an active
                ' administrative or delivery type survive the LEFT JOIN ... IS NULL on
                ' tipousuario, so other users' shortages are missing from the totals as well.
                dt = cnx.DataTable(ConsultaFaltantes)
                ' Columns follow the SELECT of TablaResultado: 0 Orden, 1 id_sucursalfaltante, 2
                ' ID, 3 SUCURSAL, 4 NOMBRE, then one column per day named by its date, then TOTAL.
                ' The number of day columns changes with the range, which is why only the first
                ' five columns are addressed by index below.
                gridFaltantes.DataSource = dt

            End If

            With (gridFaltantes)
                ' The column indices below assume the pivot layout, so styling is skipped when the
                ' grid has no rows.
                If (.RowCount > 0) Then
                    ' Orden, id_sucursalfaltante and ID are hidden from view, yet PintarGrid still
                    ' reads ID by name from its hidden column.
                    .Columns.Item(0).Visible = False
                    .Columns.Item(0).Frozen = True
                    .Columns.Item(1).Visible = False
                    .Columns.Item(1).Frozen = True
                    .Columns.Item(2).Visible = False
                    .Columns.Item(2).Frozen = True
                    ' Freezing reaches through index 4, so SUCURSAL and NOMBRE stay in view while
                    ' the day columns scroll sideways, because a DataGridView freezes a column
                    ' together with all columns to its left.
                    .Columns.Item(3).Frozen = True
                    .Columns.Item(4).Frozen = True
                    .Columns.Item(3).Width = 250
                    .Columns.Item(4).Width = 120
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

                    ' Every column from index 3 on is right-aligned, SUCURSAL and NOMBRE included.
                    ' The back colour alternates by column index.
                    While contadoCeldas <= .Columns.Count - 1
                        If contadoCeldas > 2 Then
                            .Columns.Item(contadoCeldas).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If

                        ' Example: column 5, the first day, is odd and gets LightGoldenrodYellow,
                        ' and column 6 gets LightBlue, so neighbouring days alternate.
                        If contadoCeldas Mod 2 = 0 Then
                            .Columns.Item(contadoCeldas).DefaultCellStyle.BackColor = Color.LightBlue
                        Else
                            .Columns.Item(contadoCeldas).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                        End If
                        contadoCeldas += 1
                    End While
                    PintarGrid()
                End If
            End With

            ' Reached after a rejected range as well as after a successful search, so the splash
            ' is removed in both cases.
            funciones.quitarSplashEspera()

        Catch ex As Exception
            ' On failure the connection is closed, the error is logged, the splash is removed and
            ' the form is enabled again, so the user can change the dates and retry.
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "llenadoGrid()")
            funciones.quitarSplashEspera()
            Me.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Marks the total lines and turns off header sorting. It needs a column named ID, which exists
    ''' only once a report result is bound, and llenadoGrid calls it only when the grid has rows.
    ''' </summary>
    Private Sub PintarGrid()
        For Each row As DataGridViewRow In gridFaltantes.Rows
            ' Reads the ID column by name. Only the total lines have an empty ID.
            If row.Cells("ID").Value.ToString() = "" Then
                ' These are the TOTAL DE FALTANTES line, which has no outer GROUP BY and so sums
                ' every detail line per day, and the FALTANTES COBRADOS line, which pivots
                ' cantidadfaltante in the same way.
                row.DefaultCellStyle.BackColor = Color.LightGreen
            End If
        Next

        For Each c As DataGridViewColumn In gridFaltantes.Columns
            ' Sorting is turned off so that clicking a header cannot move the total lines away
            ' from the bottom.
            c.SortMode = DataGridViewColumnSortMode.NotSortable
            ' NotSet makes each column follow the grid-wide AllowUserToResizeColumns setting
            ' rather than a value of its own.
            c.Resizable = DataGridViewTriState.NotSet
        Next
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyPreview is set on the form, so Escape closes the window even when a child control has
    ''' focus.
    ''' </summary>
    Private Sub FormReporteFaltantes_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Reuses the Salir handler, so Escape and the toolbar button close the form the same
            ' way.
            TSSalir_Click(sender, e)
        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' Each click rebuilds and reruns the whole batch, and nothing is kept from an earlier
        ' search.
        llenadoGrid()
    End Sub

    Private Sub fechaInicio_CloseUp(sender As Object, e As EventArgs) Handles fechaInicio.CloseUp
        ' Dropping the binding once a date is picked stops a result for the old range from showing
        ' beside the new dates, and the user has to search again.
        gridFaltantes.DataSource = Nothing
    End Sub

    Private Sub fechaFin_CloseUp(sender As Object, e As EventArgs) Handles fechaFin.CloseUp
        ' Same as for fechaInicio: a new end date clears the shown result.
        gridFaltantes.DataSource = Nothing
    End Sub

    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        ''Se exporta el grid en pantalla en excel
        If gridFaltantes.RowCount > 0 Then
            ' Export runs only when the grid has rows.
            funciones.GuardarExcel(ProgressBarAreas, gridFaltantes, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub gridFaltantes_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles gridFaltantes.CellPainting

    End Sub

    Private Sub FormReporteFaltantes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable

        ' Only images with status 1 are read, and the first column of each row holds the bytes
        ' that funciones.Bytes_Imagen turns into the logo.
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' When several active images exist, the last row read wins. When there are none, imglogo
        ' keeps whatever value it already held.
        For Each row As Object In dt.Rows
            imglogo = funciones.Bytes_Imagen(CType(row(0), Byte()))
        Next
        PictureBox2.Image = imglogo
    End Sub
End Class
