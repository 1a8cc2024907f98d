Imports MELVANIA.Core.Output

Public Class DoneDoneTests
    Implements IClassFixture(Of DoneDoneFixture)

    ''' <summary>
    ''' xUnit builds one DoneDoneFixture for this class and passes the same instance to each test's
    ''' constructor, so the add-in, the server and its data folder are shared by all three tests.
    ''' </summary>
    Private ReadOnly m_objFixture As DoneDoneFixture

    Public Sub New(ByVal objFixture As DoneDoneFixture)
        m_objFixture = objFixture
    End Sub

    <Fact>
    Public Sub SaveRestore_KeepsEverySetting_PasswordsEncrypted()
        ' Every setting the add-in saves, in plain text. The enum settings are written as their
        ' integer values turned into strings, which is how the saved collection holds them.
        Dim objPlain As New Dictionary(Of String, String) From {
            {"Name", "DoneDone at work"}, {"URL", "https://acme.mydonedone.com"}, {"APIToken", "tok"}, {"UseProxy", "True"},
            {"ProxyAddress", "proxy.local"}, {"ProxyPort", "3128"}, {"ProxyUseAuthentication", "True"}, {"ProxyUserName", "pu"},
            {"ProxyPassword", "ppw"}, {"LoginType", CStr(CInt(enumLoginType.FixedCredentials))}, {"UserName", "dana"}, {"Password", "pw"},
            {"FileNameType", CStr(CInt(enumFileNameType.DateTimeFormat))}, {"FileNameValue", "yyyyMMdd"}, {"ImageFormat", CStr(CInt(enumImageFormat.Jpeg))},
            {"ImageQuality", "80"}, {"OpenItemInBrowser", "False"}, {"LastProjectID", "2"}, {"LastPriorityID", "3"}, {"LastResolverID", "4"},
            {"LastTesterID", "5"}, {"LastIssueID", "6"}}
        Dim objValues As New OutputValueCollection
        For Each objPair As KeyValuePair(Of String, String) In objPlain
            ' Keys ending in Password (Password and ProxyPassword) go in encrypted, as a saved
            ' collection holds them, so DeserializeOutput has to decrypt them.
            objValues.Add(New OutputValue(objPair.Key, If(objPair.Key.EndsWith("Password"), CryptHelper.Encrypt(objPair.Value), objPair.Value)))
        Next

        ' A full round trip: restore an output from the saved values, then save it again. The
        ' result is then compared with the plain settings key by key.
        Dim objSaved As OutputValueCollection = m_objFixture.AddIn.SerializeOutput(m_objFixture.AddIn.DeserializeOutput(objValues))

        ' Equal counts plus the key-by-key check below mean that no setting is dropped or added on
        ' the way.
        Assert.Equal(objPlain.Count, objSaved.Count)
        For Each objPair As KeyValuePair(Of String, String) In objPlain
            Dim strSaved As String = objSaved(objPair.Key, Nothing).Value
            If objPair.Key.EndsWith("Password") Then
                ' The saved password must differ from the plain one, so it was encrypted again on
                ' save. Decrypting it must give the plain value back.
                Assert.NotEqual(objPair.Value, strSaved)
                strSaved = CryptHelper.Decrypt(strSaved)
            End If
            Assert.Equal(objPair.Value, strSaved)
        Next
    End Sub

    <Fact>
    Public Sub Send_NewIssueThenComment_ReachServerWithImage()
        Dim strPresetProject As String = Nothing
        ' The handler reads the preset project before it changes anything. It then picks the
        ' second tester (index 1), types a title and confirms with OK so the send goes on.
        Dim objResult As SendResult = m_objFixture.Send(m_objFixture.NewOutput(DoneDoneFixture.TOKEN, 2),
            Sub(frmDialog)
                strPresetProject = Find(frmDialog, "cmbProject").Text
                CType(Find(frmDialog, "cmbTester"), ComboBox).SelectedIndex = 1
                Find(frmDialog, "txtTitle").Text = "Crash on save"
                frmDialog.DialogResult = DialogResult.OK
            End Sub)

        Assert.True(enumSendResult.Success = objResult.Result, objResult.ResultMessage)
        Assert.Equal("Mobile app", strPresetProject)
        ' The server writes each project's items as text files under donedone\project-2 in the
        ' fixture's data folder, and the assertions read them back.
        Dim strProject As String = Path.Combine(m_objFixture.DataFolder, "donedone", "project-2")
        Dim strIssue As String = File.ReadAllText(Path.Combine(strProject, "issue-1.txt"))
        Assert.Contains("title: Crash on save", strIssue)
        ' The tester at index 1 of the dialog's list arrives at the server as tester_id 2.
        Assert.Contains("tester_id: 2", strIssue)
        AssertImage(Path.Combine(strProject, "attachments"), "issue-1-*.png")
        ' UpdateOutput is read late-bound as Object, so LastIssueID and LastTesterID are checked
        ' without a cast. The new issue's number and the chosen tester must be remembered for the
        ' next send.
        Dim objUpdated As Object = objResult.UpdateOutput
        Assert.Equal(1, objUpdated.LastIssueID)
        Assert.Equal(2, objUpdated.LastTesterID)

        Dim intPresetIssue As Integer = 0
        ' Sending again with the updated output must preset the issue number to the last issue, 1.
        ' Choosing the existing-issue option turns this send into a comment on that issue.
        objResult = m_objFixture.Send(objResult.UpdateOutput,
            Sub(frmDialog)
                intPresetIssue = CType(Find(frmDialog, "numIssueID"), Object).Value
                CType(Find(frmDialog, "optExistingIssue"), RadioButton).Checked = True
                Find(frmDialog, "txtComment").Text = "Still crashes"
                frmDialog.DialogResult = DialogResult.OK
            End Sub)

        Assert.True(enumSendResult.Success = objResult.Result, objResult.ResultMessage)
        Assert.Equal(1, intPresetIssue)
        ' The first comment on issue 1 is stored as comment-1-1.txt, and its attachment's file
        ' name starts with the same prefix.
        Assert.Contains("comment: Still crashes", File.ReadAllText(Path.Combine(strProject, "comment-1-1.txt")))
        AssertImage(Path.Combine(strProject, "attachments"), "comment-1-1-*.png")
    End Sub

    <Fact>
    Public Sub Send_WrongToken_LoginFailed_AsksForLoginAgain()
        Dim strDialog As String = Nothing
        ' The server rejects this token, so the add-in shows the login dialog instead of the send
        ' dialog. Cancelling it must end the send as Canceled.
        Dim objResult As SendResult = m_objFixture.Send(m_objFixture.NewOutput("wrong token", 1),
            Sub(frmDialog)
                strDialog = frmDialog.GetType.Name
                frmDialog.DialogResult = DialogResult.Cancel
            End Sub)

        Assert.Equal("frmOutputLogin", strDialog)
        Assert.Equal(enumSendResult.Canceled, objResult.Result)
    End Sub

    Private Shared Function Find(ByVal frmDialog As Form, ByVal strName As String) As Control
        ' Searches child controls recursively. Indexing (0) throws when no control has that name,
        ' and this fails the test.
        Return frmDialog.Controls.Find(strName, True)(0)
    End Function

    Private Shared Sub AssertImage(ByVal strFolder As String, ByVal strPattern As String)
        ' Exactly one file may match the pattern, so a second attachment with the same prefix
        ' fails the test.
        Dim strFiles As String() = Directory.GetFiles(strFolder, strPattern)
        Assert.Single(strFiles)
        ' Using disposes the image and releases the file that Image.FromFile keeps open. The image
        ' must be 40 x 30 pixels.
        Using objImage As Image = Image.FromFile(strFiles(0))
            Assert.Equal(New Size(40, 30), objImage.Size)
        End Using
    End Sub
End Class
