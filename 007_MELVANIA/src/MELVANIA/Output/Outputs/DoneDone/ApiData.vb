Imports System.Runtime.Serialization

Namespace MELVANIA.Output.Outputs.DoneDone
    ''' <summary>
    ''' One project, from the JSON fields "ID" and "Name". The send dialog lists it under its name.
    ''' </summary>
    <DataContract>
    Public Class ProjectInfo
        <DataMember(Name:="ID")>
        Public Property ID As Integer
        <DataMember(Name:="Name")>
        Public Property Name As String

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>
    ''' One priority level, from the JSON fields "ID" and "Value".
    ''' </summary>
    <DataContract>
    Public Class PriorityInfo
        <DataMember(Name:="ID")>
        Public Property ID As Integer
        <DataMember(Name:="Value")>
        Public Property Value As String

        Public Overrides Function ToString() As String
            Return Value
        End Function
    End Class

    ''' <summary>
    ''' One person of a project, who can be the resolver or the tester of an issue: the JSON fields "ID" and "Value".
    ''' </summary>
    <DataContract>
    Public Class PersonInfo
        <DataMember(Name:="ID")>
        Public Property ID As Integer
        <DataMember(Name:="Value")>
        Public Property Value As String

        Public Overrides Function ToString() As String
            Return Value
        End Function
    End Class

    ''' <summary>
    ''' The answer to a new issue: its number in the project and its address.
    ''' </summary>
    <DataContract>
    Friend Class IssueCreatedInfo
        <DataMember(Name:="IssueID")>
        Public Property IssueID As Integer
        <DataMember(Name:="IssueURL")>
        Public Property IssueURL As String
    End Class

    ''' <summary>
    ''' The answer to a new comment: the address of the issue at that comment.
    ''' </summary>
    <DataContract>
    Friend Class CommentCreatedInfo
        <DataMember(Name:="CommentURL")>
        Public Property CommentURL As String
    End Class
End Namespace
