Imports System.Configuration
Imports System.Threading
Imports MELVANIA.Core.Output

''' <summary>
''' The example host: it starts the core as the program does, loads the add-ins through OutputLoader and runs one
''' add-in job from its command line:
'''   list
'''   create &lt;add-in name or id&gt; &lt;output file&gt;
'''   edit &lt;output file&gt;
'''   send &lt;output file&gt; &lt;image file&gt;
''' Options before the job: --shared-services URL, --appdata DIR, --browser COMMAND.
''' </summary>
Public Module Program

    ''' <summary>
    ''' Exit codes are 0 for success, 1 for an error or a failed send, 2 for a usage error or an
    ''' unknown job, and 3 for a licence refusal.
    ''' </summary>
    Public Function Main(ByVal strArgs As String()) As Integer
        ' Must run before any form is created to take effect.
        Application.EnableVisualStyles()
        Try
            Return Run(strArgs)
        Catch ex As Exception
            Return Report(ex)
        End Try
    End Function

    ''' <summary>
    ''' Prints an error, and says so when it is the licence check that refused; returns the exit code.
    ''' </summary>
    Public Function Report(ex As Exception) As Integer
        Dim objLicenseError As Exception = ex
        ' Follows the InnerException chain, so a LicenseException wrapped at any depth, for
        ' example inside a TargetInvocationException, is still found.
        While objLicenseError IsNot Nothing AndAlso Not TypeOf objLicenseError Is ComponentModel.LicenseException
            objLicenseError = objLicenseError.InnerException
        End While
        If objLicenseError IsNot Nothing Then
            Console.WriteLine("Refused by the licence check: " & objLicenseError.Message)
            Return 3
        End If
        ' Any other error is printed with its full ToString, including the stack trace and inner
        ' exceptions.
        Console.WriteLine("Error: " & ex.ToString)
        Return 1
    End Function

    Public Function Run(ByVal strArgs As String()) As Integer
        Dim lstArgs As New List(Of String)(strArgs)
        ' Each option is removed from the list together with its value, so the job name ends up at
        ' index 0. A missing option falls back to the app setting of the same meaning.
        Dim strSharedServicesUrl As String = TakeOption(lstArgs, "--shared-services", ConfigurationManager.AppSettings("SharedServicesUrl"))
        Dim strAppDataPath As String = TakeOption(lstArgs, "--appdata", ConfigurationManager.AppSettings("AppDataPath"))
        Dim strBrowserCommand As String = TakeOption(lstArgs, "--browser", ConfigurationManager.AppSettings("BrowserCommand"))
        ' An empty list after removing the options means no job was given.
        If lstArgs.Count = 0 Then
            Console.WriteLine("Usage: OutputHost [--shared-services URL] [--appdata DIR] [--browser COMMAND] list | create <add-in> <file> | edit <file> | send <file> <image>")
            Return 2
        End If

        ' A relative app data path is resolved against the program's folder, while an absolute one
        ' replaces that folder entirely.
        strAppDataPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strAppDataPath)
        ' A trailing separator is ensured; for example, "C:\app\data" becomes "C:\app\data\".
        If Not strAppDataPath.EndsWith(IO.Path.DirectorySeparatorChar) Then strAppDataPath &= IO.Path.DirectorySeparatorChar
        ApplicationHelper.InitApplication(Nothing, New Version(1, 0), strAppDataPath, String.Empty)
        ApplicationHelper.SHAREDSERVICES_URL = strSharedServicesUrl
        If Not String.IsNullOrEmpty(strBrowserCommand) Then
            ' Sets the default value of HKEY_CLASSES_ROOT\htmlfile\shell\open\command, which
            ' Windows uses to open HTML files, so pages opened through it go to the given command.
            ' The value remains in the registry after the host exits.
            Using objKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("htmlfile\shell\open\command")
                objKey.SetValue("", strBrowserCommand)
            End Using
        End If

        ' Application.Run returns once the form closes, and only then is ExitCode read.
        Using frmMain As New HostForm(lstArgs)
            Application.Run(frmMain)
            Return frmMain.ExitCode
        End Using
    End Function

    ''' <summary>
    ''' An option counts only if a value follows it. If the name is the last argument, the default
    ''' is returned and the name stays in the list as a job argument. For example,
    ''' ["--appdata","d","list"] gives "d" and leaves ["list"].
    ''' </summary>
    Private Function TakeOption(lstArgs As List(Of String), strName As String, strDefault As String) As String
        Dim intIndex As Integer = lstArgs.IndexOf(strName)
        If intIndex < 0 OrElse intIndex = lstArgs.Count - 1 Then Return strDefault
        Dim strValue As String = lstArgs(intIndex + 1)
        lstArgs.RemoveRange(intIndex, 2)
        Return strValue
    End Function

End Module

''' <summary>
''' The host's main window: it owns the add-ins' dialogs and gives the core its main-thread context. It runs the
''' job once it is shown and closes when the job ends.
''' </summary>
Public Class HostForm
    Inherits Form

    Private ReadOnly m_lstArgs As List(Of String)
    ''' <summary>
    ''' Stays 0 unless a job fails or sets it.
    ''' </summary>
    Public Property ExitCode As Integer

    Public Sub New(lstArgs As List(Of String))
        m_lstArgs = lstArgs
        Me.Text = "Output host"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Size = New Size(320, 120)
    End Sub

    Protected Overrides Sub OnShown(e As EventArgs)
        MyBase.OnShown(e)
        ' OnShown runs on the UI thread, so Current here is that thread's WinForms context; the
        ' core receives it before any add-in runs.
        MainThreadHelper.SetUISyncronisationContext(Me, SynchronizationContext.Current)
        Try
            ' Job arguments are indexed without a count check; a missing argument throws
            ' ArgumentOutOfRangeException, which is caught and reported with exit code 1.
            Select Case m_lstArgs(0).ToLower
                Case "list" : ListAddIns()
                Case "create" : SaveOutput(CreateOutput(m_lstArgs(1)), m_lstArgs(2))
                ' edit writes the changed output back over the file it was read from.
                Case "edit" : SaveOutput(EditOutput(m_lstArgs(1)), m_lstArgs(1))
                Case "send"
                    SendImage(m_lstArgs(1), m_lstArgs(2))
                    ' send does not close the form here; the worker's callback closes it once the
                    ' send has finished.
                    Return
                Case Else
                    Console.WriteLine("Unknown job: " & m_lstArgs(0))
                    ExitCode = 2
            End Select
        Catch ex As Exception
            ExitCode = Program.Report(ex)
        End Try
        Me.Close()
    End Sub

    Private Sub ListAddIns()
        For Each objAddIn As MELVANIA.Output.V2.IOutputAddIn In OutputLoader.GetAddInList()
            Console.WriteLine(String.Format("{0}  {1}  ({2}, {3})", objAddIn.ID, objAddIn.Name, objAddIn.Category, objAddIn.OutputType.Name))
        Next
    End Sub

    Private Function FindAddIn(strNameOrID As String) As MELVANIA.Output.V2.IOutputAddIn
        For Each objAddIn As MELVANIA.Output.V2.IOutputAddIn In OutputLoader.GetAddInList()
            ' ID or name is compared ignoring case, and the first add-in in list order that
            ' matches wins.
            If objAddIn.ID.ToString.Equals(strNameOrID, StringComparison.OrdinalIgnoreCase) OrElse objAddIn.Name.Equals(strNameOrID, StringComparison.OrdinalIgnoreCase) Then Return objAddIn
        Next
        Throw New ArgumentException("No add-in " & strNameOrID)
    End Function

    Private Function CreateOutput(strAddIn As String) As IOutput
        Return FindAddIn(strAddIn).CreateOutput(Me)
    End Function

    Private Function EditOutput(strFile As String) As IOutput
        Dim objOutput As IOutput = LoadOutput(strFile)
        Return OutputLoader.GetAddInList()(objOutput).EditOutput(Me, objOutput)
    End Function

    ''' <summary>
    ''' An output file holds the add-in's id and the values of SerializeOutput.
    ''' </summary>
    Private Function LoadOutput(strFile As String) As IOutput
        ' The expected layout is a root element with an "addin" attribute and "value" children,
        ' each with a "name" attribute, which is the same layout SaveOutput writes.
        Dim xdocOutput As XDocument = XDocument.Load(strFile)
        Dim objValues As New OutputValueCollection
        For Each xelValue As XElement In xdocOutput.Root.Elements("value")
            ' A value element without a "name" attribute gives a name of Nothing, because the cast
            ' of a missing attribute yields Nothing.
            objValues.Add(New OutputValue(CStr(xelValue.Attribute("name")), xelValue.Value))
        Next
        Return FindAddIn(CStr(xdocOutput.Root.Attribute("addin"))).DeserializeOutput(objValues)
    End Function

    Private Sub SaveOutput(objOutput As IOutput, strFile As String)
        ' Nothing means the add-in's dialog was cancelled; the file is left untouched and ExitCode
        ' is unchanged.
        If objOutput Is Nothing Then
            Console.WriteLine("Canceled: nothing saved.")
            Return
        End If
        Dim objAddIn As MELVANIA.Output.V2.IOutputAddIn = OutputLoader.GetAddInList()(objOutput)
        Dim xelOutput As New XElement("output", New XAttribute("addin", objAddIn.ID.ToString))
        For Each objValue As OutputValue In objAddIn.SerializeOutput(objOutput)
            xelOutput.Add(New XElement("value", New XAttribute("name", objValue.Name), objValue.Value))
        Next
        xelOutput.Save(strFile)
        Console.WriteLine("Saved " & objOutput.Name & " (" & objAddIn.Name & ") to " & strFile)
    End Sub

    ''' <summary>
    ''' Asks for the send options on the main thread, then sends on a worker thread as a host does, and reports the
    ''' result when the worker is done.
    ''' </summary>
    Private Sub SendImage(strFile As String, strImageFile As String)
        Dim objOutput As IOutput = LoadOutput(strFile)
        Dim objAddIn As MELVANIA.Output.V2.IOutputAddIn = OutputLoader.GetAddInList()(objOutput)
        ' Title is the image file's name without its extension, the note is empty, and both dates
        ' are now.
        Dim objImageData As New ImageData(New Bitmap(strImageFile), IO.Path.GetFileNameWithoutExtension(strImageFile), String.Empty, Date.Now, Date.Now)
        Dim blnCancel As Boolean = False
        ' Called on the UI thread because it may show a dialog owned by this form.
        Dim objSendOptions As IOutputSendOptions = objAddIn.GetSendOptions(Me, objOutput, objImageData, blnCancel)
        If blnCancel Then
            Console.WriteLine("Canceled: nothing sent.")
            Me.Close()
            Return
        End If

        Dim objSendResult As New SendResult
        ' Any exception from SendAsync becomes a Failed result with its message, so the callback
        ' always runs and the form always closes.
        Dim objWorker As New Thread(
            Sub()
                Try
                    objAddIn.SendAsync(objOutput, objImageData, objSendOptions, objSendResult)
                Catch ex As Exception
                    objSendResult.Result = enumSendResult.Failed
                    objSendResult.ResultMessage = ex.Message
                End Try
                ' BeginInvoke moves the report, the save and the Close call onto the UI thread
                ' without making the worker wait.
                Me.BeginInvoke(New Action(
                    Sub()
                        Console.WriteLine("Result: " & objSendResult.Result.ToString)
                        Console.WriteLine("ResultMessage: " & objSendResult.ResultMessage)
                        If objSendResult.Result <> enumSendResult.Success Then ExitCode = 1
                        Try
                            ' An updated output from the add-in is written back over the output
                            ' file; a save error is reported and changes the exit code.
                            If objSendResult.UpdateOutput IsNot Nothing Then SaveOutput(objSendResult.UpdateOutput, strFile)
                        Catch ex As Exception
                            ExitCode = Program.Report(ex)
                        End Try
                        Me.Close()
                    End Sub))
            End Sub)
        ' An STA worker can run code that needs a single-threaded apartment, such as dialogs or
        ' the clipboard.
        objWorker.SetApartmentState(ApartmentState.STA)
        objWorker.Start()
    End Sub

End Class
