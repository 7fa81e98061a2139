''' <summary>
''' Sales reports, external sales and operations (issue 18, J137-J147): each job through its window, on rows the
''' test writes first.
''' </summary>
Public Class ReportesVentasTests

    Public Sub New()
        IDSucursal = 1 : NombreSucursal = "PEDIDO NACIONAL" : Servidor = 1 : IDUsuario = 5 : IDUsuarioSucursal = 1
    End Sub

    Friend Shared Function Ejecutar(ByVal sql As String) As Long
        Dim id As Long
        EnPrograma(Sub() id = New ClassConexion().manipuladorDatos(sql, True))
        Return id
    End Function

    ''' <summary>A sale of one article at a branch, with its status, type and total.</summary>
    Friend Shared Function Venta(ByVal articulo As String, ByVal sucursal As Integer, ByVal status As Integer, Optional ByVal tipo As Integer = 1, Optional ByVal total As Decimal = 100) As Long
        Dim art = Ejecutar("insert into articulo set nombre = '" & articulo & "', clave = '" & articulo & "', venta = 1, status = 1")
        Dim id = Ejecutar("insert into venta set id_sucursal = " & sucursal & ", id_tipoventa = " & tipo & ", id_usuario = 5, pagototal = " & total & ", efectivo = " & total & ", observacion = 'PRUEBA " & articulo & "', actualizacion = now(), status = " & status)
        Ejecutar("insert into ventadetalle set id_sucursal = " & sucursal & ", id_venta = " & id & ", id_ventasucursal = " & sucursal & ", id_articulo = " & art & ", cantidad = 2, costo = " & total / 2)
        Return id
    End Function

    Friend Shared Function Columna(ByVal grid As DataGridView, ByVal nombre As String) As List(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(nombre).Value)).ToList()
    End Function

    <Fact>
    Public Sub J140_ReporteCancelacionVentas_ListaLasVentasCanceladas()
        Dim nombre = "CANCELADO" & Now.Ticks
        Dim folio = Venta(nombre, 2, 0)
        Dim articulos As List(Of String) = Nothing
        Responder(Sub()
                      Dim f As New FormReporteCancelacionVentas
                      f.Show()
                      f.cmbSucursal.SelectedValue = 2
                      f.TSGenerar.PerformClick()
                      articulos = Columna(f.dgv_cancelacion, "ARTICULO")
                      f.Close()
                  End Sub)
        Assert.Contains("2.0000 " & nombre, articulos)
    End Sub

    <Fact>
    Public Sub J147_ChecadorEncargadosEIncidencias_SeVenPorSucursal()
        Ejecutar("insert into asistencias_encargadoop set id_sucursal = 5, id_usuario = 5, hora_entrada = '2026-01-01 08:05:00'")
        Ejecutar("insert into incidencias_sucursal set id_sucursal = 5, id_usuario = 5, id_usuariosucursal = 1")
        Dim entradas As List(Of String) = Nothing, incidencias As Object = Nothing
        Responder(Sub()
                      Dim f As New FormReporteChecadorEncargadosOP
                      f.Show()
                      f.ComboSucursal.SelectedValue = 5
                      f.TSBuscar.PerformClick()
                      entradas = Columna(f.gridChecador, "HORA_ENTRADA")
                      f.Close()
                      Dim i As New FormReporteIncidenciasSucursal
                      i.Show()
                      i.TSGenerar.PerformClick()
                      incidencias = i.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("NOMBRE").Value) = "ADMINISTRADOR").Cells("ASISTENCIAS").Value
                      i.Close()
                  End Sub)
        Assert.Equal({"08:05:00"}, entradas)
        Assert.True(CInt(incidencias) >= 1)
    End Sub

End Class
