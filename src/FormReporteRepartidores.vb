''' <summary>
''' Builds a per-branch report of type-2 sales with status 1 in a date range, listing each branch's
''' sale count, distinct delivery users, the average per delivery user and each delivery user's own
''' count. Load shows the active logo and fills the branch combo, which has an extra first entry
''' with id 0 meaning all branches. The report button turns the combo and dates into SQL, drops
''' branches without sales and formats the grid by column position. Excel export works from whatever
''' the grid currently shows.
''' </summary>
Public Class FormReporteRepartidores
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
#Region "CONTROLES"
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormReporteRepartidores_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape goes through the exit button, so both ways of closing share one path.
                TSSalir.PerformClick()
            Case Else

        End Select
    End Sub
#End Region

    Private Sub FormReporteRepartidores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each returned row overwrites imglogo, so the last active image is shown; with no rows it
        ' keeps whatever it held before.
        For Each row As Object In dt.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo
        ' The union puts a fake row with id 0 first, which the report treats as "no branch
        ' filter".
        cnx.LlenarCombo("select 0 as id_sucursal,'Mostrar todas las sucursales' as nombre union select id_sucursal,nombre from sucursal where status=1 and venta=1;", cmbSucursal, "nombre", "id_sucursal")
        cmbSucursal.SelectedValue = 0
    End Sub

    Private Sub TSReporte_Click(sender As Object, e As EventArgs) Handles TSReporte.Click
        Dim falta1 As String = ""
        Dim falta2 As String = ""
        Dim filtro As String = ""
        Dim dt As New DataTable
        Try
            ' Only a real branch id (above 0) narrows the query; 0 leaves filtro empty so every
            ' active selling branch is included.
            If cmbSucursal.SelectedValue > 0 Then
                filtro = " and s.id_sucursal='" & CLng(cmbSucursal.SelectedValue) & "' "
            End If
            ' Both dates are inclusive, since the query compares date(v.fechaalta) with BETWEEN.
            falta1 = funciones.ConvertirFechaaMysql(fecha1.Value)
            falta2 = funciones.ConvertirFechaaMysql(fecha2.Value)
            dt = cnx.DataTable("select s.id_sucursal,s.nombre as SUCURSAL, " & _
                               "count(v.id_venta) as 'VENTAS DE DOMICILIO', " & _
                               "count(distinct v.ID_USUARIOREPARTIDOR) as 'NUM. DE REPARTIDORES', " & _
                               "truncate((count(v.id_venta) / count(distinct v.ID_USUARIOREPARTIDOR)),2) as 'PROMEDIO POR REPARTIDOR', " & _
                               "(select group_concat('(',repas.cuantos,') ',repas.usuario) pedidoxrepa from " & _
                               "(select count(t.id_venta) as cuantos, concat(u.nombre,' ',ifnull(u.apellido,'')) as usuario, v.id_sucursal as idsuc " & _
                               " from venta v inner join tiempo t on t.id_venta=v.id_venta " & _
                               "and t.id_ventasucursal=v.id_sucursal inner join usuario u on u.id_usuario=t.id_usuariorepartidor and u.id_sucursal=t.id_usuariorepartidorsucursal " & _
                               "where v.ID_TIPOVENTA = 2 And v.status = 1 and date(v.fechaalta) between '" & falta1 & "' and '" & falta2 & "' " & _
                               "group by t.ID_USUARIOREPARTIDOR,t.id_sucursal) repas " & _
                               "where repas.idsuc=s.id_sucursal) as 'NUM. DE PEDIDOS POR REPARTIDOR' " & _
                               "from sucursal s " & _
                               "left join " & _
                               "(select v.id_venta,v.id_sucursal as id, v.pagototal, t.id_usuariorepartidor " & _
                               "from venta v inner join tiempo t on t.id_venta=v.id_venta and " & _
                               "t.id_ventasucursal=v.id_sucursal where v.ID_TIPOVENTA = 2 And v.status = 1 and date(v.fechaalta) between '" & falta1 & "' and '" & falta2 & "') as v on " & _
                               "v.id=s.id_sucursal where s.status=1 and s.venta=1 " & filtro & "group by s.id_sucursal;")
            For Each row As DataRow In dt.Rows
                ' The left join keeps branches without sales, with both counts 0. Delete only
                ' marks the row, so the For Each can go on, and the grid's default view hides
                ' marked rows.
                If row(2) = 0 And row(3) = 0 Then
                    row.Delete()
                End If
            Next
            DataGridView1.DataSource = dt
            With DataGridView1
                ' Indexes follow the SELECT order: 0 id (hidden), 1 name, 2–4 numbers
                ' right-aligned, 5 the wrapped per-user list.
                .Columns(0).Visible = False
                .Columns(1).MinimumWidth = 150
                .Columns(2).MinimumWidth = 100
                .Columns(3).MinimumWidth = 100
                .Columns(4).MinimumWidth = 100
                .Columns(5).Width = 380
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                .Columns(5).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            End With
            funciones.AlternarColoresGrid(DataGridView1)

        Catch ex As Exception
            ' Errors are logged, the grid is cleared and the user is told the report failed.
            cnx.Log(ex.Message, Me.Name, "TSReporte_Click")
            DataGridView1.DataSource = Nothing
            ShowMessage.ShowMsg("No se pudo generar el reporte.", ShowMsgImage.Critical)
        End Try
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Export runs only when the grid has rows to write.
        If DataGridView1.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridView1, lblPorcentaje, "Reporte pedidos promedio por repartidor", True, True)
        End If
    End Sub
End Class
