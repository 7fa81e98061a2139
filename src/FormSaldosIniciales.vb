''' <summary>
''' Lets the user record opening balances for treasury accounts on the date chosen in DateFecha.
''' MostrarCuentas fills DataGridSaldos with active accounts that have a saldo row and no active
''' movement yet, and runs when the form is shown, when the date picker closes and after each save.
''' The grid's editing events limit the amount column to numeric keystrokes and reset an emptied
''' amount to "0.00". Guardar sends every grid row to the database as an initial movement plus an
''' update of that account's saldo row, then reloads the grid. The form keeps one cnx connection
''' object and one funciones helper for all of this work.
''' </summary>
Public Class FormSaldosIniciales
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl

    Private Sub FormSaldosIniciales_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        MostrarCuentas()
    End Sub

    Private Sub TSCorte_Click(sender As Object, e As EventArgs) Handles TSCorte.Click
        Guardar()
    End Sub
    Private Sub MostrarCuentas()
        Try
            Dim fecha As String = ""
            fecha = funciones.ConvertirFechaaMysql(DateFecha.Value)
            ' The rows are cleared first so that reloading after a date change or a save replaces
            ' the list and does not append to it.
            DataGridSaldos.Rows.Clear()
            Dim dr As MySql.Data.MySqlClient.MySqlDataReader
            ' The subquery reads the active saldo amount stored for the selected day and falls
            ' back to 0 when there is none. Accounts listed as id_tesoreriacuentamovimiento in
            ' active movements are left out, so an account drops off the list once its initial
            ' movement is saved. The inner join leaves out accounts that have no tesoreriasaldo
            ' row.
            dr = cnx.consulta("  select tc.id_tesoreriacuenta,Clave, IFNULL((select importe from tesoreriasaldo where date(fechaalta)=date('" & fecha & "') and  id_tesoreriacuenta = tc.id_tesoreriacuenta and status = 1), 0) as importe, ts.id_tesoreriasaldo  " & _
                             " from tesoreriacuenta tc " & _
                             " inner join tesoreriasaldo ts on (ts.id_tesoreriacuenta = tc.ID_TESORERIACUENTA) " & _
                             " where tc.status = 1 " & _
                             " and  tc.id_tesoreriacuenta not in	(SELECT id_tesoreriacuentamovimiento  FROM TESORERIAMOVIMIENTOCUENTA WHERE STATUS = 1  group by id_tesoreriacuentamovimiento) and ((importe is null) or (importe = 0)) order by tc.fechaalta;")
            If dr.HasRows = True Then
                While dr.Read = True
                    ' Values are added by position, so grid columns 0 to 3 must stay in this
                    ' order: account id, key, amount and saldo id. Column 2 is the editable amount
                    ' that the key and end-edit handlers check.
                    DataGridSaldos.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3))
                End While
            End If
            dr.Close()
            cnx.Desconectar()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarCuentas")
            funciones.Mensaje("No se pudieron mostrar las cuentas: " & ex.Message, 1)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarCuentas")
            funciones.Mensaje("No se pudieron mostrar las cuentas: " & ex.Message, 1)
        End Try
    End Sub

    Private Sub DataGridSaldos_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridSaldos.CurrentCellDirtyStateChanged
        If DataGridSaldos.IsCurrentCellDirty Then
            ' Committing on every dirty change writes the edit into the cell value at once,
            ' without waiting for the cell to lose focus.
            DataGridSaldos.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub DataGridSaldos_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridSaldos.EditingControlShowing
        Try
            ' Storing the editor in the WithEvents field connects cellTextBox_KeyPress to it. For
            ' editors that are not text boxes, TryCast gives Nothing and no key filtering happens.
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim Estilo As DataGridViewCellStyle = e.CellStyle
            With Estilo
                .Font = New Font(Estilo.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridSaldos_EditingControlShowing")
        End Try
    End Sub
    ''' <summary>
    ''' Filters keys only while the amount column (index 2) is being edited. Digits and control keys
    ''' such as Backspace pass, and "." and "-" are allowed once each. Any other key is swallowed by
    ''' setting Handled.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim ColumnIndex As Integer = DataGridSaldos.CurrentCell.ColumnIndex
        Dim txt As TextBox = TryCast(sender, TextBox)
        Try
            If ColumnIndex = 2 Then

                If txt Is Nothing Then
                    e.Handled = True
                    Exit Sub
                End If
                Dim decimalSeparator As String = Nothing
                Dim permitirDecimal As Boolean
                permitirDecimal = False
                Dim Permitido As Boolean
                Permitido = False
                Select Case e.KeyChar
                    Case "."c
                        decimalSeparator = "."
                        ' For an empty box, typing "." is replaced by sending the keys "0" and
                        ' ".", so the text becomes "0." rather than a bare separator.
                        If (txt.TextLength = 0) Then
                            System.Windows.Forms.SendKeys.Send("{0}")
                            System.Windows.Forms.SendKeys.Send("{" + decimalSeparator + "}")
                            e.Handled = True
                            Exit Sub
                        End If

                        permitirDecimal = True
                        Permitido = True
                    Case "-"c
                        decimalSeparator = "-"
                        permitirDecimal = True
                        Permitido = True
                    Case Else
                        Dim esDigito As Boolean = Char.IsDigit(e.KeyChar)
                        Dim esControl As Boolean = Char.IsControl(e.KeyChar)
                        If (esDigito Or esControl) Then
                            Permitido = True
                        Else
                            e.Handled = True
                            Exit Sub
                        End If

                End Select


                ' When the whole text is selected, it is cleared first so the new key replaces the
                ' old value instead of being rejected by the duplicate check below.
                If Permitido And txt.SelectionLength = txt.TextLength Then
                    txt.Text = String.Empty
                End If

                If permitirDecimal Then


                    If (txt.Text.Length <= 0) And decimalSeparator = "." Then
                        System.Windows.Forms.SendKeys.Send("{0}")
                        System.Windows.Forms.SendKeys.Send("{" + decimalSeparator + "}")
                        e.Handled = True
                        Exit Sub
                    End If

                    ' A separator that is already present blocks a second one. For example, "12.5"
                    ' followed by "." is ignored, and so is a second "-".
                    If txt.Text.IndexOf(decimalSeparator) >= 0 Then
                        e.Handled = True
                        Exit Sub
                    End If

                End If
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    Private Sub Guardar()
        Try
            Dim fecha As String = ""
            Dim Row As DataGridViewRow
            ' Nothing is written unless the confirmation returns Ok.
            If funciones.MensajeRespuesta("¿Desea guardar los saldos iniciales de las cuentas?") = MsgBoxResult.Ok Then
                fecha = funciones.ConvertirFechaaMysql(DateFecha.Value)
                For Each Row In DataGridSaldos.Rows()
                    ' Each row becomes a type-3 movement flagged inicial = 1. Val turns the cell
                    ' into a number, so "12.50" gives 12.5 and non-numeric text gives 0.
                    ' InvariantCulture keeps "." as the decimal point in the SQL whatever the
                    ' machine locale is.
                    cnx.manipuladorDatos("insert into tesoreriamovimientocuenta set  id_sucursal = " & IDSucursal & ", " & _
                                         " id_tesoreriatipomovimiento = 3, " & _
                                         " id_usuario =" & IDUsuario & ", " & _
                                         " id_usuariosucursal =" & IDUsuarioSucursal & ", " & _
                                         " id_tesoreriacuentamovimiento = " & Row.Cells("id_tesoreriacuenta").Value & " , " & _
                                         " importe =  " & Val(Row.Cells("INICIAL").Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & " ," & _
                                         " status =1 ," & _
                                         " observacion = 'SALDO INICIAL', " & _
                                         " inicial = 1, " & _
                                         " fechaalta = '" & fecha & "' " & ";", False)
                    ' Updates the saldo row loaded with this account to the entered amount and
                    ' resets diferencia and corte to 0. The row is found by its id_tesoreriasaldo,
                    ' not by the account.
                    cnx.manipuladorDatos("Update tesoreriasaldo Set  id_sucursal = " & IDSucursal & ", " & _
                         " id_tesoreriacuenta = " & Row.Cells("id_tesoreriacuenta").Value & ", " & _
                         " importe = " & Val(Row.Cells("INICIAL").Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _
                         " diferencia = 0 ," & _
                         " status = 1 , " & _
                         " fechaalta = '" & fecha & "', " & _
                         " fechareal = now(), corte = 0, " & _
                         " id_usuario = " & IDUsuario & ", " & _
                         " id_usuariosucursal = " & IDUsuarioSucursal & _
                         " Where id_tesoreriasaldo = " & Row.Cells("id_tesoreriasaldo").Value & " ;", False)
                Next
                ' After the reload, the saved accounts no longer appear, because they now have
                ' active movements.
                MostrarCuentas()
            End If

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Guardar")
            funciones.Mensaje("No se pudieron guardar los saldos iniciales: " & ex.Message, 1)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Guardar")
            funciones.Mensaje("No se pudieron guardar los saldos iniciales: " & ex.Message, 1)
        End Try

    End Sub
    ''' <summary>
    ''' Checks each grid row for an active saldo dated on or after the selected date. It stops at
    ''' the first match, shows a message naming that row's CUENTA value and returns False. It
    ''' returns True when no row matches or the grid is empty.
    ''' </summary>
    Private Function ComprobarSaldo() As Boolean
        Dim fecha As String = ""
        For Each row In DataGridSaldos.Rows()
            fecha = funciones.ConvertirFechaaMysql(DateFecha.Value)
            If cnx.devolverRegistro(Me.Name, "select *  from tesoreriasaldo where date(Fechaalta)>='" & fecha & "' and id_tesoreriacuenta=" & row.Cells("id_tesoreriacuenta").Value & " and status=1") = True Then
                funciones.Mensaje("Ya existe corte en la fecha que quiere guardar el movimiento de la cuenta: " & row.Cells("CUENTA").Value & " . (Si realmente desea guardar con esta fecha CANCELE el CORTE y despues guarde el movimiento).", 1)
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub DataGridSaldos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridSaldos.CellEndEdit
        Dim ColumnIndex As Integer = DataGridSaldos.CurrentCell.ColumnIndex
        Dim Row As DataGridViewRow = DataGridSaldos.CurrentRow
        If (e.ColumnIndex = 2) Then
            ' An amount left empty is set to "0.00" so that Guardar saves zero for it.
            If (Row.Cells(2).Value = Nothing) Then
                Row.Cells(2).Value = "0.00"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the list whenever a date is picked, because the amounts shown depend on the selected
    ''' day.
    ''' </summary>
    Private Sub DateFecha_CloseUp(sender As Object, e As EventArgs) Handles DateFecha.CloseUp
        MostrarCuentas()
    End Sub
End Class
