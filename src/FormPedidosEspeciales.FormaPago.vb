' Handles the payment stage of a special order, saves edited order lines, and sets up the form's
' search grids and combo when it is first shown. btnCobrar opens pnlFormaPago, where the user
' picks cash, card or mixed payment. Each choice calls limpiarFormaPago and then sets up
' pnlTarjeta. btnEfectivo adds cash to gridPagos and lowers txtFaltante, and btnGuardar turns the
' amount received into txtAnticipoDado and lblIdTipoPago. Amounts are kept as text in the form's
' text boxes and parsed with CDec or CDbl each time, so a value that does not parse throws, and
' the handler's Catch logs it.
Imports System.Math
Imports System.Runtime.InteropServices
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json


Partial Public Class FormPedidosEspeciales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The value in "modificado" picks the action for each row: 1 calls guardarArticulo, 2 rewrites
    ''' the quantity and adjusts stock, 3 sets status 0. Rows with any other value are left alone.
    ''' One failure stops the loop; it is logged and flagged in errorActualizarPedido for the caller.
    ''' </summary>
    Private Sub actualizarArticulos()
        Try
            Dim query = ""
            Dim row As DataGridViewRow
            For Each row In Me.gridProducto.Rows
                Select Case (row.Cells("modificado").Value)
                    Case "1"
                        ' guardarArticulo gets only the order ids, not the current row, so this
                        ' branch does not pass the row's own values.
                        guardarArticulo(lblIdOrden.Text, txtIdOrdenSucursal.Text)
                    Case "2"
                        ' Quantity and key values go through textoSql before being quoted. The
                        ' session ids IDUsuario, IDUsuarioSucursal and IDSucursal are put in as
                        ' they are.
                        query = "UPDATE pedidoespecialdetalle SET cantidad = '" & textoSql(row.Cells("cantidad").Value) & "'" & " ,actualizacion = NOW()" & " ,id_usuarioactualiza = '" & IDUsuario & "'" & " ,id_usuariosucursalactualiza = '" & IDUsuarioSucursal & "'" & " ,id_sucursalactualiza = '" & IDSucursal & "'" & " WHERE id_articulo = '" & textoSql(row.Cells("id_articulo").Value) & "' AND id_pedidoespecial = '" & textoSql(lblIdOrden.Text) & "' AND id_pedidoespecialsucursal = '" & textoSql(txtIdOrdenSucursal.Text) & "'"
                        cnx.manipuladorDatos(query, False)

                        ' The global stock drops by the new quantity minus ValorOriginalRollos.
                        ' Example: new quantity 5 and original 3 lowers valor by 2, and new
                        ' quantity 1 raises it by 2. LIKE with wildcards on both sides matches any
                        ' configuration whose name contains the text.
                        cnx.manipuladorDatos("UPDATE variablessistemaglobales SET valor = valor - " & (CInt(row.Cells("cantidad").Value) - ValorOriginalRollos) & ", id_sucursalactualiza = '" & IDSucursal & "' WHERE configuracion LIKE '%ROLLOS PARA VENTA%'", False)
                    Case "3"
                        ' Status 0 marks the line in place instead of deleting the record.
                        query = "UPDATE pedidoespecialdetalle SET status = 0 " & ",actualizacion = NOW() " & ",id_usuarioactualiza = '" & IDUsuario & "'" & " ,id_usuariosucursalactualiza = '" & IDUsuarioSucursal & "'" & " ,id_sucursalactualiza = '" & IDSucursal & "'" & " WHERE id_articulo = '" & textoSql(row.Cells("id_articulo").Value) & "' AND id_pedidoespecial = '" & textoSql(lblIdOrden.Text) & "' AND id_pedidoespecialsucursal = '" & textoSql(txtIdOrdenSucursal.Text) & "'"
                        cnx.manipuladorDatos(query, False)
                End Select
            Next row
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name(), "actualizarArticulos")
            ' Rows written before the failure stay written, because each statement runs on its
            ' own.
            errorActualizarPedido = True
        End Try
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing into an empty string, so null cells become '' in the query.
    ''' EscapeString then escapes quotes and backslashes for a MySQL string literal.
    ''' </summary>
    Private Function textoSql(valor As Object) As String
        Return MySqlHelper.EscapeString(Convert.ToString(valor))
    End Function


    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        ' The whole order is deleted from the toolbar button, with no confirmation here.
        eliminarPedido()
    End Sub

    Private Sub gridProducto_KeyDown(sender As Object, e As KeyEventArgs) Handles gridProducto.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                ' The Delete key on the product grid removes an article through deleteArticulo.
                deleteArticulo()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name(), "gridProducto_KeyDown")
        End Try
    End Sub

    Private Sub btnRegresar_Click(sender As Object, e As EventArgs) Handles btnRegresar.Click
        ' Goes back from the amount entry panel to the payment method panel.
        pnlTarjeta.Visible = False
        pnlFormaPago.Visible = True

    End Sub
    'BOTON REALIZAR VENTA BTNCOBRAR
    Private Sub btnTarjeta_Click(sender As Object, e As EventArgs) Handles btnCobrar.Click
        'se valida que el grid cuente con registros antes de mostrar el panel de pago
        If gridProducto.Rows.Count <= 0 Then
            ' Payment panels never open for an empty order.
            ShowMessage.ShowMsg("DEBE HABER ARTICULOS AGREGADOS PARA SU VENTA EN EL PEDIDO" & vbCrLf & " PORFAVOR AGREGUE UNO O MAS ARTICULOS")
        Else
            ' Call-center sales leave cash as the only way to pay. Nothing in this file enables
            ' these two buttons again.
            If callCenter Then
                btnPagoTarjeta.Enabled = False
                btnEfectivoTarjeta.Enabled = False
            End If
            pnlFormaPago.Visible = True

            funciones.Centrar(pnlFormaPago)
        End If
    End Sub

    Private Sub pbtn_cerrar_Click(sender As Object, e As EventArgs)
        pnlTarjeta.Visible = False
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        pnlTarjeta.Visible = False
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Try
            Dim total As Decimal
            ' OrElse keeps CDec from running on an empty box. Text that is not a number still
            ' throws and is only logged.
            If txtTotalRecibido.Text.Length <= 0 OrElse CDec(txtTotalRecibido.Text) <= 0 Then
                ShowMessage.ShowMsg("PORFAVOR, CAPTURE EL IMPORTE RECIBIDO")
                txtEfectivo.Focus()
                Exit Sub
            End If
            ''validar que el numero de operacion no este vacio cuando es una venta con tarjeta
            If Trim(txtOperacion.Text).Length = 0 And txtOperacion.Visible = True Then
                ' The operation number is required only when txtOperacion is visible, which
                ' happens only in card mode.
                ShowMessage.ShowMsg("PORFAVOR,INGRESA EL NÚMERO DE OPERACIÓN " & vbCrLf & vbCrLf & "QUE VIENE EN EL TICKET DE LA TERMINAL BANCARIA.", ShowMsgImage.Alert)
                Exit Sub
            End If
            total = 0
            ' Example: sale 500, received 600, no earlier advance, so the advance is 500 and the
            ' excess is not counted.
            If CDec(txtTotalRecibido.Text) > CDec(txtTotalVenta.Text) And CDec(txtAnticipoTotales.Text) <= 0 Then
                txtAnticipoDado.Text = CDec(txtTotalVenta.Text)
            Else
                ' With an earlier advance, the two are added. Example: sale 500, earlier 200,
                ' received 400 gives 600, which is over by 100, so the advance becomes 400 − 100 =
                ' 300. Receiving 200 gives 400 ≤ 500, so the advance is the full 200.
                total = CDec(txtTotalRecibido.Text) + CDec(txtAnticipoTotales.Text)
                If total > CDec(txtTotalVenta.Text) Then
                    txtAnticipoDado.Text = CDbl(txtTotalRecibido.Text) - (total - CDec(txtTotalVenta.Text))
                Else
                    txtAnticipoDado.Text = txtTotalRecibido.Text
                End If
            End If
            pnlTarjeta.Visible = False
            lblTotalPagado.Text = txtTotalRecibido.Text
            ' The mode label set by the method buttons becomes the payment type id: cash 1, card
            ' 2, mixed 3. Any other label leaves lblIdTipoPago as it was.
            Select Case lblFormaPago.Text
                Case "PAGO EN EFECTIVO"
                    lblIdTipoPago.Text = "1"
                Case "PAGO CON TARJETA"
                    lblIdTipoPago.Text = "2"
                Case "PAGO EN EFECTIVO O TARJETA"
                    lblIdTipoPago.Text = "3"
            End Select

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name(), "btnGuardar_Click")
        End Try
    End Sub

    Private Sub btnPagoSalir_Click(sender As Object, e As EventArgs) Handles btnPagoSalir.Click
        ' Closes the method panel without changing any payment data.
        pnlFormaPago.Visible = False
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        pnlFormaPago.Visible = False

    End Sub

    Private Sub btnPagoEfectivo_Click(sender As Object, e As EventArgs) Handles btnPagoEfectivo.Click
        Try
            ' Clears the earlier payment grid and totals first, so switching modes never mixes
            ' entries.
            limpiarFormaPago()
            pnlFormaPago.Visible = False
            pnlTarjeta.Visible = True
            btnTarjeta.Enabled = False
            btnEfectivo.Visible = True
            txtEfectivo.Enabled = True
            lbOperacion.Visible = False
            txtOperacion.Visible = False
            chkOxxo.Visible = True
            pbOxxo.Visible = True
            lblFormaPago.Text = "PAGO EN EFECTIVO"
            pnlTarjeta.Visible = True
            funciones.Centrar(pnlTarjeta)
            txtEfectivo.Focus()
            ' Removes a leading "$" and reformats with thousands separators. Example: "$1234.5"
            ' becomes "1,234.50".
            Me.txtTotalVenta.Text = Format((CDbl(Me.txtTotal.Text.TrimStart("$")) * 1), "##,##0.00")
            ' Faltante starts at sale minus advance only when the advance is above zero and below
            ' the total. Otherwise it stays at the 0.00 set by limpiarFormaPago.
            If CDec(txtAnticipoDado.Text) > 0 Then
                If CDec(txtAnticipoDado.Text) < CDec(txtTotal.Text) Then
                    txtFaltante.Text = CDec(txtTotalVenta.Text) - CDec(txtAnticipoDado.Text)
                End If
            End If
            btnLimpiarPago.Enabled = True
            txtEfectivo.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name(), "btnPagoEfectivo_Click")
        End Try
    End Sub

    Private Sub btnEfectivo_Click(sender As Object, e As EventArgs) Handles btnEfectivo.Click
        Try
            If Trim(txtEfectivo.Text).Length > 0 Then
                ' A lone "." passes the key filters but would make CDec throw, so it is turned
                ' away here.
                If Trim(txtEfectivo.Text) = "." Then
                    txtEfectivo.Focus()
                    Exit Sub
                End If

                ' Looks in gridPagos for an existing row with payment type 1. A non-negative
                ' result is used as that row's index.
                Dim pos As Integer = Me.funciones.regresarPosicionSinSeleccion(1, "id_tipopagoventa", gridPagos)
                If pos >= 0 Then
                    ' Cash typed again is added to the same row instead of making a second cash
                    ' row.
                    Me.gridPagos("IMPORTE", pos).Value += CDec(txtEfectivo.Text)
                    ' An empty faltante means nothing has been taken off yet, so the sale total is
                    ' the starting point.
                    If txtFaltante.Text = "" Then
                        txtFaltante.Text = CDec(txtTotalVenta.Text) - CDec(txtEfectivo.Text)
                    Else
                        txtFaltante.Text = CDec(txtFaltante.Text) - CDec(txtEfectivo.Text)
                    End If
                Else
                    ' The new row holds the type id 1, the label, the amount typed and 0 in the
                    ' last column.
                    gridPagos.Rows.Add(1, "PAGO EN EFECTIVO", txtEfectivo.Text, 0)
                    ' A faltante of 0 is treated as not started. Example: sale 500 and cash 200
                    ' gives 300, then a second 100 updates the row to 300 and faltante to 200.
                    If CDec(txtFaltante.Text) = 0 Then
                        txtFaltante.Text = CDec(txtTotalVenta.Text) - CDec(txtEfectivo.Text)
                    Else
                        txtFaltante.Text = CDec(txtFaltante.Text) - CDec(txtEfectivo.Text)
                    End If
                End If


                ' Change is worked out after faltante has been updated.
                Call calcularCambio()
            Else
                txtEfectivo.Focus()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name(), "btnEfectivo_Click")
        End Try
    End Sub

    Private Sub btnPagoTarjeta_Click(sender As Object, e As EventArgs) Handles btnPagoTarjeta.Click
        Try
            ' Clearing the payment state also re-enables both entry buttons, which this mode then
            ' turns off again below.
            limpiarFormaPago()

            lblFormaPago.Text = "PAGO CON TARJETA"


            funciones.Centrar(pnlTarjeta)
            Me.txtTotalVenta.Text = Format((CDbl(Me.txtTotal.Text.TrimStart("$")) * 1), "##,##0.00")
            ' In card mode the whole sale counts as received.
            Me.txtTotalRecibido.Text = Format((CDbl(Me.txtTotal.Text.TrimStart("$")) * 1), "##,##0.00")
            ' When there is an advance and cambioAnticipo is False, only the rest is charged.
            ' Example: total 1000, advance 400 gives "600.00".
            If CDec(txtAnticipoDado.Text) > 0 And Not cambioAnticipo Then
                Me.txtEfectivo.Text = Format((CDec(Me.txtTotal.Text.TrimStart("$")) - CDec(Me.txtAnticipoDado.Text.TrimStart("$"))), "##,##0.00")
            Else
                Me.txtEfectivo.Text = Format((CDbl(Me.txtTotal.Text.TrimStart("$")) * 1), "##,##0.00")

            End If

            ' The card amount cannot be edited, and the payment cannot be cleared in this mode.
            btnEfectivo.Enabled = False
            txtEfectivo.Enabled = False
            btnLimpiarPago.Enabled = False

            pnlTarjeta.Visible = True
            btnTarjeta.Visible = True
            txtOperacion.Visible = True
            lbOperacion.Visible = True

            pnlFormaPago.Visible = False
            chkOxxo.Visible = False
            pbOxxo.Visible = False
            ' The terminal charge starts at once, through the same handler as btnTarjeta.
            btnTarjeta_Click_1(sender, e)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name(), "btnPagoTarjeta_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the totals, the operation number and the payment grid, and re-enables both entry
    ''' buttons. txtEfectivo and txtTotalVenta are left alone, so callers set them again.
    ''' </summary>
    Private Sub limpiarFormaPago()
        txtTotalRecibido.Text = "0.00"
        txtCambio.Text = "0.00"
        txtFaltante.Text = "0.00"
        txtOperacion.Text = ""
        btnTarjeta.Enabled = True
        btnEfectivo.Enabled = True
        gridPagos.Rows.Clear()
    End Sub

    Private Sub btnTarjeta_Click_1(sender As Object, e As EventArgs) Handles btnTarjeta.Click
        pagoTarjeta()
    End Sub

    Private Sub btnEfectivoTarjeta_Click(sender As Object, e As EventArgs) Handles btnEfectivoTarjeta.Click
        Try
            ' The mixed mode keeps both entry buttons enabled after the reset.
            limpiarFormaPago()
            txtEfectivo.Enabled = True
            btnLimpiarPago.Enabled = True
            pnlTarjeta.Visible = True
            pnlFormaPago.Visible = False
            funciones.Centrar(pnlTarjeta)
            lblFormaPago.Text = "PAGO EN EFECTIVO O TARJETA"
            Me.txtTotalVenta.Text = Format((CDbl(Me.txtTotal.Text.TrimStart("$")) * 1), "##,##0.00")
            If CDec(txtAnticipoDado.Text) > 0 Then
                ' Faltante is set from the advance only when one exists. Otherwise it stays 0.00,
                ' and btnEfectivo then treats it as not started.
                txtFaltante.Text = CDec(txtTotalVenta.Text) - CDec(txtAnticipoDado.Text)
            End If
            txtEfectivo.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name(), "btnEfectivoTarjeta_Click")
        End Try
    End Sub

    Private Sub btnLimpiarPago_Click(sender As Object, e As EventArgs) Handles btnLimpiarPago.Click
        ' The reset enables both buttons, so the restriction for the current mode is put back
        ' afterwards.
        limpiarFormaPago()
        If lblFormaPago.Text = "PAGO CON TARJETA" Then
            btnEfectivo.Enabled = False
        End If
        If lblFormaPago.Text = "PAGO EN EFECTIVO" Then
            btnTarjeta.Enabled = False
        End If
    End Sub

    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            ' Keys typed while the search grid has focus go to txtProducto, so the search text
            ' keeps growing.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                Me.txtProducto.Text = Me.txtProducto.Text & e.KeyChar
            Else
                If e.KeyChar = Convert.ToChar(Keys.Back) Then
                    If txtProducto.Text.Length > 0 Then
                        ' Backspace removes the last character, and an empty box is left as it is.
                        Me.txtProducto.Text = Mid(Me.txtProducto.Text, 1, Len(Me.txtProducto.Text) - 1)
                    End If
                Else
                    If e.KeyChar = Convert.ToChar(Keys.Space) Then
                        Me.txtProducto.Text = Me.txtProducto.Text & " "
                    End If
                End If

                ' This check sits in the non-alphanumeric branch, and Enter moves on to the
                ' quantity field.
                If e.KeyChar = Chr(13) Then
                    txtCantidad.Focus()
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name(), "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub FormPedidosEspeciales_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Two search helpers are set up, one for products and one for phone numbers. Each
            ' pairs a text box with a grid and sets its own list height and default column.
            mClassArticulo = New BusquedaGrid
            With mClassArticulo

                .Iniciar(txtProducto, DataGridBusquedaCodigo)

                .AltoLista = 400

                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 66
            End With
            mClassBuscaTel = New BusquedaGrid
            With mClassBuscaTel

                .Iniciar(txtTelefono, gridTelefono)

                .AltoLista = 200

                .ColumnaDefault = 7
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 67
            End With

            ' The form is reset before the combo and stock label are loaded.
            limpiar()

            'CARGA LA COMBO DE HORARIOS
            cmbHorarios.Items.Clear()
            ' The saved schedules are one comma-separated value. Each item becomes row i+1, and id
            ' 0 is the "select" entry. Example: "A,B" gives ids 0, 1 and 2.
            Dim array As String() = Split(cnx.DevolverCAMPO(Me.Name, "SELECT valor FROM configuracionesauditoria WHERE configuracion = 'HORARIOS VENTA';"), ",")
            Dim dt As New DataTable()
            dt.Columns.Add("id")
            dt.Columns.Add("horario")
            dt.Rows.Add("0", "SELECCIONE HORARIO")
            For i = 0 To array.Length - 1
                dt.Rows.Add(i + 1, array(i))
            Next
            Me.cmbHorarios.DataSource = dt
            Me.cmbHorarios.DisplayMember = "horario"
            Me.cmbHorarios.ValueMember = "id"
            'FIN DE CARGA DE HORARIOS
            Dim activo As String = ""
            Dim valor As String = ""
            'seccion que consulta si el usuario puede visualizar la cantidad de rollos disponibles
            activo = cnx.DevolverCAMPO(Me.Name, "SELECT valor FROM configuracionesauditoria WHERE CONFIGURACION = 'MOSTRAR CANTIDAD ROLLOS DISPONIBLES ADMIN';")
            ' The stock counter and Timer1 are turned on only when the setting is exactly "1".
            If activo = "1" Then
                Timer1.Enabled = True
                lblRollosDisponibles.Visible = True
                lblCantidadRollos.Visible = True
                valor = cnx.DevolverCAMPO(Me.Name, "SELECT valor FROM variablessistemaglobales WHERE configuracion = 'ROLLOS PARA VENTA';")

                ' An empty query result leaves the label's current text.
                If valor <> "" Then
                    Me.lblCantidadRollos.Text = valor
                End If
            End If
            TSEliminar.Enabled = True

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name(), "FormPedidosEspeciales_Shown")
        End Try
    End Sub


    Private Sub txtProducto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProducto.KeyPress
        ' Enter moves to the quantity field only after something has been typed.
        If txtProducto.Text.Length > 0 Then
            If e.KeyChar = Chr(13) Then
                txtCantidad.Focus()
            End If
        End If
    End Sub

    Private Sub txtProducto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProducto.KeyDown
    End Sub

    Private Sub txtEfectivo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEfectivo.KeyPress
        ' Only digits and at most one decimal point are accepted.
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(Trim(txtEfectivo.Text), e)
    End Sub


    Private Sub txtOperacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtOperacion.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    Private Sub gridTelefono_KeyPress(sender As Object, e As KeyPressEventArgs) Handles gridTelefono.KeyPress
        Try
            If e.KeyChar = Chr(13) Then
                Me.txtProducto.Focus()
            End If
        Catch ex As Exception
            ' The connection is closed before the error is logged.
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name(), "gridTelefono_KeyPress")
        End Try

    End Sub
    Private Sub txtCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCliente.KeyPress

    End Sub

    Private Sub txtTelefono_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTelefono.KeyPress
        Try
            ' Any key other than a digit, Backspace or Enter is cleared.
            If InStr(1, "0123456789" & Chr(8) & Chr(13), e.KeyChar) = 0 Then
                e.KeyChar = ""
            End If

            ' Enter runs the lookup by the exact phone number typed.
            If e.KeyChar = Chr(13) Then

                Dim busquedaTel As BusquedaGrid = mClassBuscaTel

                Dim dt As New DataTable
                Dim sql As String = ""


                ' Only clients with status 1 are returned. The colony is left-joined, so a client
                ' with no colony still appears.
                sql = " SELECT id_cliente, cli.id_sucursal, cli.NOMBRE, cli.APELLIDO, UPPER(CO.NOMBRE) AS COLONIA,/*cli.APELLIDO,*/ " &
                      "cli.CALLE,cli.NUMERO,t.TELEFONO,cli.DETALLES/*,  cli.EMAIL , cli.INTERIOR*/  FROM cliente cli " &
                      "  INNER JOIN telefono t ON (t.id_telefono=cli.id_telefono AND t.id_sucursal = cli.id_telefonosucursal)" &
                      "   LEFT join colonia co ON (cli.ID_COLONIA = CO.ID_COLONIA and cli.id_coloniasucursal = co.id_sucursal) " &
                      " WHERE t.TELEFONO = '" & textoSql(Trim(txtTelefono.Text)) & "' AND CLI.STATUS=1;"

                dt = cnx.DataTable(sql)

                ' When nothing matches, the notice is shown and the list stays closed.
                If dt.Rows.Count <= 0 Then
                    Me.lblAvisoTel.Visible = True
                    Exit Sub
                Else

                    Me.lblAvisoTel.Visible = False
                End If

                ' The results go into the phone helper's grid, which gets the focus before its
                ' list opens.
                busquedaTel.LlenarGrid(dt)

                busquedaTel.m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells


                busquedaTel.m_DataGridView.Focus()
                busquedaTel.showList()
                ' Only the local reference is cleared, and mClassBuscaTel keeps the helper.
                busquedaTel = Nothing

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name(), "txtTelefono_KeyPress")
        End Try
    End Sub


    Private Sub txtCantidad_KeyPress_1(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' Enter moves focus to the add button before the numeric filters run on the key.
        If e.KeyChar = Chr(13) Then
            Me.btnAgregarProducto.Focus()
        End If
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(Me.txtCantidad.Text, e)
    End Sub

End Class
