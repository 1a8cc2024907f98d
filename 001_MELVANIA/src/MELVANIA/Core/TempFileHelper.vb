' Keeps an application folder under the system temp directory, creates it on demand and removes
' its older files.
Namespace MELVANIA.Core
 Public Class TempFileHelper

    Private Shared m_strPath As String = Localization.StringTable.GetString(3536)

    Public Shared Function GetTempPath() As String
        Dim strPath As String = IO.Path.GetTempPath
        ' The 2516 entry is appended only when the path doesn't already end with it, so it isn't
        ' doubled before the folder name.
        If strPath.EndsWith(Localization.StringTable.GetString(2516)) = False Then strPath += Localization.StringTable.GetString(2516)
        strPath = strPath & m_strPath

        If IO.Directory.Exists(strPath) = False Then
            IO.Directory.CreateDirectory(strPath)
        End If

        Return strPath
    End Function

    Public Shared Sub CleanTempPath()

        For Each strFile As String In IO.Directory.GetFiles(IO.Path.GetTempPath + Localization.StringTable.GetString(2516) + m_strPath)
            Try
                Dim objInfo As New IO.FileInfo(strFile)
                ' Files created more than an hour ago are deleted: 90 minutes gives 1.5 and is
                ' removed, while exactly 60 is not. An error on one file is swallowed so the loop
                ' goes on.
                If DateTime.UtcNow.Subtract(objInfo.CreationTimeUtc).TotalHours > 1 Then
                    IO.File.Delete(strFile)
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

End Class
End Namespace
