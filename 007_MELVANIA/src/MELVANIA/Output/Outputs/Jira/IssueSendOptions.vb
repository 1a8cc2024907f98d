' Holds everything one send to an issue needs, supplied in a single constructor call: whether a
' new issue is created, its project key, issue type, summary and description, an existing issue's
' ID and a comment, and the image's file name, format, quality and browser flag.
Namespace MELVANIA.Output.Outputs.Jira
    ''' <summary>
    ''' Immutable settings for sending a screenshot as an issue. The new-issue flag, project key, issue type
    ''' and file name are private and can be read only through the Get methods.
    ''' </summary>
    Friend Class IssueSendOptions

        Private mblnNewIssue As Boolean
        Private mstrProjectKey As String
        Private mintIssueTypeID As Integer
        Public ReadOnly Property Summary As String
        Public ReadOnly Property Description As String
        ''' <summary>
        ''' IssueID is an Integer, whereas JiraRestClient addresses existing issues by a string key
        ''' in its URLs.
        ''' </summary>
        Public ReadOnly Property IssueID As Integer
        Public ReadOnly Property Comment As String
        Private mstrFileName As String
        Public ReadOnly Property ImageFormat As MELVANIA.Core.enumImageFormat
        ''' <summary>
        ''' ImageQuality is stored as given; no range is checked here.
        ''' </summary>
        Public ReadOnly Property ImageQuality As Integer
        Public ReadOnly Property OpenItemInBrowser As Boolean

        ''' <summary>
        ''' Values are stored exactly as passed, without checks, so Nothing strings and zero IDs
        ''' reach the readers unchanged.
        ''' </summary>
        Public Sub New(ByVal blnNewIssue As Boolean, ByVal strProjectKey As String, ByVal intIssueTypeID As Integer, ByVal strSummary As String, _
                       ByVal strDescription As String, ByVal intIssueID As Integer, ByVal strComment As String, ByVal strFileName As String, _
                       ByVal intImageFormat As MELVANIA.Core.enumImageFormat, ByVal intImageQuality As Integer, ByVal blnOpenItemInBrowser As Boolean)
            mblnNewIssue = blnNewIssue
            mstrProjectKey = strProjectKey
            mintIssueTypeID = intIssueTypeID
            Summary = strSummary
            Description = strDescription
            IssueID = intIssueID
            Comment = strComment
            mstrFileName = strFileName
            ImageFormat = intImageFormat
            ImageQuality = intImageQuality
            OpenItemInBrowser = blnOpenItemInBrowser
        End Sub

        Public Function IsNewIssue() As Boolean
            Return mblnNewIssue
        End Function

        Public Function GetProjectKey() As String
            Return mstrProjectKey
        End Function

        Public Function GetIssueTypeID() As Integer
            Return mintIssueTypeID
        End Function

        Public Function GetFileName() As String
            Return mstrFileName
        End Function

    End Class
End Namespace
