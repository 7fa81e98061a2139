' Saves an internal sale from the form's grid and resets the form around it. GuardarVentaInterna
' writes the header and then one detail per grid row through the shared venta object, which
' carries values into each insert. Per row it also handles kitchen components, barcode status and
' temporary-sale stock. It then activates the header and its inventory movement and prints
' tickets. ID_VENTAINTERNA, cabeceroGuardado and detalleGuardado act as repeat-save guards:
' Limpiar and the Shown handler reset them, and GuardarVentaInterna refuses to insert while they
' show an earlier save.
Imports MySql.Data.MySqlClient
Imports WindowsApplication1.ModuloVariablesGlobales
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar

Partial Public Class FormVentasInternas
    Inherits System.Windows.Forms.Form

    Private Sub Limpiar()
        Try
            ' Zeroing the ID and both flags re-arms GuardarVentaInterna, which aborts whenever
            ' ID_VENTAINTERNA is nonzero or cabeceroGuardado is True.
            ID_VENTAINTERNA = 0
            cabeceroGuardado = False
            detalleGuardado = False
            bSucursal = False
            ' txtID's AccessibleName is 0 only while RecorrerControles runs and is set back to 1
            ' afterwards; btnNuevo_Click wraps Limpiar in the same 0/1 pattern.
            txtID.AccessibleName = 0
            Call funciones.RecorrerControles(Me, False)
            txtID.AccessibleName = 1
            ' The date comes from the database server's CURDATE, not the local clock.
            txtFecha.Text = cnx.DevolverCAMPO(Me.Name, "select CURDATE();")
            DataGridVentas.Rows.Clear()
            lblIDSucursal.Text = ""
            txtID.Text = ""
            ArticuloTable.Rows.Clear()
            InventarioTable.Rows.Clear()
            Call LimpiarDataTable()
            Call MostrarID()
            CheckSurtir.Checked = False
            ComboSucursal.Enabled = True
            comboArea.Enabled = True
            txtNombreArticulo.Focus()
            Call MostrarBotones(False)
            Call BloquearArticulo(False)
            ' Only when IDSucursal is 16 or 17 does CheckSurtir keep its enabled state; for every
            ' other value it is disabled and unchecked.
            If IDSucursal = 16 Or IDSucursal = 17 Then

            Else
                CheckSurtir.Enabled = False
                CheckSurtir.Checked = False
            End If
        Catch ex As MySqlException
            ' Failures are only logged, so the form may be left partly cleared without any
            ' message.
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        End Try
    End Sub

    ''' <summary>
    ''' Flow: validate the branch and the grid, confirm, insert the header, insert the details,
    ''' activate the header, print, then reload the combo and clear. Nothing is inserted if the user
    ''' declines either confirmation.
    ''' </summary>
    Private Sub GuardarVentaInterna()
        Dim idprueba As Integer = 0
        Dim diasurtir As Integer = 1
        Dim codigo As String = ""
        Dim acantidad As Double = 0, cantidad As Double = 0
        Dim idventainternadetalle As Integer
        Dim imananaTarde As Integer = 1
        Dim horario As String = ""
        Try
            ' codigo receives the label type of the scanned barcode and is compared with 2 later.
            ' EnteroSql turns a non-numeric value into NULL, and "= NULL" matches no row.
            If CodigoBarras <> "" Then codigo = cnx.DevolverCAMPO(Me.Name, "select id_tipoetiqueta from codigobarra where id_codigobarra = " & EnteroSql(CodigoBarras))
            TTemporalVenta.Rows.Clear()
            If ComboSucursal.SelectedIndex < 0 Then
                ShowMessage.ShowMsg("Favor de seleciona la sucursal o área a quien se realizará la venta", ShowMsgImage.Alert)
                Exit Sub
            End If
            If DataGridVentas.RowCount > 0 Then
                If ShowMessage.ShowMsg("¿Desea guardar la Venta?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    ' The second confirmation appears only when CheckSurtir is both checked and
                    ' enabled, which is the same test that later sets diasurtir to 2.
                    If CheckSurtir.Checked = True And CheckSurtir.Enabled = True Then
                        If ShowMessage.ShowMsg("La sucursal podrá cargar la venta hasta el día de mañana, " & vbNewLine & "¿Desea continuar? ", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        Else
                            Exit Sub
                        End If
                    End If
                    ' hora is the current time cut to "HH:mm" and compared with the configured
                    ' value. For example, with 14:00 configured, 09:30 gives 1 and 15:10 gives 2.
                    Dim hora As Date = Date.Now.TimeOfDay.ToString().Substring(0, 5)
                    horario = cnx.DevolverCAMPO(Me.Name, "Select valor from configuracionesauditoria where configuracion = 'HORARIO PARA VENTAS MANANA Y TARDE';")
                    If hora < horario Then
                        imananaTarde = 1
                    Else
                        imananaTarde = 2
                    End If
                    ' Every header field is zeroed before being refilled, so no value from an
                    ' earlier sale reaches InsertarVentaInterna.
                    With venta
                        Dim psurtirdespues As String = ""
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
                        .iID_SUCURSALVENTA = ComboSucursal.SelectedValue 'sucursal_venta
                        .dPAGOTOTAL = txtTotal.Text
                        .sDETALLE = txtDetalles.Text
                        .iID_SUCURSAL = comboArea.SelectedValue 'sucursal_interna
                        .imananaTarde = imananaTarde
                        ' iSurtido is 1 only when the selling branch and the receiving area are
                        ' the same ID.
                        If .iID_SUCURSALVENTA = .iID_SUCURSAL Then
                            .iSurtido = 1
                        Else
                            .iSurtido = 0
                        End If
                        If CheckSurtir.Checked = True And CheckSurtir.Enabled = True Then
                            diasurtir = 2
                        Else
                            diasurtir = 0
                        End If
                        ' Guard against a second header in the same session: the attempt is
                        ' logged, the form is reset and nothing is inserted.
                        If cabeceroGuardado = True Or ID_VENTAINTERNA <> 0 Then
                            cnx.Log("INTENTO GUARDAR VENTA INTERNA CABECERO REPETIDO: " & ID_VENTAINTERNA, Me.Name, "GuardarVentaInterna")
                            Call LlenaComboSucursal()
                            Call Limpiar()
                            Exit Sub
                        End If
                        ID_VENTAINTERNA = .InsertarVentaInterna(psurtirdespues, False, diasurtir)
                        ' The flag is set whatever ID comes back, so even a failed insert blocks
                        ' another attempt until Limpiar runs.
                        cabeceroGuardado = True
                        ' This check runs after the header insert, so when it aborts, that new
                        ' header is already written.
                        If detalleGuardado = True Then
                            cnx.Log("INTENTO GUARDAR VENTA INTERNA DETALLE REPETIDO", Me.Name, "GuardarVentaInterna")
                            Call LlenaComboSucursal()
                            Call Limpiar()
                            Exit Sub
                        End If
                        If ID_VENTAINTERNA > 0 Then
                            ' The rows are written only if the new header is found for this area
                            ' with today's fechaalta; otherwise the error message below is shown.
                            If cnx.devolverRegistro(Me.Name, "select * from VENTAINTERNA where id_sucursal  =" & comboArea.SelectedValue & " and ID_VENTAINTERNA = " & ID_VENTAINTERNA & " and date(fechaalta)=date(now()) ") Then
                                Dim id_Salida_Inventario As Integer
                                For Each row As DataGridViewRow In DataGridVentas.Rows
                                    .iID_VENTAINTERNA = ID_VENTAINTERNA
                                    .iID_ARTICULO = row.Cells("ID_ARTICULO").Value
                                    .dCANTIDAD = row.Cells("CANTIDAD").Value
                                    .dCANTIDADTOTAL = row.Cells("TOTAL").Value
                                    .dPRECIOUNITARIO = row.Cells("PRECIOUNITARIO").Value
                                    .dPRECIOTOTAL = row.Cells("PRECIOTOTAL").Value
                                    .dRango = row.Cells("RANGO").Value
                                    .sUnidad = row.Cells("UNIDAD").Value
                                    ' The returned detail ID is written back into the row's
                                    ' ID_VENTAINTERNADETALLE cell. The kitchen steps below also
                                    ' use it.
                                    idventainternadetalle = .InsertarVentaInternaDetalle(False, 0, 0, 1, row.Cells("id_codigosdebarras").Value, row.Cells("id_lote").Value)
                                    detalleGuardado = True
                                    row.Cells("ID_VENTAINTERNADETALLE").Value = idventainternadetalle
                                    Cocina = cnx.DevolverCAMPO(Me.Name, "select esCocina from sucursal where id_sucursal = " & .iID_SUCURSAL & " and status = 1")
                                    ' For area 19 with esCocina = 1, the article's components are
                                    ' loaded for the row's total quantity. They are then reduced
                                    ' using the iID_INVENTARIOMOVIMIENTO read from venta after the
                                    ' detail insert.
                                    If .iID_SUCURSAL = 19 And Cocina = 1 Then ' 19 Cocina integral.
                                        DTCompuesto = MostrarArticulosCompuestoTable(DTCompuesto, .dCANTIDADTOTAL, comboArea.SelectedValue, .iID_ARTICULO)
                                        id_Salida_Inventario = .iID_INVENTARIOMOVIMIENTO
                                        DisminuyeCompuestos(.dRango, id_Salida_Inventario, idventainternadetalle)
                                    End If
                                    If .iID_SUCURSAL = 19 And Cocina = 1 Then ' 19 Cocina integral.
                                        If DTCompuesto.Rows.Count > 0 Then
                                            ' Each qualifying row gets its own adjustment header
                                            ' call with ID_VENTAINTERNA, followed by a detail for
                                            ' that row.
                                            GuardarAjusteInventario(ID_VENTAINTERNA, 1)
                                            ' Adds one adjustment detail for the current row only,
                                            ' using the current row's quantities.
                                            For Each art As DataGridViewRow In DataGridVentas.Rows
                                                If art Is row Then
                                                    .iID_ARTICULO = row.Cells("ID_ARTICULO").Value
                                                    .dCANTIDAD = row.Cells("CANTIDAD").Value
                                                    .dCANTIDADTOTAL = row.Cells("TOTAL").Value
                                                    GuardarAjusteInventarioDetalle(idventainternadetalle, .iID_ARTICULO, .dCANTIDADTOTAL, 1)
                                                End If
                                            Next
                                        End If
                                    End If
                                    ' The row's barcode and lot are marked with status 2. For
                                    ' label type 2, the barcode's detail rows are marked too,
                                    ' after the connection is closed.
                                    If CodigoBarras <> Nothing And IDLote <> Nothing Then
                                        cnx.consulta("update codigobarra set status = 2 where id_codigobarra = " & EnteroSql(row.Cells("id_codigosdebarras").Value) & " and id_lote = " & EnteroSql(row.Cells("id_lote").Value))
                                        If codigo = 2 Then
                                            cnx.Desconectar()
                                            cnx.consulta("update codigobarra_detalle set status = 2 where id_codigobarra = " & EnteroSql(row.Cells("id_codigosdebarras").Value))
                                        End If
                                    End If

                                    ' TTemporalVenta is reloaded for this article, and the sold
                                    ' total is then deducted across its rows in order.
                                    CrearDataTableTemporalVenta(.iID_ARTICULO)
                                    cantidad = .dCANTIDADTOTAL

                                    ' Each update subtracts the whole remaining quantity from the
                                    ' row. For example, selling 10 against rows of 4 and 8: the
                                    ' first drops to -6 and is zeroed with status 0, leaving 6.
                                    ' The second drops to 2, leaving -2, and the loop exits. A
                                    ' remainder of exactly 0 does not exit.
                                    For Each item As Object In TTemporalVenta.Rows

                                        acantidad = item.Item("cantidad")
                                        cnx.manipuladorDatos("update temporalventa set cantidad = cantidad - " & cantidad & ", justificacion = 'SE VENDIÓ DESDE LA VENTA INTERNA', " &
                                                             " fechaactualiza = now(), id_usuarioactualiza = " & IDUsuario & ", " &
                                                             " id_usuarioactualizasucursal = " & IDUsuarioSucursal & "  " &
                                                             " where id_temporalventa = " & item.Item("ID_TEMPORALVENTA") &
                                                             " and status = 1 and id_area = " & comboArea.SelectedValue & "; ", False)
                                        ' A row driven to zero or below is clamped to 0.0 and
                                        ' given status 0.
                                        cnx.manipuladorDatos("update temporalventa set cantidad = 0.0, status = 0 where id_temporalventa = " & item.Item("ID_TEMPORALVENTA") & " and cantidad <= 0 and id_area = " & comboArea.SelectedValue & ";", False)
                                        cantidad = cantidad - acantidad
                                        If cantidad < 0 Then
                                            Exit For
                                        End If
                                    Next
                                Next
                                ' Runs once, after all rows: the header and its linked inventory
                                ' movement go from status 0 to 1. The status = 0 filter makes a
                                ' repeated run change nothing.
                                cnx.manipuladorDatos("update ventainterna v left join inventariomovimiento i on i.id_sucursal=v.id_sucursal and id_tabla=v.id_ventainterna and tabla='ventainterna'  set v.status=1, v.actualizacion=now(), i.status=1, i.actualizacion=now(), v.id_sucursalactualiza='" & IDSucursal & "' " &
                                                     " where v.id_ventainterna='" & ID_VENTAINTERNA & "' " &
                                                     "and v.id_sucursal='" & comboArea.SelectedValue & "' and v.status=0; ", False)
                                idprueba = cnx.DevolverCAMPO(Me.Name, "SELECT VENTA FROM SUCURSAL WHERE ID_SUCURSAL = " & ComboSucursal.SelectedValue & " limit 1; ")
                                ' Area 17 prints two tickets, filtered on CONGELADO = 1 and
                                ' CONGELADO = 0, with the grouping value read from configuration.
                                ' Any other area prints one unfiltered ticket with grouping 1.
                                If comboArea.SelectedValue = 17 Then
                                    Dim pAgroupaImpresion As Integer = 1
                                    pAgroupaImpresion = cnx.DevolverCAMPO(Me.Name, "Select valor from configuracionesauditoria where configuracion = 'DIVIDIR PRODUCTOS CONGELADOS';")
                                    venta.ImprimirTicketVentaInterna(ID_VENTAINTERNA, .iID_SUCURSAL, pAgroupaImpresion, "AND a.CONGELADO = 1")
                                    venta.ImprimirTicketVentaInterna(ID_VENTAINTERNA, .iID_SUCURSAL, pAgroupaImpresion, "AND a.CONGELADO = 0")
                                Else
                                    venta.ImprimirTicketVentaInterna(ID_VENTAINTERNA, .iID_SUCURSAL, 1, "")
                                End If
                            Else
                                ShowMessage.ShowMsg("Hubo un error al guardar la venta, " & vbNewLine & "favor de re-iniciar nuevamente el sistema SIA," & vbNewLine & "y contactar al departamento de sistemas.", ShowMsgImage.Critical)
                            End If
                        Else

                        End If
                        ' Every path that reaches this point reloads the branch combo and clears
                        ' the form, whether the header was verified or not.
                        Call LlenaComboSucursal()
                        Call Limpiar()
                    End With
                End If
            Else
                ShowMessage.ShowMsg("NO SE HAN AGREGADO PRODUCTOS A LA VENTA.")
                txtNombreArticulo.Focus()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "GuardarVentaInterna")
            ShowMessage.ShowMsg("Hubo un error al guardar la venta, " & vbNewLine & "favor de re-iniciar nuevamente el sistema SIA," & vbNewLine & "y contactar al departamento de sistemas.", ShowMsgImage.Critical)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "GuardarVentaInterna")
            ShowMessage.ShowMsg("Hubo un error al guardar la venta, " & vbNewLine & "favor de re-iniciar nuevamente el sistema SIA," & vbNewLine & "y contactar al departamento de sistemas.", ShowMsgImage.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Trims and parses the value as a Long, then returns it as invariant-culture digits. For
    ''' example, " 42 " gives "42". Nothing, DBNull, "12.5" and "abc" all give the literal NULL.
    ''' </summary>
    Private Function EnteroSql(valor As Object) As String
        Dim numero As Long
        If valor IsNot Nothing AndAlso valor IsNot DBNull.Value AndAlso Long.TryParse(valor.ToString().Trim(), numero) Then
            Return numero.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

    ''' <summary>
    ''' After confirmation, a row whose detail ID is above 0 is marked modificado = 2 and hidden
    ''' rather than removed. A row whose ID is 0 or below is removed. A DBNull ID leaves the row
    ''' untouched, but the subtotal is still recalculated.
    ''' </summary>
    Private Sub EliminarArticuloGrid()
        Try
            If ShowMessage.ShowMsg("Se quitará este artículo de la lista", "¿Desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                If DataGridVentas.Item("id_ventainternadetalle", DataGridVentas.CurrentRow.Index).Value IsNot DBNull.Value Then
                    If DataGridVentas.Item("id_ventainternadetalle", DataGridVentas.CurrentRow.Index).Value > 0 Then
                        DataGridVentas.Item("modificado", DataGridVentas.CurrentRow.Index).Value = 2
                        DataGridVentas.Rows(DataGridVentas.CurrentRow.Index).Visible = False
                    Else
                        DataGridVentas.Rows.RemoveAt(DataGridVentas.CurrentRow.Index)
                    End If
                End If
                Call CalculaSubTotal()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "EliminarArticuloGrid")
        End Try
    End Sub

    ''' <summary>
    ''' Both branches reload the combo and clear the form. When txtID was disabled, it is also
    ''' enabled and focused, with the same AccessibleName 0/1 wrap that Limpiar uses.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        Try
            If txtID.Enabled = True Then
                Call LlenaComboSucursal()
                Call Limpiar()
            Else
                Call LlenaComboSucursal()
                txtID.Enabled = True
                txtID.AccessibleName = 0
                Call Limpiar()
                txtID.AccessibleName = 1
                txtID.Focus()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")
        End Try
    End Sub

    Private Sub txtID_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Permissions are applied before Iniciar. Sessions with IDSucursal 19, 20, 21, 25 or 34 get
    ''' two reminder messages. The save guards are reset last.
    ''' </summary>
    Private Sub FormVentasInternas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
        Call Iniciar()
        If IDSucursal = 19 Or IDSucursal = 20 Or IDSucursal = 21 Or IDSucursal = 25 Or IDSucursal = 34 Then
            ShowMessage.ShowMsg("SE LE RECUERDA QUE ANTES DE VENDER SE DEBEN HACER PRODUCCIONES Y CONVERSIONES DE LOS PRODUCTOS TERMINADOS", ShowMsgImage.Info)
            ShowMessage.ShowMsg("¿ESTA SEGUR@ QUE YA REALIZÓ SUS PRODUCCIONES Y CONVERSIONES?", ShowMsgImage.Alert)
        End If
        cabeceroGuardado = False
        detalleGuardado = False
    End Sub


    Private Sub txtID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtID.KeyDown
        ' F1 loads a sale only when txtID holds text; KeyPress limits that text to numbers.
        If e.KeyCode = Keys.F1 And txtID.Text.Length > 0 Then
            Call MostrarVenta()
        End If
    End Sub

End Class
