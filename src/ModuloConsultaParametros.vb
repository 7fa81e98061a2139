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
    ''' As TablaParametros, with the 0/1 column named columna turned into a Boolean, so that a grid
    ''' shows it as a check box.
    ''' </summary>
    Public Function TablaCasilla(columna As String, sql As String, ParamArray valores() As Object) As DataTable
        Dim dt As DataTable = TablaParametros(sql, valores)
        Dim casillas As DataTable = dt.Clone()
        casillas.Columns(columna).DataType = GetType(Boolean)
        For Each fila As DataRow In dt.Rows
            Dim celdas() As Object = fila.ItemArray
            celdas(dt.Columns(columna).Ordinal) = CInt(celdas(dt.Columns(columna).Ordinal)) <> 0
            casillas.Rows.Add(celdas)
        Next
        casillas.AcceptChanges()
        Return casillas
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
