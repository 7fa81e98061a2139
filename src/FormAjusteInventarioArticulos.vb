' Windows form for recording inventory adjustments for a branch. The user picks a branch in
' ComboArea and types a name in txtNombreArticulo, which fills a search grid through
' mClassArticulo. Each chosen article goes into DataGridMovimientoInventario with its quantity,
' unit and adjustment type. GuardarAjuste then writes one movement header for each adjustment type
' present, plus one detail for each row of that type. Load sets up the search helper, and Shown
' then calls Limpiar and fills the combos, so the ID and lists are ready before the first save.
Imports MySql.Data.MySqlClient
Public Class FormAjusteInventarioArticulos

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private WithEvents mClassArticulo As BusquedaGrid
    Dim inventario As New ClassInventario

    Private Sub FormAjusteInventarioArticulos_Load(sender As Object, e As EventArgs) Handles Me.Load

        '--------------------------------
        '-----OBTENER IMAGEN------------
        '-------------------------------
        Dim dtImagen As DataTable = New DataTable
        ' Every active image row is read in turn, so with several rows the last one's bytes end up
        ' in imglogo; with no rows the loop never runs and imglogo keeps whatever it held before.
        dtImagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In dtImagen.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next

        PictureBox2.Image = imglogo
        '--------------------------------
        'CARGAR DATOS ARTICULOS
        '--------------------------------

        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            ' ColumnaDefault 2 is the zero-based position of a.nombre in the query that
            ' txtNombreArticulo_TextChanged passes to LlenarGrid (id_articulo, clave, nombre).
            .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 2
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 39
        End With

    End Sub


    Private Sub FormAjusteInventarioArticulos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Limpiar()
        llenarCombo()
    End Sub
    Private Sub IDAjuste()
        ' Called from Limpiar, so every reset shows in txtID the value cnx.ultimo_id returns for
        ' the inventariomovimiento table.
        txtID.Text = cnx.ultimo_id("inventariomovimiento", "lannenexadministrativo")
    End Sub

    Private Sub llenarCombo()

        ' With Servidor = 1 the user may choose among active branches flagged venta=0 and
        ' administrativo=0, and the current IDSucursal is always included; otherwise only the
        ' current branch is listed and the combo is locked.
        If Servidor = 1 Then
            cnx.LlenarCombo("select * from sucursal where (status=1 and venta=0 and administrativo=0) or id_sucursal = " & IDSucursal & " ; ", ComboArea, "nombre", "id_sucursal")
            ComboArea.Enabled = True
        Else
            cnx.LlenarCombo("select * from sucursal where  id_sucursal = " & IDSucursal & " ; ", ComboArea, "nombre", "id_sucursal")
            ComboArea.Enabled = False
        End If

        ' Only active types flagged ajuste=1 are offered; the ID_TIPOMOVIMIENTOINVENTARIO value is
        ' what AgregarArticulo stores in each row and what GuardarAjuste later matches against.
        cnx.LlenarCombo("select * from tipomovimientoinventario where status=1 and ajuste=1", ComboTipoAjuste, "TIPO", "ID_TIPOMOVIMIENTOINVENTARIO")

    End Sub
    Sub UnidadArticulo(ByVal IDArticulo As Integer)
        Dim unidad As String = ""
        ' Joins articulo to unidad on ID_UNIDAD to get the unit name for one article and shows it
        ' in txtUnidad.
        unidad = cnx.DevolverCAMPO(Me.Name, "select UNIDAD from articulo a inner join unidad u on (a.ID_UNIDAD = u.ID_UNIDAD) where a.ID_ARTICULO = " & IDArticulo & " ")
        txtUnidad.Text = unidad
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    '------------------------------------------------INICIO DE CONTROLES--------------------------------------
    '-----------------------------------------------------------------------------------------------------------


    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged

        Try
            With mClassArticulo
                ' Only articles with an active inventario row in the selected branch are searched;
                ' the typed text is passed through MySqlHelper.EscapeString so a quote in a name
                ' stays inside the LIKE literal. Clearing the box instead blanks the article ID,
                ' unit and quantity.
                If txtNombreArticulo.Text.Length > 0 Then
                    .LlenarGrid(cnx.DataTable(" select a.id_articulo,a.clave,a.nombre" & _
                                              " from inventario i" & _
                                " inner join articulo a on (i.id_articulo = a.id_articulo) " & _
                                              " where i.status=1 and nombre like '%" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "%' and i.id_sucursal=" & _
                                              ComboArea.SelectedValue & ""))
                    .showList()
                Else
                    lblIDArticulo.Text = ""
                    txtUnidad.Text = ""
                    txtCantidad.Text = ""
                End If
            End With
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            ' Typing while the result grid has focus is forwarded to txtNombreArticulo, which
            ' re-runs the search through its TextChanged handler. For example, with "tor" in the
            ' box, Backspace leaves "to" (Mid keeps characters 1 to Len-1), and the guard stops
            ' Backspace on an empty box from calling Mid with length -1.
            If (Char.IsLetter(e.KeyChar) Or _
                             Char.IsNumber(e.KeyChar)) Then

                txtNombreArticulo.Text = txtNombreArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then    'Else If para borrar
                If txtNombreArticulo.Text.Length > 0 Then
                    txtNombreArticulo.Text = Mid(txtNombreArticulo.Text, 1, Len(txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub GuardarAjuste()
        ' When fnInventarioCapturado returns False for the selected branch, the method returns
        ' before any validation or writing.
        If Not inventario.fnInventarioCapturado(Name, ComboArea.SelectedValue, ComboArea.Text) Then
            Exit Sub
        End If
        Dim idcompraprecioarticulo As Integer = 0
        Dim precio As Decimal = 0
        Try
            ' Checks run in this order: at least one row, a non-empty reason, user confirmation,
            ' then authorization; any failure leaves the grid untouched.
            If DataGridMovimientoInventario.RowCount > 0 Then

                If txtDetalles.Text.Length > 0 Then
                    If funciones.MensajeRespuesta("¿Desea guardar el ajuste de inventario?") = MsgBoxResult.Ok Then


                        If Not Autorizar("AUTORIZAAJUSTE") Then
                            ShowMessage.ShowMsg("ES NECESARIO AUTORIZAR EL AJUSTE", ShowMsgImage.Alert)
                            Exit Sub
                        End If

                        Dim idtipomovimiento As Integer
                        Dim operacionmovimiento As Integer

                        ' Each type in the combo is visited in turn by selecting it, so the combo
                        ' ends on its last item. For a grid holding rows of types A, A and B, this
                        ' writes two headers: A with two details and B with one. Types with no
                        ' rows write nothing.
                        For i = 0 To ComboTipoAjuste.Items.Count - 1

                            ComboTipoAjuste.SelectedIndex = i

                            idtipomovimiento = ComboTipoAjuste.SelectedValue
                            ' tipooperacion is read once per type and decides, for every row of
                            ' that type, whether the latest purchase price is looked up.
                            operacionmovimiento = cnx.DevolverCAMPO(Me.Name, "select tipooperacion from tipomovimientoinventario where id_tipomovimientoinventario = " & idtipomovimiento & " ")


                            If funciones.BuscarTextoGrid(idtipomovimiento, "ID_TIPOAJUSTE", DataGridMovimientoInventario) Then

                                ' The same inventario object carries the header fields into
                                ' AltaMovimientoInventario and then has its article fields
                                ' overwritten for each row before
                                ' AltaDetallesMovimientoInventario.
                                With inventario
                                    .iID_TIPOMOVIMIENTOINVENTARIO = idtipomovimiento
                                    .iID_SUCURSAL = ComboArea.SelectedValue
                                    .sDETALLES = txtDetalles.Text
                                    .AltaMovimientoInventario("", "", 0, "", 1, 0)

                                    For Each row In DataGridMovimientoInventario.Rows

                                        If row.Cells("ID_TIPOAJUSTE").Value = idtipomovimiento Then


                                            .iID_ARTICULO = row.Cells("ID_ARTICULO").Value
                                            .dCANTIDAD = row.Cells("CANTIDAD").Value
                                            ' Both quantity fields take the grid quantity as
                                            ' typed, with no conversion.
                                            .dCANTIDADTOTAL = row.Cells("CANTIDAD").Value
                                            .iPRODUCCION = 0     '0:NO      1:SI CONVERSION
                                            .iCONVERSION = 0  '0:NO      1:SI CONVERSION

                                            '-----------------------DSARROLLO---------------------------
                                            If operacionmovimiento = 1 Then 'ENTRADA
                                                'OBTENER ID DE PRECIO DE COMPRAARTICULO PARA SACAR EL COSTO
                                                Dim dtPrecioCompraArticulo As MySqlDataReader

                                                ' Takes the newest purchase price for this article
                                                ' in this branch (ordered by fechaalta, limit 1). A
                                                ' NULL column becomes 0, and no purchase row at all
                                                ' gives ID 0 and price 0.
                                                dtPrecioCompraArticulo = cnx.consulta(" select id_compraprecioarticulo,preciounitario from compraprecioarticulo where id_articulo = " & row.Cells("ID_ARTICULO").Value & " and " & _
                                                        " id_sucursal = " & ComboArea.SelectedValue & " order by fechaalta desc limit 1;")


                                                If dtPrecioCompraArticulo.HasRows Then
                                                    dtPrecioCompraArticulo.Read()

                                                    If Not dtPrecioCompraArticulo.GetValue(0) Is DBNull.Value Then
                                                        idcompraprecioarticulo = dtPrecioCompraArticulo.GetValue(0)
                                                    Else
                                                        idcompraprecioarticulo = 0
                                                    End If
                                                    .iID_COMPRAPRECIOARTICULO = idcompraprecioarticulo

                                                    If Not dtPrecioCompraArticulo.GetValue(1) Is DBNull.Value Then
                                                        precio = dtPrecioCompraArticulo.GetValue(1)
                                                    Else
                                                        precio = 0
                                                    End If
                                                    .dPRECIOUNITARIO = precio

                                                Else
                                                    .iID_COMPRAPRECIOARTICULO = 0
                                                    .dPRECIOUNITARIO = 0 ' PRECIO
                                                End If
                                                ' Closing the reader releases its connection before
                                                ' the stock update and detail insert that follow for
                                                ' the same row.
                                                dtPrecioCompraArticulo.Close()
                                                cnx.Desconectar()
                                            End If

                                            'SI ES AUMENTO DE EXISTENCIA
                                            If idtipomovimiento = 14 Then
                                                ' The stock update for this row runs on the fields
                                                ' just set above and comes before the detail row is
                                                ' written.
                                                inventario.ActualizaAumentaInventario()
                                            End If

                                            'SI ES DISMINUCION DE EXISTENCIA
                                            If idtipomovimiento = 17 Then
                                                inventario.ActualizaDisminuyeInventario()
                                            End If
                                            '-----------------------DSARROLLO---------------------------

                                            .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")

                                        End If
                                    Next
                                End With
                            End If
                        Next 'tipo ajuste

                        ' Reached only after every type has been processed; Limpiar then empties
                        ' the grid and refreshes the shown ID for the next adjustment.
                        ShowMessage.ShowMsg("LA INFROMACIÓN SE HA REGISTRADO EXITOSAMENTE.", ShowMsgImage.Info)
                        Limpiar()
                    End If
                Else
                    ' The reason text is copied into each header as sDETALLES, so an adjustment
                    ' cannot be saved without it.
                    funciones.Mensaje("Debe agregar la razon del ajuste", 1)
                    txtDetalles.Focus()
                End If
            Else
                funciones.Mensaje("Debe agregar al menos un articulo para poder guardar el ajuste.", 1)
            End If


        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' An exception is logged and shown. The success message and Limpiar are skipped, so
            ' the grid keeps its rows.
            cnx.Log(ex.Message, Name, "GuardarAjuste()")
            ShowMessage.ShowMsg("ERROR AL GUARDAR EL AJUSTE, PUDO QUEDAR GUARDADO EN PARTE: " & ex.Message, ShowMsgImage.Alert)
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "GuardarAjuste()")
            ShowMessage.ShowMsg("ERROR AL GUARDAR EL AJUSTE, PUDO QUEDAR GUARDADO EN PARTE: " & ex.Message, ShowMsgImage.Alert)
        End Try
    End Sub

    Private Sub Limpiar()
        ' Also called when the branch changes, so rows picked from one branch's inventory are
        ' discarded before searching another.
        funciones.RecorrerControles(Me, False)
        DataGridMovimientoInventario.Rows.Clear()
        IDAjuste()
        txtNombreArticulo.Focus()
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    '------------------------------------------------FIN DE CONTROOLES----------------------------------------
    '-----------------------------------------------------------------------------------------------------------

    ' -----------------BOTONES DE GUARDAR, ELIMINARY Salir-----------------

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        GuardarAjuste()
    End Sub

    Private Sub txtNombreArticulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombreArticulo.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub DataGridMovimientoInventario_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridMovimientoInventario.KeyDown
        ' The CurrentRow check keeps Delete on an empty grid from reaching RemoveAt; the row goes
        ' only after the user confirms.
        If e.KeyCode = Keys.Delete AndAlso DataGridMovimientoInventario.CurrentRow IsNot Nothing Then
            If funciones.MensajeRespuesta("¿Desea eliminar este articulo del ajuste?") = MsgBoxResult.Ok Then
                DataGridMovimientoInventario.Rows.RemoveAt(DataGridMovimientoInventario.CurrentRow.Index)
            End If
        End If
    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        AgregarArticulo()
    End Sub

    Private Sub AgregarArticulo()
        ' When validar comes back True, the flag is reset to False and nothing is added.
        funciones.RecorrerControles(GroupArticulos, True)
        If validar Then
            validar = False
            Exit Sub
        End If

        ' Articles are unique by ID_ARTICULO, so the same article cannot be added twice even under
        ' a different adjustment type.
        If Not funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", DataGridMovimientoInventario) Then
            ' Values are positional and must follow the grid's column order; GuardarAjuste reads
            ' them back by the names ID_ARTICULO, CANTIDAD and ID_TIPOAJUSTE.
            DataGridMovimientoInventario.Rows.Add(lblIDArticulo.Text, txtNombreArticulo.Text, txtCantidad.Text, txtUnidad.Text, ComboTipoAjuste.SelectedValue, ComboTipoAjuste.Text)
            txtNombreArticulo.Focus()
            funciones.RecorrerControles(GroupArticulos, False)
            lblIDArticulo.Text = ""
        Else
            funciones.Mensaje("El articulo ya se encuentra en la lista", 1)
            txtNombreArticulo.Focus()
        End If

    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' The key is passed through TAB, then SoloUnPunto with the current text, then SoloNumeros.
        funciones.TAB(e)
        funciones.SoloUnPunto(txtCantidad.Text, e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub ComboArea_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboArea.SelectionChangeCommitted
        ' Committing a different branch resets the form, because the search query and saved
        ' movements both use the branch in ComboArea.
        Limpiar()
    End Sub

    Private Sub btnBusquedaArticulo_Click(sender As Object, e As EventArgs) Handles btnBusquedaArticulo.Click

    End Sub

    Private Sub ComboTipoAjuste_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboTipoAjuste.KeyPress
        funciones.TAB(e)
    End Sub
    ' -----------------Final Botones-----------------

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Limpiar()
    End Sub

    Private Function Autorizar(permiso As String)
        Try
            ' The permission name is handed to FormAutorizacionesSimples before it is shown
            ' modally; the result is read from IDUsuarioAjuste once the dialog closes, and zero
            ' means not authorized.
            FormAutorizacionesSimples.opcion = permiso
            FormAutorizacionesSimples.ShowDialog()
            If IDUsuarioAjuste = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Autorizar")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Autorizar")
            Return False
        End Try
    End Function
End Class
