''' <summary>
''' Lets a user review purchases with status 3 from branches whose VENTA flag is 0, look at their
''' lines, and authorize or cancel the checked ones in bulk. CargarComprasPendientes fills the grid
''' when the form is shown, and a double-click loads the selected purchase's lines into a detail
''' panel. For each checked row, authorizing runs ActualizarMovimiento, actualizarVentaCompra and
''' InventarioAumenta in that order and then reloads the grid. Cancelling runs only the first two,
''' with status 0, and needs a reason typed in txtMotivo. The AUTORIZA checkbox column is the state
''' that drives both bulk actions, and each reload clears it.
''' </summary>
Public Class FormRevisionCompras

    ''' <summary>
    ''' Handles every query, update, disconnect and error log in this form.
    ''' </summary>
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    ''' <summary>
    ''' One instance is reused by InventarioAumenta, which overwrites its article, quantity and
    ''' branch properties before each ActualizaAumentaInventario call.
    ''' </summary>
    Private inventario As New ClassInventario

    ''' <summary>
    ''' Loading on Shown rather than Load runs the query after the form is first displayed; the logo
    ''' is set separately in Load.
    ''' </summary>
    Private Sub FormRevisionCompras_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        CargarComprasPendientes()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch, so checked boxes and row colors are lost on every call. It
    ''' also serves as the refresh step after authorizing or cancelling, and it empties txtMotivo.
    ''' </summary>
    Private Sub CargarComprasPendientes()
        DataGridCompra.Rows.Clear()
        Try
            txtMotivo.Text = ""
            Dim consulta As MySql.Data.MySqlClient.MySqlDataReader
            ' The column order here fixes the grid positions used elsewhere. Grid column 0 is the
            ' checkbox, so field k lands in column k+1: ID_COMPRA is column 1, c.ID_SUCURSAL 3,
            ' PROVEEDOR 5, id_proveedor 6 and factura 7.
            consulta = cnx.consulta(" select ID_COMPRA,s.nombre as SUCURSAL,c.ID_SUCURSAL,c.fechaalta," & _
                                    "p.NOMBRE as PROVEEDOR,p.id_proveedor,  c.factura,c.subtotal,c.descuento,c.iva,c.total,c.status   " & _
                                    "FROM compra c inner join proveedor p on (c.id_proveedor = p.id_proveedor)  " & _
                                    "inner join sucursal s on (s.ID_SUCURSAL = c.id_sucursal) and s.VENTA=0 and c.status=3 order by ID_COMPRA asc; ")
            If consulta.HasRows Then
                While consulta.Read
                    ' The leading 0 starts each row's AUTORIZA checkbox unchecked, and
                    ' Convert.ToBoolean(0) later reads it as False.
                    DataGridCompra.Rows.Add(0, consulta.GetValue(0), consulta.GetValue(1), consulta.GetValue(2), consulta.GetValue(3), consulta.GetValue(4), consulta.GetValue(5),
                                            consulta.GetValue(6), consulta.GetValue(7), consulta.GetValue(8), consulta.GetValue(9), consulta.GetValue(10), consulta.GetValue(11))

                End While
            End If
            consulta.Close()
            cnx.Desconectar()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Errors are only logged, and the grid stays as cleared above, so a failed load shows
            ' an empty list.
            cnx.Log(ex.Message, Name, "CargarComprasPendientes")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "CargarComprasPendientes")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the lines of the double-clicked purchase in PanelDetalles and writes nothing to the
    ''' database.
    ''' </summary>
    Private Sub DataGridCompras_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridCompra.CellDoubleClick
        Dim IDCOMPRA As Integer
        Dim IDSUCURSAL As Integer
        Dim IDPROVEEDOR As Integer

        If DataGridCompra.CurrentRow Is Nothing Then
            Exit Sub
        End If

        ' These positions follow the Rows.Add order in CargarComprasPendientes; changing that
        ' query or the grid columns makes these reads return the wrong values.
        IDCOMPRA = DataGridCompra.Item(1, DataGridCompra.CurrentRow.Index).Value
        IDSUCURSAL = DataGridCompra.Item(3, DataGridCompra.CurrentRow.Index).Value
        IDPROVEEDOR = DataGridCompra.Item(6, DataGridCompra.CurrentRow.Index).Value


        DataDetalles.Rows.Clear()
        lblDetalles.Text = ""
        lblDetalles2.Text = ""
        Try
            Dim consulta As MySql.Data.MySqlClient.MySqlDataReader
            ' Lines are filtered by purchase, branch and provider together, because the join
            ' matches a purchase on both id_compra and id_sucursal.
            consulta = cnx.consulta(" select nombre,cd.cantidadtotal, cd.iva, cd.preciounitario, cd.importe  from compradetalle cd " & _
                                    " inner join compra c on (c.id_compra = cd.id_compra and cd.id_sucursal = c.id_sucursal) " & _
                                    " inner join articulo a on (cd.id_articulo=a.id_articulo) " & _
                                    " where cd.id_compra=" & IDCOMPRA & " and cd.id_sucursal =" & IDSUCURSAL & " and id_proveedor=" & IDPROVEEDOR & " ; ")
            If consulta.HasRows Then
                While consulta.Read
                    DataDetalles.Rows.Add(consulta.GetValue(0), consulta.GetValue(1), consulta.GetValue(2), consulta.GetValue(3),
                                         consulta.GetValue(4))

                End While
            End If
            consulta.Close()
            cnx.Desconectar()
            ' The labels are filled only after the query succeeds: the invoice comes from column 7
            ' and the provider name from column 5 of the selected row.
            lblDetalles.Text = "Compra con factura: " & DataGridCompra.Item(7, DataGridCompra.CurrentRow.Index).Value
            lblDetalles2.Text = "Proveedor: " & DataGridCompra.Item(5, DataGridCompra.CurrentRow.Index).Value
            PanelDetalles.Visible = True
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "DataGridCompra_CellDoubleClick")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridCompra_CellDoubleClick")
        End Try
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Only hides the panel; its rows are cleared on the next double-click.
    ''' </summary>
    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        PanelDetalles.Visible = False
    End Sub

    ''' <summary>
    ''' Tints the row light blue while AUTORIZA is checked and white when it is unchecked. Events
    ''' for the header row (index -1) are ignored.
    ''' </summary>
    Private Sub DataGridCompra_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridCompra.CellValueChanged
        If e.RowIndex = -1 Then
            Return
        End If
        If Me.DataGridCompra.Columns(e.ColumnIndex).Name = "AUTORIZA" Then
            Dim row As DataGridViewRow = DataGridCompra.Rows(e.RowIndex)
            Dim isSelected As DataGridViewCheckBoxCell = TryCast(row.Cells("AUTORIZA"), DataGridViewCheckBoxCell)
            If CBool(isSelected.Value) Then
                DataGridCompra.CurrentRow.DefaultCellStyle.BackColor = Color.LightBlue
            Else
                DataGridCompra.CurrentRow.DefaultCellStyle.BackColor = Color.White
            End If
        End If
    End Sub
    ''' <summary>
    ''' A checkbox edit stays uncommitted until the cell loses focus, so CellValueChanged would not
    ''' fire on the click itself. Committing here makes the row color follow each click at once.
    ''' </summary>
    Private Sub DataGridCompra_CurrentCellDirtyStateChanged( _
     ByVal sender As Object, ByVal e As EventArgs) Handles DataGridCompra.CurrentCellDirtyStateChanged
        If Me.DataGridCompra.IsCurrentCellDirty Then
            Me.DataGridCompra.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    ''' <summary>
    ''' F9 also reaches this handler through FormRevisionCompras_KeyDown. The detail panel is hidden
    ''' first, and nothing more happens when the grid is empty.
    ''' </summary>
    Private Sub TSInsertar_Click(sender As System.Object, e As System.EventArgs) Handles TSInsertar.Click
        Try

            If PanelDetalles.Visible = True Then
                PanelDetalles.Visible = False
            End If
            If DataGridCompra.RowCount > 0 Then
                Autorizar()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TSInsertar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Each checked row is processed on its own. Its movement records get status 1 and the purchase
    ''' gets status 2, linked internal sales get status 1, and each purchase line's quantity is
    ''' added to inventory at that branch. Every callee catches its own errors, so a failure in one
    ''' step stops neither the later steps nor the remaining rows.
    ''' </summary>
    Private Sub Autorizar()
        Try
            Dim value As Boolean
            Dim idcompra As Integer
            Dim idsuc As Integer
            Dim idproveedor As Integer
            If funciones.MensajeRespuesta("¿Realmente desea AUTORIZAR estas compras para pasarlas al inventario?") = MsgBoxResult.Ok Then
                For Each row As DataGridViewRow In Me.DataGridCompra.Rows
                    Dim Checkbox As DataGridViewCheckBoxCell = TryCast(row.Cells("AUTORIZA"), DataGridViewCheckBoxCell)
                    ' A checkbox whose value is Nothing converts to False, so its row is skipped.
                    value = Convert.ToBoolean(Checkbox.Value)
                    If value = True Then
                        ' Cells are read by column name here but by position in the double-click
                        ' handler, so both must keep pointing at the same columns.
                        idcompra = row.Cells("FOLIO").Value
                        idsuc = row.Cells("ID_SUCURSAL").Value
                        idproveedor = row.Cells("ID_PROVEEDOR").Value

                        ActualizarMovimiento(1, idcompra, idsuc, idproveedor, 2, "")
                        actualizarVentaCompra(1, idcompra, idsuc)
                        InventarioAumenta(idcompra, idsuc, idproveedor)
                    End If
                Next
                ' Rows whose status was changed by the updates no longer match the pending query
                ' and drop out; the remaining rows come back unchecked.
                CargarComprasPendientes()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Autorizar()")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same loop as Autorizar, but the movement and purchase records get status 0 along
    ''' with the trimmed cancellation reason, and linked internal sales get status 0. Inventory is
    ''' not touched.
    ''' </summary>
    Private Sub Cancelar()
        Try
            Dim value As Boolean
            Dim idcompra As Integer
            Dim idsuc As Integer
            Dim idproveedor As Integer
            If funciones.MensajeRespuesta("¿Realmente desea CANCELAR las compras seleccionadas? " + ControlChars.NewLine + "(NOTA: Estos productos no pasaran a inventario)") = MsgBoxResult.Ok Then
                For Each row As DataGridViewRow In Me.DataGridCompra.Rows
                    Dim Checkbox As DataGridViewCheckBoxCell = TryCast(row.Cells("AUTORIZA"), DataGridViewCheckBoxCell)
                    value = Convert.ToBoolean(Checkbox.Value)
                    If value = True Then
                        idcompra = row.Cells("FOLIO").Value
                        idsuc = row.Cells("ID_SUCURSAL").Value
                        idproveedor = row.Cells("ID_PROVEEDOR").Value

                        ActualizarMovimiento(0, idcompra, idsuc, idproveedor, 0, Trim(txtMotivo.Text))
                        actualizarVentaCompra(0, idcompra, idsuc)
                    End If
                Next
            End If
            ' This call sits outside the confirmation check, so the grid is reloaded, the checks
            ' cleared and the typed reason emptied even when the user declines.
            CargarComprasPendientes()
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Cancelar()")
        End Try
    End Sub

    ''' <summary>
    ''' Status is written to the four movement-related tables and StatusCompra to compra and
    ''' compradetalle. The movement row is found by tabla='COMPRA' with ID_TABLA equal to the
    ''' purchase id, and each deeper table is reached through nested subqueries starting from it.
    ''' </summary>
    Private Sub ActualizarMovimiento(ByVal Status As Integer, ByVal IDCompra As Integer, ByVal IDSuc As Integer, ByVal IDProveedor As Integer, ByVal StatusCompra As Integer, ByVal motivo As String)
        Try
            cnx.Desconectar()
            cnx.manipuladorDatos(" update inventariomovimiento set status = " & Status & " , actualizacion=now()  where id_sucursal=" & IDSuc & " and tabla='COMPRA' AND ID_TABLA=" & IDCompra & ";", False)
            ' The subquery is compared with =, so it must return at most one movement per purchase
            ' and branch; MySQL rejects the statement if it returns more.
            cnx.manipuladorDatos(" update inventariomovimientodetalle set status = " & Status & " , actualizacion=now()  where id_sucursal=" & IDSuc & "  and tabla='COMPRADETALLE'  " + _
                                 "AND ID_INVENTARIOMOVIMIENTO=(select ID_INVENTARIOMOVIMIENTO  from inventariomovimiento where id_sucursal=" & IDSuc & " and tabla='COMPRA' AND ID_TABLA=" & IDCompra & "); ", False)

            '--preciosssss para compras
            cnx.manipuladorDatos(" update inventariomovimientodetalleprecio set status = " & Status & ", actualizacion = now()  " + _
                                 " where id_sucursal=" & IDSuc & " and id_inventariomovimientodetalle in  (select id_inventariomovimientodetalle " + _
                                 "from inventariomovimientodetalle  where id_sucursal=" & IDSuc & " and tabla='COMPRADETALLE' AND " + _
                                 " ID_INVENTARIOMOVIMIENTO=(select ID_INVENTARIOMOVIMIENTO from  inventariomovimiento where id_sucursal=" & IDSuc & " " + _
                                 "and tabla='COMPRA' AND ID_TABLA=" & IDCompra & "))", False)

            ' Price-article rows already at status 4 keep their status; all others linked through
            ' the movement's price rows take the new one.
            cnx.manipuladorDatos(" update compraprecioarticulo set status = " & Status & " , actualizacion = now() " + _
                                 " where  id_sucursal = " & IDSuc & " and status <> 4 and " + _
                                 " ID_COMPRAPRECIOARTICULO in (select ID_COMPRAPRECIOARTICULO from inventariomovimientodetalleprecio  " + _
                                 "where id_sucursal=" & IDSuc & " and id_inventariomovimientodetalle in  " + _
                                 "(select id_inventariomovimientodetalle from inventariomovimientodetalle  where id_sucursal=" & IDSuc & " " + _
                                 "and tabla='COMPRADETALLE' AND  ID_INVENTARIOMOVIMIENTO=(select ID_INVENTARIOMOVIMIENTO  " + _
                                 "from inventariomovimiento where id_sucursal=" & IDSuc & " and tabla='COMPRA' AND ID_TABLA=" & IDCompra & ")));", False)

            ' Only cancellation (Status 0) records the cancelling user, the date and the reason;
            ' authorization just stamps the updating user and branch.
            If Status = 0 Then
                ' The reason has its backslashes doubled and then its single quotes doubled, so
                ' text typed as can't\x goes into the statement as 'can''t\\x'.
                cnx.manipuladorDatos(" update compra set status=" & StatusCompra & ", actualizacion = now(), " & _
                                     " id_usuarioactualiza='" & IDUsuario & "',id_usuarioactualizasucursal='" & ModuloVariablesGlobales.IDUsuarioSucursal & "', " & _
                                     " id_usuariocancela='" & IDUsuario & "',id_usuariocancelasucursal='" & ModuloVariablesGlobales.IDUsuarioSucursal & "', " & _
                                     " fechacancela=now(),motivocancelacion='" & Replace(Replace(motivo, "\", "\\"), "'", "''") & "',id_sucursalactualiza='" & ModuloVariablesGlobales.IDSucursal & "'  where id_compra =" & IDCompra & " and id_sucursal=" & IDSuc & "  ;  ", False)
            Else
                cnx.manipuladorDatos(" update compra set status=" & StatusCompra & ", actualizacion = now(), " & _
                                     " id_usuarioactualiza='" & IDUsuario & "',  id_usuarioactualizasucursal='" & ModuloVariablesGlobales.IDUsuarioSucursal & "', " & _
                                     " id_sucursalactualiza='" & ModuloVariablesGlobales.IDSucursal & "'  where id_compra =" & IDCompra & " and id_sucursal=" & IDSuc & "  ;  ", False)
            End If

            cnx.manipuladorDatos(" update compradetalle set status=" & StatusCompra & ", actualizacion = now() " & _
                                 " where id_compra =" & IDCompra & " and id_sucursal=" & IDSuc & "  ;  ", False)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' If any statement throws, the ones after it are skipped and the ones already run are
            ' not undone here. The message shows the user the purchase id.
            cnx.Log(ex.Message, Name, "ActualizarMovimiento")
            ShowMessage.ShowMsg("HUBO UN PROBLEMA AL ACTUALIZAR LA COMPRA " & IDCompra & " " + ControlChars.NewLine +
            "FAVOR DE CONTACTAR AL DEPARTAMENTO DE SISTEMAS", ShowMsgImage.Critical)
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "ActualizarMovimiento")
            ShowMessage.ShowMsg("HUBO UN PROBLEMA AL ACTUALIZAR LA COMPRA " & IDCompra & " " + ControlChars.NewLine +
            "FAVOR DE CONTACTAR AL DEPARTAMENTO DE SISTEMAS", ShowMsgImage.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' A single multi-table UPDATE sets the same Status on the internal sales tied to this purchase
    ''' (matched by id_compra and id_comprasucursal), on their detail rows, and on their inventory
    ''' movements and movement details. Any exception is caught and discarded, so callers continue
    ''' whether or not the update ran.
    ''' </summary>
    Private Sub actualizarVentaCompra(ByVal Status As Integer, ByVal IDCompra As Integer, ByVal IDSuc As Integer)
        Try
            cnx.manipuladorDatos(" update inventariomovimiento as im inner join ventainterna vi on im.id_tabla = vi.ID_VENTAINTERNA AND im.id_sucursal = vi.id_sucursal and im.tabla = 'ventainterna' " +
                                 " inner join ventainternadetalle vid on vi.id_ventainterna = vid.id_ventainterna  AND vi.id_sucursal = vid.id_ventainternasucursal  inner join inventariomovimientodetalle imd on imd.id_inventariomovimiento = im.id_inventariomovimiento" +
                                 " AND imd.id_inventariomovimientosucursal = im.id_sucursal   set im.status = " & Status & ", imd.status = " & Status & ", im.actualizacion = now(), imd.actualizacion = now(), " +
                                 " vi.status = " & Status & ", vid.status = " & Status & ", vi.actualizacion = now(), vid.actualizacion = now(), " +
                                 " vi.id_sucursalactualiza='" & ModuloVariablesGlobales.IDSucursal & "', vid.id_sucursalactualiza='" & ModuloVariablesGlobales.IDSucursal & "'   where vi.id_comprasucursal = '" & IDSuc & "' and vi.id_compra = '" & IDCompra & "';", False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Cancelling needs a reason. Text that is only whitespace counts as empty after Trim, and
    ''' focus is sent back to txtMotivo.
    ''' </summary>
    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
        Try
            If DataGridCompra.RowCount > 0 Then
                If Trim(txtMotivo.Text).Length = 0 Then
                    ShowMessage.ShowMsg("ESPECIFIQUE EL MOTIVO DE CANCELACIÓN POR FAVOR.", ShowMsgImage.Alert)
                    txtMotivo.Focus()
                    Exit Sub
                End If
                Cancelar()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TSEliminar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form, F9 authorizes and Ctrl+Delete cancels. Each goes through the toolbar
    ''' button's click, so the same checks apply, and F9 and Ctrl+Delete are ignored while their
    ''' button is disabled or hidden.
    ''' </summary>
    Private Sub FormRevisionCompras_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()

            Case Keys.F9
                If TSInsertar.Enabled And TSInsertar.Visible Then
                    TSInsertar.PerformClick()
                End If
        End Select

        ' Modifiers must equal exactly Control, so Ctrl+Shift+Delete does not trigger a cancel.
        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control Then
            If TSEliminar.Enabled And TSEliminar.Visible Then
                TSEliminar.PerformClick()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each image row with status 1 is converted in turn, so the last one returned ends up in
    ''' imglogo. With no rows, imglogo keeps its previous value.
    ''' </summary>
    Private Sub FormRevisionCompras_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim dut As New DataTable
        dut = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each imgrow As Object In dut.Rows
            imglogo = funciones.Bytes_Imagen(imgrow(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
    ''' <summary>
    ''' Reads the purchase lines with the same filter as the detail view and buffers them in a
    ''' DataTable. It then raises inventory once per line, using only the article id and the total
    ''' quantity. An article on two lines gets two increments, and a purchase with no lines changes
    ''' nothing.
    ''' </summary>
    Public Sub InventarioAumenta(ByVal IDCompra As Integer, ByVal IDSuc As Integer, ByVal IDProveedor As Integer)
        Dim dt As New DataTable()
        ' Columns added by name alone default to String, so each value is kept as text and
        ' converted back when assigned to the inventario properties.
        dt.Columns.Add("id_articulo")
        dt.Columns.Add("nombre")
        dt.Columns.Add("cantidadtotal")
        dt.Columns.Add("iva")
        dt.Columns.Add("preciounitario")
        dt.Columns.Add("importe")
        Try

            Dim consulta As MySql.Data.MySqlClient.MySqlDataReader
            consulta = cnx.consulta(" select cd.id_articulo as id_articulo,nombre,cd.cantidadtotal as cantidadtotal," & _
                                    " cd.iva as iva, cd.preciounitario as preciounitario, cd.importe as importe " & _
                                    " from compradetalle cd " & _
                                    " inner join compra c on (c.id_compra = cd.id_compra and cd.id_sucursal = c.id_sucursal) " & _
                                    " inner join articulo a on (cd.id_articulo=a.id_articulo) " + _
                                    " where cd.id_compra=" & IDCompra & " and cd.id_sucursal =" & IDSuc & " and id_proveedor=" & IDProveedor & " ; ")
            If consulta.HasRows Then
                While consulta.Read
                    dt.Rows.Add(consulta.GetValue(0), consulta.GetValue(1), consulta.GetValue(2), consulta.GetValue(3),
                                consulta.GetValue(4), consulta.GetValue(5))

                End While
            End If

            'articulos y su cantidad
            If dt.Rows.Count <> 0 Then
                For Each rows As DataRow In dt.Rows
                    With inventario
                        .iID_ARTICULO = rows(0)
                        .dCANTIDADTOTAL = rows(2)
                        .iID_SUCURSAL = IDSuc
                        .ActualizaAumentaInventario()
                    End With
                Next
            End If

            consulta.Close()
            cnx.Desconectar()
        Catch ex As Exception
            ' Errors are only logged; increments already made for earlier lines stay in place.
            cnx.Log(ex.Message, Name, "InventarioAumenta()")
        End Try
    End Sub
End Class
