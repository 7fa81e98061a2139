''' <summary>
''' A Windows form that builds a filtered report of recorded events and lets the user export it to
''' Excel or send it by email. When the form is shown, four combo boxes are filled, each with a
''' leading "all" entry whose value is 0, and choosing a criterion reloads the motive combo.
''' Generating the report turns each non-zero filter into an extra AND clause and runs one joined
''' query. The grid is then filled grouped by branch, with blank separator rows and alternating
''' colors. Export and email both read the grid, so they reflect the last generated report.
''' </summary>
Public Class FormReporteSucesos

    Dim cnx As New ClassConexion()
    Dim funciones As New ClassFunciones
    Dim Correo As New ClassCorreoSucesos

    Private Sub FormReporteSucesos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            cnx.LlenarCombo("select 0 as id_sucursal, 'TODAS LAS SUCURSALES' as nombre union select id_sucursal, nombre from sucursal where status = 1", comboSucursal, "nombre", "id_sucursal")
            cnx.LlenarCombo("select 0 as id_criterioaceptacion, 'TODOS LOS CRITERIOS' as tipo_informe union select id_criterioaceptacion, tipo_informe From criterios_aceptacion;", comboCriterio, "tipo_informe", "id_criterioaceptacion")
            ' Every real system gets id 1, so the selected value cannot tell systems apart;
            ' TSGenerar_Click filters on the combo text instead.
            cnx.LlenarCombo("select 0 as id_sistema,'TODOS LOS SISTEMAS' as Sistema union select 1 as id_sistema,sistema from sucesos group by sistema;", comboSistema, "sistema", "id_sistema")
            ' The "all" row is selected from tipo_suceso, so it appears only if that table has
            ' rows; UNION collapses its repeats into one row.
            cnx.LlenarCombo("select 0 as id_tiposuceso,'INCLUIR TODOS' as descripcion from tipo_suceso union select id_tiposuceso, descripcion from tipo_suceso", ComboMotivo, "descripcion", "id_tiposuceso")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "FormReporteSucesos_Shown")
        End Try
    End Sub

    Private Sub comboCriterio_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles comboCriterio.SelectionChangeCommitted
        Try
            If comboCriterio.SelectedValue = 0 Then

                cnx.LlenarCombo("select 0 as id_tiposuceso,'INCLUIR TODOS' as descripcion from tipo_suceso union select id_tiposuceso, descripcion from tipo_suceso", ComboMotivo, "descripcion", "id_tiposuceso")

            Else

                ' CInt forces the selected value to an integer before it is concatenated into the
                ' SQL.
                cnx.LlenarCombo("select 0 as id_tiposuceso,'INCLUIR TODOS' as descripcion from tipo_suceso union select id_tiposuceso, descripcion from tipo_suceso where id_criterioaceptacion = " & CInt(comboCriterio.SelectedValue), ComboMotivo, "descripcion", "id_tiposuceso")

            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "comboCriterio_SelectionChangeCommitted")
        End Try
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            Dim ValorIzq As String
            Dim variable As String
            Dim vssuc As String
            Dim vscrit As String
            Dim vsmotiv As String
            Dim vsistema As String
            Dim fechas As String = ""
            ' When chkTodos is checked, the date pickers are neither validated nor used, and no
            ' date clause is added.
            If chkTodos.Checked = False Then
                If dtpInicio.Value.Date > dtpFin.Value.Date Then
                    ShowMessage.ShowMsg("LA FECHA DE INICIO NO PUEDE SER MAYOR A LA FINAL. FAVOR DE VERIFICAR", ShowMsgImage.Alert)
                    Return
                End If
                ' Only the date part of fechaalta is compared and BETWEEN includes both ends, so
                ' equal start and end dates select that single day.
                fechas = " and date(su.fechaalta) between '" & funciones.ConvertirFechaaMysql(dtpInicio.Value) & "' and '" & funciones.ConvertirFechaaMysql(dtpFin.Value) & "'"
            Else
                fechas = ""
            End If

            dgvSucesos.Rows.Clear()

            If comboSucursal.SelectedValue = 0 Then
                vssuc = ""
            Else
                vssuc = " and su.id_sucursal = " & CInt(comboSucursal.SelectedValue)
            End If
            If comboCriterio.SelectedValue = 0 Then
                vscrit = ""
            Else
                vscrit = " and su.id_criterioaceptacion = " & CInt(comboCriterio.SelectedValue)
            End If

            If ComboMotivo.SelectedValue = 0 Then
                vsmotiv = ""
            Else
                vsmotiv = " and ts.id_tiposuceso = " & CInt(ComboMotivo.SelectedValue)
            End If

            ' Systems are matched by the displayed text because their combo values are all 1.
            If comboSistema.Text = "TODOS LOS SISTEMAS" Then

                vsistema = ""

            Else

                ' Backslashes and single quotes are doubled so the system name stays inside the
                ' MySQL string literal.
                vsistema = " and su.sistema = '" & comboSistema.Text.Replace("\", "\\").Replace("'", "''") & "'"

            End If

            ' The inner joins drop events lacking a matching branch, criterion, motive or event
            ' type. The left join keeps events without a matching user, leaving USUARIO null.
            ' Ordering by branch keeps each branch's rows together, which the separator logic
            ' relies on.
            variable = "select s.nombre as SUCURSAL_AREA,su.sistema as SISTEMA,ts.descripcion as SUCESO,u.nombre as USUARIO,sm.motivo as MOTIVO,su.detalles as DETALLES,su.fechaalta as FECHA from sucesos su inner join sucursal s on su.id_sucursal = s.id_sucursal inner join criterios_aceptacion ca on su.id_criterioaceptacion = ca.id_criterioaceptacion inner join sucesos_motivos sm on su.id_motivo = sm.id_motivo inner join tipo_suceso ts on sm.id_tiposuceso = ts.id_tiposuceso left join usuario u on su.id_usuario = u.id_usuario and su.id_usuariosucursal = u.id_sucursal where su.status = 1 " & vssuc & vscrit & vsmotiv & vsistema & fechas & " order by su.id_sucursal, su.fechaalta"
            Dim tabla As DataTable = cnx.DataTable(variable)
            If tabla.Rows.Count > 0 Then
                For Each dr As DataRow In tabla.Rows

                    ValorIzq = dr(0)

                    If dgvSucesos.Rows.Count > 0 Then

                        ' A blank row is inserted whenever the branch name differs from the last
                        ' grid row. For example, branches A, A, B become A, A, blank, B.
                        If ValorIzq <> dgvSucesos.Rows(dgvSucesos.RowCount - 1).Cells("SUCURSAL_AREA").Value Then
                            dgvSucesos.Rows.Add("", "", "", "", "", "", "")
                        End If

                    End If

                    dgvSucesos.Rows.Add(dr(0), dr(1), dr(2), dr(3), dr(4), dr(5), dr(6))
                Next

            End If

            ' Blank separator rows turn green. Other rows turn blue on even indexes and yellow on
            ' odd ones, and the index also counts separators.
            For n As Integer = 0 To dgvSucesos.Rows.Count - 1


                If (n Mod 2 = 0) Then

                    If dgvSucesos.Rows(n).Cells(0).Value = "" Then

                        dgvSucesos.Rows(n).DefaultCellStyle.BackColor = Color.LightGreen

                    Else

                        dgvSucesos.Rows(n).DefaultCellStyle.BackColor = Color.LightBlue

                    End If

                Else

                    If dgvSucesos.Rows(n).Cells(0).Value = "" Then

                        dgvSucesos.Rows(n).DefaultCellStyle.BackColor = Color.LightGreen

                    Else

                        dgvSucesos.Rows(n).DefaultCellStyle.BackColor = Color.LightYellow

                    End If
                End If
            Next

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TSGenerar_Click")

        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        ' The form is disposed before Close is called.
        Dispose()
        Close()
    End Sub

    Private Sub TSExportar_Click(sender As Object, e As EventArgs) Handles TSExportar.Click
        Try
            If dgvSucesos.Rows.Count > 0 Then
                ' The whole grid, including the blank separator rows, is passed to the Excel
                ' export.
                funciones.GuardarExcel(ProgressBarAreas, dgvSucesos, lblPorcentaje, "", True, True)
            Else
                ShowMessage.ShowMsg("NO HAY INFORMACIÓN PARA EXPORTAR. FAVOR DE VERIFICAR", ShowMsgImage.Alert)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TSExportar_Click")
        End Try
    End Sub

    Private Sub TSCorreo_Click(sender As Object, e As EventArgs) Handles TSCorreo.Click
        Try
            If dgvSucesos.Rows.Count > 0 Then
                ' The grid, separators included, is converted to a table for the email body.
                ' "CORREO ENVIADO" is shown whenever ArmarCorreo returns without throwing.
                Dim dt As DataTable = funciones.gridAdatatable(dgvSucesos)
                Correo.ArmarCorreo("INFORMACION DE SUCESOS", dt, True)
                ShowMessage.ShowMsg("CORREO ENVIADO", ShowMsgImage.Info)
            Else
                ShowMessage.ShowMsg("NO HAY INFORMACIÓN PARA ENVIAR POR CORREO", ShowMsgImage.Alert)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TSCorreo_Click")
        End Try
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If chkTodos.Checked Then
            ' Disabling Panel1 matches TSGenerar_Click ignoring the date range while chkTodos is
            ' checked.
            Panel1.Enabled = False
        Else
            Panel1.Enabled = True
        End If
    End Sub
End Class
