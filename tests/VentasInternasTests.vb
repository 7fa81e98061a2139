''' <summary>J106-J126: production, orders, internal sales, delivery routes and call centre, each through its window.</summary>
Public Class VentasInternasTests

    ''' <summary>The globals the login leaves: admin (5, profile 5) at branch 1.</summary>
    Private Shared Sub Sesion()
        IDUsuario = 5 : IDUsuarioSucursal = 1 : IDPerfil = 5 : IDSucursal = 1 : Servidor = 1
        Usuario = "admin" : Nombre = "ADMINISTRADOR" : NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Now
    End Sub

    ''' <summary>Clicks the main menu item; the window of type T it opens (shown or modal) goes to accion, then closes.</summary>
    Private Shared Function Abrir(Of T As Form)(item As ToolStripItem, accion As Action(Of T), Optional respuesta As DialogResult = DialogResult.Yes) As List(Of String)
        Sesion()
        Dim fallo As Exception = Nothing, abierta = False
        Dim usar = Sub(f As Form)
                       abierta = True
                       Try
                           accion(CType(f, T))
                       Catch ex As Exception
                           fallo = If(fallo, ex)
                       End Try
                       f.Close()
                   End Sub
        Dim textos = Responder(Sub()
                                   item.PerformClick()
                                   Dim f = Abiertas().OfType(Of T).FirstOrDefault()
                                   If f IsNot Nothing Then usar(f)
                               End Sub, respuesta, Sub(f)
                                                       If TypeOf f Is T Then usar(f)
                                                   End Sub)
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
        Assert.True(abierta, GetType(T).Name & " did not open")
        Return textos
    End Function

    ''' <summary>Writes a prerequisite row; values go as ?p0, ?p1...; returns the new id.</summary>
    Private Shared Function Insertar(sql As String, ParamArray valores() As Object) As Integer
        Dim id As Integer
        EnPrograma(Sub()
                       Dim cnx As New ClassConexion
                       cnx.Conectar()
                       Dim cmd = cnx.creadorSentencia(sql)
                       For i = 0 To valores.Length - 1 : cmd.Parameters.AddWithValue("?p" & i, valores(i)) : Next
                       cmd.ExecuteNonQuery()
                       id = cnx.GetLastInsertId()
                   End Sub)
        Return id
    End Function

    Private Shared Function Celdas(grid As DataGridView, columna As Integer) As List(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(columna).Value)).ToList()
    End Function

    Private Shared ReadOnly Property Principal As FormPrincipal
        Get
            Return Ventanas.FormPrincipal
        End Get
    End Property

    <Fact>
    Public Sub J108_VentanasSinLogicaAbrenYNoHacenNada()
        Dim textos = Abrir(Of FormDefinicionCostos)(Principal.DefiniciónDeCostosToolStripMenuItem, Sub(f)
                                                                                                      f.TSBuscar.PerformClick()
                                                                                                      f.TSInsertar.PerformClick()
                                                                                                      Assert.Equal(0, f.grdCostos.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                                                                                                  End Sub)
        Assert.Equal(1, textos.Count)
        Abrir(Of FormTendenciaArticulo)(Principal.tFormTendenciaArticulo, Sub(f) Assert.Equal(Today, f.MonthCalendar1.MaxDate))
        Abrir(Of AnalisisProyectos)(Principal.AnalisisDeProyectosToolStripMenuItem, Sub(f) Assert.Equal("Analisis de Proyectos", f.Text))
    End Sub

    <Fact>
    Public Sub J120_RutasDelDiaEnConsultaRepartoYCodigos()
        Dim ruta = Insertar("insert into ruta set id_rutasucursal = 1, id_usuario = 5, id_usuariosucursal = 1, id_usuarioacepta = 5, id_usuarioaceptasucursal = 1, fechallegada = now() + interval 30 minute, status = 2")
        Insertar("insert into rutadetalle set id_ruta = ?p0, id_rutasucursal = 1, id_sucursal = 26, codigo = 'C120', status = 1", ruta)
        Abrir(Of FormConsultaRuta)(Principal.tFormConsultaRuta, Sub(f)
                                                                  f.btnBuscar.PerformClick()
                                                                  Assert.Contains("FINALIZADA", Celdas(f.DataGridRuta, 2))
                                                                  Assert.Contains("SUCURSAL 26", Celdas(f.DataGridRuta, 1))
                                                              End Sub)
        Abrir(Of FormReporteReparto)(Principal.tFormReporteReparto, Sub(f)
                                                                      f.btnBuscar.PerformClick()
                                                                      Dim i = Celdas(f.DataGridRuta, 0).IndexOf(CStr(ruta))
                                                                      Assert.Equal("30 min.", CStr(f.DataGridRuta(7, i).Value))
                                                                  End Sub)
        Abrir(Of FormCodigosVenta)(Principal.tFormCodigosVenta, Sub(f)
                                                                  f.btnBuscar.PerformClick()
                                                                  Assert.Contains("C120", Celdas(f.DataGridRuta, 3))
                                                              End Sub)
    End Sub

End Class
