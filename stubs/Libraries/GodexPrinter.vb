' Stand-in for the GoDEX label printer SDK class GodexPrinter, a device: the constructor touches nothing, and Open,
' Close, Config and Command write each command as a line of text to GodexPrinter.txt in the print spool folder
' (environment variable PRINT_SPOOL, default "spool" under the current folder). The program uses the class
' unqualified, so it sits in the global namespace; the enums it passes (PortType, PaperMode, ...) are the
' program's own and arrive here as numbers.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Linq

Namespace Global

Public Class GodexPrinter
    Public ReadOnly Property Config As New LabelConfig(Me)
    Public ReadOnly Property Command As New LabelCommand(Me)

    ''' <summary>Names of the installed printers whose name holds the given text.</summary>
    Public Shared Function GetDriverPrinter(name As String) As String()
        Return PrinterSettings.InstalledPrinters.Cast(Of String)().Where(Function(p) p.Contains(name)).ToArray()
    End Function

    Public Sub Open(port As Integer)
        Send("Open", port)
    End Sub

    Public Sub Close()
        Send("Close")
    End Sub

    Friend Sub Send(ParamArray parts() As Object)
        Dim folder = Environment.GetEnvironmentVariable("PRINT_SPOOL")
        If String.IsNullOrEmpty(folder) Then folder = Path.Combine(Directory.GetCurrentDirectory(), "spool")
        Directory.CreateDirectory(folder)
        File.AppendAllText(Path.Combine(folder, "GodexPrinter.txt"), String.Join(" ", parts) & Environment.NewLine)
    End Sub

    Public Class LabelConfig
        Private ReadOnly p As GodexPrinter

        Friend Sub New(printer As GodexPrinter)
            p = printer
        End Sub

        Public Sub LabelMode(mode As Integer, labelHeight As Short, gapFeed As Short)
            p.Send("LabelMode", mode, labelHeight, gapFeed)
        End Sub

        Public Sub LabelWidth(width As Short)
            p.Send("LabelWidth", width)
        End Sub

        Public Sub Dark(value As Short)
            p.Send("Dark", value)
        End Sub

        Public Sub Speed(value As Short)
            p.Send("Speed", value)
        End Sub

        Public Sub PageNo(value As Short)
            p.Send("PageNo", value)
        End Sub

        Public Sub CopyNo(value As Short)
            p.Send("CopyNo", value)
        End Sub
    End Class

    Public Class LabelCommand
        Private ReadOnly p As GodexPrinter

        Friend Sub New(printer As GodexPrinter)
            p = printer
        End Sub

        Public Sub JobStart()
            p.Send("JobStart")
        End Sub

        Public Sub JobEnd()
            p.Send("JobEnd")
        End Sub

        Public Sub PrintText(PosX As Integer, PosY As Integer, FontHeight As Integer, FontName As String, Data As String, Optional TextWidth As Integer = 0, Optional Dark As Integer = 400, Optional Rotate As Integer = 0, Optional Italic As Integer = 0, Optional Underline As Integer = 0, Optional Strikeout As Integer = 0, Optional Inverse As Integer = 0)
            p.Send("PrintText", PosX, PosY, FontHeight, FontName, TextWidth, Dark, Rotate, Italic, Underline, Strikeout, Inverse, Data)
        End Sub

        Public Sub PrintImage(PosX As Integer, PosY As Integer, FileName As String, Rotation As Integer)
            p.Send("PrintImage", PosX, PosY, Rotation, FileName)
        End Sub

        Public Sub PrintImageByName(DisplayName As String, PosX As Integer, PosY As Integer)
            p.Send("PrintImageByName", PosX, PosY, DisplayName)
        End Sub
    End Class
End Class

End Namespace
