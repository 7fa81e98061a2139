' Shows a fingerprint reader's live feedback on a form. On load it creates a DPFP capture
' operation, registers the form as its event handler and starts capturing; on close it stops
' capturing. Reader events arrive on the SDK's thread, so every UI change goes through the Set,
' Make and Draw helpers, which marshal through Invoke to the private underscore methods. Each
' completed sample is drawn as a bitmap, and the panel colour is chosen from the shared
' validoHuella code.
Imports DPFP
Imports DPFP.Capture
Imports WindowsApplication1.VerificationForm

Imports DPFP.Processing
Partial Public Class CaptureForm
    Implements DPFP.Capture.EventHandler

#Region "Members"
    ''' <summary>
    ''' Capture operation created in Init; until then it is Nothing, and StartCapture and
    ''' StopCapture quietly do nothing.
    ''' </summary>
    Private Capturer As DPFP.Capture.Capture
#End Region

    ''' <summary>
    ''' Reset to an empty string every time Init runs.
    ''' </summary>
    Public retorna As String
    Private huella As ClassHuella = New ClassHuella

#Region "Form Functionality"

    Protected Overridable Sub Init()
        Try
            ' Clears the shared result code before a new capture, so a result left from an earlier
            ' check does not colour the panel in OnComplete.
            validoHuella = Nothing
            Capturer = New DPFP.Capture.Capture()
            retorna = ""
            ' Create a capture operation.
            If Not Capturer Is Nothing Then
                ' Registering the form as handler is what routes OnComplete, OnFingerTouch and the
                ' other callbacks here; without it the reader runs but nothing reaches this form.
                Capturer.EventHandler = Me
            Else
                SetPrompt("No pudo iniciarse la operación de captura")
            End If
        Catch ex As Exception
            ' Failure is only reported; Capturer may stay Nothing, and StartCapture then does
            ' nothing.
            ShowMessage.ShowMsg("NO SE INICIO LA OPERACIÓN DE CAPTURA", ShowMsgImage.Critical)
            Return
        End Try
    End Sub

    Protected Overridable Sub Process(ByVal Sample As DPFP.Sample)
        ' _DrawPicture copies the bitmap into a new scaled image, and Invoke waits for it to
        ' finish, so Using can dispose this one as soon as drawing returns.
        Using sampleBitmap As Bitmap = ConvertSampleToBitmap(Sample)
            DrawPicture(sampleBitmap)
        End Using
    End Sub

    Protected Function ConvertSampleToBitmap(ByVal Sample As DPFP.Sample) As Bitmap
        Dim bitmap As Bitmap = Nothing
        ' ConvertToPicture fills the ByRef bitmap argument; if it does not, Nothing is returned.
        Call New DPFP.Capture.SampleConversion().ConvertToPicture(Sample, bitmap)
        Return bitmap
    End Function

    ''' <summary>
    ''' Returns a feature set only when the extractor reports Good feedback; any other feedback
    ''' yields Nothing, so callers must check for it before matching.
    ''' </summary>
    Protected Function ExtractFeatures(ByVal Sample As DPFP.Sample, ByVal Purpose As DPFP.Processing.DataPurpose) As DPFP.FeatureSet
        Dim extractor As New DPFP.Processing.FeatureExtraction()
        Dim feedback As DPFP.Capture.CaptureFeedback = CaptureFeedback.None
        Dim features As New DPFP.FeatureSet()
        extractor.CreateFeatureSet(Sample, Purpose, feedback, features)
        If feedback = DPFP.Capture.CaptureFeedback.Good Then
            Return features
        Else
            Return Nothing
        End If
    End Function

    Protected Sub StartCapture()
        If Not Capturer Is Nothing Then
            Try
                ' On success the user is prompted; any exception from the reader leaves capture
                ' off and only changes the prompt.
                Capturer.StartCapture()
                SetPrompt("Ahora puedes usar el lector de huella.")

            Catch ex As Exception
                SetPrompt("No se pudo iniciar la captura")
            End Try
        End If
    End Sub

    Protected Sub StopCapture()
        If Not Capturer Is Nothing Then
            Try
                Capturer.StopCapture()
            Catch ex As Exception
                SetPrompt("No se pudo terminar la captura.")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Order matters: Init must create and wire the capturer before StartCapture, which does
    ''' nothing while Capturer is Nothing.
    ''' </summary>
    Private Sub CaptureForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Init()
        StartCapture()
    End Sub

    Private Sub CaptureForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Stops capture so the reader no longer raises events into this form once it is closed.
        StopCapture()
    End Sub

#End Region

#Region "EventHandler Members"

    ''' <summary>
    ''' Runs on the reader's thread. It draws the sample, then maps validoHuella to a colour: 1
    ''' gives green, 2 gives red, anything else (0, -1 or unset) gives light blue. Each colour
    ''' change is marshalled with Invoke, because the panel may only be touched on the UI thread.
    ''' </summary>
    Public Sub OnComplete(ByVal Capture As Object, ByVal ReaderSerialNumber As String, ByVal Sample As DPFP.Sample) Implements DPFP.Capture.EventHandler.OnComplete
        Process(Sample)
        Select Case validoHuella
            Case 1
                Invoke(New FunctionCall(AddressOf _SetPanelColor), New Object() {Color.Green})
            Case 2
                Invoke(New FunctionCall(AddressOf _SetPanelColor), New Object() {Color.Red})
            ' Case 0 and Case Else give the same colour; -1 also falls to Case Else.
            Case 0
                Invoke(New FunctionCall(AddressOf _SetPanelColor), New Object() {Color.LightBlue})
            Case Else
                Invoke(New FunctionCall(AddressOf _SetPanelColor), New Object() {Color.LightBlue})
        End Select

    End Sub

    Public Sub OnFingerGone(ByVal Capture As Object, ByVal ReaderSerialNumber As String) Implements DPFP.Capture.EventHandler.OnFingerGone
        MakeReport("El dedo fue removido del lector de huella.")
    End Sub

    Public Sub OnFingerTouch(ByVal Capture As Object, ByVal ReaderSerialNumber As String) Implements DPFP.Capture.EventHandler.OnFingerTouch
        MakeReport("El lector de huella detecto el touch.")
    End Sub

    Public Sub OnReaderConnect(ByVal Capture As Object, ByVal ReaderSerialNumber As String) Implements DPFP.Capture.EventHandler.OnReaderConnect
        MakeReport("El lector de huella esta conectado.")
    End Sub

    Public Sub OnReaderDisconnect(ByVal Capture As Object, ByVal ReaderSerialNumber As String) Implements DPFP.Capture.EventHandler.OnReaderDisconnect
        MakeReport("El lector de huella esta desconectado.")
    End Sub

    Public Sub OnSampleQuality(ByVal Capture As Object, ByVal ReaderSerialNumber As String, ByVal CaptureFeedback As DPFP.Capture.CaptureFeedback) Implements DPFP.Capture.EventHandler.OnSampleQuality
        ' Only Good counts as good quality; every other feedback value is reported as poor.
        If CaptureFeedback = DPFP.Capture.CaptureFeedback.Good Then
            MakeReport("La calidad de la huella es buena")
        Else
            MakeReport("La calidad de la huella es pobre.")
        End If
    End Sub

#End Region

#Region "Helpers (Thread Safe Report Handling)"

    ''' <summary>
    ''' Invoke blocks the calling thread until the UI thread has applied the update.
    ''' </summary>
    Protected Sub SetStatus(ByVal status As Object)
        Invoke(New FunctionCall(AddressOf _SetStatus), New Object() {status})
    End Sub
    Private Sub _SetStatus(ByVal status As Object)
        StatusLine.Text = status
    End Sub

    Protected Sub SetPrompt(ByVal text As Object)
        Invoke(New FunctionCall(AddressOf _SetPrompt), New Object() {text})
    End Sub
    Private Sub _SetPrompt(ByVal text As Object)
        Prompt.Text = text
    End Sub

    Protected Sub MakeReport(ByVal status As Object)
        Invoke(New FunctionCall(AddressOf _MakeReport), New Object() {status})
    End Sub
    Private Sub _MakeReport(ByVal status As Object)
        ' CR+LF keeps each report on its own line in the text box.
        StatusText.AppendText(status + ControlChars.Cr + ControlChars.Lf)
    End Sub

    Protected Sub DrawPicture(ByVal bmp As Object)
        Invoke(New FunctionCall(AddressOf _DrawPicture), New Object() {bmp})
    End Sub
    Private Sub _DrawPicture(ByVal bmp As Object)
        ' The previous image is kept until the new one is assigned and then disposed, so each new
        ' sample does not leave an undisposed bitmap behind.
        Dim oldImage As Image = Picture.Image
        ' New Bitmap(bmp, size) makes a copy scaled to the picture box, so the caller may dispose
        ' its own bitmap afterwards.
        Picture.Image = New Bitmap(bmp, Picture.Size)
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub _SetPanelColor(ByVal panelColor As Object)
        ' The colour arrives boxed in the Invoke argument array, hence the cast.
        Panel1.BackColor = CType(panelColor, Color)
    End Sub
#End Region

    Private Sub Label1_TextChanged(sender As Object, e As EventArgs) Handles Label1.TextChanged
        ' Integer division centres the label horizontally; for example, a client width of 400 and
        ' a label width of 120 give Left = 200 - 60 = 140.
        Label1.Left = Me.ClientSize.Width \ 2 - Label1.Width \ 2
    End Sub

End Class
