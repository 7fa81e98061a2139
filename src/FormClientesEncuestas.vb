''' <summary>
''' Lists the clients of one branch who had status-1 sales of tipo de venta 2 within a date range,
''' with each client's latest active survey time and delivery person, and passes a double-clicked
''' client to FormEncuestas for a survey. Loading the form shows the logo, fills the branch combo
''' and runs the query; the Generar button and F1 run it again. A double-click is refused when the
''' last survey was today; otherwise FormEncuestas labels are filled from grid cells by position.
''' AltaEncuesta records the survey, inserting or updating today's row, then reloads the grid.
''' </summary>
Public Class FormClientesEncuestas
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormClientesEncuestas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        Dim row As Object

        ' If several images have status 1, the loop keeps the last one; with no rows, imglogo
        ' keeps whatever it already held.
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In dt.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        Me.PictureBox1.BackgroundImage = imglogo
        cnx.LlenarCombo("select nombre,id_sucursal from sucursal where venta=1;", cmbSucursal, "nombre", "id_sucursal")
        ' The first grid load filters on whatever branch value this leaves selected.
        cmbSucursal.SelectedValue = 0
        mostrarClientes()
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        mostrarClientes()
    End Sub

    Sub mostrarClientes()
        ' Only the date parts are compared, so the same day for start and end is a valid range.
        If dtpInicio.Value.Date > dtpFin.Value.Date Then
            ShowMsg("La fecha de Inicio no puede ser mayor a la de Fin. Favor de Verificar")
            Exit Sub
        End If
        Try
            ' Grouping by client gives one row per client, so FECHA and TELEFONO come from one of
            ' that client's sales in the range. fechaencuesta is the newest active survey as
            ' dd/mm/yyyy plus a 12-hour time, or empty when there is none. The column order
            ' matters because the double-click handler reads cells 0 to 4 by index.
            DataGridView1.DataSource = cnx.DataTable("select C.ID_CLIENTE,C.ID_SUCURSAL,IFNULL(ALIAS_CLIENTE,concat(c.nombre,' ',ifnull(c.apellido,''))) as CLIENTE, t.TELEFONO,S.NOMBRE AS SUCURSAL,v.fechaalta AS FECHA, " & _
                                                     "ifnull(date_format(max(cc.fechaalta),'%d/%m/%Y %r'),'') as fechaencuesta, " & _
                                                     "ifnull(concat(u.nombre,' ',ifnull(u.apellido,'')),'SIN REPARTIDOR') AS repartidor from venta v " & _
                                                     "inner join cliente c on (c.id_cliente=v.id_cliente and c.id_sucursal=v.id_clientesucursal) " & _
                                                     "inner join telefono t on (t.id_telefono =c.id_telefono and t.id_sucursal=c.id_telefonosucursal) " & _
                                                     "inner join tiempo ti on ti.id_venta=v.id_venta and ti.id_sucursal=v.id_sucursal " & _
                                                     "left join usuario u on u.id_usuario=ti.ID_USUARIOREPARTIDOR and u.id_sucursal=ti.id_usuariorepartidorsucursal INNER JOIN SUCURSAL S ON (S.ID_SUCURSAL=V.ID_SUCURSAL) " & _
                                                      "LEFT JOIN callcenterencuesta cc on (cc.id_cliente=c.id_cliente and cc.id_clientesucursal=c.id_sucursal and cc.status=1) " & _
                                                     "where date(v.fechaalta) Between '" & funciones.ConvertirFechaaMysql(dtpInicio.Value.Date) & "' and '" & funciones.ConvertirFechaaMysql(dtpFin.Value.Date) & "' and v.id_sucursal='" & cmbSucursal.SelectedValue & "' " & _
                                                     "and v.status=1 AND V.ID_TIPOVENTA=2 group by c.id_cliente, c.id_sucursal order by s.nombre;")
            With DataGridView1
                ' The row colours are set only when the query returned rows.
                If .RowCount > 0 Then
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With
            DataGridView1.Focus()
        Catch ex As Exception
            ' Query errors are logged and not shown, so the grid keeps its previous contents.
            cnx.Log(ex.Message, Me.Name, "mostrarClientes()")
        End Try
    End Sub

    Private Sub FormClientesEncuestas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            TSGenerar_Click(sender, e)
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim obse As String = ""
        Try
            ' A RowIndex of -1 means the header was double-clicked.
            If e.RowIndex = -1 Then Exit Sub
            ' An empty survey date means the client has never been surveyed, so the same-day check
            ' is skipped.
            If Trim(DataGridView1.Rows(e.RowIndex).Cells("FECHAENCUESTA").Value.ToString).Length <> 0 Then
                If funciones.ConvertirFechaaMysql(Trim(DataGridView1.Rows(e.RowIndex).Cells("FECHAENCUESTA").Value)) = funciones.ConvertirFechaaMysql(Now) Then
                    MsgBox("YA SE HA REALIZADO UNA ENCUESTA EL DÍA DE HOY AL CLIENTE." & vbCrLf & "INTENTE CON OTRO CLIENTE, POR FAVOR.", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
            ' Indexes 2, 3, 4, 0 and 1 are CLIENTE, TELEFONO, SUCURSAL, ID_CLIENTE and ID_SUCURSAL
            ' from the SELECT.
            FormEncuestas.lbNombre.Text = DataGridView1.Rows(e.RowIndex).Cells(2).Value
            FormEncuestas.lbTelefono.Text = DataGridView1.Rows(e.RowIndex).Cells(3).Value
            FormEncuestas.lbSucursal.Text = DataGridView1.Rows(e.RowIndex).Cells(4).Value
            FormEncuestas.lbIDCliente.Text = DataGridView1.Rows(e.RowIndex).Cells(0).Value
            FormEncuestas.lbIDsucursal.Text = DataGridView1.Rows(e.RowIndex).Cells(1).Value
            FormEncuestas.Show()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridView1_CellDoubleClick")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps one survey row per client per day: when a row already exists for today, its timestamps
    ''' are updated instead of adding a second row.
    ''' </summary>
    Sub AltaEncuesta(ByVal id As Integer, ByVal idSuc As Integer)
        Try
            If Trim(id).Length > 0 Then

                If cnx.devolverRegistro(Name, "select id_usuario from callcenterencuesta where id_cliente='" & id & "' and id_clientesucursal='" & idSuc & "' and date(fechaalta)=date(now());") = False Then
                    cnx.manipuladorDatos("insert into callcenterencuesta set id_sucursal='" & IDSucursal & "',fechaalta=now(), id_usuario='" & IDUsuario & "', id_usuariosucursal='" & IDUsuarioSucursal & "', id_cliente='" & id & "',id_clientesucursal='" & idSuc & "',status=1;", True)
                Else
                    cnx.manipuladorDatos("update callcenterencuesta set fechaalta=now(),actualizacion=now(),id_sucursalactualiza='" & IDSucursal & "',status=1  where id_cliente='" & id & "' and id_clientesucursal='" & idSuc & "'  and date(fechaalta)=date(now());", False)
                End If
            End If
            ' The reload shows the new survey date, so a second double-click on the same client is
            ' refused today.
            mostrarClientes()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AltaEncuesta()")
        End Try
    End Sub
End Class
