Imports System.Windows.Forms

''' <summary>
''' The uninstaller's start. Command line: /PATH=installation folder, /PID=id of the running program
''' (without it every RallaLin2 process is ended), /SILENT (no messages).
''' </summary>
Friend Module Program

    ''' <summary>
    ''' The folder of that name under the all-users Start menu programs folder is deleted along with
    ''' the installation.
    ''' </summary>
    Private Const MENU_FOLDER As String = "RallaLin"

    Friend Sub Main()
        Dim objLanguage As LanguageRecources = LanguageRecources.Instance
        ' The language is set first so that every message below is translated.
        objLanguage.SetLanguage(objLanguage.GetUILanguageID)
        Dim strInstallDir As String = InstallHelper.GetCommandLineValue(Of String)("PATH", String.Empty)
        ' 0 means /PID was not given, which selects ending every RallaLin2 process.
        Dim intProcessID As Integer = InstallHelper.GetCommandLineValue(Of Integer)("PID", 0)
        Dim blnSilent As Boolean = InstallHelper.CommandLineArgumentExists("SILENT")

        ' The admin check runs before the path check; if either fails, nothing is ended or
        ' deleted.
        If Not InstallHelper.IsAdmin Then
            ShowMessage(blnSilent, objLanguage.GetText("Uninstall_NoAdmin"), MessageBoxIcon.Error)
        ElseIf Not InstallHelper.IsValidInstallationPath(strInstallDir) Then
            ShowMessage(blnSilent, objLanguage.GetText("Uninstall_InvalidPath"), MessageBoxIcon.Error)
        Else
            Try
                ' The running program is ended before its folder is deleted.
                If intProcessID = 0 Then
                    InstallHelper.KillRallaLin()
                Else
                    InstallHelper.KillProcess(intProcessID)
                End If
                ' The first exception from ending a process or deleting a folder skips the
                ' remaining steps, and the exception's message is reported; folders already
                ' deleted stay deleted.
                InstallHelper.DeleteDir(strInstallDir)
                InstallHelper.DeleteDir(InstallHelper.GetAllUsersMenuProgramsFolder & "\" & MENU_FOLDER)
                InstallHelper.DeleteDir(InstallHelper.GetSetupTempDir)
                ShowMessage(blnSilent, String.Format(objLanguage.GetText("Uninstall_Done"), strInstallDir), MessageBoxIcon.Information)
            Catch ex As Exception
                ShowMessage(blnSilent, String.Format(objLanguage.GetText("Uninstall_Failed"), ex.Message), MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub ShowMessage(ByVal blnSilent As Boolean, ByVal strText As String, ByVal enuIcon As MessageBoxIcon)
        If Not blnSilent Then
            MessageBox.Show(strText, LanguageRecources.Instance.GetText("Uninstall_Title"), MessageBoxButtons.OK, enuIcon)
        End If
    End Sub

End Module
