''' <summary>
''' Lets the user pick an article, list its barcodes in a grid, capture new ones and write the
''' changes to the articulocodigobarra table. A search loads the article's existing barcodes into
''' dtArticulos through PCCODIGOBARRA and then calls AcceptChanges, so row state from then on
''' separates loaded rows from rows added by sbAgregar or edited in the grid. Grid handlers keep
''' codes unique, limit two columns to numeric input and maintain the modificado flag. The Delete
''' key either drops a row with GUARDADO 0 or toggles the status of any other row. Saving validates,
''' issues one INSERT or UPDATE per pending row, then returns the form to its cleared, disabled
''' state.
''' </summary>
Public Class FormAltaArticulosCodigosBarra
    ''' <summary>
    ''' Database helper used for every query, combo fill, write and error log in the form.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' UI helper used for grid coloring and keystroke filtering.
    ''' </summary>
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Barcode rows of the selected article, bound to the grid; btnBuscar and the Shown handler
    ''' replace the instance rather than refill it.
    ''' </summary>
    Dim dtArticulos As New DataTable
#Region "CONTROL DE TEXT EN EL GRID"
    ''' <summary>
    ''' Follows whichever text editor the grid is showing, so the KeyPress handler below acts on the
    ''' cell currently being edited.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' CODIGO value saved when editing of column 2 begins, written back by CellEndEdit if the new
    ''' value duplicates another row.
    ''' </summary>
    Dim CodigoBarrasAnterior As String = ""
    ''' <summary>
    ''' Default unit id of the selected article, read in btnBuscar; empty leaves the unit combo with
    ''' no selection after a load or an add.
    ''' </summary>
    Dim idUnidad As String = ""
#End Region


#Region "PROCEDIMIENTOS"


    ''' <summary>
    ''' Returns the form to its no-article state: clears the inputs, reloads only active units,
    ''' empties the table but keeps its columns, and disables capture and the grid until the next
    ''' search.
    ''' </summary>
    Private Sub sbLimpiar()
        Try
            idUnidad = ""
            txtID.Text = ""
            txtNombre.Text = ""
            txtUnidad.Text = ""
            txtCodigo.Text = ""
            txtCantidad.Text = ""
            chkCompraExterna.Checked = False
            chkCompraInterna.Checked = False
            chkVentaExterna.Checked = False
            chkVentaInterna.Checked = False
            cnx.LlenarCombo("SELECT ID_UNIDAD,UNIDAD FROM UNIDAD WHERE STATUS = 1;", cmbUnidad, "UNIDAD", "ID_UNIDAD")
            ' Cleared after filling so that no unit is preselected before an article is chosen.
            cmbUnidad.SelectedIndex = -1
            dtArticulos.Clear()
            sbDesHabilitaControles()
            sbFormatoGrid()
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "sbLimpiar")
        End Try
    End Sub


    Private Sub sbFormatoTabla()
        Try
            If dtArticulos.Columns.Contains("id_articulocodigobarra") = False Then
                dtArticulos.Columns.Add("id_articulocodigobarra", Type.GetType("System.String"))
                dtArticulos.Columns.Add("id_articulo", Type.GetType("System.String"))
                dtArticulos.Columns.Add("codigo", Type.GetType("System.String"))
                dtArticulos.Columns.Add("id_unidad", Type.GetType("System.String"))
                dtArticulos.Columns.Add("unidad", Type.GetType("System.String"))
                dtArticulos.Columns.Add("cantidad", Type.GetType("System.Decimal"))
                dtArticulos.Columns.Add("compraexterna", Type.GetType("System.Boolean"))
                dtArticulos.Columns.Add("comprainterna", Type.GetType("System.Boolean"))
                dtArticulos.Columns.Add("ventaexterna", Type.GetType("System.Boolean"))
                dtArticulos.Columns.Add("ventainterna", Type.GetType("System.Boolean"))
                dtArticulos.Columns.Add("status", Type.GetType("System.Boolean"))
                dtArticulos.Columns.Add("guardado", Type.GetType("System.String"))
                dtArticulos.Columns.Add("modificado", Type.GetType("System.String"))
            End If
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "sbFormatoTabla")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when an article is selected, the table has at least one row, and every row
    ''' that is new or changed since the last AcceptChanges has a code, unit and quantity; untouched
    ''' loaded rows are not rechecked. It stops at the first failure with that failure's message.
    ''' </summary>
    Private Function fnValidar() As Boolean
        Try
            Dim blnRes = False
            If txtID.Text = "" Then
                ShowMessage.ShowMsg("ES NECESARIO SELECCIONAR UN ARTÍCULO")
                Return blnRes
            End If
            If dtArticulos.Rows.Count = 0 Then
                ShowMessage.ShowMsg("ES NECESARIO CAPTURAR AL MENOS 1 CODIGO DE BARRA")
                Return blnRes
            End If
            If dtArticulos.Rows.Count > 0 Then
                For i As Integer = 0 To dtArticulos.Rows.Count - 1
                    If dtArticulos.Rows(i).RowState <> DataRowState.Unchanged Then
                        ' Upper-case names resolve to the lower-case columns because DataTable
                        ' column lookup falls back to a case-insensitive match.
                        If dtArticulos.Rows(i).Item("CODIGO").ToString().Trim() = "" Or dtArticulos.Rows(i).Item("UNIDAD").ToString().Trim() = "" Or dtArticulos.Rows(i).Item("CANTIDAD").ToString().Trim() = "" Then
                            ShowMessage.ShowMsg("NO SE PERMIETEN CODIGOS DE BARRAS INCOMPLETOS, VERIFIQUE POR FAVOR...")
                            Return blnRes
                        End If
                    End If
                Next
            End If
            blnRes = True
            Return blnRes
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "fnValidar")
        End Try
    End Function

    ''' <summary>
    ''' Searches every row already in dtArticulos, loaded ones included, and shows the duplicate
    ''' message on a match. Single quotes are doubled so the code stays one filter literal, e.g.
    ''' 12'3 becomes codigo = '12''3'.
    ''' </summary>
    Private Function fnVerificaExiste(codigoBarras As String) As Boolean
        Try
            Dim dRows As DataRow() = dtArticulos.Select("codigo = '" & codigoBarras.Replace("'", "''") & "'")
            If dRows.Length > 0 Then
                ShowMessage.ShowMsg("EL CÓDIGO DE BARRAS YA EXISTE PARA ESTE ARTÍCULO, VERIFIQUE POR FAVOR...")
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "fnVerificaExiste")
        End Try
    End Function

    ''' <summary>
    ''' Run again after each load or add so the alternating colors cover new rows; UNIDADBARRA is
    ''' made read-only only when the bound data has that column.
    ''' </summary>
    Private Sub sbFormatoGrid()
        funciones.AlternarColoresGrid(grdCodigosBarra)
        If grdCodigosBarra.Columns.Item("UNIDADBARRA") IsNot Nothing Then
            grdCodigosBarra.Columns.Item("UNIDADBARRA").ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Enables capture after an article is chosen; the grid is enabled separately in btnBuscar.
    ''' </summary>
    Private Sub sbHabilitaControles()
        txtCodigo.Enabled = True
        txtCantidad.Enabled = True
        cmbUnidad.Enabled = True
        chkCompraExterna.Enabled = True
        chkCompraInterna.Enabled = True
        chkVentaExterna.Enabled = True
        chkVentaInterna.Enabled = True
        btnAgregar.Enabled = True
    End Sub

    Private Sub sbDesHabilitaControles()
        chkCompraExterna.Enabled = False
        chkCompraInterna.Enabled = False
        chkVentaExterna.Enabled = False
        chkVentaInterna.Enabled = False
        grdCodigosBarra.Enabled = False
        txtCodigo.Enabled = False
        txtCantidad.Enabled = False
        btnAgregar.Enabled = False
        cmbUnidad.Enabled = False
    End Sub

    ''' <summary>
    ''' Requires a code, a quantity and a unit, and that the code is not already in the table, then
    ''' appends a row and resets the capture fields for the next code.
    ''' </summary>
    Private Sub sbAgregar()
        Try
            If txtCodigo.Text = "" Then
                ShowMessage.ShowMsg("ES NECESARIO CAPTURAR UN CODIGO DE BARRAS")
                Exit Sub
            End If

            If txtCantidad.Text = "" Then
                ShowMessage.ShowMsg("ES NECESARIO CAPTURAR LA CANTIDAD DEL CODIGO DE BARRAS")
                Exit Sub
            End If

            If cmbUnidad.SelectedIndex = -1 Then
                ShowMessage.ShowMsg("ES NECESARIO CAPTURAR LA UNIDAD DEL CODIGO DE BARRAS")
                Exit Sub
            End If
            If fnVerificaExiste(txtCodigo.Text.Trim()) = False Then
                ' Values are positional, so they must follow the column order returned by
                ' PCCODIGOBARRA: id 0, article id, code, unit id and name, quantity, four flags,
                ' status 1, guardado 0, modificado empty. The row stays in Added state, which
                ' sbGuardar turns into an INSERT.
                dtArticulos.Rows.Add(0, txtID.Text, txtCodigo.Text, cmbUnidad.SelectedValue, cmbUnidad.Text, txtCantidad.Text, chkCompraExterna.Checked, chkCompraInterna.Checked, chkVentaExterna.Checked, chkVentaInterna.Checked, 1, 0, "")
                txtCodigo.Text = ""
                txtCantidad.Text = ""
                ' Resets the unit to the article's default after each add, so consecutive codes in
                ' that unit need no reselecting.
                If idUnidad = "" Then
                    cmbUnidad.SelectedIndex = -1
                Else
                    cmbUnidad.SelectedValue = idUnidad
                End If

                chkCompraExterna.Checked = False
                chkCompraInterna.Checked = False
                chkVentaExterna.Checked = False
                chkVentaInterna.Checked = False
                sbFormatoGrid()
            End If
            ' Focus goes back to the code box even after a duplicate, ready for the next scan.
            txtCodigo.Focus()
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "sbLimpiar")
        End Try
    End Sub

    ''' <summary>
    ''' Walks every row once: Added rows become an INSERT, Modified rows an UPDATE keyed by both
    ''' id_articulocodigobarra and id_articulo, and Unchanged rows an UPDATE only when modificado is
    ''' "1". Nothing is written if fnValidar fails, and booleans are concatenated in their string
    ''' form, True or False.
    ''' </summary>
    Private Sub sbGuardar()
        Try
            If fnValidar() Then
                If dtArticulos.Rows.Count > 0 Then
                    For i As Integer = 0 To dtArticulos.Rows.Count - 1
                        If dtArticulos.Rows(i).RowState <> DataRowState.Unchanged Then
                            If dtArticulos.Rows(i).RowState = DataRowState.Added Then
                                ' Backslashes are doubled before quotes are doubled so the code
                                ' text is read literally inside the quoted SQL string;
                                ' id_articulocodigobarra is not sent because the new row has no id
                                ' yet.
                                cnx.manipuladorDatos("INSERT INTO articulocodigobarra( id_articulo, codigobarra, id_unidad, cantidad, compraexterna, comprainterna, ventaexterna, ventainterna, status)" & vbNewLine & "VALUES(" & Convert.ToInt64(dtArticulos.Rows(i).Item("id_articulo")) & ",'" & dtArticulos.Rows(i).Item("codigo").ToString().Replace("\", "\\").Replace("'", "''") & "'," & Convert.ToInt64(dtArticulos.Rows(i).Item("id_unidad")) & "," & Convert.ToDecimal(dtArticulos.Rows(i).Item("cantidad")) & "," & Convert.ToBoolean(dtArticulos.Rows(i).Item("compraexterna")) & "," & Convert.ToBoolean(dtArticulos.Rows(i).Item("comprainterna")) & "," & Convert.ToBoolean(dtArticulos.Rows(i).Item("ventaexterna")) & "," & Convert.ToBoolean(dtArticulos.Rows(i).Item("ventainterna")) & "," & Convert.ToBoolean(dtArticulos.Rows(i).Item("status")) & ")", True)
                            ElseIf dtArticulos.Rows(i).RowState = DataRowState.Modified Then
                                cnx.manipuladorDatos("UPDATE articulocodigobarra" & vbNewLine & "SET codigobarra = '" & dtArticulos.Rows(i).Item("codigo").ToString().Replace("\", "\\").Replace("'", "''") & "', id_unidad = " & Convert.ToInt64(dtArticulos.Rows(i).Item("id_unidad")) & ", cantidad = " & Convert.ToDecimal(dtArticulos.Rows(i).Item("cantidad")) & ", compraexterna = " & Convert.ToBoolean(dtArticulos.Rows(i).Item("compraexterna")) & ", comprainterna = " & Convert.ToBoolean(dtArticulos.Rows(i).Item("comprainterna")) & ", ventaexterna = " & Convert.ToBoolean(dtArticulos.Rows(i).Item("ventaexterna")) & ", ventainterna = " & Convert.ToBoolean(dtArticulos.Rows(i).Item("ventainterna")) & ", status = " & Convert.ToBoolean(dtArticulos.Rows(i).Item("status")) & vbNewLine & "WHERE id_articulocodigobarra = " & Convert.ToInt64(dtArticulos.Rows(i).Item("id_articulocodigobarra")) & " AND id_articulo = " & Convert.ToInt64(dtArticulos.Rows(i).Item("id_articulo")) & ";", False)
                            End If
                        Else
                            ' An Unchanged row is still written when a grid handler has set its
                            ' modificado flag.
                            If dtArticulos.Rows(i).Item("modificado") = "1" Then
                                cnx.manipuladorDatos("UPDATE articulocodigobarra" & vbNewLine & "SET codigobarra = '" & dtArticulos.Rows(i).Item("codigo").ToString().Replace("\", "\\").Replace("'", "''") & "', id_unidad = " & Convert.ToInt64(dtArticulos.Rows(i).Item("id_unidad")) & ", cantidad = " & Convert.ToDecimal(dtArticulos.Rows(i).Item("cantidad")) & ", compraexterna = " & Convert.ToBoolean(dtArticulos.Rows(i).Item("compraexterna")) & ", comprainterna = " & Convert.ToBoolean(dtArticulos.Rows(i).Item("comprainterna")) & ", ventaexterna = " & Convert.ToBoolean(dtArticulos.Rows(i).Item("ventaexterna")) & ", ventainterna = " & Convert.ToBoolean(dtArticulos.Rows(i).Item("ventainterna")) & ", status = " & Convert.ToBoolean(dtArticulos.Rows(i).Item("status")) & vbNewLine & "WHERE id_articulocodigobarra = " & Convert.ToInt64(dtArticulos.Rows(i).Item("id_articulocodigobarra")) & " AND id_articulo = " & Convert.ToInt64(dtArticulos.Rows(i).Item("id_articulo")) & ";", False)
                            End If
                        End If
                    Next
                End If
                ShowMessage.ShowMsg("INFORMACIÓN REGISTRADA CORRECTAMENTE")
                ' sbLimpiar empties dtArticulos, so rows just written are not left in Added or
                ' Modified state for a second save.
                sbLimpiar()
            End If
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "sbGuardar")
        End Try
    End Sub

    ''' <summary>
    ''' Limits typing in grid columns 0 and 5 to digits, control keys and one decimal point; other
    ''' columns pass through. A point typed into empty text becomes 0 followed by the point, so
    ''' typing .5 gives 0.5.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim columna As Integer = grdCodigosBarra.CurrentCell.ColumnIndex
        Dim txtCelda As TextBox = TryCast(sender, TextBox), thisPressKey, charPoint As String, thisPointValid, thisNumberValid As Boolean
        Try
            If (columna = 0 Or columna = 5) Then
                If txtCelda Is Nothing Then
                    e.Handled = True
                    Exit Sub
                End If
                thisPressKey = Nothing

                If e.KeyChar = "."c Then
                    thisPressKey = "."
                    If txtCelda.TextLength = 0 Then
                        ' SendKeys raises this handler again for each key: the 0 passes as a
                        ' digit, then the point finds one character of text and is accepted.
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" + thisPressKey + "}")
                        e.Handled = True
                        Exit Sub
                    Else
                        thisPointValid = True
                        thisNumberValid = True

                    End If
                ElseIf Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then
                    thisNumberValid = True
                Else
                    e.Handled = True
                    Exit Sub
                End If


                ' A digit or point typed over a fully selected text clears it first so the key
                ' replaces it; e.g. with 12 fully selected, pressing the point clears it and the
                ' check below then sends 0 and the point.
                If thisNumberValid And txtCelda.SelectionLength = txtCelda.TextLength Then
                    txtCelda.Text = String.Empty
                End If


                If thisPointValid Then
                    If txtCelda.Text.Length <= 0 And thisPressKey = "." Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" + thisPressKey + "}")
                        e.Handled = True
                        Exit Sub
                    ElseIf txtCelda.Text.IndexOf(thisPressKey) >= 0 Then
                        e.Handled = True
                        Exit Sub
                    End If

                End If

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' The search dialog fills txtID; only when it is non-empty does the rest load the article's
    ''' default unit and barcodes and enable capture.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ClassBusquedas.MuestraInventario(cnx.DataTable("select a.id_articulo,a.nombre,a.clave, u.unidad from articulo a  inner join unidad u on (u.id_unidad = a.id_unidad) where a.status=1 order by a.id_articulo desc;"), txtID, txtNombre, 0, 1, Me, 5)
        If txtID.Text <> "" Then
            txtUnidad.Text = cnx.DevolverCAMPO(Me.Name, "SELECT u.UNIDAD FROM articulo a INNER JOIN unidad u ON (u.id_unidad = a.id_unidad) WHERE a.ID_ARTICULO = " & txtID.Text & ";")
            idUnidad = cnx.DevolverCAMPO(Me.Name, "SELECT u.ID_UNIDAD FROM articulo a INNER JOIN unidad u ON (u.id_unidad = a.id_unidad) WHERE a.ID_ARTICULO = " & txtID.Text & ";")
            grdCodigosBarra.Enabled = True
            ' The procedure result replaces the table instance, so the grid has to be rebound on
            ' the next line.
            dtArticulos = cnx.DataTable("CALL PCCODIGOBARRA(2," & txtID.Text & ",NULL,NULL,NULL,NULL,NULL);")
            grdCodigosBarra.DataSource = dtArticulos
            ' Marks every loaded row Unchanged, so fnValidar and sbGuardar act only on rows added
            ' or edited after this point.
            dtArticulos.AcceptChanges()
            If idUnidad = "" Then
                cmbUnidad.SelectedIndex = -1
            Else
                cmbUnidad.SelectedValue = idUnidad
            End If
            sbHabilitaControles()
            chkCompraExterna.Checked = False
            chkCompraInterna.Checked = False
            chkVentaExterna.Checked = False
            chkVentaInterna.Checked = False
            sbFormatoGrid()
            ' Inactive codes, STATUS 0, are painted red, the same color the Delete key gives a
            ' code it disables.
            For i As Integer = 0 To grdCodigosBarra.RowCount - 1
                If grdCodigosBarra.Rows(i).Cells("STATUS").Value = 0 Then
                    grdCodigosBarra.Rows(i).DefaultCellStyle.BackColor = Color.Red
                End If
            Next
            txtCodigo.Focus()
        End If
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        sbLimpiar()
    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        sbAgregar()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        sbGuardar()
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        funciones.SoloNumeros(e)
        funciones.SinPunto(e)
        funciones.TAB(e)
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
        ' At 16 characters focus moves on to quantity, so a scanned code flows straight into the
        ' next field.
        If txtCodigo.Text.Trim().Length >= 16 Then
            txtCantidad.Focus()
        End If
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCantidad.Text, e)
        funciones.TAB(e)
    End Sub

    Private Sub cmbUnidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbUnidad.KeyPress
        funciones.TAB(e)
    End Sub


    ''' <summary>
    ''' Column 2 is the barcode column; its value is kept before editing so a duplicate can be
    ''' undone.
    ''' </summary>
    Private Sub grdCodigosBarra_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles grdCodigosBarra.CellBeginEdit
        Try
            If e.ColumnIndex = 2 Then
                CodigoBarrasAnterior = grdCodigosBarra.Rows(e.RowIndex).Cells("CODIGO").Value
            End If
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "grdCodigosBarra_CellBeginEdit")
        End Try
    End Sub

    ''' <summary>
    ''' Compares the edited code with every other grid row and, on a match, shows a message and
    ''' restores the value kept by CellBeginEdit; otherwise the edit stands.
    ''' </summary>
    Private Sub grdCodigosBarra_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdCodigosBarra.CellEndEdit
        Try
            Dim NuevoCodigoBarras As String = ""
            If e.ColumnIndex = 2 Then
                NuevoCodigoBarras = grdCodigosBarra.Rows(e.RowIndex).Cells("CODIGO").Value
                For i As Integer = 0 To grdCodigosBarra.Rows.Count - 1
                    If i <> e.RowIndex Then
                        If NuevoCodigoBarras = grdCodigosBarra.Rows(i).Cells("CODIGO").Value Then
                            ShowMessage.ShowMsg("EL CODIGO DE BARRA " & NuevoCodigoBarras & " YA SE ENCUENTRA REGISTRADO PARA ÉSTE ARTÍCULO")
                            grdCodigosBarra.Rows(e.RowIndex).Cells("CODIGO").Value = CodigoBarrasAnterior
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "grdCodigosBarra_CellBeginEdit")
        End Try
    End Sub


    Private Sub grdCodigosBarra_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdCodigosBarra.CellValueChanged
        If grdCodigosBarra.RowCount > 0 Then
            ' Columns 6 to 9 hold the four purchase and sale flags; a change to any of them sets
            ' modificado to "1" once so sbGuardar writes the row.
            If e.ColumnIndex >= 6 And e.ColumnIndex <= 9 Then
                ' The DataTable row is taken from the grid row's bound item, so it matches in any
                ' sort order.
                If CType(grdCodigosBarra.Rows(e.RowIndex).DataBoundItem, DataRowView).Row.Item("modificado") = "" Then
                    CType(grdCodigosBarra.Rows(e.RowIndex).DataBoundItem, DataRowView).Row.Item("modificado") = "1"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Commits an edit as soon as the cell is dirty, so a checkbox click raises CellValueChanged at
    ''' once rather than when the cell loses focus.
    ''' </summary>
    Private Sub grdCodigosBarra_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles grdCodigosBarra.CurrentCellDirtyStateChanged
        Try
            If grdCodigosBarra.IsCurrentCellDirty Then
                grdCodigosBarra.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "grdCodigosBarra_CurrentCellDirtyStateChanged")
        End Try
    End Sub

    Private Sub grdCodigosBarra_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles grdCodigosBarra.EditingControlShowing
        Try
            ' TryCast yields Nothing for non-text editors such as checkboxes, which detaches the
            ' KeyPress handler while they are shown.
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "grdCodigosBarra_EditingControlShowing")
        End Try
    End Sub

    ''' <summary>
    ''' Delete acts by the GUARDADO cell: a row with 0, as sbAgregar creates, is removed after
    ''' confirmation; any other row has STATUS toggled between 1 and 0, is recolored and gets
    ''' modificado set so the change is saved.
    ''' </summary>
    Private Sub grdCodigosBarra_KeyDown(sender As Object, e As KeyEventArgs) Handles grdCodigosBarra.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                If grdCodigosBarra.CurrentRow Is Nothing Then
                    Exit Sub
                End If
                If grdCodigosBarra.Rows.Item(grdCodigosBarra.CurrentRow.Index).Cells("GUARDADO").Value = 0 Then
                    If ShowMessage.ShowMsg("Se quitará este código de la lista", "¿Desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                        ' Removing a bound grid row deletes its DataRow, and a row still in Added
                        ' state then leaves the table, so no INSERT is issued for it.
                        grdCodigosBarra.Rows.RemoveAt(grdCodigosBarra.CurrentRow.Index)
                    End If
                Else
                    If grdCodigosBarra.Rows.Item(grdCodigosBarra.CurrentRow.Index).Cells("STATUS").Value = 1 Then
                        If ShowMessage.ShowMsg("Se deshabilitará este código del artículo", "¿Desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                            grdCodigosBarra.Rows.Item(grdCodigosBarra.CurrentRow.Index).Cells("STATUS").Value = 0
                            grdCodigosBarra.Rows(grdCodigosBarra.CurrentRow.Index).DefaultCellStyle.BackColor = Color.Red
                            If CType(grdCodigosBarra.CurrentRow.DataBoundItem, DataRowView).Row.Item("modificado") = "" Then
                                CType(grdCodigosBarra.CurrentRow.DataBoundItem, DataRowView).Row.Item("modificado") = "1"
                            End If
                        End If
                    Else
                        If ShowMessage.ShowMsg("Se habilitará este código del artículo", "¿Desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                            grdCodigosBarra.Rows.Item(grdCodigosBarra.CurrentRow.Index).Cells("STATUS").Value = 1
                            If CType(grdCodigosBarra.CurrentRow.DataBoundItem, DataRowView).Row.Item("modificado") = "" Then
                                CType(grdCodigosBarra.CurrentRow.DataBoundItem, DataRowView).Row.Item("modificado") = "1"
                            End If
                            grdCodigosBarra.Rows(grdCodigosBarra.CurrentRow.Index).DefaultCellStyle.BackColor = Color.White
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "grdCodigosBarra_KeyDown")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the form, then binds a fresh empty table so the grid shows nothing until an article
    ''' is searched.
    ''' </summary>
    Private Sub FormAltaArticulosCodigosBarra_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        sbLimpiar()
        dtArticulos = New DataTable
        grdCodigosBarra.DataSource = dtArticulos
    End Sub

#End Region

    Public Sub New()
        InitializeComponent()
        btnBuscar.Focus()
    End Sub
End Class
