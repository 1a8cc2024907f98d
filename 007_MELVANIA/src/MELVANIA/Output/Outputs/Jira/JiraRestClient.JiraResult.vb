Namespace MELVANIA.Output.Outputs.Jira
Partial Friend Class JiraRestClient

    ''' <summary>
    ''' Outcome of a REST call. A 401 is reported as InvalidUsernameOrPassword, which is the same value as
    ''' LoginFailed, so the caller asks for the login again.
    ''' </summary>
    Friend Enum JiraResult
        Success
        Failed
        LoginFailed
        InvalidUsernameOrPassword = LoginFailed
    End Enum

End Class
End Namespace
