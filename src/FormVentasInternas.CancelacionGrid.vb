' Cancels an internal sale, shows the price breakdown behind a grid row, and controls how the
' sales grid is edited. Cancelar asks for confirmation and cancels the header through `venta`. For
' each grid row it then cancels the detail and may add the quantity back into TEMPORALVENTA. It
' finally records an event and either reloads a copy of the sale or clears the form. A click on
' the DETALLES column computes prices from inventory while `txtID` is empty, or reads the stored
' prices once a folio is shown. The grid handlers limit column 2 to digits and one decimal point,
' commit edits at once, and recompute column 6 from columns 10 and 4.
Imports System.Globalization
Imports MySql.Data.MySqlClient


Partial Public Class FormVentasInternas
    Inherits System.Windows.Forms.Form


#Region "CANCELAR"
    ''' <summary>
    ''' Returns True whether or not the user confirms. It returns False only after logging a
    ''' MySqlException, FormatException or InvalidCastException; other exceptions propagate. Nothing
    ''' is rolled back, so a failure partway through the loop leaves the header and any earlier
    ''' details already cancelled.
    ''' </summary>
    Private Function Cancelar() As Boolean
        Try
            If ShowMessage.ShowMsg("Se cancelará la venta con folio: " & Trim(txtID.Text), "¿Desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                With venta

                    ' These assignments rely on implicit conversion, so non-numeric text in the
                    ' folio or branch label raises InvalidCastException, which is caught below.
                    .iID_VENTAINTERNA = txtID.Text
                    .iID_SUCURSALVENTA = ComboSucursal.SelectedValue
                    .iID_SUCURSAL = lblIDSucursal.Text

                    ' The header is cancelled before any detail, and each detail reuses the same
                    ' `venta` object by overwriting its detail, article and quantity fields per
                    ' row.
                    .CancelarVenta()

                    Dim existe As Boolean
                    Dim articulo As DataGridViewRow
                    Dim tipo As Integer
                    For Each articulo In DataGridVentas.Rows 'para cada articulo volvera a ingresar los productos en el temporal
                        ' `tipo` is reset for every row so that a value from the previous article
                        ' never carries over.
                        tipo = 0
                        .iID_VENTAINTERNADETALLE = articulo.Cells("ID_VENTAINTERNADETALLE").Value
                        .iID_ARTICULO = articulo.Cells("ID_ARTICULO").Value
                        .dCANTIDADTOTAL = articulo.Cells("CANTIDAD").Value
                        .CancelarVentaDetalle()
                        ' When `valor` is "19", articles go back to the temporary table for any
                        ' destination branch. Otherwise this happens only when the destination is
                        ' not 16.
                        If valor = "19" Then
                            ' The re-insert happens only if TEMPORALVENTA already holds a row for
                            ' this article in the source area. An article with no such row is
                            ' cancelled but not restored.
                            existe = cnx.devolverRegistro(Me.Name, " select * from TEMPORALVENTA where id_articulo = " & ValorNumerico(articulo.Cells("id_articulo").Value) & " " & " and id_area = " & ValorNumerico(comboArea.SelectedValue) & ";")
                            If existe = True Then
                                tipo = 0
                                ' The first matching row's tipoarticulo is copied, so the restored
                                ' row has the same article type as the existing ones.
                                tipo = cnx.DevolverCAMPO(Me.Name, " select tipoarticulo from TEMPORALVENTA where id_articulo = " & ValorNumerico(articulo.Cells("id_articulo").Value) & " " & " and id_area = " & ValorNumerico(comboArea.SelectedValue) & " limit 1;")
                                ' This inserts a new row rather than adding to an existing one,
                                ' with STATUS 1 and a fixed justification. Numbers pass through
                                ' ValorNumerico so the SQL always uses a dot: a quantity of 2.5 is
                                ' written as "2.5" whatever the machine's culture.
                                cnx.manipuladorDatos("insert into temporalventa set ID_SUCURSAL = " & IDSucursal & ", " & " id_area = " & ValorNumerico(comboArea.SelectedValue) & ", " & " ID_USUARIO = " & IDUsuario & ", ID_ARTICULO = " & ValorNumerico(articulo.Cells("ID_ARTICULO").Value) & ", " & " CANTIDAD = " & ValorNumerico(articulo.Cells("CANTIDAD").Value) & ", FECHAALTA = now(), " _
                                                     & " STATUS = 1, RANGO = " & ValorNumerico(articulo.Cells("RANGO").Value) & ", ID_USUARIOSUCURSAL = " & IDUsuarioSucursal & ", TIPOARTICULO = " & tipo & ", justificacion = 'PRODUCTO DE VENTA CANCELADA';", False)
                            End If
                        Else
                            ' Compared with Option Strict off, so SelectedValue is converted to a
                            ' number. If nothing is selected, the conversion can fail and the
                            ' exception is caught as InvalidCastException.
                            If ComboSucursal.SelectedValue <> 16 Then
                                existe = cnx.devolverRegistro(Me.Name, " select * from TEMPORALVENTA where id_articulo = " & ValorNumerico(articulo.Cells("id_articulo").Value) & " " & " and id_area = " & ValorNumerico(comboArea.SelectedValue) & ";")
                                If existe = True Then
                                    tipo = 0
                                    tipo = cnx.DevolverCAMPO(Me.Name, " select tipoarticulo from TEMPORALVENTA where id_articulo = " & ValorNumerico(articulo.Cells("id_articulo").Value) & " " & " and id_area = " & ValorNumerico(comboArea.SelectedValue) & " limit 1;")
                                    cnx.manipuladorDatos("insert into temporalventa set ID_SUCURSAL = " & IDSucursal & ", " & " id_area = " & ValorNumerico(comboArea.SelectedValue) & ", " & " ID_USUARIO = " & IDUsuario & ", ID_ARTICULO = " & ValorNumerico(articulo.Cells("ID_ARTICULO").Value) & ", " & " CANTIDAD = " & ValorNumerico(articulo.Cells("CANTIDAD").Value) & ", FECHAALTA = now(), " _
                                                         & " STATUS = 1, RANGO = " & ValorNumerico(articulo.Cells("RANGO").Value) & ", ID_USUARIOSUCURSAL = " & IDUsuarioSucursal & ", TIPOARTICULO = " & tipo & ", justificacion = 'PRODUCTO DE VENTA CANCELADA';", False)
                                End If
                            End If
                        End If
                    Next

                    ' The acceptance criterion for the event type in SucesosID is looked up first,
                    ' because GuardarSuceso needs it. The logged text names the folio, the source
                    ' area and the destination branch.
                    IDCriterioAceptacion = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion From tipo_suceso where id_tiposuceso = " & SucesosID)
                    cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "Cancelar Venta", IDCriterioAceptacion, IDSucesosMotivo, "CANCELACIÓN DE VENTA INTERNA CON FOLIO: " & txtID.Text & " DE: " & comboArea.Text & " A: " & ComboSucursal.Text, IDUsuario, IDUsuarioSucursal)

                    ' For a copy, the grid is emptied and MostrarVenta is called. The folio box
                    ' ends up empty, so DETALLES clicks take the inventory price path, and
                    ' TSGuardar is made visible.
                    If ShowMessage.ShowMsg("¿Desea realizar una copia de la venta?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                        DataGridVentas.Rows.Clear()
                        MostrarVenta()

                        txtID.Text = cnx.ultimo_id("ventainterna", "lannenexadministrativo")
                        txtID.Text = ""
                        TSGuardar.Visible = True
                    Else
                        ' Without a copy, the branch combo is refilled and the form is reset.
                        LlenaComboSucursal()
                        Limpiar()
                    End If
                End With

            End If
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Cancelar")
            Return False
        Catch ex As FormatException
            cnx.Log(ex.Message, Me.Name, "Cancelar")
            Return False
        Catch ex As InvalidCastException
            cnx.Log(ex.Message, Me.Name, "Cancelar")
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Turns a cell or combo value into culture-independent numeric text for SQL. Strings are
    ''' trimmed and parsed with NumberStyles.Float, which accepts a sign, a dot and an exponent but
    ''' no group separators. For example " 3.50 " becomes "3.50", because Decimal keeps its scale,
    ''' while "1,5" throws FormatException. Other values go through Convert.ToDecimal, so Nothing
    ''' gives "0" and DBNull throws InvalidCastException.
    ''' </summary>
    Private Function ValorNumerico(ByVal dato As Object) As String
        Dim numero As Decimal
        If TypeOf dato Is String Then
            numero = Decimal.Parse(Trim(CStr(dato)), NumberStyles.Float, CultureInfo.InvariantCulture)
        Else
            numero = Convert.ToDecimal(dato, CultureInfo.InvariantCulture)
        End If
        Return numero.ToString(CultureInfo.InvariantCulture)
    End Function
#End Region

#Region "MOSTRAR FORMULA"

    ''' <summary>
    ''' An empty folio means the rows come only from the grid, so their prices are computed. A folio
    ''' means the stored price rows can be read.
    ''' </summary>
    Private Sub DataGridVentas_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridVentas.CellClick
        If (txtID.Text.Length = 0) Then
            MostrarPreciosVentaNueva(sender, e)
        Else
            MostrarPrecioVentaBD(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Only clicks on the DETALLES column do anything. A click on a header gives index -1, and the
    ''' resulting exception is only logged.
    ''' </summary>
    Private Sub MostrarPreciosVentaNueva(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            If DataGridVentas.Columns(e.ColumnIndex).Name = "DETALLES" Then
                Dim row As DataGridViewRow
                row = DataGridVentas.Rows(e.RowIndex)
                Dim IDCOMPRADETALLE As Integer
                Dim CANTIDADCOMPRA As Decimal
                Dim unidad As String
                Dim nombre As String

                LimpiarDataTable()
                IDCOMPRADETALLE = row.Cells("ID_ARTICULO").Value
                CANTIDADCOMPRA = row.Cells("CANTIDAD").Value
                unidad = row.Cells("UNIDAD").Value

                nombre = row.Cells("NOMBRE").Value

                With inventario
                    .iID_ARTICULO = IDCOMPRADETALLE
                    .iID_SUCURSAL = comboArea.SelectedValue
                    ' PrecioArticuloBD fills ArticuloVentaPrecioTable with the price rows for the
                    ' requested quantity. Each row's item 2 is a quantity and item 3 a unit price.
                    .PrecioArticuloBD(CANTIDADCOMPRA, ArticuloVentaPrecioTable)
                    Dim totalprecio As Double
                    For Each fila As DataRow In ArticuloVentaPrecioTable.Rows
                        ' Line total is quantity times unit price: 3 × 12.5 = 37.5, shown as
                        ' "37.5000" with grouping for larger values. The trailing 0 fills the last
                        ' column of VentaCancelada.
                        totalprecio = CDbl((fila.Item(2) * fila.Item(3)))
                        VentaCancelada.Rows.Add(fila.Item(0), fila.Item(1), nombre, fila.Item(2), unidad, fila.Item(3), Format(totalprecio, "##,####0.0000"), 0)
                    Next
                    ' The accumulated VentaCancelada table is handed to the list object, which
                    ' then displays it.
                    With mClassVentaCancelada
                        .LlenarGrid(VentaCancelada)
                        .showList()
                    End With

                End With
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarPreciosVentaNueva")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the saved price breakdown of one sale detail: name, quantity, unit price and total. It
    ''' joins the price rows to their detail and article, filtered by the detail id and by the
    ''' source area as id_sucursal. The commented-out columns inside the SQL string are ignored by
    ''' MySQL.
    ''' </summary>
    Private Sub MostrarPrecioVentaBD(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try

            If DataGridVentas.Columns(e.ColumnIndex).Name = "DETALLES" Then
                Dim row As DataGridViewRow
                row = DataGridVentas.Rows(e.RowIndex)
                Dim IDCOMPRADETALLE As Integer

                IDCOMPRADETALLE = row.Cells("ID_VENTAINTERNADETALLE").Value

                With mClassVentaCancelada
                    .LlenarGrid(cnx.DataTable(" select /*vidp.id_ventainternadetalle,*/" _
                                              & "nombre," _
                                              & " /*vidp.id_compraprecioarticulo," _
                                              & "*/  vidp.cantidad," _
                                              & " vidp.preciounitario," _
                                              & "vidp.preciototal  " _
                                              & " from ventainternadetalleprecio vidp  " _
                                              & " inner join ventainternadetalle vid on (vidp.id_ventainternadetalle=vid.id_ventainternadetalle) " _
                                              & " inner join articulo a on (vid.id_articulo = a.id_articulo) " _
                                              & " where vidp.id_ventainternadetalle = " & IDCOMPRADETALLE & " " _
                                              & " and vidp.id_sucursal = " & comboArea.SelectedValue & " "))
                    .showList()
                End With

            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarPrecioVentaBD")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarPrecioVentaBD")
        End Try
    End Sub


#End Region

#Region "ELIMINAR ARTICULO"
    ''' <summary>
    ''' The Delete key removes an article through EliminarArticuloGrid instead of the grid's own row
    ''' deletion.
    ''' </summary>
    Private Sub DataGridVentas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridVentas.KeyDown
        If e.KeyCode = Keys.Delete Then
            EliminarArticuloGrid()
        End If
    End Sub
#End Region


#Region "EVENTOS"


    ''' <summary>
    ''' Changing the source area resets the form, reloads the destination branches, and reads
    ''' whether the new area uses a scanner.
    ''' </summary>
    Private Sub comboArea_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboArea.SelectionChangeCommitted

        Limpiar()
        LlenaComboSucursal()
        UsaEscaner = cnx.DevolverCAMPO(Me.Name, "select usaEscaner from sucursal where id_sucursal = " & comboArea.SelectedValue)


    End Sub


    ''' <summary>
    ''' Committing as soon as a cell becomes dirty makes the new value reach the cell before focus
    ''' leaves it.
    ''' </summary>
    Private Sub DataGridVentas_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridVentas.CurrentCellDirtyStateChanged
        Try
            If DataGridVentas.IsCurrentCellDirty Then
                DataGridVentas.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridVentas_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridVentas_CurrentCellDirtyStateChanged")
        End Try
    End Sub

    ''' <summary>
    ''' The column is read from CurrentCell rather than from `e`. After an edit of column 2, column
    ''' 9 is set to 1 and column 6 becomes column 10 × column 4, for example 4 × 2.5 = 10. If the
    ''' product cannot be computed, such as with an empty cell, column 6 is set to 0.
    ''' </summary>
    Private Sub DataGridVentas_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridVentas.CellEndEdit
        Dim CurrentColumn As Integer
        CurrentColumn = DataGridVentas.CurrentCell.ColumnIndex

        If CurrentColumn = 2 Then
            DataGridVentas.Item(9, DataGridVentas.CurrentRow.Index).Value = 1
            Try
                DataGridVentas.Item(6, DataGridVentas.CurrentRow.Index).Value = DataGridVentas.Item(10, DataGridVentas.CurrentRow.Index).Value * DataGridVentas.Item(4, DataGridVentas.CurrentRow.Index).Value
            Catch ex As Exception
                DataGridVentas.Item(6, DataGridVentas.CurrentRow.Index).Value = 0

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Cached editing font, shared by every cell that enters edit mode.
    ''' </summary>
    Private fuenteEdicion As Font

    Private Sub DataGridVentas_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridVentas.EditingControlShowing
        ' Keeping the editing text box in `cellTextBox` routes its keystrokes to
        ' cellTextBox_KeyPress. It is Nothing for editors that are not text boxes.
        cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
        With e.CellStyle
            ' A bold 10-point font is built the first time a cell enters edit mode and then reused.
            If fuenteEdicion Is Nothing Then
                fuenteEdicion = New Font(.Font.FontFamily, 10, FontStyle.Bold)
            End If
            Dim cellFont As Font = fuenteEdicion
            ' Every editing cell gets a beige background together with the bold font.
            Dim backgroundColor As Color = Color.Beige
            .Font = cellFont
            .BackColor = backgroundColor
        End With

    End Sub

    ''' <summary>
    ''' Filters keystrokes only while column 2 is edited; keys in other columns pass through
    ''' untouched. Setting e.Handled discards a key.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim CurrentColumn As Integer
        CurrentColumn = DataGridVentas.CurrentCell.ColumnIndex
        Dim editingTextBox As TextBox = TryCast(sender, TextBox)
        Try
            If CurrentColumn = 2 Then
                If editingTextBox Is Nothing Then
                    e.Handled = True
                    Return
                End If

                Dim isValid As Boolean
                Dim isDecimal As Boolean
                Dim DecimalChar As String = Nothing

                Select Case e.KeyChar()

                    ' If this key is a decimal, prepare to handle it
                    Case "."c
                        DecimalChar = "."
                        ' If this is the first key pressed and user presses decimal point,
                        ' replace it with a zero first, then the decimal point.
                        If (editingTextBox.TextLength = 0) Then
                            ' SendKeys queues "0" and "." as new keystrokes, which come back
                            ' through this handler. "0" passes as a digit, and "." then finds text
                            ' of length 1 and is handled normally, giving "0.".
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" & DecimalChar & "}")
                            e.Handled = True
                            Exit Sub
                        End If
                        isValid = True
                        isDecimal = True

                        ' Otherwise, check to make sure that the key is a digit or control character.
                    Case Else
                        Dim isNumeric = Char.IsDigit(e.KeyChar)
                        Dim isControl = Char.IsControl(e.KeyChar)
                        If isNumeric OrElse isControl Then
                            isValid = True
                        Else
                            e.Handled = True
                            Exit Sub
                        End If
                End Select

                ' If the whole text is selected, get rid of the old text first
                If (((isValid = True)) And (editingTextBox.SelectionLength = editingTextBox.TextLength)) Then
                    ' When the text is fully selected, the old value is dropped before the key
                    ' lands. On an empty box this is harmless, since both lengths are 0.
                    editingTextBox.Text = String.Empty
                End If
                If (isDecimal = True) Then

                    ' Don't insert a decimal point if you've already got one.
                    If (editingTextBox.Text.Length <= 0) _
                        And (DecimalChar = ".") Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" & DecimalChar & "}")
                        e.Handled = True
                        Exit Sub
                    ElseIf (editingTextBox.Text.IndexOf(DecimalChar) >= 0) Then
                        ' A second dot is discarded: typing "." into "12.5" leaves "12.5".
                        e.Handled = True
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub


    Private Sub txtDetalles_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDetalles.KeyPress
        ' Keystrokes in the details box are filtered by the shared routine in `funciones`.
        funciones.nom_KeyPress(sender, e)
    End Sub

    ''' <summary>
    ''' Reprints the ticket of the folio shown. For area 17, two tickets are printed, first the
    ''' frozen articles (CONGELADO = 1) and then the rest. Only the second call's result decides
    ''' whether the success message appears. Other areas print a single unfiltered ticket with a
    ''' divider of 1.
    ''' </summary>
    Private Sub btnReimprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReimprimir.Click
        Dim [boolean] As Boolean
        If comboArea.SelectedValue = 17 Then
            Dim dividir As Integer = 1
            ' The default of 1 is replaced by the stored value of the setting, which is passed to
            ' both print calls.
            dividir = cnx.DevolverCAMPO(Me.Name, "Select valor from configuracionesauditoria where configuracion = 'DIVIDIR PRODUCTOS CONGELADOS';")
            venta.ImprimirTicketVentaInterna(txtID.Text, comboArea.SelectedValue, dividir, "AND a.CONGELADO = 1")
            [boolean] = venta.ImprimirTicketVentaInterna(txtID.Text, comboArea.SelectedValue, dividir, "AND a.CONGELADO = 0")
            If [boolean] = True Then
                ShowMessage.ShowMsg("RE-IMPRESION EXITOSA", ShowMsgImage.Info)
            End If
        Else
            [boolean] = venta.ImprimirTicketVentaInterna(txtID.Text, comboArea.SelectedValue, 1, "")
            If [boolean] = True Then
                ShowMessage.ShowMsg("RE-IMPRESION EXITOSA", ShowMsgImage.Info)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The reason prompt opens only when fnInventarioCapturado returns True for the selected area.
    ''' </summary>
    Private Sub TSModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSModificar.Click
        If Not inventario.fnInventarioCapturado(Me.Name, comboArea.SelectedValue, comboArea.Text) Then
            Return
        End If
        MostrarMotivo(False)
    End Sub


#End Region


#Region "Elementos"
#End Region

End Class
