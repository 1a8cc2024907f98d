Imports MELVANIA.Core

Namespace MELVANIA.Output.Outputs.DoneDone
    ''' <summary>
    ''' What the send dialog chose. CreateNewIssue opens a new issue in ProjectID with the priority, resolver, tester,
    ''' title and description; otherwise Comment goes to issue IssueID of ProjectID. The image goes with either.
    ''' </summary>
    Public Class clsSendOptions
        Implements IOutputSendOptions

        Public ReadOnly Property CreateNewIssue As Boolean
        Public ReadOnly Property OpenIssueInBrowser As Boolean
        Public ReadOnly Property ProjectID As Integer
        Public ReadOnly Property PriorityID As Integer
        Public ReadOnly Property ResolverID As Integer
        Public ReadOnly Property TesterID As Integer
        Public ReadOnly Property Title As String
        Public ReadOnly Property Description As String
        Public ReadOnly Property IssueID As Integer
        Public ReadOnly Property Comment As String
        ''' <summary>
        ''' The file name of the image, without extension.
        ''' </summary>
        Public ReadOnly Property FileName As String
        Public ReadOnly Property ImageFormat As enumImageFormat
        Public ReadOnly Property ImageQuality As Integer
        Public ReadOnly Property OpenItemInBrowser As Boolean

        Public Sub New(ByVal blnCreateNewIssue As Boolean, ByVal blnOpenIssueInBrowser As Boolean, ByVal intProjectID As Integer, ByVal intPriorityID As Integer,
                       ByVal intResolverID As Integer, ByVal intTesterID As Integer, ByVal strTitle As String, ByVal strDescription As String,
                       ByVal intIssueID As Integer, ByVal strComment As String, ByVal strFileName As String, ByVal intImageFormat As enumImageFormat,
                       ByVal intImageQuality As Integer, ByVal blnOpenItemInBrowser As Boolean)
            CreateNewIssue = blnCreateNewIssue
            OpenIssueInBrowser = blnOpenIssueInBrowser
            ProjectID = intProjectID
            PriorityID = intPriorityID
            ResolverID = intResolverID
            TesterID = intTesterID
            Title = strTitle
            Description = strDescription
            IssueID = intIssueID
            Comment = strComment
            FileName = strFileName
            ImageFormat = intImageFormat
            ImageQuality = intImageQuality
            OpenItemInBrowser = blnOpenItemInBrowser
        End Sub
    End Class
End Namespace
