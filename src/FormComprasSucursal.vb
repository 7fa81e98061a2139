''' <summary>
''' Lists purchase detail lines filtered by branch, supplier and date range, lets the user edit
''' quantity and price in the grid, and saves one edited line when its "boton" cell is clicked. A
''' caller may set idSuc, idPro and retornar before showing the form. Load preselects the combos
''' from those ids, btnBuscar prefers them over the combos, and FormClosing sets them back to 0. Any
''' filter change clears the grid, so a search must be repeated before anything can be saved. In the
''' grid, EditingControlShowing hooks the editor, KeyPress limits columns 2 and 3 to decimal input,
''' CellEndEdit recomputes importe, and CellClick writes the row and the purchase total back to the
''' database.
''' </summary>
Public Class FormComprasSucursal
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim inventario As New ClassInventario
    ''' <summary>
    ''' Branch and supplier ids supplied by the caller; a value above 0 overrides the combo in
    ''' btnBuscar_Click, and both are reset to 0 when the form closes.
    ''' </summary>
    Public idSuc As Integer
    Public idPro As Integer
    ''' <summary>
    ''' When True, saving a line also regenerates FormCuentasporPagarSucursal, but only while that
    ''' form is visible.
    ''' </summary>
    Public retornar As Boolean
    Private Sub FormComprasSucursal_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "FormComprasSucursal_Shown")
        End Try
    End Sub
    ''' <summary>
    ''' Declared WithEvents so cellTextBox_KeyPress follows whichever editing control the grid hands
    ''' over in EditingControlShowing.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' An empty string means no filter. The "all" checkbox wins first, then the caller's id, then
    ''' the combo; for example, with checkSucursales unticked and idSuc = 4, the branch filter is
    ''' "4" whatever the combo shows.
    ''' </summary>
    Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click

        Dim sucursal As String = ""
        Dim proveedor As String = ""
        Try
            If checkSucursales.Checked = True Then
                sucursal = ""
            Else
                If idSuc > 0 Then
                    sucursal = CStr(idSuc)
                Else
                    sucursal = CStr(cmbSucursal.SelectedValue)
                End If
            End If

            If checkProveedores.Checked = True Then
                proveedor = ""
            Else
                If idPro > 0 Then
                    proveedor = CStr(idPro)
                Else
                    proveedor = CStr(cmbProveedor.SelectedValue)
                End If
            End If
            ' Both dates go through their string form into ConvertirFechaaMysql before inventario
            ' fills gridCompras.
            inventario.mostrarDetallesdeComprasSucursales(gridCompras, funciones.ConvertirFechaaMysql(CStr(fecha1.Value)), funciones.ConvertirFechaaMysql(CStr(fecha2.Value)), sucursal, proveedor)
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "btnBuscar_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Only ticking matters: it resets the combo to 0 and clears the grid. Unticking leaves
    ''' everything as it is.
    ''' </summary>
    Private Sub checkSucursales_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkSucursales.CheckStateChanged
        If checkSucursales.Checked = True Then
            cmbSucursal.SelectedValue = 0
            gridCompras.Rows.Clear()
        End If
    End Sub
    Private Sub checkProveedores_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkProveedores.CheckStateChanged
        If checkProveedores.Checked = True Then
            cmbProveedor.SelectedValue = 0
            gridCompras.Rows.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Choosing a specific branch unticks "all"; the CheckStateChanged that follows does nothing,
    ''' because it only acts when the box is checked.
    ''' </summary>
    Private Sub cmbSucursal_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSucursal.SelectionChangeCommitted
        checkSucursales.Checked = False
        gridCompras.Rows.Clear()
    End Sub
    Private Sub cmbProveedor_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProveedor.SelectionChangeCommitted
        checkProveedores.Checked = False
        gridCompras.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Changing either date clears the results, so rows from an older range cannot be saved under
    ''' the new one.
    ''' </summary>
    Private Sub fecha1_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles fecha1.CloseUp
        gridCompras.Rows.Clear()
    End Sub
    Private Sub fecha2_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles fecha2.CloseUp
        gridCompras.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Only clicks in the "boton" column do anything. A click on a header row or row header makes
    ''' an index lookup throw, and the Catch below logs it.
    ''' </summary>
    Private Sub gridCompras_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridCompras.CellClick
        Dim cantidad As Double = 0
        Dim idcompra As Integer
        Dim idcompradetalle As Integer
        Dim idcomprasucursal As Integer
        Dim idcompradetallesucursal As Integer
        Dim precio As Double = 0D
        Dim total As String = "0"
        Dim obser As String = ""
        Try
            If CType(gridCompras.Columns(e.ColumnIndex), DataGridViewColumn).Name = "boton" Then
                ' Each purchase and detail line is keyed by its id together with a branch id, so
                ' all four values are read from hidden cells of the row.
                idcompra = CInt(gridCompras.Rows(e.RowIndex).Cells("id_compra").Value)
                idcomprasucursal = CInt(gridCompras.Rows(e.RowIndex).Cells("id_comprasucursal").Value)
                idcompradetalle = CInt(gridCompras.Rows(e.RowIndex).Cells("id_compradetalle").Value)
                idcompradetallesucursal = CInt(gridCompras.Rows(e.RowIndex).Cells("id_compradetallesucursal").Value)
                If funciones.MensajeRespuesta("Se actualizará la compra de " & gridCompras.Rows(e.RowIndex).Cells("articulo").Value & " por " & gridCompras.Rows(e.RowIndex).Cells("cantidad").Value & " piezas a $" & gridCompras.Rows(e.RowIndex).Cells("precio").Value & ", con importe total de $" & gridCompras.Rows(e.RowIndex).Cells("importe").Value & ",¿Desea continuar?") = MsgBoxResult.Ok Then
                    Try
                        ' A cell that cannot be converted is saved as 0 rather than aborting the
                        ' update.
                        cantidad = Convert.ToDouble(CDec(gridCompras.Rows(e.RowIndex).Cells("cantidad").Value))
                    Catch ex As Exception
                        cantidad = 0
                    End Try
                    Try
                        precio = Convert.ToDouble(CDec(gridCompras.Rows(e.RowIndex).Cells("precio").Value))
                    Catch ex As Exception
                        precio = 0D
                    End Try
                    ' The quantity goes into both cantidadtotal and rango, and importe is taken
                    ' from the grid as CellEndEdit computed it. Only an active line (status = 1)
                    ' matching both the detail id and its branch is changed.
                    cnx.manipuladorDatos("update compradetalle set cantidadtotal='" & CStr(cantidad) & "', preciounitario='" & CStr(precio) & "',importe='" & TextoSql(gridCompras.Rows(e.RowIndex).Cells("importe").Value) & "', " & _
                                         "rango='" & cantidad & "', actualizacion=now() " & _
                                         "where id_compradetalle='" & idcompradetalle & "' " & _
                                         "and id_sucursal='" & idcompradetallesucursal & "' and status=1", False)
                    total = cnx.DevolverCAMPO(Name, "select truncate(ifnull(sum(cd.cantidadtotal*cd.preciounitario),0),4) from compra c inner join compradetalle cd on (cd.id_compra=c.id_compra and cd.id_comprasucursal=c.id_sucursal) where c.id_compra='" & idcompra & "' and c.id_sucursal='" & idcomprasucursal & "' and cd.status=1;")
                    ' The note records old and new values, read from the cantidadanterior and
                    ' precioanterior cells next to the edited ones.
                    obser = "SE MODIFICO LA CANTIDAD " & gridCompras.Rows(e.RowIndex).Cells("cantidadanterior").Value & " POR " & gridCompras.Rows(e.RowIndex).Cells("cantidad").Value & " Y EL PRECIOUNITARIO " & gridCompras.Rows(e.RowIndex).Cells("precioanterior").Value & " POR " & gridCompras.Rows(e.RowIndex).Cells("precio").Value
                    ' The recomputed total is written to both total and subtotal, along with who
                    ' made the update and from which branch, taken from the global session ids.
                    cnx.manipuladorDatos("update compra set total='" & TextoSql(total) & "',subtotal='" & TextoSql(total) & "', observaciones='" & TextoSql(obser) & "', actualizacion=now(), id_usuarioactualiza='" & IDUsuario & "', id_usuarioactualizasucursal='" & IDUsuarioSucursal & "', id_sucursalactualiza='" & IDSucursal & "' where id_compra='" & idcompra & "' and id_sucursal='" & idcomprasucursal & "' and status=1;", False)
                    If FormCuentasporPagarSucursal.Visible = True And retornar = True Then
                        FormCuentasporPagarSucursal.TSGenerar.PerformClick()
                    End If
                End If

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "gridCompras_CellClick")
        End Try

    End Sub
    ''' <summary>
    ''' Converts any value to text (Nothing becomes an empty string) and escapes it with
    ''' MySqlHelper.EscapeString for use inside quoted SQL literals.
    ''' </summary>
    Private Function TextoSql(ByVal valor As Object) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(valor))
    End Function
    Private Sub FormComprasSucursal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If FormCuentasporPagarSucursal.Visible = True And retornar = True Then
        End If
        ' Resetting the ids means a later opening of this form starts unfiltered unless the caller
        ' sets them again.
        idSuc = 0
        idPro = 0
    End Sub
    Private Sub FormComprasSucursal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tabla As New DataTable
        ' When several active images exist, the loop leaves the last row's image as the logo.
        tabla = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each fila As Object In tabla.Rows
            imglogo = funciones.Bytes_Imagen(fila(0))
        Next
        PictureBox2.Image = imglogo

        Try
            ' Only branches with venta = 1 and suppliers flagged proveedorsucursal and insumo are
            ' offered. After loading, the caller's ids are selected.
            cnx.LlenarCombo("select id_sucursal,nombre from sucursal where status=1 and venta=1;", cmbSucursal, "nombre", "id_sucursal")
            cnx.LlenarCombo("select id_proveedor,nombre from proveedor where status=1 and proveedorsucursal=1 and insumo=1;", cmbProveedor, "nombre", "id_proveedor")
            cmbSucursal.SelectedValue = idSuc
            cmbProveedor.SelectedValue = idPro
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "FormComprasSucursal_Shown")
        End Try
    End Sub
    Private Sub gridCompras_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridCompras.CurrentCellDirtyStateChanged
        Try

            ' Pushes the pending edit into the cell value as soon as the cell turns dirty, instead
            ' of waiting for the user to leave the cell.
            If gridCompras.IsCurrentCellDirty Then
                gridCompras.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch myex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(myex.Message, Name, "gridCompras_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "gridCompras_CurrentCellDirtyStateChanged")

        End Try
    End Sub
    Private Sub gridCompras_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles gridCompras.EditingControlShowing
        Try
            ' TryCast returns Nothing for editors that are not text boxes, which detaches the
            ' KeyPress handler for those cells. The bold, beige style applies only while editing.
            Me.cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            With e.CellStyle
                .Font = New Font(.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "gridCompras_EditingControlShowing")
        End Try
    End Sub
    ''' <summary>
    ''' For columns 2 and 3, only digits, control keys and a single decimal point get through. A
    ''' leading point is replaced by "0." typed through SendKeys, so pressing "." in an empty cell
    ''' gives "0.".
    ''' </summary>
    Private Sub cellTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim indexColumn As Integer = Me.gridCompras.CurrentCell.ColumnIndex
        Dim cellTextBox = TryCast(sender, TextBox)
        Try
            If indexColumn = 3 Or indexColumn = 2 Then
                If (cellTextBox Is Nothing) Then
                    e.Handled = True
                    Return
                End If
                Dim WK_punto As String = Nothing, WK_control, WK_OKnumero, WK_OKpunto As Boolean
                Select Case e.KeyChar
                    Case "."c
                        WK_punto = "."
                        If cellTextBox.TextLength = 0 Then
                            ' Tratar lo pulsado como un 0
                            SendKeys.Send("{0}")
                            ' Tratar lo pulsado como un punto
                            SendKeys.Send("{" & WK_punto & "}")
                            ' Lo pulsado ya ha sido tratado. No dejar que se trate de nuevo
                            e.Handled = True
                            Return
                        End If

                        WK_OKpunto = True
                        WK_control = True

                    Case Else
                        WK_OKnumero = Char.IsDigit(e.KeyChar)
                        WK_control = Char.IsControl(e.KeyChar)

                        If (WK_OKnumero = False) AndAlso (WK_control = False) Then
                            e.Handled = True
                            Return
                        Else
                            WK_control = True
                        End If

                End Select
                ' reemplazar todo si selected text = textbox text (hack shortcuts)
                ' otro método --> " ctrl-A/ctrlX/shift-del. ..."
                If WK_control And (cellTextBox.SelectionLength = cellTextBox.TextLength) Then
                    cellTextBox.Text = String.Empty
                End If
                ' sólo un punto decimal
                If WK_OKpunto Then
                    ' Leading "."
                    If cellTextBox.Text.Length <= 0 And WK_punto = "." Then
                        ' Tratar lo pulsado como un 0
                        SendKeys.Send("{0}")
                        ' Tratar lo pulsado como un punto
                        SendKeys.Send("{" & WK_punto & "}")
                        ' Lo pulsado ya ha sido tratado. No dejar que se trate de nuevo
                        e.Handled = True
                        Return
                    End If
                    ' más de un punto decimal retornará -1
                    ' En la 1ª pulsación no habría texto, y retornaría -1   :  "".IndexOf(".");
                    If cellTextBox.Text.IndexOf(WK_punto) >= 0 Then
                        ' Lo pulsado ya ha sido tratado. No dejar que se trate de nuevo
                        e.Handled = True
                        Return
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "cellTextBox_KeyPress")
        End Try
    End Sub
    Private Sub gridCompras_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridCompras.CellEndEdit
        Dim indexCol As Integer
        Try
            ' An emptied cell in column 2 or 3 becomes 0, so the product below has a number to
            ' work with.
            indexCol = Me.gridCompras.CurrentCell.ColumnIndex
            If (indexCol = 2) Then
                If Me.gridCompras(2, Me.gridCompras.CurrentRow.Index).Value Is DBNull.Value Then
                    Me.gridCompras(2, Me.gridCompras.CurrentRow.Index).Value = 0
                End If
            End If
            If (indexCol = 3) Then
                If Me.gridCompras(3, Me.gridCompras.CurrentRow.Index).Value Is DBNull.Value Then
                    Me.gridCompras(3, Me.gridCompras.CurrentRow.Index).Value = 0
                End If
            End If
            ' importe is recomputed on every edit end as cantidad × precio; for example, 4 × 12.5
            ' gives 50. This is the value CellClick later saves.
            gridCompras.Item("importe", gridCompras.CurrentRow.Index).Value = gridCompras.Item("cantidad", gridCompras.CurrentRow.Index).Value * gridCompras.Item("precio", gridCompras.CurrentRow.Index).Value
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "gridCompras_CellEndEdit")
        End Try

    End Sub
    Private Sub cmbSucursal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbSucursal.KeyPress
        ' All four filter controls pass their keystrokes to funciones.TAB for shared keyboard
        ' navigation.
        funciones.TAB(e)
    End Sub
    Private Sub cmbProveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbProveedor.KeyPress
        funciones.TAB(e)
    End Sub
    Private Sub fecha1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fecha1.KeyPress
        funciones.TAB(e)
    End Sub
    Private Sub fecha2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fecha2.KeyPress
        funciones.TAB(e)
    End Sub
    Private Sub FormComprasSucursal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Closing with Escape still goes through FormClosing, so idSuc and idPro are reset.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
