''' <summary>
''' The uninstaller (008) as a user starts it: the exe under Mono, with the all-users menu folder of the shfolder
''' stand-in (XDG_DATA_DIRS) and the temp folder (TMPDIR) in a folder of the test. Needs root, Mono's
''' administrator on Linux.
''' </summary>
Public Class UninstallerTests

    ''' <summary>
    ''' Each test instance works in its own folder under the temp path. Each test deletes that
    ''' folder itself, as its last step.
    ''' </summary>
    Private ReadOnly m_strBaseDir As String = Path.Combine(Path.GetTempPath, "UninstallerTests" & Guid.NewGuid.ToString("N"))

    ''' <summary>
    ''' The folder is given a file so it is never empty. Removing it then needs its contents deleted
    ''' too.
    ''' </summary>
    Private Function MakeDir(ByVal strDir As String) As String
        Directory.CreateDirectory(strDir)
        File.WriteAllText(Path.Combine(strDir, "file.txt"), "x")
        Return strDir
    End Function

    Private Sub RunUninstaller(ByVal strArguments As String)
        ' The exe beside the tests, not its Location: xunit shadow-copies it away from its config and libshfolder.so.
        Dim objStartInfo As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MELVANIA.Setup.Uninstaller.exe") & """ " & strArguments)
        objStartInfo.UseShellExecute = False
        ' With XDG_DATA_DIRS set, the all-users menu folder resolves under share/applications in
        ' the test folder, and TMPDIR moves the setup temp folder under tmp.
        objStartInfo.EnvironmentVariables("XDG_DATA_DIRS") = Path.Combine(m_strBaseDir, "share")
        objStartInfo.EnvironmentVariables("TMPDIR") = Path.Combine(m_strBaseDir, "tmp")
        objStartInfo.EnvironmentVariables("MONO_IOMAP") = "all"
        Using objProcess As Process = Process.Start(objStartInfo)
            ' The wait is capped at 60000 ms, one minute. A hung uninstaller is killed before the
            ' assertion fails, so no process outlives the test.
            Dim blnExited As Boolean = objProcess.WaitForExit(60000)
            If Not blnExited Then objProcess.Kill()
            Assert.True(blnExited, "the uninstaller did not end")
        End Using
    End Sub

    <Fact>
    Public Sub Uninstall_EndsTheProgram_RemovesInstallStartMenuAndSetupTempFolders()
        Dim strInstallDir As String = MakeDir(Path.Combine(m_strBaseDir, "Program Files", "RallaLin"))
        MakeDir(Path.Combine(strInstallDir, "Plugins"))
        ' The read-only file checks that removing the install folder copes with the read-only
        ' attribute.
        File.SetAttributes(Path.Combine(strInstallDir, "file.txt"), FileAttributes.ReadOnly)
        Dim strMenuDir As String = MakeDir(Path.Combine(m_strBaseDir, "share", "applications", "RallaLin"))
        Dim strSetupTempDir As String = MakeDir(Path.Combine(m_strBaseDir, "tmp", "RallaLinSetup", "Extract"))
        ' The sleep process plays the running program. Its ID goes to /PID, and the uninstaller
        ' must end it, which the test checks within 5 seconds.
        Using objProgram As Process = Process.Start("sleep", "60")
            ' The whole /PATH switch is quoted because the install path contains "Program Files".
            RunUninstaller("""/PATH=" & strInstallDir & """ /PID=" & objProgram.Id & " /SILENT")

            Assert.True(objProgram.WaitForExit(5000))
        End Using
        Assert.False(Directory.Exists(strInstallDir))
        Assert.False(Directory.Exists(strMenuDir))
        ' The RallaLinSetup folder itself, the parent of Extract, must go, not just its subfolder.
        Assert.False(Directory.Exists(Path.GetDirectoryName(strSetupTempDir)))
        ' Only the program's own menu folder is removed; the shared applications folder above it
        ' stays.
        Assert.True(Directory.Exists(Path.Combine(m_strBaseDir, "share", "applications")))
        Directory.Delete(m_strBaseDir, True)
    End Sub

    <Fact>
    Public Sub CommandLine_SwitchesIgnoreCase_RelativePathIsRefusedAndNothingRemoved()
        Dim strMenuDir As String = MakeDir(Path.Combine(m_strBaseDir, "share", "applications", "RallaLin"))

        ' The switches are in lower case, and the path is relative. The menu folder must survive,
        ' showing that nothing was removed.
        RunUninstaller("/path=RallaLin /silent")

        Assert.True(Directory.Exists(strMenuDir))
        Directory.Delete(m_strBaseDir, True)
    End Sub

    <Fact>
    Public Sub GetText_EveryLanguageFallsBackToEnglish_MissingKeyShowsMarker()
        ' The language object is a shared instance. The loop leaves a different language set, so
        ' English is restored at the end to keep other tests unaffected.
        Dim objLanguage As LanguageRecources = LanguageRecources.Instance
        For Each objItem As Language In objLanguage.Languages
            objLanguage.SetLanguage(objItem.ID)
            Assert.Equal("Uninstall", objLanguage.GetText("Uninstall_Title"))
            ' An unknown key comes back as the key between question marks rather than as an empty
            ' string or an exception.
            Assert.Equal("? NoSuchKey ?", objLanguage.GetText("NoSuchKey"))
        Next
        objLanguage.SetLanguage("en")
    End Sub

End Class
