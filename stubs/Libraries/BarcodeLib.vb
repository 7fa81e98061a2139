' Replacement for BarcodeLib (barcode images): Encode hands on to ZXing.Net, which draws the Code 128 bars and,
' with IncludeLabel, the text under them. Seven files import this namespace, so it holds only these two names.
Namespace Global.BarcodeLib

    Public Enum TYPE
        CODE128
    End Enum

    Public Class Barcode
        Public Property IncludeLabel As Boolean

        Public Function Encode(iType As TYPE, StringToEncode As String, Width As Integer, Height As Integer) As Image
            Dim writer As New ZXing.BarcodeWriter With {.Format = ZXing.BarcodeFormat.CODE_128}
            writer.Options = New ZXing.Common.EncodingOptions With {.Width = Width, .Height = Height, .PureBarcode = Not IncludeLabel}
            Return writer.Write(StringToEncode)
        End Function
    End Class

End Namespace
