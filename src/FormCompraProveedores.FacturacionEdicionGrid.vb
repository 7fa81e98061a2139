' Edits and authorizes an existing supplier purchase: grid rows hold its articles, and editing a
' quantity, piece or range cell recalculates that row's total units and unit price before the form
' totals are recomputed. Modificar and Facturar both copy the header text boxes into the shared
' Compra object and call ActualizarCompra. They then reuse the same Compra properties for every
' grid row before each per-row call, so the values set for one row stay on the object when the
' next row is read. Facturar also creates the account payable, refreshes FormFacturarCompras and
' closes this form. Grid input goes through EditingControlShowing, which attaches the key filter,
' then CellEndEdit, which does the recalculation. Many handlers catch errors, log them through
' cnx.Log and do not rethrow them.
Imports WindowsApplication1.cnx
Partial Public Class FormCompraProveedores
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Clears Compra's subtotal, discount and IVA, feeds each row whose id_sucursalventa is
    ''' positive and equals sucursal to Compra.CalcularTotales, and returns whatever
    ''' Compra.dSUBTOTAL holds afterwards. A sucursal of zero or less matches no row. The Decimal
    ''' subtotal is converted to the Integer return type, which rounds to the nearest even value, so
    ''' 10.5 returns 10. On error, Nothing returns as 0.
    ''' </summary>
    Private Function CalcularTotalesVenta(sucursal As Integer) As Integer
        Try
            CalcularTotalesVenta = 0
            Compra.dSUBTOTAL = 0
            Compra.dDESCUENTO = 0
            Compra.dIVA = 0
            For Each row In DataGridCompra.Rows
                If (row.cells("id_sucursalventa").value > 0) And sucursal = row.cells("id_sucursalventa").value Then
                    Compra.CalcularTotales(row.Cells("IMPORTE").Value, row.Cells("IVA").Value, row.Cells("TIPODESCUENTO").Value, row.cells("DESCUENTO").value)
                End If
            Next
            CalcularTotalesVenta = Compra.dSUBTOTAL
            Return CalcularTotalesVenta
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalcularTotalesVenta()")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Saving from this button goes through the same confirmation and row loop as Modificar.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs)
        Modificar()
    End Sub
    Sub Modificar()
        Try
            ' Answering No leaves everything untouched. The header values are parsed with CInt and
            ' CDec, so a blank or non-numeric box throws before anything is saved, and the error
            ' is only logged.
            Dim Mensaje As Boolean = ShowMessage.ShowMsg("¿Desea Modificar la compra?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes
            With Compra
                If Mensaje = True Then
                    .iID_COMPRA = CInt(lblIDCompra.Text)
                    .dTotal = CDec(txtTotalCompra.Text)
                    .iID_PROVEEDOR = CInt(lblIDProveedor.Text)
                    .dSUBTOTAL = CDec(txtSubtotalCompra.Text)
                    .dDESCUENTO = CDec(txtDescuentoCompra.Text)
                    .dIVA = CDec(txtIVACompra.Text)
                    .sOBSERVACIONES = txtObservaciones.Text
                    .iID_TIPOPAGOCOMPRA = ComboTipoPago.SelectedValue
                    .iID_SUCURSAL = ComboArea.SelectedValue
                    ' The row loop runs only when the header update reports success. Facturar
                    ' calls the same method with True instead of False.
                    Mensaje = .ActualizarCompra(False, "")
                    If Mensaje = True Then
                        For Each row As DataGridViewRow In DataGridCompra.Rows
                            .iID_ARTICULO = Trim(row.Cells("ID_ARTICULO").Value)
                            .iID_COMPRA = .iID_COMPRA
                            .dPRECIOUNITARIO = Trim(row.Cells("PRECIOUNITARIO").Value)
                            .dIMPORTE = Trim(row.Cells("IMPORTE").Value)
                            .iID_IVA = Trim(row.Cells("ID_IVA").Value)
                            ' The header IVA sent above is now overwritten with this row's IVA
                            ' amount. For example, IMPORTE 200 with IVA 16 gives 200 × 0.16 = 32.
                            ' CInt rounds the IVA cell to a whole percentage first.
                            .dIVA = CDec(Trim(row.Cells("IMPORTE").Value)) * (CInt(Trim(row.Cells("IVA").Value)) / 100)
                            .dDESCUENTOARTICULO = Trim(row.Cells("DESCUENTO").Value)
                            .iID_TIPODESCUENTO = Trim(row.Cells("TIPODESCUENTO").Value)
                            .dCANTIDADTOTAL = Trim(row.Cells("TOTAL").Value)

                            ' A null or blank cell leaves the corresponding Compra property at 0
                            ' for this row, not at the previous row's value.
                            .dCANTIDADART = 0
                            .iID_UNIDAD = 0
                            .iID_UNIDADPIEZAS = 0
                            .dPIEZAS = 0
                            .dRANGO = 0
                            If row.Cells("CANTIDAD").Value IsNot DBNull.Value Then
                                If Trim(row.Cells("CANTIDAD").Value) <> "" Then .dCANTIDADART = row.Cells("CANTIDAD").Value
                            End If
                            If row.Cells("ID_UNIDAD").Value IsNot DBNull.Value Then
                                If Trim(row.Cells("ID_UNIDAD").Value) <> "" Then .iID_UNIDAD = row.Cells("ID_UNIDAD").Value
                            End If
                            If row.Cells("ID_UNIDADPIEZAS").Value IsNot DBNull.Value Then
                                If Trim(row.Cells("ID_UNIDADPIEZAS").Value) <> "" Then .iID_UNIDADPIEZAS = row.Cells("ID_UNIDADPIEZAS").Value
                            End If
                            If row.Cells("PIEZAS").Value IsNot DBNull.Value Then
                                If Trim(row.Cells("PIEZAS").Value) <> "" Then .dPIEZAS = row.Cells("PIEZAS").Value
                            End If
                            If row.Cells("RANGO").Value IsNot DBNull.Value Then
                                If Trim(row.Cells("RANGO").Value) <> "" Then .dRANGO = row.Cells("RANGO").Value
                            End If
                            ' The EDITADO, BD and ELIMINADO checks are independent, so one row can
                            ' trigger an update, an insert and a delete in that order, all using
                            ' the values loaded above.
                            If Trim(row.Cells("EDITADO").Value) = 1 Then
                                .ActualizarCompraArticulos()
                            End If
                            If Trim(row.Cells("BD").Value) = 0 Then
                                .AltaDetalleCompra("", 1)
                            End If
                            'parte que elimina los artículos
                            If Trim(row.Cells("ELIMINADO").Value) = 1 Then
                                .EliminarArticuloCompra()
                            End If

                        Next
                        ' Once every row has been processed, the account payable totals are
                        ' updated only if DevolverCuentaPorPagar reports one. CargarFolio then
                        ' runs whether or not it does.
                        If .DevolverCuentaPorPagar() Then
                            .ActualizaTotalesCuentaPorPagar()
                        End If
                        CargarFolio()

                    End If
                End If
            End With
        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Database errors and other errors are logged the same way, under the label Guardar().
            cnx.Log(ex.Message, Me.Name, "Guardar()")

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Guardar()")
        End Try
    End Sub
    'Compras/Proveedores
    Private Sub txtImporte_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.Leave
        Try

            ' A blank box is skipped. The unit recalculations run before the text is reformatted,
            ' so they see the value as typed. If the text is not numeric, CDec throws after those
            ' calculations have run, and the text stays as typed.
            If Trim(txtImporte.Text).Length > 0 Then
                CalcularTotalUnidad()
                CalcularImporteUnitario()

                Dim Entero As Decimal
                Entero = CDec(txtImporte.Text)
                ' With this format, 1234.5 displays as 1,234.500, using the current culture's
                ' separators.
                txtImporte.Text = Format(Entero, "##,##0.000")
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtImporte_Leave")
        End Try
    End Sub
    'Compras/Proveedores
    Private Sub txtDescuento_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescuento.Leave
        Try

            If Trim(txtDescuento.Text).Length > 0 Then
                Dim Entero As Decimal
                Entero = CDec(txtDescuento.Text)
                ' The two zeros before the decimal point force at least two integer digits, so 5
                ' displays as 05.00.
                txtDescuento.Text = Format(Entero, "##,##00.00")
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtDescuento_Leave")
        End Try
    End Sub
    'Compras/Proveedores
    Private Sub txtPiezas_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPiezas.Leave

        ' Emptying the pieces box also clears its unit selection. The recalculations run either
        ' way.
        If Trim(txtPiezas.Text).Length = 0 Then
            ComboUnidadPieza.SelectedIndex = -1
        End If
        CalcularTotalUnidad()
        CalcularImporteUnitario()
    End Sub

    ''' <summary>
    ''' Does nothing until a supplier id is in lblIDProveedor.
    ''' </summary>
    Sub GenerarHomoclave()
        Try
            With Compra
                If (lblIDProveedor.Text.Length > 0) Then
                    .iID_PROVEEDOR = CInt(lblIDProveedor.Text)
                    txtID.Text = .GenerarHomoclave
                    ' When the supplier does not use invoices, the generated key also becomes the
                    ' invoice folio. Otherwise the folio is cleared, and Facturar will not proceed
                    ' until the user types one.
                    If Not .UtilizaFactura Then
                        txtFolioFacturaProveedor.Text = txtID.Text
                    Else
                        txtFolioFacturaProveedor.Text = ""
                    End If
                End If
            End With
        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Only MySQL exceptions are caught here, so a non-numeric supplier label propagates to
            ' the caller. The log label names the supplier combo handler, not this method.
            cnx.Log(ex.Message, Me.Name, "ComboProveedor_SelectionChangeCommitted")
        End Try

    End Sub
    ''' <summary>
    ''' Returns the form to a blank new-purchase state. The toolbar then shows only the new-purchase
    ''' and contrarecibos buttons, and purchase search is enabled again.
    ''' </summary>
    Private Sub Limpiar()
        Try
            funciones.RecorrerControles(Me, False)
            LimpiarGRid()
            CheckFactura.Checked = True
            lblIDArticulo.Text = ""
            lblIDCompra.Text = ""
            limpiarArticulo()
            DesbloquearComponentes(True)
            desbloquearControles(True)
            txtCapturarImporte.Text = ""
            TSNuevaCompra.Visible = True
            TSInsertar.Visible = False
            TSModificar.Visible = False
            TSEliminar.Visible = False
            TSContrarecibos.Visible = True
            TSReImpresion.Visible = False
            TSExcel.Visible = False
            btnBuscarCompra.Enabled = True
            txtProveedor.Focus()
            ' The date comes from the database server's clock through a query, not from the local
            ' machine.
            DateTimeAlta.Value = CDate(cnx.DevolverCAMPO(Me.Name, "select date(now());"))
            folioDeVentaInterna = "0"
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Limpiar")

        End Try
    End Sub
    Private Sub LimpiarGRid()
        ' Removes every article row, including rows that were never saved.
        DataGridCompra.Rows.Clear()
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' This button runs the authorization flow, not an export.
        Facturar()
    End Sub

    Private Sub Facturar()
        Try
            Dim Mensaje As Boolean = ShowMessage.ShowMsg("¿Desea Autorizar esta compra?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes
            If Mensaje = True Then
                ' An empty invoice folio stops authorization before any data is written.
                If txtFolioFacturaProveedor.Text.Length = 0 Then
                    ShowMessage.ShowMsg("Favor de escribir el folio de la factura.", ShowMsgImage.Alert)
                    txtFolioFacturaProveedor.Focus()
                    Exit Sub
                End If
                With Compra

                    .iID_COMPRA = CInt(lblIDCompra.Text)
                    .dTotal = CDec(txtTotalCompra.Text)
                    .iID_PROVEEDOR = CInt(lblIDProveedor.Text)
                    .dSUBTOTAL = CDec(txtSubtotalCompra.Text)
                    .dDESCUENTO = CDec(txtDescuentoCompra.Text)
                    .dIVA = CDec(txtIVACompra.Text)
                    .sOBSERVACIONES = txtObservaciones.Text
                    .iID_TIPOPAGOCOMPRA = ComboTipoPago.SelectedValue
                    .iID_SUCURSAL = ComboArea.SelectedValue
                    .sFACTURA = txtFolioFacturaProveedor.Text
                    ' The True flag and sFACTURA set just above are what distinguish this header
                    ' update from the one in Modificar.
                    Mensaje = .ActualizarCompra(True, "")

                    If Mensaje = True Then
                        ' If lblIDCompra parses to 0, no rows are written and no account payable
                        ' is created.
                        If .iID_COMPRA > 0 Then
                            ' Unlike Modificar, every row is sent to ActualizarCompraArticulos
                            ' regardless of its edit, insert or delete flags. The row IVA goes
                            ' into dIVAARTICULO, so the header dIVA is left as set above.
                            For Each row As DataGridViewRow In DataGridCompra.Rows
                                .iID_ARTICULO = row.Cells("ID_ARTICULO").Value
                                .iID_COMPRA = .iID_COMPRA
                                .dPRECIOUNITARIO = row.Cells("PRECIOUNITARIO").Value
                                .dIMPORTE = row.Cells("IMPORTE").Value
                                .iID_IVA = row.Cells("ID_IVA").Value
                                .dIVAARTICULO = (CDec(row.Cells("IMPORTE").Value) * (CInt(row.Cells("IVA").Value) / 100))
                                .dDESCUENTOARTICULO = row.Cells("DESCUENTO").Value
                                .dCANTIDADTOTAL = row.Cells("TOTAL").Value
                                If row.Cells("CANTIDAD").Value IsNot DBNull.Value Then
                                    If Trim(row.Cells("CANTIDAD").Value) <> "" Then .dCANTIDADART = row.Cells("CANTIDAD").Value
                                End If
                                .iID_TIPODESCUENTO = row.Cells("TIPODESCUENTO").Value
                                .ActualizarCompraArticulos()
                            Next
                            Dim tipoCompra As String
                            ' If the query returns an empty string, iTIPOCOMPRA keeps whatever
                            ' value Compra already held.
                            tipoCompra = cnx.DevolverCAMPO(Me.Name, "select id_tipocompra from tipocompra where proveedor = 1;")
                            If tipoCompra.Length > 0 Then
                                .iTIPOCOMPRA = CInt(tipoCompra)
                            End If
                            .AltaCuentaPorPagar(True, "", 1)
                            ShowMessage.ShowMsg("Se ha autorizado correctamente la compra", ShowMsgImage.Info)
                            ' FormFacturarCompras is refreshed before this form closes, so the
                            ' authorized purchase shows up in its list.
                            My.Forms.FormFacturarCompras.MostrarCompra()
                            Me.Close()
                        End If
                    End If
                End With
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Facturar()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Facturar()")
        End Try
    End Sub

    Private Sub DataGridCompra_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridCompra.CellEndEdit
        ' The column comes from CurrentCell rather than from e. Columns 2, 5 and 8 hold the
        ' quantity, pieces and range factors read below, and column 13 holds the import.
        Dim columna As Integer = DataGridCompra.CurrentCell.ColumnIndex
        Try
            If columna = 13 Or columna = 11 Or columna = 12 Or columna = 2 Or columna = 5 Or columna = 8 Then
                Dim CANTIDAD, PIEZAS, RANGO As Decimal
                Dim row As DataGridViewRow = DataGridCompra.CurrentRow
                Dim combosTexto As String() = {"CANTIDAD", "PIEZAS", "RANGO"}

                ' A null or blank factor counts as 1 in the calculation but the cell stays empty.
                ' A zero counts as 1 and the cell is also rewritten to 1, so the product can never
                ' be zero from these cases. Non-numeric text makes the comparison with 0 throw,
                ' and the error is logged.
                For Each item In combosTexto
                    If row.Cells(item).Value Is DBNull.Value Then
                        asignacionAUno(item, CANTIDAD, PIEZAS, RANGO, row)
                    ElseIf Trim(row.Cells(item).Value) = "" Then
                        asignacionAUno(item, CANTIDAD, PIEZAS, RANGO, row)

                    ElseIf Trim(row.Cells(item).Value) = 0 Then
                        asignacionAUno(item, CANTIDAD, PIEZAS, RANGO, row, True)
                    Else
                        Select Case item
                            Case "CANTIDAD"
                                CANTIDAD = DataGridCompra.Item(2, DataGridCompra.CurrentRow.Index).Value
                            Case "PIEZAS"
                                PIEZAS = DataGridCompra.Item(5, DataGridCompra.CurrentRow.Index).Value
                            Case "RANGO"
                                RANGO = DataGridCompra.Item(8, DataGridCompra.CurrentRow.Index).Value
                        End Select

                    End If
                Next

                ' A missing import becomes 0, so the unit price works out to 0 instead of failing.
                If row.Cells("IMPORTE").Value Is DBNull.Value Then
                    DataGridCompra.Item(13, DataGridCompra.CurrentRow.Index).Value = 0
                ElseIf row.Cells("IMPORTE").Value Is Nothing Then
                    DataGridCompra.Item(13, DataGridCompra.CurrentRow.Index).Value = 0
                End If

                Dim resultado As Decimal
                ' Column 9 gets the product and column 10 gets the import divided by it. For
                ' example, quantity 2, blank pieces, range 3 and import 60 give 6.0000 and
                ' 10.0000. The values are stored as formatted strings and parsed back with CDec,
                ' so they must parse in the current culture.
                DataGridCompra.Item(9, DataGridCompra.CurrentRow.Index).Value = Format((CANTIDAD * PIEZAS) * RANGO, "##,####0.0000")
                DataGridCompra.Item(10, DataGridCompra.CurrentRow.Index).Value = CDec(DataGridCompra.Item(13, DataGridCompra.CurrentRow.Index).Value.ToString) / CDec(DataGridCompra.Item(9, DataGridCompra.CurrentRow.Index).Value.ToString)
                resultado = CDec(DataGridCompra.Item(10, DataGridCompra.CurrentRow.Index).Value)
                DataGridCompra.Item(10, DataGridCompra.CurrentRow.Index).Value = Format(resultado, "##,####0.0000")
                ' Column 16 is set to 1 on each recalculated row before the form totals are
                ' refreshed.
                DataGridCompra.Item(16, DataGridCompra.CurrentRow.Index).Value = 1
                CalcularTotales()

            End If

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_CellEndEdit")

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_CellEndEdit")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the factor named by dato to 1 through the ByRef arguments. Any other name changes
    ''' nothing. When valor is True, the cell is also overwritten with 1 so the grid matches the
    ''' value used in the calculation.
    ''' </summary>
    Private Sub asignacionAUno(dato As String, ByRef CANTIDAD As Decimal, ByRef PIEZAS As Decimal, ByRef RANGO As Decimal, ByRef row As DataGridViewRow, Optional valor As Boolean = False)
        Select Case dato
            Case "CANTIDAD"
                CANTIDAD = 1
            Case "PIEZAS"
                PIEZAS = 1
            Case "RANGO"
                RANGO = 1
        End Select

        If valor = True Then
            row.Cells(dato).Value = 1
        End If

    End Sub


    Private Sub txtCantidad_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.Leave

        ' Emptying the quantity box also clears its unit selection. The recalculations run either
        ' way.
        If Trim(txtCantidad.Text).Length = 0 Then
            comboUnidad.SelectedIndex = -1
        End If
        CalcularTotalUnidad()
        CalcularImporteUnitario()
    End Sub

    Private Sub DataGridCompra_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridCompra.EditingControlShowing
        ' The cast assumes these columns use text box editors.
        Select Case DataGridCompra.CurrentCell.ColumnIndex
            Case 13, 2, 5, 8
                Dim txt As TextBox = CType(e.Control, TextBox)
                ' The grid reuses one editing TextBox across cells. Removing the handler before
                ' adding it keeps a single subscription, so one key press is not filtered several
                ' times.
                RemoveHandler txt.KeyPress, AddressOf validar_Keypress
                AddHandler txt.KeyPress, AddressOf validar_Keypress
        End Select
    End Sub

    Private Sub validar_Keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' The handler stays attached when the same editor later serves other columns, so it checks
        ' the current column itself and lets keys through unfiltered outside this list.
        Dim columna As Integer = DataGridCompra.CurrentCell.ColumnIndex
        Select Case columna
            Case 13, 2, 5, 8, 12
                Dim key As Char = e.KeyChar
                Dim tb As TextBox = sender
                ' Digits, backspace and a single decimal point are accepted. A second point is
                ' rejected because the text already contains one. Char.IsNumber also accepts
                ' non-ASCII numeric characters.
                If Char.IsNumber(key) Or key = ChrW(Keys.Back) Or (key = "." And Not tb.Text.Contains(".")) Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
        End Select
    End Sub
    Private Sub CrearDataTableUnidad()
        Try

            ' Columns are added only when ID_UNIDAD is missing, so repeated calls do not try to
            ' add duplicate column names. UnidadTable must already be instantiated.
            If UnidadTable.Columns.Contains("ID_UNIDAD") Then
            Else
                ' create a datatable
                With UnidadTable

                    .Columns.Add("ID_UNIDAD", Type.GetType("System.String"))
                    .Columns.Add("UNIDAD", Type.GetType("System.String"))
                End With

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearDataTableUnidad()")
        End Try
    End Sub

End Class
