Imports System.Runtime.Serialization

Namespace Dialogs
''' <summary>
''' Root of the create-metadata response. Only the "projects" array is mapped.
''' </summary>
<DataContract>
Friend Class JiraProjectsResponse

    Private mlstProjects As List(Of JiraProjectMetadata.JiraProjectIssueTypes)

    <DataMember(Name:="projects")>
    Public Property Projects As List(Of JiraProjectMetadata.JiraProjectIssueTypes)
        Get
            Return mlstProjects
        End Get
        Set(ByVal value As List(Of JiraProjectMetadata.JiraProjectIssueTypes))
            mlstProjects = value
        End Set
    End Property

End Class
End Namespace
