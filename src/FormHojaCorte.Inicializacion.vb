Imports System.Data
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing
Imports System.Net

Partial Public Class FormHojaCorte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turning off the cross-thread check is process-wide, so after this form is built no control
    ''' in the program raises that check.
    ''' </summary>
    Public Sub New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim venta As New ClassVenta
    Dim huella As New ClassHuella

    ''' <summary>
    ''' The request is only configured here; nothing is sent until the caller writes the SOAP body
    ''' to it and asks for the response.
    ''' </summary>
    Private Function CreateWebRequest() As System.Net.HttpWebRequest
        Dim request As HttpWebRequest = WebRequest.Create(System.Configuration.ConfigurationManager.AppSettings("ServicioVentas") & "/ws-ventas.wsdl")
        request.Headers.Add("SOAPAction", "http://ws.ventas.example/ws-ventas.wsdl#save")
        ' HTTP Basic authentication carries "user:password" as Base64 of its ASCII bytes.
        Dim creds As String = Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes("YOUR_USER:YOUR_PASSWORD"))
        request.Headers.Add("Authorization", "Basic " & creds)
        request.ContentType = "text/xml;charset=""UTF-8"""
        request.Accept = "text/xml"
        request.Method = "POST"
        Return request
    End Function

End Class
