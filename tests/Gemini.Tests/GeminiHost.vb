Imports System.ComponentModel

''' <summary>
''' Stands where the program stands for the Gemini add-in: behind the licence check (a design-time licence context,
''' as in the forms designer), the add-in loaded by OutputLoader from AppDataPath\Plugins\Gemini, a main form on a UI
''' thread of its own for the dialogs, and the stand-in server on a free port of 127.0.0.1.
''' </summary>
Public Class GeminiHost
    Implements IDisposable

    Public Const USER As String = "tester"
    Public Const PASSWORD As String = "secret"

    Public ReadOnly Property AddIn As MELVANIA.Output.V2.IOutputAddIn
    Public ReadOnly Property URL As String
    Public ReadOnly Property DataFolder As String
    Private ReadOnly m_objServer As StandInServer.StandInServer
    Private m_objMainForm As Form

    Public Sub New()
        LicenseManager.CurrentContext = New Design.DesigntimeLicenseContext()
        Dim strAppData As String = Path.Combine(Path.GetTempPath, "gemini-tests-" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar
        Dim strPlugin As String = Path.Combine(strAppData, "Plugins", "Gemini")
        Directory.CreateDirectory(strPlugin)
        For Each strFile As String In {"MELVANIA.Output.Gemini.dll", "CounterSoft.Gemini.WebServices.dll"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strFile), Path.Combine(strPlugin, strFile))
        Next
        ApplicationHelper.InitApplication(Nothing, New Version(1, 0), strAppData, String.Empty)
        If Reflection.Assembly.GetEntryAssembly Is Nothing Then
            ' OutputLoader looks beside the entry assembly first, which the test runner lacks: the list is filled
            ' here as the loader fills it from the plug-in folder.
            Dim objList As New MELVANIA.Core.Output.OutputAddInList
            Dim objAssembly As Reflection.Assembly = Reflection.Assembly.LoadFile(Path.Combine(strPlugin, "MELVANIA.Output.Gemini.dll"))
            objList.Add(CType(objAssembly.CreateInstance("MELVANIA.Output.Gemini.OutputAddInGemini"), MELVANIA.Output.V2.IOutputAddIn))
            GetType(MELVANIA.Core.Output.OutputLoader).GetField("_AddInList", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, objList)
        End If
        For Each objAddIn As MELVANIA.Output.V2.IOutputAddIn In MELVANIA.Core.Output.OutputLoader.GetAddInList()
            If objAddIn.Name = "Gemini" Then Me.AddIn = objAddIn
        Next

        Dim objProbe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        objProbe.Start()
        Dim intPort As Integer = CType(objProbe.LocalEndpoint, Net.IPEndPoint).Port
        objProbe.Stop()
        DataFolder = Path.Combine(strAppData, "server")
        m_objServer = New StandInServer.StandInServer(New StandInServer.ServerSettings({"--port", CStr(intPort), "--data", DataFolder, "--user", USER, "--password", PASSWORD}))
        m_objServer.Start()
        URL = "http://127.0.0.1:" & intPort & "/gemini"

        Dim objReady As New Threading.ManualResetEvent(False)
        Dim objUIThread As New Threading.Thread(Sub()
                                                    m_objMainForm = New Form With {.ShowInTaskbar = False}
                                                    AddHandler m_objMainForm.Load, Sub()
                                                                                       MainThreadHelper.SetUISyncronisationContext(m_objMainForm, Threading.SynchronizationContext.Current)
                                                                                       objReady.Set()
                                                                                   End Sub
                                                    Application.Run(m_objMainForm)
                                                End Sub)
        objUIThread.SetApartmentState(Threading.ApartmentState.STA)
        objUIThread.IsBackground = True
        objUIThread.Start()
        objReady.WaitOne()
    End Sub

    ''' <summary>
    ''' A saved output of this add-in pointing at the stand-in server.
    ''' </summary>
    Public Function NewOutput(ByVal strPassword As String) As IOutput
        Dim colValues As New OutputValueCollection
        colValues.Add(New OutputValue("OutputName", "Gemini test"))
        colValues.Add(New OutputValue("URL", URL))
        colValues.Add(New OutputValue("LoginType", CStr(CInt(enumLoginType.FixedCredentials))))
        colValues.Add(New OutputValue("UserName", USER))
        colValues.Add(New OutputValue("Password", CryptHelper.Encrypt(strPassword)))
        colValues.Add(New OutputValue("FileNameValue", "shot"))
        colValues.Add(New OutputValue("OpenIssueInBrowser", "False"))
        colValues.Add(New OutputValue("LastProjectID", "2"))
        colValues.Add(New OutputValue("LastItemTypeID", "3"))
        Return Me.AddIn.DeserializeOutput(colValues)
    End Function

    ''' <summary>
    ''' Sends an image with the output as the program does (SendAsync on a worker thread) while objAnswer answers the
    ''' first dialog named strFormName that opens on the UI thread.
    ''' </summary>
    Public Function Send(ByVal objOutput As IOutput, ByVal strFormName As String, ByVal objAnswer As Action(Of Form)) As SendResult
        Dim objResult As New SendResult
        Dim objImageData As New ImageData(New Bitmap(40, 30), "Shot", String.Empty, Date.Now, Date.Now)
        Dim objSend As Task = Task.Run(Sub() Me.AddIn.SendAsync(objOutput, objImageData, Nothing, objResult))
        Dim objAnswered As Boolean = False
        While Not objSend.Wait(100)
            If Not objAnswered Then
                Dim objForm As Form = CType(m_objMainForm.Invoke(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = strFormName)), Form)
                If objForm IsNot Nothing Then
                    m_objMainForm.Invoke(Sub() objAnswer(objForm))
                    objAnswered = True
                End If
            End If
        End While
        Assert.True(objAnswered, strFormName & " did not open.")
        Return objResult
    End Function

    Public Shared Sub SetText(ByVal objForm As Form, ByVal strControl As String, ByVal strText As String)
        objForm.Controls.Find(strControl, True)(0).Text = strText
    End Sub

    Public Shared Sub Check(ByVal objForm As Form, ByVal strControl As String)
        CType(objForm.Controls.Find(strControl, True)(0), RadioButton).Checked = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_objServer.Stop()
        m_objMainForm.Invoke(Sub() m_objMainForm.Close())
    End Sub

End Class
