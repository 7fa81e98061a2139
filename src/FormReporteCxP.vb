' Builds an accounts-payable report per supplier from MySQL and shows it in the DataCXP grid.
' Reporte loads active suppliers into DataTableProveedor, or only the one picked through the
' search grid. For each supplier it queries cuentaporpagar using the selected radio filter and
' copies each row into DataTableTmpCxP, and also into DataTableCxP unless checkResumido is on. It
' then appends a subtotal row marked with ID_PROVEEDOR 0, and after all suppliers it appends
' grand-total rows marked -1, which PintarGrid uses to color the grid. The four tables are form
' fields shared by Reporte, Check and Limpiar, and each Crear* method must run before rows are
' added to its table.
Imports MySql.Data.MySqlClient
Public Class FormReporteCxP

    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private DataTableCxP As New DataTable
    ''' <summary>
    ''' Holds only the current supplier's rows while its subtotal is computed, and is cleared before
    ''' the next supplier.
    ''' </summary>
    Private DataTableTmpCxP As New DataTable
    Private DataTableProveedor As New DataTable
    Private DataTableGastos As New DataTable
    ''' <summary>
    ''' When True, the next txtProveedor TextChanged skips the supplier search, and the flag is
    ''' reset to False afterwards.
    ''' </summary>
    Public BusquedaArt As Boolean = False


#Region "Datagrid Búsquedas"
    Private WithEvents mClassProveedor As BusquedaGrid
    ''' <summary>
    ''' Loads the logo from the imagen rows with status 1; if there are several, the last row's
    ''' bytes win, and if there are none the PictureBox gets whatever imglogo already held.
    ''' </summary>
    Private Sub FormReporteCxP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dtImage As New DataTable
        dtImage = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each dr As Object In dtImage.Rows
            imglogo = funciones.Bytes_Imagen(dr(0))
        Next
        PictureBox2.Image = imglogo
        ' Ties the supplier text box to its dropdown grid so that typing in txtProveedor can show
        ' matching suppliers.
        mClassProveedor = New BusquedaGrid
        With mClassProveedor
            .Iniciar(txtProveedor, DataGridBusquedaProveedor)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 58
        End With

    End Sub
#End Region


#Region "Funciones"

    ''' <summary>
    ''' Creates the detail/report schema on first call and only clears rows afterwards, so the form
    ''' keeps one DataTable instance bound to the grid. Amounts are stored as String; only PAGADO is
    ''' Int32.
    ''' </summary>
    Private Sub CrearDataCxP()
        If Not DataTableCxP.Columns.Contains("ID_PROVEEDOR") Then
            With DataTableCxP
                .Columns.Add("ID_PROVEEDOR", Type.GetType("System.String"))
                .Columns.Add("PROVEEDOR", Type.GetType("System.String"))
                .Columns.Add("FOLIO", Type.GetType("System.String"))
                .Columns.Add("FECHA", Type.GetType("System.String"))
                .Columns.Add("FACTURA", Type.GetType("System.String"))
                .Columns.Add("TOTAL", Type.GetType("System.String"))
                .Columns.Add("ABONO", Type.GetType("System.String"))
                .Columns.Add("DEUDA", Type.GetType("System.String"))
                .Columns.Add("INSUMO", Type.GetType("System.String"))
                .Columns.Add("COSTO", Type.GetType("System.String"))
                .Columns.Add("GASTO", Type.GetType("System.String"))
                .Columns.Add("PAGADO", Type.GetType("System.Int32"))
            End With
        Else
            DataTableCxP.Rows.Clear()
        End If
    End Sub
    ''' <summary>
    ''' The column order must match CrearDataCxP exactly, because Reporte passes the same Rows.Add
    ''' argument list to both tables.
    ''' </summary>
    Private Sub CrearTmpDataCxP()
        If Not DataTableTmpCxP.Columns.Contains("ID_PROVEEDOR") Then
            With DataTableTmpCxP
                .Columns.Add("ID_PROVEEDOR", Type.GetType("System.String"))
                .Columns.Add("PROVEEDOR", Type.GetType("System.String"))
                .Columns.Add("FOLIO", Type.GetType("System.String"))
                .Columns.Add("FECHA", Type.GetType("System.String"))
                .Columns.Add("FACTURA", Type.GetType("System.String"))
                .Columns.Add("TOTAL", Type.GetType("System.String"))
                .Columns.Add("ABONO", Type.GetType("System.String"))
                .Columns.Add("DEUDA", Type.GetType("System.String"))
                .Columns.Add("INSUMO", Type.GetType("System.String"))
                .Columns.Add("COSTO", Type.GetType("System.String"))
                .Columns.Add("GASTO", Type.GetType("System.String"))
                .Columns.Add("PAGADO", Type.GetType("System.Int32"))
            End With
        Else
            DataTableTmpCxP.Rows.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Columns follow the supplier query's select list in order: id, display name and the insumo
    ''' flag.
    ''' </summary>
    Private Sub CrearDataProveedor()
        If Not DataTableProveedor.Columns.Contains("ID_PROVEEDOR") Then
            With DataTableProveedor
                .Columns.Add("ID_PROVEEDOR", Type.GetType("System.String"))
                .Columns.Add("PROVEEDOR", Type.GetType("System.String"))
                .Columns.Add("INSUMO", Type.GetType("System.String"))
            End With
        Else
            DataTableProveedor.Rows.Clear()
        End If
    End Sub
    Private Sub CrearDataTableGastos()
        If Not DataTableGastos.Columns.Contains("ID_GASTO") Then
            With DataTableGastos
                .Columns.Add("ID_GASTO", Type.GetType("System.String"))
                .Columns.Add("GASTO", Type.GetType("System.String"))

            End With
        Else
            DataTableGastos.Rows.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Runs the whole report: reset the tables, resolve the supplier filter, build the date/paid
    ''' criteria, query each supplier's payables, add subtotals and grand totals, then bind and
    ''' paint the grid. Any database or other error is only logged, so the grid may keep partially
    ''' filled tables.
    ''' </summary>
    Private Sub Reporte()
        Dim w_where As String = ""
        Dim w_criterio As String = ""
        Dim factura As String = ""
        Dim abono As Decimal = 0
        Dim deuda As Decimal = 0
        Dim total As Decimal = 0
        Dim costo As Decimal = 0
        Dim gasto As Decimal = 0
        Dim reader As MySqlDataReader
        Dim id_proveedor As String = ""
        Dim proveedor As String = ""
        Dim insumo As String = ""
        Dim criterio As String = ""

        Try
            ' Every run starts from empty tables so that repeated searches do not pile up rows.
            CrearDataProveedor()
            CrearDataCxP()
            CrearTmpDataCxP()
            CrearDataTableGastos()

            ' Filtering by supplier needs an id in lblIdProveedor; the id is appended to the WHERE
            ' clause as a numeric comparison.
            If CheckProveedor.Checked Then
                If Trim(lblIdProveedor.Text).Length = 0 Then
                    txtProveedor.Focus()
                    ShowMessage.ShowMsg("ESCRIBA EL NOMBRE DEL PROVEEDOR O " & vbCrLf & "LA RAZON SOCIAL A BUSCAR POR FAVOR", ShowMsgImage.Alert)
                    Exit Sub
                Else
                    w_where = " and id_proveedor = " & Trim(lblIdProveedor.Text) & " "
                End If
            End If

            ' ifnull(razonsocial, nombre) shows the company name and falls back to the personal
            ' name. The reader is closed and the connection released before the per-supplier
            ' queries reuse cnx.
            reader = cnx.consulta("select id_proveedor,ifnull(razonsocial,nombre) as nombre,insumo from proveedor where status=1 " & w_where & " ;")
            If (reader.HasRows) Then
                While reader.Read
                    DataTableProveedor.Rows.Add(reader.GetValue(0), reader.GetValue(1), reader.GetValue(2))
                End While
            End If
            reader.Close()
            cnx.Desconectar()

            ' RadioTodas lists only unpaid payables with no date limit. If no radio is checked,
            ' criterio stays empty and every active payable is listed.
            If RadioTodas.Checked Then
                criterio = " and pagado = 0 "
            End If

            ' For a cutoff date, the first query takes unpaid payables created on or before it.
            ' w_criterio feeds a second query that takes payables created by the cutoff but paid
            ' on or after it, so both groups together are what was owed at that date.
            If RadioFecha.Checked Then
                criterio = " and date(c.fechaalta) <= '" & funciones.ConvertirFechaaMysql(DateInicio.Text) & "'  and pagado = 0 "
                w_criterio = " and date(c.fechaalta) <= '" & funciones.ConvertirFechaaMysql(DateInicio.Text) & "' and date(c.fechapago) >= '" & funciones.ConvertirFechaaMysql(DateInicio.Text) & "' and pagado = 1  "
            End If

            ' Historical mode takes every payable created up to the date, paid or not; PintarGrid
            ' then colors them by PAGADO.
            If RadioHistorico.Checked Then
                criterio = " and date(c.fechaalta)<='" & funciones.ConvertirFechaaMysql(DateInicio.Text) & "' "
            End If


            'Datos CxP:
            For Each dr As Object In DataTableProveedor.Rows

                ' The name is kept for the subtotal label in summarized mode.
                proveedor = dr(1)
                ' Column order is id, fechaalta, factura, TOTAL, anticipo, DEUDA, costo, gasto,
                ' pagado. factura comes from the purchase, else from the expense purchase, else
                ' ''. DEUDA reuses @total and @abono, which are assigned earlier in the same
                ' select list. costo sums (importe-descuento)+iva over purchase lines whose
                ' article type has costo=1 when proveedorsucursal=0; otherwise it uses c.total, or
                ' 0 if the supplier row is missing. For example, one such line with 100, 10 and
                ' 14.40 gives 104.40. gasto adds the costo=0 lines to the compragasto detail
                ' lines, and falls back to c.total if the supplier row is missing.
                reader = cnx.consulta(" select c.id_cuentaporpagar, c.fechaalta,  ifnull(co.factura ,ifnull(cg.factura,'')) as factura, " & _
            " @total := ifnull(round(c.total,2),0) as TOTAL,  " & _
            " @abono := round(ifnull((select sum(abono) from cuentaporpagarabono  where id_cuentaporpagar=c.id_cuentaporpagar and id_cuentaporpagarsucursal = c.id_sucursal and status=1 ),0),2) as anticipo, " & _
            " ifnull(round((@total - @abono),2),0) as DEUDA, @costo :=  round(if(p.id_proveedor is not null,  " & _
            " if (p.proveedorsucursal=0, " & _
            "  ifnull((select  sum((cd2.importe-cd2.descuento) + cd2.iva) " & _
            "      from compradetalle cd2     " & _
            "inner join compra c2 on (c2.id_compra = cd2.id_compra and c2.ID_SUCURSAL=cd2.id_sucursal) " & _
            "   inner join tipoarticulo t2 on (cd2.id_tipoarticulo  = t2.id_tipoarticulo ) " & _
            "   where t2.costo = 1 And c2.id_compra = c.id_compra and c2.id_sucursal=c.id_comprasucursal  and c2.id_proveedor =c.id_proveedor and c2.status=1 and cd2.status=1),0), c.total)" & _
            "  , 0),2)  as costo, " & _
            " @gasto :=  round(if(p.id_proveedor is not null,  " & _
            " ifnull(ifnull((select sum((cd3.importe-cd3.descuento) + cd3.iva)    " & _
            " from compradetalle cd3   " & _
            " inner join tipoarticulo t3 on (cd3.id_tipoarticulo  = t3.id_tipoarticulo )    " & _
            " inner join compra c3 on (c3.id_compra = cd3.id_compra and c3.ID_SUCURSAL=cd3.id_sucursal)  " & _
            " where t3.costo = 0 and c3.id_compra=c.id_compra  and c3.id_proveedor = c.id_proveedor and c3.status=1 and cd3.status=1),0) + " & _
            " ifnull((select sum((cgd.importe-cgd.descuento) + cgd.iva) " & _
            " from compragastodetalle cgd  " & _
            " inner join compragasto cg on (cg.id_compragasto = cgd.id_compragasto and cg.ID_SUCURSAL=cgd.id_compragastosucursal)" & _
            " where cg.id_compragasto=c.id_compragasto and cgd.id_compragastosucursal=c.id_compragastosucursal and cg.id_proveedor = c.id_proveedor and cg.status=1 and cgd.status=1),0), if(p.insumo=0 and p.proveedorsucursal=0,c.total, 0))" & _
            "  ,c.total),2) /*+ round( ifnull((select sum((cgd.importe-cgd.descuento) + cgd.iva) " & _
            " from compragastodetalle cgd  " & _
            " inner join compragasto cg on (cg.id_compragasto = cgd.id_compragasto and cg.ID_SUCURSAL=cgd.id_compragastosucursal)" & _
            " where cg.id_compragasto=c.id_compragasto and cgd.id_compragastosucursal=c.id_compragastosucursal and cg.id_proveedor = c.id_proveedor and cg.status=1 and cgd.status=1),0),2)*/ " & _
            " as gasto, c.pagado " & _
            " from cuentaporpagar c " & _
            " left join proveedor p on (c.id_proveedor =p.id_proveedor) " & _
            " left join compra co on (co.id_compra = c.id_compra and co.id_sucursal = c.id_comprasucursal) " & _
            " left join compragasto cg on (cg.id_compragasto = c.id_compragasto and cg.id_sucursal = c.id_compragastosucursal) " & _
            " where " & _
            " c.id_proveedor = " & dr(0) & _
            "  and c.status=1 " & criterio & _
            " order by c.id_cuentaporpagar; ")
                If (reader.HasRows) Then
                    While reader.Read
                        ' Maps supplier id and name, then the reader's folio through DEUDA, then
                        ' the supplier's INSUMO, then costo, gasto and pagado. The temp table
                        ' always gets the row for the subtotal; the report table gets it only in
                        ' detailed mode.
                        DataTableTmpCxP.Rows.Add(dr(0), dr(1), reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3), reader.GetValue(4), reader.GetValue(5), dr(2), reader.GetValue(6), reader.GetValue(7), reader.GetValue(8))

                        If Not checkResumido.Checked Then
                            DataTableCxP.Rows.Add(dr(0), dr(1), reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3), reader.GetValue(4), reader.GetValue(5), dr(2), reader.GetValue(6), reader.GetValue(7), reader.GetValue(8))
                        End If
                    End While

                End If
                reader.Close()
                cnx.Desconectar()

                ' This second query uses the same select list with w_criterio, so
                ' paid-after-cutoff rows are appended after the unpaid ones within each supplier.
                If RadioFecha.Checked Then
                    'Datos CxP FECHA ANTERIOR:
                    reader = cnx.consulta(" select c.id_cuentaporpagar, c.fechaalta,  ifnull(co.factura ,ifnull(cg.factura,'')) as factura, " & _
            " @total := ifnull(round(c.total,2),0) as TOTAL,  " & _
            " @abono := round(ifnull((select sum(abono) from cuentaporpagarabono  where id_cuentaporpagar=c.id_cuentaporpagar and id_cuentaporpagarsucursal = c.id_sucursal and status=1 ),0),2) as anticipo, " & _
            " ifnull(round((@total - @abono),2),0) as DEUDA, @costo :=  round(if(p.id_proveedor is not null,  " & _
            " if (p.proveedorsucursal=0, " & _
            "  ifnull((select  sum((cd2.importe-cd2.descuento) + cd2.iva) " & _
            "      from compradetalle cd2     " & _
            "inner join compra c2 on (c2.id_compra = cd2.id_compra and c2.ID_SUCURSAL=cd2.id_sucursal) " & _
            "   inner join tipoarticulo t2 on (cd2.id_tipoarticulo  = t2.id_tipoarticulo ) " & _
            "   where t2.costo = 1 And c2.id_compra = c.id_compra and c2.id_sucursal=c.id_comprasucursal  and c2.id_proveedor =c.id_proveedor and c2.status=1 and cd2.status=1),0), c.total)" & _
            "  , 0),2)  as costo, " & _
            " @gasto :=  round(if(p.id_proveedor is not null,  " & _
            " ifnull(ifnull((select sum((cd3.importe-cd3.descuento) + cd3.iva)    " & _
            " from compradetalle cd3   " & _
            " inner join tipoarticulo t3 on (cd3.id_tipoarticulo  = t3.id_tipoarticulo )    " & _
            " inner join compra c3 on (c3.id_compra = cd3.id_compra and c3.ID_SUCURSAL=cd3.id_sucursal)  " & _
            " where t3.costo = 0 and c3.id_compra=c.id_compra  and c3.id_proveedor = c.id_proveedor and c3.status=1 and cd3.status=1),0) + " & _
            " ifnull((select sum((cgd.importe-cgd.descuento) + cgd.iva) " & _
            " from compragastodetalle cgd  " & _
            " inner join compragasto cg on (cg.id_compragasto = cgd.id_compragasto and cg.ID_SUCURSAL=cgd.id_compragastosucursal)" & _
            " where cg.id_compragasto=c.id_compragasto and cgd.id_compragastosucursal=c.id_compragastosucursal and cg.id_proveedor = c.id_proveedor and cg.status=1 and cgd.status=1),0), if(p.insumo=0 and p.proveedorsucursal=0,c.total, 0))" & _
            "  ,c.total),2) /*+ round( ifnull((select sum((cgd.importe-cgd.descuento) + cgd.iva) " & _
            " from compragastodetalle cgd  " & _
            " inner join compragasto cg on (cg.id_compragasto = cgd.id_compragasto and cg.ID_SUCURSAL=cgd.id_compragastosucursal)" & _
            " where cg.id_compragasto=c.id_compragasto and cgd.id_compragastosucursal=c.id_compragastosucursal and cg.id_proveedor = c.id_proveedor and cg.status=1 and cgd.status=1),0),2)*/ " & _
            " as gasto, c.pagado " & _
            " from cuentaporpagar c " & _
            " left join proveedor p on (c.id_proveedor =p.id_proveedor) " & _
            " left join compra co on (co.id_compra = c.id_compra and co.id_sucursal = c.id_comprasucursal) " & _
            " left join compragasto cg on (cg.id_compragasto = c.id_compragasto and cg.id_sucursal = c.id_compragastosucursal) " & _
            " where " & _
            " c.id_proveedor = " & dr(0) & _
            "  and c.status=1 " & w_criterio & " /*group by concat(c.id_cuentaporpagar,'-',c.id_sucursal)*/ order by c.id_cuentaporpagar; ")
                    If (reader.HasRows) Then
                        While reader.Read
                            DataTableTmpCxP.Rows.Add(dr(0), dr(1), reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3), reader.GetValue(4), reader.GetValue(5), dr(2), reader.GetValue(6), reader.GetValue(7), reader.GetValue(8))

                            If Not checkResumido.Checked Then
                                DataTableCxP.Rows.Add(dr(0), dr(1), reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3), reader.GetValue(4), reader.GetValue(5), dr(2), reader.GetValue(6), reader.GetValue(7), reader.GetValue(8))
                            End If

                        End While

                    End If
                    reader.Close()
                    cnx.Desconectar()

                End If

                ' The accumulators are reset for each supplier so that subtotals do not carry
                ' over.
                abono = 0
                deuda = 0
                total = 0
                costo = 0
                gasto = 0

                'Totales del proveedor x:
                For Each dr1 As Object In DataTableTmpCxP.Rows

                    total += dr1(5)
                    abono += dr1(6)
                    deuda += dr1(7)
                    costo += dr1(9)
                    gasto += dr1(10)

                Next

                ' Suppliers with no matching payables add no subtotal row. ID 0 marks the
                ' subtotal; PAGADO is not passed, so that cell stays empty. Summarized mode labels
                ' the row with the supplier name instead of TOTALES.
                If DataTableTmpCxP.Rows.Count > 0 Then
                    If Not checkResumido.Checked Then
                        DataTableCxP.Rows.Add(0, "TOTALES: ", "", "", "", total, abono, deuda, 0, costo, gasto)
                    Else
                        DataTableCxP.Rows.Add(0, proveedor & ": ", "", "", "", total, abono, deuda, 0, costo, gasto)
                    End If
                End If


                ' The temp table is cleared so the next supplier's subtotal counts only its own
                ' rows.
                DataTableTmpCxP.Rows.Clear()
            Next

            abono = 0
            deuda = 0
            total = 0
            costo = 0
            gasto = 0

            ' sindato is the current row's index, advanced in step with the For Each, and is used
            ' to read the row's ID_PROVEEDOR.
            Dim sindato As Integer = 0

            'Totales generales:
            For Each dr1 As Object In DataTableCxP.Rows

                ' Detailed mode sums only detail rows (id > 0) and skips the subtotals; summarized
                ' mode holds only subtotal rows (id 0). Either way each payable is counted once.
                ' For example, bills of 100 and 50 plus their 150 subtotal give 150, not 300.
                If Not checkResumido.Checked Then
                    If DataTableCxP.Rows(sindato).Item(0) > 0 Then
                        total += dr1(5)
                        abono += dr1(6)
                        deuda += dr1(7)
                        costo += dr1(9)
                        gasto += dr1(10)
                    End If
                Else
                    If DataTableCxP.Rows(sindato).Item(0) = 0 Then
                        total += dr1(5)
                        abono += dr1(6)
                        deuda += dr1(7)
                        costo += dr1(9)
                        gasto += dr1(10)
                    End If
                End If

                sindato += 1
            Next

            ' The -1 rows are added after the totals loop, so they are not counted. Cost and
            ' expense totals go in their own columns, and the general row fills TOTAL, ABONO and
            ' DEUDA.
            DataTableCxP.Rows.Add(-1, "TOTALES COSTO: ", "", "", "", "", "", "", "", costo, "", 0)
            DataTableCxP.Rows.Add(-1, "TOTALES GASTO: ", "", "", "", "", "", "", "", "", gasto, 0)
            DataTableCxP.Rows.Add(-1, "TOTALES GENERALES: ", "", "", "", total, abono, deuda, 0)

            ' The table must be bound first, because PintarGrid walks the grid's rows.
            DataCXP.DataSource = DataTableCxP
            PintarGrid()

        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "Reporte")
        Catch ex As Exception

            cnx.Log(ex.Message, Name, "Reporte")

        End Try

    End Sub
#End Region

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Close()
    End Sub

    ''' <summary>
    ''' Colors rows by their ID_PROVEEDOR marker: "0" for subtotals and "-1" for grand totals.
    ''' Detail rows are colored only in historical mode, yellow when unpaid and green when paid.
    ''' </summary>
    Private Sub PintarGrid()
        Try
            For Each r As DataGridViewRow In DataCXP.Rows
                If r.Cells("ID_PROVEEDOR").Value = "0" Then
                    r.DefaultCellStyle.BackColor = Color.LightSteelBlue
                Else
                    If r.Cells("ID_PROVEEDOR").Value = "-1" Then
                        r.DefaultCellStyle.BackColor = Color.LightSalmon
                    Else
                        If RadioHistorico.Checked Then
                            If r.Cells("PAGADO").Value = 0 Then
                                r.DefaultCellStyle.BackColor = Color.LightYellow
                            Else
                                r.DefaultCellStyle.BackColor = Color.LightGreen
                            End If
                        End If
                    End If

                End If
            Next

            ' Sorting is disabled so that subtotal and total rows stay below the rows they sum.
            For Each dgvC As DataGridViewColumn In DataCXP.Columns
                dgvC.SortMode = Windows.Forms.DataGridViewColumnSortMode.NotSortable
            Next
            With DataCXP
                ' PAGADO is used only for coloring, so it is hidden.
                .Columns("PAGADO").Visible = False
            End With

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "PintarGrid()")
        End Try
    End Sub
    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        ' Exports only when the grid has rows.
        If DataCXP.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, DataCXP, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub RadioFecha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioFecha.CheckedChanged
        Check()
    End Sub

    Private Sub RadioTodas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioTodas.CheckedChanged
        Check()
    End Sub

    ''' <summary>
    ''' Shows the date picker for the cutoff and historical modes and hides it for RadioTodas. In
    ''' every case it empties the tables and rebinds, so the grid never shows rows built under a
    ''' different filter.
    ''' </summary>
    Private Sub Check()

        If RadioFecha.Checked Then
            groupFechas.Visible = True
            DateInicio.Enabled = True
            CrearDataCxP()
            CrearDataProveedor()
            CrearTmpDataCxP()
            DataCXP.DataSource = DataTableCxP

        Else
            If RadioHistorico.Checked Then
                groupFechas.Visible = True
                DateInicio.Enabled = True
                CrearDataCxP()
                CrearDataProveedor()
                CrearTmpDataCxP()
                DataCXP.DataSource = DataTableCxP

            Else
                groupFechas.Visible = False
                DateInicio.Enabled = False
                CrearDataCxP()
                CrearDataProveedor()
                CrearTmpDataCxP()
                DataCXP.DataSource = DataTableCxP

            End If
        End If
    End Sub

    Private Sub FormReporteCxP_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Each time the form is shown it starts from the default filter and an empty grid.
        Limpiar()
    End Sub

    ''' <summary>
    ''' Setting RadioTodas raises Check only if its state changes, so Check is also called
    ''' explicitly. Unchecking CheckProveedor runs its handler, which clears and disables the text
    ''' box.
    ''' </summary>
    Private Sub Limpiar()
        checkResumido.Checked = False
        RadioTodas.Checked = True
        CheckProveedor.Checked = False
        lblIdProveedor.Text = ""
        txtProveedor.Clear()
        txtProveedor.Enabled = False
        Check()
        CrearDataCxP()
        CrearDataProveedor()
        CrearTmpDataCxP()
        DataCXP.DataSource = DataTableCxP

    End Sub

    Private Sub CheckProveedor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckProveedor.CheckedChanged
        ' Clearing the text raises TextChanged with empty text, which clears lblIdProveedor unless
        ' BusquedaArt is set, so a stale supplier id is not reused.
        If CheckProveedor.Checked Then
            txtProveedor.Clear()
            txtProveedor.Enabled = True
            txtProveedor.Focus()

        Else
            txtProveedor.Clear()
            txtProveedor.Enabled = False
        End If
    End Sub

    Private Sub CheckFin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TSBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBuscar.Click
        Reporte()
    End Sub

    ''' <summary>
    ''' Each text change reruns the supplier search over razonsocial and nombre and opens the result
    ''' list. Backslashes and single quotes are doubled so the text stays inside the LIKE string
    ''' literal. Empty text clears the chosen id.
    ''' </summary>
    Private Sub txtProveedor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProveedor.TextChanged

        Try

            If Not BusquedaArt Then
                With mClassProveedor
                    If (Trim(txtProveedor.Text).Length > 0) Then
                        Dim textoBusqueda As String = Trim(txtProveedor.Text).Replace("\", "\\").Replace("'", "''")
                        .LlenarGrid(cnx.DataTable(" select id_proveedor as clave,razonsocial, nombre,homoclave from proveedor  where status=1 and  (razonsocial like '%" & textoBusqueda & "%' or nombre like '%" & textoBusqueda & "%') order by id_proveedor;"))
                        .showList()
                    Else
                        lblIdProveedor.Text = ""
                    End If

                End With
            End If

            BusquedaArt = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "txtCodigo_TextChanged")

        End Try
    End Sub

    ''' <summary>
    ''' Keys typed while the result grid has focus are forwarded to txtProveedor, which reruns the
    ''' search through TextChanged. Backspace drops the last character, space is appended, and other
    ''' keys are ignored.
    ''' </summary>
    Private Sub DataGridBusquedaProveedor_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DataGridBusquedaProveedor.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtProveedor.Text = txtProveedor.Text & e.KeyChar
            Else
                If e.KeyChar = Convert.ToChar(Keys.Back) Then
                    If txtProveedor.Text.Length > 0 Then
                        txtProveedor.Text = Mid(txtProveedor.Text, 1, Len(txtProveedor.Text) - 1)
                    End If
                Else
                    If e.KeyChar = Convert.ToChar(Keys.Space) Then
                        txtProveedor.Text = txtProveedor.Text & " "
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridBusquedaProveedor_KeyPress")
        End Try
    End Sub

    Private Sub FormReporteCxP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form. F1 runs the report only when the search button is enabled and
        ' visible.
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()

            Case Keys.F1
                If TSBuscar.Enabled And TSBuscar.Visible Then
                    TSBuscar.PerformClick()
                End If

        End Select
    End Sub
End Class
