' Turns merma recorded at selling branches into additions of a second article. btnBuscar loads the
' merma movement details for a date and article into dgvMerma. For each row it shows the quantity
' already linked to the chosen target article. The user edits column 6, and CellEndEdit sets the
' change flag in column 7. TSGuardar then either rewrites each linked detail and rebalances
' inventory, or creates one "AJUSTE SUMA" movement in the area picked in comboArea and links each
' merma detail to its new detail through the tabla field as "detailId-branchId". Both article
' labels must be filled before searching or saving.
Imports MySql.Data.MySqlClient
Public Class FormMermaACocina
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    ''' <summary>
    ''' Two search helpers, one for the merma article and one for the target article. Shown replaces
    ''' both instances and binds each to its own textbox and dropdown grid.
    ''' </summary>
    Private WithEvents mClassArticuloMerma As New BusquedaGrid
    Private WithEvents mClassArticuloSuma As New BusquedaGrid

    ''' <summary>
    ''' Reassigned in dgvMerma_EditingControlShowing each time a cell starts editing, so the
    ''' keystrokes of the active editor reach cellTextBox_KeyPress.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl

    Dim Inventario As New ClassInventario
    ''' <summary>
    ''' When True, the next TextChanged of txtArticuloMerma skips the search. The handler sets it
    ''' back to False after one change, so setting it suppresses exactly one search. BusquedaArtSuma
    ''' does the same for txtArticuloSuma.
    ''' </summary>
    Public BusquedaArt As Boolean = False
    Public BusquedaArtSuma As Boolean = False
    ''' <summary>
    ''' Text of the cell just before editing, saved by CellBeginEdit and compared by CellEndEdit.
    ''' </summary>
    Dim tmp As String

    ''' <summary>
    ''' Rebuilds dgvMerma from the database for the date in dtpFecha and the article in
    ''' lbl_IDArticuloMerma. A non-numeric article ID makes EnteroSql throw, and the error is shown
    ''' and logged instead.
    ''' </summary>
    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Try
            Dim cantSuma As Double
            dgvMerma.Rows.Clear()
            ' Rows are added to the grid by position below, so the order of the selected columns
            ' fixes the grid layout. date() compares only the day part of fechaalta.
            Dim Consulta As String = "select imd.tabla,imd.id_inventariomovimientodetalle, im.id_sucursal,s.nombre as sucursal, imd.id_articulo as id_articulomerma, cantidad as MERMA, '0.00' as 'CANTIDAD' from inventariomovimiento im inner join inventariomovimientodetalle imd on im.id_inventariomovimiento = imd.id_inventariomovimiento and im.id_sucursal = imd.id_inventariomovimientosucursal inner join tipomovimientoinventario t on im.id_tipomovimientoinventario = t.id_tipomovimientoinventario inner join sucursal s on im.id_sucursal = s.id_sucursal where t.status = 1 And t.merma = 1 And im.status = 1 And imd.status = 1 And s.venta = 1 and date(im.fechaalta) = '" & funciones.ConvertirFechaaMysql(dtpFecha.Value) & "' and imd.id_articulo = " & EnteroSql(lbl_IDArticuloMerma.Text) & " order by im.id_sucursal;"
            Dim dt As DataTable = cnx.DataTable(Consulta)
            Dim separador() As String

            If dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    Dim articuloID As String
                    ' A non-null tabla is a link written by TSGuardar as "detailId-branchId". For
                    ' example, "812-4" splits into {"812","4"}, and both parts are used as keys of
                    ' the linked detail.
                    If Not dr(0) Is Nothing And Not dr(0) Is DBNull.Value Then
                        separador = (dr(0).ToString).Split("-")

                        articuloID = cnx.DevolverCAMPO(Me.Name, "select id_articulo from inventariomovimientodetalle where id_inventariomovimientodetalle = " & EnteroSql(separador(0)) & " and id_sucursal = " & EnteroSql(separador(1)) & ";")
                        ' The linked quantity is shown only when the linked detail holds the
                        ' currently chosen target article; otherwise column 6 starts at zero.
                        If lbl_IDArticuloSuma.Text = articuloID Then
                            cantSuma = cnx.DevolverCAMPO(Me.Name, "select ifnull(cantidad,0) from inventariomovimientodetalle where id_inventariomovimientodetalle = " & EnteroSql(separador(0)) & " and id_sucursal = " & EnteroSql(separador(1)) & ";")
                        Else
                            cantSuma = 0
                        End If
                    End If
                    ' Cells are 0 link, 1 detail id, 2 branch id, 3 branch name, 4 merma article,
                    ' 5 merma quantity, 6 quantity to add and 7 change flag, which starts at 0.
                    ' cantSuma is reset so a following row with no link does not inherit this
                    ' row's value.
                    dgvMerma.Rows.Add({dr(0), dr(1), dr(2), dr(3), dr(4), dr(5), cantSuma, 0})
                    cantSuma = 0
                Next
            End If

            dgvMerma.ReadOnly = False
            ' Column 6 is the only column this code unlocks. cellTextBox_KeyPress restricts what
            ' can be typed into it.
            If dgvMerma.Columns(6).ReadOnly Then
                dgvMerma.Columns(6).ReadOnly = False
            End If

            funciones.AlternarColoresGrid(dgvMerma)
        Catch ex As Exception
            ShowMessage.ShowMsg(ex.Message, ShowMsgImage.Critical, "Error")
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed while the dropdown grid has focus go to txtArticuloMerma, so its TextChanged
    ''' filters the list again. Letters and digits are appended, Backspace removes the last
    ''' character and Space adds a space.
    ''' </summary>
    Private Sub dgvBusquedaArticuloMerma_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvBusquedaArticuloMerma.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticuloMerma.Text &= e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtArticuloMerma.Text.Length > 0 Then
                    ' Mid keeps every character except the last, so "abc" becomes "ab". The length
                    ' check avoids a negative length on empty text.
                    txtArticuloMerma.Text = Mid(txtArticuloMerma.Text, 1, Len(txtArticuloMerma.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtArticuloMerma.Text &= " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "dgvBusquedaArticuloMerma_KeyPress")
        End Try
    End Sub
    ''' <summary>
    ''' Same type-through for the target article's dropdown and txtArticuloSuma.
    ''' </summary>
    Private Sub dgvBusquedaArticuloSuma_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvBusquedaArticuloSuma.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticuloSuma.Text &= e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtArticuloSuma.Text.Length > 0 Then
                    txtArticuloSuma.Text = Mid(txtArticuloSuma.Text, 1, Len(txtArticuloSuma.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtArticuloSuma.Text &= " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "dgvBusquedaArticuloSuma_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Each change to non-empty text reloads the dropdown with articles whose name contains the
    ''' text and then shows it. Clearing the text also clears the selected merma article ID.
    ''' </summary>
    Private Sub txtArticuloMerma_TextChanged(sender As Object, e As EventArgs) Handles txtArticuloMerma.TextChanged
        Try
            If Not BusquedaArt Then
                With mClassArticuloMerma
                    If txtArticuloMerma.Text.Length > 0 Then
                        .LlenarGrid(DataTableArticulos(True))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .m_DataGridView.Focus()
                        .showList()
                    Else
                        lbl_IDArticuloMerma.Text = ""
                    End If
                End With
            End If
            ' Runs on every change, including suppressed ones, so a True flag skips only one
            ' search.
            BusquedaArt = False
        Catch myex As MySqlException
            cnx.Log(myex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Binds each search helper to its textbox and dropdown grid and fills comboArea with the
    ''' non-selling branches (venta = 0) that are active. Saved adjustments for unlinked rows go to
    ''' the area chosen there.
    ''' </summary>
    Private Sub FormMermaACocina_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        mClassArticuloMerma = New BusquedaGrid
        With mClassArticuloMerma
            .Iniciar(txtArticuloMerma, dgvBusquedaArticuloMerma)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 78
        End With

        mClassArticuloSuma = New BusquedaGrid
        With mClassArticuloSuma
            .Iniciar(txtArticuloSuma, dgvBusquedaArticuloSuma)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 79
        End With
        cnx.LlenarCombo("Select id_sucursal, nombre from sucursal where venta = 0 and status = 1", comboArea, "nombre", "id_sucursal")
    End Sub
    ''' <summary>
    ''' Article list for the merma dropdown. When Filtrar is True, the text of txtArticuloMerma is
    ''' escaped and used as a LIKE pattern on the article name.
    ''' </summary>
    Private Function DataTableArticulos(ByVal Optional Filtrar As Boolean = False) As DataTable
        Dim dt As New DataTable, cadbuscar As String, Consulta As String = ""
        Try
            If Filtrar Then
                cadbuscar = " and a.nombre like '%" & MySqlHelper.EscapeString(txtArticuloMerma.Text) & "%'"
            Else
                cadbuscar = ""
            End If

            Consulta = "select i.id_articulo, nombre, clave from inventario i inner join articulo a on i.id_articulo = a.id_articulo where i.id_sucursal = 17 " & cadbuscar & " and i.status = 1 order by i.id_articulo desc;"
            Return cnx.DataTable(Consulta)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos.. CONSULTA: " & Consulta)
            Return dt
        End Try
    End Function
    ''' <summary>
    ''' Same query as DataTableArticulos, but filtered by txtArticuloSuma for the target-article
    ''' dropdown.
    ''' </summary>
    Private Function DataTableArticulosSuma(ByVal Optional Filtrar As Boolean = False) As DataTable
        Dim dt As New DataTable, cadbuscar As String, Consulta As String = ""
        Try
            If Filtrar Then
                cadbuscar = " and a.nombre like '%" & MySqlHelper.EscapeString(txtArticuloSuma.Text) & "%'"
            Else
                cadbuscar = ""
            End If

            Consulta = "select i.id_articulo, nombre, clave from inventario i inner join articulo a on i.id_articulo = a.id_articulo where i.id_sucursal = 17 " & cadbuscar & " and i.status = 1 order by i.id_articulo desc;"
            Return cnx.DataTable(Consulta)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos.. CONSULTA: " & Consulta)
            Return dt
        End Try
    End Function
    Private Sub txtArticuloSuma_TextChanged(sender As Object, e As EventArgs) Handles txtArticuloSuma.TextChanged
        Try
            ' Mirror of txtArticuloMerma_TextChanged for the target article and
            ' lbl_IDArticuloSuma.
            If Not BusquedaArtSuma Then
                With mClassArticuloSuma
                    If txtArticuloSuma.Text.Length > 0 Then
                        .LlenarGrid(DataTableArticulosSuma(True))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .m_DataGridView.Focus()
                        .showList()
                    Else
                        lbl_IDArticuloSuma.Text = ""
                    End If
                End With
            End If
            BusquedaArtSuma = False
        Catch myex As MySqlException
            cnx.Log(myex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub


    ''' <summary>
    ''' Limits column 6 to digits, control keys and a single '.' decimal separator. Setting
    ''' e.Handled drops a key.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim columnIndex As Integer = dgvMerma.CurrentCell.ColumnIndex 'index of the current cell
        Dim txtBox As TextBox = TryCast(sender, TextBox)
        Dim exists As Boolean = False
        Dim isValidKeyToBeAdded As Boolean
        Try
            ' Other columns' editors are not filtered.
            If columnIndex = 6 Then
                If txtBox Is Nothing Then
                    e.Handled = True
                    Return
                End If

                ' Check for the decimal separator '.'
                Dim separator As [String] = Nothing
                Dim chh As Char = e.KeyChar
                If chh = "."c Then
                    separator = "."
                    ' A '.' typed into an empty cell is replaced by the keystrokes "0" and ".",
                    ' which come back through this handler. "0" passes as a digit, and "." then
                    ' finds text of length 1, so the cell ends up with "0.".
                    If txtBox.TextLength = 0 Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" & separator & "}")
                        e.Handled = True
                        Return
                    End If
                    exists = True
                    isValidKeyToBeAdded = True
                Else
                    ' restrict user to type other than digit
                    isValidKeyToBeAdded = (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))

                    If Not isValidKeyToBeAdded Then
                        e.Handled = True
                        Return
                    End If
                End If
                ' When the whole text is selected, a typed digit or '.' replaces it. For example,
                ' with "12.5" fully selected, typing 7 leaves "7".
                If isValidKeyToBeAdded And Not Char.IsControl(e.KeyChar) And txtBox.SelectionLength = txtBox.TextLength Then
                    ' textBox Selected all content therefore replace it
                    txtBox.Text = [String].Empty
                End If
                If exists Then
                    ' Reached when the whole text held a '.' and was just cleared, so the cell
                    ' again starts as "0.".
                    If txtBox.Text.Length <= 0 And separator = "." Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" & separator & "}")
                        e.Handled = True
                        Return
                    ElseIf txtBox.Text.IndexOf(separator) >= 0 Then
                        e.Handled = True
                        Return
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub

    Private Sub dgvMerma_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvMerma.EditingControlShowing
        ' Hooks the new editing control to cellTextBox and shows the edited cell in bold 10-point
        ' on beige. Non-text editors leave cellTextBox as Nothing.
        cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
        With e.CellStyle
            .Font = New Font(e.CellStyle.Font.FontFamily, 10, FontStyle.Bold)
            .BackColor = Color.Beige
        End With
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Saves dgvMerma in two passes. The first pass only validates links, and the second pass
    ''' writes inventory changes row by row.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        ' Nothing is saved once the current branch's daily inventory is captured.
        If Not Inventario.fnInventarioCapturado(Me.Name, ModuloVariablesGlobales.IDSucursal, ModuloVariablesGlobales.NombreSucursal) Then
            Return
        End If
        Dim cantConsulta As Double
        Dim articuloID As String
        Dim separador() As String
        Dim movimientoID As String = ""

        Try
            With Inventario
                ' Movement type for "AJUSTE SUMA", read once and kept on Inventario for the calls
                ' below.
                .iID_TIPOMOVIMIENTOINVENTARIO = cnx.DevolverCAMPO(Me.Name, "Select id_tipomovimientoinventario from tipomovimientoinventario where status = 1 and tipooperacion = 1 and ajuste = 1 and tipo = 'AJUSTE SUMA'")
                If dgvMerma.Rows.Count > 0 Then

                    ' A row linked to another target article stops the whole save before anything is
                    ' written, since the writes below run through ClassInventario and cannot be undone.
                    For Each fila As DataGridViewRow In dgvMerma.Rows
                        If Not fila.Cells(0).Value Is Nothing And Not fila.Cells(0).Value Is DBNull.Value Then
                            separador = (fila.Cells(0).Value.ToString).Split("-")
                            If cnx.DevolverCampoParametros("select id_articulo from inventariomovimientodetalle where id_inventariomovimientodetalle = ?p0 and id_sucursal = ?p1", separador(0), separador(1)) <> lbl_IDArticuloSuma.Text Then
                                ShowMessage.ShowMsg("El registro ya se encuentra ligado a otro articulo. FAVOR DE VERIFICAR", ShowMsgImage.Alert)
                                Return
                            End If
                        End If
                    Next

                    ' Write pass. Linked rows are updated in place, and unlinked edited rows get a
                    ' new adjustment detail.
                    For i = 0 To dgvMerma.Rows.Count - 1
                        If Not dgvMerma.Rows(i).Cells(0).Value Is Nothing And Not dgvMerma.Rows(i).Cells(0).Value Is DBNull.Value Then
                            separador = (dgvMerma.Rows(i).Cells(0).Value.ToString).Split("-")

                            articuloID = cnx.DevolverCAMPO(Me.Name, "select id_articulo from inventariomovimientodetalle where id_inventariomovimientodetalle = " & EnteroSql(separador(0)) & " and id_sucursal = " & EnteroSql(separador(1)) & ";")
                            ' If a linked detail now holds a different article than the chosen
                            ' target, the whole save stops; the check above has already stopped it
                            ' before any row was written.
                            If articuloID <> lbl_IDArticuloSuma.Text Then
                                ShowMessage.ShowMsg("El registro ya se encuentra ligado a otro articulo. FAVOR DE VERIFICAR", ShowMsgImage.Alert)
                                Return
                            Else
                                ' Quantity before this save, needed to undo its earlier effect on
                                ' inventory.
                                cantConsulta = cnx.DevolverCAMPO(Me.Name, "Select cantidad from inventariomovimientodetalle where id_inventariomovimientodetalle = " & EnteroSql(separador(0)) & " and id_sucursal= " & EnteroSql(separador(1)))
                                cnx.Desconectar()
                                cnx.consulta("update inventariomovimientodetalle set cantidad = " & DecimalSql(dgvMerma.Rows(i).Cells(6).Value) & " " & " where id_inventariomovimientodetalle = " & EnteroSql(separador(0)) & " and id_sucursal = " & EnteroSql(separador(1)))
                                With Inventario
                                    .dCANTIDAD = cantConsulta
                                    .iID_ARTICULO = lbl_IDArticuloSuma.Text
                                    .iID_SUCURSAL = separador(1)
                                    .dCANTIDADTOTAL = cantConsulta
                                    ' The old quantity is taken out of inventory and the new one
                                    ' put back for the target article at the linked branch. For
                                    ' example, old 3 and new 5 gives a net +2. Rows that were not
                                    ' edited give a net 0.
                                    .ActualizaDisminuyeInventario()
                                    .dCANTIDAD = dgvMerma.Rows(i).Cells(6).Value
                                    .dCANTIDADTOTAL = dgvMerma.Rows(i).Cells(6).Value
                                    .iID_ARTICULO = lbl_IDArticuloSuma.Text
                                    .iID_SUCURSAL = separador(1)
                                    .ActualizaAumentaInventario()
                                End With
                                cnx.Desconectar()
                            End If
                        Else
                            ' Set for every unlinked row, including the ones skipped below.
                            .iID_SUCURSAL = comboArea.SelectedValue 'Con el area se llena el inventariomovimiento
                            ' One movement header per save, for the area in comboArea. It is
                            ' created on the first edited unlinked row and shared by every detail
                            ' added in this loop.
                            If dgvMerma.Rows(i).Cells(6).Value > 0 Then
                                If dgvMerma.Rows(i).Cells(7).Value = 1 Then
                                    If movimientoID = "" Then movimientoID = Inventario.AltaMovimientoInventario("", "AJUSTE SUMA", 0, "", 1, comboArea.SelectedValue)
                                    .iID_INVENTARIOMOVIMIENTO = movimientoID 'Con el area se llena el inventariomovimiento
                                    .iID_SUCURSAL = comboArea.SelectedValue
                                    .iID_ARTICULO = lbl_IDArticuloSuma.Text
                                    .dCANTIDAD = dgvMerma.Rows(i).Cells(6).Value
                                    .dCANTIDADTOTAL = dgvMerma.Rows(i).Cells(6).Value
                                    .iPRODUCCION = 0
                                    .iCONVERSION = 0
                                    ' Adds a detail for the target article to the shared movement.
                                    ' ActualizaAumentaInventario then raises stock by column 6.
                                    Inventario.AltaDetallesMovimientoInventario(movimientoID & "-" & dgvMerma.Rows(i).Cells(2).Value, 0, False, "", "", 1, "", "")
                                    .ActualizaAumentaInventario()

                                    ' Links the merma detail to the new detail as
                                    ' "detailId-areaId". The next search and save treat the row as
                                    ' linked and read its quantity through this value.
                                    cnx.consulta("update inventariomovimientodetalle set tabla = '" & MySqlHelper.EscapeString(.iID_DETALLESMOVIMIENTOINVENTARIO & "-" & comboArea.SelectedValue) & "'" & " where id_inventariomovimientodetalle = " & EnteroSql(dgvMerma.Rows(i).Cells(1).Value) & " and id_sucursal = " & EnteroSql(dgvMerma.Rows(i).Cells(2).Value))
                                    cnx.Desconectar()
                                End If
                            End If
                        End If
                    Next
                End If
            End With
            ' Also shown when the grid is empty or no row qualified.
            ShowMessage.ShowMsg("Información Guardada Correctamente", ShowMsgImage.Info)

            ' Clearing both textboxes fires their TextChanged with empty text, which also clears
            ' the two article ID labels.
            dgvMerma.Rows.Clear()
            txtArticuloMerma.Text = ""
            lbl_IDArticuloMerma.Text = ""
            txtArticuloSuma.Text = ""
            lbl_IDArticuloSuma.Text = ""
            txtArticuloMerma.Focus()
        Catch ex As Exception
            ShowMessage.ShowMsg("Surgió un error al guardar la información", ShowMsgImage.Critical)
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Gives the value as a plain Int64 in invariant culture, so only digits and a sign reach the
    ''' concatenated SQL. Non-numeric input makes Convert.ToInt64 throw, and the callers' Try blocks
    ''' handle it.
    ''' </summary>
    Private Shared Function EnteroSql(ByVal valor As Object) As String
        Return Convert.ToInt64(valor).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Invariant culture always writes '.' as the decimal separator. For example, 2.5 stays "2.5"
    ''' under a culture that would write "2,5".
    ''' </summary>
    Private Shared Function DecimalSql(ByVal valor As Object) As String
        Return Convert.ToDouble(valor).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub dgvMerma_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvMerma.CellBeginEdit
        ' Kept so CellEndEdit can tell whether the text really changed.
        tmp = dgvMerma.CurrentCell.Value.ToString
    End Sub

    Private Sub dgvMerma_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMerma.CellEndEdit
        Dim valornew As String = dgvMerma.CurrentCell.Value.ToString
        If valornew <> tmp Then
            ' Only a real change touches the flag. For example, "0.00" to "2.5" sets 1, and
            ' changing back to "0" sets 0, so TSGuardar skips that row.
            If valornew <> "" AndAlso CDbl(valornew) <> 0 Then
                dgvMerma.CurrentRow.Cells(7).Value = 1
            Else
                dgvMerma.CurrentRow.Cells(7).Value = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing the text fires TextChanged with empty text, which clears lbl_IDArticuloMerma before
    ''' the full article list is shown. The label and textbox are passed to MuestraVentaInterna.
    ''' </summary>
    Private Sub btnBuscarArticuloMerma_Click(sender As Object, e As EventArgs) Handles btnBuscarArticuloMerma.Click
        Try
            txtArticuloMerma.Text = ""
            ClassBusquedas.MuestraVentaInterna(cnx.DataTable("select i.id_articulo, nombre, clave from inventario i inner join articulo a on i.id_articulo = a.id_articulo where i.id_sucursal = 17 and i.status = 1 order by i.id_articulo desc;"), lbl_IDArticuloMerma, txtArticuloMerma, 0, 1, Me, 0, False)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarVenta_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Same as btnBuscarArticuloMerma_Click, for the target article with txtArticuloSuma and
    ''' lbl_IDArticuloSuma.
    ''' </summary>
    Private Sub btnBuscarArticuloSuma_Click(sender As Object, e As EventArgs) Handles btnBuscarArticuloSuma.Click
        Try
            txtArticuloSuma.Text = ""
            ClassBusquedas.MuestraVentaInterna(cnx.DataTable("select i.id_articulo, nombre, clave from inventario i inner join articulo a on i.id_articulo = a.id_articulo where i.id_sucursal = 17 and i.status = 1 order by i.id_articulo desc;"), lbl_IDArticuloSuma, txtArticuloSuma, 0, 1, Me, 0, False)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarVenta_Click")
        End Try
    End Sub
End Class
