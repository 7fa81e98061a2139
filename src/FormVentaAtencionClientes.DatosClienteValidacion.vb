Partial Public Class FormVentaAtencionClientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks the client up by the ids in lbIDCliente and lbIDClienteSuc, copies the result into the
    ''' form, narrows the branch list to the client's colonia, shows the order count, warns about a
    ''' recent open order, then clears the shared cliente object.
    ''' </summary>
    Public Sub buscarCliente(Optional ByVal telefono As String = "")
        With cliente
            ' The lookup is keyed by the ids in these labels, and the labels are rewritten from
            ' the result further down, so they always end up holding what BusquedaCliente
            ' returned.
            .id_cliente = Trim(lbIDCliente.Text)
            .id_clientesucursal = Trim(lbIDClienteSuc.Text)
            .formulario = Me.Name
            .BusquedaCliente()

            ' The search results are copied into form-level flags before limpiaVariablesCliente
            ' empties cliente. encontrado later picks the focus target and lets
            ' txtExtension_KeyPress mark a loaded client for update.
            busquedaColonia = .encontroColonia
            encontrado = .encontro
            busquedaGrid = .encontro
            ' Reset so a freshly loaded client is not rewritten by datosCliente until the user
            ' edits a field that sets actualizar again.
            actualizar = False
            ' With a pending sale loaded (lblD_Venta holds an id), the phone comes from the client
            ' and the branch from the sale's branch label; otherwise the branch comes from the
            ' client record.
            If Trim(lblD_Venta.Text) <> "" Then
                busquedaGrid = True
                txtTelefono.Text = .telefono
                cmbSucursales.SelectedValue = lbIDVentaSuc.Text
            Else
                cmbSucursales.SelectedValue = .idSucursal
            End If

            txtNombre.Text = .nombre
            txtApellido.Text = .apellido

            txtExtension.Text = .extension

            'T>CALLE/NUMERO
            txtCalle.Text = .calle
            txtNumero.Text = .numero
            txtnumInt.Text = .num_interior
            txtColonia.Text = .colonia
            lbIDColonia.Text = .id_colonia
            lbIDColSuc.Text = .id_coloniasucursal
            txtCP.Text = .codigopostal

            ' The count query filters on the client id, sale status 1, sale type 2 and the
            ' client's colonia pair. Empty colonia ids are sent as 0 so the SQL still parses. Rows
            ' are grouped by phone.
            Dim sqlatendio As String
            '2023.01.12 Para obtener el número de pedidos realizados por el cliente
            sqlatendio = "select count(*) as Cantidad " &
            "from venta v inner Join cliente c ON v.id_cliente = c.id_cliente and v.ID_CLIENTESUCURSAL = c.id_sucursal " &
            "inner Join telefono t ON c.id_telefono = t.id_telefono and t.id_sucursal = c.id_telefonosucursal " &
            "left Join colonia co ON c.id_colonia = co.id_colonia and c.id_coloniasucursal = co.id_sucursal " &
            "where v.status = 1 and v.id_cliente = " & .id_cliente & " " &
            "and v.status = 1 " &
            "AND v.id_tipoventa = 2 " &
            "and c.id_colonia = " & IIf(.id_colonia = "", "0", .id_colonia) & " " &
            "and c.id_coloniasucursal = " & IIf(.id_coloniasucursal = "", "0", .id_coloniasucursal) & " " &
            "group by t.telefono " &
            "order by t.telefono;"

            ' The branch combo is narrowed only when both colonia ids are present. With no active
            ' coloniaporsucursal row for the pair, llenarSucursales is used instead.
            If Trim(lbIDColonia.Text).Length > 0 And Trim(lbIDColSuc.Text).Length > 0 Then
                If cnx.devolverRegistro(Me.Name, "select s.id_sucursal,s.nombre from coloniaporsucursal c" &
                                           " inner join sucursal s on (s.id_sucursal=c.id_sucursal)" &
                                           " where c.id_colonia='" & lbIDColonia.Text &
                                           "' and c.id_coloniasucursal='" & lbIDColSuc.Text &
                                           "' and c.status=1;") = False Then
                    llenarSucursales()
                Else
                    cnx.LlenarCombo("select s.id_sucursal,s.nombre from coloniaporsucursal c" &
                                    " inner join sucursal s on (s.id_sucursal=c.id_sucursal)" &
                                    " where c.id_colonia='" & lbIDColonia.Text &
                                    "' and c.id_coloniasucursal='" & lbIDColSuc.Text &
                                    "' and c.status=1 group by c.id_sucursal;", cmbSucursales,
                                    "nombre", "id_sucursal")
                    ' After the refill, the branch picked at the top of this method is replaced by
                    ' the value 0.
                    cmbSucursales.SelectedValue = 0
                End If
            End If

            ' 2023.01.12 OBTENER EL NUMERO DE PEDIDOS REALIZADOS POR EL CLIENTE
            lblPedidos.Text = cnx.DevolverCAMPO(Me.Name, sqlatendio)

            '2023.01.18 Validar que no obtenga un vacio
            If lblPedidos.Text = "" Then

                'ESTABLECER VALOR CERO
                lblPedidos.Text = "Pedidos Totales por Cliente: 0.00"

            Else

                '2023.01.12 Para mostrar el número de pedidos realizados por el cliente
                lblPedidos.Text = "Pedidos Totales por Cliente: " & lblPedidos.Text

            End If

            '2023.01.12 Para mostrar el número de pedidos realizados por el cliente
            lblPedidos.Visible = True

            cmbLocalidad.SelectedValue = .localidad
            txtDetalles.Text = .detalles.ToUpper
            txtComentarios.Text = .comentario.ToUpper
            ' datosCliente later chooses between updating and inserting from lbIDCliente, so these
            ' labels must match the client just loaded.
            lbIDCliente.Text = .id_cliente
            lbIDClienteSuc.Text = .id_clientesucursal
            ' Cached here so btnPendiente_Click does not query the closing hour again; it reloads
            ' only when this is empty.
            horaCierreSucursal = .horaCierreSucursal

            ' 2025.04.23 Validar que no exista pedido del cliente
            fnVerificaExisteOtroPedidoCte(.id_cliente)

            ' Must stay after fnVerificaExisteOtroPedidoCte, which still reads .id_cliente inside
            ' this With block.
            .limpiaVariablesCliente()
            ' A known client goes straight to the pending button; a new one starts at the
            ' extension field to capture data.
            If encontrado Then
                btnPendiente.Focus()
            Else
                txtExtension.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Looks in ventatmp for an order of this client created today and less than an hour ago whose
    ''' status is neither 0 nor 3. If one exists, it shows its folio and returns True. buscarCliente
    ''' uses only the message.
    ''' </summary>
    Private Function fnVerificaExisteOtroPedidoCte(id_cliente As Integer) As Boolean
        Dim result As Boolean = False
        Dim id_venta As String = ""
        Try
            ' TIMESTAMPDIFF in hours truncates. An order created 40 minutes ago gives 0 and
            ' matches; one created 70 minutes ago gives 1 and does not. An order from 23:50
            ' checked at 00:10 fails the DATE = CURDATE test.
            id_venta = cnx.DevolverCAMPO(Me.Name, "SELECT v.id_venta
FROM ventatmp v
WHERE DATE(v.fechaalta) = CURDATE() and TIMESTAMPDIFF(HOUR ,  v.fechaalta, NOW()) < 1
AND id_cliente = " & id_cliente & " and (v.STATUS <> 0 AND v.status <> 3) LIMIT 1;")
            ' An empty field means no such order was found.
            If id_venta <> "" Then
                result = True
                ShowMessage.ShowMsg("YA EXISTE UN PEDIDO PARA ESTE CLIENTE CON EL FOLIO: " & id_venta & ", FAVOR DE VERIFICAR...", ShowMsgImage.Info)

            End If

            Return result
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "fnVerificaExisteOtroPedidoCte")
            Return result
        End Try
    End Function

    ''' <summary>
    ''' Reads a "start/end" date setting, the courtesy article and the list of qualifying article
    ''' ids. At the first grid row with a qualifying article, and only while today is in range, it
    ''' adds one to the monthly count shown in lblPedidosMes. On every third order it announces the
    ''' courtesy item. totalMes is local, so the label only changes for the 0 default.
    ''' </summary>
    Private Sub MsgCortesia()
        Dim finicio As String
        Dim ffin As String
        ' The range test below compares strings, so both parts of the setting must use the same
        ' layout as ConvertirFechaaMysql for >= and <= to order dates correctly.
        Dim fhoy = funciones.ConvertirFechaaMysql(Date.Now)
        Dim condicion As String
        Dim consecuencia As String
        Dim FechasCorostesia As String = cnx.DevolverCAMPO(Me.Name, "Select  Valor From ConfiguracionesAuditoria Where id_configuracionesauditoria = 25")

        ' Dividir la cadena en partes
        Dim partes As String() = FechasCorostesia.Split("/")

        ' Asignar valores a las variables
        finicio = partes(0)
        ' The setting must contain "/". Without it, partes(1) throws, and this method has no Try,
        ' so the exception reaches the caller.
        ffin = partes(1)


        condicion = cnx.DevolverCAMPO(Me.Name, "Select Valor From ConfiguracionesAuditoria Where Configuracion Like '%ARTICULO DE CORTESIA%'")
        ' The configured article id is concatenated as a number. The message uses that article's
        ' ticket description, or its name when the description is NULL.
        consecuencia = cnx.DevolverCAMPO(Me.Name, "Select IFNULL(DESCRIPCION_TICKET, NOMBRE) as NOMBRE From Articulo Where id_articulo = " & condicion)

        ' --------------------------------

        Dim totalMes As Integer

        Dim consecuencias As String = cnx.DevolverCAMPO(Me.Name, "Select Valor From ConfiguracionesAuditoria Where Configuracion Like '%ARTICULOS APLICA%'")

        For i = 0 To DataGridVenta.Rows.Count - 1

            ' Regex.Split on \D+ breaks the setting at every run of non-digits, so "12, 45;7"
            ' gives "12", "45" and "7". The cell's trimmed text must equal one of them exactly.
            If Array.IndexOf(System.Text.RegularExpressions.Regex.Split(consecuencias, "\D+"), Convert.ToString(DataGridVenta.Rows(i).Cells("id_articulo").Value).Trim()) >= 0 Then
                If fhoy >= finicio And fhoy <= ffin Then

                    ' A label showing only the prefix gets a count of 0, so the Substring and CInt
                    ' below have digits to parse.
                    If lblPedidosMes.Text = "Promoción del Mes:" Then
                        lblPedidosMes.Text = "Promoción del Mes:0"
                    End If

                    ' The prefix "Promoción del Mes:" is 18 characters. For example, "Promoción
                    ' del Mes:2" gives 2, which becomes 3 and shows the message, while ":3"
                    ' becomes 4 and does not.
                    totalMes = CInt(lblPedidosMes.Text.Substring(18))

                    totalMes += 1

                    ' The remainder is kept as a String, and VB converts it implicitly for the
                    ' comparison with 0.
                    Dim mostrarMensaje1 As String = totalMes Mod 3


                    If mostrarMensaje1 = 0 Then

                        ShowMessage.ShowMsg("En caso de concretar la venta " & txtNombre.Text & " " & vbCrLf &
                                            "es acreedor(a) de una cortesia de " & consecuencia & " " & vbCrLf &
                                            "en COCINA LA PALMA", ShowMsgImage.Info)

                    End If
                    ' Leaves after the first qualifying row inside the date range, so at most one
                    ' message is shown per call.
                    Exit Sub
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Fills the postal code, locality, branch and closing hour from the selected colonia ids, then
    ''' narrows the branch combo the same way buscarCliente does.
    ''' </summary>
    Public Sub BuscarCP()
        With cliente
            .id_colonia = lbIDColonia.Text
            .id_coloniasucursal = lbIDColSuc.Text
            .BuscarCP()
            txtCP.Text = .codigopostal
            cmbLocalidad.SelectedValue = .localidad
            cmbSucursales.SelectedValue = .idSucursal
            horaCierreSucursal = .horaCierreSucursal
            ' Cleared only after every value above has been copied to the form.
            .limpiaVariablesCliente()
            If cnx.devolverRegistro(Me.Name, "select s.id_sucursal,s.nombre from coloniaporsucursal c" &
                                        " inner join sucursal s on (s.id_sucursal=c.id_sucursal)" &
                                        " where c.id_colonia='" & lbIDColonia.Text &
                                        "' and c.id_coloniasucursal='" & lbIDColSuc.Text &
                                        "' and c.status=1;") = False Then
                llenarSucursales()
            Else
                cnx.LlenarCombo("select s.id_sucursal,s.nombre from coloniaporsucursal c" &
                                " inner join sucursal s on (s.id_sucursal=c.id_sucursal)" &
                                   " where c.id_colonia='" & lbIDColonia.Text &
                                   "' and c.id_coloniasucursal='" & lbIDColSuc.Text &
                                   "' and c.status=1 group by c.id_sucursal;", cmbSucursales,
                                   "nombre", "id_sucursal")
                ' When the colonia has branch rows, the branch set from .idSucursal above is
                ' replaced by 0 after the refill.
                cmbSucursales.SelectedValue = 0
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only a Yes answer clears the client data; the order lines are not touched.
    ''' </summary>
    Private Sub btnLimpiarCliente_Click(sender As Object, e As EventArgs) Handles btnLimpiarCliente.Click
        If ShowMessage.ShowMsg("SE LIMPIARÁN SOLO LOS DATOS DEL CLIENTE, " & vbCrLf & "¿DESEA CONTINUAR?", "",
               ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
            limpiaDatosCliente()
        End If
    End Sub

    ''' <summary>
    ''' Resets the client ids, the colonia ids and the search and update flags, then empties the
    ''' client controls in PanelVentaFinal and the fields reset one by one below.
    ''' </summary>
    Public Sub limpiaDatosCliente()
        Try

            lbIDCliente.Text = ""
            lbIDClienteSuc.Text = ""
            busquedaColonia = False
            encontrado = False
            actualizar = False
            lbIDColonia.Text = ""
            lbIDColSuc.Text = ""

            funciones.RecorrerControles(PanelVentaFinal, False)

            txtExtension.Text = ""
            ' The postal code is reset to "0" rather than emptied.
            txtCP.Text = "0"
            txtDetalles.Text = ""
            txtnumInt.Text = ""
            txtApellido.Text = ""
            txtComentarios.Text = ""

            cliente.limpiaVariablesCliente()

            txtTelefono.Focus()
            ' While the flag is raised, cmbSucursales_SelectedValueChanged exits at once, so
            ' resetting to the default branch does not validate or refill the platforms.
            abortaValueChanged = True
            cmbSucursales.SelectedValue = IDSucursal
            abortaValueChanged = False
            ' Puts the current server time back into the time fields unless a scheduled time is
            ' checked.
            HoradeEntrega()
            lblPedidos.Text = "" '2023.01.12 PARA LIMPIAR EL CONTADOR DE PEDIDOS REALIZADOS
            lblPedidos.Visible = False '2023.01.12 Para ocultar el número de pedidos realizados por el cliente
            registroNuevo = True
        Catch ex As Exception
            ' Failures are logged under the button's handler name, and registroNuevo keeps its
            ' previous value.
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "btnLimpiarCliente_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the delivery time with the database server's clock when no scheduled time is checked.
    ''' </summary>
    Private Sub HoradeEntrega()
        Dim am_pm As String = ""
        Dim i As Integer
        Try
            If checkHora.Checked = False Then
                'consultar la hora actual y revisar el formato
                fechaHora = cnx.DevolverCAMPO(Me.Name, "select now();")
                ' The "tt" designator depends on culture ("a. m.", "A.M.", "AM" and so on), so it
                ' is mapped to the plain "AM" or "PM" that cmbampm lists.
                am_pm = fechaHora.ToString("tt")
                If am_pm.ToUpper = "A. M." Or am_pm.ToUpper = "AM" Or
                    am_pm.ToUpper = "A M" Or am_pm.ToUpper = "A.M." Then
                    am_pm = "AM"
                ElseIf am_pm.ToUpper = "P. M." Or am_pm.ToUpper = "PM" Or
                    am_pm.ToUpper = "P M" Or am_pm.ToUpper = "P.M." Then
                    am_pm = "PM"
                End If
                ' An empty designator, as in a 24-hour culture, leaves i at -1 and clears the
                ' AM/PM selection.
                If Trim(am_pm).Length > 0 Then i = cmbampm.FindString(am_pm) Else i = -1
                cmbampm.SelectedIndex = i
                ' "hh" is the 12-hour hour, so 19:05 gives "07", "05" and PM.
                txtHora.Text = fechaHora.ToString("hh")
                txtMinutos.Text = fechaHora.ToString("mm")
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "HoradeEntrega()")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True right away when the selected platform value is above 2. Otherwise it is True
    ''' only if some grid row has ID_ARTICULO 1311. btnPendiente_Click asks for the delivery service
    ''' when this is False.
    ''' </summary>
    Private Function fnValidarSAD() As Boolean
        Dim result As Boolean = False
        Try
            If cmbPlataformas.SelectedValue > 2 Then Return True

            If DataGridVenta.RowCount > 0 Then
                For i = 0 To DataGridVenta.RowCount - 1
                    If DataGridVenta.Rows.Item(i).Cells.Item("ID_ARTICULO").Value = 1311 Then
                        result = True
                        Exit For
                    End If
                Next
            End If
            Return result
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "fnValidarSAD()")
            Return result
        End Try

    End Function

    ''' <summary>
    ''' True when any row has SOLOMOST equal to 1. Rows whose SOLOMOST text is empty are skipped.
    ''' btnPendiente_Click then requires the sale to be marked as pick-up.
    ''' </summary>
    Private Function fnValidarPromocionesPasoPorEl() As Boolean
        Dim result As Boolean = False
        Try
            If DataGridVenta.RowCount > 0 Then
                For i = 0 To DataGridVenta.RowCount - 1
                    If DataGridVenta.Rows.Item(i).Cells.Item("SOLOMOST").Value.ToString <> "" Then
                        If DataGridVenta.Rows.Item(i).Cells.Item("SOLOMOST").Value = 1 Then
                            result = True
                            Exit For
                        End If
                    End If
                Next
            End If
            Return result
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "fnValidarPromocionesPasoPorEl()")
            Return result
        End Try
    End Function

    ''' <summary>
    ''' Runs the checks in a fixed order: products, the delivery item, pick-up promotions, closing
    ''' hour, branch, medium, time fields, pick-up confirmation, platform, and finally phone and
    ''' colonia or name. The first failure shows a message and exits. Passing every check opens
    ''' FormPagoVenta modally.
    ''' </summary>
    Private Sub btnPendiente_Click(sender As Object, e As EventArgs) Handles btnPendiente.Click
        Try
            If DataGridVenta.RowCount <= 0 Then
                btnAgrega.Focus()
                ShowMessage.ShowMsg("AGREGUE PRODUCTOS A LA VENTA", ShowMsgImage.Alert)
                Exit Sub
            End If
            ' Medium index 4 and pick-up orders skip the delivery item requirement. An unselected
            ' medium (-1) is still checked here, before the check below.
            If cmbMedios.SelectedIndex <> 4 Then
                ' 2020-11-03 Validar que solo si es la primera vez que pide el servicio a domicilio se marque como si pasaran por el
                If checkPasoporel.Checked = False Then
                    If fnValidarSAD() = False Then
                        ShowMessage.ShowMsg("AGREGUE EL SERVICIO A DOMICILIO", ShowMsgImage.Alert)
                        Exit Sub
                    End If
                End If
            End If
            If checkPasoporel.Checked = False Then
                If fnValidarPromocionesPasoPorEl() = True Then
                    ShowMessage.ShowMsg("MARQUE LA VENTA COMO PASO POR ÉL PARA APLICAR LAS PROMOCIONES CAPTURADAS.", ShowMsgImage.Alert)
                    Exit Sub
                End If
            End If

            ' The closing hour is loaded for the selected branch only when buscarCliente, BuscarCP
            ' or a committed branch change left nothing cached.
            If horaCierreSucursal = "" Then
                With cliente
                    .idSucursal = cmbSucursales.SelectedValue
                    horaCierreSucursal = .HorarioCierreSucursal()
                End With
            End If

            If cmbSucursales.SelectedIndex < 0 Then
                cmbSucursales.Focus()
                ShowMessage.ShowMsg("DEBES SELECCIONAR UNA SUCURSAL", ShowMsgImage.Alert)
                Exit Sub
            End If
            If cmbMedios.SelectedIndex < 0 Then
                cmbMedios.Focus()
                ShowMessage.ShowMsg("DEBES SELECCIONAR EL MEDIO DE LA VENTA", ShowMsgImage.Alert)
                Exit Sub
            End If
            If checkHora.Checked = True Then
                If Trim(txtHora.Text) = "" Then
                    ShowMessage.ShowMsg("LA HORA DE ENTREGA DEL PEDIDO NO PUEDE ESTAR VACÍA", ShowMsgImage.Alert)
                    txtHora.Focus()
                    Exit Sub
                End If
                If Trim(txtMinutos.Text) = "" Then
                    ShowMessage.ShowMsg("ESPECIFIQUE LOS MINUTOS DE LA HORA POR FAVOR", ShowMsgImage.Alert)
                    txtMinutos.Focus()
                    Exit Sub
                End If
                If cmbampm.SelectedIndex < 0 Then
                    cmbampm.Focus()
                    ShowMessage.ShowMsg("DEBES SELECCIONAR AM O PM EN LA HORA", ShowMsgImage.Alert)
                    Exit Sub
                End If
            End If
            ' A pick-up order must confirm the branch by name. Answering No returns focus to the
            ' checkbox.
            If checkPasoporel.Checked = True Then
                If ShowMessage.ShowMsg("PASARÁN A SUCURSAL " & cmbSucursales.Text & " POR EL PEDIDO, " & vbCrLf & "¿ES CORRECTO?", "",
               ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then
                    checkPasoporel.Focus()
                    Exit Sub
                End If
            End If
            ' A False result stops here without any message from this method.
            If fnValidaSucursalPlataforma() = False Then
                Exit Sub
            End If
            If DataGridVenta.RowCount > 0 Then
                If checkPasoporel.Checked = False Then
                    ' The length test uses the untrimmed text. guardarVenta registers a pick-up
                    ' client only with more than 6 characters, so a pick-up phone of exactly 6 is
                    ' saved without client ids.
                    If Trim(txtTelefono.Text) <> "" And txtTelefono.Text.Length >= 6 Then
                        ' validar is read as the outcome of the control pass and reset to False,
                        ' so the next click starts clean.
                        funciones.RecorrerControles(PanelVentaFinal, True)
                        If validar = True Then
                            validar = False
                            Exit Sub
                        End If

                        ' Stops only when both colonia ids are empty.
                        If Trim(lbIDColonia.Text) = "" And Trim(lbIDColSuc.Text) = "" Then
                            ShowMessage.ShowMsg("LA COLONIA NO SE ENCUENTRA REGISTRADA, " & vbCrLf & "NECESITA DAR DE ALTA POR EL ADMINISTRADOR", ShowMsgImage.Alert)
                            txtColonia.Focus()
                            Exit Sub
                        End If
                        ' The form stays disabled while the payment dialog is open. The dialog
                        ' receives this form's name in upper case and the sale total.
                        Me.Enabled = False
                        FormPagoVenta.form = Me.Name.ToUpper
                        FormPagoVenta.btnGuardar.Enabled = True
                        FormPagoVenta.txtTotalVenta.Text = txtTotalVenta.Text
                        FormPagoVenta.ShowDialog()
                        Me.Enabled = True
                    Else
                        ShowMessage.ShowMsg("DEBE INGRESAR EL TELÉFONO MÍNIMO 6 CARACTERES", ShowMsgImage.Alert)
                        txtTelefono.Focus()
                    End If
                Else
                    ' Pick-up orders need only a name; phone and colonia are not checked.
                    If Trim(txtNombre.Text).Length = 0 Then
                        txtNombre.Focus()
                        ShowMessage.ShowMsg("EL NOMBRE DEL CLIENTE ES NECESARIO", ShowMsgImage.Alert)
                        Exit Sub
                    End If
                    Me.Enabled = False
                    FormPagoVenta.form = Me.Name.ToUpper
                    FormPagoVenta.btnGuardar.Enabled = True
                    FormPagoVenta.txtTotalVenta.Text = txtTotalVenta.Text
                    FormPagoVenta.ShowDialog()
                    Me.Enabled = True
                End If
            Else
                ShowMessage.ShowMsg("NO SE HAN AGREGADO PRODUCTOS A LA VENTA", ShowMsgImage.Alert)
                btnAgrega.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            ' Errors are disconnected and logged without a message, so the click appears to do
            ' nothing.
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "btnPendiente_Click()")
        End Try
    End Sub

End Class
