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

End Class
