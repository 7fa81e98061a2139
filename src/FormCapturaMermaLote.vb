' Records waste (merma) taken from one lot's stock, and cancels a waste movement that was already
' saved. Load ties a search grid to the article name box; Shown applies permissions, fills the lot
' and movement-type combos and shows the next folio. Articles found by search or typing go into a
' grid with a quantity, and the lot is locked once the first row is added. Saving writes one
' movement header, then one detail per row and lowers that lot's stock. Searching loads a saved
' movement back into the grid so that cancelling can raise the lot's stock by each row's quantity.
Imports MySql.Data.MySqlClient

Public Class FormCapturaMermaLote

    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private inventario As New ClassInventario
    ''' <summary>
    ''' Not created here: Mostrarunidad makes a new instance on each call, just to read an article's
    ''' main unit.
    ''' </summary>
    Private compra As ClassCompra
    Private perfil As New ClassPerfiles
    ''' <summary>
    ''' Live search helper bound to txtNombreArticulo and DataGridBusquedaCodigo. Load creates it,
    ''' and btnNuevo_Click creates it again by calling Load.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid

    Private Sub FormCapturaMermaLote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 72
        End With
    End Sub

    ''' <summary>
    ''' Permissions are applied before the combos are filled. Only active lots and only movement
    ''' types flagged merma=1 are listed. The type combo is then disabled, so a save uses whatever
    ''' type the combo holds after filling.
    ''' </summary>
    Private Sub FormCapturaMermaLote_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        perfil.PermisosVentana(Me)

        limpiarGrid()
        limpiar()

        cnx.LlenarCombo("select id_lote, num_lote from lote where status = 1", comboLote, "num_lote", "id_lote")
        cnx.LlenarCombo("select * from tipomovimientoinventario where status=1 and merma=1", ComboTipoMovimientoInventario, "tipo", "id_tipomovimientoinventario")

        ComboTipoMovimientoInventario.Enabled = False
        MostrarFolio()
        txtNombreArticulo.Focus()
    End Sub

    ''' <summary>
    ''' Returns the form to new-capture mode. lblIDSucursal is cleared because
    ''' MostrarMovimientoInventario filters by it. The lot and add button are re-enabled, and the
    ''' toolbar shows Guardar instead of Eliminar.
    ''' </summary>
    Private Sub limpiar()
        funciones.RecorrerControles(Me, False)
        lblIDSucursal.Text = ""
        MostrarFolio()
        limpiarGrid()
        comboLote.Enabled = True
        btnAgregar.Enabled = True
        TSEliminar.Visible = False
        TSGuardar.Visible = True
    End Sub

    ''' <summary>
    ''' Disconnects first, then puts the value ultimo_id returns for inventariomovimiento in txtID.
    ''' The box is disabled so the folio can't be edited while capturing.
    ''' </summary>
    Private Sub MostrarFolio()

        cnx.Desconectar()
        txtID.Text = cnx.ultimo_id("inventariomovimiento", "lannenexadministrativo")
        txtID.Enabled = False
        txtNombreArticulo.Focus()
    End Sub

    Private Sub limpiarGrid()
        DataGridMovimientoInventario.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Lists only articles that have an active existencialote row in the selected lot. If the
    ''' lookup leaves lblIDArticulo empty, nothing else happens. Otherwise the unit is loaded and
    ''' focus moves to the quantity.
    ''' </summary>
    Private Sub btnBusquedaArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaArticulo.Click
        Dim strSql As String = "select el.id_articulo as num, nombre, clave, existencia, u.unidad " + _
                                "from articulo a inner Join existencialote el ON (a.id_articulo = el.id_articulo) " + _
                                "Left Join unidad u ON (u.id_unidad = a.id_unidad) " + _
                                "where el.id_lote = " & ValorSql(comboLote.SelectedValue) & " And el.status = 1 " & _
                                "order by el.id_articulo;"
        Dim resultado As DataTable = cnx.DataTable(strSql)
        ClassBusquedas.MuestraMovimientoInventario(resultado, lblIDArticulo, txtNombreArticulo, 0, 1, Me, 5)

        If lblIDArticulo.Text = "" Then

        Else
            Mostrarunidad()
            If lblIDArticulo.Text.Length > 0 Then
                txtCantidad.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' CInt needs lblIDArticulo to hold a number. Both callers only reach this after checking the
    ''' label is not empty.
    ''' </summary>
    Public Sub Mostrarunidad()
        compra = New ClassCompra
        Dim unidad As String
        With compra
            .iID_ARTICULO = CInt(lblIDArticulo.Text)
            unidad = .DevolverUnidadPrincipal()

            txtUnidad.Text = unidad
        End With
    End Sub
    ''' <summary>
    ''' Each change re-runs the lot query with a LIKE filter on the escaped text and reopens the
    ''' list. When the box is emptied, the article id is cleared, so AgregarArticulos will reject
    ''' the row.
    ''' </summary>
    Private Sub txtNombreArticulo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            With mClassArticulo
                If txtNombreArticulo.Text.Length > 0 Then
                    .LlenarGrid(TableArticulos(False, " and nombre like '%" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "%'"))
                    .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .showList()
                Else
                    lblIDArticulo.Text = ""
                End If
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Consulta is placed between the lot filter and the ORDER BY, so it must start with " and". On
    ''' a MySqlException the error is logged and an empty table is returned.
    ''' </summary>
    Private Function TableArticulos(Optional ByVal Conversion As Boolean = False, Optional ByVal Consulta As String = "") As DataTable
        Dim tabla As New DataTable
        Try
            Return cnx.DataTable("select el.id_articulo as num, nombre, clave, existencia, u.unidad " + _
                                "from articulo a inner Join existencialote el ON (a.id_articulo = el.id_articulo) " + _
                                "Left Join unidad u ON (u.id_unidad = a.id_unidad) " + _
                                "where el.id_lote = " & ValorSql(comboLote.SelectedValue) & " And el.status = 1 " & _
                                Consulta & _
                                "order by el.id_articulo;")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "TableArticulos")
            Return tabla
        End Try
    End Function

    ''' <summary>
    ''' Concatenating with "" turns Nothing into an empty string, so an unselected combo yields ''.
    ''' For example, 5 becomes '5', and a value with a quote has the quote backslash-escaped before
    ''' the value is wrapped in single quotes.
    ''' </summary>
    Private Function ValorSql(ByVal valor As Object) As String
        Return "'" & MySqlHelper.EscapeString(CStr("" & valor)) & "'"
    End Function

    ''' <summary>
    ''' Keys typed while the result grid has focus are copied into the name box, so the TextChanged
    ''' filter keeps narrowing. For example, Backspace on "ABC" leaves "AB".
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress

        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text & (e.KeyChar)

            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtNombreArticulo.Text.Length > 0 Then
                    txtNombreArticulo.Text = Mid(txtNombreArticulo.Text, 1, Len(txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text + (" ")
            End If


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try

    End Sub

    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        AgregarArticulos()
    End Sub

    ''' <summary>
    ''' Whenever validar is true at this point, it is reset and nothing is added. Otherwise the
    ''' checks run in order: an article is chosen, a quantity is entered, the quantity is above 0,
    ''' and the article id is not already in the grid's ID_ARTICULO column.
    ''' </summary>
    Private Sub AgregarArticulos()
        funciones.RecorrerControles(GroupArticulos, True)
        If validar Then

            validar = False
        Else
            Dim venta As New ClassVenta
            If Trim(lblIDArticulo.Text).Length = 0 Then

                ShowMessage.ShowMsg("SELECCIONE EL ARTÍCULO CORRECTAMENTE", ShowMsgImage.Alert)
                txtNombreArticulo.Focus()

            ElseIf Trim(txtCantidad.Text).Length = 0 Then

                ShowMessage.ShowMsg("INTRODUZCA LA CANTIDAD DE MERMA POR FAVOR", ShowMsgImage.Alert)
                txtCantidad.Focus()

            ElseIf CDec(txtCantidad.Text) <= 0 Then

                ShowMessage.ShowMsg("LA CANTIDAD DEBE SER MAYOR A 0", ShowMsgImage.Alert)
                txtCantidad.Focus()

            ElseIf funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", DataGridMovimientoInventario) = False Then
                venta.iID_ARTICULO = CInt(lblIDArticulo.Text)

                With DataGridMovimientoInventario.Rows
                    ' Values go in by position as id, name, quantity, unit. Alta and Cancelar read
                    ' the ID_ARTICULO and CANTIDAD columns by name, so the grid's column order
                    ' must match.
                    .Add(lblIDArticulo.Text, txtNombreArticulo.Text, txtCantidad.Text, txtUnidad.Text)
                End With

                funciones.AlternarColoresGrid(DataGridMovimientoInventario)

                funciones.RecorrerControles(GroupArticulos, False)
                ' Locking the lot after the first row keeps every row, and the save that uses
                ' comboLote, on the lot the articles were listed under.
                comboLote.Enabled = False
                txtNombreArticulo.Focus()
            Else
                ShowMessage.ShowMsg("EL ARTÍCULO YA SE ENCUENTRA EN LA LISTA", ShowMsgImage.Alert)
            End If 'que ya esta en la tabla 
        End If 'Aqui termina validar

    End Sub
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Dispose()
        Close()

    End Sub

    Private Sub FormCapturaMermaLote_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub


    ''' <summary>
    ''' Two gates come first. If fnInventarioCapturado returns false, the save stops. Alta runs only
    ''' when pararOperaciones returns false.
    ''' </summary>
    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click

        If Not (inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal)) Then
            Return
        End If

        If Not (inventario.pararOperaciones(Me.Name, IDSucursal, "")) Then
            Alta()
        End If

    End Sub


    ''' <summary>
    ''' Runs only if the user confirms with Ok and the grid has rows. The header is written once,
    ''' then each row writes its detail with the lot id and lowers that lot's stock. The result is
    ''' True in every case, including a declined prompt or an empty grid.
    ''' </summary>
    Private Function Alta() As Boolean
        If funciones.MensajeRespuesta("REVISE QUE LOS DATOS SEAN CORRECTOS." + vbNewLine + "¿DESEA CAPTURAR LA MERMA DE LOS PRODUCTOS?") = MsgBoxResult.Ok Then

            If DataGridMovimientoInventario.RowCount > 0 Then ' este es para ver que tenga articulos en el grid
                With inventario
                    .iID_TIPOMOVIMIENTOINVENTARIO = ComboTipoMovimientoInventario.SelectedValue
                    .sDETALLES = txtDetalles.Text
                    .iID_SUCURSAL = IDSucursal
                    .AltaMovimientoInventario("", "", 0, "", 1, 0)


                    ' The same inventario object keeps the header values and has its article and
                    ' quantity fields replaced on each row. For example, rows of 3 and 1.5 give
                    ' two details and two lot decreases of 3 and 1.5.
                    For Each x As DataGridViewRow In DataGridMovimientoInventario.Rows
                        .iID_ARTICULO = x.Cells("ID_ARTICULO").Value
                        .dCANTIDAD = x.Cells("CANTIDAD").Value
                        .dCANTIDADTOTAL = x.Cells("CANTIDAD").Value

                        .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", comboLote.SelectedValue)
                        ' Each row lowers the stock of the lot selected now. The lot selector is
                        ' locked once rows are added, so it is the lot the articles were listed
                        ' under.
                        .ActualizaDisminuyeInventarioLote(comboLote.SelectedValue)
                    Next

                End With
                ' limpiar already calls MostrarFolio, so the folio shown afterwards is the one
                ' ultimo_id returns after this save.
                limpiar()
                MostrarFolio()
                ShowMessage.ShowMsg("SE CAPTURÓ LA MERMA CON ÉXITO.", ShowMsgImage.Info)
            Else 'numrows
                ShowMessage.ShowMsg("AGREGUE AL MENOS 1 ARTICULO, " & vbNewLine & "PARA PODER DAR SALIDA DE INVENTARIO", ShowMsgImage.Alert)
            End If
        End If 'alta


        Return True
    End Function

    ''' <summary>
    ''' Calling Load again replaces mClassArticulo with a new BusquedaGrid and runs Iniciar on the
    ''' same controls.
    ''' </summary>
    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        limpiar()
        txtCantidad.Enabled = True
        btnBusquedaArticulo.Enabled = True
        FormCapturaMermaLote_Load(sender, e)
    End Sub

    ''' <summary>
    ''' Only the fnInventarioCapturado gate applies here. pararOperaciones is not checked before
    ''' cancelling.
    ''' </summary>
    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
        If Not (inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal)) Then
            Return
        End If

        Cancelar()
    End Sub

    ''' <summary>
    ''' Cancels the movement in txtID for the global IDSucursal, header first and then its details.
    ''' It then raises the selected lot's stock by each grid row's quantity. Errors are only logged;
    ''' the user gets no message.
    ''' </summary>
    Private Sub Cancelar()
        Try

            If funciones.MensajeRespuesta("¿ESTA SEGURO DE CANCELAR LA MERMA?") = MsgBoxResult.Ok Then

                With inventario
                    .iID_INVENTARIOMOVIMIENTO = txtID.Text
                    .iID_SUCURSAL = IDSucursal
                    .CancelarMovimientoInventario()
                    .CancelarMovimientoInventarioDetalle(False)


                    For Each x As DataGridViewRow In DataGridMovimientoInventario.Rows
                        .iID_ARTICULO = x.Cells("ID_ARTICULO").Value
                        .dCANTIDAD = x.Cells("CANTIDAD").Value
                        .dCANTIDADTOTAL = x.Cells("CANTIDAD").Value

                        ' The lot is the one chosen when searching, because the search lists only
                        ' movements with details in that lot, and loading them locks the combo.
                        .ActualizaAumentaInventarioLote(comboLote.SelectedValue)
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
    ''' Lists active merma movements that have detail lines in the selected lot. The picked row
    ''' fills txtID, lblIDSucursal and txtDetalles using column positions 0, 1 and 2.
    ''' MostrarMovimientoInventario runs even if nothing was picked.
    ''' </summary>
    Private Sub btnBusqueda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusqueda.Click
        Dim strSql As String = "select i.id_inventariomovimiento as folio, i.id_sucursal, s.nombre, t.tipo, i.fechaalta, i.detalles " + _
                                "from inventariomovimiento i " + _
                                "inner Join inventariomovimientodetalle imd on i.ID_INVENTARIOMOVIMIENTO = imd.id_inventariomovimiento " + _
                                "inner Join tipomovimientoinventario t ON (i.id_tipomovimientoinventario = t.id_tipomovimientoinventario) " + _
                                "inner Join sucursal s ON (i.id_sucursal = s.id_sucursal) " + _
                                "where t.merma = 1 and imd.id_lote = " & ValorSql(comboLote.SelectedValue) & " " & _
                                "and i.status = 1;"
        ClassBusquedas.MuestraEntradaInventario(cnx.DataTable(strSql), txtID, lblIDSucursal, txtDetalles, 0, 1, 2, Me, 5)
        MostrarMovimientoInventario()
    End Sub
    ''' <summary>
    ''' Reloads the detail lines for the folio in txtID and the branch in lblIDSucursal. If any are
    ''' found, the form switches to cancel mode: adding and the lot are locked, Eliminar is shown
    ''' and Guardar is hidden. With no lines it stays in capture mode. Only MySqlException is
    ''' caught.
    ''' </summary>
    Private Sub MostrarMovimientoInventario()
        Dim RecDetalleMovimientoInventario As MySqlDataReader
        Try
            'Mostrar el grid de los articulos.
            DataGridMovimientoInventario.Rows.Clear()
            ' The left join on unidad keeps articles with no unit, so every detail line shows in
            ' the grid and is restored on cancel.
            RecDetalleMovimientoInventario = cnx.consulta(" select i.id_articulo,a.nombre, i.cantidad,u.unidad from inventariomovimientodetalle i " + _
                                                              "  inner join articulo a on (i.id_articulo = a.id_articulo) " + _
                                                              " left join unidad u on (a.id_unidad= u.id_unidad) " +
                                                              " where i.id_inventariomovimiento = " & ValorSql(txtID.Text) & " and id_sucursal= " & ValorSql(lblIDSucursal.Text) & ";")
            ' GetValue positions 0 to 3 are id, name, quantity and unit, the same order
            ' AgregarArticulos uses when it adds rows.
            While RecDetalleMovimientoInventario.Read
                With DataGridMovimientoInventario.Rows
                    .Add(RecDetalleMovimientoInventario.GetValue(0), RecDetalleMovimientoInventario.GetValue(1), RecDetalleMovimientoInventario.GetValue(2), RecDetalleMovimientoInventario.GetValue(3))
                End With
            End While
            RecDetalleMovimientoInventario.Close()
            cnx.Desconectar()
            If DataGridMovimientoInventario.RowCount > 0 Then
                btnAgregar.Enabled = False
                txtID.Enabled = False
                comboLote.Enabled = False
                TSEliminar.Visible = True
                TSGuardar.Visible = False
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarMovimientoInventario")
        End Try
    End Sub

End Class
