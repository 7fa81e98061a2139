Imports System.Threading

''' <summary>J088-J098: inventory control, compensations, branch inventories, cost, productivity and area consumption.</summary>
Public Class InventarioReportesTests

    ''' <summary>Signs in as the login would: user admin (5) of branch 1, profile 5, on the main server.</summary>
    Public Sub New()
        EnPrograma(Sub()
                       IDUsuario = 5 : IDUsuarioSucursal = 1 : IDSucursal = 1 : IDPerfil = 5 : Usuario = "admin" : Nombre = "ADMINISTRADOR"
                       NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Now : Servidor = 1
                   End Sub)
    End Sub

    ''' <summary>Waits until the "please wait" splash worker that the search started has ended.</summary>
    Private Shared Sub Espera()
        Dim ocupado = True
        For i = 1 To 300
            EnPrograma(Sub() ocupado = Ventanas.FormPrincipal.bgwEspera.IsBusy)
            If Not ocupado Then Return
            Thread.Sleep(100)
        Next
        Throw New TimeoutException("bgwEspera still busy")
    End Sub

    <Fact>
    Public Sub J088_ControlDiarioDeUnAreaTeoricoContraContadoYSuImpresion()
        Dato("insert into tipoinventario (id_tipoinventario,tipo,dias,status) values (99500,'DIARIO CONTROL',1,1)")
        Dato("insert into articulo (id_articulo,nombre,id_tipoinventario,status) values (99500,'PIERNA CONTROL',99500,1)")
        Dato("insert into inventario (id_articulo,id_sucursal,status) values (99500,34,1)")
        Dato("insert into inventariofisico (id_articulo,id_sucursal,fisico,fechaalta,status) values (99500,34,10,now()-interval 1 day,2),(99500,34,6,now(),2)")
        Dato("insert into inventariomovimiento (id_inventariomovimiento,id_sucursal,id_tipomovimientoinventario,status) values (99500,34,10,1)")
        Dato("insert into inventariomovimientodetalle (id_sucursal,id_inventariomovimiento,id_inventariomovimientosucursal,id_articulo,cantidad,status) values (34,99500,34,99500,3,1)")
        Dim f As frmControlInventarioAreas = Nothing
        EnPrograma(Sub()
                       f = Ventanas.frmControlInventarioAreas
                       f.Show()
                       f.cmbArea.SelectedValue = 34
                       f.btnBuscar.PerformClick()
                   End Sub)
        Espera()
        Dim reporte = ""
        Dim textos = Responder(Sub()
                                   Dim g = CType(f.TabControl1.SelectedTab.Controls(0), DataGridView)
                                   Dim fila = g.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("ID_ARTICULO").Value) = 99500)
                                   Assert.Equal({10D, 3D, 7D, 6D, -1D}, {"INICIAL", "MERMA", "FINAL", "FISICO", "DIFERENCIA"}.Select(Function(c) CDec(fila.Cells(c).Value)))
                                   f.TSImprimir.PerformClick()
                                   f.btnAceptar.PerformClick()
                                   f.Close()
                               End Sub, DialogResult.OK, Sub(v)
                                                             reporte = DirectCast(v, FormReporte).CrystalReportViewer1.Text
                                                             v.Close()
                                                         End Sub)
        Assert.Equal("Presupuesto Impreso Correctamente", textos.Single())
        Assert.Contains("PIERNA CONTROL", reporte)
        Assert.Contains("CORTE DEL DIA: " & Format(Today, "dd/MM/yyyy"), reporte)
    End Sub

End Class
