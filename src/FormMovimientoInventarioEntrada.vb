' Records inventory entry movements, and can look up and cancel existing ones. The user picks a
' branch and a movement type and builds a list of articles, each with a quantity, unit and price.
' The list is kept in InventarioTable, which is bound to the grid. Saving writes one movement
' header, then for each row a price record, a detail line and an inventory increase, all through
' the shared inventario and compra objects, whose properties must be set before each call. Load
' prepares the type combo and the table, and Shown then applies permissions, resets the form,
' fills the branch combo and shows the next folio. Searching loads a saved movement into the grid
' and switches the toolbar from save to cancel, and cancelling reduces inventory row by row.
Imports MySql.Data.MySqlClient

Public Class FormMovimientoInventarioEntrada
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim inventario As New ClassInventario
    ''' <summary>
    ''' Reused for every row in Alta, and replaced by a fresh instance in Mostrarunidad each time an
    ''' article is picked.
    ''' </summary>
    Dim compra As New ClassCompra
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' Holds the articles not yet saved. Its columns are created only once by
    ''' CrearDataTableInventario, and all of them are strings, so the text box contents are stored
    ''' exactly as typed.
    ''' </summary>
    Private InventarioTable As New DataTable("Inventario")
    Private InventarioRow As DataRow = InventarioTable.NewRow
    ''' <summary>
    ''' Lowered while ComboTipoMovimientoInventario is being filled and raised again afterwards.
    ''' </summary>
    Dim cargarCombo As Boolean
    ''' <summary>
    ''' Autocomplete list that ties txtNombreArticulo to DataGridBusquedaCodigo; it is created in
    ''' Load, so the article key and text handlers depend on Load having run.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid

    Private Sub FormMovimientoInventario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' Each row overwrites imglogo, so the last active image returned wins; with no rows
        ' imglogo keeps whatever it held before.
        For Each DatosFilas As Object In dt.Rows
            imglogo = funciones.Bytes_Imagen(DatosFilas(0))
        Next
        PictureBox2.Image = imglogo
        cargarcombos()

        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 12
        End With

    End Sub

    Private Sub LlenarCombo()
        ' With Servidor = 1 the combo lists every active branch that is neither a sales nor an
        ' administrative branch, plus the current branch IDSucursal even if it does not meet those
        ' filters. Otherwise only IDSucursal is offered.
        If Servidor = 1 Then
            cnx.LlenarCombo("select * from sucursal where (status=1 and venta=0 and administrativo=0) or id_sucursal = " & IDSucursal & ";", ComboSucursal, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select * from sucursal where  id_sucursal = " & IDSucursal & ";", ComboSucursal, "nombre", "id_sucursal")
        End If

    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Alta()
    End Sub


    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Function Alta() As Boolean
        ' Does nothing but show a message when the grid is empty. It returns True on every path,
        ' including a cancelled prompt, so the result cannot tell a caller whether anything was
        ' saved.
        If DataGridMovimientoInventario.RowCount > 0 Then
            If funciones.MensajeRespuesta("¿Desea guardar el movimiento de ENTRADA a inventario?") = MsgBoxResult.Ok Then
                With inventario
                    .iID_TIPOMOVIMIENTOINVENTARIO = ComboTipoMovimientoInventario.SelectedValue
                    .sDETALLES = txtDetalles.Text
                    .iID_SUCURSAL = ComboSucursal.SelectedValue
                    ' The header is written once, before any row, using the type, details and
                    ' branch set just above.
                    .AltaMovimientoInventario("", "", 0, "", 1, 0)

                    ' Grid cells hold strings and are converted on assignment, so a non-numeric
                    ' quantity or price throws here. Nothing in this method catches that, so the
                    ' header and any earlier rows stay written.
                    For Each DatosRow As DataGridViewRow In DataGridMovimientoInventario.Rows
                        Dim ID_COMPRAPRECIOARTICULO As Integer
                        .iID_ARTICULO = DatosRow.Cells("ID_ARTICULO").Value
                        .dCANTIDAD = DatosRow.Cells("CANTIDAD").Value
                        .dCANTIDADTOTAL = DatosRow.Cells("CANTIDAD").Value
                        .dPRECIOUNITARIO = DatosRow.Cells("PRECIOUNITARIO").Value
                        'Alta Precio
                        compra.iID_ARTICULO = DatosRow.Cells("ID_ARTICULO").Value
                        compra.iID_SUCURSAL = ComboSucursal.SelectedValue
                        compra.dPRECIOUNITARIO = DatosRow.Cells("PRECIOUNITARIO").Value
                        compra.dCANTIDADTOTAL = DatosRow.Cells("CANTIDAD").Value
                        compra.iID_SUCURSAL = ComboSucursal.SelectedValue
                        ' The price record must be created first, because the detail line written
                        ' below takes the id it returns through iID_COMPRAPRECIOARTICULO. The
                        ' inventory increase uses the same quantity as the detail line.
                        ID_COMPRAPRECIOARTICULO = compra.AltaPrecioArticulo("", 1)
                        .iID_COMPRAPRECIOARTICULO = ID_COMPRAPRECIOARTICULO

                        .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                        .ActualizaAumentaInventario()
                    Next
                    ' limpiar ends by re-enabling the type combo, but CargarFolio disables it
                    ' again, so it is re-enabled once more afterwards.
                    limpiar()
                    CargarFolio()
                    ComboTipoMovimientoInventario.Enabled = True
                End With
            End If
        Else
            funciones.Mensaje("Agregar al menos 1 articulo.", 1)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Inserts a price row directly, using IDSucursal both as the supplier branch and as the
    ''' branch. A MySQL error is logged rather than raised, so callers continue as if the insert
    ''' succeeded.
    ''' </summary>
    Private Sub AltaPrecio(ByVal ID_Articulo As Integer, ByVal Cantidad As Decimal, ByVal Precio As Decimal)
        Try
            With cnx
                .manipuladorDatos(" insert into compraprecioarticulo set  id_proveedorsucursal = " & IDSucursal & ",  id_articulo = " & ID_Articulo & ",  preciounitario = " & Precio & ",  status = 1,  cantidad = " & Cantidad & ", id_sucursal = " & IDSucursal & ",  fechaalta = now()  ;", False)
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ActualizarPrecio")
        End Try
    End Sub

    Private Sub CrearDataTableInventario()
        ' cargarcombos runs on every reset, so this check makes each later call a no-op instead of
        ' adding duplicate columns.
        If InventarioTable.Columns.Contains("ID_ARTICULO") Then
            Exit Sub
        Else
            With InventarioTable
                .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                .Columns.Add("UNIDAD", Type.GetType("System.String"))
                .Columns.Add("PRECIOUNITARIO", Type.GetType("System.String"))
            End With
        End If
    End Sub

    Private Sub cargarcombos()
        CrearDataTableInventario()
        cargarCombo = False
        cnx.LlenarCombo("select * from tipomovimientoinventario where status=1 and inventarioinicial=1;", ComboTipoMovimientoInventario, "tipo", "id_tipomovimientoinventario")
        cargarCombo = True
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' Returns the form to new-entry mode. Clearing lblIDSucursal drops the link to any loaded
    ''' movement, and hiding TSEliminar is what lets EliminarGrid remove rows again.
    ''' </summary>
    Private Sub limpiar()
        funciones.RecorrerControles(Me, False)
        CargarFolio()
        limpiargrid()
        txtCantidad.Enabled = True
        cargarcombos()
        btnAgregar.Enabled = True
        lblIDSucursal.Text = ""
        lblFolio.Text = ""
        TSEliminar.Visible = False
        TSGuardar.Visible = True
        ComboTipoMovimientoInventario.Enabled = True
    End Sub

    Private Sub txtArticulo_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub btnBuscar_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtClave_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtDetalles_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDetalles.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub ComboTipoMovimientoInventario_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboTipoMovimientoInventario.KeyPress
        funciones.TAB(e)
    End Sub
    Private Sub ComboSucursal_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub
    Private Sub ComboFolio_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtIDArticulo_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.SoloNumeros(e)
    End Sub
    ''' <summary>
    ''' Rebinding first replaces any DataTable that a loaded movement put in the grid. Clearing
    ''' through DataSource then empties InventarioTable itself, because that is the table now bound.
    ''' </summary>
    Private Sub limpiargrid()
        DataGridMovimientoInventario.DataSource = Me.InventarioTable
        Dim DtCompra As DataTable
        DtCompra = DataGridMovimientoInventario.DataSource
        DtCompra.Rows.Clear()
    End Sub

    ''' <summary>
    ''' When the group's controls leave validar set, the flag is reset and nothing is added.
    ''' Otherwise the article is added only if its id is not already in the ID_ARTICULO column;
    ''' adding article 15 twice, for example, shows the duplicate message the second time.
    ''' </summary>
    Private Sub AgregarArticulos()
        funciones.RecorrerControles(Me.GroupArticulos, True)
        If validar Then
            validar = False
        Else
            If funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", Me.DataGridMovimientoInventario) = False Then
                Me.InventarioTable.Rows.Add(lblIDArticulo.Text, txtNombreArticulo.Text, txtCantidad.Text, txtUnidad.Text, txtPrecio.Text)
                DataGridMovimientoInventario.DataSource = Me.InventarioTable
                funciones.RecorrerControles(Me.GroupArticulos, False)
                txtNombreArticulo.Focus()
            Else
                funciones.Mensaje("El articulo ya se encuentra en la lista", 1)
            End If
        End If
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' TAB only moves on once a quantity has been typed, so an empty field keeps focus.
        ' SoloNumeros is applied on every key either way.
        If txtCantidad.Text.Length > 0 Then
            funciones.TAB(e)
        End If
        funciones.SoloNumeros(e)
    End Sub

    Private Sub FormMovimientoInventarioEntrada_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
        limpiar()
        LlenarCombo()
        CargarFolio()
        ComboTipoMovimientoInventario.Enabled = True
    End Sub

    ''' <summary>
    ''' The folio shown is whatever ultimo_id returns for inventariomovimiento. The method also
    ''' disables the type combo, so callers that need it must re-enable it afterwards.
    ''' </summary>
    Private Sub CargarFolio()
        txtID.Text = cnx.ultimo_id("inventariomovimiento", "lannenexadministrativo")
        txtID.Enabled = False
        ComboTipoMovimientoInventario.Enabled = False
        txtNombreArticulo.Focus()
    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        AgregarArticulos()
    End Sub

    ''' <summary>
    ''' A fresh ClassCompra ensures no property left over from a previous save leaks into the unit
    ''' lookup; the price is looked up right after the unit.
    ''' </summary>
    Sub Mostrarunidad()
        Dim Unidad As String
        compra = New ClassCompra
        With compra
            .iID_ARTICULO = lblIDArticulo.Text
            Unidad = .DevolverUnidadPrincipal
            txtUnidad.Text = Unidad
        End With

        MostrarPrecio()
    End Sub

    ''' <summary>
    ''' Escape and Enter only close the suggestion list, while F1 closes it and opens the full
    ''' article search instead.
    ''' </summary>
    Private Sub txtNombreArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNombreArticulo.KeyDown
        Try
            With mClassArticulo
                If e.KeyCode = Keys.Escape Then
                    .closeList()
                ElseIf e.KeyCode = Keys.Enter Then
                    .closeList()
                ElseIf e.KeyCode = Keys.F1 Then
                    .closeList()
                    btnBusquedaArticulo.PerformClick()
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_KeyDown")
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed while the suggestion grid has focus are forwarded to txtNombreArticulo. Each
    ''' change there raises TextChanged, which runs the query again, so typing continues seamlessly.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text + e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtNombreArticulo.Text.Length > 0 Then
                    txtNombreArticulo.Text = Mid(txtNombreArticulo.Text, 1, Len(txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Every change queries the selected branch's articles whose name contains the text, escaped
    ''' with MySqlHelper.EscapeString. Emptying the box clears the chosen article id instead.
    ''' </summary>
    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            With mClassArticulo
                If txtNombreArticulo.Text.Length > 0 Then
                    Dim dt As DataTable
                    inventario.iID_SUCURSAL = ComboSucursal.SelectedValue
                    dt = inventario.InventarioArticulo(False, " and nombre like '%" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "%'")
                    .LlenarGrid(dt)
                    .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .showList()
                Else

                    lblIDArticulo.Text = ""
                    funciones.RecorrerControles(Me.GroupArticulos, False)
                End If
            End With


        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    Private Sub txtNombreArticulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombreArticulo.KeyPress
        If txtNombreArticulo.Text.Length > 0 Then
            funciones.TAB(e)
        End If
    End Sub

    Private Sub DataGridMovimientoInventario_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridMovimientoInventario.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                EliminarGrid()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_KeyDown")
        End Try

    End Sub

    ''' <summary>
    ''' Rows are removed only in new-entry mode, since a loaded movement shows TSEliminar. Because
    ''' the grid is bound to InventarioTable, the removal also drops the row from that table.
    ''' </summary>
    Private Sub EliminarGrid()
        Try
            If Not TSEliminar.Visible Then
                If funciones.MensajeRespuesta("¿Desea eliminar este articulo del Inventario Inicial?") = MsgBoxResult.Ok Then
                    DataGridMovimientoInventario.Rows.RemoveAt(DataGridMovimientoInventario.CurrentRow.Index)
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Eliminar")
        End Try
    End Sub

    Private Sub DataGridMovimientoInventario_DoubleClick(sender As Object, e As EventArgs) Handles DataGridMovimientoInventario.DoubleClick
        EliminarGrid()
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Cancelar()
    End Sub

    ''' <summary>
    ''' Uses the folio and branch left in txtID and lblIDSucursal by a search. With an empty label
    ''' the conversion throws, and the exception is only logged.
    ''' </summary>
    Private Sub Cancelar()
        Try
            If funciones.MensajeRespuesta("¿Esta seguro de CANCELAR la entrada a Inventario?") = MsgBoxResult.Ok Then
                With inventario
                    .iID_INVENTARIOMOVIMIENTO = txtID.Text
                    .iID_SUCURSAL = lblIDSucursal.Text
                    .CancelarMovimientoInventario()
                    .CancelarMovimientoInventarioDetalle(True)

                    ' Each row reduces inventory by the quantity shown. For example, a row of 5
                    ' units takes 5 back out of the selected branch's stock.
                    For Each DatosRow As DataGridViewRow In DataGridMovimientoInventario.Rows
                        .iID_ARTICULO = DatosRow.Cells("ID_ARTICULO").Value
                        .dCANTIDAD = DatosRow.Cells("CANTIDAD").Value
                        .dCANTIDADTOTAL = DatosRow.Cells("CANTIDAD").Value

                        .ActualizaDisminuyeInventario()
                    Next
                    limpiar()
                    MostrarFolio()
                End With
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Cancelar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Cancelar")
        End Try
    End Sub
    ''' <summary>
    ''' Same as CargarFolio, except that it leaves the type combo's state untouched.
    ''' </summary>
    Private Sub MostrarFolio()
        txtID.Text = cnx.ultimo_id("inventariomovimiento", "lannenexadministrativo")
        txtID.Enabled = False
        txtNombreArticulo.Focus()
    End Sub

    Private Sub btnBusqueda_Click(sender As Object, e As EventArgs) Handles btnBusqueda.Click
        ' Lists only active movements of an inventarioinicial type for the branch in the combo.
        ' The search fills txtID, lblIDSucursal and txtDetalles, and then the rows are loaded.
        ClassBusquedas.MuestraEntradaInventario(cnx.DataTable(" select i.id_inventariomovimiento as folio ,i.id_sucursal,s.nombre, t.tipo,  i.fechaalta as fecha, i.detalles from inventariomovimiento i  " & _
                                                              "inner join tipomovimientoinventario t on (i.id_tipomovimientoinventario = t.id_tipomovimientoinventario)  " & _
                                                              "inner join sucursal s on (i.id_sucursal = s.id_sucursal)  " & _
                                                              "where t.inventarioinicial=1 and i.id_sucursal= " & ComboSucursal.SelectedValue & " and i.status= 1  ;"), _
                                                              txtID, lblIDSucursal, txtDetalles, 0, 1, 2, Me, 5)
        MostrarMovimientoInventario()
    End Sub

    Private Sub MostrarMovimientoInventario()
        Try
            Dim idMovimiento As Long
            Dim idSucursalMovimiento As Long
            ' If either id is not a number, for example when the search was closed without a
            ' choice, nothing is loaded. Invariant formatting keeps the ids plain digits in the
            ' SQL.
            If Not Long.TryParse(txtID.Text.Trim(), idMovimiento) OrElse Not Long.TryParse(lblIDSucursal.Text.Trim(), idSucursalMovimiento) Then
                Exit Sub
            End If
            ' Left joins keep a detail line even when it has no linked price, and IF turns the
            ' missing price into 0.
            DataGridMovimientoInventario.DataSource = cnx.DataTable(" select i.id_articulo,a.nombre, i.cantidad,u.unidad, if(cpa.preciounitario is null, 0,cpa.preciounitario) as preciounitario  from inventariomovimientodetalle i  " & _
                                                                    " inner join articulo a on (i.id_articulo = a.id_articulo) " & _
                                                                     " left join unidad u on (a.id_unidad= u.id_unidad) " & _
                                                                     " left join inventariomovimientodetalleprecio imdp on ( i.id_inventariomovimientodetalle = imdp.id_inventariomovimientodetalle) " & _
                                                                     " left join compraprecioarticulo cpa on (imdp.id_compraprecioarticulo = cpa.id_compraprecioarticulo and cpa.id_sucursal= imdp.id_sucursal) " & _
                                                                     " where i.id_inventariomovimiento = " & idMovimiento.ToString(Globalization.CultureInfo.InvariantCulture) & " and i.id_sucursal= " & idSucursalMovimiento.ToString(Globalization.CultureInfo.InvariantCulture) & ";")
            ' Switches to view/cancel mode only when rows came back, so an empty result leaves the
            ' form editable.
            If DataGridMovimientoInventario.RowCount > 0 Then
                btnAgregar.Enabled = False
                txtID.Enabled = False
                TSEliminar.Visible = True
                TSGuardar.Visible = False
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarMovimientoInventario")
        End Try
    End Sub

    Private Sub txtID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtID.KeyDown
        If e.KeyCode = Keys.F1 Then
            btnBusqueda.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The article list comes from the branch in the combo. Unit and price are loaded only when the
    ''' search actually filled lblIDArticulo.
    ''' </summary>
    Private Sub btnBusquedaArticulo_Click(sender As Object, e As EventArgs) Handles btnBusquedaArticulo.Click
        inventario.iID_SUCURSAL = ComboSucursal.SelectedValue
        ClassBusquedas.MuestraMovimientoInventario(inventario.InventarioArticulo(False, ""), lblIDArticulo, txtNombreArticulo, 0, 1, Me, 5)
        If lblIDArticulo.Text.Length > 0 Then
            Mostrarunidad()
        End If

    End Sub

    ''' <summary>
    ''' Orders by id descending, so the newest price recorded for the article in the current branch
    ''' comes first.
    ''' </summary>
    Private Sub MostrarPrecio()
        Try
            txtPrecio.Text = cnx.DevolverCAMPO(Me.Name, "select preciounitario from compraprecioarticulo where id_proveedorsucursal=" & IDSucursal & "  and id_articulo = " & lblIDArticulo.Text & " and id_sucursal = " & IDSucursal & " order by id_compraprecioarticulo desc; ")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarPrecio")
        End Try
    End Sub

    Private Sub txtPrecio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrecio.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' The list and prices belong to one branch, so changing branch discards everything entered so
    ''' far.
    ''' </summary>
    Private Sub ComboSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        limpiar()
    End Sub


End Class
