' Code for the customer-service sales form. It builds promotion buttons from a query that filters
' by date, minimum purchase, applicable articles, display mode and weekday, and it handles the
' form's keyboard shortcuts. It removes promotion rows from the sale grid when the sale stops
' meeting their conditions, and it looks up customers by telephone and colonias by name as the
' user types. The handlers share form state: busquedaGrid and busquedaColonia suppress the next
' search, while encontrado together with a filled lbIDCliente makes any typed letter or digit set
' actualizar.
Imports MySql.Data.MySqlClient

Partial Public Class FormVentaAtencionClientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With id_articulo = 0 it lists promotions with ligadoarticulo=1. Otherwise it lists
    ''' promotions with ligadoarticulo=0 whose promocionaplica row names that article, and it sets
    ''' promocion = True. Each row goes into BotonArticulo (row 0 holds the id, row 1 the name, one
    ''' column per promotion) and BotonImagen. The buttons are drawn by MostrarBotonesArticulos, or
    ''' family buttons are shown by MostrarBotonesFamilia(0) when nothing matches. Errors, including
    ''' a non-numeric txtTotalVenta rejected by CDec, are logged and not rethrown.
    ''' </summary>
    Private Sub CrearBotonesPromocion(Optional ByVal id_articulo As Integer = 0)
        Dim cont As Integer = 0
        Try
            Dim img() As Byte
            Dim resultado As MySqlDataReader
            lbTitulo.Text = "ARTÍCULOS DE PROMOCIÓN"
            LimpiarPanelArticulos()
            LiberarImagenesArticulos()
            ' Both arrays are reset to Nothing so that the ReDim Preserve calls below start from
            ' an empty set instead of appending to the previous promotions.
            BotonArticulo = Nothing
            BotonImagen = Nothing
            If id_articulo = 0 Then
                ' The sale total is compared with compraminima. IF(pa.ID_ARTICULO IS NULL,1,...) =
                ' 1 lets a promotion with no applicability rows pass, while one that has such rows
                ' needs an article in ArregloIdArticulo. Day rows work the same way against
                ' DAYOFWEEK(NOW()). The left joins can repeat a promotion, for example once per
                ' promocionaplica row, and GROUP BY p.id_promocion returns it only once.
                resultado = cnx.consulta(" SELECT p.id_promocion, p.nombre, p.imagen " & _
                                         " FROM promocion p  " & _
                                         " /*INNER JOIN promocionsucursal ps ON (p.id_promocion = ps.id_promocion)*/ " & _
                                         " left join promocionaplica pa on (pa.ID_PROMOCION = p.ID_PROMOCION) " & _
                                         " left join promociondias pd ON (pd.ID_PROMOCION = p.ID_PROMOCION AND pd.STATUS = 1) " & _
                                         " WHERE (curdate() BETWEEN p.FECHAINICIO AND p.FECHAFIN) AND p.status=1 " & _
                                         " /*AND ps.status=1 AND ps.id_sucursal='" & IDSucursal & "'*/ " & _
                                         " AND '" & CDec(txtTotalVenta.Text) & "' >= p.compraminima AND  if(pa.ID_ARTICULO IS NULL, 1, pa.ID_ARTICULO IN " & _
                                         "(" & ArregloIdArticulo & "))" & " = 1 and ligadoarticulo=1 " & _
                                         " AND (p.MOSTDOM = 0 OR p.MOSTDOM = 2 OR p.MOSTDOM = 3 OR p.MOSTDOM = 4 OR (p.MOSTDOM = 1 AND SOLOMOST = 1)) " & _
                                         " AND IF(pd.ID_DIA IS NULL,1,pd.ID_DIA = DAYOFWEEK(NOW())) = 1 " & _
                                         " GROUP BY p.id_promocion;")
            Else
                promocion = True
                resultado = cnx.consulta(" SELECT p.id_promocion, p.nombre, p.imagen " & _
                                        " FROM promocion p  " & _
                                         " INNER JOIN promociondetalle pd on (pd.id_promocion = p.id_promocion) " & _
                                         " left join promocionaplica pa on (pa.ID_PROMOCION = p.ID_PROMOCION) " & _
                                         " left join promociondias pdi ON (pdi.ID_PROMOCION = p.ID_PROMOCION AND pdi.STATUS = 1) " & _
                                         " WHERE (curdate() BETWEEN p.FECHAINICIO AND p.FECHAFIN) AND p.status=1 " & _
                                         " AND '" & CDec(txtTotalVenta.Text) & "' >= p.compraminima AND if(pa.ID_ARTICULO IS NULL, 1, pa.ID_ARTICULO IN " & _
                                         "(" & ArregloIdArticulo & ")" & ") = 1 AND pa.id_articulo ='" & id_articulo & "' and ligadoarticulo=0 " & _
                                         " AND (p.MOSTDOM = 0 OR p.MOSTDOM = 2 OR p.MOSTDOM = 3 OR p.MOSTDOM = 4 OR (p.MOSTDOM = 1 AND SOLOMOST = 1)) " & _
                                          " AND IF(pdi.ID_DIA IS NULL,1,pdi.ID_DIA = DAYOFWEEK(NOW())) = 1 " & _
                                         " GROUP BY p.id_promocion;")
            End If
            If resultado.HasRows Then
                While resultado.Read
                    ' ReDim Preserve can only grow the last dimension, so the promotion index is
                    ' the second subscript. For the third promotion (cont = 2), the array becomes
                    ' BotonArticulo(0..2, 0..2).
                    ReDim Preserve BotonArticulo(2, cont)
                    ReDim Preserve BotonImagen(cont)

                    BotonArticulo(0, cont) = resultado.GetValue(0)
                    BotonArticulo(1, cont) = resultado.GetValue(1)
                    ' A NULL imagen column leaves that button with no image instead of passing
                    ' DBNull to Bytes_Imagen.
                    If Not resultado.GetValue(2) Is DBNull.Value Then
                        img = resultado.GetValue(2)
                        BotonImagen(cont) = funciones.Bytes_Imagen(img)
                    Else : BotonImagen(cont) = Nothing
                    End If
                    cont += 1
                End While
            Else
                ' With no matching promotion, the article panel falls back to the family buttons.
                MostrarBotonesFamilia(0)
            End If
            ' The reader is closed before cnx.Desconectar is called.
            resultado.Close()
            cnx.Desconectar()
            ' The article buttons are only drawn when at least one promotion was read.
            If cont > 0 Then
                MostrarBotonesArticulos(0, True)
            End If
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "CrearBotonesPromociones")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "CrearBotonesPromociones")
        End Try
    End Sub
    ''' <summary>
    ''' F1 and F9 press their buttons, and F5 calls the pay handler directly. Ctrl+N and Ctrl+L act
    ''' only while PanelVentaFinal is visible. Escape does nothing while the notes panel is open. It
    ''' returns from the final panel when that panel is showing. Otherwise it closes the form,
    ''' asking for confirmation first if the sale grid has rows.
    ''' </summary>
    Private Sub FormVenta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F1
                    BTN1.PerformClick()
                    e.Handled = True
                Case Keys.F9
                    btnPromociones.PerformClick()
                    e.Handled = True
                Case Keys.F5
                    btnPagar_Click(sender, e)
                    e.Handled = True
                Case Keys.N And e.Modifiers = Keys.Control
                    If PanelVentaFinal.Visible = True Then
                        btnNewCliente.PerformClick()
                    End If
                    e.Handled = True
                Case Keys.L And e.Modifiers = Keys.Control
                    If PanelVentaFinal.Visible = True Then
                        btnLimpiarCliente.PerformClick()
                    End If
                    e.Handled = True
                Case Keys.Escape
                    If panelNotas.Visible = True Then
                        Exit Sub
                    End If
                    If PanelVentaFinal.Visible = True Then
                        btnVolver_Click(sender, e)
                    Else
                        If DataGridVenta.RowCount > 0 Then
                            ' The form closes only when MensajeRespuesta returns MsgBoxResult.Ok;
                            ' any other answer keeps the sale in progress.
                            If funciones.MensajeRespuesta("Se borrará la venta que esta en proceso, ¿Desea continuar?") = MsgBoxResult.Ok Then
                                Me.Close()
                            End If
                        Else
                            Me.Close()
                        End If
                    End If
            End Select
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "FormVenta_KeyDown")
        End Try
    End Sub

    ''' <summary>
    ''' Wired to btnNotas. It places the notes panel at (5,105), shows it, sets TimerMoverPanel to a
    ''' 1 ms interval (the string "1" is converted to the Integer 1), and then calls setPositions.
    ''' </summary>
    Private Sub btnRetiroCaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotas.Click
        panelNotas.Location = New Point(5, 105)
        panelNotas.Visible = True
        TimerMoverPanel.Interval = "1"
        setPositions()
    End Sub
    ''' <summary>
    ''' Keys are filtered by funciones.TAB, SinComillas and SoloLetras. A letter or digit typed
    ''' while encontrado is True and a customer id is loaded sets actualizar, marking the loaded
    ''' customer as edited. The other customer-field handlers repeat this pattern with their own
    ''' filters.
    ''' </summary>
    Private Sub txtNombre_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        funciones.TAB(e)
        funciones.SinComillas(txtNombre.Text, e)
        funciones.SoloLetras(e)
        If Char.IsLetterOrDigit(e.KeyChar) And encontrado Then
            If Not Trim(lbIDCliente.Text) = "" Then
                actualizar = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enables or disables the five sale panels together, so that a modal panel can block the rest
    ''' of the form and later release it.
    ''' </summary>
    Sub panelModal(ByVal habilitar As Boolean)
        PanelSaldoVenta.Enabled = habilitar
        PanelBotonesArribaAbajo.Enabled = habilitar
        PanelArticulos.Enabled = habilitar
        panelListaVenta.Enabled = habilitar
        PanelVentasPendientes.Enabled = habilitar
    End Sub
    ''' <summary>
    ''' Calls Limpiar(False). It has no Handles clause, so it only runs when another member calls it
    ''' or wires it up.
    ''' </summary>
    Private Sub imgCerrarCortesia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Limpiar(False)
    End Sub
    ''' <summary>
    ''' Delegates to imgCerrarCortesia_Click, so both cortesía actions clear the form in the same
    ''' way.
    ''' </summary>
    Private Sub btnCancelarCortesía_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        imgCerrarCortesia_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Walks the sale grid from the bottom up, looking at promotion rows (promo = 1) that have a
    ''' promotion id, a quantity and a compraminima. If compraminima exceeds the current total,
    ''' every row of that promotion is removed. If compraminima is below the total and the row has
    ''' an aplica list, the promotion is removed when none of its ids appear in arregloIds. When
    ''' compraminima equals the total, neither branch runs. Each removal subtracts column 4 from
    ''' txtTotalVenta.
    ''' </summary>
    Private Sub EliminaPromoVenta(Optional ByVal arregloIds As String = "")
        Dim id_promocionElimina As String = ""
        Dim aplica As String = ""
        Dim aplicaAarray(), aplicaAarrayVenta(), totalPromo, idArreglo As String
        ' This local encontrado shadows the form-level encontrado used by the KeyPress handlers.
        ' Changing it here does not affect their actualizar logic.
        Dim encontrado As Boolean = False
        Try
            For i As Integer = DataGridVenta.Rows.Count - 1 To 0 Step -1
                ' The inner loops can delete several rows at once, leaving i past the end. For
                ' example, with 5 rows, i = 4 removes rows 3 and 4, so the next i = 3 exceeds
                ' Count-1 = 2 and is skipped.
                If i > DataGridVenta.Rows.Count - 1 Then Continue For
                If Not DataGridVenta.Rows(i).Cells("id_promocion").Value.ToString = "" And DataGridVenta.Rows(i).Cells("promo").Value = 1 And Not DataGridVenta.Rows(i).Cells("cantidad").Value.ToString = "" And Not DataGridVenta.Rows(i).Cells("compraminima").Value.ToString = "" Then
                    If Not DataGridVenta.Rows(i).Cells("compraminima").Value.ToString = "" And Convert.ToDouble(DataGridVenta.Rows(i).Cells("compraminima").Value.ToString) > Convert.ToDouble(txtTotalVenta.Text) Then
                        id_promocionElimina = DataGridVenta.Rows(i).Cells("id_promocion").Value
                        For j As Integer = DataGridVenta.Rows.Count - 1 To 0 Step -1
                            If DataGridVenta.Rows(j).Cells("promo").Value = 1 And Not DataGridVenta.Rows(j).Cells("id_promocion").Value.ToString = "" Then
                                If DataGridVenta.Rows(j).Cells("id_promocion").Value = id_promocionElimina Then
                                    ' Column 4 is subtracted from the total, and the result is
                                    ' reformatted with thousands separators. For example, 1250 -
                                    ' 50 is shown as 1,200.00. Rows are removed inside the reverse
                                    ' loop, so the indices still to visit do not shift.
                                    txtTotalVenta.Text = Format(CDec(txtTotalVenta.Text - DataGridVenta.Rows(j).Cells(4).Value), "##,##0.00")
                                    DataGridVenta.Rows.RemoveAt(j)
                                End If
                            End If
                        Next
                    ElseIf Not DataGridVenta.Rows(i).Cells("compraminima").Value.ToString = "" And Convert.ToDouble(DataGridVenta.Rows(i).Cells("compraminima").Value.ToString) < Convert.ToDouble(txtTotalVenta.Text) And Not DataGridVenta.Rows(i).Cells("aplica").Value.ToString = "" Then

                        id_promocionElimina = DataGridVenta.Rows(i).Cells("id_promocion").Value
                        aplica = DataGridVenta.Rows(i).Cells("aplica").Value
                        ' The id list arrives quoted, such as '12','15'. Stripping the quotes
                        ' gives 12,15, which splits into {"12","15"} for plain string comparison
                        ' against the row's aplica list.
                        arregloIds = Replace(arregloIds, "'", "")
                        aplicaAarray = arregloIds.Split(",")
                        aplicaAarrayVenta = aplica.Split(",")
                        encontrado = False
                        ' encontrado becomes True if any id in aplica matches any id in the sale.
                        ' For example, aplica "7,9" against "9,12" matches on 9, so the promotion
                        ' is kept.
                        For Each totalPromo In aplicaAarrayVenta
                            For Each idArreglo In aplicaAarray
                                If totalPromo = idArreglo Then
                                    encontrado = True
                                End If
                            Next
                        Next
                        If encontrado = False Then
                            For j As Integer = DataGridVenta.Rows.Count - 1 To 0 Step -1
                                If DataGridVenta.Rows(j).Cells("promo").Value = 1 And Not DataGridVenta.Rows(j).Cells("id_promocion").Value.ToString = "" Then
                                    If DataGridVenta.Rows(j).Cells("id_promocion").Value = id_promocionElimina Then
                                        txtTotalVenta.Text = Format(CDec(txtTotalVenta.Text - DataGridVenta.Rows(j).Cells(4).Value), "##,##0.00")
                                        DataGridVenta.Rows.RemoveAt(j)
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "EliminaPromoVenta()")
        End Try
    End Sub

    ''' <summary>
    ''' Enter starts a customer search before the numeric and dot filters run on the same key.
    ''' </summary>
    Private Sub txtTelefono_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelefono.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            BusquedaCliente()
        End If
        funciones.SoloNumeros(e)
        funciones.SinPunto(txtTelefono.Text, e)
        If Char.IsLetterOrDigit(e.KeyChar) And encontrado Then
            If Not Trim(lbIDCliente.Text) = "" Then
                actualizar = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires at least 6 characters after trimming. It appends the number to a dated text file
    ''' under C:\CallCenter, then counts active non-remote customers with that telephone. With no
    ''' match, the form is set up for a new customer (registroNuevo) and focus moves to the
    ''' extension. With one match, its id and branch are loaded and passed to buscarCliente. With
    ''' several matches, a pick list is shown.
    ''' </summary>
    Private Sub BusquedaCliente()
        Dim cantReg As Integer = 0
        Dim busquedaTel As String = ""
        Dim resultadoDir As String = ""
        Try
            If Trim(txtTelefono.Text).Length < 6 Then
                ShowMessage.ShowMsg("EL NÚMERO DE TELÉFONO DEBE TENER AL MENOS 6 DÍGITOS", ShowMsgImage.Alert)
                Exit Sub
            End If

            ' The previous customer ids are cleared first, so a failed or cancelled lookup does
            ' not leave an old customer selected.
            lbIDCliente.Text = ""
            lbIDClienteSuc.Text = ""
            busquedaTel = Trim(txtTelefono.Text)
            funciones.guardarTxt("telClientes" & funciones.ConvertirFechaaMysql(fechaHora), "TELEFONO: " & busquedaTel, "C:\CallCenter")
            ' The phone is escaped with MySqlHelper.EscapeString before it is placed inside the
            ' quoted SQL literal. The same filter is repeated in each query below, so the count
            ' and the fetched rows agree.
            cantReg = cnx.DevolverCAMPO(Me.Name, " select count(*) " & _
                                        " from cliente cli  " & _
                                        " inner join telefono t on (t.id_telefono=cli.id_telefono AND t.id_sucursal = cli.id_telefonosucursal)  " & _
                                        " WHERE t.TELEFONO = '" & MySqlHelper.EscapeString(Trim(busquedaTel)) & "' AND CLI.STATUS=1 and (CLI.ID_CLIENTEREMOTO = 0 or CLI.ID_CLIENTEREMOTO IS NULL);")
            If cantReg > 0 Then
                limpiaDatosCliente()
                If cantReg = 1 Then
                    lbIDCliente.Text = cnx.DevolverCAMPO(Me.Name, "select cli.id_cliente " & _
                                                        " from cliente cli  " & _
                                                        " inner join telefono t on (t.id_telefono=cli.id_telefono AND t.id_sucursal = cli.id_telefonosucursal)  " & _
                                                        " WHERE t.TELEFONO = '" & MySqlHelper.EscapeString(Trim(busquedaTel)) & "' AND CLI.STATUS=1 and (CLI.ID_CLIENTEREMOTO = 0 or CLI.ID_CLIENTEREMOTO IS NULL) limit 1;")
                    lbIDClienteSuc.Text = cnx.DevolverCAMPO(Me.Name, "select cli.id_sucursal " & _
                                                            " from cliente cli  " & _
                                                            " inner join telefono t on (t.id_telefono=cli.id_telefono AND t.id_sucursal = cli.id_telefonosucursal)  " & _
                                                            " WHERE t.TELEFONO = '" & MySqlHelper.EscapeString(Trim(busquedaTel)) & "' AND CLI.STATUS=1 and (CLI.ID_CLIENTEREMOTO = 0 or CLI.ID_CLIENTEREMOTO IS NULL) limit 1;")
                    buscarCliente(busquedaTel)
                Else
                    ' When busquedaGrid is set, the list is not opened for this one search, and
                    ' the flag is then reset so the next search shows it again.
                    If busquedaGrid = False Then
                        With mClassBuscaTel
                            .LlenarGrid(cnx.DataTable(" select id_cliente, cli.id_sucursal, concat(cli.NOMBRE,' ',ifnull(cli.apellido,'')) as NOMBRE, upper(CO.NOMBRE) AS COLONIA, cli.CALLE,cli.NUMERO,t.TELEFONO, cli.DETALLES " & _
                                                        " from cliente cli  " & _
                                                        " inner join telefono t on (t.id_telefono=cli.id_telefono AND t.id_sucursal = cli.id_telefonosucursal)  " & _
                                                        " LEFT join colonia co on (cli.ID_COLONIA = CO.ID_COLONIA and cli.id_coloniasucursal = co.id_sucursal) " & _
                                                        " WHERE t.TELEFONO = '" & MySqlHelper.EscapeString(Trim(busquedaTel)) & "' AND CLI.STATUS=1 and (cli.id_clienteremoto = 0 or cli.id_clienteremoto IS NULL) limit 1000;"))
                            ' Columns 0 and 1 are id_cliente and id_sucursal from the SELECT
                            ' order. They stay in the data for the selection but are hidden from
                            ' the user.
                            .m_DataGridView.Columns(0).Visible = False
                            .m_DataGridView.Columns(1).Visible = False
                            .showList()
                        End With
                    End If
                    busquedaGrid = False
                End If
                ' The trimmed number is written back after limpiaDatosCliente has run, so the
                ' searched telephone remains in the box.
                txtTelefono.Text = busquedaTel
            Else
                limpiaDatosCliente()
                txtTelefono.Text = busquedaTel
                txtExtension.Focus()
                registroNuevo = True
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "BusquedaCliente")
        End Try
    End Sub
    ''' <summary>
    ''' Same edit-tracking pattern as txtNombre, restricted to letters and without quotes.
    ''' </summary>
    Private Sub txtApellido_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtApellido.KeyPress
        funciones.TAB(e)
        funciones.SinComillas(txtApellido.Text, e)
        funciones.SoloLetras(e)
        If Char.IsLetterOrDigit(e.KeyChar) And encontrado Then
            If Not Trim(lbIDCliente.Text) = "" Then
                actualizar = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Allows any character except quotes, and marks the customer as edited.
    ''' </summary>
    Private Sub txtCalle_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        funciones.TAB(e)
        funciones.SinComillas(txtCalle.Text, e)
        If Char.IsLetterOrDigit(e.KeyChar) And encontrado Then
            If Not Trim(lbIDCliente.Text) = "" Then
                actualizar = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blocks dots and quotes in the street number before applying the edit-tracking rule.
    ''' </summary>
    Private Sub txtNumero_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero.KeyPress
        funciones.TAB(e)
        funciones.SinPunto(txtNumero.Text, e)
        funciones.SinComillas(txtNumero.Text, e)
        If Char.IsLetterOrDigit(e.KeyChar) And encontrado Then
            If Not Trim(lbIDCliente.Text) = "" Then
                actualizar = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blocks quotes in the interior number and marks the customer as edited.
    ''' </summary>
    Private Sub txtnumInt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtnumInt.KeyPress
        funciones.TAB(e)
        funciones.SinComillas(txtnumInt.Text, e)
        If Char.IsLetterOrDigit(e.KeyChar) And encontrado Then
            If Not Trim(lbIDCliente.Text) = "" Then
                actualizar = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Letters only and no quotes. Each accepted key changes the text and so starts the colonia
    ''' search in txtColonia_TextChanged.
    ''' </summary>
    Private Sub txtColonia_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtColonia.KeyPress
        funciones.TAB(e)
        funciones.SinComillas(txtColonia.Text, e)
        funciones.SoloLetras(e)
        If Char.IsLetterOrDigit(e.KeyChar) And encontrado Then
            If Not Trim(lbIDCliente.Text) = "" Then
                actualizar = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Digits only with no dot, and edits mark the loaded customer for update.
    ''' </summary>
    Private Sub txtCP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        funciones.TAB(e)
        funciones.SinPunto(txtCP.Text, e)
        funciones.SoloNumeros(e)
        If Char.IsLetterOrDigit(e.KeyChar) And encontrado Then
            If Not Trim(lbIDCliente.Text) = "" Then
                actualizar = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only Tab handling and edit tracking apply, since the combo box holds its own values.
    ''' </summary>
    Private Sub cmbLocalidad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbLocalidad.KeyPress
        funciones.TAB(e)
        If Char.IsLetterOrDigit(e.KeyChar) And encontrado Then
            If Not Trim(lbIDCliente.Text) = "" Then
                actualizar = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keys typed while the colonia list has focus are forwarded into txtColonia, so the user can
    ''' keep refining the search from the grid. Backspace drops the last character, so "ROMA"
    ''' becomes "ROM".
    ''' </summary>
    Private Sub gridColonia_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gridColonia.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtColonia.Text = txtColonia.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtColonia.Text.Length > 0 Then
                    txtColonia.Text = Mid(txtColonia.Text, 1, Len(txtColonia.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtColonia.Text = txtColonia.Text & " "
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "gridColonia_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Digits are appended to txtTelefono without searching. Escape clears the customer and
    ''' searches with the current number. Backspace removes a digit, clears busquedaGrid and
    ''' searches again. Enter sets busquedaGrid to True so that BusquedaCliente, if reached, skips
    ''' reopening the list. MsgCortesia runs after each search.
    ''' </summary>
    Private Sub gridTelefono_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gridTelefono.KeyPress
        Try
            If Char.IsNumber(e.KeyChar) Then
                txtTelefono.Text = txtTelefono.Text & e.KeyChar
            ElseIf e.KeyChar = ChrW(Keys.Escape) Then
                cliente.limpiaVariablesCliente()
                lbIDCliente.Text = ""
                lbIDClienteSuc.Text = ""
                buscarCliente(txtTelefono.Text)
                MsgCortesia()
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtTelefono.Text.Length > 0 Then
                    txtTelefono.Text = Mid(txtTelefono.Text, 1, Len(txtTelefono.Text) - 1)
                    busquedaGrid = False
                    buscarCliente(txtTelefono.Text)
                    MsgCortesia()
                End If
            ElseIf e.KeyChar = Chr(13) Then
                busquedaGrid = True
                buscarCliente(txtTelefono.Text)
                MsgCortesia()
            End If

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "gridTelefono_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Any change clears the selected colonia and resets the postal code to "0". A search runs only
    ''' when both busquedaColonia and busquedaGrid are False and the text is not empty. It matches
    ''' colonias whose name contains the text, so "ROM" matches any name containing ROM, and the NUM
    ''' and id_sucursal columns are hidden.
    ''' </summary>
    Private Sub txtColonia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtColonia.TextChanged

        Try
            lbIDColonia.Text = ""
            lbIDColSuc.Text = ""
            txtCP.Text = "0"
            If busquedaColonia = False Then
                If busquedaGrid = False Then
                    With mClassBuscaColonia

                        If txtColonia.Text.Length > 0 Then
                            .LlenarGrid(cnx.DataTable(" SELECT ID_COLONIA as NUM,c.id_sucursal/*C.ID_CPSUCURSAL*/,UPPER(NOMBRE) AS COLONIA, CI.CIUDAD, CP FROM colonia C " & _
                                                    " INNER JOIN CP ON (CP.ID_CP = C.ID_CP AND CP.ID_SUCURSALALTA = C.ID_CPSUCURSAL) " & _
                                                    " INNER JOIN ciudad ci on (ci.id_ciudad = cp.id_ciudad) " & _
                                                    " WHERE C.STATUS=1 and NOMBRE LIKE '%" & MySqlHelper.EscapeString(Trim(txtColonia.Text)) & "%' ; "))
                            .m_DataGridView.Columns(0).Visible = False
                            .m_DataGridView.Columns(1).Visible = False
                            .showList()
                        Else
                            lbIDColonia.Text = ""
                            lbIDColSuc.Text = ""
                            txtCP.Text = "0"
                        End If
                    End With 'Busqueda de colonia para que salga de inmediato la busqueda
                End If

            End If
            ' Both flags are cleared after every change, so setting either one before changing the
            ' text suppresses the search for that single change only.
            busquedaColonia = False
            busquedaGrid = False
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "txtColonia_TextChanged")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "txtColonia_TextChanged")
        End Try
    End Sub

End Class
