' Edits a saved internal sale, reads scanned barcodes into the article fields, and writes
' inventory adjustment movements. ModificarVenta checks the grid and the header, then finds the
' inventory movement linked to the sale. It applies each detail row according to its id and
' "modificado" flag, rewrites the header, and records an event. VentaCodigo checks a scanned code
' in stages, then calls SplitCode to fill the article, quantity and lot stock from fixed positions
' in the code, and finally prices and adds the line. Form-level values such as CodigoBarras,
' IDLote, BusquedaArt and ExistenciaLote carry data between these methods, so the order of the
' calls matters.
Imports MySql.Data.MySqlClient
Partial Public Class FormVentasInternas
    Inherits System.Windows.Forms.Form

#Region "Modificar"
    ''' <summary>
    ''' Writes run in a fixed order: detail lines, then the header, then the event record. Each
    ''' statement is sent on its own, so a failure partway leaves the earlier writes in place.
    ''' </summary>
    Private Sub ModificarVenta()
        Try
            Dim idMovimiento As Integer = 0
            Dim idTipoMovimiento As Integer = 0
            Dim Datos As Boolean = False
            ' Only visible rows count as articles. For example, three rows that are all hidden
            ' leave Datos False, so the save stops with the alert and focus moves to the name box.
            If DataGridVentas.RowCount > 0 Then
                For Each Fila In DataGridVentas.Rows
                    If Fila.visible Then
                        Datos = True
                        Exit For
                    End If
                Next
                If Datos = False Then
                    ShowMessage.ShowMsg("Necesita agregar artículos a la venta.", ShowMsgImage.Alert)
                    txtNombreArticulo.Focus()
                    Exit Sub
                End If
            Else
                ' With no rows at all, a different message is shown and focus is not moved.
                ShowMessage.ShowMsg("Agregue artículos a la venta por favor.", ShowMsgImage.Alert)
                Exit Sub
            End If
            ' A match means this folio at this branch already has surtido=1, so editing is refused
            ' before any prompt is shown.
            If cnx.devolverRegistro(Me.Name, "select id_ventainterna from ventainterna where id_ventainterna='" & ValorSql(Trim(txtID.Text)) & "' and id_sucursal='" & ValorSql(Trim(lblIDSucursal.Text)) & "' and surtido=1 limit 1;") Then
                ShowMessage.ShowMsg("La venta interna ya se ha aceptado en sucursal." & vbNewLine &
                                    "No puede ser modificada.", ShowMsgImage.Alert)
                Exit Sub
            End If
            ' A SelectedValue of 0 means no destination area or branch was chosen.
            If ComboSucursal.SelectedValue = 0 Then
                ShowMessage.ShowMsg("Seleccione el área o la sucursal a la que se realizará la venta", ShowMsgImage.Alert)
                ComboSucursal.Focus()
                Exit Sub
            End If
            ' Nothing is written unless the user answers Yes.
            If (ShowMessage.ShowMsg("Se actualizará la información de la venta con folio: " & Trim(txtID.Text), "¿Desea guardar la Venta?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes) Then
                'actualizamos la informacion del movimiento de inventario
                idMovimiento = cnx.DevolverCAMPO(Me.Name, "select id_inventariomovimiento from inventariomovimiento where id_tipomovimientoinventario= (select id_tipomovimientoinventario from tipomovimientoinventario where ventainterna=1 and status=1 limit 1) and tabla='VENTAINTERNA' and id_tabla='" & ValorSql(Trim(txtID.Text)) & "' and id_sucursal='" & ValorSql(Trim(lblIDSucursal.Text)) & "' limit 1; ")
                ' The type is read back from the movement row found above, not from
                ' tipomovimientoinventario. If no movement was found, this also yields 0.
                idTipoMovimiento = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from inventariomovimiento where id_inventariomovimiento='" & idMovimiento & "' and id_sucursal='" & ValorSql(Trim(lblIDSucursal.Text)) & "' limit 1;")
                ' Either id being 0 stops the save before any write. Both values are logged so the
                ' missing link can be traced.
                If idMovimiento = 0 Or idTipoMovimiento = 0 Then
                    ShowMessage.ShowMsg("Algo salió mal al intentar actualizar la ventainterna, contácte a sistemas por favor.", ShowMsgImage.Critical)
                    cnx.Log("El idMovimiento devuleto es: " & idMovimiento & " el id_tipomovimientoinventario devuelto es: " & idTipoMovimiento, Me.Name, "TSModificar_Click")
                    Exit Sub
                End If
                Dim pagoTotal As Decimal = CDec(Trim(txtTotal.Text))
                For Each fila As DataGridViewRow In DataGridVentas.Rows
                    ' Rows with a positive id already exist in the database. A "modificado" value
                    ' of 1 rewrites the row and 2 cancels it; any other value leaves the row
                    ' untouched. Rows with id 0 are new and are inserted instead.
                    If fila.Cells("id_ventainternadetalle").Value > 0 Then
                        Select Case fila.Cells("modificado").Value
                            Case 1
                                ' The left join lets the sale line be updated even when it has no
                                ' matching inventory detail. When a match exists, its quantity is
                                ' set to the same grid CANTIDAD and both statuses are set back to
                                ' 1.
                                cnx.manipuladorDatos("update ventainternadetalle v left join inventariomovimientodetalle i on (i.id_sucursal=v.id_sucursal and i.tabla='ventainternadetalle' and i.id_tabla=v.id_ventainternadetalle) " &
                                "set v.cantidad='" & ValorSql(fila.Cells("CANTIDAD").Value) & "',v.cantidadtotal='" & ValorSql(fila.Cells("TOTAL").Value) & "', " &
                                "v.preciototal='" & ValorSql(fila.Cells("PRECIOTOTAL").Value) & "', " &
                                "i.cantidad='" & ValorSql(fila.Cells("CANTIDAD").Value) & "',v.status=1,i.status=1, " &
                                "v.actualizacion=now(),i.actualizacion=now(), " &
                                "v.id_sucursalactualiza='" & IDSucursal & "' " &
                                "where v.id_ventainternadetalle='" & ValorSql(fila.Cells("id_ventainternadetalle").Value) & "' " &
                                "and v.id_sucursal='" & ValorSql(Trim(lblIDSucursal.Text)) & "';", False)

                            Case 2
                                ' A removed line is not deleted. Its quantities become 0 and
                                ' status 0 on both the sale line and its inventory detail, so
                                ' history rows remain.
                                cnx.manipuladorDatos("update ventainternadetalle v left join inventariomovimientodetalle i on (i.id_sucursal=v.id_sucursal and i.tabla='ventainternadetalle' and i.id_tabla=v.id_ventainternadetalle) " &
                                                "set v.cantidad=0,v.cantidadtotal=0, " &
                                                "i.cantidad=0,v.status=0,i.status=0, " &
                                                "v.actualizacion=now(),i.actualizacion=now(), " &
                                                "v.id_sucursalactualiza='" & IDSucursal & "' " &
                                                "where v.id_ventainternadetalle='" & ValorSql(fila.Cells("id_ventainternadetalle").Value) & "' " &
                                                "and v.id_sucursal='" & ValorSql(Trim(lblIDSucursal.Text)) & "';", False)
                        End Select
                    ElseIf fila.Cells("id_ventainternadetalle").Value = 0 Then
                        ' The shared venta object is refilled for every new row. Each field is
                        ' reassigned before the insert, so no value carries over from a previous
                        ' row.
                        With venta
                            .iID_VENTAINTERNA = Trim(txtID.Text)
                            .iID_SUCURSAL = Trim(lblIDSucursal.Text)
                            .iID_ARTICULO = fila.Cells("ID_ARTICULO").Value
                            .dCANTIDAD = fila.Cells("CANTIDAD").Value
                            .dCANTIDADTOTAL = fila.Cells("TOTAL").Value
                            .dPRECIOUNITARIO = fila.Cells("PRECIOUNITARIO").Value
                            .dPRECIOTOTAL = fila.Cells("PRECIOTOTAL").Value
                            .sUnidad = fila.Cells("UNIDAD").Value
                            ' The movement and type ids found earlier are passed, so the new line
                            ' joins the sale's existing inventory movement instead of starting a
                            ' new one.
                            .InsertarVentaInternaDetalle(False, idMovimiento, idTipoMovimiento, 1, "", "")
                        End With
                    End If
                Next
                ' The total was converted before the line updates, so a non-numeric total stops
                ' the save before anything is sent.
                cnx.manipuladorDatos("update ventainterna set ID_SUCURSALVENTA='" & ComboSucursal.SelectedValue & "', " &
                                     "pagototal='" & pagoTotal & "', detalle='" & MySqlHelper.EscapeString(Trim(txtDetalles.Text)) & "', " &
                                     "actualizacion=now(), id_sucursalactualiza='" & IDSucursal & "' " &
                                     "where id_ventainterna='" & ValorSql(Trim(txtID.Text)) & "' " &
                                     "and id_sucursal='" & ValorSql(Trim(lblIDSucursal.Text)) & "'; ", False)
                'obtenemos el id del criterio de aceptacion
                IDCriterioAceptacion = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion From tipo_suceso where id_tiposuceso = " & SucesosID)
                'guardamos el suceso
                cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "Actualizar Venta", IDCriterioAceptacion, IDSucesosMotivo, "ACTUALIZACIÓN DE VENTA INTERNA CON FOLIO: " & txtID.Text & " DE: " & comboArea.Text & " A: " & ComboSucursal.Text, IDUsuario, IDUsuarioSucursal)
                ' The form is cleared only after every write and the event record have finished.
                ' The success message comes last.
                Limpiar()
                ShowMessage.ShowMsg("Se actualizó con éxito.", ShowMsgImage.Info)
            End If
        Catch ex As Exception
            ' Any failure is logged and reported to the user. Statements already
            ' executed stay applied.
            cnx.Log(ex.Message, Me.Name, "TSModificar_Click")
            ShowMessage.ShowMsg("Algo salió mal al intentar actualizar la ventainterna, contácte a sistemas por favor.", ShowMsgImage.Critical)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Escape acts as the exit button. In scanner mode (UsaEscaner = 1), any key pressed while the
    ''' quantity box has focus sends focus back to the name box, ready for the next scan. The form
    ''' sees keys typed into child controls only when its KeyPreview is on.
    ''' </summary>
    Private Sub FormVentasInternas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()

        End Select
        If UsaEscaner = 1 Then
            If txtCantidad.Focused Then
                txtNombreArticulo.Focus()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs the article search from the name box. A destination branch must be chosen first;
    ''' otherwise the typed text is cleared and focus moves to the branch combo.
    ''' </summary>
    Public Sub TextChange()
        Try
            If ComboSucursal.SelectedIndex = -1 Then
                If Not txtNombreArticulo.Text = "" Then
                    ShowMessage.ShowMsg("Seleccione la sucursal a la que se hará la venta interna. Por favor.", ShowMsgImage.Alert)
                    txtNombreArticulo.Text = ""
                    ComboSucursal.Focus()
                End If
            Else
                'esta variable se usa en un evento de cerrar la ventana de buscar articulos y poder saber si la ventana ya está abierta.
                If BusquedaArt = False Then
                    ' Both tables are emptied before each search, so results from an earlier
                    ' search never mix with new ones.
                    ArticuloTable.Rows.Clear()
                    InventarioTable.Rows.Clear()
                    With mClassArticulo
                        ' Non-empty text fills and shows the search list from
                        ' DataTableArticulos(True). Empty text clears the article id, price and
                        ' amount, then calls funciones.RecorrerControles on GroupArticulos with
                        ' False.
                        If txtNombreArticulo.Text.Length > 0 Then
                            .LlenarGrid(DataTableArticulos(True))
                            .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                            .m_DataGridView.Focus()
                            .showList()
                        Else
                            lblIDArticulo.Text = ""
                            txtPrecioVenta.Text = ""
                            txtImporte.Text = ""
                            funciones.RecorrerControles(GroupArticulos, False)
                        End If
                    End With
                End If
            End If
            ' The flag is reset on every path. A True value therefore skips exactly one text
            ' change.
            BusquedaArt = False
        Catch ex As MySqlException
            ' Both handlers only log, under the same name. The user sees no message, and the
            ' search list may be left half filled.
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")

        End Try
    End Sub
    ''' <summary>
    ''' Checks run in this order: a used code (status 2 or 3, registered after a fixed cutoff), a
    ''' code that is part of a master code, and a code that does not exist. Only after all three
    ''' does SplitCode run. Type 2 labels also need their sub-articles before the line is priced and
    ''' added.
    ''' </summary>
    Public Sub VentaCodigo()
        Dim newrw1 As New Object
        Dim e1 As New EventArgs
        Dim sSql As String
        Dim TIPOETIQUETA As Integer
        Dim bLoteUsado As Boolean = False
        Dim e As New EventArgs
        bLoteUsado = cnx.devolverRegistro(Me.Name, "select codigo from codigobarra where date(fechaalta) > '2017-01-25' and codigo = '" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "' and status in (2,3)")
        ' IDLote is read before any check and stays set even when the code is rejected. SplitCode
        ' uses it for the lot stock query.
        IDLote = cnx.DevolverCAMPO(Me.Name, "select id_lote from codigobarra where date(fechaalta) > '2017-01-25' and codigo = '" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "'")

        ' The article fields are cleared so that a rejected scan leaves nothing behind that could
        ' be added by mistake.
        If bLoteUsado = True Then
            PlayBackgroundSoundResource()
            ShowMessage.ShowMsg("El código ingresado ya ha sido utilizado. Favor de Verificar", ShowMsgImage.Alert)
            txtRango.Text = ""
            txtUnidad.Text = ""
            txtPrecioVenta.Text = ""
            txtCantidad.Text = ""
            txtImporte.Text = ""
            txtNombreArticulo.Text = ""
            txtNombreArticulo.Focus()
            Exit Sub
        End If
        ' IF exists but the object is sub-cod
        If cnx.devolverRegistro(Me.Name, "Select id_codigobarra from codigobarra_detalle where codigobarracompone = '" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "' and status <> 0") = True Then
            PlayBackgroundSoundResource()
            ShowMessage.ShowMsg("El código ingresado pertenece a un código Master. FAVOR DE VERIFICAR", ShowMsgImage.Alert)
            txtNombreArticulo.Text = ""
            Exit Sub
        End If
        ' Codes with status 2 or 3 that were registered before the cutoff pass the first check and
        ' can still reach this point.
        If cnx.devolverRegistro(Me.Name, "select * from codigobarra where codigo = '" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "' and status in (1,2,3)") = False Then
            PlayBackgroundSoundResource()
            ShowMessage.ShowMsg("El código ingresado no existe. Favor de Verificar", ShowMsgImage.Alert)
            txtNombreArticulo.Text = ""
            txtNombreArticulo.Focus()
            Exit Sub
        Else
            ' SplitCode sets CodigoBarras, and the label-type query just below depends on it.
            SplitCode(txtNombreArticulo.Text)
            TIPOETIQUETA = cnx.DevolverCAMPO(Me.Name, "select id_tipoetiqueta from codigobarra where id_codigobarra = " & CodigoBarras)
            ' Type 2 labels pass only if the inner join finds at least one codigobarra_detalle row
            ' for this code.
            If TIPOETIQUETA = 2 Then
                sSql = "select cb.id_codigobarra,id_lote,id_articulo,codigo as parent, codigobarracompone from codigobarra cb inner Join codigobarra_detalle cbd ON cb.id_codigobarra = cbd.id_codigobarra where cb.id_codigobarra = " & CodigoBarras & " and id_tipoetiqueta = 2"
                If cnx.devolverRegistro(Me.Name, sSql) = False Then
                    PlayBackgroundSoundResource()
                    ShowMessage.ShowMsg("No se capturaron los SUB-Articulos del código Master", ShowMsgImage.Alert)
                    txtCantidad.Text = ""
                    txtNombreArticulo.Text = ""
                    txtRango.Text = ""
                    txtUnidad.Text = ""
                    txtNombreArticulo.Focus()
                    Exit Sub
                End If
            End If
        End If
        ' lblIDArticulo was set by SplitCode, so the price comes from the article embedded in the
        ' code.
        txtPrecioVenta.Text = ObtenerPrecio(lblIDArticulo.Text)
        txtImporte.Text = "0.00"
        CalcularImporte()
        ' The Add button's handler is called directly with placeholder sender and arguments, so
        ' the line is added without a click.
        btnAgregar_Click(newrw1, e1)
        txtNombreArticulo.Focus()
    End Sub

    ''' <summary>
    ''' Reads the code by fixed positions: 0–6, 7–8, 9–12 (article id) and 13–14 (quantity). A code
    ''' shorter than 15 characters makes Substring throw, and nothing here catches it. Example:
    ''' characters 9–12 "0123" give article id "0123", and 13–14 "05" give quantity 5.
    ''' </summary>
    Private Sub SplitCode(Code As String)
        Dim sArticulo As String
        Dim dCANTIDAD As Double
        Dim Fecha As String
        Dim sMes As String
        Dim Articulo As String

        ' Evaluando Fecha 
        CodigoBarras = cnx.DevolverCAMPO(Me.Name, "select id_codigobarra from codigobarra where codigo = '" & MySqlHelper.EscapeString(Code) & "'")
        Fecha = Code.Substring(0, 7)
        sMes = Code.Substring(7, 2)
        sArticulo = Code.Substring(9, 4)
        ' The two-character text is converted to Double implicitly. "05" becomes 5, and non-digit
        ' text throws InvalidCastException.
        dCANTIDAD = Code.Substring(13, 2)
        ' Evaluando Articulo
        MostrarUnidad(sArticulo, True)
        Articulo = cnx.DevolverCAMPO(Me.Name, "select nombre from articulo where id_articulo = '" & ValorSql(sArticulo) & "'")

        txtNombreArticulo.Text = Articulo
        ' The Double is shown as text, so a quantity of 5 displays as "5" without the leading
        ' zero.
        txtCantidad.Text = dCANTIDAD

        lblIDArticulo.Text = sArticulo

        txtNombreArticulo.Focus()
        ' This query relies on IDLote having been set by VentaCodigo for the same code. Calling
        ' SplitCode on its own would use whatever lot was loaded last.
        ExistenciaLote = cnx.DevolverCAMPO(Me.Name, "select existencia from existencialote where id_articulo = '" & ValorSql(sArticulo) & "' and id_lote = '" & ValorSql(IDLote) & "' and status = 1")
    End Sub

    ''' <summary>
    ''' Turns any value into text with Convert.ToString and escapes it for use inside a MySQL string
    ''' literal. Callers still add the surrounding quotes themselves.
    ''' </summary>
    Private Shared Function ValorSql(ByVal valor As Object) As String
        Return MySqlHelper.EscapeString(Convert.ToString(valor))
    End Function
    Sub PlayBackgroundSoundResource()
        ' Background mode returns at once, so the alert message box appears while the sound plays.
        My.Computer.Audio.Play(My.Resources.Alarma, AudioPlayMode.Background)
    End Sub
    ''' <summary>
    ''' Writes an inventory movement header for the internal sale at the comboArea branch. With the
    ''' flag as initialized, the type is the adjustment with tipooperacion=1. Only MySqlException is
    ''' caught and logged; other exceptions reach the caller.
    ''' </summary>
    Private Sub GuardarAjusteInventario(ByVal iID_VENTAINTERNA As Integer, ByVal Estatus As Integer)
        Dim AjusteOperacion As Boolean = True
        Dim iID_TIPOMOVIMIENTOINVENTARIO As Integer
        Dim dPrecioUnitario As Decimal = 0
        Dim iID_COMPRAPRECIOARTICULO As Integer = 0
        Dim tipoOperacion As Integer
        '*************************************************
        ' AJUSTES DE PRODUCTOS FALTANTES "ENTRADA POR AJUSTE"
        '*************************************************
        Try
            If (AjusteOperacion = True) Then
                iID_TIPOMOVIMIENTOINVENTARIO = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where ajuste = 1 and tipooperacion=1;")
                tipoOperacion = 1
            Else
                ' AJUSTES DE PRODUCTOS SOBRANTES "SALIDA POR AJUSTE"
                iID_TIPOMOVIMIENTOINVENTARIO = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where ajuste = 1 and tipooperacion=2;")
                tipoOperacion = 2
            End If
            With inventario
                .iID_TIPOMOVIMIENTOINVENTARIO = iID_TIPOMOVIMIENTOINVENTARIO
                .iID_SUCURSAL = comboArea.SelectedValue
                .sDETALLES = txtDetalles.Text


                ' The movement is recorded against table VENTAINTERNA with the sale id, so its
                ' detail lines can later be looked up by that pair.
                .AltaMovimientoInventario("", "VENTAINTERNA", iID_VENTAINTERNA, "", Estatus, 0)

            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "GuardarAjuste()")
        End Try
    End Sub
    ''' <summary>
    ''' Fills inventario with the article and quantity, and for tipooperacion 1 adds the branch's
    ''' latest purchase price. Stock changes only when the type id equals 14 (increase) or 17
    ''' (decrease). The detail is then recorded against the ventainternadetalle row.
    ''' </summary>
    Public Sub GuardarAjusteInventarioDetalle(ByVal ID_VentaDetalle As Integer, ByVal iID_ARTICULO As Integer, ByVal dCANTIDAD As Double, ByVal Estatus As Integer)
        Dim AjusteOperacion As Boolean = True
        Dim iID_TIPOMOVIMIENTOINVENTARIO As Integer
        Dim dPrecioUnitario As Decimal = 0
        Dim iID_COMPRAPRECIOARTICULO As Integer = 0
        Dim tipoOperacion As Integer
        '*************************************************
        ' AJUSTES DE PRODUCTOS FALTANTES "ENTRADA POR AJUSTE"
        '*************************************************
        Dim mDr As MySqlDataReader
        Try
            If (AjusteOperacion = True) Then
                iID_TIPOMOVIMIENTOINVENTARIO = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where ajuste = 1 and tipooperacion=1;")
                tipoOperacion = 1
            Else
                ' AJUSTES DE PRODUCTOS SOBRANTES "SALIDA POR AJUSTE"
                iID_TIPOMOVIMIENTOINVENTARIO = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where ajuste = 1 and tipooperacion=2;")
                tipoOperacion = 2
            End If
            With inventario
                .iID_TIPOMOVIMIENTOINVENTARIO = iID_TIPOMOVIMIENTOINVENTARIO
                .iID_SUCURSAL = comboArea.SelectedValue
                .sDETALLES = txtDetalles.Text
                .iID_ARTICULO = iID_ARTICULO
                .dCANTIDAD = dCANTIDAD
                .dCANTIDADTOTAL = dCANTIDAD
                If tipoOperacion = 1 Then
                    ' Newest by fechaalta wins, so only the most recent purchase price for this
                    ' article at this branch is used.
                    mDr = cnx.consulta(" select id_compraprecioarticulo,preciounitario from compraprecioarticulo where id_articulo = " & iID_ARTICULO &
                                   " and " &
                                   " id_sucursal = " & comboArea.SelectedValue &
                                   " order by fechaalta desc limit 1;")
                    If mDr.HasRows Then
                        mDr.Read()
                        ' A null purchase-price id is stored as 0.
                        If Not mDr.GetValue(0) Is DBNull.Value Then
                            iID_COMPRAPRECIOARTICULO = mDr.GetValue(0)
                        Else
                            iID_COMPRAPRECIOARTICULO = 0
                        End If


                        .iID_COMPRAPRECIOARTICULO = iID_COMPRAPRECIOARTICULO

                        If Not mDr.GetValue(1) Is DBNull.Value Then
                            dPrecioUnitario = mDr.GetValue(1)
                        Else
                            ' Assigning Nothing to a Decimal yields 0, so a missing unit price
                            ' becomes 0.00.
                            dPrecioUnitario = Nothing
                        End If
                        .dPRECIOUNITARIO = dPrecioUnitario
                    Else
                        .iID_COMPRAPRECIOARTICULO = 0
                        .dPRECIOUNITARIO = Nothing
                    End If
                    ' The reader is closed and the connection released before the inventario calls
                    ' below, which run their own queries.
                    mDr.Close()
                    cnx.Desconectar()
                End If
                If iID_TIPOMOVIMIENTOINVENTARIO = 14 Then
                    inventario.ActualizaAumentaInventario()
                End If
                If iID_TIPOMOVIMIENTOINVENTARIO = 17 Then
                    inventario.ActualizaDisminuyeInventario()
                End If
                .AltaDetallesMovimientoInventario("ventainternadetalle", ID_VentaDetalle, False, "", "", 1, "", "")

            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "GuardarAjuste()")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the component articles of a composite article, with quantities scaled by the amount
    ''' needed and the branch stock. Example: a component row with cantidad 2 and dCANTIDADNECESARIA
    ''' 3 gives 6. There is no declared return type, so it returns Object.
    ''' </summary>
    Public Function MostrarArticulosCompuestoTable(DT As DataTable, dCANTIDADNECESARIA As Double, iID_SUCURSAL As Integer, iID_ARTICULO As Integer)
        Try
            DT = cnx.DataTable(" select c.id_articulo,a.nombre, " &
                               " cantidad * " & dCANTIDADNECESARIA & " as cantidad, u.unidad , " &
                               " (select existencia from inventario i where id_articulo=c.id_articulo and  i.status=1 and i.id_sucursal=" & iID_SUCURSAL & ") as cantidadinventario " &
                               " /*if (existencia is null, 0,1) as existeinventario */ " &
                               " from compuestodetalle c " &
                               " inner join  articulo a on (a.id_articulo = c.id_articulo) " &
                               "  /*left join inventario i on (i.id_articulo = c.id_articulo) */ " &
                               " left join unidad u on (u.id_unidad = a.id_unidad) " &
                               " where c.id_articulocompuesto =" & iID_ARTICULO &
                               "  /*and i.status=1 */ " &
                               " /*and if(i.id_sucursal is null,1,i.id_sucursal) = 1*/ " &
                               " and c.status=1;")

        Catch ex As MySqlException
            ' When the query fails, DT comes back exactly as the caller passed it. An active-stock
            ' subquery that finds more than one row raises this same exception.
            cnx.Log(ex.Message, "ClassInventario", "MostrarArticulosCompuestos")
            MsgBox(ex.Message & " :MostrarArticulosCompuesto")
        End Try
        ' On success the caller's table is replaced by a new one. Rows with no active inventory
        ' get a null cantidadinventario.
        Return DT

    End Function

End Class
