Imports MySql.Data.MySqlClient
''' <summary>
''' Compares each account's open balance (tesoreriasaldo with corte = 0) with the one its
''' movements give, counted as FormSaldosCuentas counts them: the SALDO INICIAL not yet in a cut,
''' plus type 2 and minus type 1 movements not yet in a cut. Recalcular stores the computed figure
''' and keeps the gap in diferencia.
''' </summary>
Public Class FormRecalcularSaldos
    Dim cnx As New ClassConexion

    ''' <summary>
    ''' Loading happens on Shown rather than Load, so the grid is filled only once the form is on
    ''' screen.
    ''' </summary>
    Private Sub FormRecalcularSaldos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Calcular()
    End Sub

    Private Sub Calcular()
        Try
            ' Only accounts with an active open balance row appear, because the balance is an
            ' inner join; principal 2 accounts are left out, and accounts without a bank show
            ' TESORERIA. Just the first matching SALDO INICIAL row is taken. Both figures are
            ' truncated, not rounded. For example, 1000 initial + 500 type 2 − 200 type 1 gives
            ' CALCULADO 1300, and with SALDO 1250 the DIFERENCIA is 50.
            DataGridSaldos.DataSource = cnx.DataTable("select ID, BANCO, CUENTA, SALDO, CALCULADO, CALCULADO - SALDO as DIFERENCIA from (" &
                " select tc.id_tesoreriacuenta as ID, ifnull(tb.banco, 'TESORERIA') as BANCO, tc.descripcion as CUENTA, truncate(ts.importe, 2) as SALDO, truncate(" &
                " ifnull((select importe from tesoreriamovimientocuenta where id_tesoreriacuentamovimiento = tc.id_tesoreriacuenta and observacion = 'SALDO INICIAL' and id_corte is null and status = 1 limit 1), 0)" &
                " + ifnull((select sum(importe) from tesoreriamovimientocuenta where id_tesoreriacuentamovimiento = tc.id_tesoreriacuenta and id_tesoreriatipomovimiento = 2 and id_corte is null and status = 1), 0)" &
                " - ifnull((select sum(importe) from tesoreriamovimientocuenta where id_tesoreriacuentamovimiento = tc.id_tesoreriacuenta and id_tesoreriatipomovimiento = 1 and id_corte is null and status = 1), 0), 2) as CALCULADO" &
                " from tesoreriacuenta tc inner join tesoreriasaldo ts on (ts.id_tesoreriacuenta = tc.id_tesoreriacuenta and ts.corte = 0 and ts.status = 1)" &
                " left join tesoreriabanco tb on (tb.id_tesoreriabanco = tc.id_tesoreriabanco)" &
                " where tc.status = 1 and tc.principal <> 2 order by tc.principal desc, tc.descripcion) as saldos;")
        Catch ex As MySqlException
            ' Only MySQL errors are caught and logged here, and the grid keeps whatever it showed
            ' before.
            cnx.Log(ex.Message, Me.Name, "Calcular")
        End Try
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Calcular()
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        ' Nothing is written if the grid is empty or if the answer is anything other than Yes.
        If DataGridSaldos.Rows.Count = 0 OrElse ShowMessage.ShowMsg("¿Desea guardar los saldos calculados?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Try
            For Each fila As DataGridViewRow In DataGridSaldos.Rows
                ' The values come from the grid as last computed, not from a fresh query, and each
                ' update touches only the open, active balance row of that account.
                cnx.manipuladorParametros("update tesoreriasaldo set importe = ?p0, diferencia = ?p1, actualizacion = now(), id_usuario = ?p2, id_usuariosucursal = ?p3 " &
                                          "where id_tesoreriacuenta = ?p4 and corte = 0 and status = 1;",
                                          fila.Cells("CALCULADO").Value, fila.Cells("DIFERENCIA").Value, IDUsuario, IDUsuarioSucursal, fila.Cells("ID").Value)
            Next
            ShowMessage.ShowMsg("Saldos recalculados correctamente.", ShowMsgImage.Info)
        Catch ex As MySqlException
            ' If one update fails, the rows before it stay saved, the rest are skipped and no
            ' success message is shown.
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
        ' After a full save SALDO equals CALCULADO, so DIFERENCIA shows 0 unless movements changed
        ' in the meantime.
        Calcular()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
