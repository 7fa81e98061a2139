' Turns rows of an audit-event DataTable into an HTML notification and mails it to the incident
' address held in configuration. ArmarCorreo maps selected columns of each row into six-cell table
' rows. Envia_Notificacion reads the recipient and the SMTP host from configuracionesauditoria.
' templateCorreo wraps the rows in a fixed page whose six column headers the rows must match.
' Nothing is sent for an empty table, and SMTP failures are shown to the user rather than
' returned.
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Public Class ClassCorreoSucesos


#Region "Atributos"

    Dim message As New System.Net.Mail.MailMessage
    Dim smtp As New System.Net.Mail.SmtpClient

#End Region
    Dim cnx As New ClassConexion

    ''' <summary>
    ''' CorreoReporte chooses which source columns feed the six cells. False reads columns
    ''' 3,2,4,5,6,7, so the table needs at least eight columns. True reads 0,1,2,5,3,6, so it needs
    ''' at least seven. Fewer columns make the index lookup throw.
    ''' </summary>
    Public Sub ArmarCorreo(Titulo As String, Datos As DataTable, Optional CorreoReporte As Boolean = False) 'True Reporte el False Correo
        Dim CorreoMensaje As String = ""
        ' With no rows the method returns without sending, so an empty table never produces mail.
        If Datos.Rows.Count > 0 Then
            If CorreoReporte = False Then 'false Correo
                For Each row In Datos.Rows
                    ' Cells follow the template headers Sucursal, Sistema, Suceso, Detalles,
                    ' Usuario, Fecha y Hora, so each column index here decides which header its
                    ' value appears under.
                    CorreoMensaje = CorreoMensaje & "<tr><td align='center' style='padding: 5px;'>" & row(3) & "</td> " & _
                    "<td align='center' style='padding: 5px;'>" & row(2) & "</td> " & _
                    "<td align='center' style='padding: 5px;'>" & row(4) & "</td> " & _
                    "<td align='center' style='padding: 5px;'>" & row(5) & "</td> " & _
                    "<td align='center' style='padding: 5px;'>" & row(6) & "</td> " & _
                    "<td align='center' style='padding: 5px;'>" & row(7) & "</td></tr> "
                Next
            Else
                For Each row In Datos.Rows
                    CorreoMensaje = CorreoMensaje & "<tr><td align='center' style='padding: 5px;'>" & row(0) & "</td> " & _
                    "<td align='center' style='padding: 5px;'>" & row(1) & "</td> " & _
                    "<td align='center' style='padding: 5px;'>" & row(2) & "</td> " & _
                    "<td align='center' style='padding: 5px;'>" & row(5) & "</td> " & _
                    "<td align='center' style='padding: 5px;'>" & row(3) & "</td> " & _
                    "<td align='center' style='padding: 5px;'>" & row(6) & "</td></tr> "
                Next
            End If
            ' Sending happens once, after all rows are concatenated, so a single mail carries the
            ' whole table.
            Envia_Notificacion(Titulo, CorreoMensaje)


        End If

    End Sub

    ''' <summary>
    ''' The recipient and the host are read from configuration on every call. The recipient uses a
    ''' LIKE match, so the setting name only has to contain CORREO INCIDENCIAS.
    ''' </summary>
    Private Sub Envia_Notificacion(Titulo As String, CorreoMensaje As String)
        Dim MensajeTemplate As String = templateCorreo(Titulo, CorreoMensaje)

        Dim smtp As New System.Net.Mail.SmtpClient
        Dim message As New System.Net.Mail.MailMessage
        Dim destinatario As String
        Dim servidor As String
        destinatario = cnx.DevolverCAMPO("ClassCorreoSucesos", "Select valor from configuracionesauditoria where configuracion like '%CORREO INCIDENCIAS%'")
        servidor = cnx.DevolverCAMPO("ClassCorreoSucesos", "Select valor from configuracionesauditoria where configuracion = 'IP o HOST CORREO ELECTRONICO'")

        With smtp
            .Credentials = New System.Net.NetworkCredential("notificaciones@empresa.example", "<SMTP_PASSWORD>")
            .Host = servidor
            .Port = 465
            .EnableSsl = True
        End With
        With message
            ' MailAddressCollection.Add accepts a comma-separated list, so the configured value
            ' can name several recipients.
            .To.Add(destinatario)
            .From = New System.Net.Mail.MailAddress("notificaciones@empresa.example", "Notificaciones Empresa", System.Text.Encoding.UTF8)
            .Subject = Titulo
            .SubjectEncoding = System.Text.Encoding.UTF8
            .Body = MensajeTemplate
            .IsBodyHtml = True
            .BodyEncoding = System.Text.Encoding.UTF8
            .Priority = System.Net.Mail.MailPriority.Normal
        End With
        Try
            ' Sets the process-wide ServicePointManager callback before sending. It accepts the
            ' certificate only when there are no SSL policy errors.
            System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf validaCertificadoRemoto)
            smtp.Send(message)
        Catch ex As System.Net.Mail.SmtpException
            MessageBox.Show(ex.ToString, "Error!", MessageBoxButtons.OK)
        Finally
            message.Dispose()
            smtp.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' titulo goes into the header h2. contenido is inserted right after the header row of the
    ''' inner table, so it must be complete tr elements with six td cells to line up with the six th
    ''' headers.
    ''' </summary>
    Private Function templateCorreo(titulo As String, contenido As String) As String
        Dim template As String = ""
        ' The style block gives even rows a grey background, so data rows alternate in colour
        ' beneath the header row.
        template = "<!DOCTYPE html> " _
        & "<html language='es'> " _
            & "<head> " _
            & "<style> " _
                & "table { " _
                    & "font-family: arial, sans-serif; " _
                    & "border-collapse: collapse; " _
                    & "width: 100%; " _
                & "} " _
                & "td, " _
                & "th { " _
                    & "text-align: left; " _
                    & "padding: 8px; " _
                & "} " _
                & "tr:nth-child(even) { " _
                    & "background-color: #dddddd; " _
                & "} " _
            & "</style> " _
            & "<meta http-equiv='Content-Type' content='text/html; charset=UTF-8'/> " _
            & "<title>Correo electronico</title> " _
            & "<meta name='viewport' content='width=device-width, initial-scale=1.0'/> " _
            & "</head> " _
            & "<body style='margin: 0; padding: 0; color: #153643; font-family: Arial, sans-serif; font-size: 14px;'> " _
            & "<table border='0' cellpadding='0' cellspacing='0' width='100%'> " _
                & "<tr> " _
                    & "<td> " _
                        & "<table align='center' border='1' cellpadding='0' cellspacing='0' width='800' style='border-collapse: collapse;'> " _
                            & "<tr> " _
                                & "<td align='center' style='padding: 5px;' bgcolor='#2A3F54'> " _
                                    & "<table border='0' cellpadding='0' cellspacing='0' width='100%'> " _
                                        & "<tr> " _
                                            & "<td width='25%' align='center'> " _
                                                & "<img src='http://www.empresa.example/img/logo.png' width='150' height='50' alt='Empresa' style='display: block; margin:auto;'/> " _
                                            & "</td> " _
                                            & "<td width='75%' align='center'> " _
                                                & "<h2 style='color:#fff;  margin-bottom:15px;'>" & titulo & "</h2> " _
                                            & "</td> " _
                                        & "</tr> " _
                                    & "</table> " _
                                & "</td> " _
                            & "</tr> " _
                            & "<tr> " _
                                & "<td bgcolor='#ffffff' style='padding: 10px 5px 10px 5px;'> " _
                                    & "<table border='0' cellpadding='0' cellspacing='0' width='100%'> " _
                                        & "<tr style='background-color: lightgray'> " _
                                            & "<th>Sucursal</th> " _
                                            & "<th>Sistema</th> " _
                                            & "<th>Suceso</th> " _
                                            & "<th>Detalles</th> " _
                                            & "<th>Usuario</th> " _
                                            & "<th>Fecha y Hora</th> " _
                                        & "</tr> " & contenido & "</table> " _
                                & "</td> " _
                            & "</tr> " _
                            & "<tr> " _
                                & "<td bgcolor='#2A3F54' style='padding: 10px; color:#fff;'> " _
                                    & "<table border='0' cellpadding='0' cellspacing='0' width='100%'> " _
                                        & "<tr> " _
                                            & "<td width='75%' align='right' style='color:#fff;'> " _
                                                & "&reg; <a style='color:#fff; text-decoration:none;' href='http://www.empresa.example'>Empresa</a><br/> " _
                                                & "Dise&ntilde;ado por el Departamento de Sistemas " _
                                            & "</td> " _
                                        & "</tr> " _
                                    & "</table> " _
                                & "</td> " _
                            & "</tr> " _
                        & "</table> " _
                    & "</td> " _
                & "</tr> " _
            & "</table> " _
            & "</body> " _
        & "</html>"
        Return template
    End Function

    ''' <summary>
    ''' Returning True lets the TLS handshake continue. Any name mismatch, chain error or missing
    ''' certificate makes it return False, and the send then fails with an exception.
    ''' </summary>
    Private Shared Function validaCertificadoRemoto(s As Object, certificate As X509Certificate, chain As X509Chain, sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
    End Function

End Class
