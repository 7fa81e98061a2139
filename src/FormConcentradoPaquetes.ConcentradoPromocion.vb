Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.AdvTree


Partial Public Class FormConcentradoPaquetes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds, without running it, a MySQL query that totals promotion sales per promotion and
    ''' promoted article, with one conditional SUM column for each reporting bucket. PorDinero
    ''' chooses whether each bucket sums money or units. The form's checkboxes choose how buckets
    ''' are split: by day or month from dataMeses, by branch from SucursalTable, or not at all. Any
    ''' rows in dataHoras split each bucket further into time ranges. Every variant ends with an
    ''' ACUMULADO total and two '0%' text columns and groups by promotion and article, and any
    ''' exception is logged and turned into an empty string.
    ''' </summary>
    Private Function MostrarConcentradoPromocion(ByVal PorDinero As Boolean, ByVal FechaInicio As String, ByVal FechaFin As String, ByVal esDia As Boolean, ByVal where As String) As String
        Dim SentenciaSQL As String = ""
        Dim sentencia As String = ""
        Dim valoresSQL As String = ""
        Dim causa As String = ""
        Dim dato As String = ""
        Dim consulta As String = ""
        Dim sentenciaMV As String = ""
        Dim cadena As String = ""
        Dim tipoVenta As String = ""
        Dim acumulador As String = "truncate"
        Dim existe As Integer = 0
        Dim horario As String = ""
        Dim titulo As String = ""
        Try
            If PorDinero = True Then
                ' Money mode multiplies the quantity by the line's cost plus the cost of the
                ' promoted article's own line in the same sale, branch and day, then truncates to
                ' two decimals. For example, cantidad 2, costo 10 and a promo line costing 5.5
                ' give 2 * 15.5 = 31.00. If the subquery finds no row the addition yields NULL,
                ' which SUM skips.
                dato = " truncate(ifnull(vd.cantidad,0) * (vd.costo + (select costo from ventadetalle v where v.id_articulo=vd.id_articulopromo and v.id_venta=vd.id_venta and v.id_ventasucursal=vd.id_ventasucursal and date(v.fechaalta)=date(vd.fechaalta) limit 1)),2) "
            Else
                ' Units mode counts a NULL quantity as 0 and cuts fractions, so 2.7 sums as 2.
                dato = " truncate(ifnull(vd.cantidad,0),0) "
            End If
            tipoVenta = ""
            ' A selected sale type other than 0 filters rows through the joined venta table, while
            ' 0 keeps every sale type.
            If Me.cmbTipoVenta.SelectedValue <> 0 Then tipoVenta = " and v.id_tipoventa in('" & Me.cmbTipoVenta.SelectedValue & "')"
            ' Day or month splitting wins over checkSucursal, because both inner branches return
            ' before the branch check below is reached.
            If checkMeses.Checked = True Or checkDia.Checked = True Then 'Dividir por Meses
                If dataHoras.Rows.Count > 0 Then
                    ' Periods form the outer loop and time ranges the inner one, so with 2 periods
                    ' and 3 ranges the 6 columns come out as period 1 with ranges 1 to 3, then
                    ' period 2 with ranges 1 to 3.
                    For Each rw1 As DataRow In dataMeses.Rows

                        For Each rw As DataRow In dataHoras.Rows
                            ' A selected branch is not added to the WHERE clause; it is folded
                            ' into each column's condition on vd.id_sucursal.
                            If cmbSucursal.SelectedValue > 0 Then
                                If esDia = True Then
                                    ' esDia decides how rw1(0) is compared: as a whole date
                                    ' against date(fechaalta) here, or as a year-month string
                                    ' against date_format '%Y-%m' in the else branch. Time ranges
                                    ' include the start and exclude the end, so adjacent ranges
                                    ' such as 08:00-12:00 and 12:00-16:00 never count a sale
                                    ' twice.
                                    horario = " and date(vd.fechaalta) = '" & rw1(0) & "' and vd.id_sucursal = '" & Me.cmbSucursal.SelectedValue & "' and time(vd.fechaalta) >= '" & rw(0) & "' and time(vd.fechaalta) < '" & rw(1) & "' "
                                Else
                                    horario = " and date_format(vd.fechaalta,'%Y-%m') = '" & rw1(0) & "' and vd.id_sucursal = '" & Me.cmbSucursal.SelectedValue & "' and time(vd.fechaalta) >= '" & rw(0) & "' and time(vd.fechaalta) < '" & rw(1) & "' "
                                End If

                            Else
                                If esDia = True Then
                                    horario = " and date(vd.fechaalta) = '" & rw1(0) & "' and time(vd.fechaalta) >= '" & rw(0) & "' and time(vd.fechaalta) < '" & rw(1) & "' "
                                Else
                                    horario = " and date_format(vd.fechaalta,'%Y-%m') = '" & rw1(0) & "' and time(vd.fechaalta) >= '" & rw(0) & "' and time(vd.fechaalta) < '" & rw(1) & "' "
                                End If

                            End If

                            ' A bucket counts detail lines whose promoted article is a and whose
                            ' article belongs to the promotion's detail but differs from a, so the
                            ' promoted article's own line is left out. The alias joins the period
                            ' label rw1(1) with the range, for example "label 08:00-12:00". The
                            ' trailing comma lets the ACUMULADO column follow directly.
                            consulta = consulta & "sum(case when vd.id_articulopromo=a.id_articulo  and vd.id_articulo = pd.id_articulo " & _
                            "and vd.id_promocion=p.id_promocion and a.id_articulo <> vd.id_articulo " & horario & "then " & dato & " else 0 end) as '" & rw1(1) & " " & rw(0) & "-" & rw(1) & "', "
                        Next
                    Next
                    ' ACUMULADO repeats the bucket condition without the date, hour or branch
                    ' terms, so it totals the whole FechaInicio to FechaFin range. The '0%'
                    ' columns are constant text, and no percentage is computed here. The caller's
                    ' where text is inserted verbatim right before group by, so any non-empty
                    ' value has to supply its own leading and and its surrounding spaces.
                    SentenciaSQL = "select  a.clave as CLAVE, f.familia as FAMILIA, concat(a.nombre,' ',p.nombre) as ARTICULO, " & consulta & _
                    "sum(case when vd.id_articulopromo=a.id_articulo  and vd.id_articulo = pd.id_articulo and vd.id_promocion=p.id_promocion and a.id_articulo <> vd.id_articulo then " & dato & " else 0 end) as ACUMULADO, " & _
                  "'0%' AS '% RELATIVO', '0%' AS '% ACUMULADO' " & _
                             "from ventadetalle vd  inner join venta v on v.id_venta = vd.id_venta and v.id_sucursal = vd.id_ventasucursal inner join promocion p on p.id_promocion=vd.id_promocion inner join promociondetalle pd on pd.id_promocion=p.id_promocion inner join articulo a on vd.id_articulopromo=a.id_articulo INNER JOIN familia f ON a.id_familia = f.id_familia " & _
                             "where vd.status=1 and date(vd.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' and p.ligadoarticulo=0 " & tipoVenta & _
                             where & "group by p.id_promocion,a.id_articulo;"
                    Return SentenciaSQL
                Else
                    ' Without time ranges, each dataMeses row yields exactly one column, named
                    ' after its label in column 1.
                    For Each rw As DataRow In dataMeses.Rows
                        If cmbSucursal.SelectedValue > 0 Then
                            If esDia = True Then
                                horario = " and date(vd.fechaalta) = '" & rw(0) & "' and vd.id_sucursal = '" & Me.cmbSucursal.SelectedValue & "' "
                            Else
                                horario = " and date_format(vd.fechaalta,'%Y-%m') = '" & rw(0) & "' and vd.id_sucursal = '" & Me.cmbSucursal.SelectedValue & "' "
                            End If

                        Else
                            If esDia = True Then
                                horario = " and date(vd.fechaalta) = '" & rw(0) & "' "
                            Else
                                horario = " and date_format(vd.fechaalta,'%Y-%m') = '" & rw(0) & "' "
                            End If

                        End If

                        ' This uses the same bucket condition as the hourly case, limited only by
                        ' the day or month and the optional branch.
                        consulta = consulta & "sum(case when vd.id_articulopromo=a.id_articulo  and vd.id_articulo = pd.id_articulo " & _
                        "and vd.id_promocion=p.id_promocion and a.id_articulo <> vd.id_articulo " & horario & "then " & dato & " else 0 end) as '" & rw(1) & "', "
                    Next
                    SentenciaSQL = "select  a.clave as CLAVE, f.familia as FAMILIA, concat(a.nombre,' ',p.nombre) as ARTICULO, " & consulta & _
                    "sum(case when vd.id_articulopromo=a.id_articulo  and vd.id_articulo = pd.id_articulo and vd.id_promocion=p.id_promocion and a.id_articulo <> vd.id_articulo then " & dato & " else 0 end) as ACUMULADO, " & _
                  "'0%' AS '% RELATIVO', '0%' AS '% ACUMULADO' " & _
                             "from ventadetalle vd  inner join venta v on v.id_venta = vd.id_venta and v.id_sucursal = vd.id_ventasucursal inner join promocion p on p.id_promocion=vd.id_promocion inner join promociondetalle pd on pd.id_promocion=p.id_promocion inner join articulo a on vd.id_articulopromo=a.id_articulo INNER JOIN familia f ON a.id_familia = f.id_familia " & _
                             "where vd.status=1 and date(vd.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' and p.ligadoarticulo=0 " & tipoVenta & _
                             where & "group by p.id_promocion,a.id_articulo;"
                    Return SentenciaSQL
                End If
            End If
            ' This point is reached only when neither day nor month splitting is checked.
            If checkSucursal.Checked = True Then 'Dividir por Sucursal
                If dataHoras.Rows.Count > 0 Then
                    ' Each SucursalTable row supplies a branch id in column 0 and a label in
                    ' column 1. Branches form the outer loop and time ranges the inner one, as
                    ' with periods.
                    For Each rw1 As DataRow In SucursalTable.Rows
                        For Each rw As DataRow In dataHoras.Rows
                            ' Here the branch is always a column condition, whatever cmbSucursal
                            ' holds.
                            consulta = consulta & "sum(case when vd.id_articulopromo=a.id_articulo  and vd.id_articulo = pd.id_articulo " & _
                                            "and vd.id_promocion=p.id_promocion and a.id_articulo <> vd.id_articulo " & _
                                            "and vd.id_sucursal = '" & rw1(0) & "' " & "and time(vd.fechaalta)  >= '" & rw(0) & "' and time(vd.fechaalta) < '" & rw(1) & "' " & "then " & dato & " else 0 end) as '" & rw1(1) & " " & rw(0) & "-" & rw(1) & "', "

                        Next
                    Next
                    SentenciaSQL = "select  a.clave as CLAVE, f.familia as FAMILIA, concat(a.nombre,' ',p.nombre) as ARTICULO, " & consulta & _
                    "sum(case when vd.id_articulopromo=a.id_articulo  and vd.id_articulo = pd.id_articulo and vd.id_promocion=p.id_promocion and a.id_articulo <> vd.id_articulo then " & dato & " else 0 end) as ACUMULADO, " & _
                    "'0%' AS '% RELATIVO', '0%' AS '% ACUMULADO' " &
                             "from ventadetalle vd  inner join venta v on v.id_venta = vd.id_venta and v.id_sucursal = vd.id_ventasucursal inner join promocion p on p.id_promocion=vd.id_promocion inner join promociondetalle pd on pd.id_promocion=p.id_promocion inner join articulo a on vd.id_articulopromo=a.id_articulo INNER JOIN familia f ON a.id_familia = f.id_familia " & _
                             "where vd.status=1 and date(vd.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' and p.ligadoarticulo=0 " & tipoVenta & where & "group by p.id_promocion,a.id_articulo;"
                    Return SentenciaSQL
                Else
                    ' This produces one column per branch, each summing the whole date range for
                    ' that branch.
                    For Each rw1 As DataRow In SucursalTable.Rows
                        consulta = consulta & "sum(case when vd.id_articulopromo=a.id_articulo  and vd.id_articulo = pd.id_articulo " & _
                                            "and vd.id_promocion=p.id_promocion and a.id_articulo <> vd.id_articulo " & _
                                            "and vd.id_sucursal = '" & rw1(0) & "' " & _
                                            "then " & dato & " else 0 end) as '" & rw1(1) & "', "

                    Next
                    SentenciaSQL = "select  a.clave as CLAVE, f.familia AS FAMILIA, concat(a.nombre,' ',p.nombre) as ARTICULO, " & consulta & _
                    "sum(case when vd.id_articulopromo=a.id_articulo  and vd.id_articulo = pd.id_articulo and vd.id_promocion=p.id_promocion and a.id_articulo <> vd.id_articulo then " & dato & " else 0 end) as ACUMULADO, " & _
                    "'0%' AS '% RELATIVO', '0%' AS '% ACUMULADO' " &
                             "from ventadetalle vd  inner join venta v on v.id_venta = vd.id_venta and v.id_sucursal = vd.id_ventasucursal inner join promocion p on p.id_promocion=vd.id_promocion inner join promociondetalle pd on pd.id_promocion=p.id_promocion inner join articulo a on vd.id_articulopromo=a.id_articulo INNER JOIN familia f ON a.id_familia = f.id_familia " & _
                             "where vd.status=1 and date(vd.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' and p.ligadoarticulo=0 " & tipoVenta & where & "group by p.id_promocion,a.id_articulo;"
                    Return SentenciaSQL
                End If
            Else
                ' When no split is chosen, columns depend only on time ranges, and each range
                ' covers every day in the date range.
                If dataHoras.Rows.Count > 0 Then
                    For Each rw As DataRow In dataHoras.Rows
                        ' The title shows the range once when both dates are equal after trimming.
                        ' Otherwise both ends are joined with an underscore, for example "start
                        ' 08:00-12:00_end 08:00-12:00".
                        If Trim(FechaInicio) = Trim(FechaFin) Then
                            titulo = FechaInicio & " " & rw(0) & "-" & rw(1)
                        Else
                            titulo = FechaInicio & " " & rw(0) & "-" & rw(1) & "_" & FechaFin & " " & rw(0) & "-" & rw(1)
                        End If
                        consulta = consulta & "sum(case when vd.id_articulopromo=a.id_articulo  and vd.id_articulo = pd.id_articulo " & _
                                              "and vd.id_promocion=p.id_promocion and a.id_articulo <> vd.id_articulo " & _
                                              "and time(vd.fechaalta) >= '" & rw(0) & "' and time(vd.fechaalta) < '" & rw(1) & "' then " & dato & " else 0 end) " & "as '" & titulo & "', "

                    Next
                    SentenciaSQL = "select  a.clave as CLAVE, f.familia AS FAMILIA, concat(a.nombre,' ',p.nombre) as ARTICULO, " & consulta & _
                        "sum(case when vd.id_articulopromo=a.id_articulo  and vd.id_articulo = pd.id_articulo and vd.id_promocion=p.id_promocion and a.id_articulo <> vd.id_articulo then " & dato & " else 0 end) as ACUMULADO, " & _
                       "'0%' AS '% RELATIVO', '0%' AS '% ACUMULADO' " &
                             "from ventadetalle vd  inner join venta v on v.id_venta = vd.id_venta and v.id_sucursal = vd.id_ventasucursal inner join promocion p on p.id_promocion=vd.id_promocion inner join promociondetalle pd on pd.id_promocion=p.id_promocion inner join articulo a on vd.id_articulopromo=a.id_articulo INNER JOIN familia f ON a.id_familia = f.id_familia " & _
                             "where vd.status=1 and date(vd.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' and p.ligadoarticulo=0 " & tipoVenta & where & "group by p.id_promocion,a.id_articulo;"
                    Return SentenciaSQL
                Else
                    ' The single column is titled with one date, or with "start_end" when the
                    ' dates differ.
                    If Trim(FechaInicio) = Trim(FechaFin) Then
                        titulo = FechaInicio
                    Else
                        titulo = FechaInicio & "_" & FechaFin
                    End If
                    ' No dynamic columns are built here. The titled column and ACUMULADO therefore
                    ' carry identical sums.
                    SentenciaSQL = "select  a.clave as CLAVE, f.familia AS FAMILIA, concat(a.nombre,' ',p.nombre) as ARTICULO, sum(case when vd.id_articulopromo=a.id_articulo  and vd.id_articulo = pd.id_articulo " & _
                                            "and vd.id_promocion=p.id_promocion and a.id_articulo <> vd.id_articulo then " & dato & " else 0 end) as '" & titulo & "', " & _
                                            "sum(case when vd.id_articulopromo=a.id_articulo  and vd.id_articulo = pd.id_articulo and vd.id_promocion=p.id_promocion and a.id_articulo <> vd.id_articulo then " & dato & " else 0 end) as ACUMULADO, " & _
                        "'0%' AS '% RELATIVO', '0%' AS '% ACUMULADO' " &
                             "from ventadetalle vd  inner join venta v on v.id_venta = vd.id_venta and v.id_sucursal = vd.id_ventasucursal inner join promocion p on p.id_promocion=vd.id_promocion inner join promociondetalle pd on pd.id_promocion=p.id_promocion inner join articulo a on vd.id_articulopromo=a.id_articulo INNER JOIN familia f ON a.id_familia = f.id_familia " & _
                             "where vd.status=1 and date(vd.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' and p.ligadoarticulo=0 " & tipoVenta & where & "group by p.id_promocion,a.id_articulo;"
                    Return SentenciaSQL
                End If


            End If
        Catch ex As Exception
            ' The error message, form name and method name are passed to cnx.Log, and callers
            ' receive an empty string instead of an exception.
            cnx.Log(ex.Message, Me.Name, "MostrarConcentradoPromocion")
            Return ""
        End Try
    End Function
End Class
