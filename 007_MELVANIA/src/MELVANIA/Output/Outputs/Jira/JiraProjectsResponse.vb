' Data contract for the creation-metadata reply: its JSON projects array is deserialized by
' GetProjectIssueTypes into a list of JiraProjectIssueTypes.
Imports System.Runtime.Serialization

Namespace MELVANIA.Output.Outputs.Jira
<DataContract>
Friend Class JiraProjectsResponse

    Private mlstProjects As List(Of JiraProjectIssueTypes)

    <DataMember(Name:="projects")>
    Public Property Projects As List(Of JiraProjectIssueTypes)
        Get
            Return mlstProjects
        End Get
        Set(ByVal value As List(Of JiraProjectIssueTypes))
            mlstProjects = value
        End Set
    End Property

End Class
End Namespace
