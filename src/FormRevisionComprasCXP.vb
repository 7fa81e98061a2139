' Shows the active logo and a grid of purchases awaiting review, and lets the user authorize or
' cancel the rows ticked in the AUTORIZA column. The grid combines two sources: invoiced purchases
' from compra with status 2, and payables in cuentaporpagar with status 3 that have no linked
' purchase. Each row's final cell is 0 or 1 to record which source it came from. That flag decides
' whether a double-click can show detail lines, and which tables ActualizarMovimiento updates.
' After any batch update the grid is rebuilt from the database.
Imports MySql.Data.MySqlClient
Public Class FormRevisionComprasCXP

    Dim cnx As New ClassConexion()
    Dim funciones As New ClassFunciones()

    Private Sub FormRevisionComprasCXP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable

        ' Any number of rows can match. Each one overwrites imglogo, so the last row read wins,
        ' and with no rows imglogo keeps whatever it already held.
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In dt.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next

        PictureBox2.Image = imglogo
    End Sub

    Private Sub FormRevisionComprasCXP_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        CargarComprasPendientes()
    End Sub



    Private Sub CargarComprasPendientes()

        'Facturas
        DataGridCompra.Rows.Clear()
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader
        ' The extra join conditions act as filters: only branches with VENTA = 0 and purchases
        ' with status 2. Each row is added with the unticked checkbox value 0 first and the source
        ' flag 0 last.
        dr = cnx.Consulta(" select ID_COMPRA,s.nombre as SUCURSAL,c.ID_SUCURSAL,c.fechaalta,p.NOMBRE as PROVEEDOR,p.id_proveedor, " &
                          " c.factura,c.subtotal,c.descuento,c.iva,c.total, c.status " &
                          "  FROM compra c inner join proveedor p on (c.id_proveedor = p.id_proveedor) " &
                          " inner join sucursal s on (s.ID_SUCURSAL = c.id_sucursal) and s.VENTA=0 and c.status=2 order by ID_COMPRA asc; ")

        If dr.HasRows Then
            While (dr.Read)
                DataGridCompra.Rows.Add(0,
                                    dr.GetValue(0),
                                    dr.GetValue(1),
                                    dr.GetValue(2),
                                    dr.GetValue(3),
                                    dr.GetValue(4),
                                    dr.GetValue(5),
                                    dr.GetValue(6),
                                    dr.GetValue(7),
                                    dr.GetValue(8),
                                    dr.GetValue(9),
                                    dr.GetValue(10),
                                    dr.GetValue(11),
                                    0
                                    )
            End While

        End If
        ' The reader is closed and the connection released before the second query reuses the same
        ' cnx object.
        dr.Close()
        cnx.Desconectar()


        'SIN FACTURA
        dr = cnx.Consulta(" select cp.id_cuentaporpagar, s.nombre as SUCURSAL, s.ID_SUCURSAL, cp.fechaalta, p.razonsocial as PROVEEDOR, p.ID_PROVEEDOR, " &
                            " '' as factura,importe,descuento,iva,total, cp.status  " &
                            " from cuentaporpagar cp inner join proveedor p on (cp.id_proveedor = p.id_proveedor) " &
                            " inner join sucursal s on (s.ID_SUCURSAL = cp.id_sucursal) where id_compra is null and cp.status=3 ; ")

        If dr.HasRows Then
            While (dr.Read)
                DataGridCompra.Rows.Add(0,
                                    dr.GetValue(0),
                                    dr.GetValue(1),
                                    dr.GetValue(2),
                                    dr.GetValue(3),
                                    dr.GetValue(4),
                                    dr.GetValue(5),
                                    dr.GetValue(6),
                                    dr.GetValue(7),
                                    dr.GetValue(8),
                                    dr.GetValue(9),
                                    dr.GetValue(10),
                                    dr.GetValue(11),
                                    1
                                    )
            End While
        End If

        dr.Close()
        cnx.Desconectar()

    End Sub

    Private Sub DataGridCompras_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridCompra.CellDoubleClick
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader
        Dim PROV As Integer
        Dim suc As Integer
        Dim COMP As Integer

        ' A double-click on the column header reports row index -1 and has no data to read.
        If (e.RowIndex = -1) Then
            Exit Sub
        End If

        ' Column 1 holds the purchase or payable id, column 3 the branch id and column 6 the
        ' supplier id, matching the order of cells added in CargarComprasPendientes.
        COMP = DataGridCompra(1, DataGridCompra.CurrentRow.Index).Value
        suc = DataGridCompra(3, DataGridCompra.CurrentRow.Index).Value
        PROV = DataGridCompra(6, DataGridCompra.CurrentRow.Index).Value

        ' The old detail lines and labels are cleared even when the row turns out to have no
        ' details to show.
        DataDetalles.Rows.Clear()
        lblDetalles.Text = ""
        lblDetalles2.Text = ""
        Try
            ' Only invoice rows (source flag 0) have compradetalle lines. For no-invoice rows the
            ' panel stays as it was and only the clearing above takes effect.
            If (DataGridCompra(13, DataGridCompra.CurrentRow.Index).Value = 0) Then ' solo las de tipo factura
                dr = cnx.Consulta(" select nombre,cd.cantidadtotal,cd.iva,cd.importe " &
                             " from compradetalle cd " &
                             " inner join compra c on (c.id_compra = cd.id_compra and cd.id_sucursal = c.id_sucursal) " &
                             " inner join articulo a on (cd.id_articulo=a.id_articulo) " &
                             " where cd.id_compra=" & COMP & " and cd.id_sucursal =" & suc & " and id_proveedor=" & PROV & " ; ")
                If dr.HasRows Then
                    While (dr.Read)
                        DataDetalles.Rows.Add(dr.GetValue(0),
                                   dr.GetValue(1),
                                   dr.GetValue(2),
                                   dr.GetValue(3)
                                   )
                    End While
                End If
                dr.Close()
                cnx.Desconectar()

                ' Column 7 is the invoice number and column 5 the supplier name.
                lblDetalles.Text = "Compra con factura: " & DataGridCompra(7, DataGridCompra.CurrentRow.Index).Value
                lblDetalles2.Text = "Proveedor: " & DataGridCompra(5, DataGridCompra.CurrentRow.Index).Value
                PanelDetalles.Visible = True
            End If


        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_CellDoubleClick")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_CellDoubleClick")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        PanelDetalles.Visible = False
    End Sub

    Private Sub DataGridCompra_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridCompra.CellValueChanged
        'Valida CheckBox
        If (e.RowIndex = -1) Then
            Exit Sub
        End If

        ' Any column other than the checkbox is ignored. Ticking a row tints it light blue, and
        ' unticking it resets it to white.
        If (DataGridCompra.Columns.Item(e.ColumnIndex).Name = "AUTORIZA") Then
            Dim row As DataGridViewRow = Me.DataGridCompra.Rows(e.RowIndex)
            Dim cellCheck As DataGridViewCheckBoxCell = TryCast(row.Cells("AUTORIZA"), DataGridViewCheckBoxCell)
            If CBool(cellCheck.Value) Then
                DataGridCompra.CurrentRow.DefaultCellStyle.BackColor = Color.LightBlue
            Else
                DataGridCompra.CurrentRow.DefaultCellStyle.BackColor = Color.White
            End If
        End If
    End Sub

    Private Sub DataGridCompra_CurrentCellDirtyStateChanged(ByVal sender As System.Object,
     ByVal e As System.EventArgs) Handles DataGridCompra.CurrentCellDirtyStateChanged
        ' A checkbox edit stays pending until the cell loses focus. Committing it here makes the
        ' tint change on the click itself.
        If DataGridCompra.IsCurrentCellDirty Then
            'This fires the cell value changed handler
            DataGridCompra.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        If PanelDetalles.Visible = True Then
            PanelDetalles.Visible = False
        End If
        ' The detail panel is hidden so it does not stay open over rows that are about to be
        ' reloaded.
        Autorizar()
    End Sub

    Private Sub Autorizar()
        Dim folio As Integer
        Dim Prov As Integer
        Dim Suc As Integer
        Dim Compraprov As Boolean
        Dim cellCheck As DataGridViewCheckBoxCell
        ' Nothing changes unless the confirmation returns Ok. Rows that are not ticked are
        ' skipped.
        If funciones.MensajeRespuesta("¿Realmente desea AUTORIZAR estas compras para pasarlas al inventario?") = MsgBoxResult.Ok Then
            For Each row As DataGridViewRow In DataGridCompra.Rows
                cellCheck = TryCast(row.Cells("AUTORIZA"), DataGridViewCheckBoxCell)
                If Convert.ToBoolean(cellCheck.Value) Then
                    folio = row.Cells("FOLIO").Value
                    Suc = row.Cells("ID_SUCURSAL").Value
                    Prov = row.Cells("ID_PROVEEDOR").Value
                    ' A PROVSUC value of 0 makes Compraprov True. ActualizarMovimiento then looks
                    ' up the payable by id_compra and also updates compra and compradetalle.
                    If row.Cells("PROVSUC").Value = 0 Then
                        Compraprov = True
                    Else
                        Compraprov = False
                    End If
                    ' Authorizing sets the payable to status 1 and the purchase and its details to
                    ' status 1.
                    ActualizarMovimiento(1, folio, Suc, Prov, 1, Compraprov)
                End If
            Next
            ' Reloading drops the processed rows: purchases are no longer status 2 and payables
            ' are no longer status 3.
            CargarComprasPendientes()
        End If
    End Sub

    Private Sub Cancelar()
        Dim folio As Integer
        Dim Prov As Integer
        Dim Suc As Integer
        Dim Compraprov As Boolean
        Dim cellCheck As DataGridViewCheckBoxCell
        If funciones.MensajeRespuesta("¿Realmente desea CANCELAR estas compras. (NOTA: Estos productos ya se encuentran en inventario)?") = MsgBoxResult.Ok Then
            For Each row As DataGridViewRow In DataGridCompra.Rows
                cellCheck = TryCast(row.Cells("AUTORIZA"), DataGridViewCheckBoxCell)
                If Convert.ToBoolean(cellCheck.Value) Then
                    folio = row.Cells("FOLIO").Value
                    Suc = row.Cells("ID_SUCURSAL").Value
                    Prov = row.Cells("ID_PROVEEDOR").Value
                    If row.Cells("PROVSUC").Value = 0 Then 'Es una compra
                        Compraprov = True
                    Else 'es un pago a proveedor
                        Compraprov = False
                    End If
                    ' Cancelling sets the payable to status 4 and the purchase and its details to
                    ' status 0. Both leave the pending lists after the reload.
                    ActualizarMovimiento(4, folio, Suc, Prov, 0, Compraprov)
                End If
            Next
            CargarComprasPendientes()
        End If
    End Sub

    ''' <summary>
    ''' Status is written to cuentaporpagar and StatusCompra to compra and compradetalle. IDCompra
    ''' is either a purchase id or a payable id, depending on Compra. Example: authorizing purchase
    ''' 57 at branch 2 for supplier 9 sets the payable with id_compra 57 to status 1. It then sets
    ''' compra 57 and its detail lines at branch 2 to status 1.
    ''' </summary>
    Private Sub ActualizarMovimiento(ByVal Status As Integer, ByVal IDCompra As Integer, ByVal IDSuc As Integer, ByVal IDProveedor As Integer, StatusCompra As Integer, Compra As Boolean)
        Try
            ' The three updates run one after another with no shared transaction. If one throws,
            ' the later ones for that row are skipped and logged, and the caller's loop moves on
            ' to the next ticked row.
            If Compra Then
                cnx.manipuladorDatos("update cuentaporpagar set status=" & Status &
                                    ", actualizacion = now(), id_usuarioactualiza='" & IDUsuario & "', id_usuarioactualizasucursal='" &
                                    IDUsuarioSucursal & "', fechaautoriza=now()" &
                                    " where id_compra = " & IDCompra & " and id_sucursal = " & IDSuc & " and id_proveedor  =" & IDProveedor & ";  ", False)

                cnx.manipuladorDatos(" update compra set status=" & StatusCompra & ", actualizacion = now(), " &
                                      " id_usuarioactualiza=" & IDUsuario & ", id_usuarioactualizasucursal =" & IDUsuarioSucursal &
                                      "  where id_compra =" & IDCompra & " and id_sucursal=" & IDSuc & "  ;  ", False)

                cnx.manipuladorDatos(" update compradetalle set status=" & StatusCompra & ", actualizacion = now() " &
                                        " where id_compra =" & IDCompra & " and id_sucursal=" & IDSuc & "  ;  ", False)
            Else
                ' Here IDCompra carries id_cuentaporpagar, because these rows came from the query
                ' of payables that have no purchase.
                cnx.manipuladorDatos("update cuentaporpagar set status=" & Status &
                                    ", actualizacion = now(), id_usuarioactualiza='" & IDUsuario & "', id_usuarioactualizasucursal='" &
                                    IDUsuarioSucursal & "', fechaautoriza=now()" &
                                    " where id_cuentaporpagar = " & IDCompra & " and id_sucursal = " & IDSuc & " and id_proveedor  =" & IDProveedor & ";  ", False)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ActualizarMovimiento")
        End Try
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        ' Cancel runs over every ticked row in the grid, in the same way as authorize.
        Cancelar()
    End Sub
End Class
