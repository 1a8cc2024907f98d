Imports System.ComponentModel
Imports MELVANIA.Core.Output
Imports StandInServer

''' <summary>
''' The YouTrack add-in as the program joins it: loaded by OutputLoader from AppData\Plugins\, its outputs restored from
''' saved values, sent on a worker thread while a main thread serves its dialogs, against the stand-in server.
''' </summary>
Public Class YouTrackTests
    Implements IDisposable

    Private Const USER As String = "tester"
    Private Const PASSWORD As String = "secret"
    ''' <summary>
    ''' Static state is set up once per test run, under the lock, and shared by all instances.
    ''' s_strAppDataPath doubles as the flag that the setup has been done.
    ''' </summary>
    Private Shared ReadOnly s_objLock As New Object
    Private Shared s_strAppDataPath As String
    Private Shared s_frmMain As Form

    Private ReadOnly m_objServer As StandInServer.StandInServer
    Private ReadOnly m_strDataFolder As String
    Private ReadOnly m_strURL As String
    Private ReadOnly m_objAddIn As V2.IOutputAddIn

    Public Sub New()
        SyncLock s_objLock
            If s_strAppDataPath Is Nothing Then
                ' Behind the licence check, as in the forms designer; the product never sets this context.
                LicenseManager.CurrentContext = New Design.DesigntimeLicenseContext()
                ' The AppData path sits beside the test assembly and ends with a separator. The
                ' loader looks for the add-in's Plugins folder under it.
                s_strAppDataPath = Path.Combine(Path.GetDirectoryName(GetType(YouTrackTests).Assembly.Location), "AppData") & Path.DirectorySeparatorChar
                ApplicationHelper.InitApplication(Nothing, New Version(1, 0), s_strAppDataPath, String.Empty)
                ' One main thread for the whole run, as in the program (Mono's WinForms serves one UI thread).
                Dim objStarted As New ManualResetEvent(False)
                ' The main form's Load handler runs inside the message loop that Application.Run
                ' starts. SynchronizationContext.Current is then the Windows Forms context of this
                ' thread, which MainThreadHelper uses to reach the main thread.
                Dim objUiThread As New Thread(
                    Sub()
                        s_frmMain = New Form With {.ShowInTaskbar = False}
                        AddHandler s_frmMain.Load,
                            Sub()
                                MainThreadHelper.SetUISyncronisationContext(s_frmMain, SynchronizationContext.Current)
                                objStarted.Set()
                            End Sub
                        Application.Run(s_frmMain)
                    End Sub)
                ' Background, so the endless message loop does not keep the test process alive.
                ' STA is the apartment that Windows Forms dialogs need.
                objUiThread.IsBackground = True
                objUiThread.SetApartmentState(ApartmentState.STA)
                objUiThread.Start()
                ' The constructor blocks until the main thread has registered its context, so no
                ' test can send before MainThreadHelper has a main thread.
                objStarted.WaitOne()
            End If
        End SyncLock
        m_objAddIn = OutputLoader.GetAddInList()(New Guid("DC221EC5-04F5-483E-AFA3-5855A501CE8F"))

        m_strDataFolder = Path.Combine(Path.GetTempPath, "youtrack-server-" & Guid.NewGuid.ToString("N"))
        ' This URL has no closing slash and ends in /youtrack. It is saved into each output as its
        ' URL setting.
        m_strURL = StandIn.StartServer(m_strDataFolder, USER, PASSWORD, m_objServer) & "/youtrack"
    End Sub

    ''' <summary>
    ''' The server is stopped before its data folder is deleted.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        m_objServer.Stop()
        Directory.Delete(m_strDataFolder, True)
    End Sub

    ''' <summary>
    ''' The values an output is saved with: fixed credentials, a fixed file name, no browser.
    ''' </summary>
    Private Function SavedValues(strPassword As String) As OutputValueCollection
        ' Enum settings are stored as their integer values and the password is stored encrypted,
        ' as a saved output holds them. LastProjectID DEMO is the project the send dialog starts
        ' in.
        Dim colValues As New OutputValueCollection
        colValues.Add(New OutputValue("Name", "Team tracker"))
        colValues.Add(New OutputValue("URL", m_strURL))
        colValues.Add(New OutputValue("LoginType", CStr(CInt(enumLoginType.FixedCredentials))))
        colValues.Add(New OutputValue("UserName", USER))
        colValues.Add(New OutputValue("Password", CryptHelper.Encrypt(strPassword)))
        colValues.Add(New OutputValue("FileNameType", CStr(CInt(enumFileNameType.FixedText))))
        colValues.Add(New OutputValue("FileNameValue", "shot"))
        colValues.Add(New OutputValue("ImageFormat", CStr(CInt(enumImageFormat.Png))))
        colValues.Add(New OutputValue("OpenItemInBrowser", CStr(False)))
        colValues.Add(New OutputValue("LastProjectID", "DEMO"))
        Return colValues
    End Function

    ''' <summary>
    ''' Sends on this thread, the host's worker, while the main thread serves MainThreadHelper and a watcher hands
    ''' each dialog that opens to objOnDialog.
    ''' </summary>
    Private Function Send(objOutput As IOutput, objOnDialog As Action(Of Form)) As SendResult
        Dim objResult As New SendResult
        Dim blnDone As Boolean = False
        ' The watcher thread polls every 100 ms for forms other than the main one. It hands each
        ' one to objOnDialog exactly once, tracked in lstSeen, while the send blocks this thread.
        Dim objWatcher As New Thread(
            Sub()
                Dim lstSeen As New List(Of Form)
                Do Until blnDone
                    Thread.Sleep(100)
                    Dim arrForms As Form() = {}
                    ' OpenForms can change while it is read from this thread. An
                    ' InvalidOperationException leaves the list empty for this round, and the next
                    ' round tries again.
                    Try
                        arrForms = Application.OpenForms.Cast(Of Form).ToArray
                    Catch ex As InvalidOperationException
                    End Try
                    For Each frmOpen As Form In arrForms
                        If frmOpen IsNot s_frmMain AndAlso Not lstSeen.Contains(frmOpen) Then
                            lstSeen.Add(frmOpen)
                            objOnDialog(frmOpen)
                        End If
                    Next
                Loop
            End Sub)
        objWatcher.IsBackground = True
        objWatcher.Start()
        Using objImage As New Bitmap(40, 30)
            ' Send options are Nothing, so the add-in shows its own dialogs during the send. The
            ' image is disposed right after SendAsync returns, so the send must be finished by
            ' then.
            m_objAddIn.SendAsync(objOutput, New ImageData(objImage, "Crash on save", "Seen after saving twice.", Date.Now, Date.Now), Nothing, objResult)
        End Using
        ' Setting the flag stops the polling, and Join waits for the watcher. No dialog callback
        ' can then run after Send has returned its result.
        blnDone = True
        objWatcher.Join()
        Return objResult
    End Function

    Private Shared Sub Close(frmDialog As Form, intResult As DialogResult)
        ' The watcher thread does not own the dialog, so setting DialogResult is queued onto the
        ' form's own thread with BeginInvoke. Setting it there closes the modal dialog.
        frmDialog.BeginInvoke(New MethodInvoker(Sub() frmDialog.DialogResult = intResult))
    End Sub

    <Fact>
    Public Sub SavedOutput_RestoresAndSavesTheSameValues_PasswordEncrypted()
        Dim colSaved As OutputValueCollection = SavedValues(PASSWORD)
        Dim objOutput As IOutput = m_objAddIn.DeserializeOutput(colSaved)
        Dim colAgain As OutputValueCollection = m_objAddIn.SerializeOutput(objOutput)

        Assert.Equal("Team tracker", objOutput.Name)
        ' The restored output holds the password decrypted, while the saved value below stays
        ' encrypted.
        Assert.Equal(PASSWORD, CType(objOutput, IOutputCredentials).Password)
        Assert.Equal(enumLoginType.FixedCredentials, CType(objOutput, IOutputCredentials).LoginType)
        Assert.NotEqual(PASSWORD, colAgain("Password", "").Value)
        ' Every other key must round-trip unchanged, compared as the stored strings.
        For Each strKey As String In {"Name", "URL", "LoginType", "UserName", "FileNameType", "FileNameValue", "ImageFormat", "OpenItemInBrowser", "LastProjectID"}
            Assert.Equal(colSaved(strKey, "").Value, colAgain(strKey, "").Value)
        Next
        Assert.Equal(PASSWORD, CryptHelper.Decrypt(colAgain("Password", "").Value))
    End Sub

    <Fact>
    Public Sub Send_ToNewIssue_CreatesTheIssueWithTheImageAttached_AndRemembersIt()
        Dim blnDialog As Boolean = False
        Dim objResult As SendResult = Send(m_objAddIn.DeserializeOutput(SavedValues(PASSWORD)),
            Sub(frmDialog)
                ' The send dialog offers a new issue in the last project, titled after the image: send it as it is.
                blnDialog = frmDialog.GetType.Name = "IssueSendForm"
                Close(frmDialog, DialogResult.OK)
            End Sub)

        Assert.True(blnDialog)
        Assert.Equal(enumSendResult.Success, objResult.Result)
        ' Each test starts with an empty server data folder, so the first issue created in project
        ' DEMO is DEMO-1.
        Dim strIssue As String = Path.Combine(m_strDataFolder, "youtrack", "DEMO-1")
        Assert.Contains("Summary: Crash on save", File.ReadAllText(Path.Combine(strIssue, "issue.txt")))
        Dim bytImage As Byte() = File.ReadAllBytes(Path.Combine(strIssue, "shot.png"))
        ' 0x89 is the first byte of the PNG signature, matching the PNG image format that was
        ' saved.
        Assert.Equal(&H89, CInt(bytImage(0)))
        ' UpdateOutput carries the output's values after the send. They keep the last project and
        ' now also record the new issue, so the next send can offer it.
        Dim colUpdated As OutputValueCollection = m_objAddIn.SerializeOutput(objResult.UpdateOutput)
        Assert.Equal("DEMO", colUpdated("LastProjectID", "").Value)
        Assert.Equal("DEMO-1", colUpdated("LastIssueID", "").Value)
    End Sub

    <Fact>
    Public Sub Send_WithWrongPassword_AsksForTheLoginAgain_CancelEndsCanceled()
        Dim lstDialogs As New List(Of String)
        Dim objResult As SendResult = Send(m_objAddIn.DeserializeOutput(SavedValues("wrong")),
            Sub(frmDialog)
                lstDialogs.Add(frmDialog.GetType.Name)
                Close(frmDialog, DialogResult.Cancel)
            End Sub)

        ' With a rejected password, the only dialog shown is the repeated login, and no send
        ' dialog follows it.
        Assert.Equal({"frmOutputLogin"}, lstDialogs)
        Assert.Equal(enumSendResult.Canceled, objResult.Result)
        ' Cancelling the login leaves the server without an issue.
        Assert.False(Directory.Exists(Path.Combine(m_strDataFolder, "youtrack", "DEMO-1")))
    End Sub

End Class
