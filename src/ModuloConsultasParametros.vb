Imports System.Runtime.CompilerServices
Imports MySql.Data.MySqlClient

''' <summary>
''' ClassConexion helpers for statements whose values travel as parameters: the values given are
''' bound in order to ?p0, ?p1, ... . Like the class's own helpers, each call opens the connection
''' and closes it again.
''' </summary>
Public Module ModuloConsultasParametros

    ''' <summary>
    ''' Runs the statement and returns the id it inserted, or, when it inserted none, the rows it changed.
    ''' </summary>
    <Extension()>
    Public Function manipuladorParametros(cnx As ClassConexion, sql As String, ParamArray valores() As Object) As Long
        Dim comando As MySqlCommand = ComandoParametros(cnx, sql, valores)
        cnx.Conectar()
        Try
            Dim filas As Integer = comando.ExecuteNonQuery()
            Return If(comando.LastInsertedId > 0, comando.LastInsertedId, filas)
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

    ''' <summary>
    ''' As DataTableParametros, with the 0/1 column named columna turned into a Boolean, so that a grid
    ''' shows it as a check box.
    ''' </summary>
    <Extension()>
    Public Function TablaCasilla(cnx As ClassConexion, columna As String, sql As String, ParamArray valores() As Object) As DataTable
        Dim dt As DataTable = DataTableParametros(cnx, sql, valores)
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

    Private Function ComandoParametros(cnx As ClassConexion, sql As String, valores() As Object) As MySqlCommand
        Dim comando As MySqlCommand = cnx.creadorSentencia(sql)
        For i As Integer = 0 To valores.Length - 1
            comando.Parameters.AddWithValue("?p" & i, valores(i))
        Next
        Return comando
    End Function
End Module
