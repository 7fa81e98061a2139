' Stand-in for the DigitalPersona fingerprint reader SDK (DPFP), a device: the reader takes its sample from the file
' whose path the environment variable DPFP_SAMPLE names (no file: no finger arrives). The features of a sample are
' a hash of its bytes, so a print matches a template enrolled from the same sample and no other.
Imports System.IO
Imports System.Linq
Imports System.Security.Cryptography

Namespace Global.DPFP

    Public Class Sample
        Friend Data As Byte()
    End Class

    Public Class FeatureSet
        Friend Data As Byte()
    End Class

    Public Class Template
        Private _Bytes As Byte()

        Public ReadOnly Property Bytes As Byte()
            Get
                Return _Bytes
            End Get
        End Property

        Public Sub DeSerialize(data As Byte())
            _Bytes = data
        End Sub
    End Class

End Namespace

Namespace Global.DPFP.Capture

    Public Enum CaptureFeedback
        None
        Good
    End Enum

    Public Interface EventHandler
        Sub OnComplete(Capture As Object, ReaderSerialNumber As String, Sample As DPFP.Sample)
        Sub OnFingerGone(Capture As Object, ReaderSerialNumber As String)
        Sub OnFingerTouch(Capture As Object, ReaderSerialNumber As String)
        Sub OnReaderConnect(Capture As Object, ReaderSerialNumber As String)
        Sub OnReaderDisconnect(Capture As Object, ReaderSerialNumber As String)
        Sub OnSampleQuality(Capture As Object, ReaderSerialNumber As String, CaptureFeedback As CaptureFeedback)
    End Interface

    Public Class Capture
        Public Property EventHandler As EventHandler

        ''' <summary>A finger is on the reader when DPFP_SAMPLE names a file: its bytes are the sample, delivered at once on this thread.</summary>
        Public Sub StartCapture()
            Dim file = Environment.GetEnvironmentVariable("DPFP_SAMPLE")
            If EventHandler Is Nothing OrElse String.IsNullOrEmpty(file) OrElse Not IO.File.Exists(file) Then Return
            EventHandler.OnFingerTouch(Me, "stand-in")
            EventHandler.OnComplete(Me, "stand-in", New DPFP.Sample With {.Data = IO.File.ReadAllBytes(file)})
            EventHandler.OnFingerGone(Me, "stand-in")
        End Sub

        Public Sub StopCapture()
        End Sub
    End Class

    Public Class SampleConversion
        ''' <summary>The sample file as a picture; a file that is not an image shows its bytes as grey pixels.</summary>
        Public Sub ConvertToPicture(Sample As DPFP.Sample, ByRef Bitmap As Bitmap)
            Try
                ' Reading the size makes GDI+ decode the image, so a file that only looks like one fails here.
                Bitmap = New Bitmap(New MemoryStream(Sample.Data))
                If Bitmap.Width > 0 Then Return
            Catch ex As Exception
            End Try
            Bitmap = New Bitmap(64, Math.Max(1, (Sample.Data.Length + 63) \ 64))
            For i = 0 To Sample.Data.Length - 1
                Bitmap.SetPixel(i Mod 64, i \ 64, Color.FromArgb(Sample.Data(i), Sample.Data(i), Sample.Data(i)))
            Next
        End Sub
    End Class

End Namespace

Namespace Global.DPFP.Processing

    Public Enum DataPurpose
        Enrollment
        Verification
    End Enum

    Public Class FeatureExtraction
        Public Sub CreateFeatureSet(Sample As DPFP.Sample, Purpose As DataPurpose, ByRef Feedback As DPFP.Capture.CaptureFeedback, ByRef FeatureSet As DPFP.FeatureSet)
            If Sample Is Nothing OrElse Sample.Data Is Nothing OrElse Sample.Data.Length = 0 Then Return
            Using sha As SHA256 = SHA256.Create()
                FeatureSet = New DPFP.FeatureSet With {.Data = sha.ComputeHash(Sample.Data)}
            End Using
            Feedback = DPFP.Capture.CaptureFeedback.Good
        End Sub
    End Class

    ''' <summary>Makes the template of one finger from its features.</summary>
    Public Class Enrollment
        Public ReadOnly Property Template As DPFP.Template = New DPFP.Template

        Public Sub AddFeatures(FeatureSet As DPFP.FeatureSet)
            Template.DeSerialize(FeatureSet.Data)
        End Sub
    End Class

End Namespace

Namespace Global.DPFP.Verification

    Public Class Verification
        Public Class Result
            Public Property Verified As Boolean
        End Class

        Public Sub Verify(FeatureSet As DPFP.FeatureSet, Template As DPFP.Template, ByRef Result As Result)
            Result.Verified = FeatureSet IsNot Nothing AndAlso Template IsNot Nothing AndAlso Template.Bytes IsNot Nothing AndAlso
                FeatureSet.Data.SequenceEqual(Template.Bytes)
        End Sub
    End Class

End Namespace
