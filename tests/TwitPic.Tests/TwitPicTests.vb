Imports System.ComponentModel
Imports System.Threading
Imports MELVANIA.Core.Output
Imports StandInServer

''' <summary>
''' The TwitPic add-in, loaded from its plug-in DLL as the program loads it, against the stand-in server. The tests
''' begin behind the licence check (a design-time licence context, as in the forms designer).
''' </summary>
Public Class TwitPicTests
    Implements IDisposable

    Private Const USER As String = "tester"
    Private Const PASSWORD As String = "secret"

    Private Shared ReadOnly s_objLock As New Object
    Private Shared s_objAddIn As V2.IOutputAddIn

    Private ReadOnly m_strDataFolder As String = Path.Combine(Path.GetTempPath, "twitpic-server-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly m_strBaseUrl As String
    Private ReadOnly m_objServer As StandInServer.StandInServer

    Public Sub New()
        SyncLock s_objLock
            If s_objAddIn Is Nothing Then
                LicenseManager.CurrentContext = New Design.DesigntimeLicenseContext()
                Dim strAppDataPath As String = Path.Combine(Path.GetTempPath, "twitpic-tests-" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar
                Dim strPluginFolder As String = Path.Combine(strAppDataPath, "Plugins", "TwitPic")
                Directory.CreateDirectory(strPluginFolder)
                File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MELVANIA.Output.Outputs.dll"), Path.Combine(strPluginFolder, "MELVANIA.Output.Outputs.dll"))
                ApplicationHelper.InitApplication(Nothing, New Version(1, 0), strAppDataPath, String.Empty)
                ' The clipboard is written on the calling thread, as a host's UI context would do it.
                MainThreadHelper.SetUISyncronisationContext(Nothing, New SynchronizationContext)
                Try
                    OutputLoader.GetAddInList()
                Catch ex As NullReferenceException
                    ' The test host has no entry assembly, beside which the loader looks first, so it stops before
                    ' the Plugins folder. Its list, left empty, gets the plug-in here as the loader adds it.
                    ' (A workaround in the tests only.)
                    Dim objAssembly As Reflection.Assembly = Reflection.Assembly.LoadFile(Path.Combine(strPluginFolder, "MELVANIA.Output.Outputs.dll"))
                    OutputLoader.GetAddInList().Add(CType(objAssembly.CreateInstance("MELVANIA.Output.Outputs.TwitPic.OutputAddInTwitPic"), V2.IOutputAddIn))
                End Try
                s_objAddIn = OutputLoader.GetAddInList()(New Guid("F2FA576B-48FE-4D91-A61D-F8BDEBE735FF"))
            End If
        End SyncLock

        Dim objProbe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        objProbe.Start()
        Dim intPort As Integer = CType(objProbe.LocalEndpoint, Net.IPEndPoint).Port
        objProbe.Stop()
        m_objServer = New StandInServer.StandInServer(New ServerSettings({"--port", CStr(intPort), "--data", m_strDataFolder, "--user", USER, "--password", PASSWORD}))
        m_objServer.Start()
        m_strBaseUrl = "http://127.0.0.1:" & intPort & "/"
        ' The service address is a setting: here it points at the stand-in server on this machine.
        s_objAddIn.GetType.Assembly.GetType("MELVANIA.Output.TwitPic.TwitPicApi.TwitPicClient").GetField("API_URL").SetValue(Nothing, m_strBaseUrl & "twitpic/api/")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_objServer.Stop()
        Directory.Delete(m_strDataFolder, True)
    End Sub

    <Fact>
    Public Sub SaveAndRestore_KeepsEverySetting_PasswordsStoredEncrypted()
        Dim objOutput As IOutput = NewOutput("My TwitPic", True, "proxy.local", 3128, True, "proxyuser", "proxypw", enumLoginType.FixedCredentials, "anna", "pw", False, True)

        Dim colValues As OutputValueCollection = s_objAddIn.SerializeOutput(objOutput)
        Dim objRestored As IOutput = s_objAddIn.DeserializeOutput(colValues)

        Assert.NotEqual("pw", colValues("Password", String.Empty).Value)
        Assert.NotEqual("proxypw", colValues("ProxyPassword", String.Empty).Value)
        Assert.Equal("My TwitPic|True|proxy.local|3128|True|proxyuser|proxypw|FixedCredentials|anna|pw|False|True", Describe(objRestored))
    End Sub

    <Fact>
    Public Sub Send_WithMessage_ImageReachesServer_AndItsUrlIsCopied()
        Dim objOutput As IOutput = NewOutput("TwitPic", False, String.Empty, 8080, False, String.Empty, String.Empty, enumLoginType.FixedCredentials, USER, PASSWORD, False, True)
        Using objImage As New Bitmap(40, 30)
            Dim objImageData As New ImageData(objImage, "shot", String.Empty, Date.Now, Date.Now)
            ' The send dialog: a message is typed and Send pressed.
            WhenFormOpens("TwitPicSendOptionsForm", Sub(objForm)
                                                        objForm.Controls.Find("txtMessage", True)(0).Text = "Hello from the tests"
                                                        CType(objForm.Controls.Find("cmdSend", True)(0), Button).PerformClick()
                                                    End Sub)
            Dim blnCancel As Boolean
            Dim objSendOptions As IOutputSendOptions = s_objAddIn.GetSendOptions(Nothing, objOutput, objImageData, blnCancel)
            Dim objSendResult As New SendResult
            s_objAddIn.SendAsync(objOutput, objImageData, objSendOptions, objSendResult)

            Assert.Equal(enumSendResult.Success, objSendResult.Result)
            Dim strUrl As String = Clipboard.GetText()
            Assert.StartsWith(m_strBaseUrl & "twitpic/", strUrl)
            Assert.Equal(USER & vbLf & "Hello from the tests", File.ReadAllText(Path.Combine(m_strDataFolder, "TwitPic", strUrl.Split("/"c).Last & ".txt")))
            ' The URL shows the image that was sent.
            Using objClient As New Net.WebClient, objShown As Image = Image.FromStream(New MemoryStream(objClient.DownloadData(strUrl)))
                Assert.Equal(New Size(40, 30), objShown.Size)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Send_WrongPassword_AsksForTheLoginAgain()
        Dim objOutput As IOutput = NewOutput("TwitPic", False, String.Empty, 8080, False, String.Empty, String.Empty, enumLoginType.FixedCredentials, USER, "wrong", False, False)
        Dim objSendOptions As IOutputSendOptions = CType(Activator.CreateInstance(s_objAddIn.GetType.Assembly.GetType("MELVANIA.Output.Outputs.TwitPic.clsTwitPicSendOptions"), "Hello", False, False), IOutputSendOptions)
        Dim blnLoginShown As Boolean = False
        WhenFormOpens("frmOutputLogin", Sub(objForm)
                                            blnLoginShown = True
                                            objForm.DialogResult = DialogResult.Cancel
                                        End Sub)
        Using objImage As New Bitmap(40, 30)
            Dim objSendResult As New SendResult
            s_objAddIn.SendAsync(objOutput, New ImageData(objImage, "shot", String.Empty, Date.Now, Date.Now), objSendOptions, objSendResult)

            Assert.True(blnLoginShown)
            Assert.Equal(enumSendResult.Canceled, objSendResult.Result)
        End Using
    End Sub

    Private Shared Function NewOutput(ParamArray objValues As Object()) As IOutput
        Return CType(Activator.CreateInstance(s_objAddIn.OutputType, objValues), IOutput)
    End Function

    Private Shared Function Describe(objOutput As IOutput) As String
        Dim objProxy As IOutputProxyWithAuthentication = CType(objOutput, IOutputProxyWithAuthentication)
        Dim objCredentials As IOutputCredentials = CType(objOutput, IOutputCredentials)
        Return String.Join("|", objOutput.Name, objProxy.UseProxy, objProxy.ProxyAddress, objProxy.ProxyPort, objProxy.ProxyUseAuthentication, objProxy.ProxyUserName, objProxy.ProxyPassword,
                           objCredentials.LoginType, objCredentials.UserName, objCredentials.Password, CType(objOutput, IOutputOpenItemInBrowser).OpenItemInBrowser, CType(objOutput, IOutputCopyItemUrl).CopyItemUrl)
    End Function

    ''' <summary>
    ''' Acts on the modal dialog (found by its class name) once it is open, on its own thread, as a user would.
    ''' </summary>
    Private Shared Sub WhenFormOpens(strFormName As String, objAction As Action(Of Form))
        Dim objThread As New Thread(Sub()
                                        For intTry As Integer = 1 To 200
                                            Thread.Sleep(100)
                                            Try
                                                Dim objForm As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = strFormName AndAlso f.Visible)
                                                If objForm IsNot Nothing Then
                                                    objForm.Invoke(objAction, objForm)
                                                    Return
                                                End If
                                            Catch ex As InvalidOperationException
                                            End Try
                                        Next
                                    End Sub)
        objThread.IsBackground = True
        objThread.Start()
    End Sub

End Class
