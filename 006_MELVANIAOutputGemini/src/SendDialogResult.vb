''' <summary>
''' Runs ShowIssueDialog on the main thread (MainThreadHelper.InvokeOnMainThread); objFormResults comes back in the
''' arguments array.
''' </summary>
Friend Delegate Function MainThreadCallback(objOutputSend As clsOutputGemini, objImageDataSend As ImageData, objGeminiServicesSend As CounterSoft.Gemini.WebServices.ServiceManager, ByRef objFormResults As SendDialogResult) As Boolean

''' <summary>
''' What the send dialog chose: a new issue (project, item type, title, description) or a comment on the existing
''' issue IssueID, the image file, and whether the issue opens in the browser.
''' </summary>
Friend Class SendDialogResult

    Public ReadOnly Property NewIssue As Boolean
    Public ReadOnly Property ProjectID As Integer
    Public ReadOnly Property ItemTypeID As Integer
    Public ReadOnly Property Title As String
    Public ReadOnly Property Description As String
    Public ReadOnly Property IssueID As Integer
    Public ReadOnly Property Comment As String
    ''' <summary>
    ''' The file name of the image, without extension.
    ''' </summary>
    Public ReadOnly Property FileName As String
    Public ReadOnly Property ImageFormat As MELVANIA.Core.enumImageFormat
    Public ReadOnly Property ImageQuality As Integer
    Public ReadOnly Property OpenInBrowser As Boolean

    Public Sub New(ByVal blnNewIssue As Boolean, ByVal intProjectID As Integer, ByVal intItemTypeID As Integer, ByVal strTitle As String, ByVal strDescription As String,
                   ByVal intIssueID As Integer, ByVal strComment As String,
                   ByVal strFileName As String, ByVal intImageFormat As MELVANIA.Core.enumImageFormat, ByVal intImageQuality As Integer, ByVal blnOpenInBrowser As Boolean)
        NewIssue = blnNewIssue
        ProjectID = intProjectID
        ItemTypeID = intItemTypeID
        Title = strTitle
        Description = strDescription
        IssueID = intIssueID
        Comment = strComment
        FileName = strFileName
        ImageFormat = intImageFormat
        ImageQuality = intImageQuality
        OpenInBrowser = blnOpenInBrowser
    End Sub

End Class
