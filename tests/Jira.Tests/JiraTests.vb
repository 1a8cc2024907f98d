Imports System.IO
Imports MELVANIA.Core.Output

''' <summary>
''' The Jira add-in and its REST client against the stand-in server.
''' </summary>
Public Class JiraTests
    Implements IClassFixture(Of JiraFixture)

    ''' <summary>
    ''' xUnit builds one JiraFixture for this class and shares it, so every test uses the same
    ''' add-in, server and data folder, and issues created by one test stay for the others.
    ''' </summary>
    Private ReadOnly m_objFixture As JiraFixture

    Public Sub New(ByVal objFixture As JiraFixture)
        m_objFixture = objFixture
    End Sub

    Private Shared Function NewImage() As ImageData
        ' A blank 20 x 10 bitmap is enough, because these tests check settings and requests and
        ' not what the image contains.
        Return New ImageData(New Bitmap(20, 10), "title", String.Empty, Date.Now, Date.Now)
    End Function

    <Fact>
    Public Sub SaveAndRestore_KeepsEverySetting_PasswordsEncrypted()
        ' Null here means OutputLoader found no add-in named Jira in the plugins folder.
        Assert.NotNull(m_objFixture.AddIn)
        ' Built through the output type's constructor with positional arguments, so each setting,
        ' proxy and password included, holds a value that a lost setting would show.
        Dim objOutput As Object = Activator.CreateInstance(m_objFixture.AddIn.OutputType, "My Jira", "http://jira.example/", True, "proxy", 3128, True, "proxyuser", "proxypass",
                                                           enumLoginType.FixedCredentials, "user", "pass", enumFileNameType.DateTimeFormat, "yyyy-MM-dd", enumImageFormat.Jpeg, 80, False, "WEB", 3, 42)
        Dim objValues As OutputValueCollection = m_objFixture.AddIn.SerializeOutput(objOutput)
        ' The saved collection must hold both the login password and the proxy password encrypted,
        ' not as the plain text that was passed in.
        Assert.NotEqual("pass", objValues("Password", "").Value)
        Assert.NotEqual("proxypass", objValues("ProxyPassword", "").Value)

        Dim objRestored As IOutput = m_objFixture.AddIn.DeserializeOutput(objValues)
        ' Each public property of the output type must read the same after the round trip.
        ' Assert.Equal on boxed values uses Equals, so strings, numbers and enums compare by
        ' value.
        For Each objProperty As Reflection.PropertyInfo In m_objFixture.AddIn.OutputType.GetProperties()
            Assert.Equal(objProperty.GetValue(objOutput), objProperty.GetValue(objRestored))
        Next
    End Sub

    ''' <summary>
    ''' The send dialog, shown as SendAsync shows it, with the projects and issue types the client reads from the
    ''' stand-in: the output's last project, issue type and issue number are preset, and the options built from the
    ''' dialog carry what was chosen.
    ''' </summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub IssueEditForm_GivesBackWhatWasChosen(ByVal blnNewIssue As Boolean)
        ' The arguments are the URL, a Nothing slot, the user, the password and two Nothing slots
        ' that come back filled by reference. Only the URL changes for the second call.
        Dim objArgs() As Object = {m_objFixture.ApiUrl("project"), Nothing, JiraFixture.USER, JiraFixture.PASSWORD, Nothing, Nothing}
        Dim objProjects As Object = m_objFixture.Client("GetProjects", objArgs)
        ' ApiUrl ends the route in a query, so the path the client appends lands in the query
        ' string and the createmeta route still answers.
        objArgs(0) = m_objFixture.ApiUrl("issue/createmeta?expand=projects.issuetypes.fields")
        Dim objProjectsResponse As Object = m_objFixture.Client("GetProjectIssueTypes", objArgs)

        Dim strPresets As String = Nothing
        ' The last slot receives the edit options built from the dialog. The output comes from
        ' GetOutput, so its last project is WEB, its issue type is 3 and its issue number is 7.
        Dim objEditArgs() As Object = {m_objFixture.GetOutput(m_objFixture.BaseUrl, JiraFixture.PASSWORD), NewImage(), objProjects, objProjectsResponse, Nothing}
        Dim objResult As Object = Nothing
        ' WithDialog's timer hands the modal dialog to the handler while SendAsync_EditOptions
        ' blocks on it. The method is not public, so it is called through reflection.
        JiraFixture.WithDialog(
            Sub(objForm)
                Dim cmbProject As ComboBox = CType(objForm.Controls.Find("cmbProject", True)(0), ComboBox)
                Dim cmbIssueType As ComboBox = CType(objForm.Controls.Find("cmbIssueType", True)(0), ComboBox)
                Dim numIssueID As NumericUpDown = CType(objForm.Controls.Find("numIssueID", True)(0), NumericUpDown)
                ' Records what the dialog shows before anything is changed: project, issue type,
                ' issue number, the existing-issue option and the list of issue types, joined with
                ' |.
                strPresets = cmbProject.Text & "|" & cmbIssueType.Text & "|" & numIssueID.Value & "|" & CType(objForm.Controls.Find("optExistingIssue", True)(0), RadioButton).Checked &
                    "|" & String.Join(",", cmbIssueType.Items.Cast(Of Object).Select(Function(t) cmbIssueType.GetItemText(t)))
                If blnNewIssue Then
                    CType(objForm.Controls.Find("optNewIssue", True)(0), RadioButton).Checked = True
                    ' FindStringExact gives the index of the item with exactly that text, or -1
                    ' when there is none, and -1 clears the selection.
                    cmbProject.SelectedIndex = cmbProject.FindStringExact("Demo project")
                    cmbIssueType.SelectedIndex = cmbIssueType.FindStringExact("Bug")
                    objForm.Controls.Find("txtSummary", True)(0).Text = "Crash on start"
                    objForm.Controls.Find("txtDescription", True)(0).Text = "See the screenshot."
                Else
                    numIssueID.Value = 12
                    objForm.Controls.Find("txtComment", True)(0).Text = "Still there."
                End If
                ' The file name, format, quality and browser option are set in both cases, so the
                ' options must carry them whether the send makes a new issue or a comment.
                objForm.Controls.Find("txtFileName", True)(0).Text = "screen"
                Dim cmbFormat As ComboBox = CType(objForm.Controls.Find("cmbFormat", True)(0), ComboBox)
                cmbFormat.SelectedIndex = cmbFormat.FindStringExact("jpeg")
                Dim cmbQuality As ComboBox = CType(objForm.Controls.Find("cmbQuality", True)(0), ComboBox)
                cmbQuality.SelectedIndex = cmbQuality.FindStringExact("80%")
                CType(objForm.Controls.Find("chkOpenItemInBrowser", True)(0), CheckBox).Checked = False
                objForm.DialogResult = DialogResult.OK
            End Sub,
            Sub() objResult = m_objFixture.AddIn.GetType().GetMethod("SendAsync_EditOptions", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m_objFixture.AddIn, objEditArgs))

        ' Issue type 3 shows as Task, and issue 7 is preset with the existing-issue option
        ' checked. The issue types are listed in the order the server returns them.
        Assert.Equal("Web site|Task|7|True|Bug,New Feature,Task,Improvement", strPresets)
        ' For this confirmed dialog the method returns True, and objEditArgs(4) then holds the
        ' options.
        Assert.True(CBool(objResult))
        Dim objOptions As Object = objEditArgs(4)
        ' objOptions is late-bound, so its methods and properties are looked up by name at run
        ' time.
        Assert.Equal(blnNewIssue, objOptions.IsNewIssue())
        If blnNewIssue Then
            ' In the server's data, Demo project maps to the key DEMO and Bug maps to issue type
            ' ID 1.
            Assert.Equal("DEMO", objOptions.GetProjectKey())
            Assert.Equal(1, objOptions.GetIssueTypeID())
            Assert.Equal("Crash on start", objOptions.Summary)
            Assert.Equal("See the screenshot.", objOptions.Description)
        Else
            ' A comment keeps the output's project, WEB, and uses the issue number chosen in the
            ' dialog.
            Assert.Equal("WEB", objOptions.GetProjectKey())
            Assert.Equal(12, objOptions.IssueID)
            Assert.Equal("Still there.", objOptions.Comment)
        End If
        Assert.Equal("screen", objOptions.GetFileName())
        Assert.Equal(enumImageFormat.Jpeg, objOptions.ImageFormat)
        Assert.Equal(80, objOptions.ImageQuality)
        Assert.False(objOptions.OpenItemInBrowser)
    End Sub

    ''' <summary>
    ''' A comment and an attachment reach an existing issue; the stand-in keeps the file as it was sent.
    ''' </summary>
    <Fact>
    Public Sub CommentAndAttachment_ReachTheIssue()
        ' The issue is created through the REST API directly, so the client calls below work on a
        ' key that exists.
        Dim strKey As String = m_objFixture.CreateIssue("DEMO", "Broken layout")
        ' The comment mixes a line feed, an ampersand, a backslash and quotes. It only comes back
        ' equal if the client escapes each of them in its JSON body.
        Dim strComment As String = "Looks wrong here." & vbLf & "Menu & toolbar \ ""Save"""
        Dim objArgs() As Object = {m_objFixture.ApiUrl("issue/" & strKey & "/comment"), Nothing, JiraFixture.USER, JiraFixture.PASSWORD, strKey, strComment, Nothing, Nothing}
        m_objFixture.Client("AddComment", objArgs)
        ' AddComment fills slot 6 with the result and slot 7 with the message. JiraResult parses
        ' the name into the client's own enum type, so the boxed values compare equal.
        Assert.Equal(m_objFixture.JiraResult("Success"), objArgs(6))

        ' A PNG at quality 100. Its ImageBytes must match byte for byte the file the server
        ' stores.
        Dim objFile As New OutputImageFormat(New Bitmap(20, 10), "screen", enumImageFormat.Png, 100)
        objArgs = {m_objFixture.ApiUrl("issue/" & strKey & "/attachments"), Nothing, JiraFixture.USER, JiraFixture.PASSWORD, strKey, objFile, Nothing, Nothing}
        m_objFixture.Client("UploadAttachment", objArgs)
        Assert.Equal(m_objFixture.JiraResult("Success"), objArgs(6))

        ' The server keeps each issue as jira\<key>.json with its comments, and keeps the
        ' attachments in a folder named after the key.
        Dim objStored As Object = New Web.Script.Serialization.JavaScriptSerializer().DeserializeObject(File.ReadAllText(Path.Combine(m_objFixture.DataFolder, "jira", strKey & ".json")))
        Assert.Equal(strComment, objStored("comments")(0)("body"))
        Assert.Equal(objFile.ImageBytes, File.ReadAllBytes(Path.Combine(m_objFixture.DataFolder, "jira", strKey, "screen.png")))
    End Sub

    ''' <summary>
    ''' 401 gives LoginFailed; 400 and the attachments' 404 give the messages of the error JSON; other statuses give
    ''' the status text. From the output's own URL the hidden path prefix leads to no route: 404, Not Found.
    ''' </summary>
    <Fact>
    Public Sub ErrorMapping()
        ' From the bare base URL the client's path prefix reaches no route. GetProjects returns
        ' Nothing, with Failed in slot 4 and the status text Not Found in slot 5.
        Dim objArgs() As Object = {m_objFixture.BaseUrl, Nothing, JiraFixture.USER, JiraFixture.PASSWORD, Nothing, Nothing}
        Assert.Null(m_objFixture.Client("GetProjects", objArgs))
        Assert.Equal(m_objFixture.JiraResult("Failed"), objArgs(4))
        Assert.Equal("Not Found", objArgs(5))

        ' With a wrong password the server answers 401, and the client maps that status to
        ' LoginFailed.
        objArgs = {m_objFixture.ApiUrl("project"), Nothing, JiraFixture.USER, "wrong", Nothing, Nothing}
        Assert.Null(m_objFixture.Client("GetProjects", objArgs))
        Assert.Equal(m_objFixture.JiraResult("LoginFailed"), objArgs(4))
        Assert.Equal(m_objFixture.JiraResult("InvalidUsernameOrPassword"), objArgs(4))

        ' The client's create-issue body is hidden text, which the stand-in refuses as not being JSON.
        objArgs = {m_objFixture.ApiUrl("issue"), Nothing, JiraFixture.USER, JiraFixture.PASSWORD, "DEMO", 1, "Crash", "Steps", Nothing, Nothing}
        ' CreateIssue returns an empty key when it fails and writes the result into slot 8 and the
        ' message into slot 9.
        Assert.Equal(String.Empty, m_objFixture.Client("CreateIssue", objArgs))
        Assert.Equal(m_objFixture.JiraResult("Failed"), objArgs(8))
        Assert.Equal("The request body is not a valid JSON object.", objArgs(9))

        Dim strKey As String = m_objFixture.CreateIssue("WEB", "Typo")
        ' The server refuses a comment made of a single space with a 400, and the client passes on
        ' the message from the error JSON.
        objArgs = {m_objFixture.ApiUrl("issue/" & strKey & "/comment"), Nothing, JiraFixture.USER, JiraFixture.PASSWORD, strKey, " ", Nothing, Nothing}
        m_objFixture.Client("AddComment", objArgs)
        Assert.Equal(m_objFixture.JiraResult("Failed"), objArgs(6))
        Assert.Equal("The comment body can not be empty.", objArgs(7))

        Dim objFile As New OutputImageFormat(New Bitmap(20, 10), "screen", enumImageFormat.Png, 100)
        ' WEB-999 was never created, so the upload gets a 404 and the message from its error JSON.
        objArgs = {m_objFixture.ApiUrl("issue/WEB-999/attachments"), Nothing, JiraFixture.USER, JiraFixture.PASSWORD, "WEB-999", objFile, Nothing, Nothing}
        m_objFixture.Client("UploadAttachment", objArgs)
        Assert.Equal(m_objFixture.JiraResult("Failed"), objArgs(6))
        Assert.Equal("Issue does not exist: WEB-999", objArgs(7))
    End Sub

    ''' <summary>
    ''' A rejected login (401) leads to a new login prompt; cancelling it cancels the send.
    ''' </summary>
    <Fact>
    Public Sub Send_WrongPassword_AsksForLoginAgain()
        ' SendAsync fills this result. WithDialog runs SendAsync on this thread while its timer
        ' answers the first modal dialog.
        Dim objSendResult As New SendResult
        Dim strDialog As String = Nothing
        JiraFixture.WithDialog(
            Sub(objForm)
                strDialog = objForm.GetType().Name
                objForm.DialogResult = DialogResult.Cancel
            End Sub,
            Sub() m_objFixture.AddIn.SendAsync(m_objFixture.GetOutput(m_objFixture.ApiUrl("project"), "wrong"), NewImage(), Nothing, objSendResult))
        ' The login dialog opens instead of the send dialog because the project request is refused
        ' with 401.
        Assert.Equal("frmOutputLogin", strDialog)
        Assert.Equal(enumSendResult.Canceled, objSendResult.Result)
    End Sub

End Class
