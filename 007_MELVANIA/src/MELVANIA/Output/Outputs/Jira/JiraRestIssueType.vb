' Describes a single Jira issue type as read from JSON: its numeric id, its display name, and
' whether it is a sub-task type.
Imports System.Runtime.Serialization


Namespace MELVANIA.Output.Outputs.Jira
    <DataContract()> _
    Friend Class JiraRestIssueType


        ''' <summary>
        ''' Backing fields hold the deserialized values, and the properties pass them through
        ''' unchanged.
        ''' </summary>
        Private mintID As Integer
        Private mstrName As String
        Private mblnSubTask As Boolean

        <DataMember(Name:="id")> _
        Public Property ID() As Integer
            Get
                Return mintID
            End Get
            Set(value As Integer)
                mintID = value
            End Set
        End Property


        <DataMember(Name:="name")> _
        Public Property Name() As String
            Get
                Return mstrName
            End Get
            Set(value As String)
                mstrName = value
            End Set
        End Property

        ''' <summary>
        ''' Maps the JSON field "subtask"; a false value marks a standard issue type.
        ''' </summary>
        <DataMember(Name:="subtask")> _
        Public Property SubTask() As Boolean
            Get
                Return mblnSubTask
            End Get
            Set(value As Boolean)
                mblnSubTask = value
            End Set
        End Property

    End Class
End Namespace
