' Pages through the rows of a MySQL query and keeps one page at a time in a DataSet table. The
' constructor loads the first page and counts every row once. asignarTope turns that count and the
' page size into a page count. The navigation methods then shift a start offset by whole pages and
' refill from the same adapter.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Public Class ClassPaginador
    Dim _inicio As Integer = 0
    Dim _tope As Integer = 0
    Dim _numeroPagina As Integer = 1
    Dim _cantidadRegistros As Integer = 0
    Dim _ultimaPagina As Integer = 0
    Dim _datamember As String
    Dim _adapter As MySqlDataAdapter
    Dim _datos As DataSet
    Sub New(ByVal s_query As String, ByVal s_datamember As String, ByVal i_cantidadxpagina As Integer)
        _inicio = 0
        _tope = i_cantidadxpagina
        _datamember = s_datamember
        Dim _tabla As DataTable
        Dim _cnx As New ClassConexion

        _adapter = _cnx.DataAdapter(s_query)
        _datos = New DataSet
        _tabla = New DataTable
        _cnx.Conectar()
        Try
            ' The first page goes into the named table of _datos. The second Fill loads the whole
            ' result into _tabla only so its rows can be counted.
            _adapter.Fill(_datos, _inicio, _tope, _datamember)
            _adapter.Fill(_tabla)
        Finally
            _cnx.Desconectar()
        End Try
        _cantidadRegistros = _tabla.Rows.Count
        asignarTope()
    End Sub
    Private Sub asignarTope()
        ' This is ceiling division with a floor of one page. For example, 25 rows at 10 per page
        ' gives 2 with a remainder of 5, so 3 pages. 20 rows gives exactly 2, and 0 or 5 rows
        ' gives 1. A page size of 0 throws on the integer division.
        _ultimaPagina = _cantidadRegistros \ _tope
        Dim _resta As Integer = _cantidadRegistros Mod _tope
        If _ultimaPagina = 0 Then
            _ultimaPagina = 1
        Else
            If (_ultimaPagina >= 1 AndAlso _resta > 0) Then
                _ultimaPagina += 1
            End If
        End If
        _numeroPagina = 1
    End Sub
    Public Function cargar() As DataSet
        Return _datos
    End Function
    Public Function primeraPagina() As DataSet
        _numeroPagina = 1
        _inicio = 0
        ' Clearing first stops Fill from appending the new page's rows to the old page.
        _datos.Clear()
        _adapter.Fill(_datos, _inicio, _tope, _datamember)
        Return _datos
    End Function
    Public Function ultimaPagina() As DataSet
        _numeroPagina = _ultimaPagina
        ' This is the offset of the first row on the last page: with 3 pages of 10, it starts at
        ' row 20.
        _inicio = (_ultimaPagina - 1) * _tope
        _datos.Clear()
        _adapter.Fill(_datos, _inicio, _tope, _datamember)

        Return _datos
    End Function
    Public Function atras() As DataSet
        ' On the first page nothing is re-queried and the current page is returned unchanged.
        ' adelante does the same on the last page.
        If _numeroPagina = 1 Then
            Return _datos
        End If
        _numeroPagina -= 1
        _inicio -= _tope
        _datos.Clear()
        _adapter.Fill(_datos, _inicio, _tope, _datamember)
        Return _datos
    End Function
    Public Function adelante() As DataSet
        If _ultimaPagina = _numeroPagina Then
            Return _datos
        End If
        _numeroPagina += 1
        _inicio += _tope
        _datos.Clear()
        _adapter.Fill(_datos, _inicio, _tope, _datamember)
        Return _datos
    End Function
    Public Function actualizaTope(ByVal i_tope As Integer) As DataSet
        ' The row count from construction is reused without re-querying. The page goes back to 1
        ' because asignarTope resets the page number.
        _tope = i_tope
        _inicio = 0
        asignarTope()
        _datos.Clear()
        _adapter.Fill(_datos, _inicio, _tope, _datamember)
        Return _datos
    End Function
    Public Function countRow() As Integer
        Return _cantidadRegistros
    End Function
    Public Function countPag() As Integer
        Return _ultimaPagina
    End Function
    Public Function numPag() As Integer
        Return _numeroPagina
    End Function
    Public Function limitRow() As Integer
        Return _tope
    End Function
End Class
