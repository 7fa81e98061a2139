' Saves edits to one cut-sheet row per date and branch, and keeps a history of each authorized
' change. Saving takes three steps. TSGuardar_Click checks the controls and asks for confirmation,
' which opens PanelDetalles. btnAceptar_Click then requires observations text and a passing
' Autorizar check before it calls Guardar. Guardar runs in one transaction: it may first copy the
' earlier values from dtDatosAnteriores into the history table, then updates the sheet row, then
' appends a history row with the new values. Changing the date or branch resets the form, and the
' print button is shown whenever the first branch entry is selected.
Imports System.ComponentModel
Partial Public Class FormHojaCorte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called only from btnAceptar_Click after observations and authorization pass. The ten amounts
    ''' it reads must match the ten columns written by both the UPDATE and the history INSERT.
    ''' </summary>
    Private Sub Guardar()
        Try
            ' The statements below are written in one transaction, so a failing one leaves none
            ' of them saved.
            cnx.ConectarTransaccion()
            cnx.iniciarTransaccion()
            ' Each field is converted from text with the current culture. Blank or non-numeric
            ' text throws here, before any statement is written, and the user is told.
            Dim retiroefectivomostrador As Decimal = txtRetiroEfectivoMostrador.Text
            Dim recoleccionfinalmostrador As Decimal = txtRecoleccionFinal.Text
            Dim gasto1 As Decimal = txtGasto1.Text
            Dim gasto2 As Decimal = txtGasto2.Text
            Dim gasto3 As Decimal = txtGasto3.Text
            ' The total fields are saved exactly as they appear on screen and are not recomputed
            ' here. They only stay consistent because CalcularTotales runs when the user leaves a
            ' total box.
            Dim totalgastos As Decimal = txtTotalGastos.Text
            Dim totalrecoleccionmostrador As Decimal = txtTotalRecoleccionMostrador.Text
            Dim retiroefectivotelemarketing As Decimal = txtEfectivoTelemarketing.Text
            Dim recoleccionfinaltelemarketing As Decimal = txtRecoleccionFinalTelemarketing.Text
            Dim totalcortetelemarketing As Decimal = txtTotalCorteTelemarketing.Text

            ' An empty result means no history row exists yet for this sheet and branch. On the
            ' first authorized change a baseline row of the earlier values is written, so the
            ' first save adds two history rows (old, then new) and each later save adds one.
            If cnx.DevolverCAMPO(Me.Name, "SELECT id_hojacortevirtual FROM hojacortevirtual_historial WHERE id_hojacortevirtual = " & id_hojacortevirtual & " AND id_sucursal = " & cmbSucursal.SelectedValue) = "" Then
                ' If dtDatosAnteriores has no rows, no baseline is written and the save still goes
                ' ahead with only the new-values row.
                If dtDatosAnteriores.Rows.Count > 0 Then
                    ' The columns are read by position, so dtDatosAnteriores must list the ten
                    ' amounts in the same order as the column names below, from
                    ' retiroefectivomostrador at index 0 to totalcortetelemarketing at index 9.
                    Dim fila As DataRow = dtDatosAnteriores.Rows.Item(0)

                    ' The baseline row carries the current user and time but no Observaciones,
                    ' because the observation text describes the new change rather than the old
                    ' values.
                    cnx.manipuladorDatosConTransaccion(" INSERT INTO hojacortevirtual_historial SET " & vbCrLf &
                                         " id_hojacortevirtual=" & id_hojacortevirtual & "," & vbCrLf &
                                         " id_sucursal=" & cmbSucursal.SelectedValue & "," & vbCrLf &
                                         " id_usuariotesorero=" & IDUsuarioTesoreria & "," & vbCrLf &
                                         " fechaalta='" & funciones.ConvertirFechaaMysql(funciones.ConvertirFechaaMysql(Date.Now.ToString)) & "'," & vbCrLf &
                                         " retiroefectivomostrador=" & fila.Item(0) & "," & vbCrLf &
                                         " recoleccionfinalmostrador=" & fila.Item(1) & "," & vbCrLf &
                                         " gasto1=" & fila.Item(2) & "," & vbCrLf &
                                         " gasto2=" & fila.Item(3) & "," & vbCrLf &
                                         " gasto3=" & fila.Item(4) & "," & vbCrLf &
                                         " totalgastos=" & fila.Item(5) & "," & vbCrLf &
                                         " totalrecoleccionmostrador=" & fila.Item(6) & "," & vbCrLf &
                                         " retiroefectivotelemarketing=" & fila.Item(7) & "," & vbCrLf &
                                         " recoleccionfinaltelemarketing=" & fila.Item(8) & "," & vbCrLf &
                                         " totalcortetelemarketing=" & fila.Item(9) & vbCrLf &
                                         " ;", True)
                    fila = Nothing
                End If
            End If

            ' The row is matched on both the sheet id and the selected branch, so the same sheet
            ' id under another branch is left untouched.
            cnx.manipuladorDatosConTransaccion(" UPDATE hojacortevirtual SET " & vbCrLf &
                                 " id_usuariomodificacion=" & IDUsuarioTesoreria & "," & vbCrLf &
                                 " fechamodificacion='" & funciones.ConvertirFechaaMysql(funciones.ConvertirFechaaMysql(Date.Now.ToString)) & "'," & vbCrLf &
                                 " retiroefectivomostrador=" & retiroefectivomostrador & "," & vbCrLf &
                                 " recoleccionfinalmostrador=" & recoleccionfinalmostrador & "," & vbCrLf &
                                 " gasto1=" & gasto1 & "," & vbCrLf &
                                 " gasto2=" & gasto2 & "," & vbCrLf &
                                 " gasto3=" & gasto3 & "," & vbCrLf &
                                 " totalgastos=" & totalgastos & "," & vbCrLf &
                                 " totalrecoleccionmostrador=" & totalrecoleccionmostrador & "," & vbCrLf &
                                 " retiroefectivotelemarketing=" & retiroefectivotelemarketing & "," & vbCrLf &
                                 " recoleccionfinaltelemarketing=" & recoleccionfinaltelemarketing & "," & vbCrLf &
                                 " totalcortetelemarketing=" & totalcortetelemarketing & vbCrLf &
                                 " WHERE id_hojacortevirtual = " & id_hojacortevirtual & " AND id_sucursal = " & cmbSucursal.SelectedValue & " ;", False)

            ' This row records the new values together with the observation text. The text is
            ' upper-cased, trimmed and passed through MySqlHelper.EscapeString before it goes
            ' inside the quoted SQL literal.
            cnx.manipuladorDatosConTransaccion(" INSERT INTO hojacortevirtual_historial SET " & vbCrLf &
                                 " id_hojacortevirtual=" & id_hojacortevirtual & "," & vbCrLf &
                                 " id_sucursal=" & cmbSucursal.SelectedValue & "," & vbCrLf &
                                 " id_usuariotesorero=" & IDUsuarioTesoreria & "," & vbCrLf &
                                 " fechaalta='" & funciones.ConvertirFechaaMysql(funciones.ConvertirFechaaMysql(Date.Now.ToString)) & "'," & vbCrLf &
                                 " retiroefectivomostrador=" & retiroefectivomostrador & "," & vbCrLf &
                                 " recoleccionfinalmostrador=" & recoleccionfinalmostrador & "," & vbCrLf &
                                 " gasto1=" & gasto1 & "," & vbCrLf &
                                 " gasto2=" & gasto2 & "," & vbCrLf &
                                 " gasto3=" & gasto3 & "," & vbCrLf &
                                 " totalgastos=" & totalgastos & "," & vbCrLf &
                                 " totalrecoleccionmostrador=" & totalrecoleccionmostrador & "," & vbCrLf &
                                 " retiroefectivotelemarketing=" & retiroefectivotelemarketing & "," & vbCrLf &
                                 " recoleccionfinaltelemarketing=" & recoleccionfinaltelemarketing & "," & vbCrLf &
                                 " totalcortetelemarketing=" & totalcortetelemarketing & "," & vbCrLf &
                                 " Observaciones ='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtObservaciones.Text.ToUpper.Trim) & "'" & vbCrLf &
                                 " ;", True)
            ' The commit happens only after all statements succeed, and the success message below
            ' is shown only after the connection is closed.
            cnx.finalizarTransaccion()
            cnx.DesconectarTransaccion()

            ShowMessage.ShowMsg("Se autorizó exitosamente el cambio a la hoja de corte virtual.", ShowMsgImage.Info)
            ' The form is cleared after a successful save, and the print button is shown again for
            ' the first branch entry, the same as when the form is first shown.
            Limpiar(True)

            If cmbSucursal.SelectedIndex = 0 Then
                TSImprimir.Visible = True
            End If
        Catch my As MySql.Data.MySqlClient.MySqlException
            ' Both catch blocks roll back and close the connection, so nothing from a partly run
            ' save remains. MySqlException must be caught before Exception because it is the more
            ' specific type, and the two blocks otherwise log and report the same way.
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(my.Message, Me.Name, "Guardar")
            ShowMessage.ShowMsg("No se pudo guardar el cambio a la hoja de corte virtual: " & my.Message, ShowMsgImage.Alert)
        Catch ex As Exception
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "Guardar")
            ShowMessage.ShowMsg("No se pudo guardar el cambio a la hoja de corte virtual: " & ex.Message, ShowMsgImage.Alert)
        End Try

    End Sub
    ''' <summary>
    ''' Applies three input filters to the same key event in a fixed order. SoloUnPunto receives the
    ''' box's current text so that it can look at what has already been typed, not just the new key.
    ''' </summary>
    Private Sub keypress(cajaTexto As TextBox, e As KeyPressEventArgs)
        funciones.TAB(e)
        funciones.SoloUnPunto(cajaTexto.Text, e)
        funciones.SoloNumeros(e)
    End Sub
    ''' <summary>
    ''' Runs once when the form first appears. The observations box's AccessibleName is set before
    ''' the full reset with Limpiar(True).
    ''' </summary>
    Private Sub FormHojaCorte_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        txtObservaciones.AccessibleName = "1"
        Limpiar(True)

        If cmbSucursal.SelectedIndex = 0 Then
            TSImprimir.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' A single handler serves the thirteen amount boxes, including the read-out totals.
    ''' txtObservaciones is not in the list, so it accepts free text.
    ''' </summary>
    Private Sub txt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRetiroEfectivoMostrador.KeyPress,
                                                                               txtRecoleccionFinal.KeyPress,
                                                                               txtGasto1.KeyPress,
                                                                               txtGasto2.KeyPress,
                                                                               txtGasto3.KeyPress,
                                                                               txtTotalGastos.KeyPress,
                                                                               txtTotalRecoleccionMostrador.KeyPress,
                                                                               txtEfectivoTelemarketing.KeyPress,
                                                                               txtRecoleccionFinalTelemarketing.KeyPress,
                                                                               txtTotalCorteTelemarketing.KeyPress,
                                                                               txtTotalGlobal.KeyPress,
                                                                               txtFaltanteSobrante.KeyPress,
                                                                               txtPagoTarjeta.KeyPress
        ' The cast is safe because this handler is wired only to TextBox controls.
        keypress(DirectCast(sender, TextBox), e)
    End Sub
    ''' <summary>
    ''' Changing the date resets the form with Limpiar(False), not the full reset that follows a
    ''' save, so the user has to press Mostrar again to load data.
    ''' </summary>
    Private Sub dtpFecha_ValueChanged(sender As Object, e As EventArgs) Handles dtpFecha.ValueChanged
        Limpiar(False)

        If cmbSucursal.SelectedIndex = 0 Then
            TSImprimir.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Changing the branch resets the form the same way a date change does, and the print button
    ''' visibility depends on whether index 0 is selected.
    ''' </summary>
    Private Sub cmbSucursal_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbSucursal.SelectedValueChanged
        Limpiar(False)

        If cmbSucursal.SelectedIndex = 0 Then
            TSImprimir.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Only the three total boxes trigger a recalculation when focus leaves them. Edits to the
    ''' other amounts do not refresh the totals until one of these boxes is left.
    ''' </summary>
    Private Sub txt_Validating(sender As Object, e As CancelEventArgs) Handles txtTotalGastos.Validating, txtTotalRecoleccionMostrador.Validating, txtTotalCorteTelemarketing.Validating
        CalcularTotales()
    End Sub
    Private Sub TSMostrar_Click(sender As Object, e As EventArgs) Handles TSMostrar.Click
        ObtieneHojaCorteVirtual()
    End Sub
    ''' <summary>
    ''' RecorrerControles is expected to set the shared validar flag when a control fails its check.
    ''' The flag is cleared right away so the next click checks the form again from the start.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        funciones.RecorrerControles(Me, True)

        If validar Then
            validar = False
            Exit Sub
        End If

        ' Confirming only reveals the details panel. The actual save waits for btnAceptar_Click.
        If ShowMessage.ShowMsg("¿DESEA AUTORIZAR EL CAMBIO A LA HOJA DE CORTE VIRTUAL?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
            PanelDetalles.Visible = True
        End If
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Close()
    End Sub
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        Excel()
    End Sub
    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        ImprimirTicket()
    End Sub
    ''' <summary>
    ''' The panel is hidden whatever the outcome. A blank observation, a failed authorization or a
    ''' failed save all require pressing Guardar again to reopen it.
    ''' </summary>
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        If txtObservaciones.Text.Trim <> "" Then
            If Autorizar("HOJACORTEVIRTUAL") Then
                Guardar()
            End If
        Else
            ShowMessage.ShowMsg("Es necesario capturar el detalle de los datos modificados", ShowMsgImage.Alert)
        End If

        PanelDetalles.Visible = False
    End Sub

    ''' <summary>
    ''' Calls sendToWS directly, separate from the save flow and with no confirmation or
    ''' authorization step.
    ''' </summary>
    Private Sub btnPruebaFacturacion_Click(sender As Object, e As EventArgs) Handles btnPruebaFacturacion.Click
        sendToWS()
    End Sub
End Class
