' Builds and maintains supplier reorder lists for the current branch. CargarPedido reads inventory
' joined with supplier, purchase-unit and type data, works out how much to order, stages the rows
' in PedidoTable and copies to DataGridPedido only the articles that have no open order line,
' shading each supplier group. AltaPedido saves the grid as a new order header with detail lines.
' In search mode llenarCombo lists the folios of a date, BuscarPedido loads one and switches the
' toolbar to save/delete, ModificarPedido writes the rows flagged in column 11 and BajaPedido sets
' the order's status to 0. limpiar resets the shared labels and reloads, and it runs after each of
' these actions.
Imports MySql.Data.MySqlClient
Imports System.Data
Imports BarcodeLib


Public Class FormPedidos
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    Dim inventarios As New ClassInventario
    ''' <summary>
    ''' Read after the FormProveedorArticulo dialog closes, as the compraunidad id whose
    ''' presentation text is copied into the current row. No code in this form assigns it.
    ''' </summary>
    Public idPedido As Integer
    ''' <summary>
    ''' Drives the drop-down list under txtBusqueda that shows matching articles or suppliers. It is
    ''' declared WithEvents so its events can be handled here.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    ''' <summary>
    ''' Drives the drop-down list under txtDetalleArticulo that shows the other suppliers of an
    ''' article. Its onButtonClose event is handled by mClassProveedor_ButtonClose.
    ''' </summary>
    Private WithEvents mClassProveedor As BusquedaGrid
    ''' <summary>
    ''' Staging table for CargarPedido. Reader rows land here first and are then filtered into the
    ''' grid, and the table is emptied at the end of each load so rows never pile up between loads.
    ''' </summary>
    Dim PedidoTable As New System.Data.DataTable("Unidad")

    ''' <summary>
    ''' Both search lists are configured before any text can be typed. CrearDataTablePedido is also
    ''' called again from Shown, and its column guard makes that second call harmless.
    ''' </summary>
    Private Sub FormPedidos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(Me.txtBusqueda, Me.DataGridBusquedaCodigo)
            .AltoLista = 400 ' Alto de la lista
            .ColumnaDefault = 1 'numero de la columna del datagrid que se mostrara
            .ShowToolTip = False  'la lista no se cerrara si el mouse se sale de ella,
            .ShowDialog = True 'Si ocultaresmos la lista antes del datagrid esta se cerrara.
            .Forma = 27
        End With
        mClassProveedor = New BusquedaGrid
        With mClassProveedor
            .Iniciar(Me.txtDetalleArticulo, Me.DataGridDetalles)
            .AltoLista = 250 ' Alto de la lista
            .ColumnaDefault = 1 'numero de la columna del datagrid que se mostrara
            .ShowToolTip = False  'la lista no se cerrara si el mouse se sale de ella,
            .ShowDialog = True 'Si ocultaresmos la lista antes del datagrid esta se cerrara.
            .Forma = 22
        End With
        ' These are called once per form load, before any grid data is loaded.
        inventarios.CrearProveedorPrecioTable()
        inventarios.CrearArticuloVentaPrecioTable()
        CrearDataTablePedido()
    End Sub

    Private Sub CrearDataTablePedido()
        Try
            ' Columns.Add throws on a duplicate name, so the schema is added only when
            ' ID_PROVEEDOR is absent. This keeps the repeated call from Shown from failing and
            ' keeps the column order that CargarPedido relies on when it adds rows by position.
            If PedidoTable.Columns.Contains("ID_PROVEEDOR") Then
            Else
                With PedidoTable
                    .Columns.Add("ID_PROVEEDOR", System.Type.GetType("System.String"))
                    .Columns.Add("PROVEEDOR", System.Type.GetType("System.String"))
                    .Columns.Add("TELEFONO", System.Type.GetType("System.String"))
                    .Columns.Add("ID_ARTICULO", System.Type.GetType("System.String"))
                    .Columns.Add("ARTICULO", System.Type.GetType("System.String"))
                    .Columns.Add("INVENTARIO", System.Type.GetType("System.String"))
                    .Columns.Add("MINIMO", System.Type.GetType("System.String"))
                    .Columns.Add("PEDIDO", System.Type.GetType("System.String"))
                    .Columns.Add("PRESENTACION", System.Type.GetType("System.String"))
                    .Columns.Add("TIPOARTICULO", System.Type.GetType("System.String"))
                    .Columns.Add("OTROSPROVEEDORES", System.Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearDataTablePedido()")
        End Try
    End Sub
    ''' <summary>
    ''' Filtro=False loads every non-production article of the branch. With Filtro=True,
    ''' Proveedor=True keeps the supplier whose id is in lblID, and Proveedor=False keeps the
    ''' article whose id is in lblID. The grid is cleared first, so repeated calls never duplicate
    ''' rows.
    ''' </summary>
    Private Sub CargarPedido(ByVal IDSucursal As Integer, Optional ByVal Filtro As Boolean = False, Optional ByVal Proveedor As Boolean = False)
        Dim vUltimoProveedor As String = ""
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader
        DataGridPedido.Rows.Clear()
        Dim filtroQuery As String = ""
        If Filtro And Proveedor Then
            filtroQuery = " and ap.id_proveedor = " & lblID.Text & ""
        ElseIf Filtro And Proveedor = False Then
            filtroQuery = " and i.id_articulo = " & lblID.Text & " "
        End If

        ' The pedido column is max(reorden-existencia,0), divided by the purchase unit size when
        ' there is one and rounded up. Example: reorden 50, existencia 20, piezas 12, rango 0.5
        ' gives 30 / 6 = 5 units; with existencia 60 it gives 0.
        dr = cnx.consulta(" select p.id_proveedor,if(p.nombre is null,'',p.nombre) as proveedor, p.telefono, i.id_articulo, a.nombre as articulo, " & _
                            "i.existencia as inventario,i.minimo, " & _
                            " if(rango is null, if(reorden - existencia < 0,0,reorden - existencia), " & _
                            " ceil(if(reorden - existencia < 0,0,reorden - existencia) / round(if(piezas is null,1,piezas) * rango, 4))) as pedido,   " & _
                            " if(cu.rango is null, ua.unidad , " & _
                            " concat(  if(u.unidad is null, '', concat(u.unidad, ' con ' )), " & _
                            "if(cu.piezas is null, '', cu.piezas), ' ', " & _
                            " if(up.unidad is null, ' ' ,concat(up.unidad , ' de ')), " & _
                            "if(cu.rango is null, '' , cu.rango), ' = ', " & _
                            " round(if(piezas is null, 1, piezas) * rango, 4)  )) " & _
                            " as presentacion,  tap.tipo as tipoarticulo, 'otros' as otrosproveedores " & _
                            " from inventario i " & _
                            " left join articuloproveedor ap " & _
                            " on (i.id_articulo = ap.id_articulo)  " & _
                            " left join proveedor p on ( p.id_proveedor = ap.id_proveedor) " & _
                            " inner join articulo a on (a.id_articulo = i.id_articulo)   " & _
                            " left join compraunidad cu on (cu.id_proveedor = ap.id_proveedor and cu.id_articulo = ap.id_articulo)  " & _
                            " left join unidad u on (u.id_unidad = cu.id_unidad)   " & _
                            " left join unidad up on (up.id_unidad = cu.id_unidadpiezas)  " & _
                            " left join proveedortipoarticulo pta on (pta.id_proveedortipoarticulo = ap.id_proveedortipoarticulo) " & _
                            " left join tipoarticuloproveedor tap on (tap.id_tipoarticuloproveedor = pta.id_tipoarticuloproveedor)  " & _
                            " left join unidad ua on (ua.id_unidad = a.id_unidad) " & _
                            " where i.id_sucursal = " & IDSucursal & " " & _
                            " and   if(ap.status is null,1,ap.status)=1 and if(cu.status is null,1,cu.status)=1 and a.produccion = 0 " & _
                            filtroQuery & " order by proveedor desc,tipoarticulo ;")
        ' Values are added by position, so the SELECT column order must match the eleven
        ' PedidoTable columns.
        If dr.HasRows Then
            While dr.Read
                PedidoTable.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7), dr.GetValue(8), dr.GetValue(9), dr.GetValue(10))
            End While
        End If
        ' The reader is closed before the connection is released. The loop below runs its own
        ' queries through cnx, one per staged row.
        dr.Close()
        cnx.Desconectar()
        ' Counts only the rows actually added to the grid, so fila-1 always points at the last
        ' visible row, not the last staged one.
        Dim fila As Integer = 0


        Dim Rowsg As String
        For Each row As DataRow In PedidoTable.Rows
            ' A non-empty result means the article already has an active, unfilled line in some
            ' order, for any supplier. Such articles are left out of the suggestion list.
            Rowsg = cnx.DevolverCAMPO(Me.Name, "select * from pedidoproveedordetalle where id_articulo = " & row(3) & " and surtido = 0 and status =1")

            If Rowsg.Length = 0 Then
                ' The trailing 0 fills the MODIFICADO column, which marks the row as unchanged.
                DataGridPedido.Rows.Add(row(0), row(1), row(2), row(3), row(4), row(5), row(6), row(7), row(8), row(9), row(10), 0)
                DataGridPedido.CurrentCell = DataGridPedido.Item(1, fila)
                ' The first row is blue. A row with the same supplier as the last added row copies
                ' that row's colour, and a new supplier flips the colour. Example: suppliers A, A,
                ' B, C give blue, blue, yellow, blue.
                If vUltimoProveedor = "" Then
                    DataGridPedido.CurrentRow.DefaultCellStyle.BackColor = Color.LightBlue
                ElseIf vUltimoProveedor = row(1) Then
                    If DataGridPedido.Rows(fila - 1).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow Then
                        DataGridPedido.CurrentRow.DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    Else
                        DataGridPedido.CurrentRow.DefaultCellStyle.BackColor = Color.LightBlue
                    End If
                Else
                    If DataGridPedido.Rows(fila - 1).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow Then
                        DataGridPedido.CurrentRow.DefaultCellStyle.BackColor = Color.LightBlue
                    Else
                        DataGridPedido.CurrentRow.DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    End If
                End If
                vUltimoProveedor = row(1)
                fila = fila + 1
            End If

        Next
        ' Emptying the staging table here keeps the next call from re-adding this load's rows.
        PedidoTable.Rows.Clear()
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormPedidos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' If the radio was not already checked, setting it raises RadioProveedor_CheckedChanged,
        ' which runs limpiar and loads the unfiltered list.
        RadioProveedor.Checked = True

        CrearDataTablePedido()
        BindComboBox()
        ' The form opens in insert mode: only TSInsertar is visible.
        MostrarBotones(True)
    End Sub
    Private Sub txtBusqueda_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBusqueda.TextChanged
        Try
            With mClassArticulo
                ' Any non-empty text fills the drop-down list. Clearing the box instead reloads
                ' the full, unfiltered suggestion list.
                If txtBusqueda.Text.Length > 0 Then
                    Dim Qry As String
                    If RadioArticulo.Checked Then
                        ' Article search is limited to active inventory at the current branch. The
                        ' supplier search below lists only active suppliers with insumo=1.
                        Qry = " select i.id_articulo, nombre from inventario i inner join articulo a on (a.id_articulo = i.id_articulo) " & _
                            "where i.status = 1  " & _
                            " and nombre like '%" & MySqlHelper.EscapeString(txtBusqueda.Text) & "%' and i.id_sucursal = " & IDSucursal & " ;"
                    Else
                        Qry = " select id_proveedor, nombre from proveedor where status = 1 " & _
                              " and insumo=1 " & _
                              " and nombre like '%" & MySqlHelper.EscapeString(txtBusqueda.Text) & "%';"
                    End If
                    .LlenarGrid(cnx.DataTable(Qry))
                    .showList()
                Else
                    CargarPedido(IDSucursal)
                End If
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtPrincipal_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtPrincipal_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Which radio button is checked decides whether lblID is read as an article id or a supplier
    ''' id. If neither is checked, nothing is loaded.
    ''' </summary>
    Public Sub Busqueda(ByVal IDSucursal As Integer)
        If RadioArticulo.Checked Then
            CargarPedido(ModuloVariablesGlobales.IDSucursal, True, False)
        ElseIf RadioProveedor.Checked Then
            CargarPedido(ModuloVariablesGlobales.IDSucursal, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Acts only on the OTROSPROVEEDORES column and lists the suppliers of that row's article. A
    ''' row with an empty article id makes CInt throw, and that error is only logged.
    ''' </summary>
    Private Sub MostrarProveedores(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            'Si es la columna de codigos ///OTROS
            If (Me.DataGridPedido.Columns(e.ColumnIndex).Name = "OTROSPROVEEDORES") Then
                Dim row As DataGridViewRow = DataGridPedido.Rows(e.RowIndex)
                'ID DEL ARTICULO
                Dim id As Integer = CInt(row.Cells("ID_ARTICULO").Value)
                With mClassProveedor
                    .LlenarGrid(inventarios.llenarGridProveedor(id))
                    .showList()
                End With
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarProveedores")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarProveedores")
        End Try
    End Sub

    ''' <summary>
    ''' Hands the key press on the search grid to funciones.MostrarGridenTxT together with
    ''' txtBusqueda.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            funciones.MostrarGridenTxT(txtBusqueda, e)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Switching the search type clears the current filter and reloads, so lblID is never read with
    ''' the wrong meaning.
    ''' </summary>
    Private Sub RadioProveedor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioProveedor.CheckedChanged

        limpiar()

    End Sub

    Private Sub RadioArticulo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioArticulo.CheckedChanged

        limpiar()

    End Sub
    ''' <summary>
    ''' Unchecking CheckBusquedaPedido and emptying txtBusqueda both raise their own handlers, which
    ''' call CargarPedido as well. The list can therefore load more than once here, and each load
    ''' clears the grid first.
    ''' </summary>
    Private Sub limpiar()
        If CheckBusquedaPedido.Checked Then
            CheckBusquedaPedido.Checked = False
        End If

        lblID.Text = ""
        lblFolio.Text = ""
        txtBusqueda.Text = ""
        DataGridPedido.Rows.Clear()
        CargarPedido(IDSucursal)

        txtBusqueda.Focus()

    End Sub


    Private Sub btnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscar.Click

    End Sub

    Private Sub DataGridPedido_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)

        MostrarProveedores(sender, e)

    End Sub

    ''' <summary>
    ''' Exports DataGridPedido through funciones.GuardarExcel, which reports its progress in
    ''' ProgressBarAreas and lblPorcentaje.
    ''' </summary>
    Private Sub TSExcel_Click(sender As System.Object, e As System.EventArgs) Handles TSExcel.Click
        funciones.GuardarExcel(Me.ProgressBarAreas, Me.DataGridPedido, Me.lblPorcentaje, "", True, True)
    End Sub

    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        Me.limpiar()
    End Sub


    ''' <summary>
    ''' TSGuardar is visible only in modify mode, that is, after BuscarPedido has loaded an existing
    ''' order.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As System.Object, e As System.EventArgs) Handles TSGuardar.Click
        ModificarPedido()
    End Sub

    ''' <summary>
    ''' Runs only when the user answers Ok. After the commit, limpiar reloads the list, and the
    ''' saved articles drop out of it because each now has an open detail line.
    ''' </summary>
    Public Sub AltaPedido()
        Dim vTipoArticulo As String = ""
        Try

            If funciones.MensajeRespuesta("¿Desea dar de alta el pedido. (Todos aquellos articulos que no tengan un proveedor NO seran guardados)?") = MsgBoxResult.Ok Then
                ' The header and its lines are saved in one transaction, so a failing line leaves
                ' nothing of the order saved.
                cnx.ConectarTransaccion()
                cnx.iniciarTransaccion()
                'inserta en la tabla pedidoproveedor para obtener el idpedidoproveedor
                Dim idPedidoProveedor As Integer = cnx.manipuladorDatosConTransaccion(" insert into pedidoproveedor set " & _
                                                              " fechaalta=now(), id_usuario = " & IDUsuario & ", " & _
                                                              " status = 1 ;", True)
                'ahora inserta en la tabla pedidoproveedordetalle obteniendo el arreglo de articulos
                For Each row As System.Windows.Forms.DataGridViewRow In DataGridPedido.Rows()
                    ' Rows with a DBNull supplier are skipped, so articles without a supplier are
                    ' never saved.
                    If row.Cells("ID_PROVEEDOR").Value IsNot DBNull.Value Then
                        ' vTipoArticulo is reset for each row, so a row whose type is DBNull
                        ' is saved with an empty type.
                        vTipoArticulo = ""
                        If row.Cells("TIPOARTICULO").Value IsNot DBNull.Value Then
                            vTipoArticulo = row.Cells("TIPOARTICULO").Value
                        End If
                        ' The quantity and presentation are stored as the escaped text shown in
                        ' the grid, so a user's edit of the pedido cell is saved as typed.
                        cnx.manipuladorDatosConTransaccion(" insert into pedidoproveedordetalle set " & _
                                            " id_pedidoproveedor = " & idPedidoProveedor & ", " & _
                                          " id_proveedor = " & row.Cells("id_proveedor").Value & ", " & _
                                          " id_articulo = " & row.Cells("id_articulo").Value & " ," & _
                                          " cantidad = '" & MySqlHelper.EscapeString(Convert.ToString(row.Cells("pedido").Value)) & "', " & _
                                          " presentacion = '" & MySqlHelper.EscapeString(Convert.ToString(row.Cells("presentacion").Value)) & "', " & _
                                          " tipoarticuloproveedor = '" & MySqlHelper.EscapeString(vTipoArticulo & "") & "', " & _
                                          " fechaalta = now()," & _
                                          " status = 1" & _
                                          " ; ", False)
                    End If
                Next
                cnx.finalizarTransaccion()
                cnx.DesconectarTransaccion()
                ' limpiar runs only after a successful commit. On failure the grid keeps its rows
                ' so the user can try again.
                limpiar()

            End If
        Catch ex As MySqlException
            ' Both catch blocks roll back, release the transaction connection, log and tell the
            ' user, so neither error type leaves a transaction open.
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "GuardarPedido")
            funciones.Mensaje("No se pudo guardar el pedido, no se guardó ninguno de sus artículos: " & ex.Message, 1)
        Catch ex As Exception
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "GuardarPedido")
            funciones.Mensaje("No se pudo guardar el pedido, no se guardó ninguno de sus artículos: " & ex.Message, 1)
        End Try

    End Sub

    ''' <summary>
    ''' Only grid rows whose MODIFICADO cell equals 1 are written. Each update is keyed by the folio
    ''' in lblFolio and the row's article id, so it changes only that order's line for that article.
    ''' </summary>
    Private Sub ModificarPedido()

        ' If the user does not answer Ok, limpiar still runs below, and the screen is cleared
        ' without saving.
        If funciones.MensajeRespuesta("¿Desea modificar el pedido?") = MsgBoxResult.Ok Then
            Try
                ' The lines are updated in one transaction, so a failing line leaves none of them
                ' changed and the edits stay on screen.
                cnx.ConectarTransaccion()
                cnx.iniciarTransaccion()
                For Each row As System.Windows.Forms.DataGridViewRow In DataGridPedido.Rows()
                    If row.Cells("MODIFICADO").Value = 1 Then
                        cnx.manipuladorDatosConTransaccion(" update pedidoproveedordetalle set" & _
                                           " cantidad = '" & MySqlHelper.EscapeString(Convert.ToString(row.Cells("pedido").Value)) & "', " & _
                                           " id_proveedor = " & row.Cells("id_proveedor").Value & ", " & _
                                           " actualizacion = now() " & _
                                           " where id_pedidoproveedor = " & lblFolio.Text & "  and id_articulo=" & row.Cells("id_articulo").Value & " ; ", False)
                    End If

                Next
                cnx.finalizarTransaccion()
                cnx.DesconectarTransaccion()
            Catch ex As Exception
                cnx.deshacerTransaccion()
                cnx.DesconectarTransaccion()
                cnx.Log(ex.Message, Me.Name, "ModificarPedido")
                funciones.Mensaje("No se pudo modificar el pedido, no se guardó ninguno de sus cambios: " & ex.Message, 1)
                Exit Sub
            End Try

        End If
        limpiar()
    End Sub

    ''' <summary>
    ''' This is a soft delete: the header and then its lines are set to status 0 through two
    ''' separate calls outside any transaction. Lines with status 0 no longer count as open, so
    ''' their articles can reappear in CargarPedido.
    ''' </summary>
    Private Sub BajaPedido()
        If funciones.MensajeRespuesta("¿Desea dar de baja el pedido?") = MsgBoxResult.Ok Then
            cnx.manipuladorDatos(" update pedidoproveedor set " & _
                                " status = 0, actualizacion = now() " & _
                                " where id_pedidoproveedor = " & lblFolio.Text & "  ;", False)
            cnx.manipuladorDatos(" update pedidoproveedordetalle set " & _
                                " status = 0, actualizacion = now()" & _
                                " where id_pedidoproveedor = " & lblFolio.Text & " ; ", False)
        End If
        limpiar()

    End Sub

    ''' <summary>
    ''' Fills the supplier-change combo column with active insumo suppliers. Its value member is the
    ''' supplier id, which Trigger_Combo_Event then copies into column 0.
    ''' </summary>
    Private Sub BindComboBox()
        PROVEEDORCAMBIO.DataSource = cnx.DataTable("select * from proveedor where status = 1 and insumo=1;")
        PROVEEDORCAMBIO.DisplayMember = "nombre"
        PROVEEDORCAMBIO.ValueMember = "id_proveedor"
    End Sub

    Private Sub DataGridPedido_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridPedido.CurrentCellDirtyStateChanged

        Try
            ' EndEdit commits the combo choice as soon as it is picked, so CurrentCell.Value
            ' already holds the new supplier id when it is passed on.
            If DataGridPedido.CurrentCell.ColumnIndex = 12 Then
                DataGridPedido.EndEdit()
                Trigger_Combo_Event(DataGridPedido.CurrentCell.Value)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridFacturas_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridFacturas_CurrentCellDirtyStateChanged")
        End Try


    End Sub
    ''' <summary>
    ''' Writes the chosen id into column 0 and looks up the supplier name for column 1. Because
    ''' column 0 is ID_PROVEEDOR, AltaPedido and ModificarPedido then save the new supplier.
    ''' </summary>
    Private Sub Trigger_Combo_Event(ByVal selected As String)
        Try
            Dim currentRow = DataGridPedido.CurrentCell.RowIndex
            DataGridPedido.Item(0, currentRow).Value = selected          'SET THE KEY HIDDEN VALUE CHOOSED FROM COMBO 
            If Not selected Is Nothing Then
                If selected.Length > 0 Then
                    DataGridPedido.Item(1, currentRow).Value = cnx.DevolverCAMPO(Me.Name, "select nombre from proveedor where id_proveedor = " & selected & "; ")      'SET THE TEXT OF COMBO
                End If
            End If

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Trigger_Combo_Event()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Trigger_Combo_Event()")
        End Try
    End Sub

    Private Sub DataGridPedido_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridPedido.CellDoubleClick
        ' A negative column index means the row header was double-clicked; it would fail the
        ' Columns lookup below.
        If e.ColumnIndex < 0 Then Exit Sub

        If Me.DataGridPedido.Columns(e.ColumnIndex).Name = "PRESENTACION" Then
            FormProveedorArticulo.limpiar()
            FormProveedorArticulo.IDproveedor = 0
            FormProveedorArticulo.NombreProveedor = Nothing
            FormProveedorArticulo.IDArticulo = 0
            FormProveedorArticulo.NombreArticulo = Nothing
            Dim nRow As Integer = DataGridPedido.CurrentCell.RowIndex
            ' A DBNull supplier also converts to an empty string here, so articles without a
            ' supplier get the message and the dialog is not opened.
            If DataGridPedido.Item(0, nRow).Value.ToString = "" Then
                funciones.Mensaje("Favor de elegir un proveedor para este articulo.", 1)
                Exit Sub
            End If
            ' Columns 0, 1, 3 and 4 hold the supplier id, supplier name, article id and article
            ' name, in the order set by CargarPedido.
            FormProveedorArticulo.IDproveedor = DataGridPedido.Item(0, nRow).Value
            FormProveedorArticulo.NombreProveedor = DataGridPedido.Item(1, nRow).Value
            FormProveedorArticulo.IDArticulo = DataGridPedido.Item(3, nRow).Value
            FormProveedorArticulo.NombreArticulo = DataGridPedido.Item(4, nRow).Value
            FormProveedorArticulo.BusquedaPedido = True
            FormProveedorArticulo.BuscarUnidad(FormProveedorArticulo.IDArticulo)
            ' ShowDialog blocks, so the lookup below runs only after the dialog closes.
            FormProveedorArticulo.ShowDialog()

            If idPedido.ToString.Length > 0 Then
                ' Builds the same presentation text as CargarPedido, but with upper-case CON and
                ' DE, for the compraunidad in idPedido, and writes it into column 8.
                Dim presentacion As String = cnx.DevolverCAMPO(Me.Name, "SELECT " & _
                " if(cu.rango is null, ua.unidad , " & _
                "  concat(if(u.unidad is null, '', concat(u.unidad, ' CON ' )), " & _
                " if(cu.piezas is null, '', cu.piezas), ' ',  " & _
                " if(up.unidad is null, ' ' ,concat(up.unidad , ' DE ')), " & _
                " if(cu.rango is null, '' , cu.rango), ' = ',  " & _
                " round(if(piezas is null, 1, piezas) * rango, 4)  ))  " & _
                " as PRESENTACION " & _
                " from compraunidad cu " & _
                " inner join articulo a on (cu.id_articulo = a.id_articulo) " & _
                " left join unidad u on (u.id_unidad = cu.id_unidad)   " & _
                "  left join unidad up on (up.id_unidad = cu.id_unidadpiezas)   " & _
                " left join unidad ua on (ua.id_unidad = a.id_unidad) " & _
                " where cu.id_compraunidad=" & idPedido & " ;")
                DataGridPedido.Item(8, nRow).Value = presentacion
            End If
        ElseIf Me.DataGridPedido.Columns(e.ColumnIndex).Name = "PROVEEDORCAMBIO" Then
            ' After the supplier dialog closes, the combo source is rebound so that newly added
            ' suppliers can be picked.
            FormAltaProveedores.ShowDialog()
            BindComboBox()
            funciones.Mensaje("cerro ventana", 1)
        End If

    End Sub

    Private Sub mClassProveedor_ButtonClose() Handles mClassProveedor.onButtonClose
        mClassProveedor.closeList()
    End Sub

    Private Sub DateTimePedido_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePedido.ValueChanged
        llenarCombo()
    End Sub

    ''' <summary>
    ''' Runs only in search mode. It fills ComboFolio with the ids of the orders whose fechaalta
    ''' falls on the picked date, comparing the date part only.
    ''' </summary>
    Private Sub llenarCombo()
        If CheckBusquedaPedido.Checked Then
            Dim vFecha As String = funciones.ConvertirFechaaMysql(DateTimePedido.Value)
            Dim query As String = "select id_pedidoproveedor from pedidoproveedor where date(fechaalta) = '" & vFecha & "' "
            cnx.LlenarCombo(query, Me.ComboFolio, "id_pedidoproveedor", "id_pedidoproveedor")
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected folio's lines into the grid and stores the folio in lblFolio, which
    ''' ModificarPedido and BajaPedido use as their key. The inner joins drop lines whose supplier
    ''' or article row is missing.
    ''' </summary>
    Private Sub BuscarPedido()
        DataGridPedido.Rows.Clear()
        If ComboFolio.SelectedIndex > -1 Then
            lblFolio.Text = ComboFolio.SelectedValue
            Dim dr As MySql.Data.MySqlClient.MySqlDataReader
            dr = cnx.consulta("select ppd.id_proveedor,p.nombre as proveedor,p.telefono,ppd.id_articulo,a.nombre as" & _
                              " articulo,ppd.cantidad as pedido,  presentacion ," & _
                              " tipoarticuloproveedor, 'otros' as otrosproveedores " & _
                              " from pedidoproveedordetalle ppd " & _
                              " inner join proveedor p on (ppd.id_proveedor = p.id_proveedor) " & _
                              " inner join articulo a on (a.id_articulo = ppd.id_articulo) " & _
                              " where ppd.id_pedidoproveedor = " & ComboFolio.SelectedValue & ";")
            If dr.HasRows Then
                ' The toolbar switches to save/delete mode only when the order has lines. An empty
                ' folio leaves the current mode as it is.
                MostrarBotones(False)
                While dr.Read
                    ' Inventory and minimum are filled with 0 because order lines do not store
                    ' them, and the last 0 clears MODIFICADO.
                    DataGridPedido.Rows.Add(dr.GetValue(0), dr.GetValue(1), _
                                            dr.GetValue(2), dr.GetValue(3), _
                                            dr.GetValue(4), 0, 0, _
                                            dr.GetValue(5), dr.GetValue(6), _
                                            dr.GetValue(7), dr.GetValue(8), 0)
                End While
            End If
            dr.Close()
            cnx.Desconectar()
        End If

    End Sub
    ''' <summary>
    ''' True shows only Insert, for a new order. False shows only Save and Delete, for a loaded
    ''' order.
    ''' </summary>
    Private Sub MostrarBotones(Optional ByVal Mostrar As Boolean = False)
        TSInsertar.Visible = Mostrar
        TSGuardar.Visible = Not Mostrar
        TSEliminar.Visible = Not Mostrar
    End Sub
    Private Sub btnBuscarPedido_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscarPedido.Click
        BuscarPedido()

    End Sub

    Private Sub CheckBusquedaPedido_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBusquedaPedido.CheckedChanged

        ' Checking the box lists the folios for the picked date. Unchecking it drops the loaded
        ' folio and returns to the fresh suggestion list in insert mode.
        If CheckBusquedaPedido.Checked Then
            llenarCombo()
            btnBuscarPedido.Enabled = True
        Else
            btnBuscarPedido.Enabled = False
            lblFolio.Text = ""
            ComboFolio.DataSource = Nothing
            CargarPedido(IDSucursal)
            MostrarBotones(True)
        End If
    End Sub

    Private Sub TSInsertar_Click(sender As System.Object, e As System.EventArgs) Handles TSInsertar.Click
        AltaPedido()
    End Sub

    ''' <summary>
    ''' This handler also runs on CellClick, so a plain click on the pedido column (7) or the
    ''' supplier combo column (12) already flags the row, column 11, for ModificarPedido. It reads
    ''' CurrentCell rather than e.
    ''' </summary>
    Private Sub DataGridPedido_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridPedido.CellClick, DataGridPedido.CellEndEdit

        Dim Celda As Integer = Me.DataGridPedido.CurrentCell.ColumnIndex
        If Celda = 7 Or Celda = 12 Then
            DataGridPedido.Item(11, DataGridPedido.CurrentRow.Index).Value = 1
        End If
    End Sub

    ''' <summary>
    ''' Deletes the order loaded by folio. The button is visible only in modify mode.
    ''' </summary>
    Private Sub TSEliminar_Click(sender As System.Object, e As System.EventArgs) Handles TSEliminar.Click
        BajaPedido()
    End Sub
End Class
