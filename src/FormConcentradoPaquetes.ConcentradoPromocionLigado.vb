Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid

Partial Public Class FormConcentradoPaquetes
    Inherits Form

    ''' <summary>
    ''' Builds a MySQL UNION ALL text for promotions with ligadoarticulo=1. The first SELECT sums
    ''' the non-special promotions (especial = 0) per article, using the same interval columns as
    ''' MostrarConcentrado. The second SELECT lists the special promotions (especial = 1) as counted
    ''' packages. Every branch of the mode checkboxes returns its own query. Only the default mode
    ''' without hour ranges falls through to the final query.
    ''' </summary>
    Private Function MostrarConcentradoPromocionLigado(PorDinero As Boolean, FechaInicio As String, FechaFin As String, esDia As Boolean, [where] As String) As String
        ' cols accumulates the interval columns of the first SELECT, sinTotal holds the matching
        ' columns of the second SELECT, and s holds the current column label. wIntervalos is the
        ' extra filter for the column currently being built.
        Dim query = ""
        Dim cols = ""
        Dim campo = ""
        Dim s = ""
        Dim QueryAux = ""
        Dim subQuery = "truncate"
        Dim i = 1
        Dim wIntervalos = ""
        Dim sinTotal = ""
        Try
            ' In money mode this method uses the row's own vd.costo. It does not look the cost up
            ' the way MostrarConcentrado does. The product is truncated to 2 decimals.
            If PorDinero Then
                campo = " truncate(ifnull(vd.cantidad,0)* ifnull(vd.costo,0),2) "
            Else
                campo = " truncate(ifnull(vd.cantidad,0),0) "
            End If

            Dim tipoVenta As String = ""
            ' The sale-type filter goes into both halves of the union. The caller's where text is
            ' applied only to the first half.
            If cmbTipoVenta.SelectedValue <> 0 Then
                tipoVenta = " and v.id_tipoventa in('" & cmbTipoVenta.SelectedValue & "')"
            End If

            ' In month/day mode, dataMeses rows give the compared value in column 0 and the label
            ' in column 1. dataHoras rows give half-open time ranges. A branch filter is added
            ' only when SelectedValue > 0.
            If checkMeses.Checked Or checkDia.Checked Then
                If dataHoras.Rows.Count > 0 Then
                    For Each rowMes As DataRow In dataMeses.Rows
                        For Each rowHoras As DataRow In dataHoras.Rows
                            If cmbSucursal.SelectedValue > 0 Then
                                If esDia Then
                                    wIntervalos = " and date(vd.fechaalta) = '" & rowMes(0) & "' and vd.id_sucursal = '" & cmbSucursal.SelectedValue & "' and time(vd.fechaalta) >= '" & rowHoras(0) & "' and time(vd.fechaalta) < '" & rowHoras(1) & "' "
                                Else
                                    wIntervalos = " and date_format(vd.fechaalta,'%Y-%m') = '" & rowMes(0) & "' and vd.id_sucursal = '" & cmbSucursal.SelectedValue & "' and time(vd.fechaalta) >= '" & rowHoras(0) & "' and time(vd.fechaalta) < '" & rowHoras(1) & "' "
                                End If
                            Else
                                If esDia Then
                                    wIntervalos = " and date(vd.fechaalta) = '" & rowMes(0) & "' and time(vd.fechaalta) >= '" & rowHoras(0) & "' and time(vd.fechaalta) < '" & rowHoras(1) & "' "
                                Else
                                    wIntervalos = " and date_format(vd.fechaalta,'%Y-%m') = '" & rowMes(0) & "' and time(vd.fechaalta) >= '" & rowHoras(0) & "' and time(vd.fechaalta) < '" & rowHoras(1) & "' "
                                End If
                            End If
                            ' The inner joins already guarantee vd.id_articulo = a.id_articulo and
                            ' a non-null vd.id_promocion, so in practice only wIntervalos decides
                            ' which rows a column counts. Months form the outer loop, so the
                            ' columns are ordered month by month.
                            cols &= "sum(case when vd.id_articulo=a.id_articulo and vd.id_promocion is not null " & wIntervalos & "then " & campo & " else 0 end)  as '" & rowMes(1) & " " & rowHoras(0) & "-" & rowHoras(1) & "', "
                            ' The second SELECT needs the same number of columns as the first for
                            ' UNION ALL, so each interval column gets a NULL partner. Special
                            ' promotions therefore show only ACUMULADO in this mode.
                            sinTotal &= "NULL as '" & rowMes(1) & " " & rowHoras(0) & "-" & rowHoras(1) & "', "
                        Next
                    Next
                    ' The first half returns one row per article, with CLAVE taken from the
                    ' article and ARTICULO from the promotion name. The second half returns one
                    ' row per special promotion, where ACUMULADO = ROUND(total units /
                    ' CANTIDADESPECIAL). For example, 30 units with CANTIDADESPECIAL 10 gives 3
                    ' packages. The pieces are joined with vbNewLine because '#' starts a MySQL
                    ' comment that runs to the end of the line, so the disabled COUNT line hides
                    ' only itself.
                    query = "select  a.clave as CLAVE, f.familia as FAMILIA, p.nombre as ARTICULO , " & cols &
                                "sum(case when vd.id_articulo=a.id_articulo and vd.id_promocion is not null then " & campo &
                                    " else 0 end) as ACUMULADO,'0%' AS '% RELATIVO', '0%' AS '% ACUMULADO' " &
                                "from ventadetalle vd " &
                                " inner join venta v on v.id_venta = vd.id_venta and v.id_sucursal = vd.id_ventasucursal inner join promocion p on p.id_promocion=vd.id_promocion inner join articulo a on vd.id_articulo=a.id_articulo INNER JOIN familia f ON a.id_familia = f.id_familia where vd.status=1 and p.especial = 0 and date(vd.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' and p.ligadoarticulo=1 " & tipoVenta & [where] & "group by a.id_articulo " &
                                "UNION ALL" & vbNewLine &
                                "SELECT distinct NULL AS CLAVE," & vbNewLine &
                                "   NULL AS FAMILIA," & vbNewLine &
                                "    nombre AS ARTICULO," & vbNewLine &
                                    sinTotal & vbNewLine &
                                    "#     ROUND(COUNT(id_ventadetalle)/CANTIDADESPECIAL,0) AS '" & s & "'," & vbNewLine &
                                    "     ROUND(CANTIDAD/CANTIDADESPECIAL,0) AS ACUMULADO," & vbNewLine &
                                "                        '0%' AS '% RELATIVO'," & vbNewLine &
                                "                        '0%' AS '% ACUMULADO'" & vbNewLine &
                                "FROM(" & vbNewLine &
                                "SELECT p.nombre, SUM(vd.CANTIDAD) cantidad, vd.id_sucursal, p.CANTIDADESPECIAL" & vbNewLine &
                                "FROM venta v" & vbNewLine &
                                "INNER JOIN ventadetalle vd ON vd.id_venta = v.id_venta AND vd.id_ventasucursal = v.id_sucursal" & vbNewLine &
                                "INNER JOIN promocion p ON p.id_promocion = vd.id_promocion" & vbNewLine &
                                "WHERE v.status = 1 and vd.status = 1" & vbNewLine &
                                        "        AND DATE(v.fechaalta) BETWEEN '" & FechaInicio & "' and '" & FechaFin & "'" & tipoVenta & vbNewLine &
                                        "        AND p.ligadoarticulo = 1 and p.especial = 1" & vbNewLine &
                                "GROUP BY p.id_promocion" & vbNewLine &
                                ") T;"
                    ' This mode always returns here, so the code after the If block is never
                    ' reached from it.
                    Return query
                Else
                    ' Without hour ranges there is one column per dataMeses row. The filters are
                    ' built exactly as above, minus the time conditions.
                    For Each rowMes As DataRow In dataMeses.Rows
                        If cmbSucursal.SelectedValue > 0 Then
                            If esDia Then
                                wIntervalos = " and date(vd.fechaalta) = '" & rowMes(0) & "' and vd.id_sucursal = '" & cmbSucursal.SelectedValue & "' "
                            Else
                                wIntervalos = " and date_format(vd.fechaalta,'%Y-%m') = '" & rowMes(0) & "' and vd.id_sucursal = '" & cmbSucursal.SelectedValue & "' "
                            End If
                        Else
                            If esDia Then
                                wIntervalos = " and date(vd.fechaalta) = '" & rowMes(0) & "' "
                            Else
                                wIntervalos = " and date_format(vd.fechaalta,'%Y-%m') = '" & rowMes(0) & "' "
                            End If
                        End If
                        cols &= "sum(case when vd.id_articulo=a.id_articulo and vd.id_promocion is not null " & wIntervalos & "then " & campo & " else 0 end)  as '" & rowMes(1) & "', "
                        sinTotal &= "NULL as '" & rowMes(1) & "', "
                    Next
                    ' This query has the same two-part shape as the hour-range version, with
                    ' month-only columns and NULL partners in the second half.
                    query = "select  a.clave as CLAVE, f.familia as FAMILIA, p.nombre as ARTICULO , " & cols &
                                "sum(case when vd.id_articulo=a.id_articulo and vd.id_promocion is not null then " & campo &
                                    " else 0 end) as ACUMULADO,'0%' AS '% RELATIVO', '0%' AS '% ACUMULADO' " &
                                "from ventadetalle vd " &
                                " inner join venta v on v.id_venta = vd.id_venta and v.id_sucursal = vd.id_ventasucursal inner join promocion p on p.id_promocion=vd.id_promocion inner join articulo a on vd.id_articulo=a.id_articulo INNER JOIN familia f ON a.id_familia = f.id_familia where vd.status=1 and p.especial = 0 and date(vd.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' and p.ligadoarticulo=1 " & tipoVenta & [where] & "group by a.id_articulo " &
                                "UNION ALL" & vbNewLine &
                                "SELECT distinct NULL AS CLAVE," & vbNewLine &
                                "   NULL AS FAMILIA," & vbNewLine &
                                "    nombre AS ARTICULO," & vbNewLine &
                                    sinTotal & vbNewLine &
                                    "#     ROUND(COUNT(id_ventadetalle)/CANTIDADESPECIAL,0) AS '" & s & "'," & vbNewLine &
                                    "     ROUND(CANTIDAD/CANTIDADESPECIAL,0) AS ACUMULADO," & vbNewLine &
                                "                        '0%' AS '% RELATIVO'," & vbNewLine &
                                "                        '0%' AS '% ACUMULADO'" & vbNewLine &
                                "FROM(" & vbNewLine &
                                "SELECT p.nombre, SUM(vd.CANTIDAD) cantidad, vd.id_sucursal, p.CANTIDADESPECIAL" & vbNewLine &
                                "FROM venta v" & vbNewLine &
                                "INNER JOIN ventadetalle vd ON vd.id_venta = v.id_venta AND vd.id_ventasucursal = v.id_sucursal" & vbNewLine &
                                "INNER JOIN promocion p ON p.id_promocion = vd.id_promocion" & vbNewLine &
                                "WHERE v.status = 1 and vd.status = 1" & vbNewLine &
                                        "        AND DATE(v.fechaalta) BETWEEN '" & FechaInicio & "' and '" & FechaFin & "'" & tipoVenta & vbNewLine &
                                        "        AND p.ligadoarticulo = 1 and p.especial = 1" & vbNewLine &
                                "GROUP BY p.id_promocion" & vbNewLine &
                                ") T;"
                    Return query
                End If
            ElseIf checkSucursal.Checked Then
                ' These are used only in branch mode. ColumnasInsertar collects branch ids for an
                ' IN filter on the special-promotion half. ColumnasSinSubQuery and
                ' ColumnasSinAcumulado build the outer sums needed when special promotions get
                ' per-branch values.
                Dim ColumnasInsertar As String = ""
                Dim ColumnasSinSubQuery As String = ""
                Dim ColumnasSinAcumulado As String = ""
                If dataHoras.Rows.Count > 0 Then
                    ' The hour ranges form the outer loop and the branches the inner loop. The
                    ' columns are therefore ordered hour by hour, which is the opposite of the
                    ' branch-by-branch order in MostrarConcentrado.
                    For Each fila As DataRow In dataHoras.Rows
                        For Each fila2 As DataRow In SucursalTable.Rows
                            cols &= "sum(case when vd.id_articulo=a.id_articulo and vd.id_promocion is not null " & " and  vd.id_sucursal = '" & fila2(0) & "' " & "and time(vd.fechaalta) >= '" & fila(0) & "' and time(vd.fechaalta) < '" & fila(1) & "' " & "then " & campo & " else 0 end)  as '" & fila2(1) & " " & fila(0) & "-" & fila(1) & "', "
                            sinTotal &= "NULL as '" & fila2(1) & " " & fila(0) & "-" & fila(1) & "', "
                            ' Branch ids repeat once per hour range. A repeated id in the IN list
                            ' does not change which rows match.
                            If ColumnasInsertar = "" Then
                                ColumnasInsertar = ColumnasInsertar & fila2(0)
                            Else
                                ColumnasInsertar &= "," & fila2(0)
                            End If
                        Next
                    Next
                    ' The ids are joined unquoted, for example "1,2,3". The resulting clause
                    ' limits the special-promotion half to the listed branches.
                    ColumnasInsertar = " AND v.id_sucursal in (" & ColumnasInsertar & ") "
                    ' The special half groups by branch and promotion, then re-groups by name,
                    ' summing packages rounded per branch. For example, with CANTIDADESPECIAL 5
                    ' and 7 units in each of two branches, this gives 1 + 1 = 2, not ROUND(14/5) =
                    ' 3. The first half's ACUMULADO is sum(campo) over all rows that pass its
                    ' WHERE clause.
                    query = "select  a.clave as CLAVE, f.familia as FAMILIA, p.nombre as ARTICULO , " & cols & "sum(" & campo & ") as " & "ACUMULADO,'0%' AS '% RELATIVO', '0%' AS '% ACUMULADO' " &
                            "from ventadetalle vd " &
                            " inner join venta v on v.id_venta = vd.id_venta and v.id_sucursal = vd.id_ventasucursal inner join promocion p on p.id_promocion=vd.id_promocion inner join articulo a on vd.id_articulo=a.id_articulo INNER JOIN familia f ON a.id_familia = f.id_familia where vd.status=1 and p.especial = 0 and date(vd.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' and p.ligadoarticulo=1 " & tipoVenta & [where] & "group by a.id_articulo " &
                            "UNION ALL" & vbNewLine &
                            "SELECT distinct NULL AS CLAVE," & vbNewLine &
                            "   NULL AS FAMILIA," & vbNewLine &
                            "    nombre AS ARTICULO," & vbNewLine &
                                        sinTotal & vbNewLine &
                                        "#     ROUND(COUNT(id_ventadetalle)/CANTIDADESPECIAL,0) AS '" & s & "'," & vbNewLine &
                                        "     SUM(ROUND(CANTIDAD/CANTIDADESPECIAL,0)) AS ACUMULADO," & vbNewLine &
                                "                        '0%' AS '% RELATIVO'," & vbNewLine &
                                "                        '0%' AS '% ACUMULADO'" & vbNewLine &
                                "FROM(" & vbNewLine &
                                "SELECT p.nombre, SUM(vd.CANTIDAD) cantidad, vd.id_sucursal, p.CANTIDADESPECIAL" & vbNewLine &
                                "FROM venta v" & vbNewLine &
                                "INNER JOIN ventadetalle vd ON vd.id_venta = v.id_venta AND vd.id_ventasucursal = v.id_sucursal" & vbNewLine &
                                "INNER JOIN promocion p ON p.id_promocion = vd.id_promocion" & vbNewLine &
                                "WHERE v.status = 1 and vd.status = 1" & vbNewLine &
                                        "        AND DATE(v.fechaalta) BETWEEN '" & FechaInicio & "' and '" & FechaFin & "'" & tipoVenta & vbNewLine &
                                        "        AND p.ligadoarticulo = 1 and p.especial = 1" & vbNewLine &
                                        ColumnasInsertar & vbNewLine &
                                        "GROUP BY v.id_sucursal, p.id_promocion" & vbNewLine &
                                ") T GROUP BY nombre;"
                    Return query
                Else
                    ' Without hour ranges there is one column per branch. Here the special
                    ' promotions also receive per-branch package counts instead of NULLs.
                    For Each fila2 As DataRow In SucursalTable.Rows
                        cols &= "sum(case when vd.id_articulo=a.id_articulo and vd.id_promocion is not null " & " and  vd.id_sucursal = '" & fila2(0) & "' " & "then " & campo & " else 0 end)  as '" & fila2(1) & "', "
                        ' In the middle SELECT each row stands for one (branch, promotion) pair. A
                        ' column gets the rounded package count only on the row for its own branch
                        ' and 0 on the others.
                        sinTotal &= "case when T.id_sucursal = '" & fila2(0) & "' then  ROUND(CANTIDAD/CANTIDADESPECIAL,0)  else 0 end  as '" & fila2(1) & "', "
                        If ColumnasInsertar = "" Then
                            ColumnasInsertar = ColumnasInsertar & fila2(0)
                        Else
                            ColumnasInsertar &= "," & fila2(0)
                        End If
                        If ColumnasSinSubQuery = "" Then
                            ' The names are backtick-quoted because branch labels may contain
                            ' spaces. These SUMs carry no alias, but in a UNION the result column
                            ' names come from the first SELECT, so the labels still appear.
                            ColumnasSinSubQuery = ColumnasSinSubQuery & "SUM(`" & fila2(1) & "`)"
                        Else
                            ColumnasSinSubQuery = ColumnasSinSubQuery & ",SUM(`" & fila2(1) & "`)"
                        End If
                        If ColumnasSinAcumulado = "" Then
                            ' For any row of T, only the case for that row's branch is non-zero.
                            ' The chain of additions therefore equals that row's rounded package
                            ' count.
                            ColumnasSinAcumulado = ColumnasSinAcumulado & "case when T.id_sucursal = '" & fila2(0) & "' then  ROUND(CANTIDAD/CANTIDADESPECIAL,0) else 0 end"
                        Else
                            ColumnasSinAcumulado = ColumnasSinAcumulado & " + case when T.id_sucursal = '" & fila2(0) & "' then  ROUND(CANTIDAD/CANTIDADESPECIAL,0) else 0 end"
                        End If
                    Next
                    ColumnasInsertar = " AND v.id_sucursal in (" & ColumnasInsertar & ") "
                    ' The trailing comma lets the '% RELATIVO' literal follow. The ACUMULADO line
                    ' it replaces is disabled with '#'.
                    ColumnasSinAcumulado = ColumnasSinAcumulado & " AS ACUMULADO,"
                    ' T totals units per branch and promotion. The middle SELECT spreads each
                    ' total into its branch column. T2 is grouped by ARTICULO and sums the
                    ' columns. Example with CANTIDADESPECIAL 5: branch A sells 10 units and branch
                    ' B sells 7, giving columns 2 and ROUND(1.4) = 1, and ACUMULADO 3.
                    query = "select  a.clave as CLAVE, f.familia AS FAMILIA, p.nombre as ARTICULO , " & cols & "sum(" & campo & ") as " & "ACUMULADO,'0%' AS '% RELATIVO', '0%' AS '% ACUMULADO' " &
                            "from ventadetalle vd " &
                            " inner join venta v on v.id_venta = vd.id_venta and v.id_sucursal = vd.id_ventasucursal inner join promocion p on p.id_promocion=vd.id_promocion inner join articulo a on vd.id_articulo=a.id_articulo INNER JOIN familia f ON a.id_familia = f.id_familia where vd.status=1 and p.especial = 0 and date(vd.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' and p.ligadoarticulo=1 " & tipoVenta & [where] & "group by a.id_articulo " &
                            "UNION ALL" & vbNewLine &
                            "SELECT CLAVE, FAMILIA, ARTICULO," & ColumnasSinSubQuery & ",SUM(ACUMULADO) AS ACUMULADO, `% RELATIVO`, `% ACUMULADO` FROM(" & vbNewLine &
                            "SELECT distinct NULL AS CLAVE," & vbNewLine &
                            "NULL AS FAMILIA," & vbNewLine &
                            "    nombre AS ARTICULO," & vbNewLine &
                                    sinTotal & vbNewLine &
                                    "#    ROUND(COUNT(id_ventadetalle)/CANTIDADESPECIAL,0) AS '" & s & "'," & vbNewLine &
                                    "#    ROUND(CANTIDAD/CANTIDADESPECIAL,0) AS ACUMULADO," & vbNewLine &
                                    ColumnasSinAcumulado & vbNewLine &
                                "                        '0%' AS '% RELATIVO'," & vbNewLine &
                                "                        '0%' AS '% ACUMULADO'" & vbNewLine &
                                "FROM(" & vbNewLine &
                                "SELECT p.nombre, SUM(vd.CANTIDAD) cantidad, vd.id_sucursal, p.CANTIDADESPECIAL" & vbNewLine &
                                "FROM venta v" & vbNewLine &
                                "INNER JOIN ventadetalle vd ON vd.id_venta = v.id_venta AND vd.id_ventasucursal = v.id_sucursal" & vbNewLine &
                                "INNER JOIN promocion p ON p.id_promocion = vd.id_promocion" & vbNewLine &
                                "WHERE v.status = 1 and vd.status = 1" & vbNewLine &
                                        "        AND DATE(v.fechaalta) BETWEEN '" & FechaInicio & "' and '" & FechaFin & "'" & tipoVenta & vbNewLine &
                                        "        AND p.ligadoarticulo = 1 and p.especial = 1" & vbNewLine &
                                        ColumnasInsertar & vbNewLine &
                                        "GROUP BY v.id_sucursal, p.id_promocion" & vbNewLine &
                                ") T) T2 GROUP BY ARTICULO;"
                    Return query
                End If
            Else
                ' The default mode with hour ranges has one column per range over the whole date
                ' range, and the special promotions get NULLs in those columns.
                If dataHoras.Rows.Count > 0 Then
                    For Each rowHoras As DataRow In dataHoras.Rows
                        ' The label is "FechaInicio start-end" for a single day, or "FechaInicio
                        ' start-end_FechaFin start-end" when the dates differ.
                        If Trim(FechaInicio) = Trim(FechaFin) Then
                            s = FechaInicio & " " & rowHoras(0) & "-" & rowHoras(1)
                        Else
                            s = FechaInicio & " " & rowHoras(0) & "-" & rowHoras(1) & "_" & FechaFin & " " & rowHoras(0) & "-" & rowHoras(1)
                        End If
                        cols = cols & "sum(case when vd.id_articulo=a.id_articulo and vd.id_promocion is not null " & " and  time(vd.fechaalta) >= '" & rowHoras(0) & "' and time(vd.fechaalta) < '" & rowHoras(1) & "' " & "then " & campo & " else 0 end)  as '" & s & "', "
                        sinTotal = sinTotal & "NULL  as '" & s & "', "
                    Next
                    ' Here ACUMULADO in the first half is sum(campo) with no time filter, so rows
                    ' outside every hour range still count toward it.
                    query = "select  a.clave as CLAVE, f.familia AS FAMILIA, p.nombre as ARTICULO , " & cols & "sum(" & campo & ") as " & "ACUMULADO,'0%' AS '% RELATIVO', '0%' AS '% ACUMULADO' " &
                            "from ventadetalle vd " &
                            " inner join venta v on v.id_venta = vd.id_venta and v.id_sucursal = vd.id_ventasucursal inner join promocion p on p.id_promocion=vd.id_promocion inner join articulo a on vd.id_articulo=a.id_articulo INNER JOIN familia f ON a.id_familia = f.id_familia where vd.status=1 and p.especial = 0 and date(vd.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' and p.ligadoarticulo=1 " & tipoVenta & [where] & "group by a.id_articulo " &
                            "UNION ALL" & vbNewLine &
                            "SELECT distinct NULL AS CLAVE," & vbNewLine &
                            "   NULL AS FAMILIA," & vbNewLine &
                            "    nombre AS ARTICULO," & vbNewLine &
                                sinTotal & vbNewLine &
                                "#     ROUND(COUNT(id_ventadetalle)/CANTIDADESPECIAL,0) AS '" & s & "'," & vbNewLine &
                                "     ROUND(CANTIDAD/CANTIDADESPECIAL,0) AS ACUMULADO," & vbNewLine &
                            "                        '0%' AS '% RELATIVO'," & vbNewLine &
                            "                        '0%' AS '% ACUMULADO'" & vbNewLine &
                            "FROM(" & vbNewLine &
                            "SELECT p.nombre, SUM(vd.CANTIDAD) cantidad, vd.id_sucursal, p.CANTIDADESPECIAL" & vbNewLine &
                            "FROM venta v" & vbNewLine &
                            "INNER JOIN ventadetalle vd ON vd.id_venta = v.id_venta AND vd.id_ventasucursal = v.id_sucursal" & vbNewLine &
                            "INNER JOIN promocion p ON p.id_promocion = vd.id_promocion" & vbNewLine &
                            "WHERE v.status = 1 and vd.status = 1" & vbNewLine &
                                    "        AND DATE(v.fechaalta) BETWEEN '" & FechaInicio & "' and '" & FechaFin & "'" & tipoVenta & vbNewLine &
                                    "        AND p.ligadoarticulo = 1 and p.especial = 1" & vbNewLine &
                            "GROUP BY p.id_promocion" & vbNewLine &
                            ") T;"
                    ' This return means the code below runs only when no mode checkbox is set and
                    ' dataHoras is empty.
                    Return query
                End If
                ' The single column is labelled with the date, or with "inicio_fin" when the range
                ' covers more than one day.
                If Trim(FechaInicio) = Trim(FechaFin) Then
                    s = FechaInicio
                Else
                    s = FechaInicio & "_" & FechaFin
                End If
            End If
            ' The cols variable is reused to hold the whole query text. In both halves the one
            ' labelled column equals ACUMULADO. Special promotions show their rounded package
            ' count in the column instead of NULL.
            cols = "select  a.clave as CLAVE, f.familia AS FAMILIA, p.nombre as ARTICULO , sum(" & campo & ") as '" & s & "', sum(" & campo & ") as ACUMULADO,'0%' AS '% RELATIVO', '0%' AS '% ACUMULADO' " &
                    "from ventadetalle vd " &
                    " inner join venta v on v.id_venta = vd.id_venta and v.id_sucursal = vd.id_ventasucursal inner join promocion p on p.id_promocion=vd.id_promocion inner join articulo a on vd.id_articulo=a.id_articulo INNER JOIN familia f ON a.id_familia = f.id_familia where vd.status=1 and p.especial = 0 and date(vd.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' and p.ligadoarticulo=1 " & tipoVenta & [where] & "group by a.id_articulo " &
                    "UNION ALL" & vbNewLine &
                    "SELECT distinct NULL AS CLAVE," & vbNewLine &
                    "   NULL AS FAMILIA," & vbNewLine &
                    "    nombre AS ARTICULO," & vbNewLine &
                            "     ROUND(CANTIDAD/CANTIDADESPECIAL,0) AS '" & s & "'," & vbNewLine &
                            "     ROUND(CANTIDAD/CANTIDADESPECIAL,0) AS ACUMULADO," & vbNewLine &
                    "                        '0%' AS '% RELATIVO'," & vbNewLine &
                    "                        '0%' AS '% ACUMULADO'" & vbNewLine &
                    "FROM(" & vbNewLine &
                    "SELECT p.nombre, SUM(vd.CANTIDAD) cantidad, vd.id_sucursal, p.CANTIDADESPECIAL" & vbNewLine &
                    "FROM venta v" & vbNewLine &
                    "INNER JOIN ventadetalle vd ON vd.id_venta = v.id_venta AND vd.id_ventasucursal = v.id_sucursal" & vbNewLine &
                    "INNER JOIN promocion p ON p.id_promocion = vd.id_promocion" & vbNewLine &
                    "WHERE v.status = 1 and vd.status = 1" & vbNewLine &
                            "        AND DATE(v.fechaalta) BETWEEN '" & FechaInicio & "' and '" & FechaFin & "'" & tipoVenta & vbNewLine &
                            "        AND p.ligadoarticulo = 1 and p.especial = 1" & vbNewLine &
                    "GROUP BY p.id_promocion" & vbNewLine &
                    ") T;"
            Return cols
        Catch ex As Exception
            ' Any exception is logged with the form name and an empty method name, and the method
            ' returns "". Callers must treat an empty string as a failure.
            cnx.Log(ex.Message, Name, "")
            Return ""
        End Try
    End Function
End Class
