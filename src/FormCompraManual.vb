Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.Common
Imports System.Data
Imports System.Drawing.Printing


Public Class FormCompraManual
#Region "Variables"
    ''' <summary>
    ''' Shared connection helper; every SQL string built in this form runs through it, and the catch
    ''' blocks also use it to log errors with the form name and a routine label.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' A single instance whose properties (branch, article, quantities, price link) are set before
    ''' each inventory call; values stay on the object between calls, so each step must overwrite
    ''' what it needs.
    ''' </summary>
    Dim inventario As New ClassInventario
    ''' <summary>
    ''' Replaced by a fresh instance in Mostrarunidad, so Alta uses whichever instance was created
    ''' last.
    ''' </summary>
    Dim compra As New ClassCompra
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' Set to False while the movement-type combo is being filled and back to True afterwards,
    ''' marking that load window.
    ''' </summary>
    Dim cargarCombo As Boolean


    ''' <summary>
    ''' Drop-down search grid tied to the article name box; TextChanged refills and shows it, and
    ''' KeyDown closes it.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid

#End Region
    Private Sub FormCompraManual_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim table = New DataTable
        ' If several images have status 1, the last row read wins; if none do, PictureBox2 gets
        ' whatever imglogo already holds.
        table = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each Renglon In table.Rows
            imglogo = funciones.Bytes_Imagen(Renglon(0))
        Next
        PictureBox2.Image = imglogo

        ' Fills the movement-type and supplying-branch combos; the destination branch combo is
        ' filled later in the Shown handler through LlenarCombo.
        cargarcombos()


        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            ' Binds the search list to the name textbox and to the DataGridBusquedaCodigo grid,
            ' whose keystrokes are forwarded back to the textbox.
            .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 38
        End With
    End Sub


#Region "Funciones"


    Private Sub LlenarCombo()

        ' With Servidor = 1 the user may pick any active branch with venta=0 and administrativo=0,
        ' plus their own branch even if it fails that filter; otherwise only their own branch is
        ' listed and the combo is locked.
        If Servidor = 1 Then
            cnx.LlenarCombo("select * from sucursal where (status=1 and venta=0 and administrativo=0) or id_sucursal = " & IDSucursal & ";", ComboSucursal, "nombre", "id_sucursal")
            ComboSucursal.Enabled = True
        Else
            cnx.LlenarCombo("select * from sucursal where  id_sucursal = " & IDSucursal & ";", ComboSucursal, "nombre", "id_sucursal")
            ComboSucursal.Enabled = False
        End If
    End Sub

#End Region


    Private Sub TSGuardar_Click(sender As System.Object, e As System.EventArgs) Handles TSGuardar.Click
        ' When this check returns False, nothing is written.
        If inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) = False Then
            Exit Sub
        End If
        Alta()
    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows a summary for confirmation, then writes the comprainterna header and inventory
    ''' movement, and for each grid row writes the detail and price records, raises stock at the
    ''' destination branch and lowers it at the supplying branch. Returns False if the user says No,
    ''' and True otherwise, including the empty-grid case.
    ''' </summary>
    Private Function Alta() As Boolean
        Dim idCompraInterna As Integer
        Dim idCompra As Integer
        Dim articulos As String = ""
        Dim mensaje As String = ""


        For Each renglon As DataGridViewRow In DataGridMovimientoInventario.Rows
            ' Each row becomes one summary line; for example a TOTAL of 12.5 is shown as "12.50"
            ' by the "#####.00" format.
            articulos = articulos & renglon.Cells("NOMBRE").Value & " " & renglon.Cells("CANTIDAD").Value & " " & renglon.Cells("UNIDAD").Value & " " & "TOTAL: " & Format(renglon.Cells("TOTAL").Value, "#####.00") & vbNewLine
        Next

        If (DataGridMovimientoInventario.RowCount > 0) Then
            ' txtTotal holds the sum written by SumarGrid, so CDec turns it back into a number for
            ' formatting.
            mensaje = "¿Desea dar de alta la compra de la siguiente manera?" & vbNewLine & vbNewLine & "El área: " & ComboSucursal.Text & "                    " & vbNewLine & "Compra a: " & ComboSucursalCompra.Text & vbNewLine & "De los siguientes articulos: " & vbNewLine & vbNewLine & articulos & vbNewLine & "Total de la compra: " & Format(CDec(txtTotal.Text), "#####.00")


            ' Answering No leaves the database untouched.
            If ShowMessage.ShowMsg(mensaje, "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Function
            End If
            With inventario
                ' The value returned by this insert is used as the comprainterna id for the
                ' movement, every detail row and the printed ticket; pagototal is taken straight
                ' from the total box.
                idCompraInterna = cnx.manipuladorDatos("insert into comprainterna set fechaalta=now(), id_sucursal = " & ComboSucursal.SelectedValue & "," _
                                                   & " id_ventainternasucursal = '" & ComboSucursalCompra.SelectedValue & "'," _
                                                   & " pagototal= " & Trim(txtTotal.Text) & ", " _
                                                   & " " _
                                                   & " status=1," _
                                                   & " detalle = '" & MySqlHelper.EscapeString(Trim(txtDetalles.Text)) & "'," _
                                                   & " id_usuariocompra = " & IDUsuario & ", " _
                                                   & " id_usuariocomprasucursal = " & IDUsuarioSucursal & " " _
                                                   & " ;", True)
                .iID_TIPOMOVIMIENTOINVENTARIO = CInt(ComboTipoMovimientoInventario.SelectedValue)
                .sDETALLES = txtDetalles.Text
                .iID_SUCURSAL = CInt(ComboSucursal.SelectedValue)
                ' The movement header is written first, using the type, details and destination
                ' branch set just above, and is linked to the new comprainterna id.
                .AltaMovimientoInventario("", "COMPRAINTERNA", idCompraInterna, "", 1, 0)

                For Each renglon As DataGridViewRow In DataGridMovimientoInventario.Rows
                    cnx.manipuladorDatos("insert into comprainternadetalle set  id_articulo = " & renglon.Cells("ID_ARTICULO").Value & "," _
                                                   & " id_comprainterna= " & idCompraInterna & ", " _
                                                   & " cantidad=" & renglon.Cells("CANTIDAD").Value & "," _
                                                   & " cantidadtotal = " & renglon.Cells("CANTIDAD").Value & ", " _
                                                   & " id_sucursal=" & ComboSucursal.SelectedValue & "," _
                                                   & " status=1" _
                                                   & ";", True)

                    .iID_ARTICULO = renglon.Cells("ID_ARTICULO").Value
                    .iID_SUCURSAL = CInt(ComboSucursal.SelectedValue)
                    .dCANTIDAD = renglon.Cells("CANTIDAD").Value
                    .dCANTIDADTOTAL = renglon.Cells("CANTIDAD").Value
                    .dPRECIOUNITARIO = renglon.Cells("PRECIOUNITARIO").Value

                    compra.iID_ARTICULO = renglon.Cells("ID_ARTICULO").Value
                    compra.iID_SUCURSAL = CInt(ComboSucursal.SelectedValue)
                    compra.dPRECIOUNITARIO = renglon.Cells("PRECIOUNITARIO").Value
                    compra.dCANTIDADTOTAL = renglon.Cells("CANTIDAD").Value
                    compra.iID_SUCURSAL = CInt(ComboSucursal.SelectedValue)
                    ' The returned price record id is stored on the movement detail below, which
                    ' is how MostrarMovimientoInventario later finds the unit price through
                    ' inventariomovimientodetalleprecio.
                    idCompra = compra.AltaPrecioArticulo("", 1)

                    .iID_COMPRAPRECIOARTICULO = idCompra

                    ' Must run after iID_COMPRAPRECIOARTICULO is set so the detail is written with
                    ' this row's price link.
                    .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                    ' Adds the row quantity to stock at the destination branch, which iID_SUCURSAL
                    ' still holds at this point.
                    .ActualizaAumentaInventario()
                    'actualizar disminuyendo existencia de la sucursal que vende
                    .iID_SUCURSAL = CInt(ComboSucursalCompra.SelectedValue)
                    ' Same article and quantity, now subtracted at the supplying branch; the order
                    ' of these two calls depends on the branch swap just above.
                    .ActualizaDisminuyeInventario()

                Next
            End With

            ShowMessage.ShowMsg("Compra Exitosa", ShowMsgImage.Info)
            ' Printing runs before limpiar because the ticket query reads the selected values of
            ' both branch combos, which limpiar reloads.
            ImprimirCompraInterna(idCompraInterna, ComboSucursalCompra.Text)
            limpiar()
            CargarFolio()

        Else
            ' An empty grid only shows this warning; Alta still returns True.
            ShowMessage.ShowMsg("Agregar al menos 1 articulo.", ShowMsgImage.Alert)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Records a purchase price row with both the provider branch and the branch set to the user's
    ''' own IDSucursal; MySQL errors are logged and not rethrown.
    ''' </summary>
    Private Sub AltaPrecio(idArticulo As Integer, cantidadArticulo As Decimal, Precio As Decimal)
        Try
            cnx.manipuladorDatos(" insert into compraprecioarticulo set " _
                                    & " id_proveedorsucursal = " & IDSucursal & ", " _
                                    & " id_articulo = " & idArticulo & ", " _
                                    & " preciounitario = " & Precio & ", " _
                                    & " status = 1, " _
                                    & " cantidad = " & cantidadArticulo & "," _
                                    & " id_sucursal = " & IDSucursal & ", " _
                                    & " fechaalta = now()  ;", False)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ActualizarPrecio")
        End Try

    End Sub

    Private Sub cargarcombos()
        Try
            ' Clearing the grid here means any reload of the combos also discards the rows
            ' captured so far.
            Me.DataGridMovimientoInventario.Rows.Clear()
            cargarCombo = False
            ' Only movement types flagged comprainterna=1 are offered, matching the filter used by
            ' the folio search.
            cnx.LlenarCombo("select * from tipomovimientoinventario where status=1 and comprainterna=1;", ComboTipoMovimientoInventario, "tipo", "id_tipomovimientoinventario")
            cargarCombo = True

            ' Supplying branches are the active ones with venta=0.
            cnx.LlenarCombo("select * from sucursal where venta=0 and status=1;", ComboSucursalCompra, "NOMBRE", "ID_SUCURSAL")

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "cargarcombos()")
        End Try
    End Sub

#Region "ELIMINAR"

    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' Returns the form to capture mode: new folio, empty grid, reloaded combos, Save shown and
    ''' Delete hidden, the reverse of what MostrarMovimientoInventario sets for a loaded movement.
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
        ' Re-enabled here because CargarFolio, called at the start of limpiar, disables it.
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

    ''' <summary>
    ''' Restricts the folio box to digits, although CargarFolio keeps it disabled.
    ''' </summary>
    Private Sub txtID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub
    Private Sub txtIDArticulo_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub limpiargrid()
        DataGridMovimientoInventario.Rows.Clear()
    End Sub

#End Region

    Private Sub AgregarArticulos()
        ' The True pass over the article group runs before the validar flag is read.
        funciones.RecorrerControles(Me.GroupArticulos, True)

        ' When validar is True, the flag is reset so the next attempt starts clean, and no row is
        ' added.
        If validar = True Then
            validar = False
            Exit Sub
        End If
        ' Each article may appear only once, keyed on the ID_ARTICULO column. Columns are id,
        ' name, quantity, unit, unit price and total; for example price 12.50 and quantity 4 give
        ' a total of 50.
        If funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", DataGridMovimientoInventario) = False Then
            DataGridMovimientoInventario.Rows.Add(lblIDArticulo.Text, txtNombreArticulo.Text, Trim(txtCantidad.Text), txtUnidad.Text, Trim(txtPrecio.Text), CDec(Trim(txtPrecio.Text)) * CDec(Trim(txtCantidad.Text)))
            funciones.RecorrerControles(Me.GroupArticulos, False)
            txtNombreArticulo.Focus()
        Else
            ShowMessage.ShowMsg("El articulo ya se encuentra en la lista", ShowMsgImage.Info)
            txtNombreArticulo.Focus()
        End If
        ' Runs whether or not a row was added, so the total always matches the grid.
        SumarGrid()

    End Sub
    ''' <summary>
    ''' Sums the TOTAL column into the total box; an empty grid gives 0, and rows of 50 and 25.5
    ''' give 75.5.
    ''' </summary>
    Private Sub SumarGrid()
        Dim suma As Decimal = 0
        If DataGridMovimientoInventario.RowCount > 0 Then
            For Each renglon As DataGridViewRow In DataGridMovimientoInventario.Rows
                suma = suma + renglon.Cells("TOTAL").Value
            Next
        End If
        txtTotal.Text = suma
    End Sub
    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' funciones.TAB is applied only once the box has text, and SoloNumeros is then applied to
        ' the same key.
        If txtCantidad.Text.Length > 0 Then
            funciones.TAB(e)
        End If
        funciones.SoloNumeros(e)
    End Sub

    Private Sub FormCompraManual_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Permissions are applied first; limpiar then resets capture mode and LlenarCombo fills
        ' the destination branch, which cargarcombos does not touch.
        perfil.PermisosVentana(Me)
        limpiar()
        LlenarCombo()
        CargarFolio()
        funciones.AlternarColoresGrid(DataGridMovimientoInventario)
    End Sub

    Private Sub CargarFolio()
        ' Uses ultimo_id on inventariomovimiento as the folio shown to the user, then locks both
        ' the folio box and the movement type.
        txtID.Text = cnx.ultimo_id("inventariomovimiento", "lannenexadministrativo")
        txtID.Enabled = False
        ComboTipoMovimientoInventario.Enabled = False
        txtNombreArticulo.Focus()
    End Sub

    Private Sub btnAgregar_Click(sender As System.Object, e As System.EventArgs) Handles btnAgregar.Click
        AgregarArticulos()
    End Sub

    Public Sub Mostrarunidad()
        ' A new ClassCompra each time, so no article data from an earlier lookup carries over; the
        ' unit is fetched first, then MostrarPrecio fills the price.
        compra = New ClassCompra
        Dim unidadPrincipal As String
        With compra
            .iID_ARTICULO = lblIDArticulo.Text
            unidadPrincipal = .DevolverUnidadPrincipal()
            txtUnidad.Text = unidadPrincipal
        End With
        MostrarPrecio()
    End Sub
    Private Sub txtNombreArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNombreArticulo.KeyDown
        Try
            With Me.mClassArticulo

                ' Escape and Enter only close the list; F1 also opens the full article search
                ' dialog.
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
    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            ' Letters, digits, backspace (char 8) and space (char 32) typed while the list grid
            ' has focus are applied to the name box, so typing continues and each change reruns
            ' the search through TextChanged.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text + e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(8) Then
                If txtNombreArticulo.Text.Length > 0 Then
                    ' Drops the last character, so "abc" becomes "ab".
                    txtNombreArticulo.Text = Mid(txtNombreArticulo.Text, 1, Len(txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(32) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub
    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            With Me.mClassArticulo

                ' Any non-empty text re-queries articles for the selected destination branch whose
                ' name contains the text and that have compra = 1 and status = 1; clearing the
                ' text also clears the chosen article id and resets the article group.
                If txtNombreArticulo.Text.Length > 0 Then
                    inventario.iID_SUCURSAL = ComboSucursal.SelectedValue
                    ' The typed text is passed through EscapeString before being placed inside the
                    ' LIKE pattern.
                    .LlenarGrid(inventario.InventarioArticulo(False, " and nombre like '%" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "%'   AND i.compra = 1 and i.status=1 "))
                    .m_DataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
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

    Private Sub DataGridMovimientoInventario_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridMovimientoInventario.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                EliminarGrid()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_KeyDown")
        End Try
    End Sub

    Private Sub EliminarGrid()
        Try
            ' Rows can only be removed in capture mode; once a saved movement is loaded,
            ' TSEliminar is visible and the grid is left alone, though the total is still
            ' recalculated.
            If TSEliminar.Visible = False Then
                If ShowMessage.ShowMsg("¿Desea eliminar este articulo de la compra Manual?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    ' With no current row this throws, and the error is logged by the catch below.
                    DataGridMovimientoInventario.Rows.RemoveAt(DataGridMovimientoInventario.CurrentRow.Index)
                End If
            End If
            SumarGrid()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Eliminar")
        End Try
    End Sub

    Private Sub DataGridMovimientoInventario_DoubleClick(sender As Object, e As EventArgs) Handles DataGridMovimientoInventario.DoubleClick
        EliminarGrid()
    End Sub

    Private Sub TSEliminar_Click(sender As System.Object, e As System.EventArgs) Handles TSEliminar.Click
        ' When this check returns False, nothing is cancelled.
        If inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) = False Then
            Exit Sub
        End If
        Cancelar()
    End Sub

    ''' <summary>
    ''' Works on the movement loaded by the folio search: txtID and lblIDSucursal pick the movement
    ''' and branch, the header and details are cancelled, and each grid row's quantity is subtracted
    ''' from stock at that branch before the form returns to capture mode.
    ''' </summary>
    Private Sub Cancelar()
        Try
            If ShowMessage.ShowMsg("¿Esta seguro de CANCELAR la entrada a Inventario?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                With inventario
                    .iID_INVENTARIOMOVIMIENTO = txtID.Text
                    ' lblIDSucursal is filled by the folio search; if it is empty, the conversion
                    ' throws and the general catch logs it.
                    .iID_SUCURSAL = lblIDSucursal.Text
                    .CancelarMovimientoInventario()
                    .CancelarMovimientoInventarioDetalle(True)

                    For Each RENGLON As DataGridViewRow In DataGridMovimientoInventario.Rows
                        .iID_ARTICULO = RENGLON.Cells("ID_ARTICULO").Value
                        .dCANTIDAD = RENGLON.Cells("CANTIDAD").Value
                        .dCANTIDADTOTAL = RENGLON.Cells("CANTIDAD").Value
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
    ''' Same as CargarFolio, except the movement-type combo is left as it is.
    ''' </summary>
    Private Sub MostrarFolio()
        txtID.Text = cnx.ultimo_id("inventariomovimiento", "lannenexadministrativo")
        txtID.Enabled = False
        txtNombreArticulo.Focus()
    End Sub

    Private Sub btnBusqueda_Click(sender As System.Object, e As System.EventArgs) Handles btnBusqueda.Click
        ' Lists active movements whose type has comprainterna=1 for the selected branch; the
        ' chosen entry fills txtID, lblIDSucursal and txtDetalles, which
        ' MostrarMovimientoInventario then reads.
        ClassBusquedas.MuestraEntradaInventario(cnx.DataTable(" select i.id_inventariomovimiento as folio ,i.id_sucursal,s.nombre, t.tipo,  i.fechaalta as fecha, i.detalles" & _
                                   " from inventariomovimiento i " & _
                                   " inner join tipomovimientoinventario t on (i.id_tipomovimientoinventario = t.id_tipomovimientoinventario) " & _
                                   " inner join sucursal s on (i.id_sucursal = s.id_sucursal) " & _
                                   " where t.comprainterna=1 and i.id_sucursal= " & Me.ComboSucursal.SelectedValue & " and i.status= 1  ;"), txtID, lblIDSucursal, txtDetalles, 0, 1, 2, Me, 5)
        MostrarMovimientoInventario()
    End Sub

    Private Sub MostrarMovimientoInventario()
        Dim lector As MySqlDataReader

        Try
            ' The unit price comes from the compraprecioarticulo row linked through
            ' inventariomovimientodetalleprecio, or 0 when there is no link; @preciou carries it
            ' into the total column, so a price of 10 and a quantity of 3 give 30.
            lector = cnx.consulta(" select i.id_articulo,a.nombre, i.cantidad,u.unidad, @preciou := if(cpa.preciounitario is null, 0,cpa.preciounitario) as preciounitario, " & _
                                   " @preciou * i.cantidad as total " & _
                                   " from inventariomovimientodetalle i  " & _
                                   " inner join articulo a on (i.id_articulo = a.id_articulo) " & _
                                   " left join unidad u on (a.id_unidad= u.id_unidad) " & _
                                   " left join inventariomovimientodetalleprecio imdp on ( i.id_inventariomovimientodetalle = imdp.id_inventariomovimientodetalle) " & _
                                   " left join compraprecioarticulo cpa on (imdp.id_compraprecioarticulo = cpa.id_compraprecioarticulo and cpa.id_sucursal= imdp.id_sucursal) " & _
                                   " where i.id_inventariomovimiento = " & txtID.Text & " and i.id_sucursal= " & lblIDSucursal.Text & ";")


            ' The grid is cleared only after the query succeeds, so a failed query leaves the
            ' previous rows.
            limpiargrid()
            Do While lector.Read
                DataGridMovimientoInventario.Rows.Add(lector.GetValue(0), lector.GetValue(1), lector.GetValue(2), lector.GetValue(3), lector.GetValue(4), lector.GetValue(5))
            Loop
            lector.Close()
            cnx.Desconectar()

            ' With rows loaded the form switches to view mode: adding is disabled, Delete (cancel)
            ' is shown and Save is hidden; with no rows the current mode is kept.
            If DataGridMovimientoInventario.RowCount > 0 Then
                SumarGrid()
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

    Private Sub btnBusquedaArticulo_Click(sender As System.Object, e As System.EventArgs) Handles btnBusquedaArticulo.Click
        Dim TABLAS As New DataTable

        Try
            inventario.iID_SUCURSAL = ComboSucursal.SelectedValue
            ' Shows every active purchasable article for the selected branch; the dialog writes
            ' the id into lblIDArticulo and the name into txtNombreArticulo.
            TABLAS = inventario.InventarioArticulo(False, " AND i.compra=1 and i.status=1 ")
            ClassBusquedas.MuestraMovimientoInventario(TABLAS, lblIDArticulo, txtNombreArticulo, 0, 1, Me, 5)

            ' Unit and price are fetched only when the dialog returned an article id.
            If lblIDArticulo.Text.Length > 0 Then
                Mostrarunidad()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        End Try
    End Sub

    Private Sub MostrarPrecio()
        Try
            ' Takes the most recent active purchase price for the article by highest id, without
            ' filtering by branch; if none exists, the article's own costo is used.
            txtPrecio.Text = cnx.DevolverCAMPO(Me.Name, "select preciounitario from compraprecioarticulo where id_articulo = " & lblIDArticulo.Text & " and status=1 order by id_compraprecioarticulo desc limit 1; ")
            If txtPrecio.Text.Length = 0 Then
                txtPrecio.Text = cnx.DevolverCAMPO(Me.Name, "select costo from articulo  where id_articulo = " & lblIDArticulo.Text & " ; ")
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarPrecio")
        End Try
    End Sub

    Private Sub txtPrecio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrecio.KeyPress
        funciones.TAB(e)
    End Sub
    Private Sub ComboSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        ' Only a user-committed change triggers this, so the grid captured for the previous branch
        ' is discarded.
        limpiar()
    End Sub
    ''' <summary>
    ''' Prints the ticket for one internal purchase. Rows are matched on the id, the two branch
    ''' combos as currently selected and today's date, so an earlier purchase or a changed selection
    ''' yields no lines.
    ''' </summary>
    Public Sub ImprimirCompraInterna(IDCompra As String, Optional SucursalVende As String = "")
        '-----CRYSTAL REPORT
        Dim Reporte As New CRTicketComprasInternas
        Dim DSReporte As New DataSetCompraInterna ' para el almacenamiento de informacion necesario para el reporte
        Dim impresora As String = ""
        Dim sql As String


        sql = "select " _
             & "ci.id_comprainterna as Folio, " _
             & "s.nombre as 'SucursalCompra', " _
             & "ci.fechaalta as Fecha, " _
             & "a.nombre as Articulo, " _
             & "cid.cantidad as Cantidad " _
             & "from comprainterna ci " _
             & "inner Join comprainternadetalle cid ON ci.id_comprainterna = cid.id_comprainterna and ci.id_sucursal = cid.id_sucursal " _
             & "inner Join articulo a on cid.id_articulo = a.id_articulo " _
             & "inner Join sucursal s on ci.id_sucursal = s.id_sucursal " _
             & "where ci.id_comprainterna = " & IDCompra & " " _
             & "and ci.id_sucursal = " & ComboSucursal.SelectedValue & " " _
             & "and ci.id_ventainternasucursal = " & ComboSucursalCompra.SelectedValue & " " _
             & "and date(ci.fechaalta) = date(now());"


        ' Fills the table named DataTable1 in the typed dataset the report is bound to.
        cnx.DataAdapter(sql).Fill(DSReporte, "DataTable1")
        Reporte.SetDataSource(DSReporte)
        ' The first report parameter receives the name of the selling branch passed by Alta.
        Reporte.SetParameterValue(0, SucursalVende)
        FormReporte.CrystalReportViewer1.ReportSource = Reporte

        ' An empty or blank printer name skips printing; the report is still assigned to the
        ' viewer and disposed.
        impresora = funciones.selecImpresora(Nothing)
        If Trim(impresora).Length > 0 Then
            Reporte.PrintOptions.PrinterName = impresora
            ' One copy, not collated, with 0 and 0 for the start and end pages, meaning all pages.
            Reporte.PrintToPrinter(CInt(1), False, 0, 0)
        End If
        Reporte.Refresh()
        Reporte.Dispose()
        DSReporte.Dispose()
        Reporte.Close()
    End Sub

End Class
