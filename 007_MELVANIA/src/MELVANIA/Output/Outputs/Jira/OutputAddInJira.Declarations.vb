
Namespace MELVANIA.Output.Outputs.Jira

    ''' <summary>
    ''' The names and keys of the Jira add-in; its members are in OutputAddInJira.vb.
    ''' </summary>
    Partial Public Class OutputAddInJira

        Private Const Jira_BugTracker_Name As String = "Jira"

        ''' <summary>
        ''' Stands between the project key and the issue number in an issue key, e.g. "ABC-42".
        ''' </summary>
        Private Const JiraSeparator As String = "-"

        ''' <summary>
        ''' The path between the output's URL and the issue key of the page that shows the issue.
        ''' </summary>
        Private Const JiraUrlIssuePart As String = "/browse/"

        Private Const OUTPUT_OPTION_NAME As String = "Name"
        Private Const OUTPUT_OPTION_URL As String = "URL"
        Private Const OUTPUT_OPTION_USE_PROXY As String = "UseProxy"
        Private Const OUTPUT_OPTION_PROXY_ADDRESS As String = "ProxyAddress"
        Private Const OUTPUT_OPTION_PROXY_PORT As String = "ProxyPort"
        Private Const OUTPUT_OPTION_PROXY_USE_AUTHENTICATION As String = "ProxyUseAuthentication"
        Private Const OUTPUT_OPTION_PROXY_USER_NAME As String = "ProxyUserName"
        Private Const OUTPUT_OPTION_PROXY_PASSWORD As String = "ProxyPassword"
        Private Const OUTPUT_OPTION_LOGIN_TYPE As String = "LoginType"
        Private Const OUTPUT_OPTION_USERNAME As String = "UserName"
        Private Const OUTPUT_OPTION_PASSWORD As String = "Password"
        Private Const OUTPUT_OPTION_FILE_NAME_TYPE As String = "FileNameType"
        Private Const OUTPUT_OPTION_FILE_NAME_VALUE As String = "FileNameValue"
        Private Const OUTPUT_OPTION_IMAGE_FORMAT As String = "ImageFormat"
        Private Const OUTPUT_OPTION_IMAGE_QUALITY As String = "ImageQuality"
        Private Const OUTPUT_OPTION_OPEN_ITEM_IN_BROWSER As String = "OpenItemInBrowser"
        Private Const OUTPUT_OPTION_LAST_POROJECT_KEY As String = "LastProjectKey"
        Private Const OUTPUT_OPTION_LAST_ISSUE_TYPE_ID As String = "LastIssueTypeID"
        Private Const OUTPUT_OPTION_LAST_ISSUE_ID As String = "LastIssueID"

        Private Delegate Function SendAsync_EditOptionsDelegate(ByVal objOutput As OutputJira, ByVal objImageData As ImageData, ByVal objProjects As List(Of JiraRestProject), ByVal objProjectsResponse As JiraProjectsResponse, ByRef objOptions As IssueSendOptions) As Boolean

    End Class

End Namespace
