Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmVentasInternasV2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters articles as the user types. While ComboSucursal still has index 0 selected, any
    ''' typed text is erased and a message asks for a branch first. Erasing the text raises this
    ''' event again with empty text, and that second pass takes the Else path and clears the article
    ''' ID and price.
    ''' </summary>
    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            If Me.ComboSucursal.SelectedIndex = 0 And txtNombreArticulo.Text <> "" Then
                txtNombreArticulo.Text = ""
                funciones.Mensaje("Selecciona la sucursal a la que se hará la venta interna.", 1)
            Else
                ' BusquedaArt is a one-shot flag. When it is True, one search is skipped, and the
                ' reset at the end of the Try sets it back to False after every pass, so only the
                ' next text change is suppressed.
                If BusquedaArt = False Then
                    ' Both tables are emptied before each search so rows from the previous text
                    ' never mix with the new results.
                    Me.ArticuloTable.Rows.Clear()
                    Me.InventarioTable.Rows.Clear()
                    'Mostrando datos del articulo que se esta buscando
                    With mClassArticulo
                        If txtNombreArticulo.Text.Length > 0 Then
                            ' With text present, the results grid is filled from
                            ' DataTableArticulos(True), sized to its cells, focused and shown as a
                            ' list, so the user can pick an article with the keyboard.
                            Call .LlenarGrid(DataTableArticulos(True))
                            .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                            .m_DataGridView.Focus()
                            .showList()
                        Else
                            ' Empty text means no article is chosen, so the shown ID and price are
                            ' cleared and RecorrerControles runs on the article group with False.
                            lblIDArticulo.Text = ""
                            txtPrecioVenta.Text = ""
                            funciones.RecorrerControles(Me.GroupArticulos, False)
                        End If
                    End With
                End If
            End If
            BusquedaArt = False
        Catch myerror As MySqlException
            'UTILIZAMOS LA CLASE DONDE GUARDAMOS EL ERROR
            cnx.Log(myerror.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user keep typing while the results grid has focus. Letters and digits are appended
    ''' to txtNombreArticulo, Backspace drops its last character and Space adds a blank. Each change
    ''' fires the TextChanged search again; for example, "TOR" plus the key "N" becomes "TORN" and
    ''' searches again.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtNombreArticulo.Text.Length > 0 Then
                    ' Mid from position 1 with length Len-1 keeps every character but the last.
                    ' The length check above keeps an empty box from asking Mid for a length of
                    ' -1.
                    txtNombreArticulo.Text = Mid(txtNombreArticulo.Text, 1, Len(txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub
    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        AgregarArticulo()
    End Sub
    ''' <summary>
    ''' Adds the selected article to DataGridVentas after a fixed chain of checks. The name and the
    ''' price must be non-empty. RecorrerControles then runs with True, and if the form-level
    ''' validar flag is set, the flag is reset and the add stops. The price tables are emptied, an
    ''' ID_ARTICULO already in the grid is rejected, and stock is checked only when the branch's
    ''' restriccion field is 1.
    ''' </summary>
    Private Sub AgregarArticulo()
        Dim Restriccion As String = 0
        Dim inventario As String
        Dim TotalAgregar As Decimal
        Try
            If txtNombreArticulo.Text = "" Then
                ShowMessage.ShowMsg("No ha seleccionado articulo")
                Exit Sub
            End If
            If txtPrecioVenta.Text = "" Then
                ShowMessage.ShowMsg("El articulo que desea agregar no tiene un precio unitario, comuniquese con Sistemas")
                Exit Sub
            End If
            funciones.RecorrerControles(Me.GroupArticulos, True)
            If validar = True Then
                validar = False
                Exit Sub
            End If
            Call LimpiarDataTable()
            If funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", DataGridVentas) = False Then
                Restriccion = cnx.DevolverCAMPO(Me.Name, "select restriccion from sucursal where id_sucursal = " & comboArea.SelectedValue & ";")
                If Restriccion = 1 Then
                    ' CantidadInventario is a database function called with the branch and the
                    ' article ID. IFNULL turns a null result into 0, so an article with no stock
                    ' record reads as zero stock.
                    inventario = cnx.DevolverCAMPO(Me.Name, "select  IFNULL((select CantidadInventario(" & comboArea.SelectedValue & ", " & lblIDArticulo.Text & ")),0)  ")

                    ' The requested amount is cantidad times rango. For example, 3 × 12 = 36 units
                    ' must not exceed the stock read above, or the add is refused with a message.
                    TotalAgregar = CDec((txtCantidad.Text)) * CDec((txtRango.Text))
                    If Convert.ToDouble(TotalAgregar) <= inventario Then
                        AgregaArticuloRestriccion()
                    Else
                        funciones.Mensaje("No existe la cantidad suficiente para la venta de este articulo.", 1)
                    End If
                Else
                    ' Branches whose restriccion is not 1 skip the stock check and add directly.
                    AgregaArticuloRestriccion()
                End If
            Else
                funciones.Mensaje("El articulo ya se encuentra en la lista", 1)
            End If
            ' Focus returns to the name box whether the add succeeded or not, ready for the next
            ' article.
            txtNombreArticulo.Focus()
        Catch myerror As MySqlException
            'UTILIZAMOS LA CLASE DONDE GUARDAMOS EL ERROR
            cnx.Log(myerror.Message, Me.Name, "AgregarArticulo")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarArticulo")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the grid row for the current article. Before the row is added, inventario receives
    ''' the article and branch IDs, and PrecioArticuloBD is called with the total amount (cantidad ×
    ''' rango) and ArticuloVentaPrecioTable.
    ''' </summary>
    Private Sub AgregaArticuloRestriccion()
        Dim Fila As DataGridViewRow
        Dim TotalAgregar As Decimal
        Fila = DataGridVentas.CurrentRow
        With venta
            With inventario
                .iID_ARTICULO = lblIDArticulo.Text
                TotalAgregar = CDec((txtCantidad.Text)) * CDec((txtRango.Text))
                .iID_SUCURSAL = CInt(comboArea.SelectedValue)
                Call .PrecioArticuloBD(TotalAgregar, ArticuloVentaPrecioTable)
            End With
            '\\\\OBTENIENDO PRECIO UNITARIO COMO CAMBIAR EN RUNTIME EL PRECIO UNITARIO
            DataGridVentas.Rows.Add(lblIDArticulo.Text, txtNombreArticulo.Text, CDec(txtCantidad.Text), CDec(txtCantidad.Text), CDec(txtRango.Text), CDec(txtCantidad.Text), (txtUnidad.Text), CDec(txtPrecioVenta.Text), Format(CDec(txtCantidad.Text) * CDec(txtPrecioVenta.Text), "######0.00"), 0, 1, 0, 0, 0)
            ' The row just added holds the ID, the name, the quantity in three columns, rango, the
            ' unit, the unit price and an amount of cantidad × precio with two decimals (2 × 15.5
            ' gives "31.00"), followed by the fixed values 0, 1, 0, 0, 0. Clearing the price here
            ' makes the next AgregarArticulo stop at its empty-price check until a new article is
            ' picked.
            txtPrecioVenta.Text = ""
            funciones.RecorrerControles(Me.GroupArticulos, False)
            ' The totals are recalculated only after the row exists, so the new amount is
            ' included.
            Call CalculaSubTotal()
        End With
    End Sub
    ''' <summary>
    ''' Empties the cancellation table and the three price tables before each add, so
    ''' PrecioArticuloBD starts from empty tables. Errors here are logged, not shown to the user.
    ''' </summary>
    Private Sub LimpiarDataTable()
        Try
            VentaCancelada.Clear()
            inventario.ArticuloPrecioTable.Clear()
            inventario.BDArticuloPrecioTable.Clear()
            ArticuloVentaPrecioTable.Clear()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "LimpiarDataTable()")
        End Try
    End Sub
    ''' <summary>
    ''' If txtID is already enabled, the form is only reloaded and cleared. Otherwise txtID is
    ''' enabled, its AccessibleName is set to 0 while Limpiar runs and to 1 afterwards, and focus
    ''' moves to it.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Try
            If txtID.Enabled = True Then  'Ya esta listo para nuevo registro
                LlenaComboSucursal()
                Limpiar()
            Else
                LlenaComboSucursal()
                'Preparando pantalla para alta
                txtID.Enabled = True : txtID.AccessibleName = 0 : Limpiar() : txtID.AccessibleName = 1 : txtID.Focus()
            End If
        Catch myerror As Exception
            cnx.Log(myerror.Message, Me.Name, "btnNuevo_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Restricts typing in column 3 of DataGridVentas to digits, control keys and a single decimal
    ''' point; other columns are not filtered. The sender is the editing control captured in
    ''' DataGridVentas_EditingControlShowing.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim column As Integer = DataGridVentas.CurrentCell.ColumnIndex
        Dim tb As TextBox = TryCast(sender, TextBox)
        Dim acceptOnlyFloatingPointNumber As Boolean
        Dim separator As String
        Dim acceptSeparator As Boolean
        Dim acceptNumber As Boolean
        Dim acceptControl As Boolean
        Try
            If column = 3 Then
                ' When the editing control is not a TextBox, every key is swallowed.
                If tb Is Nothing Then
                    e.Handled = True
                    Exit Sub
                End If

                separator = Nothing

                ' Decimal point
                If e.KeyChar = "."c Then
                    separator = "."
                    ' No first decimal point
                    If tb.TextLength = 0 Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" + separator + "}")
                        e.Handled = True
                        Exit Sub
                    End If
                    acceptOnlyFloatingPointNumber = True
                    acceptSeparator = True
                Else
                    acceptNumber = Char.IsDigit(e.KeyChar)
                    acceptControl = Char.IsControl(e.KeyChar)

                    If acceptNumber OrElse acceptControl Then
                        acceptSeparator = True
                    Else
                        e.Handled = True
                        Exit Sub
                    End If
                End If

                ' Delete
                If acceptSeparator And tb.SelectionLength = tb.TextLength Then tb.Text = String.Empty
                ' The line above empties the cell when all of its text is selected, so the new key
                ' replaces the text instead of appending to it. A point in a cell that is empty
                ' after that gets "0." again through SendKeys, and a second point is rejected; for
                ' example, "1.5" plus "." stays "1.5".
                If acceptOnlyFloatingPointNumber Then
                    If tb.Text.Length <= 0 And separator = "." Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" + separator + "}")
                        e.Handled = True
                        Exit Sub
                    End If
                    If tb.Text.IndexOf(separator) >= 0 Then
                        e.Handled = True
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub
    ''' <summary>
    ''' Stores the editing TextBox in cellTextBox so its keys reach cellTextBox_KeyPress, and shows
    ''' the cell being edited in bold 10-point type on beige. For a non-text editor, TryCast leaves
    ''' cellTextBox as Nothing.
    ''' </summary>
    Private Sub DataGridVentas_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridVentas.EditingControlShowing
        Try
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            With e.CellStyle
                .Font = New Font(e.CellStyle.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridSurtirPedido_EditingControlShowing")
        End Try
    End Sub
    Private Sub txtNombreArticulo_Enter(sender As Object, e As EventArgs)
        txtCantidad.Focus()
    End Sub
    ''' <summary>
    ''' Handles Delete on the sales grid. It first builds a list of every row with MANDAR checked. A
    ''' current row whose ID_TEMPORALVENTA is 0 (added manually) is removed. Otherwise, if any row
    ''' is marked MANDAR, confirming opens the justification panel. In the remaining case a message
    ''' says only manual rows can be removed. The branches are checked in that order, so a manual
    ''' row is removed even when other rows are marked.
    ''' </summary>
    Private Sub DataGridVentas_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridVentas.KeyDown
        Dim Fila As DataGridViewRow
        Fila = DataGridVentas.CurrentRow
        Dim totalVenta As Decimal = 0
        Dim msg As String = ""
        Dim entra As Integer = 0
        For Each FilaMandar As DataGridViewRow In DataGridVentas.Rows
            If FilaMandar.Cells("MANDAR").Value Then
                msg = msg & FilaMandar.Cells("NOMBRE").Value & ". CANTIDAD: " & FilaMandar.Cells("CANTIDAD").Value & vbNewLine
                entra = 1
            End If
        Next
        If Fila Is Nothing Then Exit Sub
        'validando si se puede borrar o no desde este grid, el articulo debe de ser agregado manualmente 
        If e.KeyCode = Keys.Delete And Fila.Cells("ID_TEMPORALVENTA").Value = 0 Then
            Call EliminarArticuloGrid()
        ElseIf e.KeyCode = Keys.Delete And entra = 1 Then
            If ShowMessage.ShowMsg("¿Esta seguro de mandar a inventario los articulos siguientes: " & vbNewLine & msg & "", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                PanelJustificar.Visible = True
                txtJustificacion.Focus()
            End If
        ElseIf e.KeyCode = Keys.Delete And Fila.Cells("ID_TEMPORALVENTA").Value <> 0 Then
            ShowMessage.ShowMsg("Solo se pueden eliminar productos dados de alta manualmente")
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation, removes the current row, then rebuilds txtTotal by summing
    ''' PRECIOTOTAL over the rows whose VENDER2 is checked; Convert.ToInt32(True) is 1. The total is
    ''' set to "0.00" first, so it reads zero when no row is checked. The recount also runs when the
    ''' user answers No.
    ''' </summary>
    Private Sub EliminarArticuloGrid()
        Dim totalVenta As Decimal = 0
        Try
            If ShowMessage.ShowMsg("¿Esta seguro de quitar este articulo de la Venta?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                DataGridVentas.Rows.RemoveAt(DataGridVentas.CurrentRow.Index)
            End If
            'DESCONTANDO EL ARTICULO QUE ACABO DE ELIMINAR
            totalVenta = 0
            txtTotal.Text = "0.00"
            For Each Fila In DataGridVentas.Rows
                If Convert.ToInt32(Fila.Cells("VENDER2").Value) = 1 Then
                    totalVenta = (totalVenta + Fila.Cells("PRECIOTOTAL").Value)
                    txtTotal.Text = Format(totalVenta, "#####0.00")
                End If
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "EliminarArticuloGrid")
        End Try
    End Sub
    Private Sub txtCantidad_Enter(sender As Object, e As EventArgs) Handles txtCantidad.Enter

    End Sub


    ''' <summary>
    ''' Enter moves the focus from the name to the quantity, Enter there moves it to Agregar, and
    ''' Enter on Agregar runs the add, so an article can be added without the mouse.
    ''' </summary>
    Private Sub txtNombreArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNombreArticulo.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCantidad.Focus()
        End If
    End Sub

    Private Sub txtCantidad_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCantidad.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnAgregar.Focus()
        End If
    End Sub

    Private Sub btnAgregar_KeyDown(sender As Object, e As KeyEventArgs) Handles btnAgregar.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnAgregar_Click(sender, e)
        End If
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Closes the justification panel and discards its text, leaving the rows and their MANDAR
    ''' marks unchanged.
    ''' </summary>
    Private Sub btnCancelar_Click_1(sender As Object, e As EventArgs) Handles btnCancelar.Click
        PanelJustificar.Visible = False
        txtJustificacion.Text = ""
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Sends the marked rows back to inventory and requires a justification. For each row with
    ''' MANDAR True, its temporalventa record gets status 0, the justification appended to any
    ''' existing text, and the updating user, branch and time. Backslashes and single quotes are
    ''' doubled so they stay literal inside the SQL string. The grid is then reloaded by
    ''' mostrarArticulos and the total is recomputed from the VENDER2 rows.
    ''' </summary>
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim totalVenta As Decimal = 0
        If txtJustificacion.Text = "" Then
            ShowMessage.ShowMsg("Debe justificar por que se mandará a inventario", ShowMsgImage.Alert)
        Else
            For Each Fila In DataGridVentas.Rows
                If Fila.Cells("MANDAR").Value = True Then 'Actualizar solo los articulos que voy a mandar a inventario
                    cnx.manipuladorDatos(" UPDATE temporalventa set status = 0, " &
                                         "JUSTIFICACION = concat(ifnull(justificacion,''), '. Se mando a inventario por que: " & txtJustificacion.Text.Replace("\", "\\").Replace("'", "''") & "')," &
                                         " fechaactualiza= now(), " & " id_usuarioactualiza = " & IDUsuario & ", id_sucursalactualiza=" & IDSucursal & ", " & " id_usuarioactualizasucursal =" & IDUsuarioSucursal & " " &
                                         " where id_temporalventa = '" & Fila.Cells("ID_TEMPORALVENTA").Value & "';", False)
                End If
            Next
            DataGridVentas.Rows.Clear()
            mostrarArticulos()
            totalVenta = 0
            txtTotal.Text = "0.00"
            For Each Fila In DataGridVentas.Rows
                If Convert.ToInt32(Fila.Cells("VENDER2").Value) = 1 Then
                    totalVenta = (totalVenta + Fila.Cells("PRECIOTOTAL").Value)
                    txtTotal.Text = Format(totalVenta, "#####0.00")
                End If
            Next
            PanelJustificar.Visible = False
            txtJustificacion.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Sets VENDER2 on every row. Checking it marks all rows for sale and clears MANDAR and
    ''' ckMandar, so no row stays marked both ways. With an empty grid the check is undone, which
    ''' raises this event again with nothing to change. Unchecking clears VENDER2 on every row. The
    ''' total is then recomputed; for example, two checked rows of 31.00 and 12.50 give "43.50".
    ''' </summary>
    Private Sub ckVender_CheckedChanged(sender As Object, e As EventArgs) Handles ckVender.CheckedChanged
        Dim totalVenta As Decimal = 0
        If ckVender.Checked Then
            If DataGridVentas.RowCount > 0 Then
                For Each Fila In DataGridVentas.Rows
                    Fila.cells("VENDER2").value = True
                    Fila.cells("MANDAR").value = False
                    ckMandar.Checked = False
                Next
            Else
                ckVender.Checked = False
            End If
        Else
            If DataGridVentas.RowCount > 0 Then
                For Each Fila In DataGridVentas.Rows
                    Fila.cells("VENDER2").value = False
                Next
            End If
        End If
        totalVenta = 0
        txtTotal.Text = "0.00"
        For Each Fila In DataGridVentas.Rows
            If Convert.ToInt32(Fila.Cells("VENDER2").Value) = 1 Then
                totalVenta = (totalVenta + Fila.Cells("PRECIOTOTAL").Value)
                txtTotal.Text = Format(totalVenta, "#####0.00")
            End If
        Next
        DataGridVentas.Focus()
    End Sub
End Class
