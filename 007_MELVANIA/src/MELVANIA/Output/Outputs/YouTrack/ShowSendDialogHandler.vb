Imports MELVANIA.Output.V2

Namespace MELVANIA.Output.Outputs.YouTrack
  Partial Public Class OutputAddInYouTrack

    ''' <summary>
    ''' Matches ShowSendDialog, so SendAsync can run it on the main thread. The upload options come
    ''' back through the ByRef slot of the argument array.
    ''' </summary>
    Private Delegate Function ShowSendDialogHandler(ByVal objOutput As clsOutputYouTrack, ByVal objImageData As ImageData, ByVal objProjects As List(Of YouTrackProject), ByRef objUploadOptions As IssueSendData) As Boolean

  End Class
End Namespace
