' Holds the form's logic for editing an already saved supplier purchase, plus the handlers that
' open and cancel the amount-capture panel. ModificarCompra first works out the last weekly cutoff
' date in MySQL and blocks edits to older purchases. After the user confirms, it writes the
' header, then each grid row as a detail line, and for invoiced purchases the linked account
' payable. It then updates the internal sale and records an event. One shared Compra object
' carries the values for every step, so a field keeps its last value until it is assigned again.
Imports MySql.Data.MySqlClient
Partial Public Class FormCompraProveedores
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The header update always runs before the row loop, and the account payable update only runs
    ''' after every row has been saved.
    ''' </summary>
    Private Sub ModificarCompra()
        Dim dt As New DataTable
        Dim ELIMINADO As Integer
        Dim vFechaDiaCorte, vFecharesta As String
        Dim FechaBD As String
        vFecharesta = ""
        vFechaDiaCorte = ""
        FechaBD = ""
        Dim diacorte As String = ""
        Dim Fecha As String = ""


        Try

            FechaBD = cnx.DevolverCAMPO(Me.Name, "select DIACORTE from configuraciones;")
            Fecha = txtFecha.Text
            vFecharesta = cnx.DevolverCAMPO(Me.Name, "SELECT DATE(NOW());")

            ' Maps the configured weekday 0–6 to 7 minus that value. This gives the extra days
            ' needed to step back one more week when this week's cutoff has not passed yet.
            Select Case FechaBD

                Case "0"
                    diacorte = 7

                Case "1"
                    diacorte = 6

                Case "2"
                    diacorte = 5
                Case "3"
                    diacorte = 4
                Case "4"
                    diacorte = 3
                Case "5"
                    diacorte = 2
                Case "6"
                    diacorte = 1

            End Select

            ' MySQL DAYOFWEEK runs 1 (Sunday) to 7 (Saturday), so the result is the latest cutoff
            ' day strictly before today. With DIACORTE 3 on a Thursday (dow 5), it gives today
            ' minus 2, the Tuesday. On a Tuesday (dow 3), that candidate is today, so the second
            ' branch gives today minus (3+4) = 7 days, the previous Tuesday.
            vFechaDiaCorte = cnx.DevolverCAMPO(Me.Name, "select  if (DATEDIFF(date(date_sub(curdate(), interval dayofweek(curdate()) -" & FechaBD & " day)),date(curdate()) ) >= 0  ,date_sub(curdate(), interval dayofweek(curdate()) +" & diacorte & " day)  ,date_sub(curdate(), interval dayofweek(curdate()) -" & FechaBD & " day)  ); ")

            ' User type 5 passes this check whatever the date, so it can edit purchases from
            ' closed periods.
            If cnx.TipoUsuario = 5 Then

                If Fecha <= vFechaDiaCorte Then

                End If

            Else

                ' Purchases dated today are always allowed. Otherwise, any date on or before the
                ' cutoff is rejected. The dates are compared as strings, so the order is only
                ' chronological when txtFecha uses the same year-month-day text as MySQL's DATE
                ' result.
                If Fecha = vFecharesta Then

                ElseIf Fecha <= vFechaDiaCorte Then

                    funciones.Mensaje("No se puede modificar una compra que está en periodos pasados", 1)
                    Exit Sub
                End If

            End If

            If dt.Columns.Contains("iID_COMPRADETALLE") Then
                dt.Rows.Clear()
            Else
                With dt
                    .Columns.Add("iID_COMPRADETALLE", Type.GetType("System.String"))
                    .Columns.Add("iID_ARTICULO", Type.GetType("System.String"))
                End With

            End If

            ' Nothing is written to the database unless the user answers Yes.
            If ShowMsg("¿Esta seguro que desea actualizar la compra?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                With Compra
                    ' CDec and CInt throw on blank or non-numeric text. That exception is caught
                    ' below and logged before the header update runs.
                    .dTotal = CDec(txtTotalCompra.Text)
                    .sFOLIO = txtID.Text
                    .dSUBTOTAL = CDec(txtSubtotalCompra.Text)
                    .dDESCUENTO = CDec(txtDescuentoCompra.Text)
                    .dIVA = CDec(txtIVACompra.Text)
                    .sOBSERVACIONES = txtObservaciones.Text
                    .iID_TIPOPAGOCOMPRA = CInt(ComboTipoPago.SelectedValue)
                    .iID_SUCURSAL = CInt(ComboArea.SelectedValue)
                    .iID_COMPRA = CInt(lblIDCompra.Text)
                    .ActualizarCompra(Trim(IDSucesosMotivo))
                    cnx.Desconectar()

                    ' The invoiced flag is set only after ActualizarCompra. It is used further
                    ' down to decide whether the account payable is updated.
                    If CheckFactura.Checked = True Then
                        .iFACTURADO = 1
                    Else
                        .iFACTURADO = 0
                    End If

                    ' The same Compra object is refilled for each grid row, and
                    ' ActualizaDetalleCompra is called once per row with that row's Eliminado
                    ' value.
                    For Each dg As DataGridViewRow In DataGridCompra.Rows
                        .iID_COMPRA = .iID_COMPRA
                        .iID_ARTICULO = dg.Cells("ID_ARTICULO").Value
                        ' Finds the active (status 1) detail line for this purchase, branch and
                        ' article, and uses Nothing when there is none. IIf evaluates both
                        ' arguments, so the query runs twice per row.
                        .iID_COMPRADETALLE = IIf(cnx.DevolverCAMPO(Me.Name, " select id_compradetalle from compradetalle where id_compra = " & CInt(.iID_COMPRA) & " and id_sucursal = " & CInt(ComboArea.SelectedValue) & " " &
                                                                      " and id_articulo = " & CInt(.iID_ARTICULO) & " and status = 1;") = "", Nothing, cnx.DevolverCAMPO(Me.Name, " select id_compradetalle from compradetalle where id_compra = " & CInt(.iID_COMPRA) & " and id_sucursal = " & CInt(ComboArea.SelectedValue) & " " &
                                                                      " and id_articulo = " & CInt(.iID_ARTICULO) & " and status = 1;"))
                        .dCANTIDADTOTAL = dg.Cells("TOTAL").Value
                        .dPRECIOUNITARIO = dg.Cells("PRECIOUNITARIO").Value
                        .dIMPORTE = dg.Cells("IMPORTE").Value
                        .iID_IVA = dg.Cells("ID_IVA").Value
                        ' The IVA cell is a percentage. For example, IMPORTE 200 with IVA 16 gives
                        ' 200 × 0.16 = 32.
                        .dIVAARTICULO = CDec(dg.Cells("IMPORTE").Value) * (CInt(dg.Cells("IVA").Value) / 100)
                        .dDESCUENTOARTICULO = dg.Cells("DESCUENTO").Value
                        .iID_TIPODESCUENTO = dg.Cells("TIPODESCUENTO").Value

                        ELIMINADO = dg.Cells("Eliminado").Value
                        ' dCANTIDADART is not reset per row, so a blank or null CANTIDAD keeps the
                        ' value from the previous row.
                        If dg.Cells("CANTIDAD").Value IsNot DBNull.Value Then
                            If Trim(dg.Cells("CANTIDAD").Value) <> "" Then
                                .dCANTIDADART = dg.Cells("CANTIDAD").Value
                            End If

                        End If

                        ' The unit, pieces and range fields start at zero on every row, so blank
                        ' cells are saved as 0.
                        .iID_UNIDAD = 0
                        .iID_UNIDADPIEZAS = 0
                        .dPIEZAS = 0.00
                        .dRANGO = 0.00

                        If dg.Cells("ID_UNIDAD").Value IsNot DBNull.Value Then
                            If Trim(dg.Cells("ID_UNIDAD").Value) <> "" Then
                                .iID_UNIDAD = dg.Cells("ID_UNIDAD").Value
                            End If
                        End If

                        If dg.Cells("ID_UNIDADPIEZAS").Value IsNot DBNull.Value Then
                            If Trim(dg.Cells("ID_UNIDADPIEZAS").Value) <> "" Then
                                .iID_UNIDADPIEZAS = dg.Cells("ID_UNIDADPIEZAS").Value
                            End If
                        End If

                        If dg.Cells("PIEZAS").Value IsNot DBNull.Value Then
                            If Trim(dg.Cells("PIEZAS").Value) <> "" Then
                                .dPIEZAS = dg.Cells("PIEZAS").Value
                            End If
                        End If

                        If dg.Cells("RANGO").Value IsNot DBNull.Value Then
                            If Trim(dg.Cells("RANGO").Value) <> "" Then
                                .dRANGO = dg.Cells("RANGO").Value
                            End If
                        End If

                        .iID_SUCURSAL = CInt(ComboArea.SelectedValue)
                        .ActualizaDetalleCompra(ELIMINADO)




                    Next

                    If .iFACTURADO = 1 Then
                        ' When the query returns text, the purchase type is set to the type
                        ' flagged for suppliers. An empty result leaves iTIPOCOMPRA unchanged.
                        Dim idTipoCompra As String = cnx.DevolverCAMPO(Me.Name, "select id_tipocompra from tipocompra where proveedor = 1; ")
                        If idTipoCompra.Length > 0 Then
                            .iTIPOCOMPRA = CInt(idTipoCompra)
                        End If
                        .dTotal = CDec(txtTotalCompra.Text)
                        .dSUBTOTAL = CDec(txtSubtotalCompra.Text)
                        .dDESCUENTO = CDec(txtDescuentoCompra.Text)
                        .dIVA = CDec(txtIVACompra.Text)
                        ' The payable is matched on both purchase id and branch. It is updated
                        ' with the subtotal and total only when a non-zero id comes back.
                        .iID_CUENTAPORPAGAR = CInt(cnx.DevolverCAMPO(Me.Name, "select id_cuentaporpagar from compra c inner join cuentaporpagar cxp on (cxp.id_compra=c.id_compra and cxp.id_comprasucursal=c.id_sucursal) where c.id_compra='" & CInt(.iID_COMPRA) & "' and c.id_sucursal='" & CInt(ComboArea.SelectedValue) & "';"))
                        If .iID_CUENTAPORPAGAR <> 0 Then
                            .ActualizaCuentaPorPagar(.iID_CUENTAPORPAGAR, .dSUBTOTAL, .dTotal)
                        End If
                    End If

                End With

                ActualizarVentaInterna()
                cnx.Desconectar()

                ' The event is logged with the acceptance criterion of the SucesosID event type
                ' and the purchase folio.
                Dim criterio As Integer = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion From tipo_suceso where id_tiposuceso = " & SucesosID)
                cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "Modificar Compra", criterio, IDSucesosMotivo, "Modificación de compra con Folio: " & lblIDCompra.Text, ModuloVariablesGlobales.IDUsuario, IDUsuarioSucursal)

                ShowMsg("Se ha modificado exitosamente.", ShowMsgImage.Info)
                Limpiar()
            End If

        Catch ex As MySqlException

            ' Both handlers only log the message under the "Cancelar" label. The user sees no
            ' dialog and the form is not cleared.
            cnx.Log(ex.Message, Me.Name, "Cancelar")
        Catch ex As Exception

            cnx.Log(ex.Message, Me.Name, "Cancelar")
        End Try

    End Sub

    ''' <summary>
    ''' Holds one internal-sale line. Its fields mirror the detail values that ModificarCompra
    ''' copies from each grid row, plus the internal sale and sale detail ids.
    ''' </summary>
    Private Structure VentaInterna

        Dim IDVENTAINTERNA As Integer
        Dim ID_ARTICULO As Integer
        Dim ID_VENTADETALLE As Integer
        Dim CANTIDADTOTAL As Double
        Dim PRECIOUNITARIO As Double
        Dim IMPORTE As Double
        Dim ID_IVA As Integer
        Dim IVAARTICULO As Double
        Dim DESCUENTOARTICULO As Double
        Dim ID_TIPODESCUENTO As Integer
        Dim ELIMINADO As Integer
        Dim CANTIDADART As Double
        Dim ID_UNIDAD As Integer
        Dim ID_UNIDADPIEZAS As Integer
        Dim PIEZAS As Double
        Dim RANGO As Double
        Dim ID_SUCURSAL As Integer
    End Structure


    Private Sub TSNuevaCompra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSNuevaCompra.Click

        desbloquearControles(False)
        TSNuevaCompra.Visible = False
        TSContrarecibos.Visible = False

        ' Centres the panel, lifted by 40 pixels of height. For example, an 800×600 form with a
        ' 300×200 panel gives (250, 180).
        pnlValidarImporte.Location = New Point((Width - pnlValidarImporte.Width) / 2, (Height - pnlValidarImporte.Height - 40) / 2)
        txtCapturarImporte.Text = ""
        pnlValidarImporte.Visible = True
        txtCapturarImporte.Focus()

    End Sub

    Private Sub btnCancelarImporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelarImporte.Click

        ' Undoes the toggles made when a new purchase was started, and leaves TSInsertar enabled
        ' but hidden. TSContrarecibos, hidden when the panel opened, stays hidden here.
        pnlValidarImporte.Visible = False
        desbloquearControles(True)
        TSInsertar.Enabled = True
        TSInsertar.Visible = False
        TSNuevaCompra.Visible = True

    End Sub


End Class
