' Encodes a System.Drawing image once, in the constructor, into an in-memory byte array in one of
' four formats, and records the matching file extension and MIME type beside it. The caller
' supplies the file name without extension, and FullFileName joins it with the extension chosen
' here. Every property is read-only, so the object is a fixed snapshot of the encoded image.
Imports System.Drawing.Imaging
Imports System.IO

Namespace MELVANIA.Core.Output

	Public Class OutputImageFormat


		Private _FileName As String
		''' <summary>
		''' Returns the filename without extention
		''' </summary>
		Public ReadOnly Property FileName() As String
			Get
				Return _FileName
			End Get
		End Property

		Private _FileExtention As String
		''' <summary>
		''' Returns the extention of this file like '.bmp'
		''' </summary>
		Public ReadOnly Property FileExtention() As String
			Get
				Return _FileExtention
			End Get
		End Property

		''' <summary>
		''' Returns the filename including extention like 'C:\images\test.bmp'
		''' </summary>
		Public ReadOnly Property FullFileName() As String
			Get
				' For example, "C:\images\test" with the Jpeg format gives "C:\images\test.jpg".
				Return _FileName & _FileExtention
			End Get
		End Property

		Private _ImageFormat As enumImageFormat
		Public ReadOnly Property ImageFormat() As enumImageFormat
			Get
				Return _ImageFormat
			End Get
		End Property

		Private _ImageQuality As Integer
		Public ReadOnly Property ImageQuality() As Integer
			Get
				Return _ImageQuality
			End Get
		End Property

		Private _MimeType As String
		Public ReadOnly Property MimeType() As String
			Get
				Return _MimeType
			End Get
		End Property

		Private _ImageBytes As Byte()
		Public ReadOnly Property ImageBytes() As Byte()
			Get
				Return _ImageBytes
			End Get
		End Property


		Public Sub New(ByVal objImage As System.Drawing.Image, ByVal strFileName As String, ByVal intImageFormat As enumImageFormat, ByVal intImageQuality As Integer)

			_FileName = strFileName
			_ImageFormat = intImageFormat
			' Only the Jpeg branch uses the quality value; the other formats ignore it.
			_ImageQuality = intImageQuality

			Using stream As New MemoryStream

				Select Case Me._ImageFormat

					Case enumImageFormat.Png

						_FileExtention = ".png"
						_MimeType = "image/png"
						objImage.Save(stream, System.Drawing.Imaging.ImageFormat.Png)

					Case enumImageFormat.Jpeg

						_FileExtention = ".jpg"
						_MimeType = "image/jpeg"

						Dim objEncoderParameters As New EncoderParameters(1)
						' The quality goes to the encoder as a Long, so a quality of 80 becomes
						' 80L for the JPEG quality parameter.
						objEncoderParameters.Param(0) = New EncoderParameter(Encoder.Quality, CLng(Me._ImageQuality))
						Dim objImageCodeInfo As ImageCodecInfo = GetImageCodecInfo(System.Drawing.Imaging.ImageFormat.Jpeg)

						objImage.Save(stream, objImageCodeInfo, objEncoderParameters)

					Case enumImageFormat.Gif

						_FileExtention = ".gif"
						_MimeType = "image/gif"
						objImage.Save(stream, System.Drawing.Imaging.ImageFormat.Gif)

					Case enumImageFormat.Bmp

						_FileExtention = ".bmp"
						_MimeType = "image/bmp"
						objImage.Save(stream, System.Drawing.Imaging.ImageFormat.Bmp)

					Case Else

						' Throws before any bytes are set, so no object is created for an unknown
						' format.
						Throw New InvalidValueException(Me._ImageFormat)

				End Select

				' ToArray copies the written bytes out before the Using block disposes the stream.
				_ImageBytes = stream.ToArray
				stream.Close()

			End Using

		End Sub


		''' <summary>
		''' Looks up the installed encoder whose FormatID equals the format's Guid and returns
		''' Nothing when none matches.
		''' </summary>
		Private Function GetImageCodecInfo(ByVal objFormat As System.Drawing.Imaging.ImageFormat) As ImageCodecInfo

			Dim objImageCodecInfo As ImageCodecInfo

			For Each objImageCodecInfo In ImageCodecInfo.GetImageEncoders
				If objImageCodecInfo.FormatID = objFormat.Guid Then
					Return objImageCodecInfo
				End If
			Next

			Return Nothing

		End Function

	End Class

End Namespace
