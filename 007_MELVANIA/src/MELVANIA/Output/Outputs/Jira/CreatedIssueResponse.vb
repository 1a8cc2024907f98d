' Maps the JSON reply for a newly created Jira issue onto one string, the issue key.
Namespace MELVANIA.Output.Outputs.Jira
    <System.Runtime.Serialization.DataContract()> _
    Friend Class CreatedIssueResponse
        <System.Runtime.Serialization.DataMember(Name:="key")> _
        Public Property Key() As String
    End Class
End Namespace
