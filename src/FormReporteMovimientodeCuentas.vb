' Reports treasury account movements over the date range picked in DateInicio and DateFin, either
' as a detailed list for one account with a running balance or as a consolidated table of opening
' balance, entries, exits and closing balance per account. btnBuscar picks the path from
' CheckConcentrado. The detailed path reads movements straight into DataGridMovimientos, appends a
' SALDO FINAL row and then colours the balance rows in PintarGrid. The consolidated path resets
' the two form-level DataTables, fills CuentaTable with accounts, runs one totals query per
' account into SaldosTable and copies that table into DataGridConcentrado. Every query goes
' through cnx, and each reader is closed and cnx.Desconectar called before the next query starts.
Imports MySql.Data.MySqlClient
Public Class FormReporteMovimientodeCuentas
    ''' <summary>
    ''' Shared helper for every query, combo fill and error log in this form; callers close the
    ''' reader they get from consulta before calling Desconectar.
    ''' </summary>
    Dim cnx As New ClassConexion()
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Account list for the consolidated report, rebuilt on each run by CrearCuentasTable;
    ''' SaldosTable is a separate table despite sharing the same table name.
    ''' </summary>
    Dim CuentaTable As New DataTable("cuenta")
    Dim SaldosTable As New DataTable("cuenta")

    Private Sub FormReporteMovimientodeCuentas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Runs after the form is first displayed: it clears both grids, sets alternating row colours,
    ''' and loads the combo with active accounts whose principal is not 2, showing descripcion and
    ''' using id_tesoreriacuenta as the value.
    ''' </summary>
    Private Sub FormReporteMovimientodeCuentas_Shown(ByVal sender As System.Object, e As EventArgs) Handles MyBase.Shown
        DataGridConcentrado.Rows.Clear()
        DataGridMovimientos.Rows.Clear()
        With DataGridConcentrado
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With
        With DataGridMovimientos
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With


        cnx.LlenarCombo("select * from tesoreriacuenta where status = 1 and principal <> 2;", ComboCuenta, "descripcion", "id_tesoreriacuenta")
    End Sub

    ''' <summary>
    ''' Adds the three columns only on the first call and just empties the rows after that, so
    ''' repeated report runs reuse one schema. Errors are logged through cnx and not rethrown.
    ''' </summary>
    Sub CrearCuentasTable()
        Try
            If (Not CuentaTable.Columns.Contains("ID_TESORERIACUENTA")) Then
                With CuentaTable
                    .Columns.Add("ID_TESORERIACUENTA", Type.GetType("System.String"))
                    .Columns.Add("CUENTA", Type.GetType("System.String"))
                    .Columns.Add("PRINCIPAL", Type.GetType("System.String"))
                End With
            Else
                CuentaTable.Rows.Clear()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "CrearCuentasTable")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearCuentasTable")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as CrearCuentasTable. The column order (id, bank, account, then four decimal
    ''' amounts) must match the order in which MostrarReporteConcentrado adds values to each row.
    ''' </summary>
    Sub CrearSaldosTable()
        Try
            If (Not SaldosTable.Columns.Contains("ID_TESORERIACUENTA")) Then
                With SaldosTable
                    .Columns.Add("ID_TESORERIACUENTA", Type.GetType("System.String"))
                    .Columns.Add("BANCO", Type.GetType("System.String"))
                    .Columns.Add("CUENTA", Type.GetType("System.String"))
                    .Columns.Add("SALDOINICIAL", Type.GetType("System.Decimal"))
                    .Columns.Add("ENTRADA", Type.GetType("System.Decimal"))
                    .Columns.Add("SALIDA", Type.GetType("System.Decimal"))
                    .Columns.Add("SALDOFINAL", Type.GetType("System.Decimal"))
                End With
            Else
                SaldosTable.Rows.Clear()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "CrearSaldosTable")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearSaldosTable")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the detail grid, the account filter and both DataTables. Unchecking CheckCuenta also
    ''' raises its CheckedChanged handler, which clears the combo a second time.
    ''' </summary>
    Private Sub limpiar()
        DataGridMovimientos.Rows.Clear()
        CheckCuenta.Checked = False
        ComboCuenta.DataSource = Nothing

        CrearSaldosTable()
        CrearCuentasTable()
    End Sub

    ''' <summary>
    ''' With the box unchecked the combo has no data source, so SelectedValue is Nothing.
    ''' MostrarReporte then stops early, and the consolidated report drops its per-account filter.
    ''' </summary>
    Private Sub CheckCuenta_CheckedChanged(sender As Object, e As EventArgs) Handles CheckCuenta.CheckedChanged
        If CheckCuenta.Checked <> True Then
            ComboCuenta.DataSource = Nothing
        Else
            cnx.LlenarCombo("select * from tesoreriacuenta where status = 1 and principal <> 2;", ComboCuenta, "descripcion", "id_tesoreriacuenta")
        End If
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the grid for the chosen report stays visible, and TSExcel_Click uses the same checkbox
    ''' to decide which grid to export.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        If CheckConcentrado.Checked <> True Then
            DataGridMovimientos.Visible = True
            DataGridConcentrado.Visible = False
            MostrarReporte()
        Else
            DataGridConcentrado.Visible = True
            DataGridMovimientos.Visible = False
            MostrarReporteConcentrado()
        End If

    End Sub

    Private Sub MostrarReporte()
        Dim filtro, filtroEntrada, filtroSalida As String
        filtro = ""


        filtroEntrada = ""
        filtroSalida = ""


        Dim filtroSaldoInicial, corteSaldoInicial As String
        filtroSaldoInicial = ""
        corteSaldoInicial = ""
        Dim esCorte As Boolean
        esCorte = False


        Dim fecha, fechaUltimoCorte, fechaCorte As String
        fecha = ""
        fechaUltimoCorte = ""
        fechaCorte = ""

        Dim filtroEnCorteFiltroInicio As String
        Dim filtroEnCorteFiltroFin As String
        filtroEnCorteFiltroInicio = ""
        filtroEnCorteFiltroFin = ""


        Dim reader As MySqlDataReader

        Dim saldoTemp2 As Decimal
        saldoTemp2 = 0
        ' Dates come from the pickers' string form, converted by funciones for MySQL; both bounds
        ' are compared inclusively against date(fechaalta).
        fecha = funciones.ConvertirFechaaMysql(CStr(DateInicio.Value))
        fechaUltimoCorte = funciones.ConvertirFechaaMysql(CStr(DateFin.Value))

        DataGridMovimientos.Rows.Clear()

        ' Unchecked limits the list to movements with no id_corte. Checked adds no condition, so
        ' movements already in a cut are included.
        If chkCorte.Checked = False Then
            filtroSaldoInicial = " and id_corte is null "
        Else
            filtroSaldoInicial = ""
        End If

        ' The grid was already cleared, so with no account selected the report stays empty and no
        ' query runs.
        If ComboCuenta.SelectedValue Is Nothing Then
            Exit Sub
        End If

        filtro = " and (tc.id_tesoreriacuentamovimiento = " & ComboCuenta.SelectedValue & " or tc.id_tesoreriacuentadeposito = " & ComboCuenta.SelectedValue & ")"

        filtroEntrada = " and tc.id_tesoreriacuentamovimiento = " & ComboCuenta.SelectedValue & " and @cargo =0 "
        filtroSalida = " if(tc.id_tesoreriacuentadeposito = " & ComboCuenta.SelectedValue & " ,truncate(tc.importe,2), 0)) "

        If (fechaCorte.Length > 0) Then 'si existe un ultimo corte
            corteSaldoInicial = " and date(fechaalta) > '" + funciones.ConvertirFechaaMysql(fechaCorte) + "'  "
            filtroEnCorteFiltroInicio = " and date(fechaalta) = '" + funciones.ConvertirFechaaMysql(fechaCorte) + "' "
        Else
            corteSaldoInicial = ""
            filtroEnCorteFiltroInicio = " and date(Fechaalta)<='" + fecha + "' "
        End If

        'CUANDO SE REALIZA UN CORTE TOCA MATAR LO MOVIMIENTOS DEL SALDO FINAL
        'LA QUERY ES LA SIGUIENTE 
        reader = cnx.consulta("select tc.fechaalta, " _
                              & "ifnull(tb.banco, 'TESORERIA') as banco, " _
                              & "tct.descripcion, ifnull(tct2.descripcion, tc.observacion) as deposito, " _
                              & "@cargo:=if(tm.id_tesoreriatipomovimiento = 2 or tm.id_tesoreriatipomovimiento = 3, " _
                              & "truncate(tc.importe, 2),0) as Entrada, " _
                              & "if(tm.id_tesoreriatipomovimiento = 1 and tc.id_tesoreriacuentamovimiento = " & ComboCuenta.SelectedValue & " " _
                              & "and @cargo = 0, TRUNCATE(tc.importe, 2), 0) as Salida, tc.observacion " _
                              & "from tesoreriamovimientocuenta tc " _
                              & "inner Join tesoreriatipomovimiento tm ON (tm.id_tesoreriatipomovimiento = tc.ID_TESORERIATIPOMOVIMIENTO) " _
                              & "inner Join tesoreriacuenta tct ON (tct.id_tesoreriacuenta = tc.id_tesoreriacuentamovimiento) " _
                              & "Left Join tesoreriabanco tb ON (tb.id_tesoreriabanco = tct.id_tesoreriabanco) " _
                              & "Left Join tesoreriacuenta tct2 ON (tc.id_tesoreriacuentadeposito = tct2.id_tesoreriacuenta) " _
                              & "where tc.status = 1 And tct.principal <> 2 and (tc.id_tesoreriacuentamovimiento = " & ComboCuenta.SelectedValue & ") " _
                              & "and date(tc.fechaalta) >= '" & fecha & "' and date(tc.fechaalta) <= '" & fechaUltimoCorte & "' " & filtroSaldoInicial & "ORDER BY tc.id_tesoreriamovimientocuenta;")
        ' The query keeps movements whose source account is the selected one. For each row it sets
        ' the MySQL user variable @cargo to the truncated amount for movement types 2 and 3,
        ' otherwise 0. Salida gets the amount only for type 1 when @cargo is 0. Rows are ordered
        ' by movement id so the balance builds up in insertion order. The reader's columns are:
        ' date, bank (TESORERIA when there is none), account, deposit account or observation,
        ' Entrada, Salida, observacion.
        Dim importeSaldo As Decimal
        importeSaldo = 0
        ' A row whose observacion is SALDO INICIAL restarts the balance from its Entrada; every
        ' other row, including one with a null observacion, adds Entrada minus Salida. Example:
        ' SALDO INICIAL 1,000 gives 1,000; an entry of 250 gives 1,250; an exit of 400 gives 850.
        If reader.HasRows Then
            While reader.Read()
                If (reader.GetValue(6) IsNot DBNull.Value) Then
                    If (reader.GetValue(6) = "SALDO INICIAL") Then

                        importeSaldo = reader.GetValue(4) 'CUANDO EL SALDO ES 0

                    Else
                        importeSaldo = importeSaldo + reader.GetValue(4) - reader.GetValue(5) 'CUANDO EL SALDO ES DIFERENTE DE 0
                    End If
                Else
                    importeSaldo = importeSaldo + reader.GetValue(4) - reader.GetValue(5)
                End If


                ' Grid column 6 holds the running balance and column 7 the observation that
                ' PintarGrid and the total loop read back.
                DataGridMovimientos.Rows.Add(reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3), reader.GetValue(4), reader.GetValue(5), importeSaldo, reader.GetValue(6))



            End While

        End If
        ' The reader must be closed before Desconectar so the connection can be reused for the
        ' next query.
        reader.Close()
        cnx.Desconectar()

        Dim i As Integer
        For i = 0 To DataGridMovimientos.Rows.Count - 1
            ' Like the running SALDO column, this total restarts at a SALDO INICIAL row from its
            ' entry amount, so it ends on the last running balance. Example: entry 300, then
            ' SALDO INICIAL 1,000, then charge 100 gives 900.
            If Equals(DataGridMovimientos.Rows(i).Cells(7).Value, "SALDO INICIAL") Then
                saldoTemp2 = DataGridMovimientos.Rows(i).Cells(4).Value()
            Else
                saldoTemp2 = saldoTemp2 + DataGridMovimientos.Rows(i).Cells(4).Value()
                saldoTemp2 = saldoTemp2 - DataGridMovimientos.Rows(i).Cells(5).Value()
            End If
        Next

        ' The total row leaves the other cells blank and puts SALDO FINAL in the observation
        ' column, so PintarGrid colours it like the opening-balance rows.
        DataGridMovimientos.Rows.Add("", "", "", "", "", "", saldoTemp2, "SALDO FINAL")

        PintarGrid()
    End Sub

    ''' <summary>
    ''' Errors anywhere in this method are logged under the name MostrarSaldos, and the grid keeps
    ''' whatever rows were added before the failure.
    ''' </summary>
    Private Sub MostrarReporteConcentrado()
        Dim filtro As String = ""
        Dim FECHA_INICIO, FECHA_FIN As String

        Try

            CrearCuentasTable()
            CrearSaldosTable()
            DataGridConcentrado.Rows.Clear()
            ' When checked, only the selected account is summarised; otherwise every active
            ' account is included, ordered by principal descending.
            If CheckCuenta.Checked Then
                filtro = " and tc.id_tesoreriacuenta = " & ComboCuenta.SelectedValue & " "
            Else
                filtro = ""
            End If
            ' The third value stored in CuentaTable is the bank name (or a fixed label when the
            ' account has no bank), even though that column is named PRINCIPAL. This query does
            ' not exclude principal 2, but the per-account totals query does, so such accounts add
            ' no row to SaldosTable.
            Dim rd = cnx.consulta(" select id_tesoreriacuenta, descripcion, ifnull(banco,'Empresa Demo') from tesoreriacuenta tc " _
                                  & " left join tesoreriabanco tb on (tc.id_tesoreriabanco = tb.id_tesoreriabanco)  where tc.status=1 " & filtro _
                                  & "  order by tc.principal desc; ")
            If rd.HasRows Then
                While rd.Read
                    CuentaTable.Rows.Add(rd.GetValue(0), rd.GetValue(1), rd.GetValue(2))
                End While
            End If
            rd.Close()
            cnx.Desconectar()

            FECHA_INICIO = funciones.ConvertirFechaaMysql(CStr(DateInicio.Value))
            FECHA_FIN = funciones.ConvertirFechaaMysql(CStr(DateFin.Value))

            Dim FECHA_INICIO_ini, FECHA_FIN_ini As String
            Dim filtroCorte As String
            Dim filtroCorteInicial, filtroCorteFinal As String

            Dim filtroSaldoInicial, filtroSaldoFinal As String

            For Each i In CuentaTable.Rows

                ' Fetches the date of the account's newest active tesoreriasaldo record on or
                ' before the start date. FECHA_FIN_ini does the same for the end date.
                FECHA_INICIO_ini = cnx.DevolverCAMPO(Me.Name, " select date(fechaalta) from tesoreriasaldo ts where ts.id_tesoreriacuenta =  " & i(0) & " and status=1 " _
                                                       & " and id_tesoreriasaldo=(select MAX(id_tesoreriasaldo)  from tesoreriasaldo where " _
                                                       & " id_tesoreriacuenta = " & i(0) & " and status=1 and date(Fechaalta)<='" & FECHA_INICIO & "') ")

                FECHA_FIN_ini = cnx.DevolverCAMPO(Me.Name, " select date(fechaalta) from tesoreriasaldo ts where ts.id_tesoreriacuenta =  " & i(0) & " and status=1 " _
                           & " and id_tesoreriasaldo=(select MAX(id_tesoreriasaldo)  from tesoreriasaldo where " _
                           & " id_tesoreriacuenta = " & i(0) & " and status=1 and date(Fechaalta)<='" & FECHA_FIN & "') ")

                If chkCorte.Checked Then
                    filtroCorte = " "
                Else
                    filtroCorte = " and id_corte is null"
                End If


                If (FECHA_INICIO_ini.Length > 0) Then 'si existe un ultimo corte
                    filtroCorteInicial = " and date(fechaalta) > '" + funciones.ConvertirFechaaMysql(FECHA_INICIO_ini) + "'  "
                    filtroCorteFinal = " and date(fechaalta) = '" + funciones.ConvertirFechaaMysql(FECHA_INICIO_ini) + "' "
                Else
                    filtroCorteInicial = ""
                    filtroCorteFinal = " and date(Fechaalta)<='" + FECHA_INICIO + "' "
                End If

                If (FECHA_FIN_ini.Length > 0) Then 'si existe un ultimo corte
                    filtroSaldoInicial = " and date(fechaalta) > '" + funciones.ConvertirFechaaMysql(FECHA_FIN_ini) + "'  "
                    filtroSaldoFinal = " and date(fechaalta) = '" + funciones.ConvertirFechaaMysql(FECHA_FIN_ini) + "' "
                Else
                    filtroSaldoInicial = ""
                    filtroSaldoFinal = " and date(Fechaalta)<='" + FECHA_FIN + "' "
                End If

                'CUANDO SE REALIZA UN CORTE TOCA MATAR LO MOVIMIENTOS DEL SALDO FINAL
                'LA QUERY ES LA SIGUIENTE 
                rd = cnx.consulta(" select ifnull((select importe from tesoreriamovimientocuenta tmc " _
                                  & "where tmc.id_tesoreriacuentamovimiento = tc.id_tesoreriacuenta  and status = 1 " _
                                  & "and tmc.id_tesoreriatipomovimiento = 3 and inicial = 1), 0) as saldoInicial,  " _
                                  & "ifnull((select sum(importe) from tesoreriamovimientocuenta tmc where tmc.id_tesoreriacuentamovimiento = tc.id_tesoreriacuenta " _
                                  & " and status = 1 and date(Fechaalta) >= '" & FECHA_INICIO & "' and date(fechaalta) <= '" & FECHA_FIN _
                                  & "' and tmc.id_tesoreriatipomovimiento = 2), " _
                                  & " 0) as entrada, " _
                                  & " ifnull((select sum(importe) from tesoreriamovimientocuenta tmc where tmc.id_tesoreriacuentamovimiento = tc.id_tesoreriacuenta " _
                                  & " and status = 1 and date(Fechaalta) >= '" & FECHA_INICIO & "' and date(fechaalta) <= '" & FECHA_FIN _
                                  & "' AND id_tesoreriatipomovimiento = 1), " _
                                  & " 0) as salida, " _
                                  & " truncate(ifnull((select importe from tesoreriamovimientocuenta tmc where tmc.id_tesoreriacuentamovimiento = tc.id_tesoreriacuenta " _
                                  & " and status = 1 and tmc.id_tesoreriatipomovimiento = 3 and inicial = 1), 0) + " _
                                  & " ifnull((select sum(importe) from tesoreriamovimientocuenta tmc where tmc.id_tesoreriacuentamovimiento = tc.id_tesoreriacuenta " _
                                  & " and status = 1 and date(Fechaalta) >= '" & FECHA_INICIO & "' and date(fechaalta) <= '" & FECHA_FIN _
                                  & "' and tmc.id_tesoreriatipomovimiento = 2), 0) - " _
                                  & " ifnull((select sum(importe) from tesoreriamovimientocuenta tmc where tmc.id_tesoreriacuentamovimiento = tc.id_tesoreriacuenta " _
                                  & " and status = 1 and date(Fechaalta) >= '" & FECHA_INICIO & "' and date(fechaalta) <= '" & FECHA_FIN & "' AND id_tesoreriatipomovimiento = 1),0),2) as saldoFinal " _
                                  & " from tesoreriacuenta tc where status = 1 and principal <> 2 and id_tesoreriacuenta = " & i(0) & " " _
                                  & " order by principal desc;")

                ' The totals query returns one row for the account. saldoInicial is the amount of
                ' its type-3 movement flagged inicial = 1, or 0 if there is none, and it is not
                ' limited by date. Entrada sums type-2 amounts and salida sums type-1 amounts
                ' within the range. saldoFinal is saldoInicial + entrada - salida, truncated to 2
                ' decimals. Example: 5,000 + 1,200 - 700 gives 5,500.
                If rd.HasRows() Then
                    rd.Read()
                    ' CuentaTable's third value (the bank) goes to BANCO and the description goes
                    ' to CUENTA, matching SaldosTable's column order.
                    SaldosTable.Rows.Add(i(0), i(2), i(1), rd.GetValue(0), rd.GetValue(1), rd.GetValue(2), rd.GetValue(3))
                End If
                rd.Close()
                cnx.Desconectar()
            Next

            ' Every row gets the same period label built from the pickers' text; the id in r(0) is
            ' not shown in the grid.
            For Each r In SaldosTable.Rows

                DataGridConcentrado.Rows.Add(CStr(DateInicio.Value) & " a " & CStr(DateFin.Value), r(1), r(2), r(3), r(4), r(5), r(6))
            Next
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarSaldos")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarSaldos")
        End Try

    End Sub

    ''' <summary>
    ''' Exports whichever grid the current CheckConcentrado state selects, which is the one last
    ''' shown only if the box has not been toggled since.
    ''' </summary>
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If CheckConcentrado.Checked Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridConcentrado, lblPorcentaje, "", True, True)
        Else
            funciones.GuardarExcel(ProgressBarAreas, DataGridMovimientos, lblPorcentaje, "", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the cell by column name, trims the text, and gives both the SALDO INICIAL and SALDO
    ''' FINAL rows a salmon background. Other rows keep the alternating colours set in the Shown
    ''' handler.
    ''' </summary>
    Private Sub PintarGrid()
        For Each DRFilas As DataGridViewRow In DataGridMovimientos.Rows
            With DRFilas
                If (Not (.Cells("OBSERVACION").Value Is DBNull.Value)) Then

                    If (Trim(.Cells("OBSERVACION").Value) = "SALDO INICIAL") Then
                        .DefaultCellStyle.BackColor = Color.DarkSalmon
                    ElseIf (Trim(.Cells("OBSERVACION").Value) = "SALDO FINAL") Then
                        .DefaultCellStyle.BackColor = Color.DarkSalmon
                    End If
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Switching to the consolidated view empties the combo, and forces chkCorte off and disabled
    ''' because the consolidated totals query ignores id_corte. Switching back re-enables chkCorte
    ''' and reloads the combo with the same account query used at startup.
    ''' </summary>
    Private Sub CheckConcentrado_CheckedChanged(sender As Object, e As EventArgs) Handles CheckConcentrado.CheckedChanged
        If (CheckConcentrado.Checked) Then
            ComboCuenta.DataSource = Nothing
            chkCorte.Checked = False
            chkCorte.Enabled = False
        Else
            chkCorte.Enabled = True
            cnx.LlenarCombo("select * from tesoreriacuenta where status = 1 and principal <> 2;", ComboCuenta, "descripcion", "id_tesoreriacuenta")
        End If
    End Sub

End Class
