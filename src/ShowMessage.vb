''' <summary>
''' The program's message box: the text, with the title as a second line, under the caption asked for,
''' with the icon, buttons and default button asked for. Returns the user's answer.
''' </summary>
Public Module ShowMessage

    Public Function ShowMsg(ByVal text As String, ByVal image As ShowMsgImage, Optional ByVal caption As String = "") As DialogResult
        Dim iconos() As MessageBoxIcon = {MessageBoxIcon.Information, MessageBoxIcon.Warning, MessageBoxIcon.Question, MessageBoxIcon.Error, MessageBoxIcon.Stop, MessageBoxIcon.Information}
        Return MessageBox.Show(text, caption, MessageBoxButtons.OK, iconos(image))
    End Function

    Public Function ShowMsg(ByVal text As String, Optional ByVal title As String = "", Optional ByVal buttons As ShowMsgButtons = ShowMsgButtons.OkOnly, Optional ByVal defaultButton As ShowMsgDefaultButton = ShowMsgDefaultButton.Button1, Optional ByVal caption As String = "") As DialogResult
        Dim botones() As MessageBoxButtons = {MessageBoxButtons.OK, MessageBoxButtons.OKCancel, MessageBoxButtons.YesNo, MessageBoxButtons.YesNoCancel}
        Dim predeterminados() As MessageBoxDefaultButton = {MessageBoxDefaultButton.Button1, MessageBoxDefaultButton.Button2, MessageBoxDefaultButton.Button3}
        If title <> "" Then text = text & vbCrLf & title
        Return MessageBox.Show(text, caption, botones(buttons), If(buttons = ShowMsgButtons.OkOnly, MessageBoxIcon.Information, MessageBoxIcon.Question), predeterminados(defaultButton))
    End Function

End Module
