Imports DevComponents.DotNetBar.SuperGrid
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar
Public Class FormCorteDiario

    ''' <summary>
    ''' The connection helper behind every query, single-field read, disconnect and error log on
    ''' this form. One instance lives for the form's lifetime, so the queries in corteDiario run one
    ''' after another over it, each followed by Desconectar.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Shared helper used here for three things: turning the picker's date into MySQL text,
    ''' removing the wait splash, and exporting the grid to Excel.
    ''' </summary>
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' Used only for tienePermisoForm checks before the faltantes, sobrantes and abono dialogs are
    ''' opened.
    ''' </summary>
    Dim ventas As New ClassVentaAC

    ''' <summary>
    ''' Escape closes the form the same way as the Salir button.
    ''' </summary>
    Private Sub FormCorteDiario_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' The handler passes the KeyDown sender and arguments straight on. TSSalir_Click ignores
        ' both and only closes the form.
        If e.KeyCode = Keys.Escape Then
            TSSalir_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the cut for the day selected in the fecha picker. corteDiario catches and logs its
    ''' own errors, so this Catch mostly sees failures from the date conversion or from focusing the
    ''' grid.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Dim fechaQuery As String = ""

        Try
            ' The conversion runs before anything touches the grid. If it throws, the rows from
            ' the previous search stay on screen.
            fechaQuery = funciones.ConvertirFechaaMysql(fecha.Value)
            ' An empty converted date skips the search and leaves the grid as it is.
            If Trim(fechaQuery).Length > 0 Then
                corteDiario(fechaQuery)
                gridCorte.Focus()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Closing the form also ends the permission dialogs' parent context, since they are shown
    ''' modally from it.
    ''' </summary>
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close() 'Libera de Memoria el Form
    End Sub

    ''' <summary>
    ''' Builds the whole daily cut for one MySQL-formatted date in a fixed order. First come the
    ''' per-branch CorteDelDia rows and their TOTALES row. Then come the shortage, expense, treasury
    ''' and optional payroll sections, each of which adjusts totalEfectivo. Last comes the TOTAL
    ''' EFECTIVO row and column styling. For example, in the detail layout a TOTAL sum of 10,000
    ''' with 500 in shortages collected, 1,200 in expenses, 300 in entries and 200 in exits ends at
    ''' 10,000 + 500 - 1,200 + 300 - 200 = 9,400.
    ''' </summary>
    Private Sub corteDiario(fecha As String)
        Dim reader As MySqlDataReader
        Dim readerFaltante As MySqlDataReader
        Dim readerGasto As MySqlDataReader
        Dim readerSobrante As MySqlDataReader
        ' Holds the text returned by DevolverCAMPO for the treasury sums. It is converted
        ' implicitly to Decimal when assigned to entradaTesoreria or salidaTesoreria, and only
        ' when it is non-blank.
        Dim compara As String = ""
        ' These running totals are local. They are set to zero explicitly below, so every search
        ' starts from nothing, whatever the previous search produced.
        Dim totalVenta As Decimal
        Dim totalCortesia As Decimal
        Dim totalVentaReal As Decimal
        Dim totalEfectivo As Decimal
        Dim totalFaltante As Decimal
        Dim totalSobrante As Decimal
        Dim totalGasto As Decimal
        Dim totalGastosCorte As Decimal
        Dim totalTarjeta As Decimal
        Dim totalRappiEfect As Decimal
        Dim totalRappiEfectCom As Decimal
        Dim totalRappiTC As Decimal
        Dim totalRappiTCCom As Decimal
        Dim totalAntiEvent As Decimal
        Dim totalAntiEventTC As Decimal
        Dim totalAntiEventEfeTC As Decimal
        Dim totalAntiRollo As Decimal
        Dim totalAntiRolloTC As Decimal
        Dim totalAntiRolloEfeTC As Decimal
        Dim totalCobrado As Decimal
        Dim totalAbonos As Decimal
        Dim entradaTesoreria As Decimal
        Dim salidaTesoreria As Decimal
        ' Used only in the summary layout, to sum the shortage payments shown in its TOTAL
        ' FALTANTE row.
        Dim faltantesAgregados As Decimal
        Dim totalNomaPorSucursal As Decimal
        Dim readerNominaSucursal As MySqlDataReader

        ' Every query below puts fecha inside a quoted SQL literal. Doubling backslashes and
        ' single quotes keeps the value inside that literal.
        fecha = Replace(Replace(fecha, "\", "\\"), "'", "''")

        Try
            ' Clearing happens before the splash starts and before any query runs. Rows from an
            ' earlier day never mix with the new ones, even when a later query fails.
            gridCorte.Rows.Clear()
            gridCorte.Refresh()
            ' The form stays disabled while FormPrincipal.bgwEspera runs.
            ' funciones.quitarSplashEspera at the end of the Try is the matching step on the
            ' normal path.
            formulario = Me
            Me.Enabled = False
            ' BackgroundWorker.RunWorkerAsync raises InvalidOperationException when the worker is
            ' still busy. That exception lands in the Catch below, which removes the splash, logs
            ' the error and skips the cut.
            FormPrincipal.bgwEspera.RunWorkerAsync()
            ' The roll count label is refreshed on every search with the same query used in
            ' FormCorteDiario_Shown, so it reflects the value at search time.
            lblCantidadRollos.Text = cnx.DevolverCAMPO(Me.Text, "SELECT valor FROM variablessistemaglobales WHERE configuracion = 'ROLLOS PARA VENTA';")
            ' CorteDelDia must return its columns in grid order. Position 0 is NUM and 1 is
            ' SUCURSAL. Positions 2 to 19 map to VENTA through TOTAL. DETALLES and
            ' OBSERVACIONESGASTOS are left Nothing. Reordering either the procedure or the grid
            ' columns shifts every figure.
            reader = cnx.consulta("CALL CorteDelDia('" & fecha & "');")
            totalVenta = 0
            totalCortesia = 0
            totalVentaReal = 0
            totalSobrante = 0
            totalFaltante = 0
            totalGasto = 0
            totalGastosCorte = 0
            totalTarjeta = 0
            totalEfectivo = 0
            totalCobrado = 0
            entradaTesoreria = 0
            salidaTesoreria = 0
            faltantesAgregados = 0
            totalAbonos = 0
            totalNomaPorSucursal = 0
            totalAntiEvent = 0
            totalAntiEventTC = 0
            totalAntiEventEfeTC = 0
            totalAntiRollo = 0
            totalAntiRolloTC = 0
            totalAntiRolloEfeTC = 0
            totalRappiEfect = 0
            totalRappiEfectCom = 0
            totalRappiTC = 0
            totalRappiTCCom = 0
            ' When CorteDelDia returns no rows, the loop is skipped. The TOTALES row is still
            ' added below, with every figure at $0.00.
            If reader.HasRows = True Then
                Do While reader.Read
                    ' DBNull counts as 0 in every running total. The same positions feed the row
                    ' added below.
                    If reader.GetValue(2) Is DBNull.Value Then totalVenta += 0 Else totalVenta += reader.GetValue(2)
                    If reader.GetValue(3) Is DBNull.Value Then totalCortesia += 0 Else totalCortesia += reader.GetValue(3)
                    If reader.GetValue(4) Is DBNull.Value Then totalVentaReal += 0 Else totalVentaReal += reader.GetValue(4)
                    If reader.GetValue(5) Is DBNull.Value Then totalSobrante += 0 Else totalSobrante += reader.GetValue(5)
                    If reader.GetValue(6) Is DBNull.Value Then totalFaltante += 0 Else totalFaltante += reader.GetValue(6)
                    If reader.GetValue(7) Is DBNull.Value Then totalGasto += 0 Else totalGasto += reader.GetValue(7)
                    If reader.GetValue(8) Is DBNull.Value Then totalTarjeta += 0 Else totalTarjeta += reader.GetValue(8)
                    If reader.GetValue(9) Is DBNull.Value Then totalRappiEfect += 0 Else totalRappiEfect += reader.GetValue(9)
                    If reader.GetValue(10) Is DBNull.Value Then totalRappiEfectCom += 0 Else totalRappiEfectCom += reader.GetValue(10)
                    If reader.GetValue(11) Is DBNull.Value Then totalRappiTC += 0 Else totalRappiTC += reader.GetValue(11)
                    If reader.GetValue(12) Is DBNull.Value Then totalRappiTCCom += 0 Else totalRappiTCCom += reader.GetValue(12)
                    If reader.GetValue(13) Is DBNull.Value Then totalAntiEvent += 0 Else totalAntiEvent += reader.GetValue(13)
                    If reader.GetValue(14) Is DBNull.Value Then totalAntiEventTC += 0 Else totalAntiEventTC += reader.GetValue(14)
                    If reader.GetValue(15) Is DBNull.Value Then totalAntiEventEfeTC += 0 Else totalAntiEventEfeTC += reader.GetValue(15)
                    If reader.GetValue(16) Is DBNull.Value Then totalAntiRollo += 0 Else totalAntiRollo += reader.GetValue(16)
                    If reader.GetValue(17) Is DBNull.Value Then totalAntiRolloTC += 0 Else totalAntiRolloTC += reader.GetValue(17)
                    If reader.GetValue(18) Is DBNull.Value Then totalAntiRolloEfeTC += 0 Else totalAntiRolloEfeTC += reader.GetValue(18)
                    ' totalEfectivo starts as the sum of the TOTAL column. Every later section
                    ' adds to it or subtracts from it until the TOTAL EFECTIVO row.
                    If reader.GetValue(19) Is DBNull.Value Then totalEfectivo += 0 Else totalEfectivo += reader.GetValue(19)
                    ' Cells are stored as formatted text, not numbers. For example, 12345.5
                    ' becomes "$12,345.50", and DBNull shows as "$0.00". The export and any code
                    ' reading these cells get strings.
                    gridCorte.Rows.Add(reader.GetValue(0), reader.GetValue(1), Format(IIf(reader.GetValue(2) Is DBNull.Value = True, 0, reader.GetValue(2)), "$##,##0.00"), Format(IIf(reader.GetValue(3) Is DBNull.Value = True, 0, reader.GetValue(3)), "$##,##0.00"), Format(IIf(reader.GetValue(4) Is DBNull.Value = True, 0, reader.GetValue(4)), "$##,##0.00"), Format(IIf(reader.GetValue(5) Is DBNull.Value = True, 0, reader.GetValue(5)), "$##,##0.00"), Format(IIf(reader.GetValue(6) Is DBNull.Value = True, 0, reader.GetValue(6)), "$##,##0.00"), Format(IIf(reader.GetValue(7) Is DBNull.Value = True, 0, reader.GetValue(7)), "$##,##0.00"), Format(IIf(reader.GetValue(8) Is DBNull.Value = True, 0, reader.GetValue(8)), "$##,##0.00"), Format(IIf(reader.GetValue(9) Is DBNull.Value = True, 0, reader.GetValue(9)), "$##,##0.00"), Format(IIf(reader.GetValue(10) Is DBNull.Value = True, 0, reader.GetValue(10)), "$##,##0.00"), Format(IIf(reader.GetValue(11) Is DBNull.Value = True, 0, reader.GetValue(11)), "$##,##0.00"), Format(IIf(reader.GetValue(12) Is DBNull.Value = True, 0, reader.GetValue(12)), "$##,##0.00"), Format(IIf(reader.GetValue(13) Is DBNull.Value = True, 0, reader.GetValue(13)), "$##,##0.00"), Format(IIf(reader.GetValue(14) Is DBNull.Value = True, 0, reader.GetValue(14)), "$##,##0.00"), Format(IIf(reader.GetValue(15) Is DBNull.Value = True, 0, reader.GetValue(15)), "$##,##0.00"), Format(IIf(reader.GetValue(16) Is DBNull.Value = True, 0, reader.GetValue(16)), "$##,##0.00"), Format(IIf(reader.GetValue(17) Is DBNull.Value = True, 0, reader.GetValue(17)), "$##,##0.00"), Format(IIf(reader.GetValue(18) Is DBNull.Value = True, 0, reader.GetValue(18)), "$##,##0.00"), Format(IIf(reader.GetValue(19) Is DBNull.Value = True, 0, reader.GetValue(19)), "$##,##0.00"), Nothing, Nothing)
                Loop
            End If
            ' Each reader is closed and cnx.Desconectar is called before the next cnx.consulta.
            ' Keep that pairing when adding a query.
            reader.Close()
            ' Closing the reader before Desconectar matters because the next cnx.consulta reuses
            ' the helper. An open reader on the same connection would block the next command.
            cnx.Desconectar()

            ' The TOTALES row holds the column sums. The empty row after it separates the totals
            ' from the detail sections.
            gridCorte.Rows.Add(Nothing, "TOTALES", Format(totalVenta, "$##,##0.00"), Format(totalCortesia, "$##,##0.00"), Format(totalVentaReal, "$##,##0.00"), Format(totalSobrante, "$##,##0.00"), Format(totalFaltante, "$##,##0.00"), Format(totalGasto, "$##,##0.00"), Format(totalTarjeta, "$##,##0.00"), Format(totalRappiEfect, "$##,##0.00"), Format(totalRappiEfectCom, "$##,##0.00"), Format(totalRappiTC, "$##,##0.00"), Format(totalRappiTCCom, "$##,##0.00"), Format(totalAntiEvent, "$##,##0.00"), Format(totalAntiEventTC, "$##,##0.00"), Format(totalAntiEventEfeTC, "$##,##0.00"), Format(totalAntiRollo, "$##,##0.00"), Format(totalAntiRolloTC, "$##,##0.00"), Format(totalAntiRolloEfeTC, "$##,##0.00"), Format(totalEfectivo, "$##,##0.00"), Nothing, Nothing)
            ' Spacer row. All 22 positions are Nothing so the row stays blank across every column.
            gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            ' The detail layout lists every collected shortage, expense and treasury movement as
            ' its own row. The summary layout lists shortages per branch and shows treasury
            ' movements as single sums. Payroll is only offered in the summary layout.
            If checkDetalles.Checked Then
                ' This sums each shortage's payments collected on fecha. sobrante=0 keeps overages
                ' out of the cash added below.
                reader = cnx.consulta("select sum(fdp.cantidad) as cantidad, ifnull(f.OBSERVACIONCOBRO,fdp.observacion) as DETALLE from faltante f " & _
                                      " inner join faltantedetallepago fdp on (fdp.id_faltante=f.id_faltante and fdp.id_faltantesucursal=f.id_sucursal) " & _
                                      "where f.status=1 and fdp.status=1 and date(fdp.fechacobro)= '" & fecha & "' and f.sobrante=0 group by f.id_faltante;")
                ' The section header and trailing spacer are only added when the query returned
                ' rows. An empty result leaves no trace in the grid and no change in cash.
                If reader.HasRows = True Then
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "(+) TOTAL FALTANTES COBRADOS", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

                    Do While reader.Read
                        ' Each grouped shortage sum is added to cash. Because of the sobrante=0
                        ' filter in the query, overages are never counted here.
                        If reader.GetValue(0) Is DBNull.Value Then totalEfectivo += 0 Else totalEfectivo += reader.GetValue(0)
                        ' In the detail layout the amount goes in as the raw reader value, not
                        ' formatted text. These cells hold numbers, while the summary layout's
                        ' cells hold "$#,##0.00" strings.
                        gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, reader.GetValue(0), reader.GetValue(1), Nothing, Nothing, Nothing, Nothing, Nothing)
                    Loop
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                End If
                reader.Close()
                cnx.Desconectar()

                ' One row per active expense detail line registered on fecha. The importe is
                ' wrapped in ifnull, so an expense without an amount reads as 0. The description
                ' joins the expense name and its company.
                reader = cnx.consulta("select ifnull(cd.importe,0) as importe,concat(g.gasto,' -',ge.empresa) as observacion from compragastosucursal c inner join compragastosucursaldetalle cd on (c.id_compragastosucursal=cd.id_compragastosucursal and c.id_sucursal=cd.ID_COMPRAGASTOSUCURSALALTA) inner join gasto g on (g.id_gasto=cd.id_gasto) inner join gastoempresa ge on (ge.id_gastoempresa=cd.id_gastoempresa) where c.status=1 and cd.status=1 and date(c.fechaalta)='" & fecha & "';")
                If reader.HasRows = True Then
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "(-) GASTOS DEL CORTE", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

                    Do While reader.Read
                        ' Expenses reduce cash row by row. In this layout the amount lands in
                        ' column 16 and the description in column 17.
                        If reader.GetValue(0) Is DBNull.Value Then totalEfectivo -= 0 Else totalEfectivo -= reader.GetValue(0)
                        ' Unlike the summary layout, no TOTAL GASTOS row is written here. The
                        ' subtraction is only visible in the final TOTAL EFECTIVO.
                        gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, reader.GetValue(0), reader.GetValue(1), Nothing, Nothing, Nothing, Nothing, Nothing)
                    Loop
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                End If
                reader.Close()
                cnx.Desconectar()

                ' Lists every active treasury movement whose type key is 'ENT' and whose date is
                ' fecha, one row per movement, with a missing importe read as 0.
                reader = cnx.consulta("SELECT ifnull(tm.importe,0) as importe,tm.detalle FROM tesoreriatipomovimiento t inner join tesoreriacajamovimiento tm on (tm.id_tesoreriatipomovimiento = t.id_tesoreriatipomovimiento) where t.clave ='ENT' and tm.status=1 and t.status=1 and date(tm.fechamovimiento)='" & fecha & "' ;")
                If reader.HasRows = True Then
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "(+) ENTRADAS DE EFECTIVO A CAJA", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

                    Do While reader.Read
                        ' Each entry raises cash by its own amount, so the detail rows and the
                        ' TOTAL EFECTIVO change stay in step row by row.
                        If reader.GetValue(0) Is DBNull.Value Then totalEfectivo += 0 Else totalEfectivo += reader.GetValue(0)
                        gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, reader.GetValue(0), reader.GetValue(1), Nothing, Nothing, Nothing, Nothing, Nothing)
                    Loop
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                End If

                reader.Close()
                cnx.Desconectar()

                ' Same shape as the entries query above, for movement types keyed 'SAL'. Each
                ' amount is subtracted from cash in the loop.
                reader = cnx.consulta("SELECT ifnull(tm.importe,0) as importe,tm.detalle FROM tesoreriatipomovimiento t inner join tesoreriacajamovimiento tm on (tm.id_tesoreriatipomovimiento = t.id_tesoreriatipomovimiento) where t.clave ='SAL' and tm.status=1 and t.status=1 and date(tm.fechamovimiento)='" & fecha & "' ;")
                If reader.HasRows = True Then
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "(-) SALIDAS DE EFECTIVO A CAJA", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

                    Do While reader.Read
                        ' Exits reduce cash one movement at a time. A zero importe, from ifnull,
                        ' changes nothing.
                        If reader.GetValue(0) Is DBNull.Value Then totalEfectivo -= 0 Else totalEfectivo -= reader.GetValue(0)
                        gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, reader.GetValue(0), reader.GetValue(1), Nothing, Nothing, Nothing, Nothing, Nothing)
                    Loop
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                End If
                reader.Close()
                cnx.Desconectar()
            Else
                ' This lists individual shortages (tipofaltante 1, sobrante 0) for display only.
                ' The amount subtracted below is totalFaltante from CorteDelDia column 6, not the
                ' sum of these rows.
                readerSobrante = cnx.consulta("select cantidad,concat(ifnull(s.nombre,''),' (',concat(u.NOMBRE,' ',ifnull(u.APELLIDO,'')),') ',observacionfaltante) as DETALLE from faltante f " & _
                                              "inner join usuario u on (u.id_usuario=f.id_usuario and u.id_sucursal=f.ID_USUARIOSUCURSAL) " & _
                                              "inner join sucursal s on (s.id_sucursal=f.id_sucursalfaltante) where f.status=1 and date(f.fechafaltante)='" & fecha & "' and f.sobrante=0 and f.tipofaltante=1 ORDER BY s.id_sucursal;")
                ' When no shortage matches, neither the list nor the TOTAL FALTANTE row is shown.
                If readerSobrante.HasRows Then
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "( - ) DETALLES DE FALTANTES", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                    Do While readerSobrante.Read
                        ' Amounts in this section are formatted text, with DBNull shown as $0.00.
                        ' This matches the CorteDelDia rows and not the raw values of the detail
                        ' layout.
                        gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Format(IIf(readerSobrante.GetValue(0) Is DBNull.Value = True, 0, readerSobrante.GetValue(0)), "$##,##0.00"), readerSobrante.GetValue(1), Nothing, Nothing, Nothing, Nothing, Nothing)
                    Loop
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "TOTAL FALTANTE", Format(totalFaltante, "$##,##0.00"), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                    ' The subtraction sits inside this If, so it only happens when the detail
                    ' query returned at least one row.
                    totalEfectivo -= totalFaltante
                End If
                readerSobrante.Close()
                cnx.Desconectar()

                ' Only payments collected on fecha count here, and only for shortages dated on a
                ' different day. A payment made on the shortage's own date is left out. Results
                ' are grouped per shortage, so each row is the sum of that shortage's payments.
                reader = cnx.consulta("select sum(fdp.cantidad) as cantidad, concat('FALTANTE DEL DIA ',date(f.fechafaltante),' - ',s.nombre) as DETALLE from faltante f " & _
                                      " inner join faltantedetallepago fdp on (fdp.id_faltante=f.id_faltante and fdp.id_faltantesucursal=f.id_sucursalfaltante and date(fdp.fechacobro) <> date(f.fechafaltante)) " & _
                                      "inner join sucursal s on (f.id_sucursalfaltante = s.id_sucursal) where f.status=1 and fdp.status=1 and date(fdp.fechacobro)= '" & fecha & "' and f.sobrante=0 group by f.id_faltante;")
                If reader.HasRows = True Then
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "( + ) TOTAL FALTANTES COBRADOS", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

                    Do While reader.Read
                        ' Cash rises by each shortage's grouped payment sum. With three payments
                        ' of 100, 50 and 50 on fecha for one shortage, a single row of 200 is
                        ' added.
                        If reader.GetValue(0) Is DBNull.Value Then totalEfectivo += 0 Else totalEfectivo += reader.GetValue(0)
                        gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Format(IIf(reader.GetValue(0) Is DBNull.Value = True, 0, reader.GetValue(0)), "$##,##0.00"), reader.GetValue(1), Nothing, Nothing, Nothing, Nothing, Nothing)
                        ' faltantesAgregados only feeds the TOTAL FALTANTE row of this section.
                        ' Cash was already increased just above.
                        faltantesAgregados += reader.GetValue(0)
                    Loop
                    ' The TOTAL FALTANTE row here shows only the payments collected on fecha. It
                    ' is separate from the earlier TOTAL FALTANTE row, which shows CorteDelDia's
                    ' shortage total.
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "TOTAL FALTANTE", Format(faltantesAgregados, "$##,##0.00"), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                End If
                reader.Close()
                cnx.Desconectar()

                ' The third field, c.OBSERVACIONES, goes into column 17. totalGastosCorte is only
                ' for the TOTAL GASTOS row, while cash is reduced per row.
                reader = cnx.consulta("select ifnull(cd.importe,0) as importe,concat(g.gasto,' -',ge.empresa) as observacion, c.OBSERVACIONES AS detalle from compragastosucursal c inner join compragastosucursaldetalle cd on (c.id_compragastosucursal=cd.id_compragastosucursal and c.id_sucursal=cd.ID_COMPRAGASTOSUCURSALALTA) inner join gasto g on (g.id_gasto=cd.id_gasto) inner join gastoempresa ge on (ge.id_gastoempresa=cd.id_gastoempresa) where c.status=1 and cd.status=1 and date(c.fechaalta)='" & fecha & "';")
                If reader.HasRows = True Then
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "( - ) GASTOS DEL CORTE", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

                    Do While reader.Read
                        If reader.GetValue(0) Is DBNull.Value Then totalEfectivo -= 0 Else totalEfectivo -= reader.GetValue(0)
                        gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Format(IIf(reader.GetValue(0) Is DBNull.Value = True, 0, reader.GetValue(0)), "$##,##0.00"), reader.GetValue(1), reader.GetValue(2), Nothing, Nothing, Nothing, Nothing)
                        ' The importe is wrapped in ifnull, so it is never DBNull. It can be
                        ' summed without the check used for cash just above.
                        totalGastosCorte += reader.GetValue(0)
                    Loop
                    ' With expenses of 300 and 450, cash drops by 750 row by row, and this row
                    ' shows $750.00.
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "TOTAL GASTOS", Format(totalGastosCorte, "$##,##0.00"), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                End If
                reader.Close()
                cnx.Desconectar()

                ' The result is grouped per movement type, so each 'ENT' type yields its own sum.
                ' The Trim check below treats a blank result as no entries, which leaves
                ' entradaTesoreria at 0.
                compara = cnx.DevolverCAMPO(Me.Name, "SELECT sum(ifnull(tm.importe,0)) as importe FROM tesoreriatipomovimiento t inner join tesoreriacajamovimiento tm on (tm.id_tesoreriatipomovimiento = t.id_tesoreriatipomovimiento) where t.clave ='ENT' and tm.status=1 and t.status=1 /*and tm.id_tesoreriacaja='" & IDCaja & "' and tm.id_tesoreriacajasucursal='" & IDcajaSuc & "'*/ and date(tm.fechamovimiento)='" & fecha & "' group by t.id_tesoreriatipomovimiento;")

                If Trim(compara) <> "" Then
                    ' Option Strict is off here. The string is converted to Decimal implicitly, so
                    ' a non-numeric non-blank value would throw and end in the Catch.
                    entradaTesoreria = compara
                End If

                ' Only a positive sum is shown and added to cash. A zero or negative total leaves
                ' both the grid and totalEfectivo untouched.
                If entradaTesoreria > 0 Then
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "( + ) ENTRADAS DE EFECTIVO A CAJA", Format(entradaTesoreria, "$##,##0.00"), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                    totalEfectivo += entradaTesoreria
                End If
                ' Same rules as the entries query, for movement types keyed 'SAL'. The result is
                ' subtracted from cash.
                compara = cnx.DevolverCAMPO(Me.Name, "SELECT sum(ifnull(tm.importe,0)) as importe FROM tesoreriatipomovimiento t inner join tesoreriacajamovimiento tm on (tm.id_tesoreriatipomovimiento = t.id_tesoreriatipomovimiento) where t.clave ='SAL' and tm.status=1 and t.status=1 /*and tm.id_tesoreriacaja='" & IDCaja & "' and tm.id_tesoreriacajasucursal='" & IDcajaSuc & "'*/ and date(tm.fechamovimiento)='" & fecha & "' group by t.id_tesoreriatipomovimiento;")

                If Trim(compara) <> "" Then
                    ' Converted the same way as entradaTesoreria. A blank result keeps
                    ' salidaTesoreria at its starting 0.
                    salidaTesoreria = compara
                End If

                If salidaTesoreria > 0 Then
                    ' In this layout exits appear as one summed row rather than one row per
                    ' movement.
                    gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "( - ) SALIDAS DE EFECTIVO A CAJA", Format(salidaTesoreria, "$##,##0.00"), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                    totalEfectivo -= salidaTesoreria
                End If

                ' The payroll section is built only when chkNominaSucursal is checked, and only
                ' inside the summary layout.
                If chkNominaSucursal.Checked Then
                    ' This is a multi-statement script, and only the final SELECT returns rows, so
                    ' the reader sees payroll rows only. The @ names are MySQL user variables.
                    ' Connector/NET reads @name as a command parameter unless the connection
                    ' allows user variables, so this script depends on that connection setting.
                    readerNominaSucursal = cnx.consulta("DROP TEMPORARY TABLE IF EXISTS `TablaFechas`;" & vbCrLf & vbCrLf & _
                        "SET @fecha = '" & fecha & "';" & vbCrLf & _
                        "SET @anio = (SELECT YEAR(@fecha));" & vbCrLf & _
                        "SET @fechaDic = (SELECT CONCAT(@anio,'-12-01'));" & vbCrLf & vbCrLf & _
                        "CREATE TEMPORARY TABLE TablaFechas AS (" & vbCrLf & _
                        "SELECT CAST(fecha AS DATE) fecha FROM" & vbCrLf & _
                        "(SELECT ADDDATE(@fechaDic,t4*10000 + t3*1000 + t2*100 + t1*10 + t0) fecha FROM" & vbCrLf & _
                        "(SELECT 0 t0 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t0," & vbCrLf & _
                        "(SELECT 0 t1 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t1," & vbCrLf & _
                        "(SELECT 0 t2 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t2," & vbCrLf & _
                        "(SELECT 0 t3 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t3," & vbCrLf & _
                        "(SELECT 0 t4 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t4) v" & vbCrLf & _
                        "WHERE YEAR(CAST(fecha AS DATE)) = @anio);" & vbCrLf & vbCrLf & _
                        "SET @semanaMaxima = (SELECT MAX(WEEKOFYEAR(fecha)) FROM TablaFechas);" & vbCrLf & vbCrLf & _
                        "SET @semana = (SELECT CASE WHEN MONTH(@fecha) = 12 AND WEEKOFYEAR(@fecha) = 1 THEN @semanaMaxima" & vbCrLf & _
                        vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHEN MONTH(@fecha) = 1 AND (WEEKOFYEAR(@fecha) = 52 OR WEEKOFYEAR(@fecha) = 53) THEN 1" & vbCrLf & _
                        vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "ELSE  WEEKOFYEAR(@fecha) END semana);" & vbCrLf & vbCrLf & _
                        "SELECT IFNULL(n.importe,0) - IFNULL(n.faltante,0) - IFNULL(n.inventario,0)" & vbTab & "+ IFNULL(n.bono,0) TOTAL," & vbCrLf & _
                        vbTab & vbTab & "IFNULL(s.nombre,'LANDETIX') SUCURSAL" & vbCrLf & _
                        "FROM nominaporsucursal n" & vbCrLf & _
                        "LEFT JOIN sucursal s ON s.id_sucursal = n.id_sucursal" & vbCrLf & _
                        "WHERE anio = @anio AND semana = @semana;" & vbCrLf & vbCrLf & _
                        "DROP TEMPORARY TABLE IF EXISTS `TablaFechas`;")
                    ' Without payroll rows for that year and week, no header, total or cash
                    ' subtraction is produced.
                    If readerNominaSucursal.HasRows Then
                        gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                        gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "( - ) DETALLES DE NOMINA POR SUCURSAL", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                        Do While readerNominaSucursal.Read
                            ' TOTAL is built only from IFNULL terms, so it is never NULL. That is
                            ' why this sum has no DBNull check, unlike the displayed value below.
                            totalNomaPorSucursal += readerNominaSucursal.GetValue(0)
                            gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Format(IIf(readerNominaSucursal.GetValue(0) Is DBNull.Value = True, 0, readerNominaSucursal.GetValue(0)), "$##,##0.00"), readerNominaSucursal.GetValue(1), Nothing, Nothing, Nothing, Nothing, Nothing)
                        Loop
                        gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "TOTAL NOMINA POR SUCURSAL", Format(totalNomaPorSucursal, "$##,##0.00"), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                        ' The payroll total is subtracted from cash only when the payroll query
                        ' returned rows.
                        totalEfectivo -= totalNomaPorSucursal
                    End If
                    ' The reader is closed and the connection released whether or not payroll rows
                    ' were found. This keeps the reader and Desconectar pairing for later queries.
                    readerNominaSucursal.Close()
                    cnx.Desconectar()
                End If
            End If

            ' Spacer row that separates the last section from TOTAL EFECTIVO in both layouts.
            gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            ' totalEfectivo has now collected the TOTAL sum plus every section's additions and
            ' subtractions. This final row is always the last row of the grid, which the styling
            ' loop below relies on.
            gridCorte.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "TOTAL EFECTIVO", Format(totalEfectivo, "$##,##0.00"), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            ' Column styling starts at index 2, and row highlighting starts at the first row.
            Dim celda As Integer = 2
            Dim fila As Integer = 0
            With gridCorte
                ' RowCount is never zero at this point, because TOTALES and TOTAL EFECTIVO were
                ' always added. The check only guards the styling block.
                If .RowCount > 0 Then
                    ' Columns 0 and 1, NUM and SUCURSAL, keep their own width. The loop stops
                    ' before the last column, OBSERVACIONESGASTOS.
                    While celda < .Columns.Count - 1
                        ' These two columns size to their content because they carry long
                        ' description text, while the numeric columns get fixed widths.
                        If gridCorte.Columns(celda).Name = "AntiRolloEFETC" Or gridCorte.Columns(celda).Name = "DETALLES" Then
                            gridCorte.Columns(celda).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                        ElseIf gridCorte.Columns(celda).Name = "TOTAL" Then
                            ' TOTAL gets 90 pixels, wider than the 70 of the other figure columns,
                            ' since it holds the largest amounts.
                            gridCorte.Columns(celda).Width = 90
                        Else
                            gridCorte.Columns(celda).Width = 70
                        End If
                        ' In the summary layout, column 16 holds the description texts, so it
                        ' keeps its default alignment.
                        If celda <> 16 Then
                            .Columns(celda).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                        celda += 1
                    End While

                    ' The last row, TOTAL EFECTIVO, is not checked. A row gets a green TOTAL and
                    ' bold text only when OBSERVACIONESGASTOS holds non-blank text.
                    While fila < .Rows.Count - 1
                        ' The Nothing check comes first because calling ToString on an empty cell
                        ' would throw.
                        If .Rows(fila).Cells("OBSERVACIONESGASTOS").Value IsNot Nothing Then
                            If .Rows(fila).Cells("OBSERVACIONESGASTOS").Value.ToString.Trim <> "" Then
                                .Rows(fila).Cells("TOTAL").Style.ForeColor = Color.Green
                                ' The bold font is applied to the whole row through its
                                ' DefaultCellStyle, while the green color applies only to the
                                ' TOTAL cell.
                                .Rows(fila).DefaultCellStyle.Font = New Drawing.Font(gridCorte.Font, FontStyle.Bold)
                            End If
                        End If
                        fila += 1
                    End While

                    ' Every row gets a light blue background, and alternating rows get pale
                    ' yellow.
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With

            ' Removing the splash is the last step of the normal path, after all rows and styles
            ' are in place.
            funciones.quitarSplashEspera()
        Catch ex As Exception
            ' Errors are logged and not raised again. The grid keeps whatever rows were added
            ' before the failure.
            funciones.quitarSplashEspera()
            ' Desconectar runs here too, so a query that failed mid-section does not leave the
            ' helper's connection open for the next search.
            cnx.Desconectar()
            ' The logged method name includes the escaped date, so the log shows which day's cut
            ' failed.
            cnx.Log(ex.Message, Me.Name, "corteDiario(" & fecha & ")")
        End Try
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Export only runs when the grid has rows.
        If gridCorte.RowCount > 0 Then
            ' The export reads the grid as shown, including spacer rows, section headers and the
            ' formatted text cells. The progress bar and percentage label are passed so the export
            ' can report progress.
            funciones.GuardarExcel(ProgressBarAreas, gridCorte, lblPorcentaje, "", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Runs once when the form first appears. It starts with an empty grid and limits the date
    ''' picker before any search can run.
    ''' </summary>
    Private Sub FormCorteDiario_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        gridCorte.Rows.Clear()
        ' Only days before fechaHora can be chosen.
        fecha.MaxDate = fechaHora.AddDays(-1)
        ' Same query as in corteDiario, so the label is filled before the first search.
        lblCantidadRollos.Text = cnx.DevolverCAMPO(Me.Text, "SELECT valor FROM variablessistemaglobales WHERE configuracion = 'ROLLOS PARA VENTA';")
    End Sub

    Private Sub TSFaltante_Click(sender As Object, e As EventArgs) Handles TSFaltante.Click
        ' The faltantes dialog opens only when tienePermisoForm allows FormFaltantes. Otherwise a
        ' message is shown and nothing else happens.
        If ventas.tienePermisoForm("FormFaltantes") Then
            FormFaltantes.ShowDialog()
        Else
            MsgBox("No tiene permiso para acceder a los faltantes.", MsgBoxStyle.Information, "Puro Pollo")
        End If
    End Sub

    ''' <summary>
    ''' Picking a new day clears the previous day's rows, so they are not exported under another
    ''' date.
    ''' </summary>
    Private Sub fecha_CloseUp(sender As Object, e As EventArgs) Handles fecha.CloseUp
        gridCorte.Rows.Clear()
    End Sub

    Private Sub TSSobrantes_Click(sender As Object, e As EventArgs) Handles TSSobrantes.Click
        ' Same permission pattern as TSFaltante_Click, checked against FormSobrantes.
        If ventas.tienePermisoForm("FormSobrantes") Then
            FormSobrantes.ShowDialog()
        Else
            MsgBox("No tiene permiso para acceder a los sobrantes.", MsgBoxStyle.Information, "Puro Pollo")
        End If
    End Sub

    Private Sub TSCobrarFaltantes_Click(sender As Object, e As EventArgs) Handles TSCobrarFaltantes.Click
        Dim fechaQuery As String

        ' After the payment dialog closes, the cut is rebuilt for the same day so newly collected
        ' shortages appear.
        If ventas.tienePermisoForm("FormAbonoFaltantes") Then
            ' ShowDialog blocks until the payment dialog closes, so the rebuild below always runs
            ' after any payments are saved.
            FormAbonoFaltantes.ShowDialog()
            fechaQuery = ""
            fechaQuery = funciones.ConvertirFechaaMysql(fecha.Value)
            ' As in btnBuscar_Click, a blank converted date skips the rebuild and leaves the grid
            ' unchanged.
            If Trim(fechaQuery).Length > 0 Then
                corteDiario(fechaQuery)
                gridCorte.Focus()
            End If
        Else
            MsgBox("No tiene permiso para acceder al formulario.", MsgBoxStyle.Information, "Puro Pollo")
        End If
    End Sub

    ''' <summary>
    ''' Hides the observations panel opened by gridCorte_CellDoubleClick. Its text stays until the
    ''' next double-click replaces it.
    ''' </summary>
    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        PanelDetalles.Visible = False
    End Sub

    Private Sub gridCorte_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridCorte.CellDoubleClick
        ' A RowIndex of -1 means the column header was double-clicked, which never opens the
        ' panel.
        If e.RowIndex > -1 Then
            Dim posicion As Point
            Dim altoFila As Integer = gridCorte.Rows(e.RowIndex).Height
            ' The panel is placed from the clicked cell's display rectangle, so it opens at the
            ' cell the user double-clicked.
            Dim obtenerCelda = gridCorte.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
            With Me.gridCorte.Rows(e.RowIndex)
                ' The details panel only opens for rows whose OBSERVACIONESGASTOS holds non-blank
                ' text.
                If .Cells("OBSERVACIONESGASTOS").Value IsNot Nothing Then
                    If .Cells("OBSERVACIONESGASTOS").Value.ToString.Trim <> "" Then
                        posicion = Me.PointToScreen(New Point(obtenerCelda.X, obtenerCelda.Y))
                        ' The title joins a fixed label with the row's GASTOS cell. An empty
                        ' GASTOS cell leaves only the label.
                        lblTitulo.Text = "OBSERVACIONES DEL GASTO: " & .Cells("GASTOS").Value
                        ' The observations text is trimmed, the same way the blank check above
                        ' trims it, before it fills the panel.
                        txtObservaciones.Text = .Cells("OBSERVACIONESGASTOS").Value.ToString.Trim
                        PanelDetalles.Location = posicion
                        PanelDetalles.Visible = True
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens the payroll dialog, then rebuilds the cut for the selected day with the same
    ''' conversion and blank-date check as btnBuscar_Click.
    ''' </summary>
    Private Sub TSNominaSucursal_Click(sender As Object, e As EventArgs) Handles TSNominaSucursal.Click
        Dim fechaQuery As String = ""

        Try
            ' The cut is rebuilt after the payroll dialog so edited payroll shows when
            ' chkNominaSucursal is checked.
            FormNominaSucursal.ShowDialog()
            ' The date is read after the dialog closes, so a change made to the picker before
            ' opening the dialog is the one used.
            fechaQuery = funciones.ConvertirFechaaMysql(fecha.Value)
            If Trim(fechaQuery).Length > 0 Then
                corteDiario(fechaQuery)
                gridCorte.Focus()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        End Try
    End Sub
End Class
