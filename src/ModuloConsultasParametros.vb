Imports System.Runtime.CompilerServices
Imports MySql.Data.MySqlClient

''' <summary>
''' ClassConexion helpers for statements whose values travel as parameters: the values given are
''' bound in order to ?p0, ?p1, ... . Like the class's own helpers, each call opens the connection
''' and closes it again.
''' </summary>
Public Module ModuloConsultasParametros

    ''' <summary>
    ''' Runs the statement and returns the id it inserted, or 0 when it inserted none.
    ''' </summary>
    <Extension()>
    Public Function manipuladorParametros(cnx As ClassConexion, sql As String, ParamArray valores() As Object) As Long
        Dim comando As MySqlCommand = ComandoParametros(cnx, sql, valores)
        cnx.Conectar()
        Try
            comando.ExecuteNonQuery()
            Return comando.LastInsertedId
        Finally
            cnx.Desconectar()
        End Try
    End Function

    <Extension()>
    Public Function DataTableParametros(cnx As ClassConexion, sql As String, ParamArray valores() As Object) As DataTable
        Dim tabla As New DataTable
        Try
            Dim adaptador As New MySqlDataAdapter(ComandoParametros(cnx, sql, valores))
            adaptador.Fill(tabla)
        Finally
            cnx.Desconectar()
        End Try
        Return tabla
    End Function

    ''' <summary>
    ''' First column of the first row as text; "" when there is no row or the value is NULL.
    ''' </summary>
    <Extension()>
    Public Function DevolverCampoParametros(cnx As ClassConexion, sql As String, ParamArray valores() As Object) As String
        Dim tabla As DataTable = DataTableParametros(cnx, sql, valores)
        If tabla.Rows.Count = 0 OrElse IsDBNull(tabla.Rows(0)(0)) Then Return ""
        Return CStr(tabla.Rows(0)(0))
    End Function

    <Extension()>
    Public Sub LlenarComboParametros(cnx As ClassConexion, combo As ComboBox, texto As String, id As String, sql As String, ParamArray valores() As Object)
        combo.DataSource = DataTableParametros(cnx, sql, valores)
        combo.DisplayMember = texto
        combo.ValueMember = id
    End Sub

    Private Function ComandoParametros(cnx As ClassConexion, sql As String, valores() As Object) As MySqlCommand
        Dim comando As MySqlCommand = cnx.creadorSentencia(sql)
        For i As Integer = 0 To valores.Length - 1
            comando.Parameters.AddWithValue("?p" & i, valores(i))
        Next
        Return comando
    End Function
End Module
