''' <summary>
''' Records a cash entry or withdrawal against the cash box identified by IDCaja and IDcajaSuc,
''' which are set outside this class. When the form is shown, limpiar fills the movement-type combo
''' and loads the box's date and responsible person. Saving checks the type, the amount and the
''' detail in that order, then asks for confirmation and inserts one row into
''' tesoreriacajamovimiento. After the insert it calls limpiar again to reset the form. The
''' clipboard is cleared on load and on every key event in the detail box.
''' </summary>
Public Class FormTesoreriaMovimientosCaja
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Close()
    End Sub

    ''' <summary>
    ''' Escape is routed to the same handler as the exit button, so both paths close the form.
    ''' </summary>
    Private Sub FormTesoreriaMovimientosCaja_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            'cerramos la ventana
            TSSalir_Click(sender, e)
        End If
    End Sub

    Private Sub FormTesoreriaMovimientosCaja_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        limpiar()
    End Sub
    ''' <summary>
    ''' Runs when the form is first shown and again after each save. The union adds a placeholder
    ''' row with id 0 to the types whose clave is ENT or SAL. Selecting 0 leaves that placeholder
    ''' chosen, and guardarMovimiento rejects it.
    ''' </summary>
    Private Sub limpiar()
        Try
            cnx.LlenarCombo("select 0 as id_tesoreriatipomovimiento," & Chr(39) & "SELECCIONA EL TIPO DE MOVIMIENTO" & Chr(39) & " as tipo union SELECT id_tesoreriatipomovimiento,TIPO  FROM tesoreriatipomovimiento where clave in ('ENT','SAL');", cmbTipoMovimiento, "tipo", "id_tesoreriatipomovimiento")
            cmbTipoMovimiento.SelectedValue = 0
            txtImporte.Text = ""
            ' Both queries match only a box with status=1 and corte=0. The date read here is later
            ' converted and stored as FECHAMOVIMIENTO, so a movement is dated to the box's day
            ' rather than the day it is saved.
            txtCaja.Text = cnx.DevolverCAMPO(Me.Name, "select date(fechacaja) from tesoreriacaja t inner join usuario u on (u.id_usuario=t.id_usuario and u.id_sucursal=t.id_usuariosucursal) where t.status=1 and t.corte=0 and t.id_tesoreriacaja='" & IDCaja & "' and t.id_sucursal='" & IDcajaSuc & "';")
            txtResponsable.Text = cnx.DevolverCAMPO(Me.Name, "select concat(U.NOMBRE,' ',IFNULL(U.APELLIDO,'')) as responsable from tesoreriacaja t inner join usuario u on (u.id_usuario=t.id_usuario and u.id_sucursal=t.id_usuariosucursal) where t.status=1 and t.corte=0 and t.id_tesoreriacaja='" & IDCaja & "' and t.id_sucursal='" & IDcajaSuc & "';")
            txtDetalle.Text = ""
            cmbTipoMovimiento.Focus()
        Catch ex As Exception
            ' Errors are only logged with the form and method name; the user sees no message.
            cnx.Log(ex.Message, Me.Name, "limpiar()")
        End Try
    End Sub

    ''' <summary>
    ''' Each keystroke passes through three helpers in turn. SoloUnPunto is given the current
    ''' trimmed text so it can judge the new key against what is already typed.
    ''' </summary>
    Private Sub txtImporte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(Trim(txtImporte.Text), e)
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        guardarMovimiento()
    End Sub
    ''' <summary>
    ''' The checks are nested, so only the first failing one shows its alert and focuses its field.
    ''' For example, "0" passes the length check but fails CDec(...) &gt; 0. Text that CDec cannot
    ''' convert throws, and the exception is logged by the Catch without any alert.
    ''' </summary>
    Sub guardarMovimiento()
        Dim detalle As String = ""
        Try
            If Not cmbTipoMovimiento.SelectedValue = 0 Then
                If Not Trim(txtImporte.Text).Length = 0 Then
                    If CDec(txtImporte.Text) > 0 Then
                        If Not Trim(txtDetalle.Text).Length = 0 Then
                            ' The cleaned, uppercased text is used both in the confirmation
                            ' message and in the insert, so the user confirms exactly what gets
                            ' stored.
                            detalle = funciones.quitarSaltosLinea(Trim(txtDetalle.Text).ToUpper, " ")
                            ' Nothing is written unless the user answers Yes; on No the form keeps
                            ' its values.
                            If ShowMessage.ShowMsg("SE REGISTRARÁ UN MOVIMIENTO DE " & cmbTipoMovimiento.Text & vbNewLine & vbNewLine & "POR LA CANTIDAD DE $ " & Trim(txtImporte.Text) & vbNewLine & vbNewLine & "DETALLE DEL MOVIMIENTO: " & vbNewLine & detalle & vbNewLine & vbNewLine & "VERIFIQUE QUE LOS DATOS SEAN CORRECTOS, ¿DESEA CONTINUAR?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                                ' Only detalle goes through MySqlHelper.EscapeString. The amount
                                ' is stored as the trimmed text, and fechaalta is taken from the
                                ' server clock via NOW().
                                cnx.manipuladorDatos("insert into tesoreriacajamovimiento set " &
                                                     "id_tesoreriacaja='" & IDCaja & "', " &
                                                     "id_tesoreriacajasucursal='" & IDcajaSuc & "', " &
                                                     "id_sucursal='" & IDSucursal & "', " &
                                                     "status=1,fechaalta=NOW(), FECHAMOVIMIENTO='" & funciones.ConvertirFechaaMysql(txtCaja.Text) & "', " &
                                                     "id_usuario='" & IDUsuario & "', " &
                                                     "id_usuariosucursal='" & IDUsuarioSucursal & "', " &
                                                     "detalle='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(detalle) & "', " &
                                                     "importe='" & Trim(txtImporte.Text) & "'," &
                                                     "id_tesoreriatipomovimiento='" & cmbTipoMovimiento.SelectedValue & "';", False)
                                ' Resets the fields and reloads the combo and box data, ready for
                                ' the next entry.
                                limpiar()
                            End If
                        Else
                            ShowMessage.ShowMsg("Ingrese un detalle u observación del movimiento por favor.", ShowMsgImage.Alert, "Puro Pollo")
                            txtDetalle.Focus()
                        End If
                    Else
                        ShowMessage.ShowMsg("La cantidad de importe no puede ser igual o menor a cero.", ShowMsgImage.Alert, "Puro Pollo")
                        txtImporte.Focus()
                    End If
                Else
                    ShowMessage.ShowMsg("Ingrese la cantidad del importe por favor.", ShowMsgImage.Alert, "Puro Pollo")
                    txtImporte.Focus()
                End If
            Else
                ShowMessage.ShowMsg("Seleccione el tipo de movimiento por favor.", ShowMsgImage.Alert, "Puro Pollo")
                cmbTipoMovimiento.Focus()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "guardarMovimiento()")
        End Try
    End Sub

    ''' <summary>
    ''' The quote filter gets the current trimmed text along with the key event.
    ''' </summary>
    Private Sub txtDetalle_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDetalle.KeyPress
        funciones.SinComillas(Trim(txtDetalle.Text), e)
        Clipboard.Clear()
    End Sub

    Private Sub txtDetalle_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDetalle.KeyDown
        Clipboard.Clear()
    End Sub

    Private Sub FormTesoreriaMovimientosCaja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' The box date and responsible fields only pass their keys to the TAB helper.
    ''' </summary>
    Private Sub txtCaja_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCaja.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtResponsable_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtResponsable.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub cmbTipoMovimiento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbTipoMovimiento.KeyPress
        funciones.TAB(e)
    End Sub
End Class
