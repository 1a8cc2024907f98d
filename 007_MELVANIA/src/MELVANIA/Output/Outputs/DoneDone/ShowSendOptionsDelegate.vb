Imports MELVANIA.Output

Namespace MELVANIA.Output.Outputs.DoneDone
Partial Public Class OutputAddInDoneDone

    ''' <summary>
    ''' The shape of GetSendOptionsOnMainThread, which SendAsync hands to MainThreadHelper.InvokeOnMainThread.
    ''' </summary>
    Private Delegate Function ShowSendOptionsDelegate(ByVal objOutput As clsOutputDoneDone, ByVal objImageData As ImageData, ByVal objProxy As Net.WebProxy, ByVal strUserName As String, ByVal strPassword As String, ByVal objProjects As List(Of ProjectInfo), ByVal objPriorities As List(Of PriorityInfo), ByRef objSendOptions As clsSendOptions) As Boolean

End Class
End Namespace
