''' <summary>
''' Shows the order history (pedidosucursal) for a date range, listing order folios in gridFolios
''' and, when a folio is chosen, that order's article lines in gridPedido. On Shown, the branch
''' combo lists every active branch and is unlocked only when devolverRegistro returns True for the
''' current IDSucursal with servidor=1; otherwise it lists just that branch, and the combo and the
''' "all" checkbox stay disabled. btnBuscar fills gridFolios through llenarFolios, and a click or
''' Enter on a folio row passes its folio and branch columns to MostrarPedido. Changing the branch
''' or either date clears both grids, so they never keep results from an older filter. Each query
''' reads through cnx.consulta, then closes the reader and calls Desconectar, and errors are sent to
''' cnx.Log instead of the user.
''' </summary>
Public Class FormHistoricoPedidos
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormHistoricoPedidos_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Try
            cmbArea.Enabled = False
            checkTodos.Checked = False
            If cnx.devolverRegistro(Me.Name, "select id_sucursal from sucursal where servidor=1 and id_sucursal='" & IDSucursal & "' and status=1;") Then
                cnx.LlenarCombo("select id_sucursal,nombre from sucursal where status=1;", cmbArea, "nombre", "id_sucursal")
                cmbArea.Enabled = True
                checkTodos.Enabled = True
            Else
                cnx.LlenarCombo("select id_sucursal,nombre from sucursal where status=1 and id_sucursal='" & IDSucursal & "';", cmbArea, "nombre", "id_sucursal")
                cmbArea.Enabled = False
                checkTodos.Enabled = False
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormHistoricoPedidos_Shown")
        End Try
    End Sub

    Private Sub btnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscar.Click
        gridFolios.Rows.Clear()
        gridPedido.Rows.Clear()
        llenarFolios()
        gridFolios.Focus()
    End Sub
    Private Sub llenarFolios()
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader
        Dim queryArea As String = ""
        ' The dates become MySQL-format strings compared with date(p.fechaalta), so the time of
        ' day is ignored and both ends are inclusive; if fecha1 is later than fecha2, BETWEEN
        ' matches no rows.
        Dim f1 As String = funciones.ConvertirFechaaMysql(fecha1.Value)
        Dim f2 As String = funciones.ConvertirFechaaMysql(fecha2.Value)

        Try
            ' An empty queryArea drops the branch filter. The filtered version ends in a space, so
            ' in both cases "order by" is separated from the preceding text.
            If checkTodos.Checked = True Then
                queryArea = ""
            Else
                queryArea = " and p.id_sucursal='" & cmbArea.SelectedValue & "' "
            End If
            dr = cnx.consulta("select p.id_pedidosucursal as folio,p.id_sucursal,s2.nombre as sucursal, s.nombre as sucursalpedido, p.fechaalta AS fecha,if(surtido=1,'SI','NO') as surtido,if(extra=1,'SI','NO') as extra from pedidosucursal p inner join sucursal s on (p.id_sucursalpedido = s.id_sucursal) inner join sucursal s2 on (p.id_sucursal = s2.id_sucursal) where p.status=1 and date(p.fechaalta) between '" & f1 & "' and '" & f2 & "' " & queryArea & "order by p.fechaalta;")
            If dr.HasRows = True Then
                While dr.Read
                    ' The column order matters: MostrarPedido later reads column 0 as the folio
                    ' and column 1 as the order's id_sucursal.
                    gridFolios.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6))
                End While
            End If
            dr.Close()
            cnx.Desconectar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenarFolios(" & f1 & "," & f2 & ")")
        End Try
    End Sub

    Private Sub checkTodos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkTodos.CheckedChanged
        If checkTodos.Checked = True Then
            ' Once the box is checked, llenarFolios ignores the combo, whatever value it holds.
            cmbArea.SelectedValue = 0
        End If
    End Sub

    Private Sub gridFolios_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridFolios.CellClick
        If gridFolios.Rows.Count > 0 Then
            ' Column 0 (folio) becomes idPedido and column 1 (branch id) becomes idPedidoSucursal,
            ' both converted implicitly to Integer.
            Call MostrarPedido(gridFolios.Item(0, gridFolios.CurrentRow.Index).Value, gridFolios.Item(1, gridFolios.CurrentRow.Index).Value)
        End If
    End Sub

    Private Sub gridFolios_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles gridFolios.KeyDown
        Try
            If e.KeyValue = Keys.Enter Then
                Call MostrarPedido(gridFolios.Item(0, gridFolios.CurrentRow.Index).Value, gridFolios.Item(1, gridFolios.CurrentRow.Index).Value)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridFolios_KeyDown()")
        End Try

    End Sub

    ''' <summary>
    ''' An order is identified by the folio and branch pair, which is why the detail join matches
    ''' both p.id_pedidosucursal and p.id_sucursal.
    ''' </summary>
    Private Sub MostrarPedido(ByVal idPedido As Integer, ByVal idPedidoSucursal As Integer)
        Dim drPedidos As MySql.Data.MySqlClient.MySqlDataReader
        Dim SelID_SUCURSAL As Integer
        Try

            gridPedido.Rows.Clear()
            ' Only lines where both the order and the detail are active and cantidad > 0 are
            ' listed. For example, an order with three lines, one of them at quantity 0, shows two
            ' rows.
            drPedidos = cnx.consulta("select a.id_articulo, a.nombre, pd.cantidad, pd.rango, pd.unidad, pd.total, p.id_sucursalpedido " & _
                                     " from pedidosucursal p " & _
                                     " inner join sucursal s on (s.id_sucursal = p.id_sucursalpedido) " & _
                                     " inner join pedidosucursaldetalle pd on  (pd.id_pedidosucursal = p.id_pedidosucursal and pd.ID_PEDIDOSUCURSALSUCURSAL = p.id_sucursal) " & _
                                     " inner join articulo a on (a.id_articulo = pd.id_articulo) " & _
                                     " where p.status=1 and pd.status=1 " & _
                                     " and p.id_sucursal='" & idPedidoSucursal & "' and p.id_pedidosucursal='" & idPedido & "' and pd.cantidad > 0;")

            If drPedidos.HasRows = True Then
                While drPedidos.Read

                    SelID_SUCURSAL = drPedidos.GetValue(6)
                    ' The eighth grid column is left empty for each row.
                    gridPedido.Rows.Add(drPedidos.GetValue(0), drPedidos.GetValue(1), drPedidos.GetValue(2), drPedidos.GetValue(3), drPedidos.GetValue(4), drPedidos.GetValue(5), drPedidos.GetValue(6), Nothing)

                End While
            End If
            drPedidos.Close()
            cnx.Desconectar()

            With gridPedido
                ' Striping is reapplied after each load, so an order with no lines still leaves
                ' the grid styled.
                .RowsDefaultCellStyle.BackColor = Color.LightBlue
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarPedido")
        End Try
    End Sub

    Private Sub cmbArea_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles cmbArea.SelectionChangeCommitted
        ' Picking a branch by hand unchecks "all", so the next search filters by that branch.
        checkTodos.Checked = False
        gridFolios.Rows.Clear()
        gridPedido.Rows.Clear()
    End Sub

    Private Sub fecha1_CloseUp(sender As System.Object, e As System.EventArgs) Handles fecha1.CloseUp
        gridFolios.Rows.Clear()
        gridPedido.Rows.Clear()
    End Sub

    Private Sub fecha2_CloseUp(sender As System.Object, e As System.EventArgs) Handles fecha2.CloseUp
        gridFolios.Rows.Clear()
        gridPedido.Rows.Clear()
    End Sub
    Private Sub FormHistoricoPedidos_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyValue = Keys.Escape Then
                ' Escape reuses the exit handler, so the window closes the same way as from the
                ' toolbar.
                TSSalir_Click(sender, e)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormHistoricoPedidos_KeyDown()")
        End Try
    End Sub


    Private Sub FormHistoricoPedidos_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim dtImagen As New DataTable
        dtImagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each active image is assigned in turn, so imglogo ends up as the last row's image. If no
        ' rows come back, imglogo keeps its previous value.
        For Each imagen In dtImagen.Rows
            imglogo = funciones.Bytes_Imagen(imagen(0))
        Next
        PictureBox1.BackgroundImage = imglogo
    End Sub
End Class
