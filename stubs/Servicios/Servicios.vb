' Replacement for the three outside web services the program calls, served on http://127.0.0.1:<port>/ (the
' settings ServicioPedidos, ServicioVentas and ServidorEncuestas of the program's app.config point at it):
' - the orders service (ClassWebService): GET /consultar_pedidos/<key>/{ "orden"|"sucursal"|"telefono": value }
'   answers the JSON array of the orders in pedidos.json whose field of that name holds that value;
' - the SOAP sales service (FormHojaCorte): POST /ws-ventas.wsdl with a save envelope appends it, on one line,
'   to ventas.txt and answers a saveResponse whose return is the number of saves kept;
' - the survey page (FormEncuestas): GET /limesurvey/index.php/<survey>?n=&t=&s=&u= shows a form with those
'   fields and a "movesubmit" button; posting it appends the fields to encuestas.txt and shows a page without it.
' Usage: Servicios.exe <port> [folder holding pedidos.json and the kept files; default the current folder]. Each order
' in pedidos.json is an object with the fields the program reads: orden, sucursal, direccion, salio (Unix seconds
' or ""), telefono, lat, lng (pedidos.json beside this file is a sample).
Imports System.IO
Imports System.Net
Imports System.Threading
Imports Newtonsoft.Json.Linq

Public Module Servicios

    Sub Main(ByVal args As String())
        Iniciar(CInt(args(0)), If(args.Length > 1, args(1), Directory.GetCurrentDirectory()))
        Console.WriteLine("Servicios en http://127.0.0.1:" & args(0) & "/")
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Starts serving on 127.0.0.1:puerto in the background, with its files in carpeta.</summary>
    Public Function Iniciar(ByVal puerto As Integer, ByVal carpeta As String) As HttpListener
        Dim servidor As New HttpListener
        servidor.Prefixes.Add("http://127.0.0.1:" & puerto & "/")
        servidor.Start()
        Dim hilo As New Thread(Sub()
                                   While servidor.IsListening
                                       Dim c As HttpListenerContext
                                       Try
                                           c = servidor.GetContext()
                                       Catch ex As Exception
                                           Exit While
                                       End Try
                                       Try
                                           Atender(c, carpeta)
                                       Catch ex As Exception
                                           Responder(c, HttpStatusCode.InternalServerError, "text/plain", ex.Message)
                                       End Try
                                   End While
                               End Sub)
        hilo.IsBackground = True
        hilo.Start()
        Return servidor
    End Function

    Private Sub Atender(ByVal c As HttpListenerContext, ByVal carpeta As String)
        Dim ruta = Uri.UnescapeDataString(c.Request.Url.AbsolutePath)
        Dim cuerpo = New StreamReader(c.Request.InputStream).ReadToEnd()
        If ruta.StartsWith("/consultar_pedidos/") Then
            Dim consulta = JObject.Parse(ruta.Substring(ruta.IndexOf("{"c))).Properties().First()
            Dim archivo = Path.Combine(carpeta, "pedidos.json")
            Dim pedidos = JArray.Parse(If(File.Exists(archivo), File.ReadAllText(archivo), "[]"))
            Dim hallados As New JArray(pedidos.Where(Function(p) p(consulta.Name) IsNot Nothing AndAlso p(consulta.Name).ToString() = consulta.Value.ToString()))
            Responder(c, HttpStatusCode.OK, "application/json", hallados.ToString())
        ElseIf ruta = "/ws-ventas.wsdl" AndAlso c.Request.HttpMethod = "POST" Then
            Dim sobre As New Xml.XmlDocument
            sobre.LoadXml(cuerpo)
            Dim save = sobre.GetElementsByTagName("save", sobre.DocumentElement.GetAttribute("xmlns:ns1"))
            If save.Count = 0 Then Throw New InvalidDataException("no save in the envelope")
            Dim archivo = Path.Combine(carpeta, "ventas.txt")
            File.AppendAllText(archivo, sobre.OuterXml.Replace(vbCr, "").Replace(vbLf, " ") & vbLf)
            Responder(c, HttpStatusCode.OK, "text/xml", "<?xml version=""1.0"" encoding=""UTF-8""?><SOAP-ENV:Envelope xmlns:SOAP-ENV=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:ns1=""" & save(0).NamespaceURI & """><SOAP-ENV:Body><ns1:saveResponse><return>" & File.ReadAllLines(archivo).Length & "</return></ns1:saveResponse></SOAP-ENV:Body></SOAP-ENV:Envelope>")
        ElseIf ruta.StartsWith("/limesurvey/index.php/") Then
            Dim campos = c.Request.QueryString
            If c.Request.HttpMethod = "POST" Then
                ' The posted form is parsed here: System.Web's parser would swap this process's configuration system.
                campos = New Specialized.NameValueCollection
                For Each par In cuerpo.Split({"&"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(p) (p & "=").Split("="c))
                    campos.Add(Uri.UnescapeDataString(par(0).Replace("+", " ")), Uri.UnescapeDataString(par(1).Replace("+", " ")))
                Next
            End If
            Dim html As New Text.StringBuilder("<html><body><h1>Encuesta " & WebUtility.HtmlEncode(ruta.Substring(22)) & "</h1>")
            If c.Request.HttpMethod = "POST" Then
                File.AppendAllText(Path.Combine(carpeta, "encuestas.txt"), ruta.Substring(22) & String.Concat(campos.AllKeys.Select(Function(k) vbTab & k & "=" & campos(k))) & vbLf)
                html.Append("<p>Encuesta enviada. Gracias.</p>")
            Else
                html.Append("<form method=""post"">")
                For Each k In {"n", "t", "s", "u", "comentarios"}
                    html.Append("<p>" & k & " <input name=""" & k & """ value=""" & WebUtility.HtmlEncode(campos(k)) & """></p>")
                Next
                html.Append("<button type=""submit"" name=""movesubmit"">Enviar</button></form>")
            End If
            Responder(c, HttpStatusCode.OK, "text/html; charset=utf-8", html.Append("</body></html>").ToString())
        Else
            Responder(c, HttpStatusCode.NotFound, "text/plain", "no such service: " & ruta)
        End If
    End Sub

    Private Sub Responder(ByVal c As HttpListenerContext, ByVal estado As Integer, ByVal tipo As String, ByVal texto As String)
        Dim bytes = Text.Encoding.UTF8.GetBytes(texto)
        c.Response.StatusCode = estado
        c.Response.ContentType = tipo
        c.Response.ContentLength64 = bytes.Length
        c.Response.OutputStream.Write(bytes, 0, bytes.Length)
        c.Response.Close()
    End Sub

End Module
