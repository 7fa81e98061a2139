' Lists pending branch orders in a grid and opens the selected one in FormSurtirPedido so it can
' be filled. MostrarPedidos loads the grid when the form is shown and on refresh, picking one of
' two queries by the global Servidor, and then AlternarColores paints each row from its especial
' and FOLIO values. The double-click, Enter, F1 and TSGuardar paths all go through MostrarPedido.
' MostrarPedido reads the current row by column position, so both queries must keep the column
' order FOLIO, ID_SUCURSAL, SUCURSAL, ID_SUCURSALPEDIDO, PEDIDOPARA, fecha, EXTRA, especial.
Imports MySql.Data.MySqlClient

Public Class FormConsultaPedidoSucursal
    ''' <summary>
    ''' Connection helper that supplies DataTable for the grid queries, devolverRegistro for the
    ''' inventory check and Log for caught errors.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private WithEvents cellTextBox As System.Windows.Forms.DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' The grid is first loaded here, once the form is visible, rather than in the constructor.
    ''' </summary>
    Private Sub FormConsultaPedidoSucursal_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        MostrarPedidos()
    End Sub
    ''' <summary>
    ''' Both branches end by recoloring, because setting a new DataSource replaces every row and its
    ''' style.
    ''' </summary>
    Public Sub MostrarPedidos()
        If Servidor = 1 Then
            ' The chosen word is spliced into the SQL as the column name spa.<fecha>. That
            ' column's flag decides whether a branch is expected to have ordered.
            Dim fecha As String = ""
            ' Subtracting one shifts to the previous day's column: on Monday (DayOfWeek 1) the
            ' index is 0 and spa.domingo is read. Saturday (6) gives 5, "viernes"; Case 6 is never
            ' reached by index 6; Sunday (0) gives -1, which shares that case.
            Select Case Date.Now.DayOfWeek - 1
                Case 0
                    fecha = "domingo"
                Case 1
                    fecha = "lunes"
                Case 2
                    fecha = "martes"
                Case 3
                    fecha = "miercoles"
                Case 4
                    fecha = "jueves"
                Case 5
                    fecha = "viernes"
                Case 6, -1
                    fecha = "viernes"
            End Select
            ' The first SELECT builds placeholder rows with FOLIO 0 for selling branches flagged
            ' in today's spa column. Each LEFT JOIN paired with its IS NULL test keeps only
            ' branches with no open non-extra order to branch 16 or 17 dated today or yesterday,
            ' and no active internal sale from 16 or 17 today. For example, on a Tuesday the index
            ' is 1, so a branch with spa.lunes = 1 and no such order appears as a FOLIO 0 row. The
            ' UNION ALL half then adds every active, sent, unfilled order with its real folio.
            DataGridPedidos.DataSource = cnx.DataTable("SELECT 0 AS FOLIO," & vbCrLf &
                                                "    s.ID_SUCURSAL AS ID_SUCURSAL," & vbCrLf &
                                                "    s.NOMBRE AS SUCURSAL," & vbCrLf &
                                                "    0 AS ID_SUCURSALPEDIDO," & vbCrLf &
                                                "            '' AS PEDIDOPARA," & vbCrLf &
                                                "            '' AS fecha," & vbCrLf &
                                                "            '' AS EXTRA," & vbCrLf &
                                                "           0 AS especial" & vbCrLf &
                                                "FROM sucursal s" & vbCrLf &
                                                "INNER JOIN surtido_pedidoautomatico spa ON spa.id_sucursal = s.id_sucursal" & vbCrLf &
                                                "LEFT JOIN pedidosucursal ps ON ps.id_sucursal = s.id_sucursal AND ps.status = 1 AND ps.SURTIDO = 0 AND ps.EXTRA = 0 and ps.ID_SUCURSALPEDIDO IN (16,17) AND DATE(ps.FECHAALTA) IN (CURDATE(),'" & funciones.ConvertirFechaaMysql(Date.Now.AddDays(-1)) & "')" & vbCrLf &
                                                "LEFT JOIN ventainterna v on v.id_sucursalventa = s.id_sucursal AND v.status = 1 and v.id_sucursal IN (16,17) AND DATE(v.fechaalta) = CURDATE()" & vbCrLf &
                                                "WHERE ps.id_pedidosucursal Is NULL AND v.id_ventainterna IS NULL AND s.venta = 1 AND spa." & fecha & " = 1" & vbCrLf &
                                                "UNION ALL" & vbCrLf &
                                                "SELECT FOLIO, ID_SUCURSAL, SUCURSAL, ID_SUCURSALPEDIDO, PEDIDOPARA, fecha, EXTRA, especial" & vbCrLf &
                                                "FROM(" & vbCrLf &
                                                "SELECT" & vbCrLf &
                                                "    ID_PEDIDOSUCURSAL AS FOLIO," & vbCrLf &
                                                "    ps.ID_SUCURSAL AS ID_SUCURSAL," & vbCrLf &
                                                "    S.NOMBRE AS SUCURSAL," & vbCrLf &
                                                "    PS.ID_SUCURSALPEDIDO," & vbCrLf &
                                                "    SU.NOMBRE AS PEDIDOPARA," & vbCrLf &
                                                "    ps.fechaalta AS fecha," & vbCrLf &
                                                "    IF(EXTRA = 1, 'EXTRA', '') AS EXTRA," & vbCrLf &
                                                "            especial" & vbCrLf &
                                                "FROM PEDIDOSUCURSAL ps" & vbCrLf &
                                                "INNER JOIN sucursal s ON (ps.ID_SUCURSAL = s.ID_SUCURSAL)" & vbCrLf &
                                                "INNER JOIN SUCURSAL SU ON (SU.ID_SUCURSAL = PS.ID_SUCURSALPEDIDO)" & vbCrLf &
                                                "            WHERE ps.status = 1 And SURTIDO = 0 And ENVIADO = 1" & vbCrLf &
                                                "ORDER BY s.orden) T;")
        Else
            ' Only sent, unfilled orders addressed to the branch in IDSucursal are listed. No
            ' FOLIO 0 placeholders are produced on this path, so no row turns red here.
            DataGridPedidos.DataSource = cnx.DataTable(" select ID_PEDIDOSUCURSAL AS FOLIO,ps.ID_SUCURSAL as ID_SUCURSAL,S.NOMBRE as SUCURSAL, " &
                                                           " PS.ID_SUCURSALPEDIDO,SU.NOMBRE AS PEDIDOPARA,ps.fechaalta as fecha, " &
                                                           " IF(EXTRA=1,'EXTRA','') AS EXTRA, especial from PEDIDOSUCURSAL ps  " &
                                                           " inner join sucursal s on (ps.ID_SUCURSAL = s.ID_SUCURSAL)  " &
                                                           " INNER JOIN SUCURSAL SU on (SU.ID_SUCURSAL = PS.ID_SUCURSALPEDIDO) " &
                                                           " WHERE ps.status = 1  and SURTIDO = 0 AND ENVIADO=1 and su.ID_SUCURSAL=" & IDSucursal & " order by s.orden;")

        End If
        AlternarColores()
    End Sub
    ''' <summary>
    ''' Odd-indexed rows get LightBlue and even ones LightGoldenrodYellow, but especial = 1 turns
    ''' either to LightGreen, and FOLIO 0 overrides all of them with Red. For example, row 3 with
    ''' especial 0 and folio 52 is LightBlue, while the same row with folio 0 ends up Red.
    ''' </summary>
    Private Sub AlternarColores()
        If DataGridPedidos.Rows.Count > 0 Then
            For i = 0 To DataGridPedidos.Rows.Count - 1
                If i Mod 2 <> 0 Then
                    If DataGridPedidos.Rows(i).Cells("especial").Value = 1 Then
                        DataGridPedidos.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightGreen
                    Else
                        DataGridPedidos.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightBlue
                    End If
                Else
                    If DataGridPedidos.Rows(i).Cells("especial").Value = 1 Then
                        DataGridPedidos.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightGreen
                    Else
                        DataGridPedidos.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightGoldenrodYellow
                    End If
                End If
                ' This runs after the stripe color is set, so a placeholder row is red whatever
                ' its especial value.
                If DataGridPedidos.Rows(i).Cells("folio").Value = 0 Then
                    DataGridPedidos.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.Red
                End If
            Next
        End If
    End Sub
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        MostrarPedido()
    End Sub
    Private Sub MostrarPedido()
        Try
            If DataGridPedidos.RowCount > 0 Then
                ' Column 0 is FOLIO, so the red placeholder rows, which have no order behind them,
                ' do nothing when chosen.
                If DataGridPedidos.Item(0, DataGridPedidos.CurrentRow.Index).Value <> 0 Then
                    ' The order opens only when devolverRegistro returns False for a status 2
                    ' physical inventory of that branch (column 1) dated today. Otherwise a
                    ' message names the branch taken from column 2.
                    If cnx.devolverRegistro(Me.Name, "select id_inventariofisico from inventariofisico where id_sucursal='" & CInt(DataGridPedidos.Item(1, DataGridPedidos.CurrentRow.Index).Value) & "' " & _
                    "and date(fechaalta)=date(now()) and status=2 limit 1") = False Then ' validar si ya se capturo o no el inventario fisico 
                        ' The values go into properties of the FormSurtirPedido default instance
                        ' before the modal ShowDialog. Column 3 is ID_SUCURSALPEDIDO and column 5
                        ' is the order's fecha. The grid is not reloaded after the dialog closes.
                        FormSurtirPedido.IDPedido = DataGridPedidos.Item(0, DataGridPedidos.CurrentRow.Index).Value
                        FormSurtirPedido.IDSucursal = DataGridPedidos.Item(1, DataGridPedidos.CurrentRow.Index).Value
                        FormSurtirPedido.PedidoPara = DataGridPedidos.Item(3, DataGridPedidos.CurrentRow.Index).Value
                        FormSurtirPedido.FechaPedido = DataGridPedidos.Item(5, DataGridPedidos.CurrentRow.Index).Value
                        FormSurtirPedido.ShowDialog()
                    Else
                        ShowMessage.ShowMsg("Ya se a capturado el inventario diario del área: " & DataGridPedidos.Item(2, DataGridPedidos.CurrentRow.Index).Value)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors are written to the log rather than shown, so a failure leaves the form
            ' unchanged with no visible notice.
            cnx.Log(ex.Message, Me.Name, "MostrarCompra")
        End Try
    End Sub

    Private Sub FormConsultaPedidoSucursal_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F1 and F5 act only while their button is both enabled and visible, so hiding or
        ' disabling a toolbar button also turns off its key.
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()
            Case Keys.F1
                If TSGuardar.Enabled = True And TSGuardar.Visible = True Then
                    TSGuardar.PerformClick()
                End If
            Case Keys.F5
                If TSRefrescar.Enabled = True And TSRefrescar.Visible = True Then
                    TSRefrescar.PerformClick()
                End If
        End Select
    End Sub

    Private Sub TSRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSRefrescar.Click
        ' Disabling the button while the query runs also makes the F5 check above skip any repeat
        ' press until reloading ends.
        TSRefrescar.Enabled = False
        MostrarPedidos()
        TSRefrescar.Enabled = True
    End Sub

    ''' <summary>
    ''' A double-click on any cell opens the current row, the same as TSGuardar and F1.
    ''' </summary>
    Private Sub DataGridPedidos_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridPedidos.CellDoubleClick
        MostrarPedido()
    End Sub

    ''' <summary>
    ''' Enter on the grid takes the same path as a double-click.
    ''' </summary>
    Private Sub DataGridPedidos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridPedidos.KeyDown
        If e.KeyCode = Keys.Enter Then
            MostrarPedido()
        End If
    End Sub

End Class
