''' <summary>
''' The Gemini add-in (006) as the program uses it, against the stand-in server.
''' </summary>
Public Class GeminiTests
    Implements IClassFixture(Of GeminiHost)

    ''' <summary>
    ''' xUnit builds one GeminiHost for this class and shares it, so every test here uses the same
    ''' add-in, server and data folder.
    ''' </summary>
    Private ReadOnly m_objHost As GeminiHost

    Public Sub New(ByVal objHost As GeminiHost)
        m_objHost = objHost
    End Sub

    <Fact>
    Public Sub SaveAndRestore_KeepsEverySetting()
        ' NewOutput passes the password through CryptHelper.Encrypt. It must be stored encrypted
        ' again on save and come back as plain text on restore.
        Dim objOutput As IOutput = m_objHost.NewOutput("p@ss")
        Dim colSaved As OutputValueCollection = m_objHost.AddIn.SerializeOutput(objOutput)
        Assert.NotEqual("p@ss", colSaved("Password", "").Value)

        Dim objRestored As IOutput = m_objHost.AddIn.DeserializeOutput(colSaved)
        Assert.Equal("p@ss", CType(objRestored, IOutputCredentials).Password)
        Assert.Equal(enumLoginType.FixedCredentials, CType(objRestored, IOutputCredentials).LoginType)
        Assert.Equal("shot", CType(objRestored, IOutputImageFormat).FileNameValue)
        ' Saving the restored output must give the same value under each name as the first save,
        ' and that includes the encrypted password.
        For Each objValue As OutputValue In m_objHost.AddIn.SerializeOutput(objRestored)
            Assert.Equal(colSaved(objValue.Name, Nothing).Value, objValue.Value)
        Next
    End Sub

    <Fact>
    Public Sub Send_NewIssue_CreatesIssueWithAttachment()
        ' The watcher in Send fills in the title of the send dialog and confirms it. Project 2 and
        ' item type 3 come from the output's last-used settings.
        Dim objResult As SendResult = m_objHost.Send(m_objHost.NewOutput(GeminiHost.PASSWORD), "SendIssueForm",
                                                     Sub(objForm)
                                                         GeminiHost.SetText(objForm, "txtTitle", "Crash on start")
                                                         objForm.DialogResult = DialogResult.OK
                                                     End Sub)
        Assert.Equal(enumSendResult.Success, objResult.Result)

        Dim colUpdated As OutputValueCollection = m_objHost.AddIn.SerializeOutput(objResult.UpdateOutput)
        Dim strIssueID As String = colUpdated("LastIssueID", Nothing).Value
        ' The issue ID is read from LastIssueID in the updated output, which the add-in sets after
        ' it creates the issue. The server keeps each issue as issues\<id>.xml.
        Dim xelIssue As XElement = XElement.Load(Path.Combine(m_objHost.DataFolder, "gemini", "issues", strIssueID & ".xml"))
        Assert.Equal("Crash on start", CStr(xelIssue.Element("IssueSummary")))
        Assert.Equal("2", CStr(xelIssue.Element("ProjectID")))
        Assert.Equal("3", CStr(xelIssue.Element("IssueType")))
        ' The attachment is named after FileNameValue, shot, with a png extension, and stored as
        ' 1-shot.png in the issue's folder.
        Assert.Equal("shot.png", CStr(xelIssue.Element("FileEN").Element("FileName")))
        Assert.True(File.Exists(Path.Combine(m_objHost.DataFolder, "gemini", "attachments", strIssueID, "1-shot.png")))
    End Sub

    <Fact>
    Public Sub Send_CommentOnMissingIssue_FailsWithItsMessage()
        Dim objResult As SendResult = m_objHost.Send(m_objHost.NewOutput(GeminiHost.PASSWORD), "SendIssueForm",
                                                     Sub(objForm)
                                                         ' Issue 999 does not exist on the server, so the
                                                         ' comment fails. The result message must equal the
                                                         ' language text that the resources give for 11185.
                                                         GeminiHost.Check(objForm, "optExistingIssue")
                                                         CType(objForm.Controls.Find("numIssueID", True)(0), NumericUpDown).Value = 999
                                                         GeminiHost.SetText(objForm, "txtComment", "Seen again")
                                                         objForm.DialogResult = DialogResult.OK
                                                     End Sub)
        Assert.Equal(enumSendResult.Failed, objResult.Result)
        Assert.Equal(LanguageRecources.Instance.GetText(11185), objResult.ResultMessage)
    End Sub

    <Fact>
    Public Sub Send_WrongPassword_AsksForLoginAgain()
        ' The server refuses the wrong password, so the login dialog opens in place of the send
        ' dialog. Cancelling it must end the send as Canceled.
        Dim objResult As SendResult = m_objHost.Send(m_objHost.NewOutput("wrong"), "frmOutputLogin",
                                                     Sub(objForm) objForm.DialogResult = DialogResult.Cancel)
        Assert.Equal(enumSendResult.Canceled, objResult.Result)
    End Sub

End Class
