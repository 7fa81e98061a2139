' Stand-in for the label programs Etiquetas.exe and ImpresionEtiquetas.exe (one code, two names), which the
' application starts from its own folder after writing etiquetas.txt there: each line holds fields separated by
' "|", taken in pairs of code and text (FormReimpresionCodigos writes code|product|code|product; the label menu
' writes the branch id alone). Each pair with a code is printed as one label: appended to <printer>.txt in the
' print spool folder (environment variable PRINT_SPOOL, default "spool" under the current folder), where the
' printer is the default one (environment variable PRINTER) or else the program's own name.
Imports System.IO

Friend Module Etiquetas
    Sub Main()
        Dim folder = Environment.GetEnvironmentVariable("PRINT_SPOOL")
        If String.IsNullOrEmpty(folder) Then folder = Path.Combine(Directory.GetCurrentDirectory(), "spool")
        Directory.CreateDirectory(folder)
        Dim printer = Environment.GetEnvironmentVariable("PRINTER")
        If String.IsNullOrEmpty(printer) Then printer = Reflection.Assembly.GetEntryAssembly().GetName().Name
        For Each c In Path.GetInvalidFileNameChars() & "\/:*?""<>|"
            printer = printer.Replace(c, "_"c)
        Next
        Dim labels As New Text.StringBuilder
        For Each line In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "etiquetas.txt"))
            Dim fields = line.Split("|"c)
            For i = 0 To fields.Length - 1 Step 2
                If fields(i).Trim() <> "" Then
                    labels.AppendLine("ETIQUETA " & fields(i).Trim() & If(i + 1 < fields.Length, " " & fields(i + 1).Trim(), ""))
                End If
            Next
        Next
        File.AppendAllText(Path.Combine(folder, printer & ".txt"), labels.ToString())
    End Sub
End Module
