Partial Public Class FormConcentradoPaquetes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds, without running it, a MySQL SELECT text with one row per article and one column per
    ''' interval picked by the form's checkboxes, plus an ACUMULADO total. PorDinero chooses money
    ''' or units. FechaInicio and FechaFin set an inclusive date range and also name the columns in
    ''' the default mode. esDia decides whether dataMeses values are compared as whole dates or as
    ''' year-month text. The where text is pasted straight into the WHERE clause.
    ''' </summary>
    Private Function MostrarConcentrado(PorDinero As Boolean, FechaInicio As String, FechaFin As String, esDia As Boolean, where As String) As String
        Dim select1 As String
        Dim select2 As String = ""
        Dim select3 As String = ""
        Dim select4 As String = ""
        Dim select5 As String = ""
        Dim select6 As String = ""
        Dim selectFechas As String
        Dim select7 As String = ""
        Dim groupBy As String = ""
        Dim alias1 As String = ""
        Try

            ' select1 is the per-row measure that every CASE below adds up, so it must work as an
            ' expression over a single ventadetalle row.
            If PorDinero = True Then
                ' The cost is looked up from the first ventadetalle row with the same sale, the
                ' same sale branch and the same day whose article is this row's promotion article
                ' (or its own article when there is none). A missing cost counts as 0. The product
                ' is truncated to 2 decimals, so 3 × 12.345 = 37.035 gives 37.03.
                select1 = " truncate(ifnull(vd.cantidad,0) * ifnull((select costo from ventadetalle v where v.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) and v.id_venta=vd.id_venta and v.id_ventasucursal=vd.id_ventasucursal and date(v.fechaalta)=date(vd.fechaalta) limit 1),0),2) "
            Else
                ' In unit mode the quantity is truncated to a whole number.
                select1 = " truncate(ifnull(vd.cantidad,0),0) "
            End If
            ' In month/day mode each dataMeses row supplies the value to compare in column 0 and
            ' the column label in column 1. Each dataHoras row supplies a start and end time, and
            ' each range is half-open (start included, end excluded).
            If checkMeses.Checked = True Or checkDia.Checked = True Then
                ' With hour ranges the columns are the cross product of months and ranges, with
                ' months in the outer loop. For example, 2 months × 3 ranges gives 6 columns
                ' ordered month by month, each labelled "month-label start-end".
                If dataHoras.Rows.Count > 0 Then
                    For Each row As DataRow In dataMeses.Rows
                        For Each row2 As DataRow In dataHoras.Rows
                            ' The branch filter is added only when a specific branch is chosen
                            ' (SelectedValue > 0).
                            If cmbSucursal.SelectedValue > 0 Then
                                If esDia = True Then
                                    select4 = " and date(vd.fechaalta) = '" & row(0) & "' and vd.id_sucursal = '" & cmbSucursal.SelectedValue & "' and time(vd.fechaalta) >= '" & row2(0) & "' and time(vd.fechaalta) < '" & row2(1) & "' "
                                Else
                                    select4 = " and date_format(vd.fechaalta,'%Y-%m') = '" & row(0) & "' and vd.id_sucursal = '" & cmbSucursal.SelectedValue & "' and time(vd.fechaalta) >= '" & row2(0) & "' and time(vd.fechaalta) < '" & row2(1) & "' "
                                End If
                            Else
                                If esDia = True Then
                                    ' With no branch chosen in day mode, the filter joins the date
                                    ' and times into one datetime range. This selects the same
                                    ' half-open interval as the date()/time() form used elsewhere.
                                    select4 = " and vd.fechaalta >= '" & row(0) & " " & row2(0) & "' and vd.fechaalta < '" & row(0) & " " & row2(1) & "' "
                                Else
                                    select4 = " and date_format(vd.fechaalta,'%Y-%m') = '" & row(0) & "' and time(vd.fechaalta) >= '" & row2(0) & "' and time(vd.fechaalta) < '" & row2(1) & "' "
                                End If
                            End If
                            ' Each column takes the sum over rows whose article is its own
                            ' promotion article (or has none), subtracts those rows that carry a
                            ' promotion, subtracts promotion-component rows (promotion article set
                            ' and different), then adds back the components whose promotion has
                            ' ligadoarticulo=1. Example: 10 plain units, 3 of them in a promotion,
                            ' plus 2 component units of an unlinked promotion gives 10 − 3 − 2 + 0
                            ' = 5. Every fragment ends in ", " so the next column or ACUMULADO can
                            ' follow it directly.
                            select2 = select2 & "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) " & select4 & " then  " & select1 & "  else 0 end) - " _
                            & "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_promocion is not null " & select4 & " then " & select1 & " else 0 end) - " _
                            & "sum(case when vd.id_articulopromo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_articulopromo <> vd.id_articulo and vd.id_promocion " _
                                     & "is not null " & select4 & " then " & select1 & " else 0 end) + " _
                                     & "sum(case when vd.id_articulopromo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_articulopromo <> vd.id_articulo and vd.id_promocion " _
                                     & "is not null and p.ligadoarticulo=1 and p.id_promocion=vd.id_promocion " & select4 & " then " & select1 & " else 0 end) " _
                                     & "as '" & row(1) & " " & row2(0) & "-" & row2(1) & "', "

                        Next
                    Next
                Else
                    ' Without hour ranges there is one column per dataMeses row, labelled with
                    ' column 1 of that row.
                    For Each row As DataRow In dataMeses.Rows
                        If cmbSucursal.SelectedValue > 0 Then
                            If esDia = True Then
                                select4 = " and date(vd.fechaalta) = '" & row(0) & "' and vd.id_sucursal = '" & cmbSucursal.SelectedValue & "' "
                            Else
                                select4 = " and date_format(vd.fechaalta,'%Y-%m') = '" & row(0) & "' and vd.id_sucursal = '" & cmbSucursal.SelectedValue & "' "
                            End If
                        Else
                            If esDia = True Then
                                select4 = " and date(vd.fechaalta) = '" & row(0) & "'  "
                            Else
                                select4 = " and date_format(vd.fechaalta,'%Y-%m') = '" & row(0) & "'  "
                            End If
                        End If
                        select2 = select2 & "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) " & select4 & " then  " & select1 & "  else 0 end) - " _
                            & "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_promocion is not null " & select4 & " then " & select1 & " else 0 end) - " _
                            & "sum(case when vd.id_articulopromo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_articulopromo <> vd.id_articulo and vd.id_promocion " _
                            & "is not null " & select4 & " then " & select1 & " else 0 end) + " _
                            & "sum(case when vd.id_articulopromo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_articulopromo <> vd.id_articulo and vd.id_promocion " _
                            & "is not null and p.ligadoarticulo=1 and p.id_promocion=vd.id_promocion " & select4 & " then " & select1 & " else 0 end) " _
                            & "as '" & row(1) & "', "
                    Next
                End If
            ElseIf checkSucursal.Checked = True Then
                ' In branch mode each SucursalTable row supplies the branch id in column 0 and the
                ' name in column 1. With hour ranges the columns are ordered branch by branch,
                ' each labelled "name start-end".
                If dataHoras.Rows.Count > 0 Then
                    For Each rows As DataRow In SucursalTable.Rows
                        For Each row As DataRow In dataHoras.Rows
                            select4 = "and vd.id_sucursal='" & rows(0) & "' and time(vd.fechaalta) >= '" & row(0) & "' and " _
                            & " time(vd.fechaalta) < '" & row(1) & "' "
                            select2 = select2 & "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) " & select4 & " then  " & select1 & "  else 0 end) - " _
                            & "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_promocion is not null " & select4 & " then " & select1 & " else 0 end) - " _
                            & "sum(case when vd.id_articulopromo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_articulopromo <> vd.id_articulo and vd.id_promocion " _
                            & "is not null " & select4 & " then " & select1 & " else 0 end) + " _
                            & "sum(case when vd.id_articulopromo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_articulopromo <> vd.id_articulo and vd.id_promocion " _
                            & "is not null and p.ligadoarticulo=1 and p.id_promocion=vd.id_promocion " & select4 & " then " & select1 & " else 0 end) " _
                            & "as '" & rows(1) & " " & row(0) & "-" & row(1) & "', "

                        Next
                    Next
                Else
                    For Each rows As DataRow In SucursalTable.Rows
                        select4 = " and vd.id_sucursal='" & rows(0) & "' "
                        ' When cmbTipoVenta.SelectedValue is above 2, a branch column keeps only
                        ' the first sum, with no promotion subtractions. ACUMULADO still uses the
                        ' full four-sum formula, so it is computed differently from these columns.
                        If cmbTipoVenta.SelectedValue <= 2 Then
                            select2 = select2 & "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) " & select4 & " then  " & select1 & "  else 0 end) - " _
                            & "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_promocion is not null " & select4 & " then " & select1 & " else 0 end) - " _
                            & "sum(case when vd.id_articulopromo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_articulopromo <> vd.id_articulo and vd.id_promocion " _
                            & "is not null " & select4 & " then " & select1 & " else 0 end) + " _
                            & "sum(case when vd.id_articulopromo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_articulopromo <> vd.id_articulo and vd.id_promocion " _
                            & "is not null and p.ligadoarticulo=1 and p.id_promocion=vd.id_promocion " & select4 & " then " & select1 & " else 0 end) " _
                            & "as '" & rows(1) & "', "
                        Else
                            select2 = select2 & "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) " & select4 & " then  " & select1 & "  else 0 end)" _
                            & "as '" & rows(1) & "', "
                        End If
                    Next
                End If

            Else
                ' The default mode has one column per hour range across the whole date range, with
                ' no per-date split.
                If dataHoras.Rows.Count > 0 Then
                    For Each row As DataRow In dataHoras.Rows
                        ' The label is "FechaInicio start-end" for a single day. When the dates
                        ' differ it becomes "FechaInicio start-end_FechaFin start-end".
                        If Trim(FechaInicio) = Trim(FechaFin) Then
                            select6 = FechaInicio & " " & row(0) & "-" & row(1)
                        Else
                            select6 = FechaInicio & " " & row(0) & "-" & row(1) & "_" & FechaFin & " " & row(0) & "-" & row(1)
                        End If
                        select2 = select2 & "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) and time(vd.fechaalta) >= '" & row(0) & "' and " _
                   & " time(vd.fechaalta) < '" & row(1) & "' then " & select1 & " else 0 end) - " _
                   & "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_promocion is not null and time(vd.fechaalta) >= '" & row(0) & "' and " _
                   & " time(vd.fechaalta) < '" & row(1) & "' then " & select1 & " else 0 end) - " _
                   & "sum(case when vd.id_articulopromo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_articulopromo <> vd.id_articulo and vd.id_promocion " _
                            & "is not null and time(vd.fechaalta) >= '" & row(0) & "' and " _
                            & " time(vd.fechaalta) < '" & row(1) & "' then " & select1 & " else 0 end) + " _
                            & "sum(case when vd.id_articulopromo=ifnull(vd.id_articulopromo,vd.id_articulo)  and vd.id_articulopromo <> vd.id_articulo and vd.id_promocion " _
                            & "is not null and p.ligadoarticulo=1 and p.id_promocion=vd.id_promocion and time(vd.fechaalta) >= '" & row(0) & "' and " _
                            & " time(vd.fechaalta) < '" & row(1) & "' then " & select1 & " else 0 end) as '" & select6 & "', "
                    Next
                Else
                    ' Without hour ranges there is a single column, labelled with the date or
                    ' "inicio_fin". select2 is assigned rather than appended because it is still
                    ' empty on this path.
                    If Trim(FechaInicio) = Trim(FechaFin) Then
                        select6 = FechaInicio
                    Else
                        select6 = FechaInicio + "_" + FechaFin
                    End If
                    select2 = "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) then  " & select1 & "  else 0 end) - " _
                    & "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_promocion is not null then " & select1 & " else 0 end) - " _
                    & "sum(case when vd.id_articulopromo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_articulopromo <> vd.id_articulo and vd.id_promocion is not null then " _
                    & select1 & " else 0 end) + " _
                    & "sum(case when vd.id_articulopromo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_articulopromo <> vd.id_articulo and vd.id_promocion is not null " _
                     & "and p.ligadoarticulo=1 and p.id_promocion=vd.id_promocion " _
                    & "then " _
                    & select1 & " else 0 end) " _
                    & "as '" + select6 + "', "
                End If
            End If
            selectFechas = ""
            ' A sale-type value of 0 adds no filter. Any other value restricts the sales to that
            ' single id_tipoventa.
            If cmbTipoVenta.SelectedValue <> 0 Then
                selectFechas = " and v.id_tipoventa in('" & cmbTipoVenta.SelectedValue & "')"
            End If

            ' ACUMULADO repeats the four-sum formula with no interval filter, so it matches the
            ' sum of the full-formula columns only when the intervals cover the date range without
            ' overlap. Rows are grouped by the promotion article, or by the own article when there
            ' is none. ARTICULO prefers the promotion article's name. The inner join to familia
            ' goes through the row's own article, so rows whose article has no family drop out.
            ' CLAVE is always NULL here.
            select7 = "select null as CLAVE, f.familia AS FAMILIA, ifnull(a2.nombre,a.nombre) as ARTICULO, " + select2 _
           + "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) then  " & select1 & "  else 0 end) - " _
           + "sum(case when vd.id_articulo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_promocion is not null then " & select1 & " else 0 end) - " _
           + "sum(case when vd.id_articulopromo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_articulopromo <> vd.id_articulo and vd.id_promocion is not null then " & select1 & " else 0 end) + " _
                    & "sum(case when vd.id_articulopromo=ifnull(vd.id_articulopromo,vd.id_articulo) and vd.id_articulopromo <> vd.id_articulo and vd.id_promocion is not null and p.ligadoarticulo=1 and p.id_promocion=vd.id_promocion then " & select1 & " else 0 end) as ACUMULADO, " _
           + "'0%' AS '% RELATIVO', " _
           + "'0%' AS '% ACUMULADO' from ventadetalle vd  inner join venta v on v.id_venta = vd.id_venta and v.id_sucursal = vd.id_ventasucursal " _
           + "left join promocion p on p.id_promocion=vd.id_promocion " _
           + "left join articulo a on vd.id_articulo=a.id_articulo left join articulo a2 on vd.id_articulopromo=a2.id_articulo " _
           + "INNER JOIN familia f ON a.id_familia = f.id_familia " _
           + "where date(vd.fechaalta) between '" & FechaInicio & "' and '" + FechaFin + "' " + where + "and vd.status=1 " & selectFechas & " group by ifnull(vd.id_articulopromo,vd.id_articulo);"
            ' The caller receives only the SQL text and has to run the query itself.
            Return select7
        Catch ex As Exception
            ' Any exception is logged with the form name and the method name, and the method
            ' returns "". Callers must treat an empty string as a failure.
            cnx.Log(ex.Message, Name, "MostrarConcentrado")
            Return ""
        End Try
    End Function
End Class
