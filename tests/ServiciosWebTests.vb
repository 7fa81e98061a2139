Imports System.Configuration
Imports System.IO
Imports System.Reflection

''' <summary>
''' J132, J074, J129: order tracking, the SOAP save of the cut sheet and the survey page, on the replacement servers
''' of stubs/Servicios, started here on a free loopback port that the program's settings are pointed at.
''' </summary>
Public Class ServiciosWebTests

    ''' <summary>
    ''' One folder per run: the Guid in N format is 32 hex digits with no hyphens, so separate runs
    ''' do not share the files the server writes.
    ''' </summary>
    Private Shared ReadOnly carpeta As String = Path.Combine(Path.GetTempPath(), "servicios-" & Guid.NewGuid().ToString("N"))
    Private Shared ReadOnly base As String

    ''' <summary>
    ''' A Shared constructor runs once, before the class is first used, so every test here talks to
    ''' the same server, folder and settings. The order file is written before the server is started
    ''' on that folder.
    ''' </summary>
    Shared Sub New()
        Directory.CreateDirectory(carpeta)
        ' Four orders: 101 and 102 at branch 2, and 501 and 502 at branch 5. Orders 101 and 501
        ' share a telephone, only 101 has a departure value, and 502 has no lat or lng, which
        ' drives the no-position case of J132.
        File.WriteAllText(Path.Combine(carpeta, "pedidos.json"), "[{""orden"": ""101"", ""sucursal"": 2, ""direccion"": ""JUAREZ 10"", ""salio"": ""86400"", ""telefono"": ""5551234"", ""lat"": ""19.43"", ""lng"": ""-99.13""}," &
                          "{""orden"": ""102"", ""sucursal"": 2, ""direccion"": ""REFORMA 3"", ""salio"": """", ""telefono"": ""5559876"", ""lat"": ""19.40"", ""lng"": ""-99.10""}," &
                          "{""orden"": ""501"", ""sucursal"": 5, ""direccion"": ""HIDALGO 7"", ""salio"": """", ""telefono"": ""5551234"", ""lat"": ""19.42"", ""lng"": ""-99.16""}," &
                          "{""orden"": ""502"", ""sucursal"": 5, ""direccion"": ""HIDALGO 9"", ""salio"": """", ""telefono"": ""5550502""}]")
        ' Port 0 lets the operating system pick a free loopback port. The listener is stopped
        ' right after the port is read so the server can bind that same port.
        Dim libre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        libre.Start()
        Dim puerto = CType(libre.LocalEndpoint, Net.IPEndPoint).Port
        libre.Stop()
        Servicios.Iniciar(puerto, carpeta)
        ' All three settings below point at this one base, so orders, sales and surveys all go to
        ' the same server.
        base = "http://127.0.0.1:" & puerto
        ' Under Mono ConfigurationManager.AppSettings hands out a read-only copy on each read and RefreshSection reloads
        ' nothing, so the settings go into the configuration that it holds.
        Dim sistema = GetType(ConfigurationManager).GetProperty("ConfigurationSystem", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim ajustes = CType(sistema.GetType().GetProperty("Configuration", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(sistema), Configuration).AppSettings.Settings
        ' Each key is removed before Add, because Add on a key that is already present joins the
        ' new value to the old one instead of replacing it.
        For Each clave In {"ServicioPedidos", "ServicioVentas", "ServidorEncuestas"}
            ajustes.Remove(clave)
            ajustes.Add(clave, base)
        Next
    End Sub

    <Fact>
    Public Sub J132_RastreoListaLosPedidosPorNumeroSucursalYTelefono()
        EnPrograma(Sub()
                       Dim f = Ventanas.TestService
                       f.Show()
                       f.cmbTipoBusqueda.SelectedValue = 2
                       f.TSAceptar.PerformClick()
                       ' Items are compared as Objects in list order; the search must yield just
                       ' the two branch-2 orders.
                       Assert.Equal({"101", "102"}, f.ListBoxPedidos.Items.Cast(Of Object).ToArray())
                       f.chkVentas.Checked = False
                       ' With chkVentas cleared and an order number typed, the same search narrows
                       ' to that order alone.
                       f.txtIdventa.Text = "101"
                       f.TSAceptar.PerformClick()
                       Assert.Equal({"101"}, f.ListBoxPedidos.Items.Cast(Of Object).ToArray())
                       f.ListBoxPedidos.SelectedIndex = 0
                       f.btnActualizar.PerformClick()
                       ' The position is built as lat, a space, a comma and lng, so 19.43 and
                       ' -99.13 become "19.43 ,-99.13".
                       Assert.Equal({"SUCURSAL 2", "JUAREZ 10", "5551234", "19.43 ,-99.13"}, {f.txtSucursal.Text, f.txtDestino.Text, f.txtTelefono.Text, f.txtPosicion.Text})
                       f.Close()
                       ' ClassWebService is called directly. A telephone search crosses branches
                       ' and returns 101 and 501, the two orders that share that number.
                       Dim porTelefono As List(Of Newtonsoft.Json.Linq.JToken) = New ClassWebService().ConsultaPedido(TipoConsulta.Telefono, Telefono:="5551234")
                       Assert.Equal({"101", "501"}, porTelefono.Select(Function(p) p("orden").ToString()).ToArray())
                   End Sub)
        Dim posicion = ""
        ' The ventana callback closes whatever window the map button opens, so the call returns
        ' after the position has been read.
        Responder(Sub()
                      Ventanas.FormDetallesVentas.Show()
                      Ventanas.FormDetallesVentas.txtFolioConfirmacion.Text = "501"
                      Ventanas.FormDetallesVentas.btnMapa.PerformClick()
                      posicion = Ventanas.FormDetallesVentas.txtPosicion.Text
                      Ventanas.FormDetallesVentas.Close()
                  End Sub, ventana:=Sub(v) v.Close())
        Assert.Equal("19.42 ,-99.16", posicion)
        ' An order the service gives no position for is told as such, and no map opens.
        Dim textos = Responder(Sub()
                                   Ventanas.FormDetallesVentas.Show()
                                   Ventanas.FormDetallesVentas.txtFolioConfirmacion.Text = "502"
                                   Ventanas.FormDetallesVentas.btnMapa.PerformClick()
                                   Ventanas.FormDetallesVentas.Close()
                               End Sub)
        ' Order 502 has no coordinates in the file, so this single message is the only text shown.
        Assert.Equal({"No hay información de rastreo vigente para esta venta"}, textos)
    End Sub

    <Fact>
    Public Sub J074_HojaDeCorteEnviaLaVentaAlServicioYTomaSuRespuesta()
        ' The service's answer is written to the console, so output is captured in salida. The
        ' Finally puts the original writer back even when the click throws, so later tests do not
        ' write into this one.
        Dim salida As New StringWriter, consola = Console.Out
        Console.SetOut(salida)
        Try
            ' The button is hidden on the window, so its click is raised directly.
            Responder(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(New FormHojaCorte().btnPruebaFacturacion, {EventArgs.Empty}))
        Finally
            Console.SetOut(consola)
        End Try
        Dim guardadas = File.ReadAllLines(Path.Combine(carpeta, "ventas.txt"))
        Assert.Contains("<total>300</total>", guardadas.Last())
        ' The server's return must equal the number of lines ventas.txt holds after the save,
        ' which ties the printed answer to this request. The last line is this sale, whose total
        ' is 300.
        Assert.Contains("<return>" & guardadas.Length & "</return>", salida.ToString())
    End Sub

    <Fact>
    Public Sub J074_HojaDeCorteConUnImporteEnBlancoAvisaQueNoSeGuardo()
        ' The treasury user's password is saved through MySQL's md5 of the same plain text that
        ' the authorisation dialog types later.
        Dato("insert into perfil (id_perfil,perfil,id_tipousuario,status) values (9074,'TESORERIA',1,1)")
        Dato("insert into usuario (id_usuario,id_sucursal,usuario,password,nombre,apellido,id_perfil,id_tipousuario,status) values (9074,1,'tesorero74',md5('tesoro'),'TESORERO','',9074,1,1)")
        ' Dato returns the new sheet's id, kept in hoja. The sheet is at branch 30 with gasto1 at
        ' 10, the value the history must keep.
        Dim hoja = Dato("insert into hojacortevirtual (id_sucursal,fechaalta,retiroefectivomostrador,recoleccionfinalmostrador,gasto1,totalgastos,totalrecoleccionmostrador,retiroefectivotelemarketing,recoleccionfinaltelemarketing,totalcortetelemarketing) values (30,now(),100,200,10,10,290,50,60,110)")
        Dim textos As New List(Of String)
        ' The user empties an amount after confirming the change, then tries again with it filled.
        For Each gasto In {"", "15"}
            ' The empty pass must fail and the filled pass must succeed; both passes add their
            ' texts to one list, in order.
            textos.AddRange(Responder(Sub()
                                          Dim f = Ventanas.FormHojaCorte
                                          f.Show()
                                          f.cmbSucursal.SelectedValue = 30
                                          f.TSMostrar.PerformClick()
                                          f.TSGuardar.PerformClick()
                                          f.txtGasto1.Text = gasto : f.txtObservaciones.Text = "ajuste"
                                          f.btnAceptar.PerformClick()
                                      End Sub, DialogResult.Yes, Sub(d)
                                                                     Dim a = CType(d, FormAutorizaciones)
                                                                     a.txtUsuario.Text = "tesorero74" : a.txtPassword.Text = "tesoro"
                                                                     a.btnAceptar.PerformClick()
                                                                 End Sub))
        Next
        EnPrograma(Sub() Ventanas.FormHojaCorte.Close())
        ' Each pass yields two texts, so index 1 is the first pass's outcome and index 3 is the
        ' second pass's outcome.
        Assert.StartsWith("No se pudo guardar", textos(1))
        Assert.Equal("Se autorizó exitosamente el cambio a la hoja de corte virtual.", textos(3))
        ' The string is the sheet's gasto1 followed by each history row's gasto1 in id order: 15
        ' now, then 10 and 15, each printed with four decimals.
        Assert.Equal("15.0000 10.0000 15.0000", Valor("select concat(h.gasto1,' ',group_concat(x.gasto1 order by x.id_hojacortevirtual_historial separator ' ')) from hojacortevirtual h join hojacortevirtual_historial x on x.id_hojacortevirtual=h.id_hojacortevirtual where h.id_hojacortevirtual=@0", hoja))
    End Sub

    <Fact>
    Public Sub J129_EncuestaDelClienteElegidoSeEnviaYFinalizadaLaRegistra()
        ' Next excludes its upper bound, so the id lies in 100000..999998. A fresh id makes it
        ' unlikely that the final count matches rows from earlier runs.
        Dim cliente = New Random().Next(100000, 999999)
        EnPrograma(Sub()
                       Dim f = Ventanas.FormEncuestas
                       f.lbNombre.Text = "ANA LOPEZ" : f.lbTelefono.Text = "5551234" : f.lbSucursal.Text = "SUCURSAL 2"
                       f.lbIDCliente.Text = cliente.ToString() : f.lbIDsucursal.Text = "2"
                       f.Show()
                       f.cmbEncuesta.SelectedIndex = 0
                       f.btnAplicar.PerformClick()
                   End Sub)
        ' Mono's WebBrowser has no engine (it loads nothing), so the page is fetched and sent here as the browser would.
        Using web As New Net.WebClient()
            ' The page must echo the respondent's name in a value attribute and offer the
            ' movesubmit button.
            Dim pagina = web.DownloadString(base & "/limesurvey/index.php/565719?lang=es-MX&n=ANA LOPEZ&t=5551234&s=SUCURSAL 2&u=")
            Assert.Contains("value=""ANA LOPEZ""", pagina)
            Assert.Contains("name=""movesubmit""", pagina)
            ' This header makes the body read as a posted form. A reply without movesubmit is the
            ' closing page, meaning the answers were accepted.
            web.Headers(Net.HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
            Assert.DoesNotContain("movesubmit", web.UploadString(base & "/limesurvey/index.php/565719", "n=ANA+LOPEZ&t=5551234&s=SUCURSAL+2&comentarios=BIEN"))
        End Using
        ' The server's file must hold the survey id, a tab and the fields that were sent.
        Assert.Contains("565719" & vbTab & "n=ANA LOPEZ", File.ReadAllText(Path.Combine(carpeta, "encuestas.txt")))
        EnPrograma(Sub() Ventanas.FormEncuestas.btnFinalizada.PerformClick())
        ' Finalizada must leave exactly one row with status 1 for this client at branch 2, the
        ' values typed into the labels.
        Assert.Equal(1, CInt(Valor("SELECT count(*) FROM callcenterencuesta WHERE status = 1 AND id_clientesucursal = 2 AND id_cliente = @0", cliente)))
    End Sub

End Class
