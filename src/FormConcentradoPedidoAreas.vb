' Builds a per-article table of the quantities that other non-sales branches ordered from the area
' picked in cmbArea on one date, and can export that table to Excel. The Shown event fills the
' area combo. Generar calls MostrarPedido, which gets its SQL from ConsultaPedido, binds the
' result, formats the columns and then lets quitarRegistros drop zero-total rows. ConsultaPedido
' first reads the branch list and closes the connection. It then builds one subquery column per
' branch plus a TOTAL column that sums them, so the column count depends on the branches.
Imports MySql.Data.MySqlClient
Public Class FormConcentradoPedidoAreas
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        ' MostrarPedido disables the button before querying, and its catch returns before
        ' re-enabling it, so the button is turned back on here.
        If MostrarPedido() = False Then
            TSGenerar.Enabled = True
            ShowMessage.ShowMsg("Surgió un problema al cargar el concentrado." & vbNewLine & "Intentelo de nuevo por favor", ShowMsgImage.Critical)
        End If
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If DataGridConcentradoPedidos.Rows.Count > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridConcentradoPedidos, lblPorcentaje, "", True, True)

        End If
    End Sub
    ''' <summary>
    ''' Returns False only on a MySqlException. Any other exception propagates to the caller.
    ''' </summary>
    Private Function MostrarPedido() As Boolean
        Dim Temp As Integer = 0
        Try
            TSGenerar.Enabled = False
            DataGridConcentradoPedidos.DataSource = cnx.DataTable(ConsultaPedido())
            TSGenerar.Enabled = True
            With DataGridConcentradoPedidos
                If (.RowCount > 0) Then
                    ' The SELECT puts articulo and unidad first, so freezing columns 0 and 1 keeps
                    ' them visible while scrolling across the branch columns.
                    .Columns(0).Frozen = True
                    .Columns(1).Frozen = True
                    .Columns(1).MinimumWidth = 200
                    .Columns(1).MinimumWidth = 100
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow

                    While (Temp <= .ColumnCount - 1)
                        .Columns(Temp).MinimumWidth = 70
                        ' Columns from index 2 on are the numeric branch quantities and TOTAL, so
                        ' they are right-aligned.
                        If (Temp > 1) Then
                            .Columns(Temp).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        End If
                        Temp = Temp + 1
                    End While
                End If
            End With
            quitarRegistros()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarPedido")
            Return False
        End Try
        Return True
    End Function
    Private Sub quitarRegistros()
        If (DataGridConcentradoPedidos.RowCount > 0) Then
            ' Rows are walked backwards so that a removal does not shift rows not yet visited. The row is
            ' deleted from the bound table: Mono's RemoveAt on a bound grid dropped another row.
            For i = DataGridConcentradoPedidos.Rows.Count - 1 To 0 Step -1
                ' The comparison is on the text "0". TOTAL rounds a zero sum with truncate(0,0),
                ' which yields 0, so articles nobody ordered match and are removed.
                If (DataGridConcentradoPedidos.Rows(i).Cells("total").Value IsNot DBNull.Value) Then
                    If (Trim(DataGridConcentradoPedidos.Rows(i).Cells("total").Value.ToString) = "0") Then
                        CType(DataGridConcentradoPedidos.Rows(i).DataBoundItem, DataRowView).Delete()
                    End If
                End If
            Next
        End If
    End Sub
    Private Function ConsultaPedido() As String
        Dim SQLTemp As String = ""
        Dim SQL As String = ""
        Dim SQLAux As String = ""
        Dim Opt As String = ""
        Dim fecha As String = ""
        Dim SurtidoBool As String = ""
        Dim mydatareader As MySqlDataReader
        Dim SucursalTable As New DataTable("SucursalTable")
        Try
            ' With the box unchecked, only orders with surtido=0 are counted.
            If (chekSurtido.Checked = False) Then
                SurtidoBool = " and p.surtido=0 "
            End If
            fecha = funciones.ConvertirFechaaMysql(DateTimePedido.Text)
            If (Not SucursalTable.Columns.Contains("ID_SUCURSAL")) Then
                With SucursalTable
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                    .Columns.Add("CLAVE", Type.GetType("System.String"))
                End With
            Else
                SucursalTable.Rows.Clear()
            End If
            ' Lists non-sales branches other than the selected area, ordered by name. Each one
            ' becomes one column, named by its CLAVE.
            mydatareader = cnx.consulta("select id_sucursal,clave from sucursal where venta=0 and id_sucursal <> '" & cmbArea.SelectedValue & "' order by nombre asc;")
            If (mydatareader.HasRows) Then
                While mydatareader.Read
                    SucursalTable.Rows.Add(mydatareader.GetValue(0), mydatareader.GetValue(1))
                End While
            End If
            mydatareader.Close()
            cnx.Desconectar()
            For Each sucursaltemp As DataRow In SucursalTable.Rows
                ' Each branch's subquery sums pd.cantidad for that branch's orders to the selected
                ' area, for the current inventory article and date. The result is stored in @CLAVE
                ' so TOTAL can reuse it. Fractional sums keep 2 decimals and whole sums keep none,
                ' e.g. 3.456 gives 3.45 and 4.00 gives 4.
                SQLTemp = SQLTemp & ", @" & sucursaltemp(1) &
                " := (select if(mod(ifnull(sum(pd.cantidad),0),1) > 0,truncate(sum(pd.cantidad),2), " & _
                "truncate(sum(pd.cantidad),0)) from pedidosucursal p " & _
                "inner join pedidosucursaldetalle pd " & _
                "on (pd.id_pedidosucursal=p.id_pedidosucursal and pd.id_pedidosucursalsucursal = p.id_sucursal) " & _
                "where p.id_sucursal='" & sucursaltemp(0) & "' and p.id_sucursalpedido='" & cmbArea.SelectedValue & "' " & _
                "and pd.id_articulo=i.id_articulo and date(p.fechaalta)='" & fecha & "' " & SurtidoBool & ") as " & sucursaltemp(1)

                ' Opt is still empty for the first branch, so no leading plus is written. With
                ' branches A and B the result is " ifnull(@A, 0)  +  ifnull(@B, 0)".
                If (SQLAux.Length > 0) Then
                    Opt = "  + "
                End If

                SQLAux = SQLAux & Opt & " ifnull(@" & sucursaltemp(1) & ", 0)"

            Next
            ' quitarRegistros reads TOTAL by name, so it exists even when no branch was found; it is
            ' then 0.
            If (SQLAux.Length > 0) Then
                ' The same rounding rule as the branch columns is applied to the summed
                ' expression, which is repeated in the mod and in both truncate branches.
                SQLAux = ", if(mod(" & SQLAux & ",1) > 0, truncate(" & SQLAux & ",2)," & _
                    "truncate(" & SQLAux & ",0)) as TOTAL "
            Else
                SQLAux = ", 0 as TOTAL "
            End If
            ' Rows come from the selected area's inventory with status=1. The unit label joins the
            ' range unit, the range value (3 decimals if fractional, else an integer) and the base
            ' unit. The left joins keep articles that have no range.
            SQL = "select nombre as articulo, concat(if(ur.unidad is null,'',concat(ur.unidad, ' ')),  " & _
                "if(rango is null,'',concat( if(mod(rango,1) > 0,truncate(rango,3),truncate(rango,0)), '')), ' ' , u.unidad) as unidad " & SQLTemp & _
                SQLAux & _
                "from " & _
                "inventario i " & _
                "inner join articulo a on (a.id_articulo=i.id_articulo) " & _
                "inner join linea l on (a.id_linea = l.id_linea) " & _
                "inner join unidad u on (a.id_unidad = u.id_unidad) " & _
                "left join articulorango art on (art.id_articulo = a.id_articulo) " & _
                "left join unidad ur on (ur.id_unidad = art.id_unidad) " & _
                "where i.id_sucursal='" & cmbArea.SelectedValue & "' and i.status=1;"
            Return SQL
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ConsultaPedido")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Esc closes the form. F1 only generates while the button is visible and enabled, so it cannot
    ''' start a second query while one is running.
    ''' </summary>
    Private Sub FormConcentradoPedidoAreas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir.PerformClick()
        End If
        If e.KeyCode = Keys.F1 Then
            If (TSGenerar.Visible And TSGenerar.Enabled) Then
                TSGenerar.PerformClick()
            End If
        End If
    End Sub

    Private Sub FormConcentradoPedidoAreas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LlenarCombo()
    End Sub

    Private Sub LlenarCombo()
        ' When Servidor is 1, every active non-sales branch is offered. Otherwise only the branch
        ' IDSucursal is offered, and only if it is active and non-sales.
        If (Servidor = 1) Then
            cnx.LlenarCombo("select s.nombre as nombre, s.id_sucursal as id_sucursal from sucursal s where venta=0 and status=1 order by nombre asc;", cmbArea, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select s.nombre as nombre, s.id_sucursal as id_sucursal from sucursal s where s.id_sucursal=" & IDSucursal & " and status=1 and venta=0;", cmbArea, "nombre", "id_sucursal")
        End If

    End Sub
End Class
