Imports MELVANIA.Core.Output

''' <summary>
''' The core's dialogs as the add-ins and the error handler open them, driven by a timer as a user would click.
''' </summary>
Public Class CoreDialogTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this runs before every test.
    ''' Deploy returns early once its folder exists, so only the first run copies the assembly.
    ''' </summary>
    Public Sub New()
        DialogTestAddIn.Deploy()
    End Sub

    ''' <summary>
    ''' Until disposed, every half second the next step gets the form opened last. Steps run through BeginInvoke, so a
    ''' dialog or message box a step opens holds up none after it; when the steps are done, forms still open are closed.
    ''' </summary>
    Private Shared Function Drive(ParamArray arrSteps As Action(Of Form)()) As IDisposable
        ' The tick closure shares this counter. It counts every tick that finds a form, including
        ' the ticks past the last step that only close a form.
        Dim intStep As Integer = 0
        ' A Windows Forms timer ticks through this thread's message loop. The modal dialog that
        ' the code under test opens keeps that loop pumping, so ticks still arrive while that call
        ' blocks the test.
        Dim objTimer As New Timer With {.Interval = 500}
        AddHandler objTimer.Tick, Sub()
                                      ' Between dialogs no form may be open. That tick is skipped
                                      ' and the step counter does not advance.
                                      If Application.OpenForms.Count = 0 Then Return
                                      ' The last entry of OpenForms is taken as the form opened
                                      ' last. A dialog raised over another one is therefore
                                      ' answered before the one beneath it.
                                      Dim objForm As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                      ' Once every step is used, each further tick closes the
                                      ' newest form, one per tick. This unwinds any dialog a step
                                      ' left open.
                                      Dim objStep As Action(Of Form) = If(intStep < arrSteps.Length, arrSteps(intStep), Sub(objOpen) objOpen.Close())
                                      intStep += 1
                                      ' The step is posted rather than run inside the tick
                                      ' handler. A step that opens a modal form blocks only its
                                      ' own posted call, and later ticks still run.
                                      objForm.BeginInvoke(objStep, objForm)
                                  End Sub
        objTimer.Start()
        ' The timer is handed back as the IDisposable. The Using block therefore stops and
        ' releases it after the call under test has returned.
        Return objTimer
    End Function

    Private Shared Function Find(objForm As Form, strName As String) As Control
        ' The search descends into nested controls and takes the first match. A name the form
        ' lacks leaves Find with an empty array, so indexing it throws.
        Return objForm.Controls.Find(strName, True)(0)
    End Function

    <Fact>
    Public Sub SettingsDialog_OkGivesTheValuesBack_EmptyNameIsRefused()
        ' The add-in is reached through OutputLoader, the way the program loads it. That is why
        ' the constructor deploys the assembly into the plug-ins folder first.
        Dim objAddIn As MELVANIA.Output.V2.IOutputAddIn = OutputLoader.GetAddInList()(DialogTestAddIn.AddInID)
        Dim objOutput As MELVANIA.Output.IOutput = objAddIn.CreateOutput(Nothing)

        Using Drive(Sub(objForm) objForm.AcceptButton.PerformClick())
            ' A single step presses OK without changes. The result must equal the input, and
            ' DialogTestOutput.ToString joins every value the dialog edits, so every field is
            ' compared.
            Assert.Equal(objOutput.ToString, objAddIn.EditOutput(Nothing, objOutput).ToString)
        End Using

        ' Step one blanks the name and presses OK, and step two keeps the caption of the refusal
        ' message and closes it. Step three checks that the edit dialog is again the newest form
        ' and cancels it.
        Dim strFormText As String = Nothing, strMessageCaption As String = Nothing
        Dim blnStillOpen As Boolean
        Using Drive(Sub(objForm)
                        strFormText = objForm.Text
                        ' The name is two spaces, not empty, so the refusal is expected for a name
                        ' of only whitespace as well.
                        Find(objForm, "txtName").Text = "  "
                        objForm.AcceptButton.PerformClick()
                    End Sub,
                    Sub(objMessage)
                        strMessageCaption = objMessage.Text
                        objMessage.Close()
                    End Sub,
                    Sub(objForm)
                        ' This is True only if the refusal left the settings dialog open instead
                        ' of letting OK close it.
                        blnStillOpen = TypeOf objForm Is frmOutputEditDefault
                        objForm.CancelButton.PerformClick()
                    End Sub)
            ' Cancel makes ShowDialog return something other than OK, so EditOutput gives Nothing.
            Assert.Null(objAddIn.EditOutput(Nothing, objOutput))
        End Using
        ' The refusal message is expected to carry the dialog's own title as its caption.
        Assert.Equal(strFormText, strMessageCaption)
        Assert.True(blnStillOpen)

        ' A stored login type that the output does not offer: the first one offered is selected.
        Using Drive(Sub(objForm) objForm.AcceptButton.PerformClick())
            ' Activator calls DialogTestOutput's constructor taking a login type and a flag. False
            ' makes integrated authentication unavailable, so the stored IntegratedAuthentication
            ' is not among the types the dialog offers.
            Dim objStored As Object = Activator.CreateInstance(objAddIn.OutputType, enumLoginType.IntegratedAuthentication, False)
            ' The result is read through IOutputCredentials. OnDemand is expected to be the first
            ' login type offered when integrated authentication is off.
            Assert.Equal(enumLoginType.OnDemand, CType(objAddIn.EditOutput(Nothing, objStored), IOutputCredentials).LoginType)
        End Using
    End Sub

    <Fact>
    Public Sub FileNameTypeDialog_ExampleForEachType()
        ' The form starts on FixedText with a value, so the example is that value unchanged.
        Using objForm As New frmImageFileNameType(enumFileNameType.FixedText, "shot")
            ' Show, not ShowDialog, lets the test set controls and read the example on this thread
            ' without a timer. Using disposes the form at the end.
            objForm.Show()
            Dim cmbType As ComboBox = CType(Find(objForm, "cmbType"), ComboBox)
            Dim txtExample As Control = Find(objForm, "txtFileNameExample")
            Assert.Equal("shot", txtExample.Text)

            ' Changing SelectedValue and then the text of txtValue is expected to refresh the
            ' example each time, with no OK pressed.
            cmbType.SelectedValue = enumFileNameType.DateTimeFormat
            Find(objForm, "txtValue").Text = "yyyy"
            ' Both sides format the current year. This holds unless the year turns between the two
            ' calls.
            Assert.Equal(Date.Now.ToString("yyyy"), txtExample.Text)
            Assert.Equal(enumFileNameType.DateTimeFormat, objForm.FileNameType)
            Assert.Equal("yyyy", objForm.FileNameValue)

            cmbType.SelectedValue = enumFileNameType.RandomText
            ' The text is random, so only its shape is checked: 32 lowercase hex characters.
            Assert.Matches("^[0-9a-f]{32}$", txtExample.Text)
            cmbType.SelectedValue = enumFileNameType.ImageTitle
            ' The dialog knows no title, so the example is the FILE_NAME_EMPTY text in
            ' parentheses. GetValidFileName gives the same form for an empty name.
            Assert.Equal("(" & LanguageRecources.Instance.GetText("FILE_NAME_EMPTY") & ")", txtExample.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LoginDialog_UserNameRequiredUnlessIntegratedAuthentication()
        Dim objOutput As MELVANIA.Output.IOutput = OutputLoader.GetAddInList()(DialogTestAddIn.AddInID).CreateOutput(Nothing)
        ' OnDemand credentials with an empty name and password make Login ask through the login
        ' dialog.
        Dim objLogin As New LoginHelper(objOutput, New LoginCredentials(enumLoginType.OnDemand, "", ""))
        Dim blnMessageShown As Boolean

        ' Step one presses OK with no user name. Step two records that the newest form is not the
        ' login dialog and closes it, and step three enters a name and password and confirms.
        Using Drive(Sub(objForm) objForm.AcceptButton.PerformClick(),
                    Sub(objMessage)
                        blnMessageShown = TypeOf objMessage IsNot frmOutputLogin
                        objMessage.Close()
                    End Sub,
                    Sub(objForm)
                        ' The spaces around the name check trimming: UserName is expected without
                        ' them.
                        Find(objForm, "txtUserName").Text = " anna "
                        Find(objForm, "txtPassword").Text = "pw"
                        objForm.AcceptButton.PerformClick()
                    End Sub)
            ' Login blocks in the dialog until step three confirms, and True means the dialog was
            ' accepted.
            Assert.True(objLogin.Login())
        End Using
        Assert.True(blnMessageShown)
        Assert.Equal("anna", objLogin.UserName)
        Assert.Equal("pw", objLogin.Password)

        ' After a failed login, the next Login is expected to reopen the dialog showing the
        ' ERROR_NAME text.
        objLogin.LoginFailed()
        Dim strFailedMessage As String = Nothing
        Using Drive(Sub(objForm)
                        ' The label is read only while visible, so a hidden label yields an empty
                        ' string and fails the check below.
                        strFailedMessage = If(Find(objForm, "lblMessage").Visible, Find(objForm, "lblMessage").Text, "")
                        ' With integrated authentication checked, OK must be accepted even though
                        ' the user name is cleared.
                        CType(Find(objForm, "chkUseIntegratedAuthentication"), CheckBox).Checked = True
                        Find(objForm, "txtUserName").Text = ""
                        objForm.AcceptButton.PerformClick()
                    End Sub)
            Assert.True(objLogin.Login())
        End Using
        Assert.Equal(LanguageRecources.Instance.GetText("ERROR_NAME"), strFailedMessage)
        Assert.True(objLogin.UseIntegratedAuthentication)
    End Sub

    <Fact>
    Public Sub BugReport_SendArrivesAtTheServer()
        ' The server keeps its data under the folder BehindLicense.Enter returns, and the report
        ' file is read from there below.
        Dim strData As String = IO.Path.Combine(BehindLicense.Enter(), "server")
        Dim objServer As StandInServer.StandInServer = Nothing
        ' objServer comes back through a ByRef argument, so Finally can stop it.
        Dim strBaseUrl As String = StandIn.StartServer(strData, "user", "password", objServer)
        Try
            ' Points the shared services at the local server, so the bug report is posted there.
            ApplicationHelper.SHAREDSERVICES_URL = strBaseUrl & "/SharedServices.asmx"

            Using Drive(Sub(objForm)
                            Find(objForm, "txtEmail").Text = "anna@example.test"
                            Find(objForm, "txtDescription").Text = "Clicked send twice."
                            objForm.AcceptButton.PerformClick()
                        End Sub)
                ' ErrorHandler is expected to show the bug report dialog and block while it is
                ' open. The single step fills in the address and description and presses OK.
                LogHelper.ErrorHandler(New InvalidOperationException("The test failure"))
            End Using

            ' The server is expected to store the first report as ErrorReports\1.txt. The report
            ' starts with the exception message and holds the sender's address and description.
            Dim strReport As String = IO.File.ReadAllText(IO.Path.Combine(strData, "ErrorReports", "1.txt"))
            Assert.StartsWith("The test failure", strReport)
            Assert.Contains("From: anna@example.test", strReport)
            Assert.Contains("Message: Clicked send twice.", strReport)
        Finally
            ' Stopping in Finally keeps a failed assertion from leaving the server running into
            ' the next test.
            objServer.Stop()
        End Try
    End Sub

End Class
