' Saves a phone or counter order and handles the controls that feed it. guardarVenta resolves the
' client through datosCliente, which either reuses the ids in the labels or registers a new
' client. It then records the sale through ventas.VentasPendientes and, on every third order
' within the configured dates, adds a courtesy item. The branch combo reloads the platform combo
' from configuration, and the abortaValueChanged flag guards that reload. Several hour and AM/PM
' handlers keep horaCierreSucursal2 rebuilt from txtHora, txtMinutos and cmbampm, and the key
' handlers filter or redirect typed characters.
Imports System.Drawing.Drawing2D
Partial Public Class FormVentaAtencionClientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' totalEfectivo is passed straight to VentasPendientes. On success the form and client data
    ''' are cleared. On any early exit the screen is left as it is, so the operator can correct the
    ''' data and retry.
    ''' </summary>
    Sub guardarVenta(ByVal totalEfectivo As Decimal)
        Dim articulosAplicar, FechaActual, fechaactual1, fechafinal1 As String
        Dim resultado() As String
        Dim aux As String = ""
        Dim horaPedido As String = ""
        Dim aux2 As String = ""
        Dim promoEspecial As Integer = 0
        Dim arr As New ArrayList
        Dim idVenta As String = ""
        Dim tipoPedidoEntrega As Integer = 0
        Dim mensaje As Boolean = False
        FechaActual = funciones.ConvertirFechaaMysql(Date.Now)
        Dim tipoPedido As Integer = 0
        Try
            articulosAplicar = cnx.DevolverCAMPO(Name, "Select Valor From ConfiguracionesAuditoria where configuracion like '%ARTICULOS APLICA%'") 'PRODUCTOS QUE APLICAN PARA OBTENER CORTESIA
            fechaactual1 = cnx.DevolverCAMPO(Name, "Select Valor From ConfiguracionesAuditoria Where id_configuracionesauditoria = 25")
            ' The setting must hold a start and an end separated by "/", for example "A/B".
            ' Without a "/", resultado(1) throws before the sale is saved, and the outer Catch
            ' logs it and shows a message.
            resultado = fechaactual1.Split("/"c)
            fechaactual1 = resultado(0)
            fechafinal1 = resultado(1)

            arr.Clear()
            ' A delivery order always needs a client record. A pickup order ("paso por el") needs
            ' one only when the trimmed phone has more than 6 characters; otherwise the sale is
            ' saved with empty client ids. An empty list from datosCliente means the client could
            ' not be read or registered.
            If checkPasoporel.Checked = False Then
                arr = datosCliente()
                If arr.Count > 0 Then
                    aux = arr(0)
                    aux2 = arr(1)
                Else
                    mensaje = True
                End If
            Else 'PASO POR EL
                If Trim(txtTelefono.Text).Length > 6 Then
                    arr = datosCliente()
                    If arr.Count > 0 Then
                        aux = arr(0)
                        aux2 = arr(1)
                    Else
                        mensaje = True
                    End If
                Else
                    aux = ""
                    aux2 = ""
                End If
            End If
            If mensaje Then
                ShowMessage.ShowMsg("SURGIÓ UN PROBLEMA AL REGISTRAR EL CLIENTE, " & vbNewLine & _
                 "VERIFIQUE LOS DATOS E INTÉNTELO DE NUEVO POR FAVOR.", ShowMsgImage.Critical)
                Exit Sub
            End If

            ' With a scheduled hour the time is built as text such as "7:30 PM" and converted for
            ' MySQL, and the order is sent with delivery type 3 and order type 1. Without one,
            ' both types are 0 and the hour is empty.
            If checkHora.Checked Then
                'MOSTRAMOS PEDIDO LISTO PARA ENTREGAR
                horaPedido = Trim(txtHora.Text) & ":" & Trim(txtMinutos.Text) & " " & cmbampm.Text
                horaPedido = funciones.ConvertirFechaHoraaMysql(horaPedido)
                tipoPedidoEntrega = 3
                tipoPedido = 1
            Else
                horaPedido = ""
                tipoPedidoEntrega = 0
                tipoPedido = 0
            End If
            '-------------------------------

            With ventas
                ' lbTipoVenta is used as a carrier: it is set here to "1" for pickup or "2" for
                ' delivery, then parsed with CInt as an argument of VentasPendientes.
                If checkPasoporel.Checked = True Then
                    .pasoporel = 1
                    lbTipoVenta.Text = "1" 'POR EL
                Else
                    .pasoporel = 0
                    lbTipoVenta.Text = "2" 'A DOMICILIO
                End If
                .observacionVenta = Trim(txtObservacion.Text)
                ' promoEspecial is still 0 at this point. An empty or blank id returned here is
                ' treated below as a failed save.
                idVenta = .VentasPendientes(tipoPedidoEntrega, Nothing, Nothing, Nothing, aux, aux2, Trim(txtNombre.Text) & " " & Trim(txtApellido.Text), txtTotalVenta.Text, totalEfectivo, 0, 0, 0, CInt(lbTipoVenta.Text), Nothing, DataGridVenta, "FormVentaTelefono", horaPedido, _
                          CInt(cmbSucursales.SelectedValue), promoEspecial, tipoPedido, CInt(cmbPlataformas.SelectedValue))

                '----------------------PROMOCIONES 50 ANIVERSARIO--------------------'

                Dim IDArticulo50aniversario As Integer = CInt(cnx.DevolverCAMPO(Name, "Select Valor From ConfiguracionesAuditoria Where Configuracion Like '%ARTICULO DE CORTESIA%'")) 'articulo de cortesia
                ' guardarTipoVenta is called only once the sale has an id, and it attaches the
                ' value selected in cmbMedios to that sale.
                If Trim(idVenta).Length > 0 Then
                    .guardarTipoVenta(idVenta, cmbMedios.SelectedValue)

                    ' When the label holds only the prefix, a zero is appended so that
                    ' Substring(18) has a number to parse. The prefix "Promoción del Mes:" is 18
                    ' characters long, so Substring(18) yields the counter after the colon.
                    If lblPedidosMes.Text.Trim() = "Promoción del Mes:" Then
                        lblPedidosMes.Text = "Promoción del Mes:0"
                    End If
                    Dim rowactual As Integer = CInt(lblPedidosMes.Text.Substring(18))
                    rowactual += 1
                    ' aux is reused here as the text of the remainder. For example, a label
                    ' showing 2 gives rowactual 3, and 3 Mod 3 is 0, so this order qualifies for
                    ' the courtesy check. Labels showing 0, 1, 3 or 4 give 1, 2, 1 or 2 and skip
                    ' it. The label is only read in this method.
                    aux = rowactual Mod 3
                    If aux = "" Then
                        aux = 1
                    End If

                    If aux = 0 Then
                        ' The courtesy applies only when at least one row's item id (column index
                        ' 2) appears in the configured list. The list is split on runs of
                        ' non-digits, so separators such as commas or spaces are all accepted.
                        For j As Integer = 0 To DataGridVenta.Rows.Count - 1
                            ' The cell value is matched against the ids in the configured
                            ' text. The courtesy is added once per order; the loop stops at the
                            ' first matching row.
                            If Array.IndexOf(System.Text.RegularExpressions.Regex.Split(articulosAplicar, "\D+"), Convert.ToString(DataGridVenta.Rows(j).Cells(2).Value).Trim()) >= 0 Then
                                'FECHA ENTRE FECHAS LIMITE
                                If FechaActual >= fechaactual1 And FechaActual <= fechafinal1 Then
                                    ' The date bounds and today's date are compared as strings.
                                    ' They order correctly only when the configured bounds use the
                                    ' same fixed-width, year-first layout that
                                    ' ConvertirFechaaMysql produces. The courtesy goes to the
                                    ' client's full name and to the sale just saved.
                                    AgregarCortesia(txtNombre.Text & " " & txtApellido.Text, 1, IDUsuario, IDUsuarioSucursal, IDArticulo50aniversario, idVenta)
                                End If
                                Exit For
                            End If
                        Next
                    End If
                Else
                    ' VentasPendientes returned no id, so nothing is cleared and the captured
                    ' order stays on screen.
                    ShowMessage.ShowMsg("SURGIÓ UN ERROR AL INTENTAR GUARDAR LA VENTA, " & vbNewLine & _
                    "CONTÁCTE A SISTEMAS POR FAVOR, EXT. 110", ShowMsgImage.Critical)
                    Exit Sub
                End If

                ' Clearing happens only after a successful save, so the next order starts with an
                ' empty grid and no client loaded.
                Limpiar(False)
                limpiaDatosCliente()


            End With
        Catch ex As Exception
            ' Errors are logged and the operator is shown a message for failures caught here.
            cnx.Desconectar()
            cnx.Log(ex.Message, Name, "guardarVenta()")
            ShowMessage.ShowMsg("SURGIÓ UN ERROR AL INTENTAR GUARDAR LA VENTA, " & vbNewLine & _
            "CONTÁCTE A SISTEMAS POR FAVOR, EXT. 110", ShowMsgImage.Critical)
        End Try
    End Sub


    ''' <summary>
    ''' Typing a letter or digit here while a found client with an id is loaded sets actualizar.
    ''' That makes the next datosCliente call update the stored client instead of only reusing its
    ''' ids.
    ''' </summary>
    Private Sub txtExtension_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtExtension.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        If Char.IsLetterOrDigit(e.KeyChar) = True Then
            If encontrado = True Then
                If Trim(lbIDCliente.Text) <> "" Then
                    actualizar = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies every client field from the form into the shared cliente object. The returned list
    ''' holds the client id and the client-branch id, in that order. If an exception occurs before
    ''' the ids are added, the list comes back empty and guardarVenta reports the problem.
    ''' </summary>
    Function datosCliente() As ArrayList
        Dim cadenaDeSurcursales As String = ""
        Dim ArrayCliente As New ArrayList
        Dim IDClienteExistente As String = ""
        'RETORNA UN ARREGLO con id_Cliente e id_clientesucursal
        Try
            ArrayCliente.Clear()
            With cliente
                .telefono = Trim(txtTelefono.Text)
                .formulario = Name
                .id_colonia = Trim(lbIDColonia.Text)
                .id_coloniasucursal = Trim(lbIDColSuc.Text)
                .colonia = Trim(txtColonia.Text)
                ' With no locality selected, locality 1 is sent instead.
                If cmbLocalidad.SelectedIndex < 0 Then 'faltaba seleccionar localidad
                    .localidad = 1
                Else
                    .localidad = CInt(cmbLocalidad.SelectedValue)
                End If
                .codigopostal = Trim(txtCP.Text)
                .nombre = Trim(txtNombre.Text)
                .apellido = Trim(txtApellido.Text)
                .calle = Trim(txtCalle.Text)
                .numero = Trim(txtNumero.Text)
                .num_interior = Trim(txtnumInt.Text)
                .extension = Trim(txtExtension.Text)

                If Trim(txtDetalles.Text).Length > 0 Then
                    ' Details and comments are stored uppercase, with their line breaks replaced
                    ' by spaces, so each fits on one line.
                    .detalles = funciones.quitarSaltosLinea(Trim(txtDetalles.Text).ToUpper, " ")
                Else
                    .detalles = ""
                End If
                If Trim(txtComentarios.Text).Length > 0 Then
                    .comentario = funciones.quitarSaltosLinea(Trim(txtComentarios.Text).ToUpper, " ")
                Else
                    .comentario = ""
                End If
                .email = ""
                ' A client loaded earlier keeps the ids from the labels. The record is rewritten
                ' only when the extension (or other code that sets actualizar) marked it as
                ' changed. The ids are added before ModificarCliente runs, so the list already has
                ' both entries even if that call fails.
                If Trim(lbIDCliente.Text) <> "" Then 'Existe
                    ArrayCliente.Add(Trim(lbIDCliente.Text))
                    ArrayCliente.Add(Trim(lbIDClienteSuc.Text))
                    If actualizar = True Then
                        'Actualizar cliente
                        .id_cliente = ArrayCliente(0)
                        .id_clientesucursal = ArrayCliente(1)
                        .idSucursal = CInt(cmbSucursales.SelectedValue)
                        .ModificarCliente(True)
                    End If
                Else
                    ' New clients are registered in the branch selected in cmbSucursales.
                    ' AltaCliente is expected to leave the new ids on cliente, and they are read
                    ' back right after.
                    .idSucursal = CInt(cmbSucursales.SelectedValue)
                    .AltaCliente(True, "FormVentaTelefono") ''Insertamos cliente nuevo
                    ArrayCliente.Add(.id_cliente)
                    ArrayCliente.Add(.id_clientesucursal)
                End If
            End With
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Name, "datosCliente()")
        End Try
        Return ArrayCliente
    End Function

    Private Sub horaPedido_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Sub imgCerrarVentasPendientes_Click(sender As Object, e As EventArgs) Handles imgCerrarVentasPendientes.Click
        ' The dynamically added controls are removed before the panel is hidden, so reopening it
        ' starts empty.
        panelMuestraVentasPendientes.Controls.Clear()
        PanelVentasPendientes.Visible = False
    End Sub

    ''' <summary>
    ''' Habilita o deshabilita los controles que contienen la infomracion del cliente.
    ''' </summary>
    ''' <param name="opcion"></param>
    ''' <remarks></remarks>
    Sub HabilitaDeshabilitaInfoCliente(ByVal opcion As Boolean)
        ' Besides the client fields, this also toggles the sale grid, the branch combo, the hour
        ' panel and several buttons. Passing False freezes the whole order, not just the client
        ' data.
        txtTelefono.Enabled = opcion
        txtExtension.Enabled = opcion
        txtNombre.Enabled = opcion
        txtApellido.Enabled = opcion
        txtCalle.Enabled = opcion
        txtNumero.Enabled = opcion
        txtnumInt.Enabled = opcion
        txtColonia.Enabled = opcion
        txtCP.Enabled = opcion
        cmbLocalidad.Enabled = opcion
        txtDetalles.Enabled = opcion
        btnVolver.Enabled = opcion
        DataGridVenta.Enabled = opcion
        PanelBotonesArribaAbajo.Enabled = opcion
        btnLimpiarCliente.Enabled = opcion
        btnPendiente.Enabled = opcion
        cmbSucursales.Enabled = opcion
        panelHora.Enabled = opcion
    End Sub

    ''' <summary>
    ''' Restricts cmbPlataformas to the active platforms whose configured branch list includes the
    ''' selected branch. For example, with active platforms 1 and 2 where only platform 2's list
    ''' contains branch 5, selecting branch 5 leaves only platform 2. If no platform lists the
    ''' branch, every active platform is shown.
    ''' </summary>
    Private Sub cmbSucursales_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbSucursales.SelectedValueChanged
        Try

            Dim sucursales As String = ""
            Dim dt As New DataTable
            Dim cadenaDeSurcursales As String = ""
            ' The flag is raised while combos are refilled, so a refill does not rerun this logic
            ' against a half-loaded list.
            If abortaValueChanged Then
                Exit Sub
            End If

            If cmbSucursales.SelectedValue Is Nothing Then : Exit Sub : End If

            fnValidaSucursalPlataforma()

            dt = cnx.DataTable("SELECT id_plataforma, nombre as plataforma FROM plataforma WHERE status = 1;")
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' Each platform has its own setting named after it. Quotes in the name are
                    ' doubled so the name stays a valid SQL literal. The setting's value is
                    ' inserted as a comma-separated id list in the IN clause below.
                    sucursales = cnx.DevolverCAMPO(Name, "Select Valor From ConfiguracionesAuditoria where configuracion like 'SUCURSALES APLICA PLATAFORMA " & Replace(CStr(dt.Rows(i)("plataforma")), "'", "''") & "';")
                    If sucursales <> "" Then
                        If cnx.devolverRegistro(Name, "SELECT ID_SUCURSAL FROM sucursal WHERE ID_SUCURSAL IN (" & sucursales & ")" &
                                                " AND ID_SUCURSAL = " & cmbSucursales.SelectedValue & ";") = True Then

                            ' Builds a comma-separated list of matching platform ids, for example
                            ' "2" and then "2,4".
                            If cadenaDeSurcursales = "" Then : cadenaDeSurcursales = dt.Rows(i)("id_plataforma") : Else : cadenaDeSurcursales = cadenaDeSurcursales & "," & dt.Rows(i)("id_plataforma") : End If
                        End If
                    End If
                Next
                ' The flag is set around LlenarCombo and reset right after, so any handler that
                ' checks it skips the events raised while the platform combo is being filled.
                If cadenaDeSurcursales <> "" Then
                    abortaValueChanged = True
                    cnx.LlenarCombo("SELECT id_plataforma, nombre as plataforma FROM plataforma WHERE status = 1 AND id_plataforma IN (" & cadenaDeSurcursales & ");", cmbPlataformas, "plataforma", "id_plataforma")
                    abortaValueChanged = False
                Else
                    abortaValueChanged = True
                    cnx.LlenarCombo("SELECT id_plataforma, nombre as plataforma FROM plataforma WHERE status = 1;", cmbPlataformas, "plataforma", "id_plataforma")
                    abortaValueChanged = False
                End If
            End If
            ' The platform combo is enabled even when no active platform was found and the combo
            ' was left untouched.
            cmbPlataformas.Enabled = True

        Catch ex As Exception
            cnx.Log(ex.ToString(), Name, "cmbSucursales_SelectedValueChanged")
        End Try
    End Sub

    Private Sub cmbSucursales_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbSucursales.SelectionChangeCommitted
        With cliente
            ' This event fires only on a user's choice, not on programmatic changes, so the
            ' branch's closing hour is refreshed only when the operator picks a branch.
            .idSucursal = cmbSucursales.SelectedValue
            horaCierreSucursal = .HorarioCierreSucursal()
        End With
    End Sub

    Private Sub cmbSucursales_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbSucursales.KeyPress
        funciones.TAB(e)
        funciones.SinComillas(cmbSucursales.Text, e)
    End Sub

    ''' <summary>
    ''' Elimina una venta antes pendiente por motivo de cancelacion
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancelarPendiente_Click(sender As Object, e As EventArgs)
        Try
            ' Both the sale id and the branch sale id must be present, and the operator must
            ' confirm, before the pending sale is removed and the form cleared.
            If Trim(lblD_Venta.Text) <> "" And Trim(lbIDVentaSuc.Text) <> "" Then
                If funciones.MensajeRespuesta("¿Seguro desea cancelar la venta pendiente?") = MsgBoxResult.Ok Then
                    With ventas
                        .id_venta = Trim(lblD_Venta.Text)
                        .id_ventasucursal = Trim(lbIDVentaSuc.Text)
                        .EliminarVentaPendiente("VENTATMP", Trim(lblD_Venta.Text), Trim(lbIDVentaSuc.Text), "VENTA PENDIENTE CANCELADA")
                    End With
                    Limpiar(False)
                End If
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Name, "btnCancelarPendiente_Click()")
        End Try
    End Sub

    Private Sub txtTipoVenta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtClienteVenta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtNtarjeta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtPGenerados_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtPGastados_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtTotalVentaR_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub gridCalles_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles gridCalles.KeyPress
        Try
            ' Keys pressed while the street grid has focus edit txtCalle directly. Letters and
            ' digits are appended, Backspace drops the last character and Space adds a blank. For
            ' example, "CAL" followed by Backspace becomes "CA".
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                Me.txtCalle.Text = Me.txtCalle.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtCalle.Text.Length > 0 Then
                    Me.txtCalle.Text = Mid(Me.txtCalle.Text, 1, Len(Me.txtCalle.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                Me.txtCalle.Text = txtCalle.Text & " "
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Name, "gridCalles_KeyPress")
        End Try
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        btnVolver_Click(sender, e)
    End Sub

    Private Sub btnInicio_Click(sender As Object, e As EventArgs) Handles btnInicio.Click
        ' A branch is required and the branch/platform pair must pass validation before the
        ' product family buttons are built. Any open pending-sales panel or final-sale panel is
        ' closed first.
        If cmbSucursales.SelectedValue Is Nothing Then
            ShowMessage.ShowMsg("ES NECESARIO CAPTURAR UNA SUCURSAL DE ENVIO, VERIFIQUE FAVOR...")
            Exit Sub
        End If

        If fnValidaSucursalPlataforma() = False Then
            Exit Sub
        End If

        If PanelVentasPendientes.Visible Then
            PanelVentasPendientes.Visible = False
        End If
        If PanelVentaFinal.Visible Then
            btnVolver_Click(sender, e)
        End If
        CrearBotonesFamilia()
    End Sub

    Private Sub txtHora_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHora.KeyPress
        funciones.TAB(e)
        funciones.SinPunto(txtHora.Text, e)
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' This same rebuild also runs on leaving txtMinutos, cmbampm and cmbLocalidad and on
    ''' committing cmbampm, so keep the copies in step. Empty minutes become "00", so hour 7 with PM
    ''' gives "7:00 PM". Nothing is stored while the hour is blank.
    ''' </summary>
    Private Sub txtHora_Leave(sender As Object, e As EventArgs) Handles txtHora.Leave
        Try
            If Trim(txtMinutos.Text) = "" Then
                txtMinutos.Text = "00"
            End If
            If Trim(txtHora.Text) <> "" Then
                horaCierreSucursal2 = Trim(txtHora.Text) & ":" & Trim(txtMinutos.Text) & " " & cmbampm.Text
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Name, "txtHora_Leave")
        End Try
    End Sub

    Private Sub txtMinutos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMinutos.KeyPress
        funciones.TAB(e)
        funciones.SinPunto(txtMinutos.Text, e)
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Leaving the minutes field stores the same hour text as leaving the hour field.
    ''' </summary>
    Private Sub txtMinutos_Leave(sender As Object, e As EventArgs) Handles txtMinutos.Leave
        Try
            If Trim(txtMinutos.Text) = "" Then
                txtMinutos.Text = "00"
            End If
            If Trim(txtHora.Text) <> "" Then
                horaCierreSucursal2 = Trim(txtHora.Text) & ":" & Trim(txtMinutos.Text) & " " & cmbampm.Text
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Name, "txtHora_Leave")
        End Try
    End Sub

    Private Sub cmbampm_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbampm.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Commits the cell edit as soon as it becomes dirty. A change, such as ticking a check box,
    ''' then takes effect on the grid's value immediately, instead of waiting until the cell loses
    ''' focus.
    ''' </summary>
    Private Sub DataGridVenta_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridVenta.CurrentCellDirtyStateChanged
        Try
            If DataGridVenta.IsCurrentCellDirty Then
                DataGridVenta.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Name, "DataGridVenta_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Name, "DataGridVenta_CurrentCellDirtyStateChanged")
        End Try
    End Sub

    Private Sub btnNewCliente_Click(sender As Object, e As EventArgs) Handles btnNewCliente.Click
        ' When a client is loaded and the operator confirms, the ids and name are cleared. The
        ' next datosCliente call then takes the registration path and creates another client with
        ' the same phone. Answering No keeps the loaded client, so its data can be edited instead.
        If Trim(lbIDCliente.Text).Length > 0 And Trim(lbIDClienteSuc.Text).Length > 0 Then
            Dim res As Boolean = ShowMessage.ShowMsg("SE REGISTRARÁ UN CLIENTE NUEVO AL TEL. " & txtTelefono.Text & ", " & vbNewLine & vbNewLine & _
                        "* SI SÓLO DESEA ACTUALIZAR LOS DATOS COMO: " & vbNewLine & _
                        "NOMBRE, DIRECCION O REFERENCIAS, " & vbNewLine & _
                        "DE CLICK EN LA OPCIÓN ""NO"" " & vbNewLine & _
                        "Y ACTUALICE LOS DATOS QUE DESEE" & vbNewLine & vbNewLine & _
                        "¿DESEA CONTINUAR?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes
            If res = True Then
                lbIDCliente.Text = ""
                lbIDClienteSuc.Text = ""
                txtNombre.Text = ""
                txtApellido.Text = ""
                If Trim(txtTelefono.Text) <> "" Then
                    txtNombre.Focus()
                Else
                    txtTelefono.Focus()
                End If
            End If
        Else
            txtTelefono.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Changing AM/PM rebuilds the stored hour text so it matches the new selection.
    ''' </summary>
    Private Sub cmbampm_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbampm.SelectionChangeCommitted
        Try
            If Trim(txtMinutos.Text) = "" Then
                txtMinutos.Text = "00"
            End If
            If Trim(txtHora.Text) <> "" Then
                horaCierreSucursal2 = Trim(txtHora.Text) & ":" & Trim(txtMinutos.Text) & " " & cmbampm.Text
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Name, "cmbampm_SelectionChangeCommitted")
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the locality combo also rebuilds the stored hour text.
    ''' </summary>
    Private Sub cmbLocalidad_Leave(sender As Object, e As EventArgs) Handles cmbLocalidad.Leave
        Try
            If Trim(txtMinutos.Text) = "" Then
                txtMinutos.Text = "00"
            End If
            If Trim(txtHora.Text) <> "" Then
                horaCierreSucursal2 = Trim(txtHora.Text) & ":" & Trim(txtMinutos.Text) & " " & cmbampm.Text
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Name, "cmbLocalidad_Leave")
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the AM/PM combo rebuilds the stored hour text once more, so it is current even when
    ''' no selection was committed.
    ''' </summary>
    Private Sub cmbampm_Leave(sender As Object, e As EventArgs) Handles cmbampm.Leave
        Try
            If Trim(txtMinutos.Text) = "" Then
                txtMinutos.Text = "00"
            End If
            If Trim(txtHora.Text) <> "" Then
                horaCierreSucursal2 = Trim(txtHora.Text) & ":" & Trim(txtMinutos.Text) & " " & cmbampm.Text
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Name, "cmbampm_Leave")
        End Try
    End Sub

    Private Sub panelNotas_MouseDown(sender As Object, e As MouseEventArgs) Handles panelNotas.MouseDown
        ' The move timer runs only while the mouse button is held on the notes panel. setPositions
        ' is called when the press starts and again when it ends.
        TimerMoverPanel.Enabled = True
        TimerMoverPanel.Start()
        setPositions()
    End Sub

    Private Sub panelNotas_MouseUp(sender As Object, e As MouseEventArgs) Handles panelNotas.MouseUp
        TimerMoverPanel.Stop()
        setPositions()
    End Sub
End Class
