Imports MySql.Data.MySqlClient
''' <summary>
''' Deposits received in the treasury accounts between two dates: the entries (clave ENT) observed
''' as DEPOSITO that FormDepositoPrincipal and FormDepositoCuentas write, with their total.
''' </summary>
Public Class FormReporteDepositos
    Dim cnx As New ClassConexion

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            ' The query keeps only active entry (ENT) movements whose observation starts with
            ' DEPOSITO. The left joins keep accounts with no bank, shown as TESORERIA, and
            ' movements with no branch, shown with an empty name. IMPORTE is truncated rather than
            ' rounded, so 10.199 gives 10.19.
            Dim depositos As DataTable = cnx.DataTableParametros("select date(m.fechaalta) as FECHA, ifnull(s.nombre, '') as SUCURSAL, ifnull(b.banco, 'TESORERIA') as BANCO, " &
                                        "c.descripcion as CUENTA, truncate(m.importe, 2) as IMPORTE, m.observacion as OBSERVACION " &
                                        "from tesoreriamovimientocuenta m " &
                                        "inner join tesoreriatipomovimiento t on (t.id_tesoreriatipomovimiento = m.id_tesoreriatipomovimiento) " &
                                        "inner join tesoreriacuenta c on (c.id_tesoreriacuenta = m.id_tesoreriacuentamovimiento) " &
                                        "left join tesoreriabanco b on (b.id_tesoreriabanco = c.id_tesoreriabanco) " &
                                        "left join sucursal s on (s.id_sucursal = m.id_sucursal) " &
                                        "where m.status = 1 and t.clave = 'ENT' and m.observacion like 'DEPOSITO%' " &
                                        "and date(m.fechaalta) between ?p0 and ?p1 order by m.fechaalta;", DateInicio.Value.Date, DateFinal.Value.Date)
            DataGridDepositos.DataSource = depositos
            ' Compute returns DBNull when there are no rows. Concatenating "" turns that into an
            ' empty string, and Val turns that into 0, so the label reads "Total: 0.00". A sum of
            ' 1234.5 shows as 1,234.50.
            lblTotal.Text = "Total: " & Format(Val(depositos.Compute("sum(IMPORTE)", "") & ""), "##,##0.00")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
