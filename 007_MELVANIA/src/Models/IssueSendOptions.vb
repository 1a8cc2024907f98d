Namespace Models
    ''' <summary>
    ''' Immutable settings for sending a screenshot as an issue. The enabled flag, name, priority
    ''' and URL are private and can be read only through the Get methods.
    ''' </summary>
    Friend Class IssueSendOptions

        Private mblnEnabled As Boolean
        Private mstrName As String
        Private mintPriority As Integer
        Public ReadOnly Property Summary As String
        Public ReadOnly Property Description As String
        Public ReadOnly Property IssueID As Integer
        Public ReadOnly Property Comment As String
        Private mstrUrl As String
        Public ReadOnly Property ImageFormat As MELVANIA.Core.enumImageFormat
        Public ReadOnly Property ImageQuality As Integer
        Public ReadOnly Property OpenItemInBrowser As Boolean

        ''' <summary>
        ''' Every argument is stored as given and none is checked, so a Nothing string or a zero
        ''' IssueID reaches the caller unchanged.
        ''' </summary>
        Public Sub New(ByVal blnEnabled As Boolean, ByVal strName As String, ByVal intPriority As Integer, ByVal strSummary As String, _
                       ByVal strDescription As String, ByVal intIssueID As Integer, ByVal strComment As String, ByVal strUrl As String, _
                       ByVal intImageFormat As MELVANIA.Core.enumImageFormat, ByVal intImageQuality As Integer, ByVal blnOpenItemInBrowser As Boolean)
            mblnEnabled = blnEnabled
            mstrName = strName
            mintPriority = intPriority
            Summary = strSummary
            Description = strDescription
            IssueID = intIssueID
            Comment = strComment
            mstrUrl = strUrl
            ImageFormat = intImageFormat
            ImageQuality = intImageQuality
            OpenItemInBrowser = blnOpenItemInBrowser
        End Sub

        Public Function IsEnabled() As Boolean
            Return mblnEnabled
        End Function

        Public Function GetName() As String
            Return mstrName
        End Function

        Public Function GetPriority() As Integer
            Return mintPriority
        End Function

        Public Function GetUrl() As String
            Return mstrUrl
        End Function

    End Class
End Namespace
