Imports MySql.Data.MySqlClient
''' <summary>
''' Windows form that reports paid supplier accounts for a date range, either one row per account or
''' one total row per supplier, with optional filtering to a single supplier and export of the
''' visible grid to Excel.
''' </summary>
Public Class FormReporteCuentasPagadas
    ''' <summary>
    ''' Shared connection helper used for auditing, logging and every query; the detail branch reads
    ''' through its open reader and then calls Desconectar on it.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Running sums for one supplier in summary mode, filled while matching account rows are read
    ''' and set back to zero after each supplier's grid row is added.
    ''' </summary>
    Public Structure ReporteResumido
        Public importe As Double
        Public Desc As Double
        Public IVA As Double
        Public Total As Double
        Public Costo As Double
        Public Gasto As Double
    End Structure
    ''' <summary>
    ''' Drop-down supplier search bound to txtProveedor and DataGridBusquedaProveedor; it is created
    ''' and configured in the Load handler, so its events and methods are only usable after Load has
    ''' run.
    ''' </summary>
    Private WithEvents mClassProveedor As BusquedaGrid
    ''' <summary>
    ''' Each time the form is shown it is reset to detail mode with both grids empty, so earlier
    ''' results never carry over.
    ''' </summary>
    Private Sub FormReporteCuentas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        cnx.auditoriaSystem(Me.Name, "ADMINISTRATIVO", "ENTRAR A REPORTE DE CUENTAS PAGADAS")
        CheckResumido.Checked = False
        Limpiar()
        DataResumido.Visible = False
        DataGridCuentasPagadas.Visible = True
    End Sub

    ''' <summary>
    ''' Called before every query so repeated searches replace rows instead of appending to them.
    ''' </summary>
    Private Sub Limpiar()
        DataGridCuentasPagadas.Rows.Clear()
        DataResumido.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Builds one of two reports from the same date range and optional supplier filter; the
    ''' checkbox picks the branch, and only that branch's grid is made visible.
    ''' </summary>
    Private Sub MostrarReporte()
        Try

            Dim inicio As String = ""
            Dim final As String = ""
            Dim filtroproveedor As String = ""
            ' Dates are converted to the form MySQL expects before being placed inside quotes in
            ' the SQL text.
            inicio = funciones.ConvertirFechaaMysql(DateInicio.Text)
            final = funciones.ConvertirFechaaMysql(DateFin.Text)
            Dim guardarreporte As New ReporteResumido
            Dim proveedores As DataTable
            Dim proveedorcuentas As DataTable
            Dim proveedorfiltrado As String = ""

            Dim total As Double
            Dim suma As Double
            Dim iva As Double
            Dim desc As Double
            Dim gasto As Double

            Limpiar()
            cnx.auditoriaSystem(Me.Name, "ADMINISTRATIVO", "MOSTRAR CUENTAS PAGADAS DE:" & inicio & " A " & final)
            ' An empty lblIDProveedor leaves filtroproveedor empty, so every supplier is included;
            ' otherwise a condition on p.id_proveedor is added to the WHERE clause.
            If lblIDProveedor.Text.Length > 0 Then
                filtroproveedor = "and p.id_proveedor = '" & lblIDProveedor.Text & "'"
            End If
            If CheckResumido.Checked = False Then
                DataGridCuentasPagadas.Visible = True
                DataResumido.Visible = False

                ' One row per account, because of the group by on id_cuentaporpagar. Anticipo sums
                ' active (status=1) payments, or 0 if there are none. Costo sums importe+iva of
                ' purchase lines whose article type is flagged costo. When no type matches, as for
                ' an expense with no purchase lines, it takes the truncated account total instead.
                ' Example: a purchase with a costo line of 100+16 and a gasto line of 50+8 gives
                ' Costo 116 and Gasto 58. An expense with total 232.456 gives Costo 232.45 and
                ' Gasto 0.
                Dim consulta As MySqlDataReader = cnx.consulta("" & _
                                 " SELECT cp.fechaalta,ifnull(p.razonsocial,'') as razonsocial,ifnull(c.FACTURA,ifnull(cg.FACTURA,'')) as factura,truncate(cp.importe,2),truncate(cp.descuento,2),truncate(cp.iva,2),truncate(cp.total,2), " & _
                                 " @abono := ifnull((select sum(abono) from cuentaporpagarabono  where id_cuentaporpagar=cp.id_cuentaporpagar and id_sucursal = cp.id_sucursal and status=1 ),0) as anticipo," & _
                                 " @costo := sum(if(t2.costo = 1,(cd.importe + cd.iva), if(t2.costo is null and t2.gasto is null, truncate(cp.total, 2),0))) as 'Costo', @Gasto := sum(if(t2.gasto = 1,(cd.importe + cd.iva),0)) as 'Gasto', " & _
                                 " cp.fechapago,u.nombre " & _
                                 " FROM cuentaporpagar cp " & _
                                 " inner join proveedor p on (cp.id_proveedor = p.id_proveedor) " & _
                                 " INNER JOIN usuario u on (u.id_usuario = cp.ID_USUARIOPAGA and u.id_sucursal = cp.ID_USUARIOPAGASUCURSAL) " & _
                                 " left join compra c on (c.id_compra = cp.id_compra and c.id_sucursal = cp.ID_SUCURSAL)  " & _
                                 "  left join compradetalle cd ON (c.id_compra = cd.id_compra and c.id_sucursal = cd.id_comprasucursal) " & _
                                 " left join tipoarticulo t2 ON (cd.id_tipoarticulo = t2.id_tipoarticulo) " & _
                                 " left join compragasto cg on (cg.ID_COMPRAGASTO = cp.id_compragasto and cg.id_sucursal = cp.id_sucursal) " & _
                                 " WHERE PAGADO=1 and date(cp.fechapago) between '" & inicio & "' " & _
                                 " and '" & final & "'" & filtroproveedor & " group by id_cuentaporpagar;")

                If consulta.HasRows Then
                    While consulta.Read
                        ' The twelve reader columns fill the grid's columns in order: date,
                        ' supplier, invoice, amount, discount, VAT, total, advance, cost, expense,
                        ' payment date, user.
                        DataGridCuentasPagadas.Rows.Add(consulta.GetValue(0), consulta.GetValue(1), consulta.GetValue(2), consulta.GetValue(3), consulta.GetValue(4), consulta.GetValue(5), consulta.GetValue(6), consulta.GetValue(7), consulta.GetValue(8), consulta.GetValue(9), consulta.GetValue(10), consulta.GetValue(11))

                        ' The accumulators follow column positions, not their names: desc sums
                        ' discount (4), total sums total (6), suma sums the advance (7), iva sums
                        ' Costo (8) and gasto sums Gasto (9).
                        desc += consulta.GetValue(4)
                        total += consulta.GetValue(6)
                        suma += consulta.GetValue(7)
                        iva += consulta.GetValue(8)
                        gasto += consulta.GetValue(9)

                    End While
                End If
                ' A footer row is added even when nothing matched, showing zeros. The format
                ' forces two integer digits and thousands separators, so 5.5 shows as $05.50 and
                ' 1234.5 as $1,234.50.
                DataGridCuentasPagadas.Rows.Add("", "", "", "", "TOTAL DESC. = " & Format(desc, "$##,##00.00"), "", "TOTAL = " & Format(total, "$##,##00.00"), "TOTAL ANTICIPO = " & Format(suma, "$##,##00.00"), "TOTAL COSTO = " & Format(iva, "$##,##00.00"), "TOTAL GASTO = " & Format(gasto, "$##,##00.00"), "", "")
                consulta.Close()
                cnx.Desconectar()
                funciones.AlternarColoresGrid(DataGridCuentasPagadas)
            Else
                DataGridCuentasPagadas.Visible = False
                DataResumido.Visible = True
                ' Distinct supplier ids that have paid accounts in the range, in ascending order;
                ' each one becomes a single summary row.
                proveedores = cnx.DataTable("SELECT p.id_proveedor " & _
                         " FROM cuentaporpagar cp inner join proveedor p ON (cp.id_proveedor = p.id_proveedor)" & _
                         " left join compra c ON (c.id_compra = cp.id_compra and c.id_sucursal = cp.ID_SUCURSAL)" & _
                         " left join compradetalle cd ON (c.id_compra = cd.id_compra and c.id_sucursal = cd.id_comprasucursal)" & _
                         " left join tipoarticulo t2 ON (cd.id_tipoarticulo = t2.id_tipoarticulo)" & _
                         " WHERE PAGADO = 1 and date(cp.fechapago) between '" & inicio & "' and '" & final & "' " & filtroproveedor & " group by p.id_proveedor order by p.id_proveedor;")
                ' Per-account amounts with the same Costo/Gasto rules as the detail query, plus
                ' the supplier id in column 0 so each row can be matched to its supplier.
                proveedorcuentas = cnx.DataTable("SELECT p.id_proveedor, p.razonsocial, truncate((cp.importe), 2), truncate((cp.descuento), 2), truncate((cp.iva), 2), truncate((cp.total), 2), @costo:=sum(if(t2.costo = 1, (cd.importe + cd.iva), if(t2.costo is null and t2.gasto is null, truncate(cp.total, 2), 0))) as 'Costo', @Gasto:=sum(if(t2.gasto = 1, (cd.importe + cd.iva), 0)) as 'Gasto' " & _
                                              "FROM cuentaporpagar cp inner join proveedor p ON (cp.id_proveedor = p.id_proveedor) " & _
                                              "left join compra c ON (c.id_compra = cp.id_compra and c.id_sucursal = cp.ID_SUCURSAL) " & _
                                              "left join compradetalle cd ON (c.id_compra = cd.id_compra and c.id_sucursal = cd.id_comprasucursal) " & _
                                              "left join tipoarticulo t2 ON (cd.id_tipoarticulo = t2.id_tipoarticulo) " & _
                                              "WHERE PAGADO = 1 and date(cp.fechapago) between '" & inicio & "' and '" & final & "' " & filtroproveedor & " group by id_cuentaporpagar order by p.id_proveedor;")
                ' For each supplier, every account row is scanned and the matching ones are added
                ' up. proveedorfiltrado ends up holding the name from the last matching row, or an
                ' empty string when that name is null.
                For Each row1 As DataRow In proveedores.Rows
                    Dim id As Integer = row1(0)
                    For Each row2 As DataRow In proveedorcuentas.Rows
                        If row2(0) = id Then
                            guardarreporte.importe += row2(2)
                            guardarreporte.Desc += row2(3)
                            guardarreporte.IVA += row2(4)
                            guardarreporte.Total += row2(5)
                            guardarreporte.Costo += row2(6)
                            guardarreporte.Gasto += row2(7)
                            proveedorfiltrado = IIf(row2(1) IsNot DBNull.Value, row2(1), "")
                        End If
                    Next
                    ' The grid row uses the struct's sums, which are then cleared so the next
                    ' supplier starts from zero.
                    DataResumido.Rows.Add(proveedorfiltrado, guardarreporte.importe, guardarreporte.Desc, guardarreporte.IVA, guardarreporte.Total, guardarreporte.Costo, guardarreporte.Gasto)
                    guardarreporte.importe = 0
                    guardarreporte.Desc = 0
                    guardarreporte.IVA = 0
                    guardarreporte.Total = 0
                    guardarreporte.Costo = 0
                    guardarreporte.Gasto = 0

                Next
                Dim totalsubtotal As Decimal
                Dim totaldescuento As Decimal
                Dim totaliva As Decimal
                Dim totaltotal As Decimal
                Dim totalcosto As Decimal
                Dim totalgasto As Decimal
                ' Grand totals are summed from the grid cells by column name before the TOTALES
                ' row exists, so that row is not counted in its own sums. With no suppliers, the
                ' row shows zeros.
                For Each totales As DataGridViewRow In DataResumido.Rows
                    totalsubtotal += totales.Cells("SUBTOTALRESUMIDO").Value
                    totaldescuento += totales.Cells("DESCUENTORESUMIDO").Value
                    totaliva += totales.Cells("IVARESUMIDO").Value
                    totaltotal += totales.Cells("TOTALRESUMIDO").Value
                    totalcosto += totales.Cells("costo2").Value
                    totalgasto += totales.Cells("gasto2").Value
                Next
                DataResumido.Rows.Add("TOTALES: ", totalsubtotal, totaldescuento, totaliva, totaltotal, totalcosto, totalgasto)
                funciones.AlternarColoresGrid(DataResumido)
            End If

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarReporte()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarReporte()")
        End Try
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        MostrarReporte()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The grid to export is chosen by the checkbox's current state, not by which grid the last
    ''' search filled.
    ''' </summary>
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If CheckResumido.Checked = False Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridCuentasPagadas, lblPorcentaje, "", True, True)
        Else
            funciones.GuardarExcel(ProgressBarAreas, DataResumido, lblPorcentaje, "", True, True)
        End If
    End Sub

    ''' <summary>
    ''' The id label is cleared first, so unless the search writes a new id, the next report covers
    ''' all suppliers.
    ''' </summary>
    Private Sub btnBusquedaProveedor_Click(sender As Object, e As EventArgs) Handles btnBusquedaProveedor.Click
        Try
            lblIDProveedor.Text = ""
            ClassBusquedas.MuestraProveedor(cnx.DataTable("SELECT id_proveedor AS num, " & _
                                                          " nombre, homoclave, rfc, email, razonsocial" & _
                                                          " FROM proveedor WHERE status=1 ;"), lblIDProveedor, txtProveedor, 0, 1, Me, 5)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBusquedaProveedor_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every change to the text, including changes made from the search grid, and
    ''' re-queries active suppliers flagged insumo whose name or business name contains the text.
    ''' </summary>
    Private Sub txtProveedor_TextChanged(sender As Object, e As EventArgs) Handles txtProveedor.TextChanged
        Try
            With mClassProveedor
                If txtProveedor.Text.Length > 0 Then
                    ' Backslashes and single quotes are doubled before the text is placed in the
                    ' quoted LIKE pattern, so they are searched as literal characters.
                    Dim textoproveedor As String = txtProveedor.Text.Replace("\", "\\").Replace("'", "''")
                    mClassProveedor.LlenarGrid(cnx.DataTable(" SELECT id_proveedor AS clave,nombre,razonsocial,homoclave,email FROM proveedor " & _
                                                             " WHERE status=1 AND insumo = 1 AND " & _
                                                             " (nombre LIKE '%" & textoproveedor & "%' OR razonsocial LIKE '%" & textoproveedor & "%') ORDER BY id_proveedor;"))
                    mClassProveedor.m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    mClassProveedor.showList()
                Else
                    ' Emptying the box drops the supplier filter for the next report.
                    lblIDProveedor.Text = ""
                End If
            End With
        Catch q As MySql.Data.MySqlClient.MySqlException
            cnx.Log(q.Message, Me.Name, "txtProveedor_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtProveedor_TextChanged")
        End Try
    End Sub

    Private Sub FormReporteCuentasPagadas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim imagenlogo As New DataTable
        ' If several active images exist, each is converted in turn and the last one is what the
        ' picture box shows.
        imagenlogo = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each imagen In imagenlogo.Rows
            imglogo = funciones.Bytes_Imagen(imagen(0))
        Next
        PictureBox2.Image = imglogo

        ' The search helper is attached to the text box and its result grid here, which is why the
        ' text-change and key handlers depend on Load having run first.
        mClassProveedor = New BusquedaGrid
        With mClassProveedor
            .Iniciar(txtProveedor, DataGridBusquedaProveedor)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 64
        End With
    End Sub

    Private Sub txtProveedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProveedor.KeyDown
        Try
            With mClassProveedor
                ' Escape and Enter both just close the drop-down list.
                If e.KeyCode = Keys.Escape Then
                    .closeList()
                ElseIf e.KeyCode = Keys.Enter Then
                    .closeList()
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_KeyDown")
        End Try
    End Sub

    Private Sub txtProveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProveedor.KeyPress
        funciones.nom_KeyPress(sender, e)
        ' TAB is applied only after some text has been typed.
        If txtProveedor.Text.Length > 0 Then
            funciones.TAB(e)
        End If
    End Sub

    ''' <summary>
    ''' Forwards typing made while the result grid has focus into txtProveedor, so the search keeps
    ''' narrowing. Letters, digits and spaces are appended, and Backspace removes the last
    ''' character, e.g. "ABC" becomes Mid("ABC", 1, 2) = "AB".
    ''' </summary>
    Private Sub DataGridBusquedaProveedor_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DataGridBusquedaProveedor.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) = True Or Char.IsNumber(e.KeyChar) = True Then
                txtProveedor.Text = txtProveedor.Text + e.KeyChar

            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtProveedor.Text.Length > 0 Then
                    txtProveedor.Text = Mid(txtProveedor.Text, 1, Len(txtProveedor.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtProveedor.Text = txtProveedor.Text + " "
            End If


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaProveedor_KeyPress")
        End Try
    End Sub

    Private Sub DataGridCuentasPagadas_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridCuentasPagadas.CellContentClick

    End Sub
End Class
