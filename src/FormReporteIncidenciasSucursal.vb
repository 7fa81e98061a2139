''' <summary>
''' Builds a per-user report of records in incidencias_sucursal, with one column per day in the
''' chosen date range, optionally narrowed to a single branch. When the form is shown, limpiar
''' resets both dates to today and fills the branch combo, which includes an "all branches" entry
''' with value 0. TSGenerar_Click assembles the query, binds its result to the grid and styles it,
''' and TSExcel_Click exports that grid. Escape closes the form and F1 runs the report, but only
''' while the generate button is enabled and visible; errors are written through cnx.Log instead of
''' being shown.
''' </summary>
Public Class FormReporteIncidenciasSucursal

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormReporteIncidenciasSucursal_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir.PerformClick()
        End If

        If e.KeyCode = Keys.F1 Then
            If TSGenerar.Enabled = True And TSGenerar.Visible = True Then
                TSGenerar.PerformClick()
            End If
        End If

    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Dim where As String = ""
        Dim sus As String = ""
        Dim aux1 As Date
        Dim aux2 As Date
        Dim today As String = ""

        Try

            If date2.Value < date1.Value Then
                date1.Focus()
                Call ShowMessage.ShowMsg("VERIFIQUE QUE LAS FECHAS SEAN CORRECTAS POR FAVOR", ShowMsgImage.Alert)
                Exit Sub
            End If


            ' Value 0 is the "all branches" row added in limpiar, so no branch filter is applied.
            ' Because this condition is on the left-joined table and sits in WHERE, picking a
            ' branch drops users who have no matching record.
            If cmbSucursal.SelectedValue > 0 Then
                where = " and i.id_sucursal='" & CLng(cmbSucursal.SelectedValue) & "' "
            End If


            If date1.Value <= date2.Value Then
                aux1 = Convert.ToDateTime(date1.Value)
                aux2 = Convert.ToDateTime(date2.Value)

                ' Adds one column per calendar day, both ends included, so a three-day range gives
                ' three columns. Each column is 1 if the user has any record that day, otherwise
                ' null.
                While aux1 <= aux2
                    sus = sus & ", max(if(date(i.fechaalta)='" & funciones.ConvertirFechaaMysql(aux1) & "',1,null)) as '" & funciones.ConvertirFechaaMysql(aux1) & "' "
                    aux1 = aux1.AddDays(1)
                End While
            End If

            ' The left join keeps every active user, even one with no records in range, and
            ' matches only records from the user's own branch. In that case ASISTENCIAS comes out
            ' null rather than 0. Grouping on the user-branch pair gives one row per user.
            today = "select trim(concat(ifnull(u.apellido,''),' ',u.nombre)) as NOMBRE " & sus & ", if(i.id_incidencias_sucursal is null,null,count(i.id_incidencias_sucursal)) as ASISTENCIAS from usuario u left join incidencias_sucursal i on (i.id_usuario=u.id_usuario and i.id_usuariosucursal=u.id_sucursal and date(i.fechaalta) between '" & funciones.ConvertirFechaaMysql(Convert.ToDateTime(date1.Value)) & "' and '" & funciones.ConvertirFechaaMysql(Convert.ToDateTime(date2.Value)) & "') where u.status=1 " & where & " group by concat(u.id_usuario,'-',u.id_sucursal) order by nombre asc; "

            DataGridView1.DataSource = cnx.DataTable(today)

            With DataGridView1
                ' Column 0 is NOMBRE; the day columns after it keep their default width.
                .Columns(0).MinimumWidth = 250
                .RowsDefaultCellStyle.BackColor = Color.LightBlue
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            End With

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub FormReporteIncidenciasSucursal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call limpiar()
    End Sub


    Private Sub limpiar()


        Try

            date1.Value = Now
            date2.Value = Now

            cnx.LlenarCombo("select 0 as id_sucursal,'MOSTRAR TODAS LAS SUCURSALES' as nombre union select id_sucursal,nombre from sucursal where venta=1 and status=1;", cmbSucursal, "nombre", "id_sucursal")
            cmbSucursal.SelectedValue = 0

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiar()")
        End Try


    End Sub


    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click

        ' Exports only when the report has produced rows.
        If DataGridView1.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridView1, lblPorcentaje, "", True, True)
        End If

    End Sub
End Class
