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

    Public Sub New()
        LicenseManager.CurrentContext = New Design.DesigntimeLicenseContext()
        Dim strAppData As String = Path.Combine(Path.GetDirectoryName(GetType(GeminiHost).Assembly.Location), "AppData") & Path.DirectorySeparatorChar
        ApplicationHelper.InitApplication(Nothing, New Version(1, 0), strAppData, String.Empty)
        For Each objAddIn As MELVANIA.Output.V2.IOutputAddIn In MELVANIA.Core.Output.OutputLoader.GetAddInList()
            If objAddIn.Name = "Gemini" Then Me.AddIn = objAddIn
        Next

        DataFolder = Path.Combine(Path.GetTempPath, "gemini-server-" & Guid.NewGuid.ToString("N"))
        URL = StandIn.StartServer(DataFolder, USER, PASSWORD, m_objServer) & "/gemini"

        Dim objReady As New Threading.ManualResetEvent(False)
        Dim objUIThread As New Threading.Thread(Sub()
                                                    Dim objMainForm As New Form With {.ShowInTaskbar = False}
                                                    AddHandler objMainForm.Load, Sub()
                                                                                     MainThreadHelper.SetUISyncronisationContext(objMainForm, Threading.SynchronizationContext.Current)
                                                                                     objReady.Set()
                                                                                 End Sub
                                                    Application.Run(objMainForm)
                                                End Sub)
        objUIThread.SetApartmentState(Threading.ApartmentState.STA)
        objUIThread.IsBackground = True
        objUIThread.Start()
        If Not objReady.WaitOne(30000) Then Throw New TimeoutException("The main form did not start.")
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
    ''' Sends an image with the output on this thread, the host's worker, while the main thread serves the add-in's
    ''' dialog and a watcher answers the first dialog named strFormName, on the dialog's own thread, once it shows.
    ''' </summary>
    Public Function Send(ByVal objOutput As IOutput, ByVal strFormName As String, ByVal objAnswer As Action(Of Form)) As SendResult
        Dim objResult As New SendResult
        Dim blnDone As Boolean = False
        Dim blnAnswered As Boolean = False
        Dim objWatcher As New Threading.Thread(
            Sub()
                Do Until blnDone OrElse blnAnswered
                    Threading.Thread.Sleep(100)
                    Dim arrForms As Form() = {}
                    Try
                        arrForms = Application.OpenForms.Cast(Of Form).ToArray
                    Catch ex As InvalidOperationException
                    End Try
                    For Each objForm As Form In arrForms
                        If objForm.Name = strFormName AndAlso objForm.Visible Then
                            objForm.Invoke(objAnswer, objForm)
                            blnAnswered = True
                        End If
                    Next
                Loop
            End Sub)
        objWatcher.IsBackground = True
        objWatcher.Start()
        Me.AddIn.SendAsync(objOutput, New ImageData(New Bitmap(40, 30), "Shot", String.Empty, Date.Now, Date.Now), Nothing, objResult)
        blnDone = True
        objWatcher.Join()
        Assert.True(blnAnswered, strFormName & " did not open.")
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
        Directory.Delete(DataFolder, True)
    End Sub

End Class
