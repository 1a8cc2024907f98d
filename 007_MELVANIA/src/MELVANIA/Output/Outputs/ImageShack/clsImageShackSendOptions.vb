' Holds the settings for one image send, all fixed at construction: tags, file name, image format
' and quality, and whether to open the sent item in a browser or copy its URL.
Namespace MELVANIA.Output.Outputs.ImageShack
Public Class clsImageShackSendOptions
    Implements IOutputSendOptions

    Friend ReadOnly Property Tags As String
    Public ReadOnly Property FileName As String
    Public ReadOnly Property ImageFormat As MELVANIA.Core.enumImageFormat
    Public ReadOnly Property ImageQuality As Integer
    Friend ReadOnly Property OpenItemInBrowser As Boolean
    Friend ReadOnly Property CopyItemUrl As Boolean

    ''' <summary>
    ''' Being Friend, only code in the same assembly can build these options, and the ReadOnly
    ''' properties can be assigned only here.
    ''' </summary>
    Friend Sub New(ByVal strTags As String, ByVal strFilename As String, ByVal intImageFormat As MELVANIA.Core.enumImageFormat, ByVal intImageQuality As Integer, _
                   ByVal blnOpenItemInBrowser As Boolean, ByVal blnCopyItemUrl As Boolean)
        Tags = strTags
        FileName = strFilename
        ImageFormat = intImageFormat
        ImageQuality = intImageQuality
        OpenItemInBrowser = blnOpenItemInBrowser
        CopyItemUrl = blnCopyItemUrl
    End Sub
End Class
End Namespace
