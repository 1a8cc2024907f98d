Imports System.ComponentModel

''' <summary>
''' Tests begin behind the licence check: the guarded classes are reached in a design-time licence context, as in
''' the forms designer. The product itself never sets one.
''' </summary>
Public Module BehindLicense

    Private ReadOnly s_objLock As New Object
    Private s_strAppDataPath As String

    Public Function Enter() As String
        SyncLock s_objLock
            If s_strAppDataPath Is Nothing Then
                LicenseManager.CurrentContext = New Design.DesigntimeLicenseContext()
                s_strAppDataPath = IO.Path.Combine(IO.Path.GetTempPath, "melvania-tests-" & Guid.NewGuid.ToString("N")) & IO.Path.DirectorySeparatorChar
                IO.Directory.CreateDirectory(s_strAppDataPath)
                ApplicationHelper.InitApplication(Nothing, New Version(1, 0), s_strAppDataPath, String.Empty)
            End If
            Return s_strAppDataPath
        End SyncLock
    End Function

End Module
