' Maps a Jira project entry, with its key and the list of issue types that project offers.
Namespace MELVANIA.Output.Outputs.Jira
    <System.Runtime.Serialization.DataContract()> _
    Friend Class JiraProjectIssueTypes
        <System.Runtime.Serialization.DataMember(Name:="key")> _
        Public Property Key() As String
        <System.Runtime.Serialization.DataMember(Name:="issuetypes")> _
        Public Property IssueTypes() As List(Of MELVANIA.Output.Outputs.Jira.JiraRestIssueType)
    End Class
End Namespace
