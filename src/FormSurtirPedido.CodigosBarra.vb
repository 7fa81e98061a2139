Partial Public Class FormSurtirPedido
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the article chosen by name or search to the order grid, with its stock check. It then
    ''' recomputes the total and refocuses the name box for the next article.
    ''' </summary>
    Private Sub Agregar()
        Try
            Dim sExistencia As String
            Dim existe As Integer '' si es 1, es que el articuloTiene existencia
            If chkCodigo.Checked = False Then
                ' When barcode mode is off the barcode box is hidden, and it gets "0" so it is not
                ' empty during the control walk that follows.
                txtCodigoBarra.Text = "0"
            End If
            funciones.RecorrerControles(GroupArticulos, True)
            ' The form-level validar flag is cleared here so the next attempt starts fresh, and
            ' nothing is added.
            If validar = True Then
                validar = False
                Exit Sub
            End If

            ' An article already in the grid's ID_ARTICULO column is refused with a message rather
            ' than added twice.
            If funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", DataGridSurtirPedido) = False Then
                ' Stock is read for the supplying branch (PedidoPara) at the current time through
                ' the Existencia SQL function. IFNULL turns a null into 0.
                sExistencia = cnx.DevolverCAMPO(Me.Name, "select  IFNULL((select Existencia(" & PedidoPara & ", " & lblIDArticulo.Text & ",now())),0)  ")
                If sExistencia.Length = 0 Then sExistencia = 0
                ' Requested units are cantidad × rango. For example, 3 boxes of 12 = 36 against a
                ' stock of 40 gives existe 1, and against 30 gives 0. A 0 makes ExisteInventario
                ' fail, so ActivarBotones disables TSGuardar.
                If CDec(txtCantidad.Text) * CDec(txtRango.Text) <= CDec(sExistencia) Then
                    existe = 1
                Else
                    existe = 0
                End If
                If Trim(txtPrecio.Text).Length = 0 Then
                    txtPrecio.Text = "0"
                End If

                ' Rows added here carry 0 in the first cell, which CellDoubleClick reads as "no
                ' scanned codes". The eighth value is cantidad × rango. An empty price has already
                ' been turned into "0".
                DataGridSurtirPedido.Rows.Add(0, lblIDArticulo.Text, txtArea.Text, txtNombreArticulo.Text, txtCantidad.Text, txtUnidad.Text & " " & txtRango.Text, txtRango.Text, CDbl(txtCantidad.Text) * CDbl(txtRango.Text), 1, sExistencia, existe, Trim(txtPrecio.Text))
                funciones.RecorrerControles(GroupArticulos, False)
                txtPrecio.Text = ""
                ActivarBotones()
            Else
                ShowMessage.ShowMsg("EL ARTICULO YA EXISTE EN LA LISTA", ShowMsgImage.Alert)
            End If

            ' The total is rebuilt from the whole grid, even when the add was refused.
            txtTotal.Text = calcularTotal()

            txtNombreArticulo.Focus()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Agregar")
        End Try
    End Sub

    Private Sub btnBusquedaArticulo_Click(sender As Object, e As EventArgs) Handles btnBusquedaArticulo.Click
        ' The search lists active inventory articles of the supplying branch without a name filter
        ' and writes the chosen id into lblIDArticulo. The unit is loaded only when an id was
        ' actually picked.
        ClassBusquedas.MuestraArticulo(DataTableArticulos(False), lblIDArticulo, txtNombreArticulo, 0, 1, Me, 5, Nothing, 0)
        If lblIDArticulo.Text.Length > 0 Then
            Call MostrarUnidad(CInt(lblIDArticulo.Text), True)
        End If
    End Sub

    Private Sub DataGridSurtirPedido_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridSurtirPedido.KeyDown
        Dim idArticulo As String = ""

        If e.KeyCode = Keys.Delete Then
            If DataGridSurtirPedido.Rows.Count > 0 Then
                ' Cells(1) holds the article id; it is used in the detail update below.
                idArticulo = DataGridSurtirPedido.CurrentRow.Cells(1).Value
                If ShowMessage.ShowMsg("Se eliminara el articulo del pedido.¿Desea continuar?", "", ShowMsgButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    ' Autorizar returns True only when permission is granted. In that case it has
                    ' also set idusuarioAutoriza, which both updates record.
                    If Autorizar("ELIMINARPRODUCTOPEDIDO") Then

                        ' The order header is stamped with the authorizer and time. Then that
                        ' article's detail line is set to status 0, keyed by order, branch and
                        ' article, so it is dropped without deleting the record.
                        cnx.manipuladorDatos("Update pedidosucursal set ID_USUARIOAUTORIZA = " & idusuarioAutoriza & ", FECHAAUTORIZACION = NOW() where id_pedidosucursal = " & txtID.Text & " and id_sucursal = " & ComboSucursal.SelectedValue, False)

                        cnx.manipuladorDatos("Update pedidosucursaldetalle set status = 0, ID_USUARIOAUTORIZA = " & idusuarioAutoriza & ", FECHAAUTORIZACION = NOW() where id_pedidosucursal = " & txtID.Text & " and id_sucursal = " & ComboSucursal.SelectedValue & " and id_articulo = " & idArticulo, False)

                        ' The grid row is removed only after both updates; then the total and the
                        ' save button are refreshed to match.
                        DataGridSurtirPedido.Rows.RemoveAt(DataGridSurtirPedido.CurrentRow.Index)
                        txtTotal.Text = calcularTotal()
                        ActivarBotones()
                    End If

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' TSGuardar is enabled only when the grid has rows and every row passes ExisteInventario. An
    ''' empty grid disables it, although ExisteInventario alone would pass.
    ''' </summary>
    Private Sub ActivarBotones()

        If DataGridSurtirPedido.RowCount > 0 Then
            If ExisteInventario() = False Then
                TSGuardar.Enabled = False
            Else
                TSGuardar.Enabled = True

            End If
        Else
            TSGuardar.Enabled = False
        End If
    End Sub

    Private Sub DataGridSurtirPedido_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridSurtirPedido.CellFormatting

    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Try
            If ShowMessage.ShowMsg("Si procede a indicar que el pedido ya se ha surtido, " & vbCrLf & _
                                  "se eliminará de la lista de pedidos. " & vbCrLf & _
                                  "¿Realmente desea removerlo de la lista?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                ' The same venta object is reused. The branch is set once, and only
                ' iID_PEDIDOSUCURSAL changes, first for the base order and then for each checked
                ' folio in grdFolios.
                With venta
                    .iID_PEDIDOSUCURSAL = txtID.Text
                    .iID_SUCURSALVENTA = ComboSucursal.SelectedValue
                    .ActualizarPedido()

                    If grdFolios.Rows.Count > 0 Then

                        For i As Integer = 0 To grdFolios.Rows.Count - 1
                            If grdFolios.Rows.Item(i).Cells("CHK").Value Then
                                .iID_PEDIDOSUCURSAL = grdFolios.Rows.Item(i).Cells("ID_PEDIDOSUCURSAL").Value
                                .ActualizarPedido()
                            End If
                        Next

                    End If

                    ' The audit entry names only the base folio, not the folios merged from
                    ' grdFolios.
                    cnx.auditoriaSystem(Me.Name, "ADMINISTRATIVO", "ACTUALIZO PEDIDO COMO YA SURTIDO. FOLIO: " & txtID.Text & " SUC. " & .iID_SUCURSALVENTA)
                    ' The order list on FormConsultaPedidoSucursal is reloaded before this form
                    ' closes.
                    FormConsultaPedidoSucursal.MostrarPedidos()
                    Me.Close()

                End With
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSEliminar_Click()")
        End Try
    End Sub

    Private Sub FormSurtirPedido_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape goes through TSSalir's click handler, so closing follows the same path as
                ' the toolbar button.
                TSSalir.PerformClick()

        End Select
    End Sub

    Private Sub DataGridSurtirPedido_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridSurtirPedido.CellBeginEdit
    End Sub

    ''' <summary>
    ''' Switches between barcode entry and name entry. Agregar reads the same checkbox to decide
    ''' whether to fill the barcode box.
    ''' </summary>
    Private Sub chkCodigo_CheckedChanged(sender As Object, e As EventArgs) Handles chkCodigo.CheckedChanged
        If chkCodigo.Checked Then
            txtCodigoBarra.Visible = True
            lblCodigo.Visible = True
            txtNombreArticulo.Visible = False
            lblNombreArticulo.Visible = False
            txtCodigoBarra.Focus()
        Else
            txtCodigoBarra.Visible = False
            lblCodigo.Visible = False
            txtNombreArticulo.Visible = True
            lblNombreArticulo.Visible = True
            txtNombreArticulo.Focus()
        End If
    End Sub

    Private Sub txtCodigoBarra_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoBarra.KeyPress
        Try
            ' Enter arrives as character 13, the value of Keys.Enter. Every failed check below
            ' sounds the alarm, shows a message, and clears and refocuses the box for the next
            ' scan.
            If Asc(e.KeyChar) = Keys.Enter Then
                Dim lote As String
                Dim ArticulosxCodigo, CodigoBarra, rango As String
                Dim CantidadCaja As Double
                Dim rowArray As DataRow()
                Dim CountCantidad As Double
                Dim Folio As String = ""

                ' Codes shorter than 13 characters are refused before Substring(9, 4) could throw.
                If txtCodigoBarra.Text.Length < 13 Then
                    PlayBackgroundSoundResource()
                    ShowMessage.ShowMsg("El código ingresado no existe.", ShowMsgImage.Alert)
                    txtCodigoBarra.Clear()
                    txtCodigoBarra.Focus()
                    Exit Sub
                End If
                ' The first 7 characters are matched against lote.num_lote. Characters 10 to 13
                ' are the article id, so in "1234567890042" the lot text is "1234567" and the
                ' article is 42.
                lote = txtCodigoBarra.Text.Substring(0, 7)
                ArticulosxCodigo = cnx.DevolverCAMPO(Name, "Select id_lote from lote where num_lote like '%" & TextoSql(lote) & "%'")
                ' The four characters are converted to Integer; a non-digit there throws, and the
                ' Catch logs it.
                Dim folioArticulo As Integer = txtCodigoBarra.Text.Substring(9, 4)

                ' rango, read from the article's active type-2 label range, becomes the unit count
                ' recorded for each scanned code.
                rango = cnx.DevolverCAMPO(Name, "Select rango from rangoetiqueta where id_articulo = " & folioArticulo & " and id_tipoetiqueta = 2 and status = 1")
                ' MarcarRegistro returns the grid row index as text, "" when no row matches, or
                ' False, which becomes "False" here. IsNumeric lets only a real index through.
                CodigoBarra = MarcarRegistro(folioArticulo, "ID_ARTICULO")
                If Not IsNumeric(CodigoBarra) Then
                    PlayBackgroundSoundResource()
                    ShowMessage.ShowMsg("No se encontro el Articulo para el código escaneado. FAVOR DE VERIFICAR", ShowMsgImage.Alert)
                    txtCodigoBarra.Clear()
                    txtCodigoBarra.Focus()
                    Exit Sub
                End If
                ' The row's CANTIDAD is the number of distinct codes needed to cover that article.
                CantidadCaja = DataGridSurtirPedido.Rows.Item(CInt(CodigoBarra)).Cells("CANTIDAD").Value

                If ArticulosxCodigo <> "" Then
                    ' The full scanned code must match an active codigobarra row belonging to the
                    ' lot found above.
                    Folio = cnx.DevolverCAMPO(Name, "Select id_codigobarra From codigobarra where codigo like '%" & TextoSql(txtCodigoBarra.Text) & "%' And id_lote = " & ArticulosxCodigo & " AND STATUS = 1")
                Else
                    PlayBackgroundSoundResource()
                    ShowMessage.ShowMsg("El código ingresado no se encuentra en el Folio.", ShowMsgImage.Alert)
                    txtCodigoBarra.Clear()
                    txtCodigoBarra.Focus()
                    Exit Sub
                End If


                If Folio = "" Then
                    PlayBackgroundSoundResource()
                    ShowMessage.ShowMsg("El código ingresado no existe.", ShowMsgImage.Alert)
                    txtCodigoBarra.Clear()
                    txtCodigoBarra.Focus()
                    Exit Sub
                End If

                Dim TipoEtiqueta As String
                TipoEtiqueta = cnx.DevolverCAMPO(Name, "Select id_tipoetiqueta from codigobarra where id_codigobarra = " & Folio & " and id_lote = " & ArticulosxCodigo & ";")
                ' Type 2 marks a master code, which is accepted only if codigobarra_detalle has
                ' sub-article rows for it.
                If TipoEtiqueta = 2 Then
                    Dim consulta As String
                    consulta = "select cb.id_codigobarra,id_lote,id_articulo,codigo as parent, codigobarracompone from codigobarra cb inner Join codigobarra_detalle cbd" & _
                                " ON cb.id_codigobarra = cbd.id_codigobarra where cb.id_codigobarra = " & Folio & " and id_tipoetiqueta = 2"
                    If cnx.devolverRegistro(Name, consulta) = False Then
                        PlayBackgroundSoundResource()
                        ShowMessage.ShowMsg("No se capturaron los SUB-Articulos del código Master", ShowMsgImage.Alert)
                        txtCodigoBarra.Clear()
                        txtCodigoBarra.Focus()
                        Exit Sub
                    End If
                End If
                ' Each accepted code is recorded once in DTCodigos. When the codes for the article
                ' already equal CANTIDAD, further scans are refused. A code already present for
                ' the same lot and code id is refused too. With CANTIDAD 3, the third distinct
                ' scan turns the row green and a fourth is refused.
                If funciones.BuscarTextoGrid(folioArticulo, "ID_ARTICULO", DataGridSurtirPedido) Then
                    CountCantidad = DTCodigos.Select("ID_ARTICULO = " & folioArticulo).Count
                    rowArray = DTCodigos.Select("ID_LOTE = " & ArticulosxCodigo & " AND ID_CODIGOBARRA = " & Folio)
                    If CountCantidad = CantidadCaja Then
                        PlayBackgroundSoundResource()
                        ShowMessage.ShowMsg("Ya se encuentra cubierta la cantidad de producto", ShowMsgImage.Alert)
                        txtCodigoBarra.Clear()
                        txtCodigoBarra.Focus()
                        Exit Sub
                    Else
                        If rowArray.Length = 0 Then
                            DTCodigos.Rows.Add(folioArticulo, txtCodigoBarra.Text, 1, rango, 1 * CDbl(rango), ArticulosxCodigo, Folio)
                            CountCantidad = DTCodigos.Select("ID_ARTICULO = " & folioArticulo).Count
                            If CountCantidad = CantidadCaja Then
                                DataGridSurtirPedido.Rows.Item(CInt(CodigoBarra)).DefaultCellStyle.BackColor = Color.Green
                            End If
                        Else
                            PlayBackgroundSoundResource()
                            ShowMessage.ShowMsg("El código ya se encuentra registrado. Favor de Verificar", ShowMsgImage.Alert)
                            txtCodigoBarra.Clear()
                            txtCodigoBarra.Focus()
                            Exit Sub
                        End If
                    End If

                Else
                    PlayBackgroundSoundResource()
                    ShowMessage.ShowMsg("No se encontro el Articulo para el código escaneado. FAVOR DE VERIFICAR", ShowMsgImage.Alert)
                    txtCodigoBarra.Clear()
                    txtCodigoBarra.Focus()
                    Exit Sub
                End If
                txtCodigoBarra.Clear()
                txtCodigoBarra.Focus()

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "txtCodigoBarra_KeyPress")
        End Try

    End Sub

    ''' <summary>
    ''' Backslashes are doubled and single quotes are doubled, so O'Neil\ becomes O''Neil\\ inside a
    ''' quoted SQL literal.
    ''' </summary>
    Private Function TextoSql(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Selects every visible row whose cell in the given column equals Buscar. It returns the index
    ''' of the last such row as text, or "" when none matches. It returns False when Buscar is empty
    ''' or the grid has no rows.
    ''' </summary>
    Private Function MarcarRegistro(ByVal Buscar As String, ByVal Columna As String)
        Dim encontro As Boolean = False
        Dim ImposibleEliminar As Boolean
        Dim rowIndex As String = ""
        ImposibleEliminar = False

        If Buscar = String.Empty Then
            Return False
        End If

        If DataGridSurtirPedido.RowCount = 0 Then Return False

        ' Clearing first leaves only the rows matched by this call selected.
        DataGridSurtirPedido.ClearSelection()

        Try
            If Columna <> String.Empty Then


                For Each row As DataGridViewRow In DataGridSurtirPedido.Rows
                    For Each cell As DataGridViewCell In row.Cells

                        If cell.Value IsNot Nothing AndAlso cell.OwningColumn.Name = Columna Then
                            If cell.Value.ToString() = Buscar And row.Visible = True Then
                                row.Selected = True
                                rowIndex = row.Index
                            End If
                        End If

                    Next
                Next


            End If
        Catch ex As Exception
            ' After an error the index found so far, or "", is still returned.
            cnx.Log(ex.Message, Me.Name, "MarcarRegistro")

        End Try
        Return (rowIndex)
    End Function

    Private Sub AgregarColumnasTabla()
        ' A new table replaces DTCodigos, so codes scanned before are discarded. The column order
        ' matches the Rows.Add in the barcode handler and the ItemArray indexes read on
        ' double-click.
        DTCodigos = New DataTable
        If DTCodigos.Columns.Count = 0 Then
            DTCodigos.Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
            DTCodigos.Columns.Add("CODIGO", Type.GetType("System.String"))
            DTCodigos.Columns.Add("CANTIDAD", Type.GetType("System.String"))
            DTCodigos.Columns.Add("RANGO", Type.GetType("System.String"))
            DTCodigos.Columns.Add("TOTAL", Type.GetType("System.String"))
            DTCodigos.Columns.Add("ID_LOTE", Type.GetType("System.String"))
            DTCodigos.Columns.Add("ID_CODIGOBARRA", Type.GetType("System.String"))
        End If
    End Sub

    Private Sub DataGridSurtirPedido_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridSurtirPedido.CellDoubleClick
        Try
            If e.RowIndex >= 0 Then
                DataDetalles.Rows.Clear()
                Dim idArticulo = DataGridSurtirPedido.Rows(e.RowIndex).Cells(1).Value
                ' Rows added through Agregar hold "0" in the first cell and open no detail panel.
                If DataGridSurtirPedido.Rows(e.RowIndex).Cells(0).Value <> "0" Then
                    Dim rowArray As DataRow()
                    rowArray = DTCodigos.Select("ID_ARTICULO = " & idArticulo)
                    If rowArray.Length > 0 Then
                        For i As Integer = 0 To rowArray.Length - 1
                            ' The detail row has the article id and code from DTCodigos, then the
                            ' article name from grid column 3, then the remaining DTCodigos fields
                            ' in order.
                            DataDetalles.Rows.Add(rowArray(i).ItemArray(0), rowArray(i).ItemArray(1), DataGridSurtirPedido.Rows(e.RowIndex).Cells(3).Value, rowArray(i).ItemArray(2), rowArray(i).ItemArray(3), rowArray(i).ItemArray(4), rowArray(i).ItemArray(5), rowArray(i).ItemArray(6))
                        Next
                    End If
                    PanelDetalles.Visible = True
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridSurtirPedido_CellDoubleClick")
        End Try
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        PanelDetalles.Hide()
        ' Clearing also removes the selection left by MarcarRegistro.
        DataGridSurtirPedido.ClearSelection()
    End Sub

    Public Sub PlayBackgroundSoundResource()
        ' Background mode returns at once, so the message box appears while the alarm is still
        ' playing.
        My.Computer.Audio.Play(My.Resources.Alarma, AudioPlayMode.Background)
    End Sub

    Private Sub btnAgregarFolios_Click(sender As Object, e As EventArgs) Handles btnAgregarFolios.Click
        Try
            PanelFolios.Visible = True
            ' The button stays disabled while the folio panel is open and is enabled again by
            ' btnAceptar.
            btnAgregarFolios.Enabled = False
            MostrarFolios()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnSucursales_Click")

        End Try

    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        If ShowMessage.ShowMsg("Se agregarán los folios seleccionados. ", "¿Está seguro que desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
            PanelFolios.Visible = False
            btnAgregarFolios.Enabled = True
            ' CargarPedido2 rebuilds the grid from the base order plus the checked folios.
            CargarPedido2()
        End If
    End Sub

End Class
