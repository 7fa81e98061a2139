''' <summary>J021-J041: catalogues, articles, labels and lots, each run from its menu item through its own window.</summary>
Public Class CatalogosTests

    ''' <summary>Clicks the main menu item as the user does, after the globals the login leaves; the window goes to ventana.</summary>
    Private Shared Function Menu(item As ToolStripItem, ventana As Action(Of Form), Optional respuesta As DialogResult = DialogResult.OK) As List(Of String)
        IDUsuario = 5 : IDUsuarioSucursal = 1 : IDPerfil = 5 : IDSucursal = 1 : Servidor = 1
        Usuario = "admin" : Nombre = "ADMINISTRADOR" : NombreSucursal = "PEDIDO NACIONAL" : fechaHora = Today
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
    Public Sub J021_AltaDeUnidad()
        Dim textos = Menu(Ventanas.FormPrincipal.tFormAltaUnidades, Sub(f)
                                                                      Dim u = DirectCast(f, FormAltaUnidades)
                                                                      u.TSInsertar.PerformClick()
                                                                      u.txtUnidad.Text = "CAJA J021"
                                                                      u.TSInsertar.PerformClick()
                                                                  End Sub)
        Assert.Equal("1", Valor("select count(*) from unidad where unidad = 'CAJA J021' and status = 1"))
        Assert.StartsWith("Este campo es requerido", textos(0))
    End Sub

End Class
