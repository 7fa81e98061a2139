' Records a supplier purchase in several steps. First the supplier invoice amount is captured, and
' then the item grid total must match it within one unit. Next the user confirms in two dialogs,
' and the purchase header, its detail rows, the supplier folio and, for invoiced purchases, a
' payable account are written through the shared Compra object. Grid rows marked for another area
' are also sold through the shared venta object, with one internal sale per destination area.
' Toolbar buttons and the enabled state of the form's groups are switched at each step, so the
' form moves from invoice capture to editing and then to saving.
Imports MySql.Data.MySqlClient

Partial Public Class FormCompraProveedores

    ''' <summary>
    ''' Turns the item entry boxes on or off together and always resets the discount box to 0, so a
    ''' new entry starts without a leftover discount; any error is only logged.
    ''' </summary>
    Private Sub Desbloquear(ByVal habilitar As Boolean)
        Try
            txtCantidad.Enabled = habilitar
            txtPiezas.Enabled = habilitar
            txtRango.Enabled = habilitar
            txtImporte.Enabled = habilitar
            txtDescuento.Enabled = habilitar
            txtDescuento.Text = 0
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Desbloquear")
        End Try
    End Sub

    ''''''''capturar importe
    Private Sub txtCapturarImporte_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCapturarImporte.KeyDown
        ' Enter in the invoice amount box acts as a click on Aceptar, so the user can confirm
        ' without the mouse.
        If e.KeyCode = Keys.Enter Then
            btnAceptar.PerformClick()
        End If
    End Sub
    Private Sub txtCapturarImporte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCapturarImporte.KeyPress
        ' Each keystroke goes to two funciones helpers before it reaches the box, and the second
        ' also receives the box's current text.
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(sender.text, e)
    End Sub
    ''' <summary>
    ''' The amount typed here is later compared with the grid total in validarFactura, so an empty
    ''' box is refused before the form moves on.
    ''' </summary>
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        If txtCapturarImporte.Text = "" Then
            ShowMessage.ShowMsg("ESCRIBA EL IMPORTE DE LA FACTURA", ShowMsgImage.Info)
            txtCapturarImporte.Focus()
        Else
            ' Hides the amount panel, swaps the new-purchase button for the insert button and
            ' opens the editing controls; searching for an existing purchase is blocked while the
            ' new one is being entered.
            pnlValidarImporte.Visible = False
            TSNuevaCompra.Visible = False
            TSInsertar.Visible = True
            desbloquearControles(True)
            btnBuscarCompra.Enabled = False
            txtProveedor.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A value of True enables the groups, so despite the parameter name True means editable; the
    ''' total box is shown or hidden rather than enabled.
    ''' </summary>
    Public Sub desbloquearControles(bloquear As Boolean)
        GroupCompra.Enabled = bloquear
        GroupArticulo.Enabled = bloquear
        GroupTotales.Enabled = bloquear
        CheckFechaAlta.Enabled = bloquear
        DataGridCompra.Enabled = bloquear
        txtObservaciones.Enabled = bloquear
        txtTotalCompra.Visible = bloquear
        txtSubtotalCompra.Enabled = bloquear
        txtDescuentoCompra.Enabled = bloquear
        txtIVACompra.Enabled = bloquear
    End Sub

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        ' When the inventory check returns False, nothing else runs and the insert button keeps
        ' its current state.
        If inventario.fnInventarioCapturado(Name, IDSucursal, NombreSucursal) = False Then
            Exit Sub
        End If

        ' The insert button is disabled while validation and saving run, and the validation and
        ' save steps re-enable it on their return paths.
        Me.TSInsertar.Enabled = False

        If txtProveedor.Text = "" Then
            ShowMessage.ShowMsg("PORFAVOR, SELECCIONE UN PROVEEDOR", ShowMsgImage.Info)
            Me.TSInsertar.Enabled = True
            Exit Sub
        End If

        ' The area-sale selector is cleared and locked after validarFactura returns, whether or
        ' not the purchase was saved.
        validarFactura()
        CheckAreaVenta.Checked = False
        cmbAreaVenta.SelectedValue = 0
        cmbAreaVenta.Enabled = False
    End Sub

    Private Sub validarFactura()
        ' An empty grid stops validation before any amounts are read.
        If Me.DataGridCompra.RowCount = 0 Then
            ShowMessage.ShowMsg("Favor de agregar al menos un articulo a la compra.", ShowMsgImage.Alert)
            TSInsertar.Enabled = True
            Exit Sub
        End If

        ' A folio is required only when the purchase is marked as invoiced; whitespace alone
        ' counts as empty.
        If CheckFactura.Checked And Trim(txtFolioFacturaProveedor.Text).Length = 0 Then
            ShowMessage.ShowMsg("Favor de escribir el folio de la factura. " & vbCrLf & "Si aun no lo tiene quite la seleccion" & vbCrLf & "a la opción ""Factura"".", ShowMsgImage.Alert)
            txtFolioFacturaProveedor.Focus()
            TSInsertar.Enabled = True
            TSInsertar.Visible = True

            Exit Sub
        End If

        Try

            Dim fTotalRecibo, fTotalCapturado As Single
            ' Both text boxes are converted to Single here; non-numeric text raises an exception
            ' that is logged, and nothing is saved.
            fTotalRecibo = txtTotalCompra.Text
            fTotalCapturado = txtCapturarImporte.Text

            ' Accepts a difference of up to one unit either way: with a grid total of 100, a
            ' captured 99.5 or 101 saves, while 101.5 shows the mismatch message.
            If fTotalCapturado >= fTotalRecibo - 1 And fTotalCapturado <= fTotalRecibo + 1 Then
                Guardar()
            Else

                ShowMessage.ShowMsg("EL IMPORTE DE COMPRA NO CONCUERDA CON EL IMPORTE DE LA FACTURA DEL PROVEEDOR, VERIFIQUE POR FAVOR", ShowMsgImage.Info)
                desbloquearControles(True)
                TSInsertar.Enabled = True
                ' On a mismatch the insert button is hidden and the new-purchase button is shown
                ' again, so the user can restart the invoice capture.
                TSInsertar.Visible = False
                TSNuevaCompra.Visible = True
            End If


        Catch ex As Exception
            ' Log entries from this method are tagged btnAceptar_Click, which is the name to
            ' search for in the log.
            cnx.Log(ex.Message, Me.Name, "btnAceptar_Click")
        End Try

    End Sub

    Private Sub Guardar()
        Dim DESCRIPCION As String = ""

        ' The string starts as "1" and is replaced by the configured status once the user has
        ' confirmed.
        Dim Estatus As String = 1   'POR DEFAULT ES PAGADO 
        Dim detallesFactura As String = ""
        Dim mensaje As String = ""
        Dim formVentanaValidar As formMsgValidar

        Try
            For Each row As DataGridViewRow In DataGridCompra.Rows
                ' Builds one text line per grid row with the article, total quantity, unit and the
                ' amount formatted to two decimals; the line is used in both confirmation
                ' messages.
                detallesFactura = detallesFactura & row.Cells("ARTICULO").Value & " " & row.Cells("TOTAL").Value & " " & row.Cells("UNIDADE").Value & " " & "IMPORTE: " & Format(CDec(row.Cells("IMPORTE").Value), "####0.00") & vbCrLf
            Next

            If Me.DataGridCompra.RowCount > 0 Then

                mensaje = "Proveedor: " & txtProveedor.Text & "                    " & vbCrLf & "Con NO. de Factura: " & txtFolioFacturaProveedor.Text & vbCrLf & "Para el area: " & Me.ComboArea.Text & "                      " & vbCrLf & "Tipo de pago: " & Me.ComboTipoPago.Text & vbCrLf & vbCrLf & "Articulos a comprar:" & vbCrLf & vbCrLf & detallesFactura & vbCrLf & "Sub-total: " & Format(CDec(txtSubtotalCompra.Text), "####0.00") & " Descuento: " & Format(CDec(txtDescuentoCompra.Text), "####0.00") & " IVA: " & Format(CDec(txtIVACompra.Text), "####0.00") & " Total: " & Format(CDec(txtTotalCompra.Text), "####0.00")
                ' The first dialog shows the summary, and its bValor result decides whether saving
                ' goes on.
                formVentanaValidar = New formMsgValidar(mensaje, 5000, "VERIFIQUE QUE LOS DATOS SEAN CORRECTOS:")
                formVentanaValidar.ShowDialog()

                If formVentanaValidar.bValor = False Then
                    desbloquearControles(True)
                    TSInsertar.Enabled = True
                    Exit Sub
                End If

                ' The second confirmation repeats the same summary as a Yes/No question, so the
                ' user must approve it twice.
                mensaje = "¿Deseas dar de alta la siguiente Compra?" & vbCrLf & vbCrLf & "Proveedor: " & txtProveedor.Text & "                    " & vbCrLf & "Con NO. de Factura: " & txtFolioFacturaProveedor.Text & vbCrLf & "Para el area: " & Me.ComboArea.Text & "                      " & vbCrLf & "Tipo de pago: " & Me.ComboTipoPago.Text & vbCrLf & vbCrLf & "Articulos a comprar:" & vbCrLf & vbCrLf & detallesFactura & vbCrLf & "Sub-total: " & Format(CDec(txtSubtotalCompra.Text), "####0.00") & " Descuento: " & Format(CDec(txtDescuentoCompra.Text), "####0.00") & " IVA: " & Format(CDec(txtIVACompra.Text), "####0.00") & " Total: " & Format(CDec(txtTotalCompra.Text), "####0.00")

                If ShowMessage.ShowMsg(mensaje, "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                    desbloquearControles(True)
                    TSInsertar.Enabled = True
                    Exit Sub

                End If


                With Compra
                    ' Takes the purchase status from the configuraciones table; an empty result
                    ' falls back to 1.
                    Estatus = cnx.DevolverCAMPO(Me.Name, "select ESTATUSCOMPRA from configuraciones;")

                    If Estatus.Length = 0 Then
                        Estatus = 1
                    End If

                    .iID_PROVEEDOR = lblIDProveedor.Text
                    .sFACTURA = txtFolioFacturaProveedor.Text

                    If CheckFactura.Checked = True And txtFolioFacturaProveedor.Text.Length > 0 Then
                        ' The duplicate-folio check runs only for invoiced purchases with a folio,
                        ' and a match stops before anything is written.
                        If .ComprobarFolioFactura Then
                            ShowMessage.ShowMsg("El folio de factura que desea guardar ya existe, Favor de verificarlo.", ShowMsgImage.Info)
                            TSInsertar.Enabled = True
                            Exit Sub
                        End If
                    End If

                    .dTotal = txtTotalCompra.Text
                    .sFOLIO = txtID.Text
                    .dSUBTOTAL = txtSubtotalCompra.Text
                    .dDESCUENTO = txtDescuentoCompra.Text
                    .dIVA = txtIVACompra.Text
                    .sOBSERVACIONES = txtObservaciones.Text
                    .iID_TIPOPAGOCOMPRA = Me.ComboTipoPago.SelectedValue
                    .iID_SUCURSAL = ComboArea.SelectedValue

                    If CheckFactura.Checked = True Then
                        .iFACTURADO = 1
                    Else
                        .iFACTURADO = 0
                    End If

                    If CheckFechaAlta.Checked = True Then '<<<<<<<<<<<<FECHA ALTA MANUAL >>>>>>>>
                        ' DESCRIPCION carries the manual registration date in MySQL format, or an
                        ' empty string when the automatic date is used; the same value is passed
                        ' to every write that follows.
                        DESCRIPCION = funciones.ConvertirFechaaMysql(DateTimeAlta.Text)
                    Else
                        DESCRIPCION = ""
                    End If


                    ' AltaCompra returns the new purchase id, and only a value above zero lets the
                    ' detail rows and later steps run.
                    .iID_COMPRA = .AltaCompra(DESCRIPCION, Estatus)

                    If .iID_COMPRA > 0 Then

                        For Each row As DataGridViewRow In Me.DataGridCompra.Rows
                            ' Only the first row marked for an area starts the internal sale;
                            ' GuardarVentaInterna then goes through every marked row itself, so
                            ' the loop exits after one call.
                            If row.Cells("id_sucursalventa").Value > 0 Then
                                ' A True result from pararOperaciones means the selected area is
                                ' closed by its physical inventory, and Guardar returns at this
                                ' point.
                                If inventario.pararOperaciones(Name, ComboArea.SelectedValue, "YA NO PUEDES REALIZAR VENTAS, YA HAS CAPTURADO TU INVENTARIO FISICO") Then
                                    Exit Sub
                                End If

                                If Not inventario.checarHoraOperacion(Name, ComboArea.SelectedValue, "YA HA TERMINADO LA HORA " & vbCrLf & "DE OPERACIÓN DEL ÁREA: " & ComboArea.SelectedValue) Then
                                    Exit Sub
                                End If

                                '''''''''''''inventario fisico
                                If Not inventario.pararOperaciones(Name, cmbAreaVenta.SelectedValue, cmbAreaVenta.Text & " YA NO PUEDE RECIBIR VENTAS, " & vbCrLf & "YA HA REGISTRADO SU INVENTARIO FISICO.") Then
                                    GuardarVentaInterna(Estatus, .iID_COMPRA, .iID_SUCURSAL)
                                End If
                                Exit For
                            End If
                        Next

                        For Each row As DataGridViewRow In Me.DataGridCompra.Rows

                            ' The Compra object is reused for every row, so each detail field is
                            ' reassigned on each pass before AltaDetalleCompra.
                            .iID_ARTICULO = row.Cells("ID_ARTICULO").Value
                            .iID_COMPRA = .iID_COMPRA
                            .dCANTIDADTOTAL = row.Cells("TOTAL").Value
                            .dPRECIOUNITARIO = row.Cells("PRECIOUNITARIO").Value
                            .dIMPORTE = row.Cells("IMPORTE").Value
                            .iID_IVA = row.Cells("ID_IVA").Value
                            .dPORCENTAJEIVAARTICULO = CInt(row.Cells("IVA").Value)
                            ' Per-row tax is amount times percent over 100: an amount of 200 at 16
                            ' percent gives 32; CInt rounds the percent first.
                            .dIVAARTICULO = CDec(row.Cells("IMPORTE").Value) * (CInt(row.Cells("IVA").Value) / 100)
                            .dDESCUENTOARTICULO = row.Cells("DESCUENTO").Value
                            .iID_TIPODESCUENTO = row.Cells("TIPODESCUENTO").Value

                            If row.Cells("CANTIDAD").Value IsNot DBNull.Value Then
                                If Trim(row.Cells("CANTIDAD").Value) IsNot "" Then
                                    .dCANTIDADART = row.Cells("CANTIDAD").Value
                                End If
                            End If

                            ' Unit, piece-unit, pieces and range are reset to 0 before each row,
                            ' so a row with an empty or DBNull cell does not keep the previous
                            ' row's value.
                            .iID_UNIDAD = 0
                            .iID_UNIDADPIEZAS = 0
                            .dPIEZAS = 0
                            .dRANGO = 0

                            If row.Cells("ID_UNIDAD").Value IsNot DBNull.Value Then
                                If Trim(row.Cells("ID_UNIDAD").Value) IsNot "" Then
                                    .iID_UNIDAD = row.Cells("ID_UNIDAD").Value
                                End If
                            End If

                            If row.Cells("ID_UNIDADPIEZAS").Value IsNot DBNull.Value Then
                                If Trim(row.Cells("ID_UNIDADPIEZAS").Value) IsNot "" Then
                                    .iID_UNIDADPIEZAS = row.Cells("ID_UNIDADPIEZAS").Value
                                End If
                            End If

                            If row.Cells("PIEZAS").Value IsNot DBNull.Value Then
                                If Trim(row.Cells("PIEZAS").Value) IsNot "" Then
                                    .dPIEZAS = row.Cells("PIEZAS").Value
                                End If
                            End If

                            If row.Cells("RANGO").Value IsNot DBNull.Value Then
                                If Trim(row.Cells("RANGO").Value) IsNot "" Then
                                    .dRANGO = row.Cells("RANGO").Value
                                End If
                            End If

                            ' The cost-authorising user id is copied from the row as it is, and
                            ' the branch is set again from ComboArea for each detail.
                            .iID_AUTORIZACIONCOSTO = row.Cells("ID_USUARIOAUTORIZACOSTO").Value
                            .iID_SUCURSAL = ComboArea.SelectedValue

                            .AltaDetalleCompra(DESCRIPCION, Estatus)

                        Next

                        ' The supplier folio is updated once, after all detail rows are written.
                        .ActualizarFolioProveedor()

                        If .iFACTURADO = 1 Then
                            ' For invoiced purchases the type comes from tipocompra where
                            ' proveedor = 1, and the previous type is kept if no row is found.
                            Dim vControl As String = cnx.DevolverCAMPO(Me.Name, "select id_tipocompra from tipocompra where proveedor = 1; ")
                            If vControl.Length > 0 Then
                                .iTIPOCOMPRA = vControl
                            End If

                            ' Totals are reassigned from the text boxes before the payable account
                            ' is created, so the account uses the form's header totals.
                            .dTotal = txtTotalCompra.Text
                            .dSUBTOTAL = txtSubtotalCompra.Text
                            .dDESCUENTO = txtDescuentoCompra.Text
                            .dIVA = txtIVACompra.Text

                            ' AltaCuentaPorPagar returns the new account id; zero means failure,
                            ' and the user is told but the purchase itself stays saved.
                            Dim CuentaPorPagar As Integer = .AltaCuentaPorPagar(True, DESCRIPCION, Estatus)

                            If CuentaPorPagar = 0 Then
                                ShowMessage.ShowMsg("No se guardo correctamente la cuenta por pagar.", ShowMsgImage.Alert)
                            Else
                                ' When DevolverPagoEfectivo is True, the new account is paid right
                                ' away.
                                If .DevolverPagoEfectivo() = True Then '   ESTA EN TRUE EN PAGO EN EFECTIVO O TARJETA
                                    .iID_CUENTAPORPAGAR = CuentaPorPagar
                                    .PagaCuentaPorPagar("")
                                End If

                            End If

                        End If
                        ShowMessage.ShowMsg("Compra Exitosa", ShowMsgImage.Info)

                        ' The ticket is printed after the success message, and a print failure
                        ' only shows a warning.
                        If Not ImprimirTicket(.iID_COMPRA, .iID_SUCURSAL) Then
                            ShowMessage.ShowMsg("Hubo un problema al imprimir, lo sentimos.", ShowMsgImage.Critical)
                        End If

                        ' Loads the next folio and re-opens the area selector for the next
                        ' purchase.
                        CargarFolio()
                        ComboArea.Enabled = True

                    Else
                        ShowMessage.ShowMsg("Hubo un problema al intentar guardar los detalles de la compra", ShowMsgImage.Critical)
                        ' The failed value returned by AltaCompra is written to the log for
                        ' diagnosis.
                        cnx.Log("valor devuelto altacompra() " & .iID_COMPRA, Me.Name, "GuardarCompraProveedor")

                    End If
                End With


            Else
                ShowMessage.ShowMsg("Favor de agregar al menos un articulo a la compra.", ShowMsgImage.Alert)
            End If

            ' Reached after a save or a failed AltaCompra; it leaves the form editable with the
            ' insert button enabled.
            desbloquearControles(True)
            TSInsertar.Enabled = True

        Catch ex As MySqlException
            ' Database and other exceptions are both only logged, under the same tag.
            cnx.Log(ex.Message, Me.Name, "Guardar()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Guardar()")
        End Try

    End Sub


    ''' <summary>
    ''' Creates one internal sale for each distinct destination area found in the grid's
    ''' id_sucursalventa column, linking each sale to the purchase id and branch passed in. For
    ''' example, rows marked 3, 3 and 5 give two sales, the first with two detail rows.
    ''' </summary>
    Private Sub GuardarVentaInterna(Estatus As String, idCompra As Integer, idScursal As Integer)

        Dim totalVenta As Double = 0
        Dim preciounitario As Double = 0
        Dim folioLocal As String
        Dim IdVentaInterna As Integer
        Dim idDetalle As Integer

        Try

            If Me.DataGridCompra.RowCount > 0 Then

                ' The user can decline, and then no internal sale is written while the purchase
                ' save goes on.
                If ShowMessage.ShowMsg("¿Hay articulos marcados para venderse a un area,desea guardar la venta de ellos?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                    With venta


                        folioLocal = ""

                        ' Clears the shared venta object so that values from an earlier sale are
                        ' not reused.
                        .iID_SUCURSALVENTA = 0
                        .dPAGOTOTAL = 0
                        .sDETALLE = Nothing
                        .iID_SUCURSAL = 0
                        .iID_VENTAINTERNA = 0
                        .iID_ARTICULO = 0
                        .dCANTIDAD = 0
                        .dCANTIDADTOTAL = 0
                        .dPRECIOUNITARIO = 0
                        .dPRECIOTOTAL = 0
                        .sUnidad = Nothing
                        .sDETALLE = "venta realizada desde el formulario de compra de proveedor"
                        .iID_SUCURSAL = Me.ComboArea.SelectedValue
                        For i As Integer = 0 To Me.DataGridCompra.Rows.Count - 1


                            .iID_SUCURSALVENTA = Me.DataGridCompra.Rows(i).Cells("id_sucursalventa").Value

                            ' The row's area must be read again on each pass, because rows handled
                            ' earlier are set back to 0 below.
                            If .iID_SUCURSALVENTA <> 0 Then 'si es cero no fue marcado para tomarse en cuenta en la venta
                                ' A sale to the same area as the purchase is marked as supplied at
                                ' once.
                                If .iID_SUCURSALVENTA = .iID_SUCURSAL Then
                                    .iSurtido = 1
                                Else
                                    .iSurtido = 0
                                End If
                                ' The total for the sale comes from CalcularTotalesVenta for that
                                ' destination area.
                                .dPAGOTOTAL = CalcularTotalesVenta(.iID_SUCURSALVENTA)
                                IdVentaInterna = .InsertarVentaInterna(folioLocal, False, Estatus) 'id_venta interna



                                If IdVentaInterna > 0 Then
                                    folioDeVentaInterna = IdVentaInterna.ToString

                                    ' Links the new sale to its purchase after it has been
                                    ' inserted.
                                    cnx.manipuladorDatos(" UPDATE ventainterna SET id_compra = " & idCompra & " ,id_comprasucursal = " & idScursal & " WHERE id_ventainterna =" & IdVentaInterna & " ;  ", False)


                                    ' Detail rows are written only if the sale can be read back
                                    ' for this branch with today's registration date.
                                    If cnx.devolverRegistro(Me.Name, "select * from VENTAINTERNA where id_sucursal  =" & ComboArea.SelectedValue & " and ID_VENTAINTERNA = " & IdVentaInterna & " and date(fechaalta)=date(now()) ") Then

                                        For Each row As DataGridViewRow In Me.DataGridCompra.Rows
                                            If row.Cells("id_sucursalventa").Value = .iID_SUCURSALVENTA Then
                                                .iID_VENTAINTERNA = IdVentaInterna
                                                .iID_ARTICULO = row.Cells("ID_ARTICULO").Value
                                                .dCANTIDAD = row.Cells("TOTAL").Value
                                                .dCANTIDADTOTAL = row.Cells("TOTAL").Value
                                                .dPRECIOUNITARIO = row.Cells("PRECIOUNITARIO").Value
                                                .dPRECIOTOTAL = row.Cells("IMPORTE").Value
                                                .sUnidad = 0

                                                idDetalle = .InsertarVentaInternaDetalle(False, 0, 0, Estatus, "", "")

                                                ' Setting the cell to 0 marks the row as sold, so
                                                ' the outer loop skips it and cannot start a second
                                                ' sale for the same area.
                                                DataGridCompra.Rows(row.Index).Cells("id_sucursalventa").Value = 0

                                            End If
                                        Next
                                    Else
                                        ShowMessage.ShowMsg("Hubo un error al guardar la venta, " & vbCrLf & "favor de re-iniciar nuevamente el sistema SIA," & vbCrLf & "y contactar al departamento de sistemas.", ShowMsgImage.Critical)
                                    End If
                                Else

                                End If
                            End If

                        Next

                    End With

                End If
            Else
                ' Reached only when the grid is empty, which Guardar has already ruled out before
                ' calling.
                ShowMessage.ShowMsg("NO SE HAN AGREGADO PRODUCTOS A LA VENTA.")
                Me.txtNombreArticulo.Focus()
            End If

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "GuardarVentaInterna")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "GuardarVentaInterna")
        End Try


    End Sub

End Class
