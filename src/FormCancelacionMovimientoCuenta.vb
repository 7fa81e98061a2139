Imports MySql.Data.MySqlClient
Public Class FormCancelacionMovimientoCuenta
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Holds the accounts found by each search, one row per account (id, description, bank), and
    ''' drives the per-account movement queries in Buscar.
    ''' </summary>
    Dim CuentaTable As New DataTable("cuenta")
    Dim SaldosTable As New DataTable("cuenta")

    ''' <summary>
    ''' Resets the filter and grid, then loads the pending movements of every account.
    ''' </summary>
    Private Sub FormCancelacionMovimientoCuenta_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        limpiar()
        Buscar()
    End Sub
    ''' <summary>
    ''' Builds the columns only on the first call and just empties the rows on later calls, because
    ''' adding a column name that already exists would throw on every repeated search.
    ''' </summary>
    Sub CrearCuentasTable()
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
    ''' Uses the same create-once, clear-afterwards pattern as CrearCuentasTable, keyed on the
    ''' ID_TESORERIACUENTA column.
    ''' </summary>
    Sub CrearSaldosTable()
        Try
            If Not SaldosTable.Columns.Contains("ID_TESORERIACUENTA") Then
                With SaldosTable
                    .Columns.Add("ID_TESORERIACUENTA", Type.GetType("System.String"))
                    .Columns.Add("BANCO", Type.GetType("System.String"))
                    .Columns.Add("CUENTA", Type.GetType("System.String"))
                    .Columns.Add("SALDO", Type.GetType("System.Decimal"))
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
    ''' Checking the box fills the combo with active accounts whose principal is not 2, showing
    ''' descripcion with id_tesoreriacuenta as value. Unchecking clears the data source, so Buscar
    ''' stops filtering by account.
    ''' </summary>
    Private Sub CheckCuenta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckCuenta.CheckedChanged
        If CheckCuenta.Checked = True Then
            ComboCuenta.Enabled = True
            cnx.LlenarCombo("select * from tesoreriacuenta where status=1 and principal <> 2;", ComboCuenta, "descripcion", "id_tesoreriacuenta")
        Else
            ComboCuenta.Enabled = False
            ComboCuenta.DataSource = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Setting Checked to False already raises CheckedChanged, which disables and empties the
    ''' combo. The next two lines repeat that state explicitly for the case where the box was
    ''' already unchecked and no event fires.
    ''' </summary>
    Private Sub limpiar()
        DataGridCancelacion.Rows.Clear()
        CheckCuenta.Checked = False
        ComboCuenta.Enabled = False
        ComboCuenta.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' Works in two stages. It first loads the active accounts into CuentaTable, then, per account,
    ''' finds its last cut date and lists the active movements after that date not yet tied to a cut
    ''' (id_corte is null). The grid ends up grouped by account.
    ''' </summary>
    Private Sub Buscar()
        Dim fechacorte As String = ""
        Dim filtrofechacorte As String = ""
        Dim filtrocuenta As String = ""
        CrearCuentasTable()
        CrearSaldosTable()
        DataGridCancelacion.Rows.Clear()
        Dim reader As MySqlDataReader = Nothing
        Try
            ' When the box is checked with no selection, SelectedValue is Nothing and the
            ' condition ends without a value, so the query throws and the catch block logs it.
            If CheckCuenta.Checked = True Then
                filtrocuenta = " and id_tesoreriacuenta = " & ComboCuenta.SelectedValue & " "
            Else
                filtrocuenta = ""
            End If
            ' A left join keeps accounts without a bank, showing the fixed text instead. Ordering
            ' by principal descending puts those accounts' movements first in the grid.
            reader = cnx.consulta(" select id_tesoreriacuenta, descripcion, ifnull(banco,'Empresa Ejemplo') from tesoreriacuenta tc  left join tesoreriabanco tb on (tc.id_tesoreriabanco = tb.id_tesoreriabanco)  where tc.status=1 and principal <> 2 " & filtrocuenta & " order by tc.principal desc; ")

            If reader.HasRows Then
                While reader.Read
                    CuentaTable.Rows.Add(reader.GetValue(0), reader.GetValue(1), reader.GetValue(2))
                End While
            End If
            ' The reader is closed and cnx disconnected before the loop, because every iteration
            ' issues new queries through the same cnx.
            reader.Close()
            cnx.Desconectar()
            For Each campo In CuentaTable.Rows
                ' Returns the date of the account's highest-id saldo row that is active and marked
                ' corte = 1. An empty result means the account has never been cut.
                fechacorte = cnx.DevolverCAMPO(Me.Name, " select date(fechaalta) from tesoreriasaldo ts where ts.id_tesoreriacuenta =  " & campo(0) & " and status=1 " & " and id_tesoreriasaldo=(select MAX(id_tesoreriasaldo)  from tesoreriasaldo where  id_tesoreriacuenta = " & campo(0) & " and status=1 and corte = 1 ) ")
                If fechacorte.Length > 0 Then
                    ' The comparison is strictly greater. If the last cut was on day D, movements
                    ' dated D are excluded and only later days appear.
                    filtrofechacorte = " and date(tc.fechaalta) > '" & funciones.ConvertirFechaaMysql(fechacorte) & "' "
                Else
                    filtrofechacorte = ""
                End If
                ' tm.tipo supplies the type text that Cancelar later compares with ENTRADA DINERO,
                ' INICIAL and SALIDA DINERO. tct2 resolves the deposit account of a transfer, or
                ' an empty string when there is none.
                reader = cnx.consulta(" select tc.id_tesoreriamovimientocuenta,tc.fechaalta, " & _
                                      "ifnull(tb.banco,'TESORERIA') as banco, " & _
                     " tc.ID_TESORERIACUENTAMOVIMIENTO,tct.descripcion,ifnull(tct2.descripcion,'') as deposito," & _
                     "tc.importe,tm.tipo, tc.observacion, tc.id_tesoreriacuentadeposito " & _
                     " from tesoreriamovimientocuenta tc " & _
                     " inner join tesoreriatipomovimiento tm on (tm.id_tesoreriatipomovimiento = tc.ID_TESORERIATIPOMOVIMIENTO) " & _
                     " inner join tesoreriacuenta tct on (tct.id_tesoreriacuenta = tc.id_tesoreriacuentamovimiento) " & _
                     " left join tesoreriabanco tb on (tb.id_tesoreriabanco = tct.id_tesoreriabanco) " & _
                     " left join tesoreriacuenta tct2 on (tc.id_tesoreriacuentadeposito =tct2.id_tesoreriacuenta) " & _
                     " where tc.status =1 " & filtrofechacorte & " and tc.id_corte is null and tc.id_tesoreriacuentamovimiento = " & campo(0) & " ;  ")

                If reader.HasRows Then
                    While reader.Read
                        ' The leading 0 leaves the checkbox unchecked. Cancelar depends on these
                        ' positions: cell 4 is the account id, cell 7 the amount and cell 8 the
                        ' movement type. The deposit account id is passed twice, filling the last
                        ' two cells.
                        DataGridCancelacion.Rows.Add(0, reader.GetValue(0), reader.GetValue(1),
                                                     reader.GetValue(2), reader.GetValue(3), reader.GetValue(4), reader.GetValue(5), reader.GetValue(6), reader.GetValue(7), reader.GetValue(8), reader.GetValue(9), reader.GetValue(9))
                    End While
                End If
                reader.Close()
                cnx.Desconectar()

            Next
            ' The alternating colours are applied only when at least one row was loaded.
            With DataGridCancelacion
                If .RowCount > 0 Then
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Buscar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Buscar")
        Finally
            ' Runs even after an exception, so a reader left open mid-loop is closed and the
            ' connection released.
            If reader IsNot Nothing AndAlso Not reader.IsClosed Then reader.Close()
            cnx.Desconectar()
        End Try
    End Sub
    ''' <summary>
    ''' After confirmation, each checked row is marked status 0 with the user, the time and the
    ''' reason, and its effect on the open (corte = 0) balance is reversed. Example: a SALIDA DINERO
    ''' of 500 from account 3 with deposit account 7 adds 500 to account 3's open balance and
    ''' subtracts 500 from account 7's.
    ''' </summary>
    Private Sub Cancelar()
        Dim deposito As Integer
        If funciones.MensajeRespuesta("¿Desea CANCELAR los movimientos?") = vbOK Then
            For Each row In DataGridCancelacion.Rows
                Dim checkcell As DataGridViewCheckBoxCell = TryCast(row.Cells("Seleccion"), DataGridViewCheckBoxCell)
                If Convert.ToBoolean(checkcell.Value) Then
                    Dim idmovimiento As Integer = row.Cells("id_tesoreriamovimientocuenta").Value
                    Dim cuenta As Integer = row.Cells(4).Value
                    If row.Cells("id_tesoreriacuentadeposito").Value Is DBNull.Value Then
                        deposito = 0
                    Else
                        deposito = row.Cells("id_tesoreriacuentadeposito").Value
                    End If

                    cnx.manipuladorDatos("update tesoreriamovimientocuenta set  status = 0, id_usuariocancela = " & IDUsuario & ", " &
                                       " id_usuariocancelasucursal =" & IDUsuarioSucursal & ", " &
                                       " actualizacion = now(), " &
                                       " motivocancela = '" & Replace(Replace(row.Cells("motivo").Value & "", "\", "\\"), "'", "''") & "' " &
                                       " where " &
                                       " id_tesoreriamovimientocuenta = " & idmovimiento & " " & ";", False)
                    ' An entry or initial amount had raised the balance, so cancelling it lowers
                    ' the balance again.
                    If row.Cells(8).value = "ENTRADA DINERO" Or row.Cells(8).value = "INICIAL" Then
                        DisminuyeSaldo(cuenta, row.Cells(7).value, "")
                    End If
                    If row.Cells(8).value = "SALIDA DINERO" Then
                        AumentaSaldo(cuenta, row.Cells(7).value, "")
                    End If
                    ' A deposit account id of 0 stands for the DBNull case handled above, meaning
                    ' the movement has no transfer target.
                    If deposito <> 0 Then
                        DisminuyeSaldo(deposito, row.Cells(7).value, "")
                    End If
                End If
            Next
        End If
        ' Runs whether or not the user confirmed. Cancelled rows disappear because Buscar only
        ' lists status 1 movements.
        limpiar()
        Buscar()
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Buscar()
    End Sub
    ''' <summary>
    ''' Commits a checkbox edit as soon as it is clicked. Without this, CellValueChanged would fire
    ''' only when the cell loses focus, and Cancelar could read stale check values.
    ''' </summary>
    Private Sub DataGridCancelacion_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridCancelacion.CurrentCellDirtyStateChanged
        If DataGridCancelacion.IsCurrentCellDirty = True Then
            DataGridCancelacion.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Row index -1 is the header row, which has no cells to colour.
    ''' </summary>
    Private Sub DataGridCancelacion_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridCancelacion.CellValueChanged
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        If DataGridCancelacion.Columns(e.ColumnIndex).Name = "Seleccion" Then
            Dim row As DataGridViewRow
            Dim cell As DataGridViewCheckBoxCell

            row = DataGridCancelacion.Rows(e.RowIndex)
            cell = TryCast(row.Cells("Seleccion"), DataGridViewCheckBoxCell)
            ' Colours the current row dark cyan when checked and white when unchecked, so selected
            ' movements stand out from the alternating colours.
            If CBool(cell.Value) = True Then
                DataGridCancelacion.CurrentRow.DefaultCellStyle.BackColor = Color.DarkCyan
            Else
                DataGridCancelacion.CurrentRow.DefaultCellStyle.BackColor = Color.White
            End If
        End If
    End Sub
    Private Sub MostrarColor()

    End Sub

    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
        Cancelar()
    End Sub

    ''' <summary>
    ''' Every active image row is converted in turn, so the last row read is the one shown. With no
    ''' rows, imglogo keeps whatever value it already had.
    ''' </summary>
    Private Sub FormCancelacionMovimientoCuenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In dt.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
    ''' <summary>
    ''' Adds the amount to the account's open saldo row (corte = 0), resets diferencia to 0 and
    ''' stamps the user and time. The invariant culture keeps a dot as the decimal separator in the
    ''' SQL, so 1234,5 under a comma locale is written as 1234.5. If the account has no open row,
    ''' nothing is updated.
    ''' </summary>
    Private Sub AumentaSaldo(ByVal id_cuenta, ByVal importe, ByVal observacion)
        cnx.manipuladorDatos(" Update tesoreriasaldo set  importe = importe + " & Convert.ToDecimal(importe).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _
                             " diferencia = 0, " & _
                             " status =1, " & _
                             " actualizacion = NOW(), " & _
                             " id_usuario = " & IDUsuario & ", " & _
                             " id_usuariosucursal = " & IDUsuarioSucursal & ", " & _
                             " observacion = '" & Replace(observacion & "", "'", "''") & "' " & _
                             "Where corte = 0 and id_tesoreriacuenta = " & id_cuenta & ";", False)

    End Sub
    ''' <summary>
    ''' Mirrors AumentaSaldo but subtracts the amount and also records the branch id, using the same
    ''' corte = 0 row and the same invariant-culture formatting.
    ''' </summary>
    Private Sub DisminuyeSaldo(ByVal id_cuenta, ByVal importe, ByVal observacion)
        cnx.manipuladorDatos(" Update tesoreriasaldo set  " & _
                             "id_sucursal = " & IDSucursal & ", " & _
                             " importe = importe - " & Convert.ToDecimal(importe).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _
                             " diferencia = 0, " & _
                             " status =1, " & _
                             " actualizacion = NOW(), " & _
                             " id_usuario = " & IDUsuario & ", " & _
                             " id_usuariosucursal = " & IDUsuarioSucursal & ", " & _
                             " observacion = '" & Replace(observacion & "", "'", "''") & "' " & _
                             "Where corte = 0 and id_tesoreriacuenta = " & id_cuenta & ";", False)
    End Sub

End Class
