' Talks to an external orders web service whose base URL comes from the ServicioPedidos app
' setting. UpdateServiceApi refreshes the key in service_api row 1 once its expiry date has
' passed, fetching a new key through GetData and pushing expiry one day ahead. ConsultaPedido
' builds a JSON path segment for the chosen query type and returns the response's array items.
' GetData returns an empty string on any failure, and errors are logged through ClassConexion.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net
Imports System.Net.Mail
Imports MySql.Data.MySqlClient

''' <summary>
''' Clase para atrapar informacion de webservice
''' 02-02-2019
''' </summary>
Public Class ClassWebService

    ''' <summary>
    ''' A single double-quote character, used to build JSON text inside URLs.
    ''' </summary>
    Const quote As String = """"
    Dim Funciones As ClassFunciones = New ClassFunciones
    Dim cnx As ClassConexion = New ClassConexion

    ''' <summary>
    ''' Metodo para crear o actualizar api key webservice
    ''' </summary>
    Public Function UpdateServiceApi()
        Dim OK As Boolean = False
        Dim ExisteKey As Boolean = False
        ' FechaHoy comes from the database server clock, while fechaVencimiento uses the local
        ' machine clock plus one day.
        Dim FechaHoy As String = cnx.DevolverCAMPO("", "Select now()")
        Dim Key As String = cnx.DevolverCAMPO("", "SELECT fechacaduca FROM service_api WHERE id_key = 1")
        Dim fechaVencimiento As Date = Date.Now()
        fechaVencimiento = fechaVencimiento.AddDays(1)
        Try
            ' True only when today is later than the stored expiry: an expiry of today gives
            ' False, so the key is refreshed the day after it expires.
            ExisteKey = GetNewApiKey(Key)
            If (Not ExisteKey) Then Return OK

            Dim URL As String = System.Configuration.ConfigurationManager.AppSettings("ServicioPedidos") & "/loginmobile/branch/service"
            Dim resp As String = GetData(URL)
            resp = resp.Trim()
            ' An empty response, which GetData also returns on failure, leaves the row unchanged,
            ' yet the method still returns True.
            If (resp <> "") Then
                cnx.consulta("UPDATE service_api SET key_string = '" & MySqlHelper.EscapeString(resp) & "', fechaalta = '" & Funciones.ConvertirFechaaMysql(FechaHoy) & "' , fechacaduca = '" & Funciones.ConvertirFechaaMysql(fechaVencimiento) & "' WHERE id_key = 1")
            End If
            Return True
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassWebService", "UpdateServiceApi")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' CDate parses the stored text with the current culture; a parse or connection failure is
    ''' logged and counts as "no refresh needed".
    ''' </summary>
    Private Function GetNewApiKey(fechaNew As String)
        Try
            cnx.Conectar()
            If (DateTime.Now.Date > CDate(fechaNew)) Then Return True
        Catch ex As Exception
            cnx.Log(ex.Message, "", "GetNewApiKey")
            Return False
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Performs a GET and returns the whole body; the response is closed in Finally on both success
    ''' and failure.
    ''' </summary>
    Private Function GetData(URL As String)
        Dim httpResponse As HttpWebResponse = Nothing
        Try
            Dim httpRequest As HttpWebRequest = WebRequest.Create(URL)
            httpResponse = httpRequest.GetResponse()
            Dim reader As IO.StreamReader = New IO.StreamReader(httpResponse.GetResponseStream)
            Return reader.ReadToEnd()
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassWebService", "GetData")
            Return ""
        Finally
            If (Not httpResponse Is Nothing) Then
                httpResponse.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' For example, Sucursal with IdSucursal 5 appends "/{ "sucursal": 5 }", and string values are
    ''' wrapped in quotes. It returns a List(Of JToken) on success or False on failure, so callers
    ''' must check the type.
    ''' </summary>
    Public Function ConsultaPedido(TipoConsulta As TipoConsulta, Optional IdSucursal As Integer = 0, Optional IdPedido As String = "", Optional Telefono As String = "")
        Dim Json As String
        Dim parametros As String
        Dim URL As String
        If (TipoConsulta = TipoConsulta.IDPedido) Then
            parametros = "/{ " & quote & "orden" & quote & ": " & quote & IdPedido & quote & " }"
        ElseIf (TipoConsulta = TipoConsulta.Sucursal) Then
            parametros = "/{ " & quote & "sucursal" & quote & ": " & IdSucursal & " }"
        Else
            parametros = "/{ " & quote & "telefono" & quote & ": " & quote & Telefono & quote & " }"
        End If
        Try
            URL = System.Configuration.ConfigurationManager.AppSettings("ServicioPedidos") & "/consultar_pedidos/" & ApiKey & parametros
            Json = GetData(URL)
            ' An empty or non-array response makes Parse throw, which lands in the Catch and
            ' returns False.
            Dim json_arary As JArray = JArray.Parse(Json)
            Dim Actions As List(Of JToken) = json_arary.Children.ToList
            Return Actions
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassWebService", "ConsultaPedido")
            Return False
        End Try
    End Function

End Class
