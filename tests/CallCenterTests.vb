''' <summary>
''' Call centre, special orders and events (issue 18, J127-J136): each job through its window, on rows the test
''' writes first.
''' </summary>
Public Class CallCenterTests

    Public Sub New()
        IDSucursal = 1 : NombreSucursal = "PEDIDO NACIONAL" : Servidor = 1 : IDUsuario = 5 : IDUsuarioSucursal = 1
    End Sub

    <Fact>
    Public Sub J127_ConfiguracionCallCenter_GuardaColoresYTiempos()
        Dim color As Integer
        Responder(Sub()
                      Dim f As New FormCallCenterConfiguracion
                      f.Show()
                      f.txt1.Text = "15" : f.txtTimer.Text = "5000"
                      f.btnRuta.PerformClick()
                      color = f.btnRuta.BackColor.ToArgb()
                      f.TSGuardar.PerformClick()
                      f.Close()
                  End Sub, DialogResult.OK, Sub(d) d.DialogResult = DialogResult.OK)
        Assert.Equal("15.0000|5000|" & color, Valor("select concat(columna1, '|', timer, '|', color_ruta) from callcenter where status = 1 order by idcallcenter desc limit 1"))
    End Sub

End Class
