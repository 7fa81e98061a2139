Imports System.Drawing

''' <summary>Call-centre supervision (J126) and the call-centre sales chart (J130): each through its menu, on rows the test writes.</summary>
Public Class SupervisionTests

    ''' <summary>The globals the login leaves: admin (5, profile 5) at branch 1.</summary>
    Public Sub New()
        ' The login globals are set through EnPrograma for every test instance, so each test
        ' starts as user 5 at branch 1, whatever an earlier test left.
        EnPrograma(Sub()
                       IDUsuario = 5 : IDUsuarioSucursal = 1 : IDPerfil = 5 : IDSucursal = 1 : Servidor = 1
                       Usuario = "admin" : Nombre = "ADMINISTRADOR" : NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Now
                   End Sub)
    End Sub

    ''' <summary>A call-centre order of branch 1 sent to branch 26, taken by operator usuario at alta; returns its id.</summary>
    Private Shared Function Pedido(id As Integer, usuario As Integer, alta As Date, entrega As Date, status As Integer, recibido As Integer, cobrado As Integer, Optional pago As Decimal = 0) As Integer
        ' Every order goes from branch 1 to branch 26, and the "DE SUC01 A SUC26" text asserted
        ' for J126 comes from that. actualizacion is always the delivery time plus five minutes.
        Dato("insert into ventatmp set id_venta = @0, id_sucursal = 1, id_sucursalenvia = 26, alias_cliente = @1, fechaalta = @2, fechaentrega = @3, actualizacion = @3 + interval 5 minute, status = @4, recibido = @5, cobrado = @6, pagototal = @7",
             id, "CLIENTE " & id, alta, entrega, status, recibido, cobrado, pago)
        ' The relacionventas row ties the order to operator usuario, whose name labels the chart
        ' points asserted below.
        Dato("insert into relacionventas set id_sucursal = 1, id_tipomedio = 1, id_usuario = @1, id_usuariosucursal = 1, id_venta = @0, id_ventasucursal = 1, fechaalta = @2, status = 1", id, usuario, alta)
        Return id
    End Function

    <Fact>
    Public Sub J126_SupervisionCallCenter_PedidosPorTiempoGraficaYAlerta()
        ' The window shows today's orders only: before 00:40 an order can't be 35 minutes late today.
        If Now.TimeOfDay < TimeSpan.FromMinutes(40) Then Return
        ' This operator's name is the label the J126 chart point must carry.
        Dato("insert into usuario set id_usuario = 92000, id_sucursal = 1, nombre = 'OPERADORA J126', id_tipousuario = 2, status = 1")
        ' The colours are kept as ARGB integers because the button BackColor is compared in that
        ' form below.
        Dim proceso = Color.Khaki.ToArgb(), cancelado = Color.Red.ToArgb(), ruta = Color.Orange.ToArgb()
        ' The call-centre settings row carries those three colours. The asserts expect the
        ' cancelled order, the order on its route and the order in process to show in them.
        Dato("insert into callcenter set idcallcenter = 92000, columna1 = 10, columna2 = 20, columna3 = 30, columna4 = 40, timer = 600000, color_proceso = @0, color_cancelado = @1, color_ruta = @2, status = 1", proceso, cancelado, ruta)
        Pedido(92001, 92000, Now, Now.AddMinutes(-35), 1, 0, 0)              ' in process 35 min: alert
        Pedido(92002, 92000, Now, Today.AddHours(8), 0, 1, 0)                ' cancelled 5 min after its time
        Pedido(92003, 92000, Now, Now.AddMinutes(-15), 2, 1, 1)              ' on its route 15 min
        Pedido(92004, 92000, Now, Now.AddMinutes(-15), 3, 1, 1)              ' finished: not shown
        Dim paneles As New List(Of String), puntos As List(Of String) = Nothing, texto As String = Nothing
        Try
            Responder(Sub()
                          Ventanas.FormPrincipal.tFormSupervisionCallCenter.PerformClick()
                          System.Windows.Forms.Application.DoEvents()
                          Dim f = Ventanas.FormSupervisionCallCenter
                          For Each p In {f.PanelVentas1, f.PanelVentas2, f.PanelVentas3, f.PanelVentas4, f.PanelVentas5}
                              ' Only buttons whose names start with 9200 are kept, so orders from
                              ' other tests don't change the result. Each panel yields one
                              ' comma-joined string, which is empty when the panel holds none of
                              ' them.
                              paneles.Add(String.Join(",", p.Controls.Cast(Of Control).Where(Function(b) b.Name.StartsWith("9200")).Select(Function(b) b.Name & " " & CType(b, Button).BackColor.ToArgb())))
                          Next
                          ' Order 92001's button is found by its name, the order id followed by
                          ' -1.
                          texto = f.PanelVentas4.Controls("92001-1").Text
                          f.TSGrafica.PerformClick()
                          ' The chart is read after TSGrafica as label=value strings.
                          puntos = f.Chart1.Series(0).Points.Select(Function(x) x.AxisLabel & "=" & x.YValues(0)).ToList()
                          f.Close()
                      End Sub)
        Finally
            ' This runs even when the window fails, so the settings row is not left behind for
            ' other tests.
            Dato("delete from callcenter where idcallcenter = 92000")
        End Try
        ' The finished order 92004 is in no panel. 92001, 35 minutes past delivery, is in the
        ' fourth panel, 92003, 15 minutes past, is in the second, and the cancelled 92002 is in
        ' the first.
        Assert.Equal({"92002-1 " & cancelado, "92003-1 " & ruta, "", "92001-1 " & proceso, ""}, paneles)
        Assert.StartsWith("FOLIO: 92001" & vbCr & "CLIENTE 92001" & vbCr & "DE SUC01 A SUC26", texto)
        ' The point counts all four of the operator's orders, the finished one too, though only
        ' three show in the panels.
        Assert.Contains("OPERADORA J126 (4)=4", puntos)
        ' The order that is 35 minutes late ends with alerta_30min set.
        Assert.Equal("1", Valor("select alerta_30min from ventatmp where id_venta = 92001"))
    End Sub

    <Fact>
    Public Sub J130_GraficoDeVentasCallCenter_DaLasVentasPorOperadora()
        Dato("insert into usuario set id_usuario = 92001, id_sucursal = 1, nombre = 'OPERADORA J130', id_tipousuario = 8, status = 1")
        Pedido(92010, 92001, #3/3/2021 12:00:00 PM#, #3/3/2021 1:00:00 PM#, 3, 1, 1, 100)
        Pedido(92011, 92001, #3/3/2021 3:00:00 PM#, #3/3/2021 4:00:00 PM#, 3, 1, 1, 150)
        Dim puntos As List(Of String) = Nothing, titulo As String = Nothing
        ' The main-menu item opens the chart window through EnMexico, and ventana receives that
        ' window so the test can drive it.
        Responder(ReportesVentasTests.EnMexico(Sub() Ventanas.FormPrincipal.tFormReporteGraficoVentasCallCenter.PerformClick()), ventana:=Sub(d)
                      Dim f = CType(d, FormReporteGraficoVentasCallCenter)
                      ' The default time range is checked before anything changes. Both orders, at
                      ' noon and at three in the afternoon, fall inside it.
                      Assert.Equal("10:00-19:00", f.hora1.Value.ToString("HH:mm") & "-" & f.hora2.Value.ToString("HH:mm"))
                      ' Both pickers take the day of the two orders, so the range is that single
                      ' day.
                      f.fecha1.Value = #3/3/2021# : f.fecha2.Value = #3/3/2021#
                      f.TSReporte.PerformClick()
                      puntos = f.Chart1.Series(0).Points.Select(Function(x) x.AxisLabel & "=" & x.YValues(0)).ToList()
                      titulo = f.Chart1.Titles(0).Text
                      d.Close()
                  End Sub)
        Assert.StartsWith("VENTAS CALL CENTER DE ", titulo)
        ' There is one point, valued 2: the chart counts the operator's two sales, and their
        ' totals of 100 and 150 do not enter it.
        Assert.Equal({"OPERADORA J130 No. 2=2"}, puntos)
    End Sub

End Class
