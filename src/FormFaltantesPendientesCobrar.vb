' Lists, per person, the outstanding shortfalls of the chosen type that are active, not surplus
' and not yet collected, net of their active payments. The list can be limited to a date range.
' The search button formats both pickers as MySQL dates and runs one grouped query. The rows, a
' blank row and a total row fill the grid, which can then be exported to Excel. On open, the form
' loads the active logo, caps both pickers at the day before fechaHora and fills the type combo.
Imports MySql.Data.MySqlClient
Public Class FormFaltantesPendientesCobrar
    ''' <summary>
    ''' One connection helper is shared by the query, the combo fill and the logo load. Each caller
    ''' closes it itself.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormFaltantesPendientesCobrar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Close()
        End Select
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' Both dates are formatted for MySQL before they are built into the SQL text.
        generarConcentrado(funciones.ConvertirFechaaMysql(fecha1.Value), funciones.ConvertirFechaaMysql(fecha2.Value))
    End Sub

    Private Sub generarConcentrado(date1 As String, date2 As String)
        Dim dr As MySqlDataReader
        Dim total As Decimal = 0.00
        Try
            Me.gridFaltantes.Rows.Clear()

            If CheckTodos.Checked Then
                ' CANTIDAD sums, per person, each shortfall less its active payments, both cut to 2 decimals:
                ' 150.00 - (50.00 + 25.50) = 74.50. The outer ifnull keeps it from being NULL.
                dr = cnx.consulta("select concat(u.nombre,' ',ifnull(u.apellido,'')) as NOMBRE,group_concat(distinct s.nombre) as SUCURSAL, " +
                                "sum(ifnull(truncate((ifnull(truncate(f.cantidad,2),0)- ifnull((select truncate(sum(cantidad),2) from faltantedetallepago where id_faltante=f.id_faltante and id_faltantesucursal = f.id_sucursal and status=1),0)),2),0)) as CANTIDAD, " +
                                " group_concat( distinct case f.tipofaltante when 1 then 'CAJA' when 2 then 'INVENTARIO' when 3 then 'DEPOSITO' end) as TIPOFALTANTE " +
                                " from faltante f inner join usuario u on (u.id_usuario=f.id_usuario and u.id_sucursal=f.ID_USUARIOSUCURSAL) inner join sucursal s on (s.id_sucursal=f.id_sucursalfaltante) where f.status=1 and sobrante=0 and cobrado=0 and tipofaltante = '" & MySqlHelper.EscapeString(Convert.ToString(cmbTipo.SelectedValue)) & "' " &
                                "/*and date(f.fechafaltante) between '" & date1 & "' and '" & date2 & "'*/ " &
                                "group by concat(f.id_usuario,'-',f.id_usuariosucursal) order by s.id_sucursal asc;")
            Else

                ' The date range is inclusive and compares only the date part of fechafaltante.
                ' Grouping by user id plus user branch gives one row per user per branch; SUCURSAL
                ' joins the distinct shortfall branches.
                dr = cnx.consulta("select concat(u.nombre,' ',ifnull(u.apellido,'')) as NOMBRE,group_concat(distinct s.nombre) as SUCURSAL, " +
                                  "sum(ifnull(truncate((ifnull(truncate(f.cantidad,2),0)- ifnull((select truncate(sum(cantidad),2) from faltantedetallepago where id_faltante=f.id_faltante and id_faltantesucursal = f.id_sucursal and status=1),0)),2),0)) as CANTIDAD, " +
                                  " group_concat( distinct case f.tipofaltante when 1 then 'CAJA' when 2 then 'INVENTARIO' when 3 then 'DEPOSITO' end) as TIPOFALTANTE " +
                                  " from faltante f inner join usuario u on (u.id_usuario=f.id_usuario and u.id_sucursal=f.ID_USUARIOSUCURSAL) inner join sucursal s on (s.id_sucursal=f.id_sucursalfaltante) where f.status=1 and sobrante=0 and cobrado=0 and tipofaltante  = '" & MySqlHelper.EscapeString(Convert.ToString(cmbTipo.SelectedValue)) & "' " &
                                  "and date(f.fechafaltante) between '" & date1 & "' and '" & date2 & "' " &
                                  "group by concat(f.id_usuario,'-',f.id_usuariosucursal) order by s.id_sucursal asc;")

            End If

            ' With no rows, neither the blank row nor the total row is added, so the grid stays
            ' empty.
            If dr.HasRows Then
                While dr.Read
                    Me.gridFaltantes.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3))
                    ' Column 2 is CANTIDAD, so two people owing 74.50 and 20.00 give a total of
                    ' 94.50.
                    total = total + dr.GetValue(2)
                End While
                Me.gridFaltantes.Rows.Add(Nothing, Nothing, Nothing, Nothing)
                ' The total goes in the CANTIDAD column, under the amounts it adds up.
                Me.gridFaltantes.Rows.Add(Nothing, "TOTAL DE FALTANTES:", total, Nothing)
            End If
            ' The reader is closed before the connection is released.
            dr.Close()
            cnx.Desconectar()
            With gridFaltantes
                If .RowCount > 0 Then
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With
        Catch ex As Exception

            ' On error the grid keeps whatever rows were added before the failure. The message is
            ' logged with the form and method name.
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "generarConcentrado")

        End Try
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Export runs only when the grid has rows.
        If Me.gridFaltantes.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, gridFaltantes, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub FormFaltantesPendientesCobrar_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Both pickers stop at the day before fechaHora.
        fecha1.MaxDate = fechaHora.AddDays(-1)
        fecha2.MaxDate = fechaHora.AddDays(-1)
        Me.gridFaltantes.Rows.Clear()
        ' Unchecked by default, so a search applies the date range unless the user checks it.
        Me.CheckTodos.Checked = False
        ' The combo shows TIPO and holds ID_TIPOFALTANTE, the value the query compares with
        ' tipofaltante.
        cnx.LlenarCombo("SELECT * FROM TIPOFALTANTE WHERE STATUS=1;", cmbTipo, "TIPO", "ID_TIPOFALTANTE")
    End Sub

    Private Sub FormFaltantesPendientesCobrar_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dtLogo As New DataTable()
        dtLogo = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' Each active image overwrites imglogo, so the last row read is the one shown.
        For Each img As Object In dtLogo.Rows
            imglogo = funciones.Bytes_Imagen(img(0))
        Next
        Me.PictureBox2.Image = imglogo

    End Sub
End Class
