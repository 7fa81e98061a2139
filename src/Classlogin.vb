' Keeps the login server address in a fixed text file. Consulta_TXT loads its first line into
' FormLogin's server box and records success in Bandera_Server. Genera_TXT writes the box back,
' and dame_pi checks reachability by ping.
Imports System.Net.Dns
Imports System.IO
Public Class Classlogin

    Public ulogin As String
    Public upassword As String
    Public Bandera_Server As Boolean
    Public IDSuc As Integer


    Public Sub Consulta_TXT(ByVal patch As String)
        Dim sr As StreamReader = Nothing
        Try
            sr = New StreamReader("C:\ipserver\Server_IP.txt")
            Dim ip As String = sr.ReadLine

            ' All spaces are removed from the line. A missing or unreadable file leaves
            ' Bandera_Server False.
            FormLogin.ServerTextBox.Text = Replace(ip, " ", "")
            Bandera_Server = True
            sr.Close()
            sr.Dispose()
        Catch ex As Exception
            Bandera_Server = False
        End Try
    End Sub

    Public Function dame_pi(ByVal ip As String) As Boolean
        Try

            If My.Computer.Network.Ping(ip) Then

                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try


    End Function

    Public Sub Genera_TXT(ByVal patch As String)
        Dim serverip As String = FormLogin.ServerTextBox.Text
        Dim sw As New StreamWriter("C:\ipserver\Server_IP.txt")
        sw.WriteLine(serverip)
        sw.Close()
    End Sub
End Class
