''' <summary>
''' A form that opens a web survey in an embedded browser, passing the shown client's data as query
''' parameters, and records the survey once it has been sent. Key presses go to the same handlers as
''' the buttons. Both finishing and exiting scan the loaded page for a button named "movesubmit".
''' While that button is present the survey counts as unsent, so the form shows a warning and stays
''' open. Otherwise finishing records the survey for the client and branch through
''' FormClientesEncuestas, then closes the form.
''' </summary>
Public Class FormEncuestas

    Private funciones As New ClassFunciones

	Private Sub FormEncuestas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
		If e.KeyCode = Keys.Escape Then btnSalir_Click(sender, e)
		' F1 and F9 act only while their buttons are enabled, so the shortcuts follow the same
		' state as mouse clicks.
		If e.KeyCode = Keys.F1 Then If btnAplicar.Enabled Then btnAplicar_Click(sender, e)
		If e.KeyCode = Keys.F9 Then If btnFinalizada.Enabled Then btnFinalizada_Click(sender, e)
	End Sub

	Private Sub btnAplicar_Click(sender As Object, e As EventArgs) Handles btnAplicar.Click
		WebBrowser1.Refresh()
		' Only the first list entry has a survey address; any other selection loads nothing.
		If cmbEncuesta.SelectedIndex = 0 Then
			WebBrowser1.Navigate(System.Configuration.ConfigurationManager.AppSettings("ServidorEncuestas") & "/limesurvey/index.php/565719?lang=es-MX&n=" & Trim(lbNombre.Text) & "&t=" & Trim(lbTelefono.Text) & "&s=" & Trim(lbSucursal.Text) & "&u=" & Trim(Nombre))
		End If
	End Sub

	Private Sub btnFinalizada_Click(sender As Object, e As EventArgs) Handles btnFinalizada.Click
		' Both ID labels must contain text, because they are converted with CInt when the survey
		' is recorded.
		If Trim(lbIDCliente.Text).Length > 0 And Trim(lbIDsucursal.Text).Length > 0 Then
			Dim b As Boolean = True
			' If no page has loaded, b stays True and the survey is treated as sent.
			If WebBrowser1.Document IsNot Nothing Then
				For Each elem As System.Windows.Forms.HtmlElement In WebBrowser1.Document.GetElementsByTagName("button")
					If elem.Name = "movesubmit" Then
						b = False
						Exit For
					End If
				Next
			End If
			If b = False Then
				ShowMessage.ShowMsg("LA ENCUESTA NO SE HA ENVIADO, DE CLICK EN EL BOTON ENVIAR. " & vbNewLine & "SE ENCUENTRA EN LA PARTE FINAL DE LA ENCUESTA.", ShowMsgImage.Alert)
			Else
				FormClientesEncuestas.AltaEncuesta(CInt(Trim(lbIDCliente.Text)), CInt(Trim(lbIDsucursal.Text)))
				Me.Close()
			End If
		Else
			MsgBox("NO SE HAN SELECCIONADO DATOS DE CLIENTE.", MsgBoxStyle.Information)
		End If
	End Sub

	Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
		Dim b As Boolean = True
		If WebBrowser1.Document IsNot Nothing Then
			For Each elem As System.Windows.Forms.HtmlElement In WebBrowser1.Document.GetElementsByTagName("button")
				If elem.Name = "movesubmit" Then
					b = False
					Exit For
				End If
			Next
		End If
		If b = False Then
			ShowMessage.ShowMsg("LA ENCUESTA NO SE HA ENVIADO, DE CLICK EN EL BOTON ENVIAR. " & vbNewLine & "SE ENCUENTRA EN LA PARTE FINAL DE LA ENCUESTA.", ShowMsgImage.Alert)
		Else
			' The form closes only when the confirmation returns Ok.
			If funciones.MensajeRespuesta("¿REALMENTE DESEA CERRAR LA VENTANA?") = MsgBoxResult.Ok Then
				Me.Close()
			End If
		End If
	End Sub


	Private Sub FormEncuestas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
		WebBrowser1.Refresh()
		funciones.Centrar(PanelCentrar)

	End Sub
End Class
