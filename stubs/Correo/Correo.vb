' Replacement for the outside mail server that the program's mail code (ClassCorreo*, ClassEnviaCorreo*, the windows'
' Envia_Correo) sends to through System.Net.Mail: SMTP on 127.0.0.1:<port> (the code names 465, with EnableSsl, which
' System.Net.Mail does as STARTTLS). EHLO offers STARTTLS, and after it AUTH PLAIN and LOGIN; STARTTLS upgrades the
' connection to TLS with the certificate that certificado.sh makes and has the system and Mono trust; any login is
' accepted (its user is kept); MAIL, RCPT and DATA take a message, which lands as one file in the folder given:
' the envelope (login user, sender, recipients), then the message as sent, with its headers' encoded words and its
' text parts' base64 or quoted-printable decoded; attachments stay as sent.
' Usage: Correo.exe <port> <folder for the mails> [certificate .pfx; default /etc/ssl/correo/correo.pfx]
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Public Module Correo

    Public Const CertificadoPredeterminado As String = "/etc/ssl/correo/correo.pfx"
    Private ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)
    Private recibidos As Integer

    Sub Main(ByVal args As String())
        Iniciar(CInt(args(0)), args(1), If(args.Length > 2, args(2), CertificadoPredeterminado))
        Console.WriteLine("Correo en 127.0.0.1:" & args(0) & ", mensajes en " & Path.GetFullPath(args(1)))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Starts serving on 127.0.0.1:puerto in the background; each message lands as a file in carpeta.</summary>
    Public Function Iniciar(ByVal puerto As Integer, ByVal carpeta As String, Optional ByVal certificado As String = CertificadoPredeterminado) As TcpListener
        Dim cert As New X509Certificate2(certificado, "")
        Directory.CreateDirectory(carpeta)
        Dim servidor As New TcpListener(IPAddress.Loopback, puerto)
        servidor.Start()
        Dim hilo As New Thread(Sub()
                                   While True
                                       Dim cliente As TcpClient
                                       Try
                                           cliente = servidor.AcceptTcpClient()
                                       Catch ex As Exception
                                           Exit While
                                       End Try
                                       Dim sesion As New Thread(Sub()
                                                                    Try
                                                                        Atender(cliente, cert, carpeta)
                                                                    Catch ex As Exception
                                                                        Console.Error.WriteLine("Correo: " & ex.ToString())
                                                                    Finally
                                                                        cliente.Close()
                                                                    End Try
                                                                End Sub)
                                       sesion.IsBackground = True
                                       sesion.Start()
                                   End While
                               End Sub)
        hilo.IsBackground = True
        hilo.Start()
        Return servidor
    End Function

    ''' <summary>One SMTP session (RFC 5321, STARTTLS as in RFC 3207, AUTH PLAIN and LOGIN as in RFC 4954/4616).</summary>
    Private Sub Atender(ByVal cliente As TcpClient, ByVal cert As X509Certificate2, ByVal carpeta As String)
        Dim flujo As Stream = cliente.GetStream()
        Dim lector As New StreamReader(flujo, Latin1)
        Dim escribir = Sub(texto As String)
                           Dim b = Latin1.GetBytes(texto & vbCrLf)
                           flujo.Write(b, 0, b.Length)
                       End Sub
        Dim tls = False, usuario As String = Nothing, remitente As String = Nothing
        Dim destinatarios As New List(Of String)
        escribir("220 127.0.0.1 ESMTP")
        While True
            Dim linea = lector.ReadLine()
            If linea Is Nothing Then Return
            Dim partes = linea.Split({" "c}, 2)
            Dim resto = If(partes.Length > 1, partes(1), "")
            Select Case partes(0).ToUpperInvariant()
                Case "EHLO"
                    escribir("250-127.0.0.1")
                    ' Unlike a usual server, this one advertises AUTH only after STARTTLS and
                    ' STARTTLS only before it, so a client must upgrade before it can log in.
                    escribir(If(tls, "250 AUTH PLAIN LOGIN", "250 STARTTLS"))
                Case "HELO", "NOOP"
                    escribir("250 OK")
                Case "STARTTLS"
                    If tls Then escribir("503 5.5.1 TLS already active") : Continue While
                    escribir("220 2.0.0 Ready to start TLS")
                    ' System.Net.Mail under Mono asks for TLS 1.0.
                    Dim ssl As New SslStream(flujo, False)
                    ssl.AuthenticateAsServer(cert, False, System.Security.Authentication.SslProtocols.Tls Or System.Security.Authentication.SslProtocols.Tls11 Or System.Security.Authentication.SslProtocols.Tls12, False)
                    flujo = ssl
                    lector = New StreamReader(flujo, Latin1)
                    tls = True : usuario = Nothing : remitente = Nothing : destinatarios.Clear()
                Case "AUTH"
                    If Not tls Then escribir("530 5.7.0 Must issue a STARTTLS command first") : Continue While
                    Dim mecanismo = resto.Split(" "c)
                    If mecanismo(0).ToUpperInvariant() = "PLAIN" Then
                        Dim datos = If(mecanismo.Length > 1, mecanismo(1), Nothing)
                        If datos Is Nothing Then escribir("334 ") : datos = lector.ReadLine()
                        ' Only the user field, the second NUL-separated field, is kept and the
                        ' password is never checked, so any credentials succeed. A missing field
                        ' or bad base64 makes this throw, which ends the session.
                        usuario = Encoding.UTF8.GetString(Convert.FromBase64String(datos)).Split(ControlChars.NullChar)(1)
                    ElseIf mecanismo(0).ToUpperInvariant() = "LOGIN" Then
                        Dim nombre = If(mecanismo.Length > 1, mecanismo(1), Nothing)
                        If nombre Is Nothing Then escribir("334 VXNlcm5hbWU6") : nombre = lector.ReadLine()
                        escribir("334 UGFzc3dvcmQ6")
                        ' The password line is read and discarded, where a real server would
                        ' verify it.
                        lector.ReadLine()
                        usuario = Encoding.UTF8.GetString(Convert.FromBase64String(nombre))
                    Else
                        escribir("504 5.5.4 Unrecognized authentication type") : Continue While
                    End If
                    escribir("235 2.7.0 Authentication successful")
                Case "MAIL"
                    If usuario Is Nothing Then escribir("530 5.7.0 Authentication required") : Continue While
                    remitente = Direccion(resto) : destinatarios.Clear()
                    escribir("250 2.1.0 OK")
                Case "RCPT"
                    If remitente Is Nothing Then escribir("503 5.5.1 Need MAIL first") : Continue While
                    destinatarios.Add(Direccion(resto))
                    escribir("250 2.1.5 OK")
                Case "DATA"
                    If destinatarios.Count = 0 Then escribir("503 5.5.1 Need RCPT first") : Continue While
                    escribir("354 End data with <CR><LF>.<CR><LF>")
                    Dim mensaje As New StringBuilder
                    Do
                        linea = lector.ReadLine()
                        If linea = "." Then Exit Do
                        ' No size or line-length limit is applied to the message.
                        mensaje.Append(If(linea.StartsWith("."), linea.Substring(1), linea)).Append(vbCrLf)
                    Loop
                    ' Instead of relaying, the server writes each message to a local file named by
                    ' the time and a counter shared by all sessions, so two mails in the same
                    ' second still get distinct names.
                    Dim archivo = Path.Combine(carpeta, Now.ToString("yyyyMMdd-HHmmss-") & Interlocked.Increment(recibidos).ToString("0000") & ".txt")
                    File.WriteAllText(archivo, "Usuario: " & usuario & vbCrLf & "Remitente: " & remitente & vbCrLf &
                                      "Destinatarios: " & String.Join(", ", destinatarios) & vbCrLf & vbCrLf & Decodificar(mensaje.ToString()), New UTF8Encoding(False))
                    remitente = Nothing : destinatarios.Clear()
                    escribir("250 2.0.0 OK " & Path.GetFileName(archivo))
                Case "RSET"
                    remitente = Nothing : destinatarios.Clear()
                    escribir("250 2.0.0 OK")
                Case "QUIT"
                    escribir("221 2.0.0 Bye")
                    Return
                Case Else
                    ' Any other command, including VRFY, EXPN and HELP, gets 502.
                    escribir("502 5.5.2 Command not recognized")
            End Select
        End While
    End Sub

    ''' <summary>The address of "FROM:&lt;a&gt; ..." or "TO:&lt;a&gt;".</summary>
    Private Function Direccion(ByVal argumento As String) As String
        Dim m = Regex.Match(argumento, "<([^>]*)>")
        ' ESMTP parameters after the address, such as SIZE=, are ignored rather than checked.
        Return If(m.Success, m.Groups(1).Value, argumento.Substring(argumento.IndexOf(":"c) + 1).Trim())
    End Function

    ''' <summary>A MIME entity (its bytes as Latin-1 text) with its headers' encoded words and, in a text part that is
    ''' no attachment, its transfer encoding decoded; the parts of a multipart entity each in the same way.</summary>
    Private Function Decodificar(ByVal entidad As String) As String
        Dim corte = entidad.IndexOf(vbCrLf & vbCrLf)
        Dim cabecera = If(corte < 0, entidad, entidad.Substring(0, corte))
        Dim cuerpo = If(corte < 0, "", entidad.Substring(corte + 4))
        cabecera = Regex.Replace(cabecera, "\r\n(?=[ \t])", "")
        Dim campo = Function(nombre As String) Regex.Match(cabecera, "^" & nombre & ":[ \t]*(.*)$", RegexOptions.Multiline Or RegexOptions.IgnoreCase).Groups(1).Value.Trim()
        Dim tipo = campo("Content-Type"), codificacion = campo("Content-Transfer-Encoding").ToLowerInvariant()
        Dim limite = Regex.Match(tipo, "boundary=""?([^"";]+)""?", RegexOptions.IgnoreCase)
        If tipo.ToLowerInvariant().StartsWith("multipart/") AndAlso limite.Success Then
            Dim partes = cuerpo.Split({"--" & limite.Groups(1).Value}, StringSplitOptions.None)
            For i = 1 To partes.Length - 2
                partes(i) = vbCrLf & Decodificar(partes(i).Substring(partes(i).IndexOf(vbLf) + 1)).TrimEnd(ControlChars.Cr, ControlChars.Lf) & vbCrLf
            Next
            cuerpo = String.Join("--" & limite.Groups(1).Value, partes)
        ElseIf (tipo = "" OrElse tipo.ToLowerInvariant().StartsWith("text/")) AndAlso Not campo("Content-Disposition").ToLowerInvariant().StartsWith("attachment") Then
            Dim juego = Regex.Match(tipo, "charset=""?([^"";]+)", RegexOptions.IgnoreCase)
            Dim texto = Encoding.GetEncoding(If(juego.Success, juego.Groups(1).Value, "us-ascii"))
            If codificacion = "base64" Then
                cuerpo = texto.GetString(Convert.FromBase64String(cuerpo))
            ElseIf codificacion = "quoted-printable" Then
                cuerpo = texto.GetString(Imprimible(cuerpo, False))
            Else
                cuerpo = texto.GetString(Latin1.GetBytes(cuerpo))
            End If
        End If
        cabecera = Regex.Replace(Regex.Replace(cabecera, "(\?=)\s+(?==\?)", "$1"), "=\?([^?]+)\?([BbQq])\?([^?]*)\?=",
                                 Function(m) Encoding.GetEncoding(m.Groups(1).Value).GetString(If(m.Groups(2).Value.ToUpperInvariant() = "B", Convert.FromBase64String(m.Groups(3).Value), Imprimible(m.Groups(3).Value, True))))
        Return cabecera & vbCrLf & vbCrLf & cuerpo
    End Function

    ''' <summary>The bytes of quoted-printable text (RFC 2045; with enPalabra, the Q encoding of RFC 2047, where _ is a space).</summary>
    Private Function Imprimible(ByVal texto As String, ByVal enPalabra As Boolean) As Byte()
        If enPalabra Then texto = texto.Replace("_", " ")
        texto = Regex.Replace(texto, "=\r\n", "")
        Dim bytes As New List(Of Byte)
        Dim i = 0
        While i < texto.Length
            If texto(i) = "="c AndAlso i + 2 < texto.Length AndAlso Uri.IsHexDigit(texto(i + 1)) AndAlso Uri.IsHexDigit(texto(i + 2)) Then
                bytes.Add(Convert.ToByte(texto.Substring(i + 1, 2), 16))
                i += 3
            Else
                bytes.Add(CByte(AscW(texto(i)) And 255))
                i += 1
            End If
        End While
        Return bytes.ToArray()
    End Function

End Module
