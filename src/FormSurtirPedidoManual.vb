Imports MySql.Data.MySqlClient


''' <summary>
''' Form for filling a branch order by hand. The order's lines are loaded into DataGridSurtirPedido,
''' where the user can edit quantities and costs, add articles or remove rows. Saving writes an
''' internal sale with one detail and one price record per grid row, then updates the order.
''' </summary>
Public Class FormSurtirPedidoManual
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim venta As New ClassVenta

    ''' <summary>
    ''' Search helper tied to txtNombreArticulo and DataGridBusquedaCodigo.
    ''' txtNombreArticulo_TextChanged fills and shows it as the user types.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    ''' <summary>
    ''' Holds the order lines between the database read and the grid fill in CargarPedido. Every
    ''' column is a string, and the grid converts values implicitly when it multiplies them.
    ''' </summary>
    Dim PedidoTable As New DataTable
    ''' <summary>
    ''' The caller must set these four public fields before the form is shown, because the Shown
    ''' handler runs CargarPedido, which reads them.
    ''' </summary>
    Public IDSucursal As Integer
    Public IDPedido As Integer
    Public FechaPedido As String
    Public PedidoPara As Integer
    ''' <summary>
    ''' Sets up the article search. Column 1 is the default because DataTableArticulos returns
    ''' id_articulo in column 0 and the name in column 1.
    ''' </summary>
    Private Sub FormSurtirPedidoManual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = Keys.Space
        End With
    End Sub
    ''' <summary>
    ''' Adds the columns only on the first call. Later calls just clear the rows, so calling it
    ''' again never adds a column name twice, which DataTable rejects. The column order must match
    ''' the SELECT order in CargarPedido, because rows are added by position.
    ''' </summary>
    Private Sub CrearPedidoTable()
        If Not PedidoTable.Columns.Contains("ID_ARTICULO") Then
            With PedidoTable
                .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                .Columns.Add("AREA", Type.GetType("System.String"))
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                .Columns.Add("UNIDAD", Type.GetType("System.String"))
                .Columns.Add("RANGO", Type.GetType("System.String"))
                .Columns.Add("TOTAL", Type.GetType("System.String"))
                .Columns.Add("EXISTE", Type.GetType("System.String"))
            End With
        Else
            PedidoTable.Rows.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Shows the order header and its lines. Each combo is filled with only the one branch it
    ''' names. The query returns only lines with cantidad &gt; 0, ordered by area. The left join to
    ''' inventario keeps a line even when the article has no inventory row in the branch the order
    ''' is addressed to (id_sucursalpedido); in that case existe is 0, otherwise 1.
    ''' </summary>
    Private Sub CargarPedido()
        ' Starts as the string "0" through implicit conversion.
        Dim costo As String = (0)
        Dim Registros As MySqlDataReader
        txtID.Text = IDPedido
        ' Clears the grid first so a reload does not show lines twice.
        Me.DataGridSurtirPedido.Rows.Clear()
        cnx.LlenarCombo("select * from sucursal where id_sucursal=" & IDSucursal & "", ComboSucursal, "nombre", "id_sucursal")
        cnx.LlenarCombo("select * from sucursal where id_sucursal = " & PedidoPara & "; ", ComboPedidoPara, "nombre", "id_sucursal")
        txtFecha.Text = FechaPedido
        Registros = cnx.Consulta(" select psd.id_articulo,area,/*if(i.id_sucursal is null,concat(nombre, ': no existe en inventario'),*/nombre/*) as nombre*/,cantidad,unidad,rango,total, if(i.id_sucursal is null, 0 , 1) as existe from pedidosucursaldetalle psd " &
                                 " inner join pedidosucursal ps on (ps.id_pedidosucursal = psd.id_pedidosucursal and ps.id_sucursal= psd.id_sucursal) " &
                                 " inner join articulo a on (a.id_articulo = psd.id_articulo) " &
                                 " inner join linea l on (l.id_linea = a.id_linea) " &
                                 " inner join area ar on (ar.id_area = l.id_area) " &
                                 " left join inventario i on (i.id_articulo = psd.id_articulo and i.id_sucursal =ps.id_sucursalpedido) " &
                                 " where ps.id_pedidosucursal = " & IDPedido & " " &
                                 " and ps.id_sucursal= " & IDSucursal & " and cantidad > 0 order by ar.id_area;")
        ' Reader columns are copied by position into the eight PedidoTable columns.
        If Registros.HasRows Then
            While Registros.Read
                PedidoTable.Rows.Add(Registros.GetValue(0), Registros.GetValue(1), Registros.GetValue(2), Registros.GetValue(3), Registros.GetValue(4),
                                      Registros.GetValue(5), Registros.GetValue(6), Registros.GetValue(7))
            End While
        End If
        ' The reader is closed and the connection released before the loop below runs its own
        ' query for each row.
        Registros.Close()
        cnx.Desconectar()
        For Each row As DataRow In PedidoTable.Rows
            ' The cost comes only from an active article (status=1). No result gives an empty
            ' string, which is replaced by 0.
            costo = cnx.DevolverCAMPO(Me.Name, "select costo from articulo where id_articulo = " & row(0) & " and status=1; ")
            If costo.Length() = 0 Then
                costo = 0
            End If
            ' Grid columns 0 to 7 mirror PedidoTable, column 8 is the unit cost and column 9 is
            ' cost times TOTAL. For example, TOTAL 12 and cost 3.5 give 42.
            Me.DataGridSurtirPedido.Rows.Add(row(0), row(1), row(2), row(3), row(4), row(5), row(6), row(7), costo, costo * row(6))
        Next
        ' Enables saving only if at least one line was loaded.
        ActivarBotones()
    End Sub
    Private Function ExisteInventario() As Boolean
        ExisteInventario = True
    End Function
    ''' <summary>
    ''' Returns id_articulo and name for every article, or only those whose name contains the search
    ''' text when Filtrar is True. Backslashes and single quotes are doubled so the text stays a
    ''' literal inside the quoted pattern; for example, a'b becomes a''b. On a MySqlException the
    ''' error is logged and an empty table is returned.
    ''' </summary>
    Private Function DataTableArticulos(Optional Filtrar As Boolean = False) As DataTable
        Dim textoFiltrar As String
        Dim dataArticulos As New DataTable
        Try
            If Filtrar Then
                textoFiltrar = " where nombre like '%" & txtNombreArticulo.Text.Replace("\", "\\").Replace("'", "''") & "%'"
            Else
                textoFiltrar = ""
            End If
            DataTableArticulos = cnx.DataTable(" select id_articulo, a.nombre " &
                                        "  from articulo a  " &
                                        " " & textoFiltrar & ";")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos")
            Return dataArticulos
        End Try
    End Function
    ''' <summary>
    ''' CrearPedidoTable must run before CargarPedido, which adds rows by position into the columns
    ''' it defines.
    ''' </summary>
    Private Sub FormSurtirPedidoManual_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        CrearPedidoTable()
        CargarPedido()
    End Sub
    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        GuardarVentaInterna()
    End Sub
    ''' <summary>
    ''' Commits each pending edit as soon as the cell changes, so the new value is in the cell
    ''' before other handlers read it.
    ''' </summary>
    Private Sub DataGridSurtirPedido_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridSurtirPedido.CurrentCellDirtyStateChanged
        Try
            If Me.DataGridSurtirPedido.IsCurrentCellDirty Then
                Me.DataGridSurtirPedido.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridPedidos_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridPedidos_CurrentCellDirtyStateChanged")
        End Try
    End Sub
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Attached to the grid's editing TextBox. It filters only while column 3 (quantity) is being
    ''' edited, allowing digits, backspace and a single dot. After "1.5", another "." is rejected
    ''' because the text already has one.
    ''' </summary>
    Private Sub validar_Keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim columna As Integer = DataGridSurtirPedido.CurrentCell.ColumnIndex
        If columna = 3 Then
            Dim car As Char = e.KeyChar
            Dim txt As TextBox = DirectCast(sender, TextBox)
            If (Char.IsNumber(car)) Or (car = ChrW(Keys.Back)) Or (car = "." And Not txt.Text.Contains(".")) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' The grid can reuse one editing TextBox for several cells. Removing the handler before adding
    ''' it keeps exactly one subscription, and validar_Keypress checks the column again for that
    ''' reason.
    ''' </summary>
    Private Sub DataGridSurtirPedido_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridSurtirPedido.EditingControlShowing
        Dim columna As Integer = DataGridSurtirPedido.CurrentCell.ColumnIndex
        If columna = 3 Then
            Dim objTextBox As TextBox = DirectCast(e.Control, TextBox)
            RemoveHandler objTextBox.KeyPress, AddressOf validar_Keypress
            AddHandler objTextBox.KeyPress, AddressOf validar_Keypress
        End If
    End Sub
    ''' <summary>
    ''' Runs only when the grid has rows and the user answers OK. The sale header is inserted first;
    ''' its returned ID links every detail, and each detail's returned ID links its price record.
    ''' Grid cells are read by column name, so the grid must have columns named ID_ARTICULO,
    ''' CANTIDAD, TOTAL, PRECIOUNITARIO and PRECIOTOTAL. On an exception the error is logged and the
    ''' form stays open.
    ''' </summary>
    Private Sub GuardarVentaInterna()
        Try
            If Me.DataGridSurtirPedido.RowCount > 0 Then
                If funciones.MensajeRespuesta("¿Desea guardar la Venta?") = MsgBoxResult.Ok Then
                    With venta
                        Dim ID_VentaInterna As Integer

                        .iID_PEDIDO = txtID.Text
                        ' The header takes the logged-in branch from the global module, while the
                        ' sale and supplying branches come from the two combos.
                        .iID_SUCURSAL = ModuloVariablesGlobales.IDSucursal
                        .iID_SUCURSALVENTA = ComboSucursal.SelectedValue
                        .iID_SUCURSALSURTE = ComboPedidoPara.SelectedValue
                        ID_VentaInterna = .InsertarVentaInterna("", True, 1)
                        ' When the header insert yields no positive ID, no details are written and
                        ' the order is not updated.
                        If ID_VentaInterna > 0 Then
                            Dim ID_VentaInternaDetalle As Integer
                            For Each row As DataGridViewRow In DataGridSurtirPedido.Rows
                                .iID_VENTAINTERNA = ID_VentaInterna
                                .iID_ARTICULO = row.Cells("ID_ARTICULO").Value
                                .dCANTIDAD = row.Cells("CANTIDAD").Value
                                .dCANTIDADTOTAL = row.Cells("TOTAL").Value
                                ID_VentaInternaDetalle = .InsertarVentaInternaDetalle(True, 0, 0, 1, "", "")
                                ' The detail ID must be set before
                                ' InsertarVentaInternaDetallePrecio, which records the price for
                                ' that detail.
                                .iID_VENTAINTERNADETALLE = ID_VentaInternaDetalle
                                .dPRECIOUNITARIO = row.Cells("PRECIOUNITARIO").Value
                                .dPRECIOTOTAL = row.Cells("PRECIOTOTAL").Value
                                .InsertarVentaInternaDetallePrecio()

                            Next
                            ' After all rows are saved, the order is updated and the order list on
                            ' FormConsultaPedidoSucursal is refreshed.
                            .iID_PEDIDOSUCURSAL = txtID.Text
                            .ActualizarPedido()
                            FormConsultaPedidoSucursal.MostrarPedidos()
                            Me.Close()
                        End If
                    End With
                    Me.Close()
                End If
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "GuardarVentaInterna")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "GuardarVentaInterna")
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the derived columns consistent. Editing the quantity (3) sets TOTAL (6) to quantity
    ''' times rango (5), then the total price (9) to TOTAL times cost (8). For example, 4 times 6
    ''' gives 24, and with a cost of 2.5 that gives 60. Editing the cost recomputes only column 9.
    ''' </summary>
    Private Sub DataGridSurtirPedido_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridSurtirPedido.CellEndEdit
        Dim columna As Integer = DataGridSurtirPedido.CurrentCell.ColumnIndex
        If columna = 3 Then
            DataGridSurtirPedido(6, DataGridSurtirPedido.CurrentRow.Index).Value = DataGridSurtirPedido(3, DataGridSurtirPedido.CurrentRow.Index).Value * DataGridSurtirPedido(5, DataGridSurtirPedido.CurrentRow.Index).Value
            DataGridSurtirPedido(9, DataGridSurtirPedido.CurrentRow.Index).Value = DataGridSurtirPedido(6, DataGridSurtirPedido.CurrentRow.Index).Value * DataGridSurtirPedido(8, DataGridSurtirPedido.CurrentRow.Index).Value
        ElseIf columna = 8 Then
            DataGridSurtirPedido(9, DataGridSurtirPedido.CurrentRow.Index).Value = DataGridSurtirPedido(6, DataGridSurtirPedido.CurrentRow.Index).Value * DataGridSurtirPedido(8, DataGridSurtirPedido.CurrentRow.Index).Value
        End If
    End Sub

    ''' <summary>
    ''' Exports the grid as shown to Excel, with ProgressBarAreas and lblPorcentaje showing
    ''' progress.
    ''' </summary>
    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        funciones.GuardarExcel(ProgressBarAreas, DataGridSurtirPedido, lblPorcentaje, "", True, True)
    End Sub


    ''' <summary>
    ''' Each change in the name re-queries articles that match the typed text and shows the search
    ''' list. Clearing the text drops the selected article ID.
    ''' </summary>
    Private Sub txtNombreArticulo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            With mClassArticulo
                If txtNombreArticulo.Text.Length > 0 Then
                    .LlenarGrid(DataTableArticulos(True))
                    .showList()
                Else
                    lblIDArticulo.Text = ""
                    funciones.RecorrerControles(GroupArticulos, False)
                End If
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Keys pressed while the result grid has focus are forwarded to txtNombreArticulo, so the
    ''' search keeps narrowing. Letters, digits and space are appended, and backspace removes the
    ''' last character. Each change fires TextChanged again.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtNombreArticulo.Text.Length > 0 Then
                    txtNombreArticulo.Text = Mid(txtNombreArticulo.Text, 1, Len(txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub txtNombreArticulo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombreArticulo.KeyPress
        funciones.TAB(e)
    End Sub
    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCantidad.Text, e)
    End Sub

    ''' <summary>
    ''' Fills the rango, unit and area boxes for one article. Rango and almacen come from its active
    ''' articulorango row, and the area from the article's line. A missing rango becomes 1. With
    ''' Text False, rango is shown only when almacen equals 1 and is 1 otherwise; for example,
    ''' almacen 0 and rango 12 show 1.
    ''' </summary>
    Public Sub MostrarUnidad(ByVal ID_Articulo As Integer, Optional ByVal Text As Boolean = True)
        Try
            Dim rango As String
            Dim almacen As String
            Dim unidad As String
            Dim area As String
            rango = cnx.DevolverCAMPO(Me.Name, "select rango from articulorango where id_articulo=" & ID_Articulo & " and status=1;")
            unidad = cnx.DevolverCAMPO(Me.Name, " select unidad from articulo a inner join unidad u on  " &
                                                  " (a.id_unidad = u.id_unidad) where id_articulo = " & ID_Articulo & ";")
            almacen = cnx.DevolverCAMPO(Me.Name, "select almacen from articulorango where id_articulo=" & ID_Articulo & " and status=1;")
            area = cnx.DevolverCAMPO(Me.Name, " select area from articulo a " &
                                  " inner join linea l on (a.id_linea = l.id_linea) " &
                                  " inner join area ar on (ar.id_area = l.id_area) " &
                                  " where id_articulo=" & ID_Articulo & " and a.status=1; ")
            If rango.Length = 0 Then
                rango = 1
            End If
            If Text Then
                txtRango.Text = rango
            Else
                If almacen.Length > 0 Then
                    If almacen = 1 Then
                        txtRango.Text = rango
                    Else
                        txtRango.Text = 1
                    End If
                Else
                    txtRango.Text = 1
                End If
            End If
            txtUnidad.Text = unidad
            txtArea.Text = area
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarUnidad")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarUnidad")
        End Try
    End Sub

    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Agregar()
    End Sub
    ''' <summary>
    ''' Adds the selected article as a new grid row, unless its ID is already in the ID_ARTICULO
    ''' column, in which case a message is shown and nothing is added.
    ''' </summary>
    Private Sub Agregar()
        Dim costo As String = (0)
        Try
            funciones.RecorrerControles(GroupArticulos, True)
            If validar Then
                validar = False
                Exit Sub
            End If
            If Not funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", DataGridSurtirPedido) Then
                ' Same cost lookup as in CargarPedido: only active articles, and an empty result
                ' gives 0.
                costo = cnx.DevolverCAMPO(Me.Name, "select costo from articulo where id_articulo = " & lblIDArticulo.Text & " and status=1; ")
                If costo.Length() = 0 Then
                    costo = 0
                End If

                ' The unit column joins the unit and rango text, and existe is set to 1. TOTAL is
                ' quantity times rango and the total price multiplies that by cost; for example,
                ' 2, 12 and 1.5 give 24 and 36.
                DataGridSurtirPedido.Rows.Add(lblIDArticulo.Text, txtArea.Text, txtNombreArticulo.Text, txtCantidad.Text, txtUnidad.Text & " " & txtRango.Text, txtRango.Text, (txtCantidad.Text * txtRango.Text), 1, costo, txtCantidad.Text * txtRango.Text * costo)
                funciones.RecorrerControles(GroupArticulos, False)
                ActivarBotones()

            Else
                funciones.Mensaje("El articulo ya existe en la lista", 1)
            End If
            ' Focus returns to the name box so the next article can be typed right away.
            txtNombreArticulo.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Agregar")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the search over all articles. When an ID comes back in lblIDArticulo, its unit, area
    ''' and rango are loaded.
    ''' </summary>
    Private Sub btnBusquedaArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaArticulo.Click
        ClassBusquedas.MuestraArticulo(DataTableArticulos(False), lblIDArticulo, txtNombreArticulo, 0, 1, Me, 5, Nothing, 0)

        If lblIDArticulo.Text.Length > 0 Then
            MostrarUnidad(lblIDArticulo.Text, True)
        End If
    End Sub
    ''' <summary>
    ''' Delete removes the current row after confirmation. ActivarBotones then disables saving if
    ''' that was the last row.
    ''' </summary>
    Private Sub DataGridSurtirPedido_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridSurtirPedido.KeyDown
        If e.KeyCode = Keys.Delete Then
            If funciones.MensajeRespuesta("¿Desea quitar este articulo de la lista?") = MsgBoxResult.Ok Then
                DataGridSurtirPedido.Rows.RemoveAt(DataGridSurtirPedido.CurrentRow.Index)
                ActivarBotones()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saving is enabled only while the grid has rows. Each method that adds or removes rows calls
    ''' this afterwards.
    ''' </summary>
    Private Sub ActivarBotones()
        If DataGridSurtirPedido.RowCount > 0 Then
            TSGuardar.Enabled = True
        Else
            TSGuardar.Enabled = False
        End If
    End Sub

End Class
