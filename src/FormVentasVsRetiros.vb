''' <summary>
''' Builds a one-day report for a branch and sale type that sets sales against cash withdrawals, in
''' one of two grids picked by the report combo. The general report treats each withdrawal (type-1
''' cash movement) as closing a window that starts at the day's previous withdrawal. For each window
''' it lists the movements and sales inside it with their payment sums, and keeps a running
''' difference. The per-driver report groups the day's sales by driver, closing each group with a
''' subtotal row. It then walks the withdrawals in driver order, writing each into a sale row and
''' folding their sums into the subtotals. Both reports rely on Load having filled the branch and
''' sale-type combos with a value-0 prompt row.
''' </summary>
Public Class FormVentasVsRetiros
    ''' <summary>
    ''' Query helper used by every method here to read tables, open readers, fill combos, disconnect
    ''' and log errors.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' InitializeComponent runs first because comboReporte exists only afterwards. The combo is
    ''' then bound to a two-row table: ID 1 selects the general report in TSGenerar_Click, and any
    ''' other value selects the per-driver one.
    ''' </summary>
    Sub New()
        Dim dt As New DataTable
        InitializeComponent()
        dt.Columns.Add("ID")
        dt.Columns.Add("Value")
        dt.Rows.Add(1, "GENERAL")
        dt.Rows.Add(2, "POR REPARTIDOR")
        Me.comboReporte.DataSource = dt
        Me.comboReporte.ValueMember = "ID"
        Me.comboReporte.DisplayMember = "Value"
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes each grid that has rows to GuardarExcel on its own, both with the branch name
    ''' followed by the date as ConvertirFechaaMysql formats it. When both grids hold rows, both are
    ''' exported.
    ''' </summary>
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If Me.DataGridView1.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBar1, DataGridView1, lbPorcentaje, "VENTAS VS RETIROS " + Me.cmbSucursal.Text + funciones.ConvertirFechaaMysql(CStr(Me.dateFecha.Value)), True, True)
        End If
        If Me.dgvRepartidor.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBar1, dgvRepartidor, lbPorcentaje, "VENTAS VS RETIROS " + Me.cmbSucursal.Text + funciones.ConvertirFechaaMysql(CStr(Me.dateFecha.Value)), True, True)
        End If

    End Sub

    ''' <summary>
    ''' dgvRepartidor is cleared before the DOMICILIO check, so a refused per-driver request still
    ''' leaves that grid empty.
    ''' </summary>
    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        If comboReporte.SelectedValue = 1 Then
            Me.DataGridView1.Visible = True
            Me.dgvRepartidor.Visible = False
            mostrarVentas()
        Else
            Me.dgvRepartidor.Rows.Clear()
            ' The check reads the combo's display text, not its value, so it depends on that sale
            ' type being named exactly DOMICILIO.
            If cmbVenta.Text <> "DOMICILIO" Then
                ShowMessage.ShowMsg("ESTA OPCIÓN SOLO ESTA DISPONIBLE PARA VENTAS A DOMICILIO", ShowMsgImage.Alert)
                Exit Sub
            End If
            Me.DataGridView1.Visible = False
            Me.dgvRepartidor.Visible = True
            mostrarVentasRepartidores()
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView1 window by window. Each window is followed by a totals row, the
    ''' withdrawal itself, a running-difference row and a spacer, each tagged in its last cell with
    ''' the colour key PintarGrid reads.
    ''' </summary>
    Private Sub mostrarVentas()
        Dim dt As New DataTable("retiros")
        Dim fechainicial As String
        Dim fechafinal As String
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader
        Dim acumventa As Decimal
        Dim acumretiro As Decimal
        Try
            DataGridView1.Rows.Clear()
            ' Zero is the prompt row Load inserts, so it means nothing was picked; the sale-type
            ' check below follows the same rule.
            If cmbSucursal.SelectedValue = 0 Then
                ShowMessage.ShowMsg("SELECCIONE UNA SUCURSAL, POR FAVOR", ShowMsgImage.Alert)
                cmbSucursal.Focus()
                Exit Sub
            End If
            If Me.cmbVenta.SelectedValue = 0 Then
                ShowMessage.ShowMsg("SELECCIONE UN TIPO DE VENTA, POR FAVOR", ShowMsgImage.Alert)
                cmbVenta.Focus()
                Exit Sub
            End If

            ' Lists the day's type-1 movements for the branch and sale type in folio order. Column
            ' 3 holds the time of the previous type-1 movement that day, or the start of the day
            ' when there is none, so columns 3 and 4 bound a window. Example: withdrawals at 12:00
            ' and 18:00 give the windows 00:00–12:00 and 12:00–18:00.
            dt = cnx.DataTable("select c.id_movimientocaja as folio,c.id_sucursal,c.cantidad, " & _
                               "ifnull((select max(fechaalta) from cajamovimiento where id_sucursal=c.id_sucursal and " & _
                               "date(fechaalta)=date(c.fechaalta) and fechaalta < c.fechaalta and id_tipoventa='" & _
                               Me.cmbVenta.SelectedValue & "' " & _
                               "and id_tipomovimientocaja=1),date(c.fechaalta)) as fechaanterior, " & _
                               "c.fechaalta,t.descripcion as descripcion, u.nombre as usuario, c.id_tipomovimientocaja " & _
                               "from cajamovimiento c " & _
                               "inner join usuario u on (u.id_usuario=c.id_usuario and u.id_sucursal=c.id_usuariosucursal) " & _
                               "inner join tipomovimientocaja t on (t.id_tipomovimientocaja=c.id_tipomovimientocaja) " & _
                               "where c.id_sucursal = '" & Me.cmbSucursal.SelectedValue & "' " & _
                               "and date(c.fechaalta)='" & funciones.ConvertirFechaaMysql(CStr(Me.dateFecha.Value)) & "' " & _
                               "and c.id_tipoventa='" & cmbVenta.SelectedValue & "' " & _
                               "and c.id_tipomovimientocaja=1 " & _
                               "order by c.id_movimientocaja;")
            ' Carried across windows and never reset, so each difference row includes every
            ' earlier window.
            Dim totalDiferencia As Decimal = 0
            For Each row In dt.Rows
                ' Window bounds for the detail query; its BETWEEN includes both ends.
                fechainicial = funciones.ConvertirFechaHoraaMysql(row(3))
                fechafinal = funciones.ConvertirFechaHoraaMysql(row(4))
                Select Case row(7)
                    Case 1
                        'aqui case de entrada de efectivo directo indicada en caja
                        dr = cnx.consulta("select c.id_movimientocaja as folio,c.fechaalta,c.cantidad as pagototal, u.nombre as nombre," & _
                                          "t.descripcion as alias_cliente,c.id_caja as id_caja, null as efectivo, " & _
                                          "null as tarjeta, c.status, 'puntero' as color " & _
                                          "from cajamovimiento c " & _
                                          "inner join usuario u on (u.id_usuario=c.id_usuario and u.id_sucursal=c.id_usuariosucursal) " & _
                                          "inner join tipomovimientocaja t on (t.id_tipomovimientocaja=c.id_tipomovimientocaja) " & _
                                          "where c.id_sucursal = '" & row(1) & "' " & _
                                          "and c.fechaalta between '" & fechainicial & "' and '" & fechafinal & "'  " & _
                                          "and c.id_tipoventa='" & cmbVenta.SelectedValue & "' " & _
                                          "AND c.id_tipomovimientocaja <> 1 " & _
                                          "union " & _
                                          "select v.id_venta, v.fechaalta, pagototal, u.nombre, alias_cliente, id_caja, " & _
                                          "ifnull((select sum(importereal) from ventadetallepago where id_venta=v.id_venta " & _
                                          "and id_ventasucursal=v.id_sucursal and id_tipopagoventa=1 and status=1 limit 1),0) as efectivo, " & _
                                          "ifnull((select sum(importereal) from ventadetallepago where id_venta=v.id_venta " & _
                                          "and id_ventasucursal=v.id_sucursal and id_tipopagoventa=2 and status=1 limit 1),0) as tarjeta, v.status, " & _
                                          "'venta' as color " & _
                                          "from venta v " & _
                                          "inner join usuario u on (u.id_usuario=v.id_usuario and u.id_sucursal=v.id_usuariosucursal) " & _
                                          "where v.fechaalta between '" & fechainicial & "' " & _
                                          "and '" & fechafinal & "' " & _
                                          "and v.id_tipoventa='" & cmbVenta.SelectedValue & "' and v.todopagado=0 and v.id_sucursal='" & row(1) & "' order by fechaalta;")
                        ' Reset per window, so each totals row shows only its own window.
                        acumventa = 0
                        acumretiro = 0
                        If dr.HasRows Then
                            While dr.Read
                                ' Grid column order: folio, description or client alias, time,
                                ' amount, efectivo, tarjeta, status, user, colour key.
                                Me.DataGridView1.Rows.Add(dr.GetValue(0), dr.GetValue(4), dr.GetValue(1), dr.GetValue(2), dr.GetValue(6), dr.GetValue(7), dr.GetValue(8), dr.GetValue(3), dr.GetValue(9))
                                ' Movement rows carry null sums, so only sale rows add here.
                                ' acumretiro likewise sums the tarjeta column.
                                If dr.GetValue(6) IsNot DBNull.Value Then
                                    acumventa = acumventa + dr.GetValue(6)
                                End If
                                If dr.GetValue(7) IsNot DBNull.Value Then
                                    acumretiro = acumretiro + dr.GetValue(7)
                                End If
                                'ajuste para gastos
                                If dr.GetValue(4) = "GASTO DE SUCURSAL" Then
                                    ' Example: efectivo of 500 and 300 plus a 100 GASTO DE
                                    ' SUCURSAL row leave acumventa at 700.
                                    acumventa = acumventa - dr.GetValue(2)
                                End If
                            End While
                        End If
                        ' Reader and connection are released before the next withdrawal opens its
                        ' own detail query.
                        dr.Close()
                        cnx.Desconectar()
                        ' A window with no sales, or with only expenses and no card sum, gets no
                        ' totals row.
                        If acumventa > 0 Or acumretiro > 0 Then
                            Me.DataGridView1.Rows.Add(Nothing, "TOTALES DE LA VENTA", Nothing, Nothing, acumventa, acumretiro, Nothing, Nothing, "total")
                        End If
                        ' The withdrawal row puts its amount in the efectivo column and its user
                        ' in the user column.
                        Me.DataGridView1.Rows.Add(row(0), row(5), row(4), Nothing, row(2), Nothing, Nothing, row(6), "retiro")
                        ' Adds this window's cash minus the withdrawal. Windows of 700 against 600
                        ' and then 400 against 450 show 100 and then 50.
                        totalDiferencia = CDec(acumventa - row(2) + totalDiferencia)
                        Me.DataGridView1.Rows.Add(Nothing, "DIFERENCIA VENTAS - RETIROS", Nothing, totalDiferencia, Nothing, Nothing, Nothing, Nothing, "diferencia")
                    Case 2
                        ''aqui case de retiros de capital
                End Select
                ' A spacer follows every withdrawal row, closing its block.
                Me.DataGridView1.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "espacio")

            Next
            ' PintarGrid sets a back colour on every row, so the turquoise pass must come after it
            ' or would be overwritten.
            PintarGrid()
            For Each row As DataGridViewRow In DataGridView1.Rows
                If row.Cells(1).Value = "GASTO DE SUCURSAL" Then
                    row.DefaultCellStyle.BackColor = Color.MediumTurquoise
                End If
            Next

        Catch ex As Exception
            ' Any failure is logged with the form name and ends the build, leaving the rows
            ' already added in place.
            cnx.Log(ex.Message, Me.Name, "mostrarventas()")
        End Try


    End Sub
    ''' <summary>
    ''' Colours each row by the key in its colores cell. Keys not listed, including an empty cell,
    ''' get a white back colour with the fore colour left unchanged.
    ''' </summary>
    Private Sub PintarGrid()
        For Each Row As DataGridViewRow In DataGridView1.Rows
            Dim IdStatus As Object = Row.Cells("colores").Value
            If IdStatus = "puntero" Then
                Row.DefaultCellStyle.BackColor = Color.White
                Row.DefaultCellStyle.ForeColor = Color.Black
            ElseIf (IdStatus = "venta") Then
                Row.DefaultCellStyle.BackColor = Color.LightBlue
                Row.DefaultCellStyle.ForeColor = Color.Black
            ElseIf IdStatus = "total" Then
                Row.DefaultCellStyle.BackColor = Color.Blue
                Row.DefaultCellStyle.ForeColor = Color.White
            ElseIf IdStatus = "retiro" Then
                Row.DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                Row.DefaultCellStyle.ForeColor = Color.Black
            ElseIf IdStatus = "diferencia" Then
                Row.DefaultCellStyle.BackColor = Color.LightGreen
                Row.DefaultCellStyle.ForeColor = Color.Black
            ElseIf IdStatus = "espacio" Then
                Row.DefaultCellStyle.BackColor = Color.White
                Row.DefaultCellStyle.ForeColor = Color.Black
            Else
                Row.DefaultCellStyle.BackColor = Color.White
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads the logo from imagen rows with status 1, keeping the last one read. It then fills both
    ''' combos with a value-0 prompt followed by active selling branches and the sale types with
    ''' mostrador or domicilio set. Selecting the prompt makes both reports refuse to run until real
    ''' values are chosen.
    ''' </summary>
    Private Sub FormVentasVsRetiros_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each dr In dt.Rows
            imglogo = funciones.Bytes_Imagen(dr(0))
        Next
        ' With no image rows, imglogo keeps whatever it held before.
        PictureBox2.BackgroundImage = imglogo

        cnx.LlenarCombo("select 'SELECCIONA UNA SUCURSAL' as nombre, 0 as id_sucursal union select nombre,id_sucursal from sucursal where status=1 and venta=1;", cmbSucursal, "nombre", "id_sucursal")
        cmbSucursal.SelectedValue = 0
        cnx.LlenarCombo("select 'SELECCIONA UN TIPO DE VENTA' as tipo, 0 as id_tipoventa union select tipo,id_tipoventa from tipoventa where mostrador=1 or domicilio=1;", cmbVenta, "tipo", "id_tipoventa")
        cmbVenta.SelectedValue = 0
    End Sub


    ''' <summary>
    ''' Rebuilds dgvRepartidor in two passes. First, the day's sales are grouped by driver, with an
    ''' id-0 subtotal row closing each group. Second, the day's withdrawals are matched into those
    ''' rows and summed into the subtotals.
    ''' </summary>
    Private Sub mostrarVentasRepartidores()

        ' Index of the first grid row not yet consumed by withdrawal matching; it only grows.
        Dim cont As Integer = 0
        ' Running sum of the current driver's withdrawal amounts until a subtotal row receives it.
        Dim fechaactual As Double
        Dim totalrepar As Double
        Dim consulta As String
        Dim dt As DataTable
        Try
            Me.DataGridView1.Rows.Clear()
            consulta = "select null id_usuario,null as REPARTIDOR,c.id_movimientocaja as folio, t.descripcion as alias_cliente, c.fechaalta, null as efectivo " & _
                        "from cajamovimiento c " & _
                        "inner join usuario u on (u.id_usuario=c.id_usuario and u.id_sucursal=c.id_usuariosucursal) " & _
                        "inner join tipomovimientocaja t on (t.id_tipomovimientocaja=c.id_tipomovimientocaja) " & _
                        "where c.id_sucursal = " & Me.cmbSucursal.SelectedValue & " " & _
                        "and date(c.fechaalta) between '" & funciones.ConvertirFechaaMysql(CStr(Me.dateFecha.Value.Date)) & "' " & _
                        "and '" & funciones.ConvertirFechaaMysql(CStr(Me.dateFecha.Value.Date)) & "' " & _
                        "and c.id_tipoventa= 2 " & _
                        "AND c.id_tipomovimientocaja <> 1 " & _
                        "union " & _
                        "select x.id_usuario,x.nombreuser,v.id_venta, alias_cliente, v.fechaalta, " & _
                        "ifnull((select sum(importereal) from ventadetallepago where id_venta=v.id_venta " & _
                        "and id_ventasucursal=v.id_sucursal and id_tipopagoventa=1 and status=1 limit 1),0) as efectivo " & _
                        "from venta v " & _
                        "inner join usuario u on (u.id_usuario=v.id_usuario and u.id_sucursal=v.id_usuariosucursal) " & _
                        "left join" & _
                        "(select " & _
                        "u.id_usuario, u.nombre as nombreuser, t.fechaalta, t.id_venta " & _
                        "from " & _
                        "tiempo t " & _
                        "inner Join " & _
                        "usuario u ON (t.ID_USUARIOREPARTIDOR = u.id_usuario " & _
                        "and t.id_usuariorepartidorsucursal = u.id_sucursal) " & _
                        "where " & _
                        "t.id_sucursal = " & Me.cmbSucursal.SelectedValue & ") as x on v.id_venta = x.id_venta " & _
                        "where date(v.fechaalta) between '" & funciones.ConvertirFechaaMysql(CStr(Me.dateFecha.Value.Date)) & "' " & _
                        "and '" & funciones.ConvertirFechaaMysql(CStr(Me.dateFecha.Value.Date)) & "' " & _
                        "and v.id_tipoventa= 2 and v.todopagado=0 and v.id_sucursal= " & Me.cmbSucursal.SelectedValue & " and v.id_tipopagoventa in (0,1) order by REPARTIDOR,fechaalta;"

            dt = cnx.DataTable(consulta)
            For Each dr As DataRow In dt.Rows
                ' Null driver ids are dropped, so driverless movements and sales never reach the
                ' grid.
                If IsDBNull(dr(0)) Then
                    Continue For
                Else
                    ' Only the first kept row finds the grid empty, so no subtotal precedes the
                    ' first group.
                    If dgvRepartidor.Rows.Count - 1 = -1 Then
                        Me.dgvRepartidor.Rows.Add(dr(0), dr(1), dr(2), dr(3), dr(4), dr(5))
                        totalrepar = CDbl(totalrepar + dr(5))
                    Else
                        ' A new driver id closes the previous group with a subtotal row holding
                        ' its efectivo sum in column 5, then starts a fresh sum. Drivers 7, 7, 9
                        ' give rows 7, 7, subtotal, 9.
                        If dr(0) <> dgvRepartidor.Rows(dgvRepartidor.Rows.Count - 1).Cells(0).Value Then
                            Me.dgvRepartidor.Rows.Add(0, "", "DIFERENCIAS VENTAS-RETIROS", "", "TOTAL VENTA", totalrepar, "TOTAL RETIRO", "")
                            totalrepar = 0
                        End If
                        Me.dgvRepartidor.Rows.Add(dr(0), dr(1), dr(2), dr(3), dr(4), dr(5))
                        totalrepar = CDbl(totalrepar + dr(5))
                    End If
                End If
            Next
            ' Closes the last group; it is added even when no sale row was kept, so the grid
            ' always ends with a subtotal.
            Me.dgvRepartidor.Rows.Add(0, "", "DIFERENCIAS VENTAS-RETIROS", "", "TOTAL VENTA", totalrepar, "TOTAL RETIRO", "")
            ' Same withdrawal query as the general report, with the user id added as column 7 so
            ' dr(7) can be compared with the grid's driver id.
            consulta = "select c.id_movimientocaja as folio, " & _
                                "c.id_sucursal, " & _
                                "c.cantidad, " & _
                                "ifnull((select max(fechaalta) " & _
                                        "from cajamovimiento " & _
                                        "where id_sucursal = c.id_sucursal " & _
                                        "and date(fechaalta) = date(c.fechaalta) " & _
                                        "and fechaalta < c.fechaalta " & _
                                        "and id_tipoventa = " & cmbVenta.SelectedValue & " " & _
                                        "and id_tipomovimientocaja = 1), " & _
                                "date(c.fechaalta)) as fechaanterior, " & _
                                "c.fechaalta, " & _
                                "t.descripcion as descripcion, " & _
                                "u.nombre as usuario, " & _
                                "u.id_usuario, " & _
                                "c.id_tipomovimientocaja " & _
                            "from " & _
                                "cajamovimiento c " & _
                                "inner Join " & _
                            "usuario u ON (u.id_usuario = c.id_usuario " & _
                            "and u.id_sucursal = c.id_usuariosucursal) " & _
                                "inner Join " & _
                            "tipomovimientocaja t ON (t.id_tipomovimientocaja = c.id_tipomovimientocaja) " & _
                            "where " & _
                                "c.id_sucursal = " & cmbSucursal.SelectedValue & " and date(c.fechaalta) = '" & funciones.ConvertirFechaaMysql(CStr(Me.dateFecha.Value.Date)) & "' " & _
                                " and c.id_tipoventa = " & cmbVenta.SelectedValue & " and c.id_tipomovimientocaja = 1 " & _
                            "order by usuario,FECHAALTA;"
            dt = cnx.DataTable(consulta)
            For Each dr As DataRow In dt.Rows
                ' Matching only moves forward from cont. Each withdrawal fills the next row at or
                ' after cont with the same driver id, and every row passed on the way is used up
                ' and never revisited. This needs withdrawals and sale rows in the same driver
                ' order, which both queries get by sorting on user name.
                ' A withdrawal with no row of its driver left is skipped, so that it does not use up
                ' the rows of the drivers after it.
                Dim encontrado As Boolean = False
                For j As Integer = cont To dgvRepartidor.Rows.Count - 1
                    If dr(7) = dgvRepartidor.Rows(j).Cells("id_repartidor").Value Then
                        encontrado = True
                        Exit For
                    End If
                Next
                If Not encontrado Then
                    Continue For
                End If
                ' Example: rows A, A, subtotal, B with withdrawals A 200, A 150, B 300. Both A
                ' rows are filled first. B then passes the subtotal, which gets 350 and A's total
                ' minus 350, and B's row is filled next.
                For i = cont To dgvRepartidor.Rows.Count - 1
                    If dr(7) = dgvRepartidor.Rows(i).Cells("id_repartidor").Value Then
                        dgvRepartidor.Rows(i).Cells("retiro").Value = dr(2)
                        dgvRepartidor.Rows(i).Cells("fecharetiro").Value = dr(4)
                        fechaactual = CDbl(fechaactual + dr(2))
                        cont = cont + 1
                        Exit For
                    Else
                        ' Only subtotal rows have id 0. Resetting the sum here keeps one driver's
                        ' withdrawals out of the next driver's subtotal.
                        If dgvRepartidor.Rows(i).Cells(0).Value = 0 Then
                            dgvRepartidor.Rows(i).Cells("fecharetiro").Value = fechaactual
                            dgvRepartidor.Rows(i).Cells(3).Value = dgvRepartidor.Rows(i).Cells(5).Value - dgvRepartidor.Rows(i).Cells("fecharetiro").Value
                            fechaactual = 0
                        End If
                        cont = cont + 1
                    End If
                Next
            Next
            ' The loop never passes the final subtotal, so it takes the leftover sum here.
            ' Continuing the example, it gets 300 and B's total minus 300.
            cont = dgvRepartidor.Rows.Count - 1
            dgvRepartidor.Rows(cont).Cells("fecharetiro").Value = fechaactual
            dgvRepartidor.Rows(cont).Cells(3).Value = dgvRepartidor.Rows(cont).Cells(5).Value - dgvRepartidor.Rows(cont).Cells("fecharetiro").Value

            PintarGrid2()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "mostrarventas()")
        End Try
  
    End Sub

    ''' <summary>
    ''' Shades rows by index, even rows light goldenrod and odd rows light blue, then turns every
    ''' id-0 subtotal row light green.
    ''' </summary>
    Private Sub PintarGrid2()
        Dim n As Integer = 0
        For n = 0 To dgvRepartidor.Rows.Count - 1
            If n Mod 2 <> 0 Then
                dgvRepartidor.Rows(n).DefaultCellStyle.BackColor = Color.LightBlue
            Else 'si es numero par
                dgvRepartidor.Rows(n).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            End If
            If dgvRepartidor.Rows(n).Cells(0).Value = 0 Then
                dgvRepartidor.Rows(n).DefaultCellStyle.BackColor = Color.LightGreen
            End If
        Next
    End Sub
End Class
