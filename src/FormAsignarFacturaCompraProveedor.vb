''' <summary>
''' Lets the user find purchase records (compras) by ID, supplier, supplier invoice number, area and
''' registration-date range, then edit each one's supplier invoice number directly in the grid and
''' save it. limpiar resets the filters and calls llenarFacturas, which builds the WHERE clause and
''' binds the result to the grid. The query adds a zero "editado" column. The grid edit handlers set
''' it to 1 when the FACTURA column is edited. TSGuardar writes only flagged rows, both to compra
''' and to the linked payment-receipt details, then calls limpiar to reload. TSGenerar refuses to
''' reload while flagged rows are unsaved, so pending edits are not silently discarded.
''' </summary>
Public Class FormAsignarFacturaCompraProveedor
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub limpiar()
        txtID.Clear()
        txtProveedor.Clear()
        txtFolioFacturaProveedor.Clear()

        ' Sets the start date to the most recent Thursday before today, because DAYOFWEEK counts
        ' Sunday as 1 and Thursday as 5. On a Tuesday (3) the first offset is +2 days; that lands
        ' on or after today, so 7 more days are subtracted, giving last Thursday. On a Friday (6)
        ' the offset is -1, which gives yesterday. On a Thursday the result is the Thursday a week
        ' earlier.
        date1.Value = cnx.DevolverCAMPO(Me.Name, "select if(DATE_ADD(date(now()), INTERVAL -(DAYOFWEEK(date(now()))-5) DAY) >=  date(now()) ,   DATE_ADD(date(now()), INTERVAL -(DAYOFWEEK(date(now()))-5) - 7 DAY) ,  DATE_ADD(date(now()), INTERVAL -(DAYOFWEEK(date(now()))-5) DAY))")
        date2.Value = fechaHora
        ' The union adds a pseudo-area with id 0. llenarFacturas treats 0 as "no area filter",
        ' which is why it is selected right after filling.
        cnx.LlenarCombo("select 0 as id_sucursal,'MOSTRAR TODAS LAS ÁREAS' AS nombre union select id_sucursal,nombre from sucursal where venta=0 and status=1 order by nombre", cmbArea, "nombre", "id_sucursal")
        cmbArea.SelectedValue = 0

        llenarFacturas()
    End Sub

    Private Sub llenarFacturas()
        Dim condiciones As String = ""
        Try
            ' Each text filter is trimmed, escaped and matched as a substring with LIKE. An empty
            ' box adds no condition.
            If Trim(txtID.Text).Length > 0 Then
                condiciones &= " and c.id_compra like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtID.Text)) & "%' "
            End If

            If Trim(txtProveedor.Text).Length > 0 Then
                condiciones &= " and p.nombre like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtProveedor.Text)) & "%' "
            End If

            If Trim(txtFolioFacturaProveedor.Text).Length > 0 Then
                condiciones &= " and c.factura like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtFolioFacturaProveedor.Text)) & "%' "
            End If

            If cmbArea.SelectedValue > 0 Then
                condiciones &= " and c.id_sucursal='" & cmbArea.SelectedValue & "' "
            End If

            ' The range check sits after the other filters but before the query, so an inverted
            ' range leaves the grid showing its previous contents.
            If date2.Value < date1.Value Then
                ShowMessage.ShowMsg("EL RANGO DE FECHAS ES INCORRECTO, " & vbNewLine & "SELECCIONE CORRECTAMENTE Y GENERE LA INFORMACIÓN.", ShowMsgImage.Alert)
                date1.Focus()
                Exit Sub
            End If

            ' Dates are compared on date(c.fechaalta), so both ends of the range are inclusive
            ' whole days whatever the time of registration.
            condiciones &= " and date(c.fechaalta) between '" & funciones.ConvertirFechaaMysql(date1.Value) & "' and '" & funciones.ConvertirFechaaMysql(date2.Value) & "' "

            ' The "0 as editado" column is the per-row change flag that the edit handlers set and
            ' TSGuardar reads. DataGridView column lookup by name ignores case, so "EDITADO" finds
            ' it. TOTAL keeps four decimals only when there is a fractional part: 10.5 becomes
            ' 10.5000, while 10 becomes 10.00.
            DataGridView1.DataSource = cnx.DataTable("select c.id_compra,c.id_sucursal,p.nombre as PROVEEDOR, c.factura as FACTURA, date(c.fechaalta) as FECHA, if(mod(c.total,1) > 0 ,truncate(c.total,4),truncate(c.total,2)) as TOTAL, c.folio as FOLIO, s.nombre as AREA,0 as editado,OBSERVACIONES  from compra c " & _
                                             " inner join proveedor p on (p.id_proveedor = c.id_proveedor) " & _
                                             " inner join sucursal s on (s.id_sucursal=c.id_sucursal) " & _
                                             " where c.status <> 0 and s.venta=0 " & _
                                             " " & condiciones & " order by id_compra desc;")
            funciones.AlternarColoresGrid(DataGridView1)
            DataGridView1.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenarFacturas()")
        End Try
    End Sub

    ''' <summary>
    ''' Esc closes the form, F1 regenerates the list and F9 saves, by clicking the matching toolbar
    ''' buttons so their own checks still apply.
    ''' </summary>
    Private Sub FormAsignarFacturaCompraProveedor_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()
            Case Keys.F1
                TSGenerar.PerformClick()
            Case Keys.F9
                TSGuardar.PerformClick()
        End Select
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormAsignarFacturaCompraProveedor_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        limpiar()
    End Sub

    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Dim columna As Integer = DataGridView1.CurrentCell.ColumnIndex
        Try
            ' Column index 3 is FACTURA in the query's column order, the only column whose edits
            ' mark the row for saving.
            If columna = 3 Then
                DataGridView1.Item("EDITADO", DataGridView1.CurrentRow.Index).Value = 1
            End If
        Catch xe As MySql.Data.MySqlClient.MySqlException
            cnx.Log(xe.Message, Me.Name, "DataGridCompra_CellEndEdit")
        Catch xe As Exception
            cnx.Log(xe.Message, Me.Name, "DataGridCompra_CellEndEdit")
        End Try
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim hayCambios As Boolean = False
        Try
            ' An empty grid stops here, before the loop, so no success message or reload happens.
            If DataGridView1.RowCount <= 0 Then
                ShowMessage.ShowMsg("NO HAY REGISTROS QUE MODIFICAR.", ShowMsgImage.Alert)
                Exit Sub
            End If

            For Each fila As DataGridViewRow In DataGridView1.Rows
                ' Only rows flagged by the edit handlers are written. A flagged row whose invoice
                ' cell is null or Nothing is skipped and does not count as a change.
                If fila.Cells("EDITADO").Value = 1 Then
                    If Not fila.Cells("factura").Value Is DBNull.Value Then
                        If Not (fila.Cells("factura").Value Is Nothing) Then
                            hayCambios = True
                            ' The row is identified by both id_compra and id_sucursal, since a
                            ' purchase is keyed per branch.
                            cnx.manipuladorDatos("update compra set factura='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(CStr(fila.Cells("factura").Value)) & "' " & _
                                                 "where id_compra='" & fila.Cells("id_compra").Value & "' " & _
                                                 "and id_sucursal='" & fila.Cells("id_sucursal").Value & "';", False)
                            ' The same invoice number is copied to the receipt details linked
                            ' through the purchase's payable record, with a fresh actualizacion
                            ' timestamp. Each update is a separate call, so an exception partway
                            ' through leaves earlier rows already written.
                            cnx.manipuladorDatos("update cuentaporpagar cxp " & _
                                                 "inner join contrarecibodetalles cd on (cd.id_cuentaporpagar=cxp.id_cuentaporpagar and cd.id_cuentaporpagarsucursal=cxp.id_sucursal) " & _
                                                 "set cd.factura='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(CStr(fila.Cells("factura").Value)) & "',cd.actualizacion=now() " & _
                                                 "where cxp.id_compra='" & fila.Cells("id_compra").Value & "' " & _
                                                 "and cxp.id_comprasucursal='" & fila.Cells("id_sucursal").Value & "';", False)
                        End If
                    End If
                End If
            Next

            If hayCambios = True Then
                ShowMessage.ShowMsg("SE GUARDÓ LA INFORMACIÓN CORRECTAMENTE", ShowMsgImage.Info)

            End If
            ' Reloading through limpiar rebuilds the grid with all flags back at 0. It also resets
            ' the filters and the date range to their defaults.
            Call limpiar()

        Catch xe As Exception
            cnx.Log(xe.Message, Me.Name, "TSGuardar_Click")
            ShowMessage.ShowMsg("NO SE PUDO GUARDAR TODA LA INFORMACIÓN, " & vbNewLine & "VERIFIQUE LAS FACTURAS Y GUARDE NUEVAMENTE.", ShowMsgImage.Critical)
        End Try
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Dim hayCambios As Boolean = False

        Try
            ' Stops at the first flagged row, since one pending edit is enough to block the
            ' reload.
            For Each fila As DataGridViewRow In DataGridView1.Rows
                If fila.Cells("EDITADO").Value = 1 Then
                    hayCambios = True
                    Exit For
                End If
            Next
            If hayCambios = True Then

                ' A disabled save button means the user may not save. The reload is then refused
                ' rather than throwing the edits away.
                If TSGuardar.Enabled = True Then
                    Dim resp As DialogResult = ShowMessage.ShowMsg("SE HAN DETECTADO MODIFICACIONES EN LAS FACTURAS", "¿DESEA GUARDAR LOS CAMBIOS?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1)

                    ' Either answer leaves without reloading. Yes saves, and the save itself
                    ' reloads through limpiar. No keeps the unsaved edits on screen.
                    If resp = DialogResult.Yes Then
                        TSGuardar.PerformClick()
                        Exit Sub
                    Else
                        Exit Sub
                    End If
                Else
                    ShowMessage.ShowMsg("NO TIENE PERMISO PARA ACTUALIZAR LA INFORMACIÓN", ShowMsgImage.Critical)
                    Exit Sub
                End If
            End If
            Call llenarFacturas()
        Catch xe As Exception
            cnx.Log(xe.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' Committing the edit as soon as the cell turns dirty pushes the typed value into the bound
    ''' row right away. The save loop then reads current values, even for a cell that is still being
    ''' edited.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        If DataGridView1.IsCurrentCellDirty Then
            DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub btnBuscarProveedor_Click(sender As Object, e As EventArgs) Handles btnBuscarProveedor.Click
        Try
            ' After a supplier is chosen, focus moves to the invoice filter so the search can
            ' continue from the keyboard.
            ClassBusquedas.MuestraProveedor(cnx.DataTable("select id_proveedor as NUM, NOMBRE, RAZONSOCIAL, HOMOCLAVE, RFC, EMAIL from proveedor where status=1  and insumo=1 ;"), lblIDProveedor, txtProveedor, 0, 1, Me, 5)
            txtFolioFacturaProveedor.Focus()
        Catch xe As MySql.Data.MySqlClient.MySqlException
            cnx.Log(xe.Message, Me.Name, "btnBuscarProveedor_Click")
        Catch xe As Exception
            cnx.Log(xe.Message, Me.Name, "btnBuscarProveedor_Click")
        End Try
    End Sub

    Private Sub DataGridView1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        Dim columna As Integer = DataGridView1.CurrentCell.ColumnIndex
        Try
            ' Setting the flag when the editor opens, not only when editing ends, marks the row
            ' even if the edit is never finished through CellEndEdit.
            If columna = 3 Then
                DataGridView1.Item("EDITADO", DataGridView1.CurrentRow.Index).Value = 1
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridView1_EditingControlShowing")
        End Try
    End Sub

    Private Sub FormAsignarFacturaCompraProveedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable()
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each active image row overwrites imglogo, so the last row returned is the one displayed.
        For Each imagen In dt.Rows
            imglogo = funciones.Bytes_Imagen(imagen(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
End Class
