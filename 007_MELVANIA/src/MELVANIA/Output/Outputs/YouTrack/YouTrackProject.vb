Imports System.Runtime.Serialization

Namespace MELVANIA.Output.Outputs.YouTrack
  ''' <summary>
  ''' One entry of YouTrack's project list, mapped from the JSON fields "shortName" (the id that new
  ''' issues are reported to and that prefixes their ids) and "name".
  ''' </summary>
  <DataContract>
  Public Class YouTrackProject

    Private mstrID As String
    Private mstrName As String

    <DataMember(Name:="shortName")>
    Public Property ID As String
      Get
        Return mstrID
      End Get
      Set(ByVal value As String)
        mstrID = value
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

    ''' <summary>
    ''' The send dialog lists the projects as "Name (ID)".
    ''' </summary>
    Public Overrides Function ToString() As String
      Return mstrName & " (" & mstrID & ")"
    End Function

  End Class
End Namespace
