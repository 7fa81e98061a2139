''' <summary>
''' Builds a per-branch report of quantities of one item, with one column per day of the chosen
''' range, and shows it in a grid. The search handler runs one large multi-statement query that
''' returns branch rows followed by a totals row. It then fills the MERMA, MOSTRADOR, CORTESIAS and
''' ANTICIPOS slots from separate queries by matching id_sucursal, writes column sums into the last
''' row and computes TOTAL ROLLOS for each row. When the checkbox is set, OcultarValoresVacios drops
''' grid columns that hold only "-" or nulls. The Excel handler renames the date columns already in
''' the grid and exports it, so it relies on a search having filled the grid first.
''' </summary>
Public Class FormApartadosRollos
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Sub New()
        InitializeComponent()
        ' Reads the configured value once when the form is built; the search handler reads it
        ' again so the label reflects any later change.
        lblCantidadRollos.Text = cnx.DevolverCAMPO(Me.Text, "SELECT valor FROM variablessistemaglobales WHERE configuracion = 'ROLLOS PARA VENTA';")
    End Sub


    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        ' Detaches the previous result so the grid is rebuilt from the new table; if the query
        ' returns no rows, the grid stays empty.
        gridInformacion.DataSource = Nothing

        Me.Focus()
        ' These copies are advanced one day per loop pass and used up there; the query text below
        ' reads dtInicio and dtFinal again for its bounds.
        Dim fechaInicial As Date = dtInicio.Value
        Dim fechaFinal As Date = dtFinal.Value

        ' Each of the three strings becomes the per-day columns of one branch of the UNION, so all
        ' three must yield the same number of columns in the same order, because UNION matches
        ' columns by position.
        Dim par As String = ""
        Dim parimporte As String = ""
        Dim coperaciones As String = ""
        Dim consulta As String

        ' Chooses which order date drives the per-day columns, the final WHERE of the order branch
        ' and the totals subquery.
        Dim columnadefecha As String = "p.fechaalta"
        Dim datatable As DataTable
        Dim datatable2 As DataTable
        Dim datatable3 As DataTable
        Dim datatable4 As DataTable
        Dim trow As DataRow
        Dim cantillo As String
        'SE MODIFICA PARA PODER FILTRAR POR DIAS SIN MOVIMIENTOS LA INFORMACION
        Dim restriccion As String = ""
        lblCantidadRollos.Text = cnx.DevolverCAMPO(Me.Text, "SELECT valor FROM variablessistemaglobales WHERE configuracion = 'ROLLOS PARA VENTA';")
        ' In the order-date mode, advances count only if registered inside the range; in the
        ' delivery-date mode, every active advance counts.
        If rbFechaApartado.Checked = True Then
            columnadefecha = "p.fechaalta"
            restriccion = "WHERE DATE(a.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' AND a.status = 1"
            ' One column is added per calendar day, named with the date in MySQL form; for
            ' example, a range from the 1st to the 3rd adds three columns. A day with no quantity
            ' shows "-" through IFNULL, which later loops and OcultarValoresVacios test for. If
            ' the start is after the end, no day columns are added.
            Do While fechaInicial <= fechaFinal
                par = par & " ,IFNULL(SUM(CASE WHEN DATE(p.fechaalta) = '" & funciones.ConvertirFechaaMysql(fechaInicial) & "' THEN pd.cantidad ELSE NULL END),CONVERT('-' USING utf8)) '" & funciones.ConvertirFechaaMysql(fechaInicial) & "'"
                parimporte = parimporte & " ,IFNULL(SUM(CASE WHEN DATE(p.fechaalta) = '" & funciones.ConvertirFechaaMysql(fechaInicial) & "' THEN pd.cantidad ELSE NULL END),CONVERT('-' USING utf8)) '" & funciones.ConvertirFechaaMysql(fechaInicial) & "'"
                coperaciones = coperaciones & " ,IFNULL(SUM(CASE WHEN DATE(fechaalta) = '" & funciones.ConvertirFechaaMysql(fechaInicial) & "' THEN cantidad ELSE NULL END),CONVERT('-' USING utf8)) '" & funciones.ConvertirFechaaMysql(fechaInicial) & "'"
                fechaInicial = fechaInicial.AddDays(1)
            Loop
        ElseIf rbPorFechaEntrega.Checked = True Then
            columnadefecha = "p.fechaentrega"
            restriccion = "WHERE a.status = 1"
            Do While fechaInicial <= fechaFinal
                ' In this mode only the order branch pivots by delivery date, while the
                ' external-sale and totals branches still pivot by creation date.
                par = par & " ,IFNULL(SUM(CASE WHEN DATE(p.fechaentrega) = '" & funciones.ConvertirFechaaMysql(fechaInicial) & "' THEN pd.cantidad ELSE NULL END),CONVERT('-' USING utf8)) '" & funciones.ConvertirFechaaMysql(fechaInicial) & "'"
                parimporte = parimporte & " ,IFNULL(SUM(CASE WHEN DATE(p.fechaalta) = '" & funciones.ConvertirFechaaMysql(fechaInicial) & "' THEN pd.cantidad ELSE NULL END),CONVERT('-' USING utf8)) '" & funciones.ConvertirFechaaMysql(fechaInicial) & "'"
                coperaciones = coperaciones & " ,IFNULL(SUM(CASE WHEN DATE(fechaalta) = '" & funciones.ConvertirFechaaMysql(fechaInicial) & "' THEN cantidad ELSE NULL END),CONVERT('-' USING utf8)) '" & funciones.ConvertirFechaaMysql(fechaInicial) & "'"
                fechaInicial = fechaInicial.AddDays(1)
            Loop
        End If

        ' The two session variables are set first so the totals branch can read them.
        ' @TotalEntregados adds special orders with entregado = 2 to the external-sale quantities,
        ' and @TotalPendientes covers entregado 0 or 1. The SELECT then unions external-sale rows
        ' per branch (ANTICIPOS = quantity × cost as text), special-order rows per branch joined
        ' to advances and to delivered and pending subtotals, and a TOTALES row with id -100 over
        ' both sources. The '0' columns reserve slots that the code below fills.
        consulta = "SET @TotalEntregados = IFNULL((SELECT SUM(cantidad) cantidad FROM (                               select SUM(pd.cantidad) cantidad
                               from pedidoespecial p
                               inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial  AND p.id_sucursal = pd.id_sucursal
                               where pd.id_articulo = 598 AND DATE(p.fechaalta) between '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' and p.status = 1  and pd.status = 1 and p.entregado = 2                               UNION ALL
                               SELECT SUM(pd.cantidad) cantidad
	                            FROM ventaexternadetalle pd
	                            INNER JOIN ventaexterna p ON pd.ID_VENTAEXTERNA = p.ID_VENTAEXTERNA AND p.id_sucursal = pd.ID_SUCURSAL
	                            INNER JOIN sucursal s ON s.id_sucursal = p.ID_SUCURSAL
	                            WHERE DATE(pd.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' AND pd.status = 1 AND p.status = 1 AND pd.id_articulo = 598) T
                               ),0);

SET @TotalPendientes =  IFNULL((select SUM(pd.cantidad) cantidad
                               from pedidoespecial p
                               inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial  AND p.id_sucursal = pd.id_sucursal
                               where pd.id_articulo = 598 AND DATE(p.fechaalta) between '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' and p.status = 1  and pd.status = 1 and p.entregado IN (0,1)),0);

SELECT s.id_sucursal,s.nombre AS SUCURSAL
" & parimporte & "
,SUM(pd.cantidad) 'ROLLOS APARTADOS' ,'0' AS 'ROLLOS ENTREGADOS','0' AS 'ROLLOS PENDIENTES','0' AS MOSTRADOR ,'0' AS CORTESIAS ,'0' AS MERMA ,'0' AS EXISTENCIA ,'0' AS 'TOTAL ROLLOS' 
,CONVERT(SUM(ROUND(pd.cantidad * pd.COSTO,2)),CHAR(100)) AS ANTICIPOS
FROM ventaexternadetalle pd
INNER JOIN ventaexterna p ON pd.ID_VENTAEXTERNA = p.ID_VENTAEXTERNA AND p.id_sucursal = pd.ID_SUCURSAL
INNER JOIN sucursal s ON s.id_sucursal = p.ID_SUCURSAL 
WHERE DATE(pd.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "'
AND pd.status = 1 AND p.status = 1 AND pd.id_articulo = 598
GROUP BY s.id_sucursal
UNION
 SELECT s.id_sucursal,s.nombre AS SUCURSAL
" & par & "
,SUM(pd.cantidad) 'ROLLOS APARTADOS'
,IFNULL(T.cantidad,0) 'ROLLOS ENTREGADOS'
,IFNULL(T2.cantidad,0) 'ROLLOS PENDIENTES'
,'0' AS MOSTRADOR
,'0' AS CORTESIAS
,'0' AS MERMA
,'0' AS EXISTENCIA
,'0' AS 'TOTAL ROLLOS'
,'0' AS ANTICIPOS
FROM pedidoespecialdetalle pd
INNER JOIN pedidoespecial p ON pd.id_pedidoespecial = p.id_pedidoespecial AND p.id_sucursal = pd.id_sucursal
INNER JOIN sucursal s ON s.id_sucursal = p.id_sucursalenviar
INNER JOIN(
           SELECT a.id_pedidoespecial,p.id_sucursalenviar, SUM(a.anticipo) AS anticipo
           FROM anticipos a
           INNER JOIN pedidoespecial p ON p.id_pedidoespecial = a.id_pedidoespecial
" & restriccion & "
           GROUP BY a.id_pedidoespecial,a.id_sucursal) a ON a.id_pedidoespecial = p.id_pedidoespecial AND a.id_sucursalenviar = p.id_sucursalenviar
LEFT JOIN (select p.id_sucursalenviar, SUM(pd.cantidad) cantidad
           from pedidoespecial p
           inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial AND p.id_sucursal = pd.id_sucursal
           where pd.id_articulo = 598 AND DATE(p.fechaalta) between '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' and p.status = 1  and pd.status = 1 and p.entregado = 2
           group by p.id_sucursalenviar) T ON T.id_sucursalenviar = p.id_sucursalenviar
LEFT JOIN (select p.id_sucursalenviar, SUM(pd.cantidad) cantidad
           from pedidoespecial p
           inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial AND p.id_sucursal = pd.id_sucursal
           where pd.id_articulo = 598 AND DATE(p.fechaalta) between '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' and p.status = 1  and pd.status = 1 and p.entregado IN (0,1)
           group by p.id_sucursalenviar) T2 ON T2.id_sucursalenviar = p.id_sucursalenviar
WHERE DATE(" & columnadefecha & ") BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' AND pd.status = 1 AND p.status = 1 AND pd.id_articulo = 598
GROUP BY s.id_sucursal
UNION
SELECT id_sucursal,TOTALES
" & coperaciones & "
,SUM(cantidad) 'ROLLOS APARTADOS' ,@TotalEntregados 'ROLLOS ENTREGADOS',@TotalPendientes 'ROLLOS PENDIENTES','0' AS MOSTRADOR ,'0' AS CORTESIAS ,'0' AS MERMA ,'0' AS EXISTENCIA ,'0' AS 'TOTAL ROLLOS' ,'-' AS ANTICIPOS
FROM (
SELECT -100 as id_sucursal,'TOTALES',DATE(" & columnadefecha & ") 'fechaalta', pd.cantidad
FROM pedidoespecialdetalle pd 
INNER JOIN pedidoespecial p ON pd.id_pedidoespecial = p.id_pedidoespecial AND p.id_sucursal = pd.id_pedidoespecialsucursal
INNER JOIN sucursal s ON s.id_sucursal = p.id_sucursalenviar 
LEFT JOIN(SELECT id_pedidoespecial,id_sucursal, SUM(anticipo) AS anticipo FROM anticipos WHERE DATE(fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' AND status = 1 GROUP BY id_pedidoespecial, id_sucursal) a ON a.id_pedidoespecial = p.id_pedidoespecial AND a.id_sucursal = p.id_sucursalenviar
WHERE DATE(" & columnadefecha & ") BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' AND pd.status = 1 AND p.status = 1 AND pd.id_articulo = 598
UNION ALL
SELECT -100 as id_sucursal,'TOTALES',DATE(p.fechaalta) 'fechaalta', pd.cantidad
FROM ventaexternadetalle pd
INNER JOIN ventaexterna p ON pd.ID_VENTAEXTERNA = p.ID_VENTAEXTERNA AND p.id_sucursal = pd.ID_SUCURSAL
INNER JOIN sucursal s ON s.id_sucursal = p.ID_SUCURSAL
WHERE DATE(pd.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' AND pd.status = 1 AND p.status = 1 AND pd.id_articulo = 598
) T
GROUP BY id_sucursal,TOTALES;"
        ' The whole multi-statement text runs as one call, so the session variables are still set
        ' when the final SELECT reads them.
        datatable = cnx.DataTable(consulta)

        ' Gets quantities per branch for movement type 10, restricted to branches 5 and 19 and
        ' articles 783 and 598, for the MERMA column.
        consulta = "SELECT im.id_sucursal,sum(imd.cantidad) AS CANTIDAD FROM inventariomovimiento im INNER JOIN inventariomovimientodetalle imd ON imd.id_inventariomovimiento = im.id_inventariomovimiento AND imd.ID_INVENTARIOMOVIMIENTOSUCURSAL = im.id_sucursal WHERE DATE(im.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' AND im.status = 1 AND ID_TIPOMOVIMIENTOINVENTARIO = 10 AND im.id_sucursal IN(5,19) AND imd.id_articulo IN(783,598) AND imd.status = 1 GROUP BY im.id_sucursal;"
        datatable3 = cnx.DataTable(consulta)


        ' With no rows nothing else runs, and the grid stays cleared.
        If datatable.Rows.Count = 0 Then

        Else
            ' The blank row is inserted just before the last row so that the totals row stays
            ' last. For example, with 5 rows it is inserted at index 4, which is Count - 2 once
            ' the table holds 6 rows.
            trow = datatable.NewRow
            datatable.Rows.InsertAt(trow, datatable.Rows.Count - 1)
            ' Giving the new row branch id 19 lets the matching loops below place that branch's
            ' merma, sales and advances into it.
            datatable.Rows(datatable.Rows.Count - 2).Item(0) = "19"
            ' Each result row is applied to the first report row with the same id and then
            ' removed. Exit For is required because removing from a collection while a For Each
            ' runs over it would break the enumeration. Removal also shortens the scans for later
            ' report rows.
            For Each renglon In datatable.Rows
                For Each trow In datatable3.Rows
                    If Not trow("id_sucursal") Is DBNull.Value Then
                        If Not renglon("id_sucursal") Is DBNull.Value Then
                            If trow("id_sucursal") = renglon("id_sucursal") Then
                                renglon("MERMA") = trow("CANTIDAD")
                                datatable3.Rows.Remove(trow)
                                Exit For
                            End If
                        End If
                    End If
                Next
            Next
            ' The inserted row is labeled, and its EXISTENCIA comes from the database function
            ' existencia for branch 19, article 783 and the current date.
            datatable.Rows(datatable.Rows.Count - 2).Item(1) = "COCINA"
            cantillo = cnx.DevolverCAMPO(Me.Name, "SELECT existencia(19,783,CURDATE())")
            datatable.Rows(datatable.Rows.Count - 2).Item("EXISTENCIA") = cantillo
            'se obtienen los totales de las ventas por sucursal , campo MOSTRADOR
            consulta = "SELECT s.id_sucursal,SUM(vd.cantidad) AS 'CANTIDAD' FROM venta v INNER JOIN ventadetalle vd ON vd.id_venta = v.id_venta AND vd.id_ventasucursal = v.id_sucursal INNER JOIN sucursal s ON s.id_sucursal = v.id_sucursal WHERE DATE(v.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' AND v.status = 1 AND vd.id_articulo = 598 AND v.id_tipoventa <> 6 GROUP BY v.id_sucursal;"
            datatable2 = cnx.DataTable(consulta)
            For Each renglon In datatable.Rows
                ' Uses the same first-match-and-remove pattern as the merma loop, this time
                ' without null checks on the ids.
                For Each trow In datatable2.Rows
                    If trow("id_sucursal") = renglon("id_sucursal") Then
                        renglon("MOSTRADOR") = trow("CANTIDAD")
                        datatable2.Rows.Remove(trow)
                        Exit For
                    End If
                Next
            Next
            'se obtienen los totales de las ventas por sucursal , CAMPO CORTESIAS (TIPO VENTA 6)
            consulta = "SELECT s.id_sucursal,SUM(vd.cantidad) AS 'CANTIDAD' FROM venta v INNER JOIN ventadetalle vd ON vd.id_venta = v.id_venta AND vd.id_ventasucursal = v.id_sucursal INNER JOIN sucursal s ON s.id_sucursal = v.id_sucursal WHERE DATE(v.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' AND v.status = 1 AND vd.id_articulo = 598 AND v.id_tipoventa = 6 GROUP BY v.id_sucursal;"
            datatable4 = cnx.DataTable(consulta)
            For Each renglon In datatable.Rows
                For Each trow In datatable4.Rows
                    If trow("id_sucursal") = renglon("id_sucursal") Then
                        renglon("CORTESIAS") = trow("CANTIDAD")
                        datatable4.Rows.Remove(trow)
                        Exit For
                    End If
                Next
            Next
            'SE OBTIENE LA CANTIDAD QUE SE ENTREGO CON ANTICIPO YA VALIDADO EN EL MODULO CAJA
            consulta = "SELECT T.id_sucursal, SUM(a.anticipo) AS anticipo FROM anticipos a  INNER JOIN (select DISTINCT P.id_pedidoespecial, p.id_sucursalenviar id_sucursal               from pedidoespecial p                inner join pedidoespecialdetalle pd on pd.id_pedidoespecial = p.id_pedidoespecial  AND p.id_sucursal = pd.id_sucursal               where pd.id_articulo = 598 AND DATE(p.fechaalta) and p.status = 1 and pd.status = 1) T ON T.id_pedidoespecial = a.id_pedidoespecial WHERE DATE(a.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' AND status = 1 GROUP BY T.id_sucursal;"
            ' datatable4 is reused here, since the courtesy loop above has finished with it.
            datatable4 = cnx.DataTable(consulta)
            ' The first matching branch row has the sum of advances in the range added to its
            ' ANTICIPOS value. The column is found by name, and DataTable column names ignore case, so
            ' ANTICIPO here refers to anticipo.
            For Each renglon In datatable.Rows
                For Each trow In datatable4.Rows
                    If trow("id_sucursal") = renglon("id_sucursal") Then
                        ' External-sale rows arrive with ANTICIPOS as text from CONVERT, and order
                        ' rows with '0'. The existing value is converted with CDec and the advance
                        ' is added, so "150.00" plus 50 gives 200.
                        If renglon("ANTICIPOS") Is DBNull.Value Then
                            renglon("ANTICIPOS") = trow("ANTICIPO")
                        Else
                            renglon("ANTICIPOS") = CDec(renglon("ANTICIPOS")) + CDec(trow("ANTICIPO"))
                        End If
                        datatable4.Rows.Remove(trow)
                        Exit For
                    End If
                Next
            Next

            'CALCULAR EL TOTAL POR COLUMNA DE CADA CAMPO PARA EL RENGLON DE TOTALES
            Dim totales As Decimal = 0

            ' Cells that are null or "-" are skipped. The totals row is included, but its
            ' MOSTRADOR is the '0' placeholder, so it adds nothing before being overwritten. For
            ' example, branches with 3, 0 and 5 give 8.
            For Each renglon In datatable.Rows
                If Not renglon("MOSTRADOR") Is DBNull.Value Then
                    If Not renglon("MOSTRADOR") = "-" Then
                        totales = totales + renglon("MOSTRADOR")
                    End If
                End If
            Next
            ' Writes into the last row, which this code treats as the totals row; DataTable column
            ' lookup ignores case, so "mostrador" matches MOSTRADOR.
            datatable.Rows(datatable.Rows.Count - 1).Item("mostrador") = totales
            totales = 0
            For Each renglon In datatable.Rows
                If Not renglon("CORTESIAS") Is DBNull.Value Then
                    If Not renglon("CORTESIAS") = "-" Then
                        totales = totales + renglon("CORTESIAS")
                    End If
                End If
            Next
            datatable.Rows(datatable.Rows.Count - 1).Item("cortesias") = totales
            totales = 0
            For Each renglon In datatable.Rows
                ' The totals row carries '-' in ANTICIPOS from the query, so it is skipped here
                ' rather than added.
                If Not renglon("ANTICIPOS") Is DBNull.Value Then
                    If Not renglon("ANTICIPOS") = "-" Then
                        totales = totales + renglon("ANTICIPOS")
                    End If
                End If
            Next
            datatable.Rows(datatable.Rows.Count - 1).Item("ANTICIPOS") = totales
            totales = 0
            For Each renglon In datatable.Rows
                If Not renglon("MERMA") Is DBNull.Value Then
                    If Not renglon("MERMA") = "-" Then
                        totales = totales + renglon("MERMA")
                    End If
                End If
            Next
            datatable.Rows(datatable.Rows.Count - 1).Item("MERMA") = totales
            totales = 0
            For Each renglon In datatable.Rows
                ' EXISTENCIA is summed for the totals row, but it is not part of TOTAL ROLLOS
                ' below.
                If Not renglon("EXISTENCIA") Is DBNull.Value Then
                    If Not renglon("EXISTENCIA") = "-" Then
                        totales = totales + renglon("EXISTENCIA")
                    End If
                End If
            Next
            datatable.Rows(datatable.Rows.Count - 1).Item("EXISTENCIA") = totales
            ' TOTAL ROLLOS for each row is APARTADOS + MOSTRADOR + CORTESIAS + MERMA; for example,
            ' 10 + 4 + 1 + 2 = 17. This runs after the column totals, so the totals row adds up
            ' its already-summed values.
            Dim totalprovrow As Decimal = 0
            For Each renglon In datatable.Rows
                If Not renglon("ROLLOS APARTADOS") Is DBNull.Value Then
                    totalprovrow = totalprovrow + CDec(renglon("ROLLOS APARTADOS"))
                End If
                If Not renglon("MOSTRADOR") Is DBNull.Value Then
                    totalprovrow = totalprovrow + CDec(renglon("MOSTRADOR"))
                End If
                If Not renglon("CORTESIAS") Is DBNull.Value Then
                    totalprovrow = totalprovrow + CDec(renglon("CORTESIAS"))
                End If
                If Not renglon("MERMA") Is DBNull.Value Then
                    totalprovrow = totalprovrow + CDec(renglon("MERMA"))
                End If
                renglon("TOTAL ROLLOS") = totalprovrow
                totalprovrow = 0
            Next
            ' The id column is needed only for matching, so it is removed after all lookups and
            ' before binding; column 0 then becomes the branch name, which is frozen so it stays
            ' visible while scrolling across day columns.
            datatable.Columns.Remove("id_sucursal")
            gridInformacion.DataSource = datatable
            funciones.AlternarColoresGrid(gridInformacion)
            With gridInformacion
                .Columns(0).Frozen = True
            End With
            ' Runs after binding because it works on the grid's columns, not on the DataTable.
            OcultarValoresVacios()
        End If
    End Sub

    ''' <summary>
    ''' Skips column 0, the branch name, and marks a column for removal when each of its cells is
    ''' null or "-". A day with no activity in any branch, for example, disappears. Placeholder
    ''' columns holding "0" are kept, because "0" is not "-".
    ''' </summary>
    Private Sub OcultarValoresVacios()
        Dim ocultar As Boolean = True
        Dim exceptuar As String = ""
        Dim columnas As New List(Of String)

        If chkOcultar.Checked = False Then
            Exit Sub
        End If
        ' Names are collected first and removed afterwards, since removing inside this index loop
        ' would shift the later column indexes and the upper bound.
        For columna As Integer = 1 To gridInformacion.Columns.Count - 1
            For renglon As Integer = 0 To gridInformacion.Rows.Count - 1
                If Not gridInformacion.Rows(renglon).Cells(columna).Value Is DBNull.Value Then
                    ' Assigning the cell value to a String converts numeric cells to text, so a
                    ' single comparison with "-" covers both kinds.
                    exceptuar = gridInformacion.Rows(renglon).Cells(columna).Value
                    If Not exceptuar = "-" Then
                        ocultar = False
                    End If
                End If
            Next
            If ocultar = True Then
                columnas.Add(gridInformacion.Columns(columna).Name.ToString)
            End If
            ' The flag is reset for each column; otherwise one non-empty column would keep every
            ' later column visible.
            ocultar = True
        Next
        For Each columna In columnas
            gridInformacion.Columns.Remove(columna)
        Next
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the progress panel, renames the grid's date-named columns to day numbers and exports
    ''' the grid through GuardarExcel.
    ''' </summary>
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        Dim dias As Integer = 0
        pnlExcel.Visible = True
        funciones.Centrar(Me.pnlExcel)
        ' The day difference sets the number of passes; a range from the 1st to the 3rd gives 2,
        ' so i runs from 0 to 2 and covers three days.
        dias = CType(dtFinal.Value - dtInicio.Value, TimeSpan).TotalDays
        Dim fecha As Date = dtInicio.Value
        Dim body As String = ""
        Dim columna As DataGridViewTextBoxColumn

        For i As Integer = 0 To dias
            columna = New DataGridViewTextBoxColumn()
            Dim fechalocal As Date = dtInicio.Value
            Dim fechatemp As String = ""
            fechatemp = fechalocal.AddDays(i).Day
            fecha = fecha.AddDays(1)
            For Each col As DataGridViewColumn In gridInformacion.Columns
                ' Builds the date text that ConvertirFechaaMysql turns into the same name the
                ' search loop gave the column, so that the matching header can be found.
                Dim fechaconvertida() As String = fechalocal.AddDays(i).Date.ToString().Split(" ")
                Dim fechacadena As String = fechaconvertida(0)
                If col.Name = funciones.ConvertirFechaaMysql(fechacadena) Then
                    ' The matching header is replaced by the day of the month, so a column for the
                    ' 5th becomes "5".
                    col.Name = fechalocal.AddDays(i).Day()
                End If

            Next
            columna.Name = fechalocal.AddDays(i)
        Next
        ' The export reads the grid as it now stands, with the renamed headers and any columns
        ' already removed by OcultarValoresVacios, and reports progress through the bar and label.
        funciones.GuardarExcel(ProgressBarAreas, gridInformacion, lblPorcentaje, "", True, True)
        pnlExcel.Visible = False
    End Sub
End Class
