Imports MELVANIA.Core

Namespace MELVANIA.Output.Outputs.BugTrackerNet
    ''' <summary>
    ''' What the send dialog chose. UseEnvisionAIProjectDescription sends without a bug id, so the server opens a new
    ''' bug with the comment as its description; otherwise the image is attached to bug BugID.
    ''' </summary>
    Public Class clsBugTrackerNETSendOptions
        Implements IOutputSendOptions

        Public ReadOnly Property BugID As Integer
        ''' <summary>
        ''' The file name of the image, without extension.
        ''' </summary>
        Public ReadOnly Property FileName As String
        Public ReadOnly Property ImageFormat As enumImageFormat
        Public ReadOnly Property ImageQuality As Integer
        Public ReadOnly Property UseEnvisionAIProjectDescription As Boolean
        Public ReadOnly Property Comment As String
        Public ReadOnly Property OpenBugInBrowser As Boolean

        Public Sub New(ByVal intBugID As Integer, ByVal strFileName As String, ByVal intImageFormat As enumImageFormat, ByVal intImageQuality As Integer,
                       ByVal blnNewBug As Boolean, ByVal strComment As String, ByVal blnOpenBugInBrowser As Boolean)
            BugID = intBugID
            FileName = strFileName
            ImageFormat = intImageFormat
            ImageQuality = intImageQuality
            UseEnvisionAIProjectDescription = blnNewBug
            Comment = strComment
            OpenBugInBrowser = blnOpenBugInBrowser
        End Sub
    End Class
End Namespace
