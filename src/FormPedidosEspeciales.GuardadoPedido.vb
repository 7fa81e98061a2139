' Captures and saves special orders (pedidos especiales) from a form, and also handles card
' payments, client and article lookups, and keyboard and exit handling. Saving goes from the
' toolbar handlers through validaciones, a minimum-deposit check, the header insert or update, the
' detail rows and the roll-stock reduction (written in one transaction), and finally the deposit.
' Each step runs only if the one before it succeeded. The private flag errorActualizarPedido
' carries header and detail failures back to the handlers. validaciones returns True when a check
' fails, so callers stop on True.
Imports WindowsApplication1.ClassBusquedas
Imports WindowsApplication1.ModuloVariablesGlobales
Imports Newtonsoft.Json
Partial Public Class FormPedidosEspeciales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the amount typed in txtEfectivo to the card-payment row (payment type 2) of gridPagos,
    ''' and creates that row if it does not exist yet. A lone "." is rejected before CDec can fail
    ''' on it. Errors are logged under the name "btnTarjeta_Click", not under this method's name.
    ''' </summary>
    Private Sub pagoTarjeta()
        Dim pago As Decimal = 0

        Try
            Dim pos As Integer
            If Trim(txtEfectivo.Text).Length > 0 Then

                If Trim(txtEfectivo.Text) = "." Then
                    txtEfectivo.Focus()
                    Exit Sub
                End If

                If CDec(txtEfectivo.Text) <= txtTotalVenta.Text Then

                    ' Looks up the grid row whose id_tipopagoventa is 2, so repeated card payments
                    ' add to one row instead of adding new rows.
                    pos = funciones.regresarPosicion(2, "id_tipopagoventa", gridPagos)
                    If pos >= 0 Then
                        pago = gridPagos.Item("IMPORTE", pos).Value + CDec(txtEfectivo.Text)
                        ' The combined card total is checked again here. For example, with a sale
                        ' of 500, an existing card row of 300 and a new entry of 250, the sum is
                        ' 550, so the method exits and the grid stays unchanged.
                        If pago > CDec(txtTotalVenta.Text) Then
                            txtEfectivo.Focus()
                            Exit Sub
                        End If
                        gridPagos.Item("IMPORTE", pos).Value = pago
                        gridPagos.Item("IMPORTEREAL", pos).Value = pago
                    Else
                        ' A new row stores the typed text in both IMPORTE and IMPORTEREAL. This
                        ' branch has no check beyond the earlier comparison with the sale total.
                        gridPagos.Rows.Add(2, "PAGO CON TARJETA", txtEfectivo.Text, txtEfectivo.Text)
                    End If

                    If btnTarjeta.Enabled = True Then
                        ' The outstanding amount is lowered only while it is still positive, and
                        ' only when the card button is enabled.
                        If CDec(txtFaltante.Text) > 0 Then
                            txtFaltante.Text = CDec(txtFaltante.Text) - CDec(txtEfectivo.Text)
                        End If
                    End If

                    ' The change is recalculated, and the operation-number fields are shown for
                    ' the card reference after the grid has been updated.
                    calcularCambio()
                    lbOperacion.Visible = True
                    txtOperacion.Visible = True
                Else
                    ShowMessage.ShowMsg("EL IMPORTE TOTAL RECIBIDO " & vbCrLf & _
                                "NO PUEDE SER MAYOR AL TOTAL DE LA VENTA.", ShowMsgImage.Alert)
                    txtEfectivo.Focus()
                    Exit Sub


                End If
            Else
                txtEfectivo.Focus()
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnTarjeta_Click")
        End Try
    End Sub

    Private Sub btnAgregarCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregarCliente.Click
        Try
            FormAltaClientesAdministrativo.formularioRetorna = Me.Name
            FormAltaClientesAdministrativo.ShowDialog()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnAgregarCliente_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Escape works in layers: it closes the card panel (and brings back the payment-method panel),
    ''' then the deposits panel, then the payment-method panel. Only when none of these is open does
    ''' it go on to close the form.
    ''' </summary>
    Private Sub FormPedidosEspeciales_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try
            If e.KeyCode = (Keys.Escape) Then
                If pnlTarjeta.Visible = True Then
                    pnlTarjeta.Visible = False
                    pnlFormaPago.Visible = True
                    Exit Sub
                End If
                If pnlAnticipos.Visible = True Then
                    pnlAnticipos.Visible = False
                    Exit Sub
                End If

                If pnlFormaPago.Visible = True Then
                    pnlFormaPago.Visible = False
                    Exit Sub
                End If

                ' Closing with items still in the product grid needs confirmation. Answering No
                ' keeps the form open.
                If gridProducto.Rows.Count > 0 Then
                    If ShowMessage.ShowMsg("CONFIRMACION DE CIERRE", "HAY ARTICULOS EN EL PEDIDO¿ DESEA CERRAR LA ORDEN DE PEDIDO?", _
                                           ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then
                        Exit Sub
                    End If
                End If

                Me.Close()
            End If

            ' F1 opens the card panel only while the payment-method panel is showing.
            If e.KeyCode = Keys.F1 And pnlFormaPago.Visible = True Then
                pnlTarjeta.Visible = True
            End If
            Select Case e.KeyCode
                Case Keys.F1 And pnlFormaPago.Visible = True
                    btnPagoEfectivo_Click(sender, e)
                Case Keys.F9 And pnlFormaPago.Visible = True
                    btnPagoTarjeta_Click(sender, e)
                Case Keys.F12 And pnlFormaPago.Visible = True
                    btnEfectivoTarjeta_Click(sender, e)
            End Select


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormPedidosEspeciales_KeyDown")
        End Try

    End Sub

    Private Sub FormPedidosEspeciales_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    ''' <summary>
    ''' The exit button closes an open card panel first. Like Escape, it asks before closing the
    ''' form when items are loaded.
    ''' </summary>
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Try
            If pnlTarjeta.Visible = True Then
                pnlTarjeta.Visible = False
                Exit Sub
            End If
            If gridProducto.Rows.Count > 0 Then
                If ShowMessage.ShowMsg("CONFIRMACION DE CIERRE", "HAY ARTICULOS EN EL PEDIDO¿ DESEA CERRAR LA ORDEN DE PEDIDO?", _
                                       ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then
                    Exit Sub
                End If
            End If
            Me.Close()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSSalir_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the client form without blocking, tells it which form to return to, and copies the
    ''' current client ID and client branch ID into it before asking it to search.
    ''' </summary>
    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Try
            ' Busqueda de clientes 
            FormAltaClientesAdministrativo.Show()
            FormAltaClientesAdministrativo.formularioRetorna = Me.Name
            FormAltaClientesAdministrativo.lblIDCliente.Text = lblIdCliente.Text
            FormAltaClientesAdministrativo.lblIDClienteSuc.Text = lblIdClienteSucursal.Text
            FormAltaClientesAdministrativo.Buscarcliente()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        End Try

    End Sub

    Private Sub txtCantidad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    ''' <summary>
    ''' Filters typing in the quantity box to digits and at most one decimal point. funciones.TAB
    ''' comes first so it sees the key before the number filters do.
    ''' </summary>
    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCantidad.Text, e)

    End Sub


    Private Sub txtAnticipo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtAnticipoDado.Text, e)
    End Sub

    Private Sub btnProducto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProducto.Click

        ' Lets the user pick an article into lblIdArticulo and txtProducto, then fills its price.
        ' The connection is closed afterwards because obtenerPrecioArticulo leaves it for the
        ' caller.
        MuestraArticulo(DataTableArticulos(False), lblIdArticulo, txtProducto, 0, 1, Me, 5, Nothing, 0)
        txtPrecio.Text = obtenerPrecioArticulo()
        cnx.Desconectar()
        txtCantidad.Focus()

    End Sub

    Private Sub btnAgregarProducto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregarProducto.Click

        ' The total is recalculated after each added item, so the minimum-deposit check in
        ' TSGuardar_Click sees the current total.
        agregarProducto()

        calcularTotal()
        txtProducto.Focus()

    End Sub

    Private Sub FormPedidosEspeciales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The branch list joins the server branch, shown as 'ADMINISTRATIVO', with every active
        ' branch that sells. It is filled before limpiar so that the clear step can reset a
        ' populated combo.
        cnx.LlenarCombo("SELECT id_sucursal,'ADMINISTRATIVO' AS nombre FROM sucursal WHERE servidor = 1 UNION SELECT id_sucursal,nombre FROM sucursal " & _
                        "WHERE venta = 1 AND status = 1;", cmbSucursal, "nombre", "id_sucursal")
        limpiar()
        funciones.AlternarColoresGrid(gridProducto)
        obtenerID()

    End Sub


    Private Sub btnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpiar.Click
        limpiar()

    End Sub

    ''' <summary>
    ''' Saves a new order. The sequence is validation, minimum-deposit check, confirmation, header
    ''' insert, detail rows and stock, then the deposit.
    ''' </summary>
    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        Dim Display As String

        If validaciones() Then Exit Sub

        Dim anticipo As Decimal = 0
        Dim articulos As Decimal = 0
        Dim total As Decimal = 0
        Dim existeId As Integer
        Dim reader As MySql.Data.MySqlClient.MySqlDataReader

        ' An empty total is treated as 0. With a total of 0, any positive deposit skips the
        ' minimum check below.
        If txtTotal.Text.Trim <> "" Then
            total = txtTotal.Text
        End If

        ' The minimum-deposit rule applies only when the deposit does not exceed the total. A
        ' deposit above the total skips it.
        If CDec(txtAnticipoDado.Text) <= total Then
            Display = " SELECT valor FROM configuracionesauditoria WHERE configuracion LIKE '%PEDIDO_ESPECIAL_ANTICIPO_MINIMO%'"
            reader = cnx.consulta(Display)

            If reader.HasRows Then
                reader.Read()
                anticipo = reader.GetValue(0)
                'validación para articulos distintos a rollos que no se validan.... excepto bases marca id 598
                For pos As Integer = 0 To gridProducto.Rows.Count - 1
                    If gridProducto.Rows(pos).Cells("id_articulo").Value = 598 Then
                        articulos = articulos + gridProducto.Rows(pos).Cells("cantidad").Value
                    End If

                Next

                ' When no 598 items are present, the minimum is applied once (multiplier 1)
                ' instead of becoming 0.
                If articulos = 0 Then
                    articulos = 1
                End If

                ' For example, with a configured minimum of 200 and a total of 150, the minimum
                ' becomes 90, and with no 598 items the deposit must be at least 90. With a
                ' minimum of 200, a total of 1000 and three 598 units, it must be at least 600.
                If anticipo > total Then
                    'Si el anticipo minimo es mayor al total del pedido, entonces que el anticipo minimo sea el 60% del total del pedido
                    anticipo = total * 0.6
                End If

                If CDec(txtAnticipoDado.Text) < (anticipo * articulos) Then
                    ShowMessage.ShowMsg("EL ANTICIPO MINIMO TIENE QUE SER DE " & (anticipo * articulos))
                    reader.Close()
                    cnx.Desconectar()
                    Exit Sub
                End If

            End If
            reader.Close()
            cnx.Desconectar()

        End If

        If ShowMessage.ShowMsg("GUARDAR PEDIDO ESPECIAL", "¿DESEA GUARDAR ESTE PEDIDO?", _
                                ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If
        ' guardarPedido returns the new order ID, or 0 on any failure.
        existeId = guardarPedido()

        If existeId = 0 Then
            ShowMessage.ShowMsg("HA OCURRIDO UN PROBLEMA AL GUARDAR EL PEDIDO,COMUNIQUESE CON EL DEPARTAMENTO DE SISTEMAS.")
            Exit Sub
        End If

        ' Detail rows and the deposit are keyed by the new order ID and the current branch, so
        ' they must follow the insert. A failed detail save stops before the deposit.
        errorActualizarPedido = False
        guardarArticulo(existeId, "")
        If errorActualizarPedido Then
            ShowMessage.ShowMsg("HA OCURRIDO UN PROBLEMA AL GUARDAR LOS ARTICULOS DEL PEDIDO,COMUNIQUESE CON EL DEPARTAMENTO DE SISTEMAS.")
            Exit Sub
        End If
        ' The deposit is saved only after the detail rows succeeded, and it uses the new order ID
        ' and the current branch.
        guardarAnticipo(existeId, txtAnticipoDado.Text, IDSucursal, True)

        ShowMessage.ShowMsg("EL PEDIDO HA SIDO REGISTRADO", ShowMsgImage.Alert)
        limpiar()

    End Sub

    ''' <summary>
    ''' Inserts the order header and returns the generated ID. The order is marked paid when the
    ''' deposit covers the total. For example, a deposit of 1000 on a total of 1000 gives pagado =
    ''' 1.
    ''' </summary>
    Private Function guardarPedido() As Integer
        Dim ID As Integer
        Dim Display As String = ""
        Dim adicional As String
        adicional = " ,pagado = 0"
        Try
            If CDec(txtAnticipoDado.Text) >= CDec(txtTotal.Text) Then
                adicional = " ,pagado = 1"
            End If

            ' Commas are removed from the total so that a formatted value such as "1,250.00" is
            ' stored as 1250.00. The delivery timestamp joins the picker's date with the hour text
            ' of cmbHorarios.
            Display = "INSERT INTO pedidoespecial SET id_sucursal = '" & IDSucursal & "'" & _
                      " ,id_cliente = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(lblIdCliente.Text) & "'" & _
                      " ,id_clientesucursal = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(lblIdClienteSucursal.Text) & "'" & _
                      " ,pagototal = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtTotal.Text.Replace(",", "")) & "'" & _
                      " ,id_usuario = '" & IDUsuario & "'" & _
                      " ,id_usuariosucursal = '" & IDUsuarioSucursal & "'" & _
                      " ,observaciones= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtObservaciones.Text) & "'" & _
                      " ,fechaalta = NOW()" & _
                      " ,fechaentrega = '" & funciones.ConvertirFechaaMysql(dtFechaEntrega.Value) & " " & funciones.ConvertirHoraaMysql(cmbHorarios.Text) & "'" & _
                      " ,id_sucursalenviar = '" & cmbSucursal.SelectedValue & "'" & _
                      " ,callcenter = 1" & _
                      adicional
            ' The True argument asks manipuladorDatos for the inserted row's ID, which is then
            ' written to the audit log (Bitacora) and returned.
            ID = cnx.manipuladorDatos(Display, True)
            cnx.Bitacora(ID, "PEDIDOESPECIAL", "INSERT")
            guardarPedido = ID

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "guardarPedido")
            ' Returning 0 tells TSGuardar_Click to show the error and stop before any detail rows
            ' are written.
            guardarPedido = 0
        End Try

    End Function

    ''' <summary>
    ''' Only rows marked "1" are inserted, so rows already saved are not duplicated when modifying.
    ''' An empty branch falls back to the current branch and fills both branch columns. The rows and
    ''' the stock reduction are saved in one transaction; a failure saves none of them and sets
    ''' errorActualizarPedido for the caller.
    ''' </summary>
    Private Sub guardarArticulo(ByVal ID As Integer, Optional ByVal sucursal As String = "")
        Dim Display As String
        Dim articulos, i As Integer

        Try
            Display = ""
            articulos = 0

            ' The same branch value is written to both id_sucursal and id_pedidoespecialsucursal
            ' on each detail row.
            If sucursal = "" Then
                sucursal = IDSucursal
            End If

            ' Opens a separate transactional connection. Every insert below, and the stock update,
            ' must use the ...ConTransaccion call so that they commit or roll back together.
            cnx.ConectarTransaccion()
            cnx.iniciarTransaccion()
            For Each row As DataGridViewRow In gridProducto.Rows
                If row.Cells("modificado").Value = "1" Then 'si fue una producto nuevo

                    Display = "INSERT INTO pedidoespecialdetalle SET id_sucursal = '" & sucursal & "'" & _
                     " ,id_pedidoespecial = '" & ID & "'" & _
                     " ,id_pedidoespecialsucursal = '" & sucursal & "'" & _
                     " ,id_articulo = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(row.Cells("id_articulo").Value)) & "'" & _
                     " ,cantidad = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(row.Cells("cantidad").Value)) & "'" & _
                     " ,costo = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(row.Cells("precio").Value)) & "'" & _
               " ,fechaalta = NOW()"
                    i = cnx.manipuladorDatosConTransaccion(Display, True)
                    ' Only new rows of article 598 count toward the stock reduction, so rows saved
                    ' earlier are not subtracted again.
                    If row.Cells("id_articulo").Value = 598 Then
                        articulos = articulos + CInt(row.Cells("cantidad").Value)
                    End If

                    ' Two audit-log entries are written per row: one keyed by the order ID and one
                    ' by the new detail row's ID.
                    cnx.Bitacora(ID, "PEDIDOESPECIALDETALLE", "INSERT, CODIGO DE LA ORDEN")
                    cnx.Bitacora(i, "PEDIDOESPECIALDETALLE", "INSERT ,CODIGO DEL ARTICULO")
                End If
            Next
            ' Stock is reduced once, after the loop, and also when the count is 0. An exception
            ' mid-loop rolls back the earlier rows and skips the reduction.
            ReducirExistenciaRollos(articulos)
            cnx.finalizarTransaccion()
            cnx.DesconectarTransaccion()

        Catch ex As Exception
            ' The rollback undoes every detail insert from this call. The flag lets the caller
            ' skip saving the deposit.
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "guardarArticulo")
            errorActualizarPedido = True

        End Try

    End Sub

    ''' <summary>
    ''' Subtracts the roll count from the "ROLLOS PARA VENTA" global setting and records the branch
    ''' that changed it. For example, 3 becomes "valor - 3". It runs on the transactional
    ''' connection, so it must be called while guardarArticulo's transaction is open.
    ''' </summary>
    Private Sub ReducirExistenciaRollos(ByVal cantidad As String)
        cnx.manipuladorDatosConTransaccion("UPDATE variablessistemaglobales SET valor = valor - " & cantidad & ", id_sucursalactualiza = '" & ModuloVariablesGlobales.IDSucursal & "' WHERE configuracion LIKE '%ROLLOS PARA VENTA%'", False)
    End Sub

    ''' <summary>
    ''' Returns True as soon as a check fails, after showing the message for that check. Checks run
    ''' in order: destination branch, at least one item, client name, phone, delivery checkbox,
    ''' two-hour lead time, selected time slot. An exception is logged and returns False, so the
    ''' caller goes on saving.
    ''' </summary>
    Private Function validaciones()
        Try
            If cmbSucursal.SelectedValue = Nothing Then
                ShowMessage.ShowMsg("PORFAVOR SELECCIONE LA SUCURSAL DONDE SE ENVIARA EL PEDIDO")
                Return True
            End If
            If gridProducto.Rows.Count <= 0 Then
                ShowMessage.ShowMsg("DEBE HABER ARTICULOS AGREGADOS PARA SU VENTA EN EL PEDIDO." & vbCrLf & "PORFAVOR AGREGUE UNO O MAS ARTICULOS.")
                Return True
            End If
            If Trim(txtNombre.Text).Length <= 0 Then
                ShowMessage.ShowMsg("PORFAVOR SELECCIONE UN CLIENTE PARA REALIZAR LA VENTA")
                Return True
            End If
            If Trim(txtTelefono.Text).Length <= 0 Then
                ShowMessage.ShowMsg("PORFAVOR SELECCION UN TELEFONO DEL CLIENTE")
                Return True
            End If

            If chkEntrega.Checked = False Then
                ShowMessage.ShowMsg("PORFAVOR SELECCIONE UNA FECHA Y HORA DE ENTREGA DEL PEDIDO")
                Return True
            End If

            ' ValidateHora returns True when the chosen delivery time is too soon for a roll,
            ' according to the message.
            If ValidateHora() Then
                ShowMessage.ShowMsg("ATENCION, ROLLO NECESITA 2 HORAS MINIMO PARA PODER SER ENTREGADO EN SUCURSAL, PORFAVOR SELECCIONE OTRO HORARIO")
                Return True
            End If

            If cmbHorarios.SelectedValue = 0 Then
                ShowMessage.ShowMsg("SELECCIONE UN HORARIO DE ENTREGA PORFAVOR.")
                Return True
            End If

            Return (False)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "validaciones")
            Return (False)
        End Try

    End Function

    ''' <summary>
    ''' The stored original roll value is reset to "0" before the order is loaded, so values from an
    ''' earlier order are not carried over. The client is then loaded for that order.
    ''' </summary>
    Private Sub btnbuscarPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbuscarPedido.Click
        ValorOriginalRollos = "0"
        buscarPedido()
        buscarCliente(True)

    End Sub

    ''' <summary>
    ''' Date and time can be edited only while delivery is checked, and validaciones rejects the
    ''' order when it is not checked.
    ''' </summary>
    Private Sub chkEntrega_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEntrega.CheckedChanged
        dtFechaEntrega.Enabled = chkEntrega.Checked
        cmbHorarios.Enabled = chkEntrega.Checked
    End Sub

    ''' <summary>
    ''' Updates an existing order. The header update runs first, and the items are updated only if
    ''' the header succeeded. Any failure stops the process before the deposit is changed.
    ''' </summary>
    Private Sub TSModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSModificar.Click
        Dim actualizable As Boolean

        If validaciones() Then Exit Sub
        If ShowMessage.ShowMsg("MODIFICAR PEDIDO ESPECIAL", "¿DESEA MODIFICAR ESTE PEDIDO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If
        actualizable = False
        ' The order can be updated only if at least one grid row has a modificado value other than
        ' "3". A grid made only of "3" rows is treated as having no items.
        For Each row As DataGridViewRow In gridProducto.Rows
            If row.Cells("modificado").Value <> "3" Then
                actualizable = True
            End If
        Next

        If actualizable Then
            actualizarPedido()
            ' errorActualizarPedido is reset by actualizarPedido and checked after both steps, so
            ' a failure in either one is reported here.
            If Not errorActualizarPedido Then actualizarArticulos()
            If errorActualizarPedido Then
                ShowMessage.ShowMsg("HA OCURRIDO UN PROBLEMA AL MODIFICAR EL PEDIDO,COMUNIQUESE CON EL DEPARTAMENTO DE SISTEMAS.")
                Exit Sub
            End If
            actualizarAnticipo()
        Else
            ShowMessage.ShowMsg("DEBE HABER ARTICULOS EN EL PEDIDO PARA QUE PUEDA SER MODIFICADO")
            Exit Sub
        End If

        ' This is an exact text comparison, so any text other than "0.00" shows the message about
        ' taking the ticket.
        If txtAnticipoDado.Text <> "0.00" Then
            ShowMessage.ShowMsg("LA MODIFICACION HA SIDO REALIZADA, PORFAVOR TOME EL TICKET")
        Else
            ShowMessage.ShowMsg("LA MODIFICACION HA SIDO REALIZADA")
        End If
        limpiar()
    End Sub

    ''' <summary>
    ''' Shared failure flag. actualizarPedido resets it, and guardarArticulo only sets it, so
    ''' TSGuardar_Click clears it before calling guardarArticulo.
    ''' </summary>
    Private errorActualizarPedido As Boolean

    Private Sub actualizarPedido()
        Dim Display As String
        Dim adicional As String
        errorActualizarPedido = False
        Try
            Display = ""
            adicional = " ,pagado = 0"
            ' Paid status counts both earlier deposits and the new one. For example, with a total
            ' of 1000, 600 already paid and 400 now, the sum is 1000 and pagado = 1.
            Dim anticipo As Decimal = CDec(txtAnticipoDado.Text) + CDec(txtAnticipoTotales.Text)
            If anticipo >= CDec(txtTotal.Text) Then
                adicional = " ,pagado = 1"
            End If
            ' The WHERE clause matches both the order ID and the order's branch ID, because orders
            ' are keyed by the pair.
            Display = " UPDATE pedidoespecial SET pagototal = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtTotal.Text.Replace(",", "")) & "'" & _
                      " ,id_cliente = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(lblIdCliente.Text) & "'" & _
                      " ,id_clientesucursal = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(lblIdClienteSucursal.Text) & "'" & _
                      " ,id_usuarioactualiza = '" & IDUsuario & "'" & _
                      " ,id_sucursalactualiza = '" & IDSucursal & "'" & _
                      " ,actualizacion = NOW()" & _
                      " ,id_sucursalenviar = '" & cmbSucursal.SelectedValue & "'" & _
                      " ,observaciones = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtObservaciones.Text) & "'" & _
                      " ,id_sucursalenviar = '" & cmbSucursal.SelectedValue & "'" & _
                      " ,fechaentrega = '" & funciones.ConvertirFechaaMysql(dtFechaEntrega.Value) & " " & funciones.ConvertirHoraaMysql(cmbHorarios.Text) & "'" & _
                      adicional & _
                      " WHERE id_pedidoespecial = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(lblIdOrden.Text) & "' AND id_sucursal = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtIdOrdenSucursal.Text) & "'"
            cnx.manipuladorDatos(Display, False)

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "actualizarPedido")
            ' Sets the flag so that TSModificar_Click skips the item update and the deposit
            ' update.
            errorActualizarPedido = True

        End Try

    End Sub

End Class
