Imports MELVANIA.Core

Namespace MELVANIA.Output.Outputs.TwitPic
    ''' <summary>
    ''' What the send dialog chose: the message that goes with the image, and whether its link opens in the
    ''' browser and is copied to the clipboard.
    ''' </summary>
    Public Class clsTwitPicSendOptions
        Implements IOutputSendOptions

        Public ReadOnly Property Message As String
        Public ReadOnly Property OpenItemInBrowser As Boolean
        Public ReadOnly Property CopyItemUrl As Boolean

        Public Sub New(ByVal strMessage As String, ByVal blnOpenItemInBrowser As Boolean, ByVal blnCopyItemUrl As Boolean)
            Message = strMessage
            OpenItemInBrowser = blnOpenItemInBrowser
            CopyItemUrl = blnCopyItemUrl
        End Sub
    End Class
End Namespace
