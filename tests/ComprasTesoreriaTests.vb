Imports MySql.Data.MySqlClient

''' <summary>J042-J071: purchases, payables, expenses and treasury, each run through its own window.</summary>
Public Class ComprasTesoreriaTests

    ''' <summary>The globals the login leaves: admin (5, profile 5) at branch 1.</summary>
    Private Shared Sub Sesion()
        IDUsuario = 5 : IDUsuarioSucursal = 1 : IDPerfil = 5 : IDSucursal = 1
        Usuario = "admin" : Nombre = "ADMINISTRADOR" : NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Today
    End Sub

    ''' <summary>Clicks the main menu item as the user does; the window it opens goes to ventana.</summary>
    Private Shared Function Menu(item As ToolStripItem, ventana As Action(Of Form), Optional respuesta As DialogResult = DialogResult.Yes) As List(Of String)
        Sesion()
        Dim fallo As Exception = Nothing
        Dim textos = Responder(Sub() item.PerformClick(), respuesta,
                               Sub(f)
                                   Try
                                       ventana(f)
                                   Catch ex As Exception
                                       fallo = If(fallo, ex)
                                   End Try
                                   f.Close()
                               End Sub)
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
        Return textos
    End Function

    ''' <summary>Inside a window: runs accion, handing the dialog of type T that it opens to ventana.</summary>
    Private Shared Function Dialogo(Of T As Form)(accion As Action, ventana As Action(Of T), Optional respuesta As DialogResult = DialogResult.Yes) As List(Of String)
        Return Responder(accion, respuesta, Sub(f)
                                                If TypeOf f Is T Then ventana(f) : f.Close()
                                            End Sub)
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

    ''' <summary>A treasury account of a new bank with its zero balance row; returns its id.</summary>
    Private Shared Function Cuenta(nombre As String) As Integer
        Dim banco = Insertar("insert into tesoreriabanco set banco = ?p0, status = 1", "BANCO " & nombre)
        Dim id = Insertar("insert into tesoreriacuenta set cuenta = ?p0, descripcion = ?p0, clave = ?p0, id_tesoreriabanco = ?p1, principal = 0, status = 1", nombre, banco)
        Insertar("insert into tesoreriasaldo set id_sucursal = 1, id_tesoreriacuenta = ?p0, importe = 0, status = 1, corte = 0", id)
        Return id
    End Function

    <Fact>
    Public Sub J064_AltaDeCuentaConSuSaldoInicial()
        Dim textos = Menu(Ventanas.FormPrincipal.tFormCuentasCatalogo,
            Sub(f)
                Dim c As FormCuentasCatalogo = f
                c.TSInsertar.PerformClick()
                Dialogo(Of FormBancos)(Sub() c.btnAlta.PerformClick(), Sub(b)
                                                                      b.txtBanco.Text = "BANCO J064" : b.TSInsertar.PerformClick()
                                                                  End Sub)
                c.txtCuenta.Text = "640064" : c.txtSaldoInicial.Text = "500.00"
                c.ComboBanco.SelectedValue = CInt(Valor("select id_tesoreriabanco from tesoreriabanco where banco='BANCO J064'"))
                c.TSInsertar.PerformClick()
            End Sub)
        Assert.Contains("Favor de escribir la cuenta.", textos)
        Assert.Equal(500D, CDec(Valor("select s.importe from tesoreriasaldo s join tesoreriacuenta c using (id_tesoreriacuenta) where c.cuenta='640064'")))
    End Sub

    <Fact>
    Public Sub J069_PresupuestoDelMesPorSucursalEImpreso()
        Dim reporte As String = ""
        Menu(Ventanas.FormPrincipal.PresupuestoToolStripMenuItem,
            Sub(f)
                Dim p As FormPresupuestos = f
                p.btnBuscar.PerformClick()
                p.grdPresupuestos.Rows(0).Cells(3).Value = 1234.5
                p.TSGuardar.PerformClick()
                Dialogo(Of FormReporte)(Sub() p.TSImprimir.PerformClick(), Sub(r) reporte = r.CrystalReportViewer1.Text)
            End Sub)
        Dim mes = "ENERO,FEBRERO,MARZO,ABRIL,MAYO,JUNIO,JULIO,AGOSTO,SEPTIEMBRE,OCTUBRE,NOVIEMBRE,DICIEMBRE".Split(","c)(Today.Month - 1)
        Assert.Equal(1234.5D, CDec(Valor("select sum(" & mes & ") from presupuestos where año = year(curdate()) and id_sucursal = 2")))
        Assert.Contains("PRESUPUESTO DEL AÑO: " & Today.Year, reporte)
        Assert.Contains("1234.5", reporte)
    End Sub

    <Fact>
    Public Sub J071_NominaDeLaSemanaPorSucursal()
        Menu(Ventanas.FormPrincipal.NóminaPorSucursalToolStripMenuItem,
            Sub(f)
                Dim n As FormNominaSucursal = f
                n.TSBuscar.PerformClick()
                Dim fila = n.grdNominaSucursales.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = 2)
                fila.Cells(2).Value = 1000 : fila.Cells(5).Value = 100
                Assert.Equal(1100D, CDec(fila.Cells(6).Value))
                n.TSGuardar.PerformClick()
            End Sub)
        Assert.Equal(1100D, CDec(Valor("select importe + bono from nominaporsucursal where id_sucursal = 2 and anio = year(curdate())")))
    End Sub

    <Fact>
    Public Sub J065_SaldoInicialDeUnaCuenta()
        Dim id = Cuenta("CTA J065")
        Menu(Ventanas.FormPrincipal.tFormSaldosIniciales,
            Sub(f)
                Dim s As FormSaldosIniciales = f
                s.DataGridSaldos.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("id_tesoreriacuenta").Value) = id).Cells("INICIAL").Value = "750.50"
                s.TSCorte.PerformClick()
            End Sub, DialogResult.OK)
        Assert.Equal(750.5D, CDec(Valor("select importe from tesoreriamovimientocuenta where inicial = 1 and id_tesoreriatipomovimiento = 3 and id_tesoreriacuentamovimiento = " & id)))
        Assert.Equal(750.5D, CDec(Valor("select importe from tesoreriasaldo where id_tesoreriacuenta = " & id)))
    End Sub

    <Fact>
    Public Sub J066_MovimientosDeUnaCuentaConSuSaldo()
        Dim id = Cuenta("CTA J066")
        Insertar("insert into tesoreriamovimientocuenta set id_sucursal = 1, id_tesoreriatipomovimiento = 3, id_tesoreriacuentamovimiento = ?p0, importe = 300, status = 1, observacion = 'SALDO INICIAL', inicial = 1", id)
        Insertar("insert into tesoreriamovimientocuenta set id_sucursal = 1, id_tesoreriatipomovimiento = 1, id_tesoreriacuentamovimiento = ?p0, importe = 120, status = 1, observacion = 'PAGO'", id)
        Dim saldo As Object = Nothing, filas As Integer
        Menu(Ventanas.FormPrincipal.tFormReporteMovimientodeCuentas,
            Sub(f)
                Dim r As FormReporteMovimientodeCuentas = f
                r.ComboCuenta.SelectedValue = id : r.DateInicio.Value = Today : r.DateFin.Value = Today
                r.btnBuscar.PerformClick()
                filas = r.DataGridMovimientos.Rows.Count
                saldo = r.DataGridMovimientos.Rows(filas - 1).Cells(6).Value
            End Sub)
        Assert.Equal(3, filas)
        Assert.Equal(180D, CDec(saldo))
    End Sub

End Class
