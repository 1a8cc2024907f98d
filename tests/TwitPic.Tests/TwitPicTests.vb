Imports System.ComponentModel
Imports MELVANIA.Core.Output

''' <summary>
''' The TwitPic add-in as the host runs it: found by OutputLoader among the deployed add-ins, saved and restored,
''' sending to the stand-in server. The tests begin behind the licence check (a design-time licence context).
''' </summary>
Public Class TwitPicTests
    Implements IDisposable

    Private Const USER As String = "tester"
    Private Const PASSWORD As String = "secret"

    ''' <summary>
    ''' These are shared by all instances. xunit creates a new instance per test, so the lock and
    ''' the null check of s_objAddIn make the licence context, application setup and add-in lookup
    ''' run once.
    ''' </summary>
    Private Shared ReadOnly s_objLock As New Object
    Private Shared s_objAddIn As V2.IOutputAddIn

    ''' <summary>
    ''' Each test gets its own server data folder, made unique by a new Guid and deleted in Dispose.
    ''' </summary>
    Private ReadOnly m_strDataFolder As String = Path.Combine(Path.GetTempPath, "twitpic-server-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly m_strBaseUrl As String
    Private ReadOnly m_objServer As StandInServer.StandInServer

    Public Sub New()
        SyncLock s_objLock
            If s_objAddIn Is Nothing Then
                LicenseManager.CurrentContext = New Design.DesigntimeLicenseContext()
                ' The AppData folder beside the test assembly is passed with a closing separator,
                ' as a folder path.
                ApplicationHelper.InitApplication(Nothing, New Version(1, 0), Path.Combine(Path.GetDirectoryName(GetType(TwitPicTests).Assembly.Location), "AppData") & Path.DirectorySeparatorChar, String.Empty)
                ' The clipboard is written on the calling thread, as a host's UI context would do it.
                MainThreadHelper.SetUISyncronisationContext(Nothing, New Threading.SynchronizationContext)
                ' The add-in is taken from the loader's list by its ID, so it must be among the
                ' add-ins deployed with the tests.
                s_objAddIn = OutputLoader.GetAddInList()(New Guid("F2FA576B-48FE-4D91-A61D-F8BDEBE735FF"))
            End If
        End SyncLock

        ' The closing slash lets "twitpic/api/" and "twitpic/" be appended directly. Each test
        ' starts a server on a new port, so the shared API_URL field is set again here through
        ' reflection, with Nothing as the target because the field is static.
        m_strBaseUrl = StandIn.StartServer(m_strDataFolder, USER, PASSWORD, m_objServer) & "/"
        ' The service address is a setting: here it points at the stand-in server on this machine.
        s_objAddIn.OutputType.Assembly.GetType("MELVANIA.Output.TwitPic.TwitPicApi.TwitPicClient").GetField("API_URL").SetValue(Nothing, m_strBaseUrl & "twitpic/api/")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_objServer.Stop()
        Directory.Delete(m_strDataFolder, True)
    End Sub

    ''' <summary>
    ''' This builds the values a host would have saved. Passwords go through CryptHelper.Encrypt,
    ''' and the login type is stored as the integer of the enum. Only the proxy switch, the password
    ''' and URL copying vary between tests.
    ''' </summary>
    Private Shared Function GetOutput(blnUseProxy As Boolean, strPassword As String, blnCopyItemUrl As Boolean) As IOutput
        Dim objValues As New OutputValueCollection
        objValues.Add(New OutputValue("OutputName", "My TwitPic"))
        objValues.Add(New OutputValue("UseProxy", CStr(blnUseProxy)))
        objValues.Add(New OutputValue("ProxyAddress", "proxy.local"))
        objValues.Add(New OutputValue("ProxyPort", "3128"))
        objValues.Add(New OutputValue("ProxyUseAuthentication", "True"))
        objValues.Add(New OutputValue("ProxyUserName", "proxyuser"))
        objValues.Add(New OutputValue("ProxyPassword", CryptHelper.Encrypt("proxypw")))
        objValues.Add(New OutputValue("LoginType", CStr(CInt(enumLoginType.FixedCredentials))))
        objValues.Add(New OutputValue("UserName", USER))
        objValues.Add(New OutputValue("Password", CryptHelper.Encrypt(strPassword)))
        objValues.Add(New OutputValue("OpenItemInBrowser", "False"))
        objValues.Add(New OutputValue("CopyItemUrl", CStr(blnCopyItemUrl)))
        Return s_objAddIn.DeserializeOutput(objValues)
    End Function

    <Fact>
    Public Sub SaveAndRestore_KeepsEverySetting_PasswordsStoredEncrypted()
        ' This is a full round trip, serialised and then restored, starting from a deserialised
        ' output.
        Dim colValues As OutputValueCollection = s_objAddIn.SerializeOutput(GetOutput(True, PASSWORD, True))
        Dim objRestored As IOutput = s_objAddIn.DeserializeOutput(colValues)

        Assert.NotEqual(PASSWORD, colValues("Password", String.Empty).Value)
        Assert.NotEqual("proxypw", colValues("ProxyPassword", String.Empty).Value)
        ' Describe joins the restored settings in the order they were saved. Both passwords come
        ' back decrypted, and the login type prints as its enum name through ToString.
        Assert.Equal("My TwitPic|True|proxy.local|3128|True|proxyuser|proxypw|FixedCredentials|tester|secret|False|True", Describe(objRestored))
    End Sub

    <Fact>
    Public Sub Send_WithMessage_ImageReachesServer_AndItsUrlIsCopied()
        Dim objOutput As IOutput = GetOutput(False, PASSWORD, True)
        Dim objImageData As New ImageData(New Bitmap(40, 30), "shot", String.Empty, Date.Now, Date.Now)
        ' The send dialog: a message is typed and Send pressed.
        Answer("TwitPicSendOptionsForm", Sub(objForm)
                                             objForm.Controls.Find("txtMessage", True)(0).Text = "Hello from the tests"
                                             CType(objForm.Controls.Find("cmdSend", True)(0), Button).PerformClick()
                                         End Sub)
        Dim blnCancel As Boolean = False
        ' GetSendOptions returns only after its dialog closes. The timer that Answer armed above
        ' fills in the message and clicks Send while the dialog is open on this thread.
        Dim objSendOptions As IOutputSendOptions = s_objAddIn.GetSendOptions(Nothing, objOutput, objImageData, blnCancel)
        Dim objSendResult As New SendResult
        ' The result is checked as soon as SendAsync returns, so the test relies on the send being
        ' finished by then.
        s_objAddIn.SendAsync(objOutput, objImageData, objSendOptions, objSendResult)

        Assert.Equal(enumSendResult.Success, objSendResult.Result)
        ' The URL is on the clipboard because CopyItemUrl was saved as True. The synchronisation
        ' context set up in the constructor writes it on this thread.
        Dim strUrl As String = Clipboard.GetText()
        Assert.StartsWith(m_strBaseUrl & "twitpic/", strUrl)
        ' The server stores the message in a file named after the last segment of the returned
        ' URL, holding the user name and the message separated by a line feed. For example, a URL
        ' ending in /twitpic/abc maps to TwitPic/abc.txt.
        Assert.Equal(USER & vbLf & "Hello from the tests", File.ReadAllText(Path.Combine(m_strDataFolder, "TwitPic", strUrl.Split("/"c).Last & ".txt")))
        ' The URL shows the image that was sent.
        Using objClient As New Net.WebClient, objShown As Image = Image.FromStream(New MemoryStream(objClient.DownloadData(strUrl)))
            Assert.Equal(New Size(40, 30), objShown.Size)
        End Using
    End Sub

    <Fact>
    Public Sub Send_WrongPassword_AsksForTheLoginAgain()
        ' The saved password does not match the server's, and URL copying is off, so no clipboard
        ' text is involved.
        Dim objOutput As IOutput = GetOutput(False, "wrong", False)
        Dim objImageData As New ImageData(New Bitmap(40, 30), "shot", String.Empty, Date.Now, Date.Now)
        Answer("TwitPicSendOptionsForm", Sub(objForm) CType(objForm.Controls.Find("cmdSend", True)(0), Button).PerformClick())
        ' The literal False is passed where a ByRef Cancel is expected, so VB passes a temporary
        ' and the cancel flag is ignored here.
        Dim objSendOptions As IOutputSendOptions = s_objAddIn.GetSendOptions(Nothing, objOutput, objImageData, False)

        ' The watcher for the login dialog must be armed before SendAsync, because that dialog
        ' opens during the send and blocks it. Clicking Cancel there should end the send.
        Dim objLoginShown As Func(Of Boolean) = Answer("frmOutputLogin", Sub(objForm) CType(objForm.Controls.Find("cmdCancel", True)(0), Button).PerformClick())
        Dim objSendResult As New SendResult
        s_objAddIn.SendAsync(objOutput, objImageData, objSendOptions, objSendResult)

        Assert.True(objLoginShown())
        ' Cancelling the repeated login makes the whole send end as Canceled rather than failed.
        Assert.Equal(enumSendResult.Canceled, objSendResult.Result)
    End Sub

    Private Shared Function Describe(objOutput As IOutput) As String
        ' Each cast requires the output to implement that settings interface; one that does not
        ' makes Describe throw InvalidCastException.
        Dim objProxy As IOutputProxyWithAuthentication = CType(objOutput, IOutputProxyWithAuthentication)
        Dim objCredentials As IOutputCredentials = CType(objOutput, IOutputCredentials)
        Return String.Join("|", objOutput.Name, objProxy.UseProxy, objProxy.ProxyAddress, objProxy.ProxyPort, objProxy.ProxyUseAuthentication, objProxy.ProxyUserName, objProxy.ProxyPassword,
                           objCredentials.LoginType, objCredentials.UserName, objCredentials.Password, CType(objOutput, IOutputOpenItemInBrowser).OpenItemInBrowser, CType(objOutput, IOutputCopyItemUrl).CopyItemUrl)
    End Function

    ''' <summary>
    ''' Answers the first dialog named strFormName that opens on this thread, as a user would; the result tells
    ''' whether it was seen.
    ''' </summary>
    Private Shared Function Answer(strFormName As String, objAnswer As Action(Of Form)) As Func(Of Boolean)
        Dim blnSeen As Boolean = False
        ' A Windows Forms timer ticks through this thread's message loop. Its checks therefore run
        ' while a dialog shown on this thread is pumping messages.
        Dim objTimer As New Timer With {.Interval = 100}
        AddHandler objTimer.Tick, Sub()
                                      ' Only a visible form whose Name matches is taken. If
                                      ' several are open, the first one in OpenForms wins.
                                      Dim objForm As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = strFormName AndAlso f.Visible)
                                      If objForm Is Nothing Then Return
                                      ' The timer is stopped before answering, so each call
                                      ' answers one dialog, once.
                                      objTimer.Stop()
                                      blnSeen = True
                                      objAnswer(objForm)
                                  End Sub
        objTimer.Start()
        ' The function reads blnSeen when it is called, so it reports whether the dialog had
        ' appeared by then.
        Return Function() blnSeen
    End Function

End Class
