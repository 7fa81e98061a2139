''' <summary>
''' The form lets the user pick an active selling branch and a supplying area, loads that branch's
''' inventory articles into a grid, and saves each article's automatic minimum, maximum, extra
''' percentage and recall flag. The Shown handler fills both combos, and the search button runs
''' MostrarArticulos. MostrarArticulos also stores the branch in sucursalCargada, so saving writes
''' to the branch that was loaded even if the combo has changed since. While a cell is edited,
''' EditingControlShowing captures the text box so its KeyPress handler can filter numeric input.
''' Saving checks every row with ValorNumerico and then sends one UPDATE per row.
''' </summary>
Public Class FormStockSucursal
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Set only by MostrarArticulos and used by TSGuardar_Click as the id_sucursal of every UPDATE;
    ''' it stays Nothing until the first search.
    ''' </summary>
    Dim sucursalCargada As Object
    Private Sub FormStockSucursal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Only branches with venta = 1 and status = 1 are offered; the area combo is limited to
        ' two fixed sucursal ids.
        cnx.LlenarCombo("Select id_sucursal,nombre from sucursal where venta = 1 and status = 1", ComboSucursal, "nombre", "id_sucursal")
        cnx.LlenarCombo("Select id_sucursal,nombre from sucursal where id_sucursal in(16,17)", ComboArea, "nombre", "id_sucursal")

    End Sub
    Private Sub MostrarArticulos()
        Try
            Dim Tabla As DataTable
            ' Clearing first makes a second search replace the grid contents instead of appending
            ' to them.
            dgvInventario.Rows.Clear()
            sucursalCargada = ComboSucursal.SelectedValue
            Dim recordar As Boolean = False
            Dim Consulta As String

            ' Rango falls back to 1 when no articulorango row matches. Only active inventory rows
            ' of the chosen branch pass the filter, and only for articles not produced or bought
            ' from suppliers by the branch, in areas whose supplying branch is the chosen area.
            ' The select order matters because rows are read by position below.
            Consulta = " select I.ID_ARTICULO,NOMBRE as Articulo, " & _
                                        " ifnull(ar.rango, 1) as Rango, " & _
                                        " Minimo_Automatico, Maximo_Automatico, PORCENTAJE_EXTRA, Recordar" & _
                                        " from inventario I " & _
                                        " inner join articulo a on (a.ID_ARTICULO = i.ID_ARTICULO) " & _
                                        " inner join linea l on (l.ID_LINEA = a.ID_linea)  " & _
                                        " inner join area are on (are.id_area = l.id_area)  " & _
                                        " inner join unidad u on (a.ID_UNIDAD = u.ID_UNIDAD)  " & _
                                        " left join articulorangosucursal ars on (ars.id_articulo=i.id_articulo and ars.status=1 and ars.id_sucursal=i.id_sucursal) " & _
                                        " left join unidad urs on (urs.ID_UNIDAD = ars.id_unidad) " & _
                                        " left join articulorango ar on (ar.ID_ARTICULO = i.ID_ARTICULO)  " & _
                                        " left join unidad ur on (ur.ID_UNIDAD = AR.id_unidad)  " & _
                                        " where i.ID_SUCURSAL= " & ComboSucursal.SelectedValue & _
                                        "  and a.produccionsucursal=0 and i.status=1 " & _
                                        " and are.id_sucursalproveedor=" & ComboArea.SelectedValue & _
                                        "  AND A.COMPRAPROVEEDORSUC = 0 " & _
                                        " order by a.clave; "
            Tabla = cnx.DataTable(Consulta)
            If Tabla.Rows.Count > 0 Then
                For Each row As DataRow In Tabla.Rows
                    ' Column 6 is Recordar; only a value of 1 ticks the checkbox.
                    If row(6) = 1 Then
                        recordar = True
                    Else
                        recordar = False
                    End If
                    ' Rows.Add is positional, so the grid's columns must follow the select order:
                    ' id, name, range, minimum, maximum, extra percent, recall.
                    dgvInventario.Rows.Add(row(0), row(1), row(2), row(3), row(4), row(5), recordar)
                Next
            End If
            If dgvInventario.Rows.Count > 0 Then
                ' Rows alternate colours by index: row 0 is light blue, row 1 light yellow, row 2
                ' light blue. Both branches make columns 3 and 4 editable.
                For i = 0 To dgvInventario.Rows.Count - 1 Step +1
                    If i Mod 2 = 0 Then
                        dgvInventario.Columns(3).ReadOnly = False
                        dgvInventario.Columns(4).ReadOnly = False
                        dgvInventario.Rows(i).DefaultCellStyle.BackColor = Color.LightBlue
                    Else
                        dgvInventario.Columns(3).ReadOnly = False
                        dgvInventario.Columns(4).ReadOnly = False
                        dgvInventario.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
                    End If
                Next
            End If
        Catch ex As Exception
            ' The failure is logged with the form and method name and then shown to the user; rows
            ' added before the error stay in the grid.
            cnx.Log(ex.Message, Me.Name, "MostrarArticulos")
            ShowMessage.ShowMsg(ex.Message, ShowMsgImage.Alert)
        End Try
    End Sub
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        MostrarArticulos()
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Dispose()
    End Sub
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    Private Sub cellTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        ' The current cell is read before the Try, so the column decides whether any filtering
        ' happens.
        Dim columna As Integer = dgvInventario.CurrentCell.ColumnIndex
        Dim fila As Integer = dgvInventario.CurrentCell.RowIndex
        Dim txtbox As TextBox = TryCast(sender, TextBox)
        Dim sep As String
        Dim acepta, sepa As Boolean
        Try

            ' Only columns 3, 4 and 5 (minimum, maximum, percent) are filtered; other text cells
            ' accept any key.
            If columna = 3 Or columna = 4 Or columna = 5 Then
                If txtbox Is Nothing Then
                    e.Handled = True
                    Exit Sub
                End If
                sep = Nothing
                'VALIDA EL SEPARADOR
                Select Case e.KeyChar
                    ' A "." typed into an empty box is suppressed and replaced by the keystrokes
                    ' "0" and ".", so the cell reads "0.". Those keys come back through this
                    ' handler, where the text is no longer empty.
                    Case CChar(".")
                        sep = "."
                        acepta = True
                        If txtbox.TextLength = 0 Then
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" + sep + "}")
                            e.Handled = True
                            Exit Sub
                        Else
                            sepa = True
                        End If
                    Case Else
                        ' Digits and control keys such as Backspace pass. Everything else,
                        ' including "," and "-", is swallowed, so no negative number can be typed.
                        If (Char.IsDigit(e.KeyChar)) Or (Char.IsControl(e.KeyChar)) Then
                            'PERMITE DIGITOS Y CARACTERES DE CONTROL
                            acepta = True
                        Else
                            'NO ACEPTA LOS DEMÁS CARACTERES
                            e.Handled = True
                            Exit Sub
                        End If
                End Select

                ' When the whole text is selected, as on entering a cell, it is cleared first so
                ' the typed key replaces the old value.
                If acepta And txtbox.SelectionLength = txtbox.TextLength Then
                    txtbox.Text = [String].Empty
                End If
                If (sepa) Then
                    If txtbox.Text.Length <= 0 And sep = "." Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" + sep + "}")
                        e.Handled = True
                        Exit Sub
                    End If
                    If (txtbox.Text.IndexOf(sep) >= 0) Then
                        e.Handled = True
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors are only logged; e.Handled keeps whatever it held, so the key may still reach
            ' the cell.
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try

    End Sub
    Private Sub dgvInventario_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgvInventario.EditingControlShowing
        Try
            ' TryCast gives Nothing for the checkbox column's editor, which detaches the KeyPress
            ' handler while such a cell is edited.
            Me.cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim styles As DataGridViewCellStyle = e.CellStyle
            With styles
                ' This style applies only to the editing control, so the larger bold beige look
                ' lasts only while a cell is being edited.
                .Font = New Font(styles.Font.FontFamily, 14, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridPedidos_EditingControlShowing")
        End Try
    End Sub
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim producto As String
        Dim recordar As Integer = 0
        Try
            ' With an empty grid nothing is sent and no message appears.
            If dgvInventario.Rows.Count > 0 Then 'Si tiene articulos entra
                ' This pass only validates. A bad cell makes ValorNumerico throw, the Catch shows
                ' the parse message, and the grid keeps its edits for correction.
                For i = 0 To dgvInventario.Rows.Count - 1 Step +1
                    ValorNumerico(dgvInventario.Rows(i).Cells("Minimo").Value)
                    ValorNumerico(dgvInventario.Rows(i).Cells("Maximo").Value)
                    ValorNumerico(dgvInventario.Rows(i).Cells("PORCENTAJE_EXTRA").Value)
                Next
                For i = 0 To dgvInventario.Rows.Count - 1 Step +1
                    producto = dgvInventario.Rows(i).Cells(1).Value 'Nombre del articulo de la lista
                    ' After loading the cell holds a Boolean, and after CellContentClick it holds
                    ' 1 or 0, so both forms are tested and mapped to 1 or 0 for SQL.
                    If dgvInventario.Rows(i).Cells("Recordar").Value = True Or dgvInventario.Rows(i).Cells("Recordar").Value = 1 Then
                        recordar = 1
                    Else
                        recordar = 0
                    End If
                    ' One UPDATE per grid row. The branch is the one the grid was loaded for.
                    cnx.manipuladorDatos("Update inventario set Minimo_Automatico = " & ValorNumerico(dgvInventario.Rows(i).Cells("Minimo").Value) & _
                                         ", Maximo_Automatico = " & ValorNumerico(dgvInventario.Rows(i).Cells("Maximo").Value) & _
                                         ", PORCENTAJE_EXTRA=" & ValorNumerico(dgvInventario.Rows(i).Cells("PORCENTAJE_EXTRA").Value) & _
                                         ", actualizacion = now(), recordar = " & recordar & _
                                         ",ID_SUCURSALACTUALIZA = " & ModuloVariablesGlobales.IDSucursal & _
                                         " Where id_articulo = " & dgvInventario.Rows(i).Cells("id_articulo").Value & _
                                         " and id_sucursal = " & sucursalCargada, False)
                Next
                ' The grid is cleared after a successful save, so the user must search again to
                ' see the stored values.
                ShowMessage.ShowMsg("Información guardado correctamente", ShowMsgImage.Info)
                dgvInventario.Rows.Clear()
            End If
        Catch ex As Exception
            ' On failure the grid is not cleared, so the user's edits stay on screen.
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
            ShowMessage.ShowMsg(ex.Message, ShowMsgImage.Alert)
        End Try
    End Sub
    ''' <summary>
    ''' Converts a cell value to SQL number text in the invariant culture, so the decimal point is
    ''' always "." whatever the machine's locale. NumberStyles.Number also accepts thousands
    ''' separators, so "1,234.5" becomes "1234.5". An empty or null cell gives "" and Decimal.Parse
    ''' throws; the caller checks every row first, so the save stops before any row is updated.
    ''' </summary>
    Private Function ValorNumerico(ByVal valor As Object) As String
        ' A Decimal cell value of 12.5 becomes the text "12.5" under the invariant culture,
        ' whatever the machine's locale.
        Dim texto As String = Convert.ToString(valor, System.Globalization.CultureInfo.InvariantCulture)
        Dim numero As Decimal = Decimal.Parse(texto, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture)
        ' Decimal keeps the scale of the input, so "3.10" is returned as "3.10", not "3.1".
        Return numero.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
    Private Sub dgvInventario_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvInventario.CellContentClick
        ' Column 6 is the Recordar checkbox. Its value is flipped explicitly: True or 1 becomes 0,
        ' and anything else becomes 1. That is why TSGuardar_Click accepts both Boolean and
        ' integer values.
        If (e.ColumnIndex = 6) Then
            If dgvInventario.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 1 Or dgvInventario.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                dgvInventario.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0
            Else
                dgvInventario.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 1
            End If
        End If
    End Sub
End Class
