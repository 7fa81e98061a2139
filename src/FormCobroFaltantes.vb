''' <summary>
''' Lets a user collect outstanding cash and inventory shortfalls. A grid lists each shortfall with
''' the amount still owed after its active payments. The user ticks rows, picks a collection date
''' and a note, then confirms. limpiar resets the date limit, branch filter, note and tick boxes,
''' then reloads the grid through llenarFaltantes, which also totals the owed column.
''' ActualizaCobrado checks that the till for the chosen date is open and not yet cut, writes a
''' payment and marks each ticked shortfall collected inside one transaction, then calls limpiar.
''' Rows are ticked by click, Enter or the select-all box, and every method shares the cnx
''' connection object.
''' </summary>
Public Class FormCobroFaltantes

    ''' <summary>
    ''' Used by every database call in the form, including the transaction that ActualizaCobrado
    ''' opens and closes.
    ''' </summary>
    Dim cnx As New ClassConexion()
    Dim funciones As New ClassFunciones()

    Private Sub limpiar()
        ' Caps the picker one day before fechaHora, so the collection date can never be later than
        ' that.
        fechaCobro.MaxDate = fechaHora.AddDays(-1)
        ' A value of 0 means no branch filter, which matches the default argument of
        ' llenarFaltantes.
        cmbFiltroSucursal.SelectedValue = 0
        txtDetalle.Text = "FALTANTE COBRADO EL DIA " & fechaCobro.Value
        checkTodos.Checked = False
        ' If checkSucursal was ticked, unticking it fires its handler, which resets the combo and
        ' reloads the grid. The call below reloads it again either way.
        checkSucursal.Checked = False
        ' Called with no argument, so every branch is listed whatever the combo shows.
        llenarFaltantes()
    End Sub


    ''' <summary>
    ''' The checks run in a fixed order: the till is open for the date, the till is not cut, the
    ''' note is not blank, at least one row is ticked, and the user confirms. Any failed check
    ''' leaves without writing. When the grid has no rows, nothing happens and no message is shown.
    ''' </summary>
    Private Sub ActualizaCobrado()

        Dim InChequea As Boolean = False
        Dim marcado As Integer
        Dim fechaGuardar As String = ""

        Try

            ' The same converted date is used for both till lookups, the payment's fechaCobro and
            ' the shortfall's fechacobro.
            fechaGuardar = funciones.ConvertirFechaaMysql(fechaCobro.Value) ''fecha

            ' A True result is treated as the till being open (status=1) for that day. Otherwise
            ' the user is told the till was not started.
            Dim result As Boolean = cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)='" & fechaGuardar & "' and status=1;")

            If result = True Then

                ' Same lookup narrowed to corte=1. A hit means the day's cut is done, so no more
                ' movements may be recorded.
                Dim result2 As Boolean = cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)='" & fechaGuardar & "' and status=1 and corte=1;")

                If result2 = True Then
                    MsgBox("Ya se ha realizado el corte del día " & fechaGuardar & ", no puede registrar mas movimientos.", MsgBoxStyle.Information, "FALTANTES DE CAJA E INVENTARIO")
                    Exit Sub
                End If
            Else
                MsgBox("No se ha iniciado caja, no puede cobrar faltantes el día " & fechaGuardar, MsgBoxStyle.Information, "FALTANTES DE CAJA E INVENTARIO")
                Exit Sub
            End If

            ' Because of the Trim, a note made only of spaces counts as empty.
            If Trim(txtDetalle.Text).Length() = 0 Then
                txtDetalle.Focus()
                MsgBox("Especifique el detalle del cobro por favor", MsgBoxStyle.Information, "FALTANTES DE CAJA E INVENTARIO")
                Exit Sub
            End If


            If gridFaltantes.Rows.Count() > 0 Then

                ' Only decides whether any row is ticked, so the direction of the loop does not
                ' matter. True and 1 both count, because the click and Enter handlers store 1 or 0
                ' while the select-all box stores booleans.
                For ZZ As Integer = gridFaltantes.Rows.Count() - 1 To 0 Step -1
                    If gridFaltantes.Rows(ZZ).Cells(0).Value = True Or gridFaltantes.Rows(ZZ).Cells(0).Value = 1 Then
                        InChequea = True
                    End If
                Next

                If InChequea = True Then

                    ' Any answer other than Ok leaves silently with nothing written.
                    If funciones.MensajeRespuesta("Fecha de Cobro: " & fechaCobro.Text _
                                                  & vbCrLf & "Observación: " & Trim(txtDetalle.Text) _
                                                  & vbCrLf & "¿Es correcto?") = MsgBoxResult.Ok Then

                        ' All ticked rows are saved in one transaction, so a failing row leaves
                        ' nothing saved.
                        cnx.ConectarTransaccion()
                        ' The transaction connection is opened before the transaction starts.
                        ' Every write below goes through manipuladorDatosConTransaccion, and the
                        ' transaction is closed by finalizarTransaccion on success or
                        ' deshacerTransaccion on error.
                        cnx.iniciarTransaccion()
                        For Each row As DataGridViewRow In gridFaltantes.Rows

                            Dim check As DataGridViewCheckBoxCell

                            ' The cell is found by the column name check. Convert.ToBoolean turns
                            ' 1 into True, 0 into False and Nothing into False, so both ways of
                            ' ticking are read the same.
                            check = TryCast(row.Cells("check"), DataGridViewCheckBoxCell)

                            If Convert.ToBoolean(check.Value) Then
                                marcado = 1
                            Else
                                marcado = 0
                            End If

                            If marcado = 1 Then

                                ' A ticked row with a blank id_faltante or id_sucursal is skipped
                                ' without any message.
                                If Trim(row.Cells("id_faltante").Value.ToString).Length() > 0 And Trim(row.Cells("id_sucursal").Value.ToString).Length() > 0 Then

                                    ' Each ticked row writes a payment for the amount still owed
                                    ' shown in the grid, then marks the shortfall collected.
                                    cnx.manipuladorDatosConTransaccion("INSERT INTO faltantedetallepago set id_faltantedetallesucursal='" & IDSucursal & "', " _
                                                            & "id_faltante='" & row.Cells("id_faltante").Value & "', " _
                                                            & "id_faltantesucursal='" & row.Cells("id_sucursal").Value & "', " _
                                                            & "cantidad='" & row.Cells("faltante").Value & "', " _
                                                            & "fechaCobro='" & funciones.ConvertirFechaaMysql(fechaCobro.Value) & "', " _
                                                            & "id_tipopagofaltante='1', " _
                                                            & "id_usuario = '" & IDUsuario & "', " _
                                                            & "id_usuariosucursal ='" & IDUsuarioSucursal & "', " _
                                                            & "fechaalta= now(), " _
                                                            & "observacion='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtDetalle.Text).ToUpper) & "', " _
                                                            & "status=1 " _
                                                            & " ;", False)

                                    ' The shortfall is matched on both id_faltante and
                                    ' id_sucursal, the pair that identifies it throughout the
                                    ' form. Setting cobrado=1 keeps it out of the list that
                                    ' llenarFaltantes loads.
                                    cnx.manipuladorDatosConTransaccion("update faltante set cobrado=1, " _
                                                         & "fechacobro='" & funciones.ConvertirFechaaMysql(fechaCobro.Value) & "', " _
                                                         & "actualizacion=now(), " _
                                                         & "observacioncobro='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtDetalle.Text).ToUpper) & "', " _
                                                         & "id_usuariocobra='" & IDUsuario & "', " _
                                                         & "id_usuariocobrasucursal='" & IDUsuarioSucursal & "', " _
                                                         & "id_sucursalactualiza='" & IDSucursal & "' " _
                                                         & "where id_faltante='" & row.Cells("id_faltante").Value & "' " _
                                                         & "and id_sucursal='" & row.Cells("id_sucursal").Value & "' and status=1;", False)


                                End If

                            End If 'marcado

                        Next
                        ' The commit happens only after every ticked row is written. limpiar then
                        ' reloads the grid, so collected rows disappear and the total drops by
                        ' their amounts.
                        cnx.finalizarTransaccion()
                        cnx.DesconectarTransaccion()
                        limpiar()

                    End If 'mensaje de confirmar

                Else 'no hay item marcados
                    ' Reached only when the grid has rows but none of them is ticked.
                    gridFaltantes.Focus()
                    MsgBox("No se ha seleccionado ningún registro", MsgBoxStyle.Exclamation, "FALTANTES")
                    Exit Sub
                End If 'inchequea

            End If ' rows.count

        Catch ex As Exception
            ' Rows written before the error are rolled back, and the user is told nothing was
            ' collected.
            cnx.Desconectar()
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            ' The exception message is logged under this form's name before the generic alert is
            ' shown.
            cnx.Log(ex.Message, Me.Name, "ActualizaCobrado()")
            ShowMessage.ShowMsg("No se pudieron cobrar los faltantes; no se guardó ningún cobro.", ShowMsgImage.Alert)

        End Try

    End Sub

    Private Sub TSLimpiar_Click(sender As Object, e As EventArgs) Handles TSLimpiar.Click
        If funciones.MensajeRespuesta("Se limpiarán los datos del formulario, ¿Desea continuar?") = MsgBoxResult.Ok Then
            limpiar()
        End If

    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSCobrar_Click(sender As Object, e As EventArgs) Handles TSCobrar.Click
        ActualizaCobrado()
    End Sub

    ''' <summary>
    ''' Ticking only enables the combo; the list reloads once a branch is chosen from the dropdown.
    ''' Unticking resets the combo to 0 and reloads every branch.
    ''' </summary>
    Private Sub checkSucursal_CheckedChanged(sender As Object, e As EventArgs) Handles checkSucursal.CheckedChanged

        If checkSucursal.Checked = True Then
            cmbFiltroSucursal.Enabled = True
        Else
            cmbFiltroSucursal.SelectedValue = 0
            cmbFiltroSucursal.Enabled = False
            llenarFaltantes(cmbFiltroSucursal.SelectedValue)
        End If

    End Sub

    ''' <summary>
    ''' Fills gridFaltantes and txtTotalFaltante. idSuc only picks which query runs; the filtered
    ''' query reads the branch from cmbFiltroSucursal itself.
    ''' </summary>
    Private Sub llenarFaltantes(Optional ByVal idSuc As Integer = 0)

        Dim sqlLee As MySql.Data.MySqlClient.MySqlDataReader
        Dim total As Decimal = 0.0

        Try

            ' The grid is cleared first, so a failing query leaves it empty while txtTotalFaltante
            ' keeps its previous total.
            gridFaltantes.Rows.Clear()

            If idSuc = 0 Then
                ' Lists active, uncollected shortfalls that are not surpluses, oldest first, each with
                ' what its active payments leave owing. The inner joins drop shortfalls with no
                ' matching user or branch.
                sqlLee = cnx.consulta("select f.id_faltante,f.id_sucursal,f.CANTIDAD - ifnull((select sum(cantidad) from faltantedetallepago where id_faltante=f.id_faltante and id_faltantesucursal = f.id_sucursal and status=1),0) AS FALTANTE,concat(u.NOMBRE,' ',ifnull(u.APELLIDO,'')) as NOMBRE, " _
                                      & "s.NOMBRE AS SUCURSAL, " _
                                      & "case f.tipofaltante " _
                                      & "when 1 then 'CAJA' " _
                                      & "when 2 then 'INVENTARIO' " _
                                      & "when 3 then 'DEPOSITO' " _
                                      & "when 4 then 'PENDIENTE DE RECOGER EN SUCURSAL' " _
                                      & "end as TIPOFALTANTE, " _
                                      & "date_format(f.fechafaltante,'%d/%m/%Y') as fecha, " _
                                      & "f.OBSERVACIONFALTANTE " _
                                      & "from faltante f " _
                                      & "inner join usuario u on (u.id_usuario=f.id_usuario and u.id_sucursal=f.ID_USUARIOSUCURSAL) " _
                                      & "inner join sucursal s on (s.id_sucursal=f.id_sucursalfaltante) " _
                                      & "where f.status=1 and f.cobrado=0 and f.sobrante=0 order by f.fechafaltante,f.id_sucursal asc;")
            Else
                ' Same query plus a filter on id_sucursalfaltante, the branch where the shortfall
                ' happened, rather than f.id_sucursal.
                sqlLee = cnx.consulta("select f.id_faltante,f.id_sucursal,f.CANTIDAD - ifnull((select sum(cantidad) from faltantedetallepago where id_faltante=f.id_faltante and id_faltantesucursal = f.id_sucursal and status=1),0) AS FALTANTE,concat(u.NOMBRE,' ',ifnull(u.APELLIDO,'')) as NOMBRE, " _
                                      & "s.NOMBRE AS SUCURSAL, " _
                                      & "case f.tipofaltante " _
                                      & "when 1 then 'CAJA' " _
                                      & "when 2 then 'INVENTARIO' " _
                                      & "when 3 then 'DEPOSITO' " _
                                      & "when 4 then 'PENDIENTE DE RECOGER EN SUCURSAL' " _
                                      & "end as TIPOFALTANTE, " _
                                      & "date_format(f.fechafaltante,'%d/%m/%Y') as fecha, " _
                                      & "f.OBSERVACIONFALTANTE " _
                                      & "from faltante f " _
                                      & "inner join usuario u on (u.id_usuario=f.id_usuario and u.id_sucursal=f.ID_USUARIOSUCURSAL) " _
                                      & "inner join sucursal s on (s.id_sucursal=f.id_sucursalfaltante) " _
                                      & "where f.status=1 and f.cobrado=0 and f.sobrante=0 " _
                                      & " and f.id_sucursalfaltante='" & cmbFiltroSucursal.SelectedValue _
                                      & "' order by f.fechafaltante,f.id_sucursal asc;")

            End If

            If sqlLee.HasRows Then
                While sqlLee.Read
                    ' The first cell is the tick box, added unticked as 0. The eight reader
                    ' columns fill the rest in query order: id_faltante, id_sucursal, amount still
                    ' owed, name, branch, type, date and note. A tipofaltante outside 1 to 4 gives
                    ' a null type.
                    gridFaltantes.Rows.Add(0, sqlLee.GetValue(0), sqlLee.GetValue(1), sqlLee.GetValue(2), sqlLee.GetValue(3), sqlLee.GetValue(4), sqlLee.GetValue(5), sqlLee.GetValue(6), sqlLee.GetValue(7))
                    ' Example: a shortfall of 500 with active payments of 200 and 100 adds 200 to
                    ' the total. A shortfall with no payments adds its full amount, because ifnull
                    ' turns the missing sum into 0.
                    total = total + sqlLee.GetValue(2)
                End While
            End If

            sqlLee.Close()
            cnx.Desconectar()
            ' The Decimal total is shown through VB's default string conversion, with no explicit
            ' format.
            txtTotalFaltante.Text = total

            ' Colours are applied only when rows exist, and they stay set after the grid is later
            ' emptied.
            With gridFaltantes()
                If .RowCount > 0 Then
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If

            End With

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "llenarFaltantes()")
        End Try

    End Sub

    ''' <summary>
    ''' Writes the same boolean into every row's tick cell. This also runs when limpiar unticks the
    ''' box, just before the grid is reloaded.
    ''' </summary>
    Private Sub checkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles checkTodos.CheckedChanged
        Dim valor As Boolean = False

        If checkTodos.Checked = True Then
            valor = True
        End If

        For Each fila As DataGridViewRow In gridFaltantes.Rows
            fila.Cells(0).Value = valor
        Next

    End Sub

    ''' <summary>
    ''' Committing the edit at once updates the cell's Value as soon as a checkbox is clicked,
    ''' instead of waiting until the cell loses focus.
    ''' </summary>
    Private Sub gridFaltantes_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles gridFaltantes.CurrentCellDirtyStateChanged
        If gridFaltantes.IsCurrentCellDirty Then
            gridFaltantes.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Any click on a data cell toggles the current row's tick; header clicks (RowIndex -1) are
    ''' ignored.
    ''' </summary>
    Private Sub gridFaltantes_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridFaltantes.CellClick

        Try

            If e.RowIndex = -1 Then
                Exit Sub
            End If

            ' Convert.ToInt32 reads True or 1 as 1 and False, 0 or Nothing as 0. For example, a
            ' row ticked by the select-all box holds True, so a click stores 0.
            If Convert.ToInt32(gridFaltantes.Rows(gridFaltantes.CurrentRow.Index).Cells(0).Value) = 0 Then
                gridFaltantes.Rows(gridFaltantes.CurrentRow.Index).Cells(0).Value = 1
            Else
                gridFaltantes.Rows(gridFaltantes.CurrentRow.Index).Cells(0).Value = 0
            End If

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "gridFaltantes_CellClick()")

        End Try

    End Sub

    ''' <summary>
    ''' Enter toggles the current row's tick the same way a click does.
    ''' </summary>
    Private Sub gridFaltantes_KeyDown(sender As Object, e As KeyEventArgs) Handles gridFaltantes.KeyDown
        Try
            If gridFaltantes.CurrentRow.Index = -1 Then
                Exit Sub
            End If

            If e.KeyCode = Keys.Enter Then
                If gridFaltantes.RowCount > 0 Then
                    If Convert.ToInt32(gridFaltantes.Rows(gridFaltantes.CurrentRow.Index).Cells(0).Value) = 0 Then
                        gridFaltantes.Rows(gridFaltantes.CurrentRow.Index).Cells(0).Value = 1
                    Else
                        gridFaltantes.Rows(gridFaltantes.CurrentRow.Index).Cells(0).Value = 0
                    End If
                End If

                ' Suppressing the key press stops the grid from also moving to the next row on
                ' Enter.
                e.SuppressKeyPress = True

            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridSalidas_KeyDown")
        End Try
    End Sub

    ''' <summary>
    ''' The branch combo is filled first, then limpiar sets it to 0 and loads the grid. Only
    ''' branches with venta=1 and status=1 are offered.
    ''' </summary>
    Private Sub FormCobroFaltantes_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        cnx.LlenarCombo("select id_sucursal,nombre from sucursal where venta=1 and status=1;", cmbFiltroSucursal, "nombre", "id_sucursal")
        limpiar()
    End Sub

    Private Sub cmbFiltroSucursal_DropDownClosed(sender As Object, e As EventArgs) Handles cmbFiltroSucursal.DropDownClosed
        ' The grid reloads every time the dropdown closes, even when the branch did not change.
        llenarFaltantes(cmbFiltroSucursal.SelectedValue)
    End Sub

    Private Sub fechaCobro_ValueChanged(sender As Object, e As EventArgs) Handles fechaCobro.ValueChanged
        ' Every date change overwrites the note, replacing anything the user typed.
        txtDetalle.Text = "FALTANTE COBRADO EL DIA " & fechaCobro.Value
    End Sub

    Private Sub btnLimpiarDetalle_Click(sender As Object, e As EventArgs) Handles btnLimpiarDetalle.Click
        txtDetalle.Text = ""
        txtDetalle.Focus()
    End Sub

    Private Sub FormCobroFaltantes_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F1 collects only when the Cobrar button is enabled and visible. F4 still asks for
        ' confirmation before clearing, and Escape closes the form.
        Select Case e.KeyCode
            Case Keys.F1
                If TSCobrar.Enabled = True And TSCobrar.Visible = True Then TSCobrar_Click(sender, e)
            Case Keys.F4
                TSLimpiar_Click(sender, e)
            Case Keys.Escape
                TSSalir_Click(sender, e)
        End Select


    End Sub
End Class
