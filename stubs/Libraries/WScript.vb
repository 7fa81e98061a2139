' Stand-in for the COM class WScript.Network, which the program makes with CreateObject("WScript.Network") to set
' the default printer. There is no COM here: CreateObject finds this class by its full name. The default printer
' is kept in the environment variable PRINTER, where the stand-ins that print without a printer name (and the
' programs the application starts) read it.
Namespace Global.WScript

    Public Class Network
        Public Sub SetDefaultPrinter(Name As String)
            Environment.SetEnvironmentVariable("PRINTER", Name)
        End Sub
    End Class

End Namespace
