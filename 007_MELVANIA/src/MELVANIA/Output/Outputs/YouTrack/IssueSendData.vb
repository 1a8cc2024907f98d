Imports MELVANIA.Core

Namespace MELVANIA.Output.Outputs.YouTrack
  ''' <summary>
  ''' What the send dialog chose. With a project the screenshot goes to a new issue in that project
  ''' (summary and description); without one it is attached to the existing issue IssueID.
  ''' </summary>
  Public Class IssueSendData

    Private mvarUseGUIValues As Boolean
    Private mvarProject As YouTrackProject
    Private mvarSummary As String
    Private mvarDescription As String
    Private mvarIssueID As String
    Private mvarFileName As String
    Private mvarImageFormat As enumImageFormat
    Private mvarImageQuality As Integer
    Private mvarOpenItemInBrowser As Boolean

    Public Sub New(ByVal blnUseGUIValues As Boolean, ByVal objProject As YouTrackProject, ByVal strSummary As String, ByVal strDescription As String, ByVal strIssueID As String, ByVal strFileName As String, ByVal intImageFormat As enumImageFormat, ByVal intImageQuality As Integer, ByVal blnOpenItemInBrowser As Boolean)
      mvarUseGUIValues = blnUseGUIValues
      mvarProject = objProject
      mvarSummary = strSummary
      mvarDescription = strDescription
      mvarIssueID = strIssueID
      mvarFileName = strFileName
      mvarImageFormat = intImageFormat
      mvarImageQuality = intImageQuality
      mvarOpenItemInBrowser = blnOpenItemInBrowser
    End Sub

    ''' <summary>
    ''' True when the new-issue values of the dialog (project, summary, description) were chosen.
    ''' </summary>
    Public ReadOnly Property UseGUIValues As Boolean
      Get
        Return mvarUseGUIValues
      End Get
    End Property
    Public ReadOnly Property HasProject As Boolean
      Get
        Return mvarProject IsNot Nothing
      End Get
    End Property
    Public ReadOnly Property ProjectID As String
      Get
        Return mvarProject.ID
      End Get
    End Property
    Public ReadOnly Property Summary As String
      Get
        Return mvarSummary
      End Get
    End Property
    Public ReadOnly Property Description As String
      Get
        Return mvarDescription
      End Get
    End Property
    Public ReadOnly Property IssueID As String
      Get
        Return mvarIssueID
      End Get
    End Property
    ''' <summary>
    ''' The file name of the image, without extension.
    ''' </summary>
    Public ReadOnly Property FileName As String
      Get
        Return mvarFileName
      End Get
    End Property
    Public ReadOnly Property ImageFormat As enumImageFormat
      Get
        Return mvarImageFormat
      End Get
    End Property
    Public ReadOnly Property ImageQuality As Integer
      Get
        Return mvarImageQuality
      End Get
    End Property
    Public ReadOnly Property OpenItemInBrowser As Boolean
      Get
        Return mvarOpenItemInBrowser
      End Get
    End Property

  End Class
End Namespace
