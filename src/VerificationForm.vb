''' <summary>
''' Checks a print against a user's templates. Verify shows the reader window and returns when it is closed; the
''' print placed on the reader sets validoHuella to 1 when it matches one of the templates and to 2 when it
''' matches none. With no readable print it stays 0, as Init leaves it.
''' </summary>
Public Class VerificationForm
    Private Templates() As DPFP.Template
    Private Verificator As New DPFP.Verification.Verification()

    Public Sub Verify(ByVal Templates() As DPFP.Template)
        Me.Templates = Templates
        ShowDialog()
    End Sub

    Protected Overrides Sub Process(ByVal Sample As DPFP.Sample)
        MyBase.Process(Sample)
        Dim features As DPFP.FeatureSet = ExtractFeatures(Sample, DPFP.Processing.DataPurpose.Verification)
        If features Is Nothing Then Return
        validoHuella = 2
        For Each Template As DPFP.Template In Templates
            Dim result As New DPFP.Verification.Verification.Result()
            Verificator.Verify(features, Template, result)
            If result.Verified Then validoHuella = 1
        Next
    End Sub
End Class
