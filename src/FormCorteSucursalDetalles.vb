' Shows a branch's cash-register cut (corte) for a chosen date, reading everything from MySQL
' through the shared cnx helper. mostrarCorte runs from the Generar button or F1 once a branch is
' chosen. It fills DataGridView1 with sales, withdrawals, expenses and shortage or surplus lines,
' and tags each row with a numeric type in its third column, which PintarGrid then turns into a
' row colour. DataGridView2 receives the individual cash movements when CheckRetiros is checked.
' mostrarHojaCorteVirtual separately loads the stored virtual cut sheet and its totals into a
' panel, and changing the date or branch clears both grids.
Imports MySql.Data.MySqlClient

Public Class FormCorteSucursalDetalles
    ''' <summary>
    ''' Shared by every method for readers, DataTables, combo filling and error logging. In
    ''' mostrarCorte each reader taken from it is closed and followed by Desconectar before the next
    ''' query is issued.
    ''' </summary>
    Dim cnx As ClassConexion = New ClassConexion
    ''' <summary>
    ''' Supplies the MySQL date string used in every filter, the Excel export, the byte-to-image
    ''' conversion for the logo and the TAB call made by the KeyPress handlers.
    ''' </summary>
    Dim funciones As ClassFunciones = New ClassFunciones

    ''' <summary>
    ''' Rebuilds the corte report for the selected branch and date. Both grids are cleared first, so
    ''' an early exit leaves them empty and a failed query empties them again, never showing the
    ''' previous selection.
    ''' </summary>
    Sub mostrarCorte()
        ' Declared outside the Try so the coordinator name read from the main query is still
        ' available after that reader is closed. It stays empty when the query returns no row,
        ' which leaves a bare "COORDINADOR: " footer line.
        Dim supervisor As String = ""
        Try
            lbMensaje.Text = ""
            DataGridView1.Rows.Clear()
            DataGridView2.Rows.Clear()
            ' Every query in this method filters with this one string, so all sections describe
            ' the same day. Each query compares it against date(...) of a column, so only the date
            ' part of date1 matters.
            Dim fechagrid = funciones.ConvertirFechaaMysql(date1.Value)

            ' When devolverRegistro reports an open register (corte=0, status=1) for this branch
            ' and day, the cut is not finished yet. The message is shown and the method leaves
            ' with both grids still empty from the Clear calls above.
            If cnx.devolverRegistro(Me.Name, "select id_caja from caja where corte=0 and id_sucursal='" & cmbSucursal.SelectedValue & "' and date(fechaalta)='" & fechagrid & "' and status=1;") Then
                lbMensaje.Text = "NO SE HA REALIZADO EL CORTE DE LA SUCURSAL " & cmbSucursal.Text & " DEL DÍA " & fechagrid
                Exit Sub
            End If

            Dim sql As MySqlDataReader = cnx.consulta("select " _
                                                 & "@Mostrador := (SELECT ifnull(sum(vdp.importereal),0.00) FROM venta v " _
                                                              & "inner join ventadetallepago vdp on (vdp.id_venta=v.id_venta and vdp.id_ventasucursal=v.id_sucursal) " _
                                                              & "where date(v.fechaalta)='" & fechagrid & "' " _
                                                              & "AND v.id_sucursal=c.id_sucursal AND v.status=1 and vdp.status=1 " _
                                                              & "AND v.id_tipoventa=1 " _
                                                              & "AND v.ID_CAJA=c.id_caja AND v.ID_CAJASUCURSAL= c.id_sucursal AND v.todopagado=0 and " _
                                                              & "vdp.id_tipopagoventa=1) as mostrador, " _
                                                 & "@Telefono := (SELECT ifnull(sum(vdp.importereal),0.00) FROM venta v " _
                                                              & "inner join ventadetallepago vdp on (vdp.id_venta=v.id_venta and vdp.id_ventasucursal=v.id_sucursal) " _
                                                              & "where date(v.fechaalta)='" & fechagrid & "' " _
                                                              & "AND v.id_sucursal=c.id_sucursal AND v.status=1 and vdp.status=1 " _
                                                              & "AND v.id_tipoventa=2 " _
                                                              & "AND v.ID_CAJA=c.id_caja AND v.ID_CAJASUCURSAL=c.id_sucursal AND v.todopagado=0 and " _
                                                              & "vdp.id_tipopagoventa=1) as telefono, " _
                                                 & "@Cortesias := (SELECT ifnull(sum(vdp.importereal),0.00) FROM venta v " _
                                                              & "inner join ventadetallepago vdp on (vdp.id_venta=v.id_venta and vdp.id_ventasucursal=v.id_sucursal) " _
                                                              & "where date(v.fechaalta)='" & fechagrid & "' " _
                                                              & "AND v.id_sucursal=c.id_sucursal AND v.status=1 and vdp.status=1 " _
                                                              & "AND v.id_tipoventa=6 " _
                                                              & "AND v.ID_CAJA=c.id_caja AND v.ID_CAJASUCURSAL=c.id_sucursal AND " _
                                                              & "vdp.id_tipopagoventa=1) as cortesias, " _
                                                 & "@Consumos := (SELECT ifnull(sum(vdp.importereal),0.00) FROM venta v " _
                                                              & "inner join ventadetallepago vdp on (vdp.id_venta=v.id_venta and vdp.id_ventasucursal=v.id_sucursal) " _
                                                              & "where date(v.fechaalta)='" & fechagrid & "' " _
                                                              & "AND v.id_sucursal=c.id_sucursal AND v.status=1 and vdp.status=1 " _
                                                              & "AND v.id_tipoventa=3 " _
                                                              & "AND v.ID_CAJA=c.id_caja AND v.ID_CAJASUCURSAL=c.id_sucursal and " _
                                                              & "vdp.id_tipopagoventa=1) as consumos, " _
                                                 & "@Todopagado := (SELECT ifnull(sum(vdp.importereal),0.00) FROM venta v " _
                                                                 & "inner join ventadetallepago vdp on (vdp.id_venta=v.id_venta and vdp.id_ventasucursal=v.id_sucursal) " _
                                                                 & "where date(v.fechaalta)='" & fechagrid & "' " _
                                                                 & "AND v.id_sucursal=c.id_sucursal AND v.status=1 and vdp.status=1 " _
                                                                 & "AND ID_CAJA=c.id_caja AND ID_CAJASUCURSAL=c.id_sucursal AND v.todopagado = 1 and vdp.id_tipopagoventa=1) as todopagado, " _
                                                & "@totalVentas := (@Mostrador+@Telefono+@Cortesias+@Consumos+@Todopagado) as totalVentas, " _
                                                & "@retiroM := (select if(sum(cm.cantidad) is null,0,sum(cm.cantidad)) from cajamovimiento cm where cm.id_caja = c.id_caja " _
                                                & "and cm.id_cajasucursal = c.id_sucursal and cm.status=1 and cm.id_sucursal = c.id_sucursal " _
                                                & "and cm.id_tipoventa =1 and id_tipomovimientocaja=1) as retiroM, " _
                                                & "@retiroR := (select if(sum(cm.cantidad) is null,0,sum(cm.cantidad)) from cajamovimiento cm where cm.id_caja = c.id_caja " _
                                                & "and cm.id_cajasucursal = c.id_sucursal and cm.status=1 and cm.id_sucursal = c.id_sucursal " _
                                                & "and cm.id_tipoventa =2 and id_tipomovimientocaja=1) as retiroR, " _
                                                & "@totalretiros := ifnull(@retiroM,0) + ifnull(@retiroR,0) + ifnull(@Consumos,0) + ifnull(@Todopagado,0) as totalRetiros, " _
                                                 & "@MostradorTC := (SELECT ifnull(sum(vdp.importereal),0.00) FROM venta v " _
                                                              & "inner join ventadetallepago vdp on (vdp.id_venta=v.id_venta and vdp.id_ventasucursal=v.id_sucursal) " _
                                                              & "where date(v.fechaalta)='" & fechagrid & "' " _
                                                              & "AND v.id_sucursal=c.id_sucursal AND v.status=1 and vdp.status=1 " _
                                                              & "AND v.id_tipoventa=1 AND (vdp.codigoout is null OR vdp.codigoout = '') " _
                                                              & "AND v.ID_CAJA=c.id_caja AND v.ID_CAJASUCURSAL= c.id_sucursal AND v.todopagado=0 and " _
                                                              & "vdp.id_tipopagoventa=2) as mostradortc, " _
                                                 & "@TelefonoTC := (SELECT ifnull(sum(vdp.importereal),0.00) FROM venta v " _
                                                              & "inner join ventadetallepago vdp on (vdp.id_venta=v.id_venta and vdp.id_ventasucursal=v.id_sucursal) " _
                                                              & "where date(v.fechaalta)='" & fechagrid & "' " _
                                                              & "AND v.id_sucursal=c.id_sucursal AND v.status=1 and vdp.status=1 " _
                                                              & "AND v.id_tipoventa=2 " _
                                                              & "AND v.ID_CAJA=c.id_caja and vdp.id_remoto = 0 and (vdp.codigoout IS NULL or vdp.codigoout = '') AND v.ID_CAJASUCURSAL=c.id_sucursal AND v.todopagado=0 and " _
                                                              & "vdp.id_tipopagoventa=2) as telefonotc, " _
                                                 & "@ConsumosTC := (SELECT ifnull(sum(vdp.importereal),0.00) FROM venta v " _
                                                              & "inner join ventadetallepago vdp on (vdp.id_venta=v.id_venta and vdp.id_ventasucursal=v.id_sucursal) " _
                                                              & "where date(v.fechaalta)='" & fechagrid & "' " _
                                                              & "AND v.id_sucursal=c.id_sucursal AND v.status=1 and vdp.status=1 " _
                                                              & "AND v.id_tipoventa=3 " _
                                                              & "AND v.ID_CAJA=c.id_caja AND v.ID_CAJASUCURSAL=c.id_sucursal and " _
                                                              & "vdp.id_tipopagoventa=2) as consumos, " _
                                                 & "@TodopagadoTC := (SELECT ifnull(sum(vdp.importereal),0.00) FROM venta v " _
                                                                 & "inner join ventadetallepago vdp on (vdp.id_venta=v.id_venta and vdp.id_ventasucursal=v.id_sucursal) " _
                                                                 & "where date(v.fechaalta)='" & fechagrid & "' " _
                                                                 & "AND v.id_sucursal=c.id_sucursal AND v.status=1 and vdp.status=1 " _
                                                                 & "AND ID_CAJA=c.id_caja AND ID_CAJASUCURSAL=c.id_sucursal AND v.todopagado = 1 and vdp.id_tipopagoventa=2) as todopagado, " _
                                                 & "@totalVentasTC := (@MostradorTC+@TelefonoTC+@ConsumosTC+@TodopagadoTC) as totalVentasTC, " _
                                                & "@totalFinal := if(@TotalVentas is null,0,@totalVentas) + if(@totalVentasTC is null,0,@totalVentasTC), " _
                                                & "@totalVentaReal := ifnull(@totalFinal,0) - ifnull(@Cortesias,0) as totalVentaReal, " _
                                                & "concat(ifnull(u.nombre,''),' ',ifnull(u.apellido,'')) as supervisor, " _
                                                & "@gasto := ifnull((select if(sum(cm.cantidad) is null,0,sum(cm.cantidad)) from cajamovimiento cm where cm.id_caja = c.id_caja " _
                                                & "and cm.id_cajasucursal = c.id_sucursal and cm.status=1 and cm.id_sucursal = c.id_sucursal " _
                                                & "and cm.id_tipoventa =1 and id_tipomovimientocaja=5),0) as gasto, " _
                                                & "@diferenciaM := (@retiroM + @gasto) - @Mostrador as diferenciaM, " _
                                                & "@diferenciaT := @retiroR - @Telefono as diferenciaR, " _
                                                & "concat(ifnull(u1.nombre,''),' ',ifnull(u1.apellido,'')) as cajero, " _
                                                & "concat(ifnull(u2.nombre,''),' ',ifnull(u2.apellido,'')) as telemarketing " _
                                                & "from caja c " _
                                                & "inner join corte co on (co.id_caja=c.id_caja and co.id_cajasuc=c.id_sucursal) " _
                                                & "inner join usuario u1 ON (u1.id_usuario=co.id_usuariocaja AND u1.id_sucursal=co.id_usuariocajasuc) " _
                                                & "inner join usuario u2 ON (u2.id_usuario=co.id_usuariotel AND u2.id_sucursal=co.id_usuariotelsuc) " _
                                                & "inner join usuario u on (u.id_usuario = co.id_supervisor and u.id_sucursal=co.id_supervisorsuc) " _
                                                & "where date(c.fechaalta) = '" & fechagrid & "' " _
                                                & "and c.id_sucursal='" & cmbSucursal.SelectedValue & "' " _
                                                & "and co.status=1 " _
                                                & "and c.status=1 and c.corte=1 limit 0,1;")

            ' No row comes back when there is no closed register, or when its corte record or any
            ' of the cashier, telemarketing or supervisor users fails to join. In that case the
            ' sales block is skipped, but the shortage lines and the coordinator footer below are
            ' still added.
            If sql.HasRows Then

                Do While sql.Read()
                    DataGridView1.Rows.Add("VENTA MOSTRADOR CON EFECTIVO", sql.GetValue(0), 1)
                    DataGridView1.Rows.Add("VENTA MOSTRADOR CON TARJETA ", sql.GetValue(9), 2)
                    DataGridView1.Rows.Add("VENTA TELEMARKETING CON EFECTIVO", sql.GetValue(1), 1)
                    DataGridView1.Rows.Add("VENTA TELEMARKETING CON TARJETA ", sql.GetValue(10), 2)
                    DataGridView1.Rows.Add("VENTA DE CORTESIA", sql.GetValue(2), 1)
                    DataGridView1.Rows.Add("VENTA TODO PAGADO CON EFECTIVO", sql.GetValue(4), 1)
                    DataGridView1.Rows.Add("VENTA TODO PAGADO CON TARJETA ", sql.GetValue(12), 2)
                    DataGridView1.Rows.Add("VENTA DE CONSUMO CON EFECTIVO", sql.GetValue(3), 1)
                    DataGridView1.Rows.Add("VENTAS DE CONSUMO CON TARJETA", sql.GetValue(11), 2)
                    DataGridView1.Rows.Add("----------------------------------------------------------", "-----------------", 0)
                    DataGridView1.Rows.Add("TOTAL DE VENTA PAGO CON EFECTIVO", sql.GetValue(5), 1)
                    DataGridView1.Rows.Add("TOTAL DE VENTA PAGO CON TARJETA ", sql.GetValue(13), 2)
                    DataGridView1.Rows.Add("----------------------------------------------------------", "-----------------", 0)
                    DataGridView1.Rows.Add("TOTAL DE VENTAS DEL SISTEMA", sql.GetValue(14), 9)
                    DataGridView1.Rows.Add("(-) CORTESIAS", sql.GetValue(2), 1)
                    DataGridView1.Rows.Add("----------------------------------------------------------", "-----------------", 0)
                    ' The real sale removes courtesies, which were already counted inside the cash
                    ' total: 2200 - 50 = 2150. Courtesies paid by card have no column, so they are
                    ' neither added nor subtracted.
                    DataGridView1.Rows.Add("TOTAL DE VENTA REAL", sql.GetValue(15), 8)
                    DataGridView1.Rows.Add(Nothing, Nothing, 0)
                    DataGridView1.Rows.Add("TOTAL FINAL DE RETIROS DE MOSTRADOR", sql.GetValue(6), 7)
                    DataGridView1.Rows.Add("TOTAL GASTOS DE SUCURSAL", sql.GetValue(17), 7)
                    DataGridView1.Rows.Add("TOTAL FINAL DE RETIROS DE TELEMARKETING", sql.GetValue(7), 7)
                    DataGridView1.Rows.Add("----------------------------------------------------------", "-----------------", 0)
                    DataGridView1.Rows.Add("TOTAL DE EFECTIVO ENTREGADO", sql.GetValue(8), 7)
                    DataGridView1.Rows.Add(Nothing, Nothing, 0)
                    supervisor = sql.GetValue(16)
                Loop
            End If
            ' The reader is closed and the connection released before the sql variable is reused
            ' for the next query.
            sql.Close()
            cnx.Desconectar()

            ' Retiros
            sql = cnx.consulta("select cantidad,concat(observacionfaltante,' ',date_format(f.fechafaltante,'%r'),' ',concat(u.NOMBRE,' ',ifnull(u.APELLIDO,''))) as DETALLE, f.sobrante from faltante f inner join usuario u on (u.id_usuario=f.id_usuario and u.id_sucursal=f.ID_USUARIOSUCURSAL) where f.status=1 and date(f.fechafaltante)='" & fechagrid & "' " _
                & "and f.tipofaltante=1 " _
                & "and f.id_sucursalfaltante='" & cmbSucursal.SelectedValue & "';")
            If sql.HasRows Then
                While sql.Read()
                    ' Surplus rows (sobrante = 1) get type 5 and all others type 4, so PintarGrid
                    ' paints them green and red. A zero amount gets type 0 (white) in either case.
                    ' A negative amount matches neither branch and is not added at all.
                    If sql.GetValue(2) = 1 Then
                        If sql.GetValue(0) = 0 Then
                            DataGridView1.Rows.Add(sql.GetValue(1), sql.GetValue(0), 0)
                        ElseIf sql.GetValue(0) > 0 Then
                            DataGridView1.Rows.Add(sql.GetValue(1), sql.GetValue(0), 5)
                        End If
                    Else
                        If sql.GetValue(0) = 0 Then
                            DataGridView1.Rows.Add(sql.GetValue(1), sql.GetValue(0), 0)
                        ElseIf sql.GetValue(0) > 0 Then
                            DataGridView1.Rows.Add(sql.GetValue(1), sql.GetValue(0), 4)
                        End If
                    End If
                End While
            End If
            sql.Close()
            cnx.Desconectar()
            ' The footer is added after the shortage rows, and PintarGrid runs only once every
            ' DataGridView1 row, including these, carries its type.
            DataGridView1.Rows.Add(Nothing, Nothing, 0)
            DataGridView1.Rows.Add("COORDINADOR: " & supervisor, Nothing, 0)
            PintarGrid()

            ' The movement detail is optional. When the box is unchecked, DataGridView2 keeps the
            ' empty state left by the Clear at the start.
            If CheckRetiros.Checked Then
                ' Produces one line per active movement of the day's closed registers, in id
                ' order. There is no limit here, so movements of every closed register for that
                ' branch and day appear. Type 1 names the sale type and who received the money,
                ' type 5 omits the user, and any other type says from whom; every line names the
                ' authoriser and the time. Inner joins drop movements whose sale type, movement
                ' type or either user does not match.
                sql = cnx.consulta("select case cm.id_tipomovimientocaja " _
                & "when 1 then CONCAT('(',tv.tipo,') ',t.DESCRIPCION,concat(' A: ',u1.nombre),concat(' AUTORIZADO POR: ',u2.nombre),' ',date_format(cm.fechaalta,'%r')) " _
                & "when 5 then CONCAT(t.DESCRIPCION,concat(' AUTORIZADO POR: ',u2.nombre),' HORA ',date_format(cm.fechaalta,'%r')) " _
                & "else CONCAT(t.DESCRIPCION,concat(' DE: ',u1.nombre),concat(' AUTORIZADO POR: ',u2.nombre),' HORA ',date_format(cm.fechaalta,'%r')) " _
                & "end as detalle, CM.CANTIDAD " _
                & "from caja c " _
                & "inner join cajamovimiento cm on (cm.id_caja=c.id_caja and cm.id_cajasucursal=c.id_sucursal) " _
                & "inner join tipomovimientocaja t on (t.ID_TIPOMOVIMIENTOCAJA=cm.ID_TIPOMOVIMIENTOCAJA) " _
                & "inner join tipoventa tv on (tv.id_tipoventa=cm.id_tipoventa) " _
                & "inner join usuario u1 on (u1.id_usuario=cm.id_usuario and u1.id_sucursal=cm.id_usuariosucursal) " _
                & "inner join usuario u2 on (u2.id_usuario=cm.id_autoriza and u2.id_sucursal=cm.id_autorizasucursal) " _
                & "where date(c.fechaalta)='" & fechagrid & "' " _
                & "and c.id_sucursal='" & cmbSucursal.SelectedValue & "' " _
                & "and c.status=1 " _
                & "and cm.status=1 " _
                & "and c.corte=1 " _
                & "order by cm.id_movimientocaja asc;")
                If sql.HasRows Then
                    While sql.Read()
                        ' The trailing 0 fills a third cell. PintarGrid never visits this grid, so
                        ' these rows get the alternating colours set just below instead.
                        DataGridView2.Rows.Add(sql.GetValue(0), sql.GetValue(1), 0)
                    End While
                End If
                sql.Close()
                cnx.Desconectar()
                With DataGridView2
                    .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End With
            End If

            ' Sizing and wrapping are set on every successful run, including one where only the
            ' shortage rows and the footer were added.
            With DataGridView1
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                .DefaultCellStyle.WrapMode = DataGridViewTriState.True

            End With
            DataGridView1.Focus()

        Catch ex As Exception
            ' Errors are logged, the grids are emptied so no incomplete report is shown, and the
            ' user is told the report could not be generated.
            cnx.Log(ex.Message, Me.Name, "mostrarCorte()")
            ' Both grids are emptied here as well, because the exception may occur after some rows
            ' were already added.
            DataGridView1.Rows.Clear()
            DataGridView2.Rows.Clear()
            lbMensaje.Text = "NO SE PUDO GENERAR EL CORTE DE LA SUCURSAL " & cmbSucursal.Text
        End Try
    End Sub

    ''' <summary>
    ''' Shows the stored virtual cut sheet for the selected branch and date in pnlHojaCorteVirtual.
    ''' One hojacortevirtual row fills the header boxes and the first grid rows, and the
    ''' HojaCorteVirtualTotales procedure supplies the global, card and surplus or shortage figures.
    ''' When no sheet row exists, only a message is shown and the procedure result is ignored.
    ''' </summary>
    Private Sub mostrarHojaCorteVirtual()
        Try
            Dim dttotaltaVentas As New DataTable
            Dim dtHojaCorte As New DataTable

            ' These boxes and the grid are cleared first, so a failed lookup does not leave the
            ' previous values in them. txtObservaciones is not cleared here, so after a lookup
            ' that finds no sheet it still holds the text of the last sheet loaded.
            txtFecha.Text = ""
            txtSucursal.Text = ""
            txtCoordinador.Text = ""
            txtCajero.Text = ""

            grdHojaCorteVirtual.Rows.Clear()

            ' Coordinator and cashier are left-joined and wrapped in IFNULL, so a sheet without
            ' them still loads with blank names. observaciones is wrapped the same way, so dr(14)
            ' is never DBNull. The date comes from date1.Text via Convert.ToDateTime, whereas
            ' mostrarCorte uses date1.Value.
            dttotaltaVentas = cnx.DataTable("SELECT  DATE_FORMAT(h.fechaalta,'%d/%m/%Y'), s.nombre Sucursal, IFNULL(u.NOMBRE,'') Coordinador, IFNULL(u2.nombre,'') Cajero," & vbCrLf _
                                    & "retiroefectivomostrador, recoleccionfinalmostrador, gasto1, gasto2, gasto3, totalgastos, " & vbCrLf _
                                    & "totalrecoleccionmostrador, retiroefectivotelemarketing, recoleccionfinaltelemarketing, totalcortetelemarketing," & vbCrLf _
                                    & "IFNULL(observaciones,'') observaciones" & vbCrLf _
                                    & "FROM hojacortevirtual h" & vbCrLf _
                                    & "INNER JOIN sucursal s ON s.id_sucursal = h.id_sucursal" & vbCrLf _
                                    & "LEFT JOIN usuario u ON u.id_usuario = h.id_usuariocoordinador" & vbCrLf _
                                    & "LEFT JOIN usuario u2 ON u2.id_usuario = h.id_usuariocajero" & vbCrLf _
                                    & "WHERE h.id_sucursal = " & cmbSucursal.SelectedValue & " AND DATE(h.fechaalta) = '" & funciones.ConvertirFechaaMysql(Convert.ToDateTime(date1.Text)) & "' limit 1;")

            ' The procedure's first row is read by position: 0 is the surplus, 1 the shortage, 2
            ' the card total, and 3 a figure that is added into the global total.
            dtHojaCorte = cnx.DataTable("CALL HojaCorteVirtualTotales('" & funciones.ConvertirFechaaMysql(funciones.ConvertirFechaaMysql(Convert.ToDateTime(date1.Text))) & "'," & cmbSucursal.SelectedValue & ");")

            If dttotaltaVentas.Rows.Count > 0 Then
                Dim dr As DataRow
                dr = dttotaltaVentas.Rows(0)

                ' dr(0) already holds day/month/year text produced by DATE_FORMAT in the query.
                txtFecha.Text = dr(0)
                txtSucursal.Text = dr(1)
                txtCoordinador.Text = dr(2)
                txtCajero.Text = dr(3)

                ' Amounts use a currency picture; with comma grouping and dot decimals, 1234.5 is
                ' shown as $1,234.50.
                grdHojaCorteVirtual.Rows.Add("RETIRO DE EFECTIVO MOSTRADOR", Format(dr(4), "$###,##0.00"))
                grdHojaCorteVirtual.Rows.Add("RECOLECCION FINAL MOSTRADOR", Format(dr(5), "$###,##0.00"))
                grdHojaCorteVirtual.Rows.Add("GASTO 1", Format(dr(6), "$###,##0.00"))
                grdHojaCorteVirtual.Rows.Add("GASTO 2", Format(dr(7), "$###,##0.00"))
                grdHojaCorteVirtual.Rows.Add("GASTO 3", Format(dr(8), "$###,##0.00"))
                grdHojaCorteVirtual.Rows.Add("TOTAL DE GASTOS", Format(dr(9), "$###,##0.00"))
                grdHojaCorteVirtual.Rows.Add("TOTAL RECOLECCION MOSTRADOR", Format(dr(10), "$###,##0.00"))
                grdHojaCorteVirtual.Rows.Add("", "")
                grdHojaCorteVirtual.Rows.Add("RETIRO DE EFECTIVO TELEMARKETING", Format(dr(11), "$###,##0.00"))
                grdHojaCorteVirtual.Rows.Add("RECOLECCION FINAL TELEMARKETING", Format(dr(12), "$###,##0.00"))
                grdHojaCorteVirtual.Rows.Add("TOTAL CORTE TELEMARKETING", Format(dr(13), "$###,##0.00"))

                If dtHojaCorte.Rows.Count > 0 Then
                    ' DBNull values become 0 so the addition and the > 0 tests below can work.
                    ' This writes only into the in-memory DataTable, not into the database.
                    If dtHojaCorte.Rows(0)(0) Is DBNull.Value Then dtHojaCorte.Rows(0)(0) = 0
                    If dtHojaCorte.Rows(0)(1) Is DBNull.Value Then dtHojaCorte.Rows(0)(1) = 0
                    If dtHojaCorte.Rows(0)(2) Is DBNull.Value Then dtHojaCorte.Rows(0)(2) = 0
                    If dtHojaCorte.Rows(0)(3) Is DBNull.Value Then dtHojaCorte.Rows(0)(3) = 0

                    grdHojaCorteVirtual.Rows.Add("", "")
                    ' The global total is procedure column 3 + total counter collection (dr(10)) +
                    ' total telemarketing cut (dr(13)), for example 500 + 1200 + 300 = 2000.
                    grdHojaCorteVirtual.Rows.Add("TOTAL GLOBAL", Format((((dtHojaCorte.Rows(0)(3) + dr(10)) + dr(13))), "$###,##0.00"))
                    grdHojaCorteVirtual.Rows.Add("TOTAL TARJETA", Format(dtHojaCorte.Rows(0)(2), "$###,##0.00"))

                    ' Surplus is checked first and wins when both values are positive. Shortage is
                    ' considered only when the surplus is 0 or less. When neither is positive, a
                    ' single row shows the literal "0.00" without the currency sign.
                    If dtHojaCorte.Rows(0)(0) > 0 Then
                        grdHojaCorteVirtual.Rows.Add("SOBRANTE", Format(dtHojaCorte.Rows(0)(0), "$###,##0.00"))
                    Else
                        If dtHojaCorte.Rows(0)(1) > 0 Then
                            grdHojaCorteVirtual.Rows.Add("FALTANTE", Format(dtHojaCorte.Rows(0)(1), "$###,##0.00"))
                        Else
                            grdHojaCorteVirtual.Rows.Add("SOBRANTE Y FALTANTE", "0.00")
                        End If
                    End If

                End If

                ' This text is what btnIncidencias checks before opening PanelDetalles.
                txtObservaciones.Text = dr(14)

                dr = Nothing

                With grdHojaCorteVirtual
                    .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                    .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End With

                ' The panel is made visible only on this path, after a sheet row was found.
                pnlHojaCorteVirtual.Visible = True
            Else
                ' Because the fields and grid were cleared above, a branch and date without a
                ' sheet leave them empty behind this message.
                ShowMessage.ShowMsg("No existe información para la sucursal y fecha seleccionada.", ShowMsgImage.Alert)
            End If


        Catch ex As MySqlException
            ' Both kinds of error are only logged with the method name. No message is shown, so
            ' the user sees the cleared fields, and the panel keeps whatever visibility it had
            ' before.
            cnx.Log(ex.Message, Me.Name, "mostrarHojaCorteVirtual")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "mostrarHojaCorteVirtual")
        End Try
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F1 goes through TSGenerar_Click, so the same branch check applies as for the button. Escape
    ''' closes the form.
    ''' </summary>
    Private Sub FormCorteSucursalDetalles_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            TSGenerar_Click(sender, e)
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Changing the date or committing another branch clears both grids, so a report is never shown
    ''' under a selection it was not built for. lbMensaje and the sheet panel are left unchanged.
    ''' </summary>
    Private Sub date1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles date1.ValueChanged
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()
    End Sub
    Private Sub cmbSucursal_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSucursal.SelectionChangeCommitted
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()
    End Sub

    Private Sub date1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles date1.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub cmbSucursal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbSucursal.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' SelectedValue is compared as a number. With no selection it is Nothing, which VB compares as
    ''' 0, so the prompt appears instead of a report.
    ''' </summary>
    Private Sub TSGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGenerar.Click
        If cmbSucursal.SelectedValue > 0 Then
            mostrarCorte()
        Else
            MsgBox("SELECCIONE UNA SUCURSAL, POR FAVOR", MsgBoxStyle.Information)
            cmbSucursal.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Colours each DataGridView1 row by its "tipo" cell, the third value given to Rows.Add in
    ''' mostrarCorte. Type 1 is khaki (cash), 2 and 5 light green (card and surplus), 4 red
    ''' (shortage), 7 light blue (withdrawals and expenses), 8 purple with white text (real total)
    ''' and 9 yellow (system total). Every other value is white. A row whose tipo is an empty string
    ''' keeps its current style.
    ''' </summary>
    Private Sub PintarGrid()
        For Each row As DataGridViewRow In DataGridView1.Rows

            If row.Cells("tipo").Value.ToString <> "" Then
                Select Case row.Cells("tipo").Value
                    Case 0
                        row.DefaultCellStyle.BackColor = Color.White
                    Case 1
                        row.DefaultCellStyle.BackColor = Color.Khaki
                    Case 2
                        row.DefaultCellStyle.BackColor = Color.LightGreen
                    Case 3
                        row.DefaultCellStyle.BackColor = Color.White
                    Case 4
                        row.DefaultCellStyle.BackColor = Color.Red
                    Case 5
                        row.DefaultCellStyle.BackColor = Color.LightGreen
                    Case 6
                        row.DefaultCellStyle.BackColor = Color.White
                    Case 7
                        row.DefaultCellStyle.BackColor = Color.LightBlue
                    Case 8
                        row.DefaultCellStyle.BackColor = Color.Purple
                        row.DefaultCellStyle.ForeColor = Color.White
                    Case 9
                        row.DefaultCellStyle.BackColor = Color.Yellow
                    Case Else
                        row.DefaultCellStyle.BackColor = Color.White
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs once the form is first displayed. cmbSucursal is filled only with branches where
    ''' venta=1 and status=1, showing nombre and using id_sucursal as the value. CheckRetiros is
    ''' ticked so movement detail is included by default.
    ''' </summary>
    Private Sub FormCorteSucursalDetalles_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()
        lbMensaje.Text = ""
        cnx.LlenarCombo("select id_sucursal,nombre from sucursal where venta=1 and status=1;", cmbSucursal, "nombre", "id_sucursal")
        CheckRetiros.Checked = True
        date1.Focus()
    End Sub

    Private Sub CheckRetiros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CheckRetiros.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Export is skipped when DataGridView1 has no rows, for example before a report was generated
    ''' or after the date or branch changed.
    ''' </summary>
    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        If DataGridView1.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridView1, lblPorcentaje, "", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Each active image row overwrites imglogo, so the last row returned becomes the logo. With no
    ''' rows, PictureBox2 receives whatever value imglogo already had.
    ''' </summary>
    Private Sub FormCorteSucursalDetalles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtImg As New DataTable
        dtImg = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In dtImg.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo
    End Sub

    ''' <summary>
    ''' Applies the same branch guard as TSGenerar_Click before loading the sheet.
    ''' </summary>
    Private Sub TSHojaCorte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSHojaCorte.Click
        If cmbSucursal.SelectedValue > 0 Then
            mostrarHojaCorteVirtual()
        Else
            MsgBox("SELECCIONE UNA SUCURSAL, POR FAVOR", MsgBoxStyle.Information)
            cmbSucursal.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only hides the panel; its fields keep their values until the next call to
    ''' mostrarHojaCorteVirtual.
    ''' </summary>
    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        pnlHojaCorteVirtual.Hide()
    End Sub

    Private Sub btnIncidencias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIncidencias.Click
        ' The details panel opens only when the sheet's observations contain more than whitespace.
        If txtObservaciones.Text.Trim <> "" Then
            PanelDetalles.Visible = True
        Else
            ShowMessage.ShowMsg("No existen observaciones o incidencias de la sucursal", ShowMsgImage.Info)
        End If
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        PanelDetalles.Visible = False
    End Sub

End Class
