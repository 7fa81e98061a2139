Imports System.IO

''' <summary>
''' The replacement mail server of stubs/Correo, started once for the run on 127.0.0.1:465, the host and port of the
''' program's mail code (its certificate is made and trusted by stubs/Correo/certificado.sh, a step of the test command).
''' </summary>
Public Module Correos

    Private ReadOnly carpeta As String = Path.Combine(Path.GetTempPath(), "correos-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly servidor As New Lazy(Of Net.Sockets.TcpListener)(Function() Correo.Iniciar(465, carpeta))

    ''' <summary>Runs accion and returns the files of the mails received meanwhile, as texts in the order received.</summary>
    Public Function Enviados(ByVal accion As Action) As List(Of String)
        Dim antes = If(servidor.Value IsNot Nothing, Directory.GetFiles(carpeta), Nothing)
        accion()
        Return Directory.GetFiles(carpeta).Except(antes).OrderBy(Function(a) a).Select(AddressOf File.ReadAllText).ToList()
    End Function

End Module
