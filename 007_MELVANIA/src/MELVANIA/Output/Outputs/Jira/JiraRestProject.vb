' Data contract for one element of the project-list reply that GetProjects deserializes: the JSON
' fields id, key and name map onto ID, Key and Name, each stored in its own private field. Members
' absent from the JSON keep their default, 0 or Nothing.
Imports System.Runtime.Serialization

Namespace MELVANIA.Output.Outputs.Jira
<DataContract>
Friend Class JiraRestProject

    Private mintID As Integer
    Private mstrKey As String
    Private mstrName As String

    <DataMember(Name:="id")>
    Public Property ID As Integer
        Get
            Return mintID
        End Get
        Set(ByVal value As Integer)
            mintID = value
        End Set
    End Property

    <DataMember(Name:="key")>
    Public Property Key As String
        Get
            Return mstrKey
        End Get
        Set(ByVal value As String)
            mstrKey = value
        End Set
    End Property

    <DataMember(Name:="name")>
    Public Property Name As String
        Get
            Return mstrName
        End Get
        Set(ByVal value As String)
            mstrName = value
        End Set
    End Property

End Class
End Namespace
