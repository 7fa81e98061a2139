''' <summary>
''' Lets an operator choose a selling branch, look up one of today's sales on that branch's own
''' database by its folio, review it and cancel it with a recorded reason. Choosing a branch in
''' cmbSucursal_SelectedValueChanged builds three pieces of shared state: the branch connection
''' cnxSucursal, the ClassVentaSucursal helper venta and the current shift id_turno. buscarFolio and
''' CancelarVentaPediente both depend on that state. Pressing Enter in the folio box runs
''' buscarFolio, and the cancel button is enabled only when that lookup succeeds. The button or F9
''' then goes through MostrarMotivo, which asks for a reason and runs the cancellation inside a
''' transaction on the branch connection.
''' </summary>
Public Class FormCancelarFolioVenta
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Connection to the selected branch's database. It is Nothing until a branch is chosen and is
    ''' rebuilt on every new selection.
    ''' </summary>
    Dim cnxSucursal As ClassConexionSucursal
    Dim venta As ClassVentaSucursal
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Latest cash-register shift opened today on the selected branch, read once when the branch is
    ''' selected. Courtesy sales (type 1) are checked against it, so a shift opened later is only
    ''' seen after the branch is selected again.
    ''' </summary>
    Dim id_turno As Integer
    ''' <summary>
    ''' Set to True while the Shown handler fills the combo, so the SelectedValueChanged events
    ''' raised by the fill are ignored.
    ''' </summary>
    Dim AbortaChange As Boolean

    Sub New()
        ' Llama al Sub InitializeComponent().
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Clears the sale detail boxes and disables cancelling, so every cancellation needs a fresh
    ''' successful lookup. txtFolio and txtSucursal are left as they are, and callers clear the
    ''' folio themselves.
    ''' </summary>
    Sub limpiar()
        TSCancelar.Enabled = False
        txtTotalVenta.Text = ""
        txtFormaPago.Text = ""
        txtTipoVenta.Text = ""
        txtCliente.Text = ""
        txtFechaHora.Text = ""
        txtResponsable.Text = ""
    End Sub

    ''' <summary>
    ''' Fills the reason dialog's two combos: event types whose clave equals this form's Name for
    ''' the point-of-sale system, plus every reason. It then sets the title and shows the dialog
    ''' modally. The cancellation runs only when _Cancelar is True and the shared Sucesos flag is
    ''' True after the dialog closes; the other branch does nothing.
    ''' </summary>
    Private Sub MostrarMotivo(ByVal _Cancelar As Boolean)
        Try
            FormMotivoSucesos.llenadoCombos("Select id_tiposuceso as ID, descripcion From tipo_suceso " & _
                 "Where clave = '" & Me.Name & "' And sistema = 'SISTEMA PUNTO DE VENTA'", _
                 "Select id_motivo as ID, motivo as descripcion From sucesos_motivos ")

            If _Cancelar = True Then
                FormMotivoSucesos.Titulo = "Motivo de la cancelación de la venta"
            Else
                FormMotivoSucesos.Titulo = "Motivo de la venta"
            End If

            FormMotivoSucesos.ShowDialog()

            If Sucesos = True Then
                If _Cancelar Then
                    CancelarVentaPediente()
                Else

                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarMotivo")
            ShowMessage.ShowMsg("Error al cargar la información", ShowMsgImage.Alert)
        End Try
    End Sub


    ''' <summary>
    ''' Checks run in this order: the cash cut must not be done yet, the open-shift check runs, and
    ''' the folio must not be empty. Each failed check ends the method before any query on the sale.
    ''' </summary>
    Private Sub CancelarVentaPediente()
        Dim turno As String = ""
        Dim cortesiap As String = ""
        Dim montocortesia As String = ""
        Try

            If venta.cajaTieneCorte(Me.Name) Then
                ShowMessage.ShowMsg("YA SE HA REALIZADO EL CORTE, NO PUEDE CANCELAR MÁS TICKETS.", ShowMsgImage.Alert)
                Exit Sub
            End If

            venta.VerificarTurnoAbierto(Me.Name)

            If Trim(txtFolio.Text).Length = 0 Then
                ShowMessage.ShowMsg("INTRODUCE EL FOLIO DE LA VENTA POR FAVOR.", ShowMsgImage.Alert)
                txtFolio.Focus()
                Exit Sub
            End If

            ' Despite its name, turno receives the sale's id_tipoventa, and only for an active
            ' sale (status=1) on the chosen branch. An empty result means no such sale, and the
            ' method ends without a message.
            turno = cnxSucursal.DevolverCAMPO(Me.Name, "select id_tipoventa from venta where " & _
                          "id_venta='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtFolio.Text)) & "' " & _
                          "and id_sucursal='" & cmbSucursal.SelectedValue & "' and status=1 limit 1; ")

            If Trim(turno).Length > 0 Then
                If Trim(turno) = "1" Then  'Si es cortesia
                    ' Courtesy sales can only be cancelled while the shift captured at branch
                    ' selection is still unfinished (finturno=0), active and opened today.
                    ' Otherwise the cash-cut message is shown and nothing is written.
                    Dim rRepetir As Boolean = cnxSucursal.devolverRegistro(Me.Name, "select ID_CAJATURNO from cajaturno where " & _
                                 " id_sucursal='" & cmbSucursal.SelectedValue & "' and finturno=0 " & _
                                " and status=1 " & _
                                "and id_cajaturno='" & id_turno & "' and date(fechaalta)=date(now()) limit 1;")
                    If rRepetir = True Then
                        If Trim(txtFolio.Text).Length > 0 Then
                            ' Finds the VentaTmp row whose ID_TABLA equals the folio. Its
                            ' ID_VENTA, when present, selects the Cortesia rows to deactivate; an
                            ' empty string skips that update.
                            cortesiap = cnxSucursal.DevolverCAMPO(Me.Name, "Select ID_VENTA From VentaTmp Where ID_TABLA = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtFolio.Text) & "'")
                            If ShowMessage.ShowMsg("SE CANCELARÁ EL FOLIO " & Trim(txtFolio.Text) & vbNewLine & "¿DESEA CONTINUAR?", "",
                                ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                                ' The cancellation and the Cortesia update commit together. Any
                                ' exception between here and the commit reaches the Catch, which
                                ' rolls back.
                                cnxSucursal.iniciarTransaccion()
                                venta.cancelacionFolioPendiente(Trim(txtFolio.Text), txtCliente.Text.Trim,
                                   txtTipoVenta.Text.Trim, txtFechaHora.Text.Trim, txtSucursal.Text.Trim(), IDSucesosMotivo)
                                If cortesiap <> "" Then
                                    cnxSucursal.manipuladorDatos("Update Cortesia Set Status = 0 Where ID_Venta = " & cortesiap, False)
                                End If
                                cnxSucursal.finalizarTransaccion()
                                cnxSucursal.Desconectar()
                                txtFolio.Text = ""
                                txtFolio.Focus()
                                ShowMessage.ShowMsg("SE CANCELÓ CORRECTAMENTE", ShowMsgImage.Info)
                                ' Disables TSCancelar again, so the same folio cannot be cancelled
                                ' a second time without a new lookup.
                                limpiar()

                            End If
                        Else
                            txtFolio.Focus()
                            ShowMessage.ShowMsg("INGRESA EL FOLIO, POR FAVOR", ShowMsgImage.Info)
                        End If
                    Else
                        ShowMessage.ShowMsg("YA SE HA REALIZADO EL CORTE DE CAJA, " & vbNewLine &
                                            "NO PUEDE CANCELAR MÁS VENTAS.", ShowMsgImage.Critical)
                        Exit Sub
                    End If
                Else
                    ' Same steps as the courtesy path but with no shift check. The VentaTmp lookup
                    ' here happens only after the user confirms. Example: folio 120 with sale type
                    ' 2 goes straight to the confirmation prompt.
                    If Trim(txtFolio.Text).Length > 0 Then

                        If ShowMessage.ShowMsg("SE CANCELARÁ EL FOLIO " & Trim(txtFolio.Text) & vbNewLine & "¿DESEA CONTINUAR?", "",
                                        ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                            cortesiap = cnxSucursal.DevolverCAMPO(Me.Name, "Select ID_VENTA From VentaTmp Where ID_TABLA = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtFolio.Text) & "'")
                            cnxSucursal.iniciarTransaccion()
                            venta.cancelacionFolioPendiente(Trim(txtFolio.Text), txtCliente.Text.Trim,
                               txtTipoVenta.Text.Trim, txtFechaHora.Text.Trim, txtSucursal.Text.Trim(), IDSucesosMotivo)
                            If cortesiap <> "" Then
                                cnxSucursal.manipuladorDatos("Update Cortesia Set Status = 0 Where ID_Venta = " & cortesiap, False)
                            End If
                            cnxSucursal.finalizarTransaccion()
                            cnxSucursal.Desconectar()
                            txtFolio.Text = ""
                            txtFolio.Focus()
                            ShowMessage.ShowMsg("SE CANCELÓ CORRECTAMENTE", ShowMsgImage.Info)
                            limpiar()

                        End If
                    Else
                        txtFolio.Focus()
                        ShowMessage.ShowMsg("INGRESA EL FOLIO, POR FAVOR", ShowMsgImage.Info)
                    End If

                End If


            End If
        Catch ex As Exception
            ' Any failure after iniciarTransaccion is rolled back here. The error is logged, the
            ' user is told, and cancelling stays disabled until a new lookup.
            cnxSucursal.deshacerTransaccion()
            cnxSucursal.Desconectar()
            cnx.Log(ex.Message, Me.Name, "CancelarVentaPediente")
            TSCancelar.Enabled = False
            ShowMessage.ShowMsg("Error al cancelar la venta", ShowMsgImage.Alert)
        End Try
    End Sub


    ''' <summary>
    ''' Returns True only when the folio matches a sale made today on the selected branch, with
    ''' active payment lines and status 1, and, for type 1, belonging to id_turno. On success it
    ''' fills the detail boxes. Every other case returns False, including an exception, which is
    ''' logged without a message.
    ''' </summary>
    Public Function buscarFolio() As Boolean
        Dim val As Object
        Dim b As Boolean = False
        Dim tabla As MySql.Data.MySqlClient.MySqlDataReader = Nothing
        Try
            ' The placeholder branch returns False with no message, before the boxes are cleared.
            If cmbSucursal.SelectedValue = 0 Then
                Return False
            End If
            limpiar()
            If venta.cajaTieneCorte(Me.Name) Then
                ShowMessage.ShowMsg("YA SE HA REALIZADO EL CORTE, NO PUEDE CONSULTAR MÁS TICKETS.", ShowMsgImage.Alert)
                Return False
            End If

            If Trim(txtFolio.Text).Length > 0 Then
                tabla = cnxSucursal.consulta("SELECT v.status, sum(vt.importereal), t.tipo, v.alias_cliente, v.fechaalta, " & _
                "concat(u.nombre,' ',ifnull(u.apellido,'')) as usuario, v.id_cajaturno,  if(v.todopagado=0,group_concat(DISTINCT tp.tipo)," & _
                "concat(group_concat(DISTINCT tp.tipo),' ','TODO PAGADO')) as pago,  v.id_tipoventa, SC.nombre as sucursal " & _
                "FROM venta v inner join ventadetallepago vt on (vt.id_venta=v.id_venta and vt.id_ventasucursal=v.id_sucursal) " & _
                "inner join tipoventa t on (t.id_tipoventa=v.id_tipoventa) " & _
                "inner join tipopagoventa tp on (tp.id_tipopagoventa = vt.ID_TIPOPAGOVENTA) " & _
                "inner join usuario u on (u.id_usuario=v.id_usuario and u.id_sucursal=v.id_usuariosucursal) " & _
                "inner join sucursal SC ON v.ID_SUCURSAL = SC.ID_SUCURSAL " & _
                "where v.id_venta='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtFolio.Text)) & "' " & _
                "and v.id_sucursal='" & cmbSucursal.SelectedValue & "' " & _
                "AND date(v.fechaalta)=date(now()) and vt.status=1 " & _
                "group by v.id_venta;")
                If tabla.HasRows Then
                    While tabla.Read
                        val = tabla.GetValue(0)

                        ' Status 1 can be cancelled and status 3 is already cancelled. Any other
                        ' status, for example 2, leaves b False with no message, so the function
                        ' returns False silently.
                        If val = 1 Then
                            b = True
                        ElseIf val = 3 Then
                            ShowMessage.ShowMsg("EL FOLIO " & Trim(txtFolio.Text) & " YA ESTÁ CANCELADO.", ShowMsgImage.Critical)
                            b = False
                            Exit While
                        End If

                        ' Only type 1 sales are tied to the shift. For example, a sale from shift
                        ' 15 while id_turno is 16 is rejected.
                        If b = True AndAlso tabla.GetValue(8) = 1 Then
                            If tabla.GetValue(6) <> id_turno Then
                                ShowMessage.ShowMsg("EL FOLIO NO PERTENECE AL TURNO ACTUAL, " & vbNewLine &
                                        "NO PUEDE SER CANCELADO.", ShowMsgImage.Critical)
                                b = False
                                Exit While
                            Else
                                b = True
                            End If
                        End If

                        If b = True Then
                            txtTotalVenta.Text = tabla.GetValue(1)
                            txtTipoVenta.Text = tabla.GetValue(2)
                            txtCliente.Text = tabla.GetValue(3)
                            txtFechaHora.Text = tabla.GetValue(4)
                            txtResponsable.Text = tabla.GetValue(5)
                            txtFormaPago.Text = tabla.GetValue(7)
                            txtSucursal.Text = tabla.GetValue(9)
                        End If
                    End While
                Else
                    ShowMessage.ShowMsg("NO SE HA ENCONTRADO EL FOLIO " & Trim(txtFolio.Text) & ".",
                                        ShowMsgImage.Alert)
                    b = False
                End If
                ' The reader is closed before returning; the Catch closes it too if it is still
                ' open.
                tabla.Close()
                Return b
            Else
                ShowMessage.ShowMsg("ES NECESARIO INGRESAR UN FOLIO, POR FAVOR", ShowMsgImage.Alert)
                Return False
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "buscarFolio()")
            TSCancelar.Enabled = False
            If tabla IsNot Nothing AndAlso Not tabla.IsClosed Then tabla.Close()
        End Try
        ' Reached only after an exception has been handled above.
        Return False
    End Function


    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSCancelar_Click(sender As Object, e As EventArgs) Handles TSCancelar.Click
        Try
            MostrarMotivo(True)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSCancelar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Enter runs the lookup and sets the cancel button from its result. The key is then passed to
    ''' funciones.SoloNumeros on every keystroke, Enter included.
    ''' </summary>
    Private Sub txtFolio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFolio.KeyPress
        If e.KeyChar = Chr(13) Then
            If buscarFolio() = True Then
                TSCancelar.Enabled = True
            Else
                TSCancelar.Enabled = False
            End If
        End If
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Resets all branch state and fills the combo with a placeholder row (ID 0) ahead of the
    ''' active selling branches. Focus goes to the combo so a branch is picked before any folio.
    ''' </summary>
    Private Sub FormCancelarFolioVenta_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        limpiar()
        cnxSucursal = Nothing
        venta = Nothing
        id_turno = 0
        AbortaChange = True
        Call cnx.LlenarCombo("SELECT 0 ID_SUCURSAL, 'SELECCIONA UNA SUCURSAL' NOMBRE UNION ALL " &
                 "SELECT ID_SUCURSAL, NOMBRE FROM SUCURSAL WHERE STATUS = 1 AND VENTA = 1;", cmbSucursal, "NOMBRE", "ID_SUCURSAL")
        AbortaChange = False
        txtFolio.Text = ""
        cmbSucursal.Focus()
    End Sub

    ''' <summary>
    ''' Escape closes the form. F9 cancels only while the button is enabled, so it cannot skip a
    ''' successful lookup.
    ''' </summary>
    Private Sub FormCancelarFolioVenta_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then
            If TSCancelar.Enabled Then
                TSCancelar_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting the placeholder (0) disconnects and clears all branch state. Any other branch
    ''' reads its IP from the central database and opens a connection to it. It then reads today's
    ''' active cash box and its branch id, plus the highest shift id opened today, before building
    ''' the venta helper.
    ''' </summary>
    Private Sub cmbSucursal_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbSucursal.SelectedValueChanged
        Try
            If AbortaChange Then Exit Sub
            Dim ip As String, idCaja As Integer, idSucursal As Integer
            If cmbSucursal.SelectedValue = 0 Then
                Call limpiar()
                txtFolio.Text = ""
                cnxSucursal.Desconectar()
                cnxSucursal = Nothing
                venta = Nothing
                id_turno = 0
                Exit Sub
            Else
                ip = cnx.DevolverCAMPO(Me.Name, "SELECT IP FROM SUCURSAL WHERE ID_SUCURSAL = " & cmbSucursal.SelectedValue & ";")
                cnxSucursal = New ClassConexionSucursal(ip, "lannenex")
                idCaja = cnxSucursal.DevolverCAMPO(Me.Name, "SELECT ID_CAJA FROM CAJA WHERE DATE(FECHAALTA) = CURDATE() AND STATUS = 1 LIMIT 1;")
                idSucursal = cnxSucursal.DevolverCAMPO(Me.Name, "SELECT ID_SUCURSAL FROM CAJA WHERE DATE(FECHAALTA) = CURDATE() AND STATUS = 1 LIMIT 1;")
                id_turno = cnxSucursal.DevolverCAMPO(Me.Name, "SELECT ID_CAJATURNO FROM CAJATURNO WHERE DATE(FECHAALTA) = CURDATE() AND STATUS = 1 ORDER BY ID_CAJATURNO DESC LIMIT 1;")
                venta = New ClassVentaSucursal(cnxSucursal, cmbSucursal.SelectedValue, idCaja, idSucursal)
                Call limpiar()
                txtFolio.Text = ""
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cmbSucursal_SelectedValueChanged")
        End Try
    End Sub
End Class
