''' <summary>
''' Shows the current balance of each active treasury account in DataGridSaldos and lets the user
''' record those balances as a close ("corte") for a chosen date. MostrarSaldos fills CuentaTable
''' with accounts, computes each balance from movements not yet tied to a close, stages the results
''' in SaldosTable and copies them into the grid. Corte writes the grid's balances back inside a
''' database transaction and stamps open movements with the new close id, which removes them from
''' later balance sums. The SALDO INICIAL movement that a close inserts is what the next
''' MostrarSaldos run reads as that account's starting amount. Toggling the date checkbox or typing
''' in the date picker empties the grid, and Corte refuses to run on an empty grid.
''' </summary>
Public Class FormSaldosCuentas
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    ''' <summary>
    ''' Holds id, description and bank name for each account. The third column is named PRINCIPAL
    ''' but MostrarSaldos fills it with the bank name.
    ''' </summary>
    Private CuentaTable As New System.Data.DataTable("cuenta")
    ''' <summary>
    ''' Staging table between the balance queries and the grid, in the order id, bank, account,
    ''' computed balance, close date.
    ''' </summary>
    Private SaldosTable As New System.Data.DataTable("cuenta")

    Private Sub FormSaldosCuentas_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Clears any leftover data. The red back colour that PintarGrid sets on a row overrides both
    ''' of these row colours.
    ''' </summary>
    Private Sub FormSaldosCuentas_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        limpiar()

        With DataGridSaldos
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With
    End Sub

    ''' <summary>
    ''' The schema is added only on the first call, detected by the id column. Every later call
    ''' keeps the columns and only drops the rows, so calling it repeatedly is how the table is
    ''' reset.
    ''' </summary>
    Public Sub CrearCuentasTable()
        Try
            If Not CuentaTable.Columns.Contains("ID_TESORERIACUENTA") Then
                With CuentaTable
                    .Columns.Add("ID_TESORERIACUENTA", Type.GetType("System.String"))
                    .Columns.Add("CUENTA", Type.GetType("System.String"))
                    .Columns.Add("PRINCIPAL", Type.GetType("System.String"))
                End With
            Else
                CuentaTable.Rows.Clear()
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "CrearCuentasTable")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearCuentasTable")
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as CrearCuentasTable. SALDO is Decimal so the computed balance can be
    ''' stored directly.
    ''' </summary>
    Public Sub CrearSaldosTable()
        Try
            If Not SaldosTable.Columns.Contains("ID_TESORERIACUENTA") Then
                With SaldosTable
                    .Columns.Add("ID_TESORERIACUENTA", Type.GetType("System.String"))
                    .Columns.Add("BANCO", Type.GetType("System.String"))
                    .Columns.Add("CUENTA", Type.GetType("System.String"))
                    .Columns.Add("SALDO", Type.GetType("System.Decimal"))
                    .Columns.Add("CORTECUENTA", Type.GetType("System.String"))
                End With
            Else
                SaldosTable.Rows.Clear()
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "CrearSaldosTable")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearSaldosTable")
        End Try
    End Sub

    ''' <summary>
    ''' Resets both staging tables and the visible grid together. This keeps a new search from
    ''' appending to the rows of an earlier one.
    ''' </summary>
    Private Sub limpiar()
        CrearCuentasTable()
        CrearSaldosTable()

        DataGridSaldos.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Marks rows with a negative balance. The SALDO cell is read through late binding, so it
    ''' compares whatever value the grid holds.
    ''' </summary>
    Private Sub PintarGrid()
        Dim row As DataGridViewRow

        For Each row In DataGridSaldos.Rows
            If row.Cells("SALDO").Value < 0 Then
                row.DefaultCellStyle.BackColor = Color.Red
            End If
        Next
    End Sub

    ''' <summary>
    ''' Recomputes balances from scratch for each listed account and shows only the accounts that
    ''' currently have an open saldo row (corte = 0).
    ''' </summary>
    Private Sub MostrarSaldos()
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader
        Dim row As Object
        Dim entrada As String
        Dim importeInicial As Double

        Dim suma As Decimal = 0
        Dim FechaSaldo As String = ""
        Dim FechaCorte As String = ""

        Try
            limpiar()

            ' Selects active accounts, excluding those with principal = 2, with principal accounts
            ' first. Accounts without a bank get the fixed bank text.
            dr = cnx.consulta(" select id_tesoreriacuenta, descripcion, ifnull(banco,'Empresa Ejemplo') from tesoreriacuenta tc " & _
                              " left join tesoreriabanco tb on (tc.id_tesoreriabanco = tb.id_tesoreriabanco) " & _
                              " where tc.status=1 and principal <>2 " & _
                              "order by tc.principal desc; ")
            If dr.HasRows = True Then
                While dr.Read

                    CuentaTable.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2))

                End While
            End If

            dr.Close()
            cnx.Desconectar()

            FechaCorte = funciones.ConvertirFechaaMysql(DateFecha.Value)

            ' FechaSaldo is a SQL comparison fragment appended after date(fechaalta). With the box
            ' unchecked, every movement up to the present is counted.
            If chkFecha.Checked = True Then 'se convierten las fechas para hacer consultas
                FechaSaldo = "<= '" & funciones.ConvertirFechaaMysql(DateFecha.Value) & "' "
            Else
                FechaSaldo = "<=now()"
            End If

            ' Balance = initial amount + sum of type 2 movements − sum of type 1 movements,
            ' counting only active movements with no close id. For example, 1000 initial, 500 of
            ' type 2 and 200 of type 1 give 1300. The variable named fecha holds the type 2 sum,
            ' and entrada holds the type 1 sum.
            For Each row In CuentaTable.Rows
                Dim fecha As String

                'agregado para traer todas las cuentas con movimientos
                importeInicial = Val(cnx.DevolverCAMPO(Me.Name, "Select importe From tesoreriamovimientocuenta Where id_tesoreriacuentamovimiento = " & row(0) & " " & _
                                         "And observacion = 'SALDO INICIAL' And id_corte is null And status = 1"))

                fecha = cnx.DevolverCAMPO(Me.Name, "Select Sum(importe) As Entradas From tesoreriamovimientocuenta Where id_tesoreriatipomovimiento = 2 And id_tesoreriacuentamovimiento = " & row(0) & " " & _
                                          "And status = 1 And date(fechaalta) " & FechaSaldo & " " & _
                                                "And id_corte is null;")
                entrada = cnx.DevolverCAMPO(Me.Name, "Select Sum(importe) As Entradas From tesoreriamovimientocuenta Where id_tesoreriatipomovimiento = 1 And id_tesoreriacuentamovimiento = " & row(0) & " " & _
                                            "And status = 1 And date(fechaalta) " & FechaSaldo & " " & _
                                                "And id_corte is null;")

                ' SUM returns NULL when there are no matching movements, which arrives here as an
                ' empty string. Replacing it with "0" keeps the arithmetic below from failing.
                If fecha = "" Then
                    fecha = "0"
                End If
                If entrada = "" Then
                    entrada = "0"
                End If

                ' importeInicial comes from Val, so a missing SALDO INICIAL counts as 0. The two
                ' strings are converted to numbers implicitly in the mixed arithmetic.
                suma = CDec(importeInicial + fecha - entrada)

                Dim sel As Object

                ' Looks up the account's open saldo row only to confirm it exists and to take its
                ' close date. The displayed balance is the value computed above, not ts.importe.
                sel = "Select ts.id_tesoreriacuenta, Ifnull(banco, 'Empresa Ejemplo'), descripcion, ts.importe, fechacorte " & _
                             "From tesoreriasaldo ts " & _
                                "Inner Join tesoreriacuenta tc On (ts.id_tesoreriacuenta = tc.id_tesoreriacuenta) " & _
                                "Left Join tesoreriabanco tb On (tc.id_tesoreriabanco = tb.id_tesoreriabanco) " & _
                                "Left Join tesoreriacorte tcc On (ts.corte = tcc.id_tesoreriacorte) " & _
                             "Where tc.status = 1 And principal <> 2 And ts.corte = 0 " & _
                             "And ts.id_tesoreriacuenta = " & row(0) & " " & _
                             "Order By tc.principal desc; "

                dr = cnx.consulta(sel)

                If dr.HasRows = True Then
                    dr.Read()

                    ' Row order is id, bank (row(2)), description (row(1)), balance and close
                    ' date, matching the SaldosTable columns.
                    SaldosTable.Rows.Add(row(0), row(2), row(1), suma, dr.GetValue(4))
                End If

                dr.Close()
                cnx.Desconectar()
            Next

            ' Grid columns are filled by position as bank, id, account, balance and close date.
            ' The sixth column always starts at 0.
            For Each row In SaldosTable.Rows

                DataGridSaldos.Rows.Add(row(1), row(0), row(2), row(3), row(4), 0)

            Next

            PintarGrid()

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarSaldos")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarSaldos")
        End Try
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click

    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSCorte_Click(sender As Object, e As EventArgs) Handles TSCorte.Click
        Corte()
    End Sub

    ''' <summary>
    ''' Guarded by three checks: no active close may already exist for the date, the date must not
    ''' be in the future, and the grid must have rows. The user must also confirm.
    ''' </summary>
    Private Sub Corte()
        Dim fecha As String = ""


        Try
            fecha = funciones.ConvertirFechaaMysql(DateFecha.Value)

            'buscar si ya se hizo el corte del saldo para esa fecha
            If cnx.devolverRegistro(Me.Name, "Select * From tesoreriacorte where date(fechaalta) = '" & funciones.ConvertirFechaaMysql(DateFecha.Value) & "' And status = 1") = True Then
                ShowMessage.ShowMsg("Ya se ha realizado el corte de la fecha especificada", ShowMsgImage.Critical)
            ElseIf DateFecha.Value > DateTime.Now Then
                ShowMessage.ShowMsg("No se pueden realizar cortes futuros", ShowMsgImage.Critical)
            Else
                If DataGridSaldos.RowCount > 0 Then
                    If funciones.MensajeRespuesta("¿Desea guardar estos saldos como corte del " & DateFecha.Value & "?") = vbOK Then
                        'realizar el corte
                        Dim id_corte As Integer
                        ' The close and all its updates and inserts below are written in one
                        ' transaction, so a failing statement leaves nothing of the close saved.
                        cnx.ConectarTransaccion()
                        cnx.iniciarTransaccion()
                        ' The True argument makes the call return a value that is used as the new
                        ' close's id. Every statement below links its rows to that id.
                        id_corte = cnx.manipuladorDatosConTransaccion(" insert into tesoreriacorte set " & _
                                " id_sucursal = " & IDSucursal & ", " & _
                                " id_usuario = " & IDUsuario & ", " & _
                                " id_usuariosucursal = " & IDUsuarioSucursal & ", " & _
                                " fechaalta = '" & funciones.ConvertirFechaaMysql(DateFecha.Value) & "', " & _
                                " status = 1 ;", True)

                        'actualizar movimientos y colocarle el corte correspondiente
                        cnx.manipuladorDatosConTransaccion(" Update tesoreriamovimientocuenta set " & _
                                " id_corte = " & id_corte & ", " & _
                                " id_usuario = " & IDUsuario & ", " & _
                                " id_usuariosucursal = " & IDUsuarioSucursal & ", " & _
                                " actualizacion = now() " & _
                                "Where ID_CORTE is null And date(fechaalta) <= '" & funciones.ConvertirFechaaMysql(DateFecha.Value) & "' ;", False)


                        'actualizar los saldos y ponerles el corte del último movimiento, excepto cuando sea saldo inicial
                        Dim row As Object
                        ' The grid balances are what get saved, so they must come from a
                        ' MostrarSaldos run for the same date.
                        For Each row In DataGridSaldos.Rows

                            'actualizar el saldo de la cuenta 
                            Dim saldoActual As Double

                            'obtener el saldo
                            saldoActual = cnx.DevolverCAMPO(Me.Name, "select importe from tesoreriasaldo where id_tesoreriacuenta = " & row.cells("id_tesoreriacuenta").value & " and corte = 0")

                            ' Overwrites the open saldo row with the grid balance and closes it
                            ' under this close's id. saldoActual, read just before, keeps that
                            ' row's previous amount.
                            cnx.manipuladorDatosConTransaccion(" update tesoreriasaldo set " & _
                                        " importe  = " & row.cells("SALDO").value & ", " & _
                                        " id_usuario = " & IDUsuario & ", " & _
                                        " id_usuariosucursal = " & IDUsuarioSucursal & ", " & _
                                        " Corte = " & id_corte & "," & _
                                        " fechacorte = now() " & _
                                        " Where corte = 0 " & _
                                        " And id_tesoreriacuenta = " & row.cells("id_tesoreriacuenta").value & " " & _
                                        " ;", False)

                            'buscar quien tenga corte vaciuo
                            If row.cells("CORTECUENTA").value Is DBNull.Value Then
                                ' A DBNull close date is turned into an empty string so Trim can
                                ' test it. Only accounts whose open saldo row had no close date
                                ' get the two inserts below.
                                row.cells("CORTECUENTA").value = ""
                            End If

                            If Trim(row.cells("CORTECUENTA").value) = "" Then
                                ' Type 3 keeps this movement out of the type 1 and type 2 sums. No
                                ' id_corte is set, so MostrarSaldos can pick it up as the
                                ' account's SALDO INICIAL.
                                cnx.manipuladorDatosConTransaccion(" insert into tesoreriamovimientocuenta set " & _
                                        " id_sucursal = " & IDSucursal & ", " & _
                                        " id_tesoreriatipomovimiento = 3, " & _
                                        " id_usuario = " & IDUsuario & ", " & _
                                        " id_usuariosucursal = " & IDUsuarioSucursal & ", " & _
                                        " id_tesoreriacuentamovimiento = " & row.cells("id_tesoreriacuenta").value & ", " & _
                                        " importe = " & row.cells("SALDO").value & ", " & _
                                        " status = 1 , " & _
                                        " fechaalta = now(), " & _
                                        " fechareal = '" & funciones.ConvertirFechaaMysql(DateFecha.Value) & "', " & _
                                        " observacion = 'SALDO INICIAL' " & _
                                        " ;", False)
                                ' Opens a new saldo row (corte = 0) carrying the amount the closed
                                ' row held before the update.
                                cnx.manipuladorDatosConTransaccion(" insert into tesoreriasaldo set " & _
                                        " id_sucursal = " & IDSucursal & ", " & _
                                        " id_tesoreriacuenta = " & row.cells("id_tesoreriacuenta").value & ", " & _
                                        " importe = " & saldoActual & ", " & _
                                        " diferencia = 0 ," & _
                                        " status = 1 , " & _
                                        " fechaalta = '" & fecha & "', " & _
                                        " fechareal = now(), corte = 0, " & _
                                        " id_usuario = " & IDUsuario & ", " & _
                                        " id_usuariosucursal = " & IDUsuarioSucursal & ", " & _
                                        " observacion = 'SALDO INICIAL' " & _
                                        " ;", False)
                            End If
                        Next
                        cnx.finalizarTransaccion()
                        cnx.DesconectarTransaccion()

                        ' The form is disposed after success, so it must be reopened to view
                        ' balances again.
                        limpiar()

                        ShowMessage.ShowMsg("Corte realizado con éxito", ShowMsgImage.Info)
                        Me.Dispose()
                        Me.Close()
                    End If
                End If
            End If


        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Rolls back everything written since iniciarTransaccion, releases the transactional
            ' connection and reports the error.
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "Corte")
            ShowMessage.ShowMsg("No se pudo realizar el corte, no se guardó nada de él: " & ex.Message, ShowMsgImage.Alert)
        Catch ex As Exception
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "Corte")
            ShowMessage.ShowMsg("No se pudo realizar el corte, no se guardó nada de él: " & ex.Message, ShowMsgImage.Alert)
        End Try



    End Sub
    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        MostrarSaldos()
    End Sub

    ''' <summary>
    ''' Commits each edit as soon as the cell becomes dirty, so the cell's new value is in place
    ''' without the user leaving the cell.
    ''' </summary>
    Private Sub DataGridSaldos_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridSaldos.CurrentCellDirtyStateChanged
        Try
            If Me.DataGridSaldos.IsCurrentCellDirty Then
                Me.DataGridSaldos.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridVentas_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridVentas_CurrentCellDirtyStateChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Either way the grid is emptied so it never shows balances for a different date criterion.
    ''' When unchecked, the date resets to now, which Corte then uses.
    ''' </summary>
    Private Sub chkFecha_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFecha.CheckedChanged
        If chkFecha.Checked = True Then
            DateFecha.Enabled = True
            DataGridSaldos.Rows.Clear()
        Else
            DateFecha.Enabled = False
            DateFecha.Value = System.DateTime.Now
            DataGridSaldos.Rows.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Typing a date invalidates the shown balances. Emptying the grid forces Buscar to run again
    ''' before Corte will proceed.
    ''' </summary>
    Private Sub DateFecha_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateFecha.KeyDown
        DataGridSaldos.Rows.Clear()
    End Sub


End Class
