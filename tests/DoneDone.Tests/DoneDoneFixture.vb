Imports System.ComponentModel
Imports System.Threading
Imports MELVANIA.Core.Output

''' <summary>
''' Behind the licence check (a design-time licence context, as in the forms designer): the add-in DLL deployed into
''' the plug-in folder and loaded as the program loads it, the stand-in server on a free port of 127.0.0.1, and a UI
''' thread whose context MainThreadHelper shows the send dialog on.
''' </summary>
Public Class DoneDoneFixture
    Implements IDisposable

    ''' <summary>
    ''' The server is started with this user and token, and NewOutput logs in with the same user
    ''' name.
    ''' </summary>
    Public Const USER As String = "dana"
    Public Const TOKEN As String = "5F4CAC0C16977B21"

    Public ReadOnly Property AddIn As MELVANIA.Output.V2.IOutputAddIn
    Public ReadOnly Property BaseUrl As String
    Public ReadOnly Property DataFolder As String

    Private ReadOnly m_objServer As StandInServer.StandInServer
    ''' <summary>
    ''' Holds the UI thread's context, captured once that thread owns a window. Send and Dispose
    ''' marshal their work to it.
    ''' </summary>
    Private m_objUiContext As SynchronizationContext

    Public Sub New()
        LicenseManager.CurrentContext = New Design.DesigntimeLicenseContext()
        ' Each fixture gets its own temporary folder. It ends in a separator because the paths
        ' below are built by concatenation.
        Dim strAppDataPath As String = Path.Combine(Path.GetTempPath, "donedone-tests-" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(strAppDataPath & "Plugins\DoneDone")
        ' The add-in DLL is copied from beside the test assembly into Plugins\DoneDone under the
        ' data path.
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(DoneDoneFixture).Assembly.Location), "MELVANIA.Output.Outputs.dll"), strAppDataPath & "Plugins\DoneDone\MELVANIA.Output.Outputs.dll")
        ' Initialises the application with the temporary folder as its data path, under which the
        ' add-in was just placed.
        ApplicationHelper.InitApplication(Nothing, New Version(1, 0), strAppDataPath, String.Empty)
        AddIn = OutputLoader.GetAddInList()(New Guid("848FE6E4-906B-4DA6-8B8B-3060B0EF7DD7"))

        DataFolder = Path.Combine(strAppDataPath, "server")
        ' The ReadOnly field m_objServer is assigned through the ByRef argument, which is allowed
        ' inside the constructor.
        BaseUrl = StandIn.StartServer(DataFolder, USER, TOKEN, m_objServer)

        Dim objReady As New ManualResetEvent(False)
        Dim objThread As New Thread(Sub()
                                        Dim frmMain As New Form
                                        ' Reading Handle creates the window on this thread, so
                                        ' SynchronizationContext.Current is the Windows Forms
                                        ' context by the next line.
                                        Dim objHandle As IntPtr = frmMain.Handle
                                        m_objUiContext = SynchronizationContext.Current
                                        MainThreadHelper.SetUISyncronisationContext(frmMain, m_objUiContext)
                                        ' The constructor waits for this signal, so the context is
                                        ' stored before any test uses the fixture.
                                        objReady.Set()
                                        ' Runs a message loop with no main form until Dispose
                                        ' posts ExitThread.
                                        Application.Run()
                                    End Sub)
        objThread.SetApartmentState(ApartmentState.STA)
        ' Windows Forms needs an STA thread. Making it a background thread means it cannot keep
        ' the test process alive.
        objThread.IsBackground = True
        objThread.Start()
        objReady.WaitOne()
    End Sub

    ''' <summary>
    ''' Sends the image as the program does (GetSendOptions, then SendAsync off the UI thread) while a timer on the UI
    ''' thread hands each dialog that opens to objAnswer, which fills it in and closes it.
    ''' </summary>
    Public Function Send(ByVal objOutput As IOutput, ByVal objAnswer As Action(Of Form)) As SendResult
        Dim objImageData As New ImageData(New Bitmap(40, 30), "Screenshot", String.Empty, Date.Now, Date.Now)
        Dim objTimer As Windows.Forms.Timer = Nothing
        ' Send waits until the timer exists. Creating the timer on the UI thread makes its ticks
        ' arrive through that thread's loop, where the dialogs open.
        m_objUiContext.Send(Sub()
                                objTimer = New Windows.Forms.Timer With {.Interval = 200}
                                AddHandler objTimer.Tick, Sub()
                                                              For Each frmOpen As Form In Application.OpenForms
                                                                  ' Only visible modal forms with no result yet are
                                                                  ' answered. This keeps a form that a previous answer
                                                                  ' is already closing from being answered twice.
                                                                  If frmOpen.Visible AndAlso frmOpen.Modal AndAlso frmOpen.DialogResult = DialogResult.None Then
                                                                      objAnswer(frmOpen)
                                                                      ' One form is handled per tick, so a dialog opened
                                                                      ' by the answer waits for a later tick.
                                                                      Exit For
                                                                  End If
                                                              Next
                                                          End Sub
                                objTimer.Start()
                            End Sub, Nothing)
        Try
            Dim blnCancel As Boolean = False
            ' This runs on the test thread, and the dialogs it shows open on the UI thread, where
            ' the timer answers them.
            Dim objSendOptions As IOutputSendOptions = AddIn.GetSendOptions(Nothing, objOutput, objImageData, blnCancel)
            Dim objResult As New SendResult
            AddIn.SendAsync(objOutput, objImageData, objSendOptions, objResult)
            Return objResult
        Finally
            ' The timer is disposed on the thread that owns it, even when sending throws.
            m_objUiContext.Send(Sub() objTimer.Dispose(), Nothing)
        End Try
    End Function

    Public Function NewOutput(ByVal strToken As String, ByVal intLastProjectID As Integer) As IOutput
        Dim objValues As New OutputValueCollection
        objValues.Add(New OutputValue("URL", BaseUrl))
        objValues.Add(New OutputValue("APIToken", strToken))
        objValues.Add(New OutputValue("LoginType", CStr(CInt(enumLoginType.FixedCredentials))))
        objValues.Add(New OutputValue("UserName", USER))
        objValues.Add(New OutputValue("OpenItemInBrowser", CStr(False)))
        objValues.Add(New OutputValue("LastProjectID", CStr(intLastProjectID)))
        ' The output is built from stored values through DeserializeOutput, as the program reads
        ' it back. LoginType is stored as its integer in text.
        Return AddIn.DeserializeOutput(objValues)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_objServer.Stop()
        ' Post queues ExitThread to the UI thread without waiting for its loop to end.
        m_objUiContext.Post(Sub() Application.ExitThread(), Nothing)
    End Sub
End Class
