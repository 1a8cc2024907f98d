' Maps an image format value to a lowercase text label through ToString, and keeps the value so
' GetFormat returns it unchanged.
Namespace MELVANIA.Core.Output

    Friend Class ImageFormatLabel

        Private _ImageFormat As MELVANIA.Core.enumImageFormat

        Public Sub New(intImageFormat As MELVANIA.Core.enumImageFormat)
            _ImageFormat = intImageFormat
        End Sub

        Public Function GetFormat() As MELVANIA.Core.enumImageFormat
            Return _ImageFormat
        End Function

        Public Overrides Function ToString() As String
            ' Jpeg yields "jpeg" here, while OutputImageFormat uses the file extension ".jpg"; any
            ' value outside the four cases throws InvalidValueException instead of returning text.
            Select Case _ImageFormat
                Case MELVANIA.Core.enumImageFormat.Png
                    Return "png"
                Case MELVANIA.Core.enumImageFormat.Jpeg
                    Return "jpeg"
                Case MELVANIA.Core.enumImageFormat.Gif
                    Return "gif"
                Case MELVANIA.Core.enumImageFormat.Bmp
                    Return "bmp"
                Case Else
                    Throw New MELVANIA.Core.InvalidValueException(_ImageFormat)
            End Select
        End Function

    End Class

End Namespace
