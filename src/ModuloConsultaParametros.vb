Imports MySql.Data.MySqlClient
''' <summary>
''' SQL with values passed as parameters @p0, @p1, ... (in the order given), on a connection of
''' ClassConexion.
''' </summary>
Module ModuloConsultaParametros
    Public Function TablaParametros(sql As String, ParamArray valores() As Object) As DataTable
        Dim dt As New DataTable
        Using da As New MySqlDataAdapter(ComandoParametros(sql, valores))
            da.Fill(dt)
            da.SelectCommand.Connection.Close()
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Runs an INSERT, UPDATE or DELETE and returns the rows affected.
    ''' </summary>
    Public Function EjecutarParametros(sql As String, ParamArray valores() As Object) As Integer
        Dim cmd As MySqlCommand = ComandoParametros(sql, valores)
        cmd.Connection.Open()
        Try
            Return cmd.ExecuteNonQuery()
        Finally
            cmd.Connection.Close()
        End Try
    End Function

    Private Function ComandoParametros(sql As String, valores() As Object) As MySqlCommand
        Dim cmd As MySqlCommand = New ClassConexion().creadorSentencia(sql)
        For i As Integer = 0 To valores.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, valores(i))
        Next
        Return cmd
    End Function
End Module
