' Lets the user choose an output file name, image format and quality for one image, and exposes
' these as properties over a text box and two combo boxes. Init must run first. It fills the
' format list from what the given output target supports, builds the quality list, and then loads
' the stored name, format and quality into the controls. A format change enables the quality list
' only for JPEG and holds quality at 100 for the other formats.
Imports MELVANIA.Output

Namespace MELVANIA.Core.Output
Public Class uctlFileSettings

    Public Property FileName() As String
        Get
            Return txtFileName.Text
        End Get
        Set(ByVal value As String)
            txtFileName.Text = value
        End Set
    End Property

    Public Property Format() As enumImageFormat
        Get
            ' With no selection, for example before Init or when the stored format was not
            ' offered, the getter falls back to PNG.
            If IsNothing(cmbFormat.SelectedItem) = False Then
                Return CType(cmbFormat.SelectedItem, ImageFormatLabel).GetFormat()
            Else
                Return enumImageFormat.Png
            End If
        End Get
        Set(ByVal value As enumImageFormat)
            ' Only formats that Init added can be selected, so a value with no matching item
            ' leaves the current selection unchanged.
            For Each objFormat As ImageFormatLabel In cmbFormat.Items
                If objFormat.GetFormat() = value Then
                    cmbFormat.SelectedItem = objFormat
                    Return
                End If
            Next
        End Set
    End Property

    Public Property Quality() As Integer

        Get
            If IsNothing(cmbQuality.SelectedItem) = False Then
                Return CType(cmbQuality.SelectedItem, QualityItem).Quality
            Else
                Return 100
            End If
        End Get
        Set(ByVal value As Integer)
            ' Items run from 100 down to 0 in steps of 5, so only multiples of 5 match. Setting 87
            ' changes nothing, and with no earlier selection the getter still returns 100.
            For Each objQuality As QualityItem In cmbQuality.Items
                If objQuality.Quality = value Then
                    cmbQuality.SelectedItem = objQuality
                    Return
                End If
            Next
        End Set
    End Property

    Public Sub Init(ByVal objImageFormat As IOutputImageFormat, ByVal strImageTitle As String)

        'Fill formats comboBox
        cmbFormat.Items.Clear()
        ' The lists must be filled before the Format and Quality setters run, because both setters
        ' search the existing items.
        If objImageFormat.ImageFormatSupportsPng Then cmbFormat.Items.Add(New ImageFormatLabel(enumImageFormat.Png))
        If objImageFormat.ImageFormatSupportsJpeg Then cmbFormat.Items.Add(New ImageFormatLabel(enumImageFormat.Jpeg))
        If objImageFormat.ImageFormatSupportsGif Then cmbFormat.Items.Add(New ImageFormatLabel(enumImageFormat.Gif))
        If objImageFormat.ImageFormatSupportsBmp Then cmbFormat.Items.Add(New ImageFormatLabel(enumImageFormat.Bmp))

        'Fill quality
        cmbQuality.Items.Clear()
        For i As Integer = 100 To 0 Step -5
            cmbQuality.Items.Add(New QualityItem(i))
        Next

        'Select formats
        FileName = OutputHelper.GetOutputFileName(objImageFormat.FileNameType, objImageFormat.FileNameValue, strImageTitle)
        ' Selecting a format raises cmbFormat_SelectedIndexChanged, which sets quality to 100 for
        ' non-JPEG formats before the next line assigns the stored quality.
        Format = objImageFormat.ImageFormat
        Quality = objImageFormat.ImageQuality

    End Sub

    Private Sub cmbFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat.SelectedIndexChanged
        Try
            If IsNothing(cmbFormat.SelectedItem) Then
                cmbQuality.Enabled = False
            Else
                Dim objFormat As ImageFormatLabel = DirectCast(cmbFormat.SelectedItem, ImageFormatLabel)
                Select Case objFormat.GetFormat()
                    Case enumImageFormat.Png, enumImageFormat.Gif, enumImageFormat.Bmp
                        cmbQuality.Enabled = False
                        Quality = 100

                    Case enumImageFormat.Jpeg
                        cmbQuality.Enabled = True

                    ' A format value not handled above is thrown and then logged by the Catch
                    ' below, so it never reaches the caller.
                    Case Else
                        Throw New InvalidValueException(objFormat.GetFormat())

                End Select

            End If
        Catch ex As Exception
            LogHelper.ErrorHandler(ex)
        End Try

    End Sub

    Public Sub FocusFileName()
        txtFileName.Focus()
    End Sub

End Class

Friend Class QualityItem

    Private m_intQuality As Integer

    Public Sub New(ByVal intQuality As Integer)
        m_intQuality = intQuality
    End Sub

    Public ReadOnly Property Quality() As Integer
        Get
            Return m_intQuality
        End Get
    End Property

    Public Overrides Function ToString() As String
        ' This text is shown in the combo box, so 85 appears as "85%".
        Return m_intQuality & "%"
    End Function

End Class
End Namespace
