Imports System.Net

''' <summary>
''' The BugTracker.NET add-in as the host runs it: found by OutputLoader, saved and restored, sending to the
''' stand-in server.
''' </summary>
Public Class BugTrackerNetTests

    Private ReadOnly m_strBaseUrl As String
    Private ReadOnly m_objAddIn As MELVANIA.Output.V2.IOutputAddIn

    Public Sub New()
        m_strBaseUrl = AddInHost.Enter()
        m_objAddIn = AddInHost.GetAddIn("BugTracker.NET")
    End Sub

    Private Function GetOutput(intLoginType As enumLoginType, strPassword As String) As IOutput
        Dim objValues As New OutputValueCollection
        objValues.Add(New OutputValue("URL", m_strBaseUrl & "btnet"))
        objValues.Add(New OutputValue("LoginType", CStr(CInt(intLoginType))))
        objValues.Add(New OutputValue("UserName", AddInHost.USER))
        objValues.Add(New OutputValue("Password", CryptHelper.Encrypt(strPassword)))
        objValues.Add(New OutputValue("OpenItemInBrowser", "False"))
        Return m_objAddIn.DeserializeOutput(objValues)
    End Function

    <Fact>
    Public Sub FoundThroughOutputLoader_SaveRestoreKeepsValuesAndEncryptsPasswords()
        Assert.NotNull(m_objAddIn)
        Assert.Equal(OutputCategory.BugTracker, m_objAddIn.Category)

        ' The stored password must differ from the plain text, yet deserialising must give it
        ' back, so the add-in encrypts on save and decrypts on load; login type and URL must
        ' survive the same round trip.
        Dim objValues As OutputValueCollection = m_objAddIn.SerializeOutput(GetOutput(enumLoginType.FixedCredentials, PASSWORD))
        Assert.NotEqual(PASSWORD, objValues("Password", "").Value)

        Dim objRestored As MELVANIA.Core.IOutputCredentials = CType(m_objAddIn.DeserializeOutput(objValues), MELVANIA.Core.IOutputCredentials)
        Assert.Equal(PASSWORD, objRestored.Password)
        Assert.Equal(enumLoginType.FixedCredentials, objRestored.LoginType)
        Assert.Equal(m_strBaseUrl & "btnet", CType(objRestored, MELVANIA.Core.IOutputURL).URL)
    End Sub

    Private Function Send(objOutput As IOutput, blnNewBug As Boolean) As SendResult
        Dim objImageData As New ImageData(New Bitmap(40, 20), "shot", "", Date.Now, Date.Now)
        ' The answer is queued before GetSendOptions because that call shows SendOptionsForm
        ' modally and returns only when it closes; the Windows Forms timer behind Answer ticks in
        ' the dialog's message loop on this thread, picks the option, types the comment and clicks
        ' Send.
        AddInHost.Answer("SendOptionsForm",
            Sub(objForm)
                CType(objForm.Controls.Find(If(blnNewBug, "optNewBug", "optExistingBug"), True)(0), RadioButton).Checked = True
                objForm.Controls.Find("txtComment", True)(0).Text = "from the test"
                AddInHost.Click(objForm, "cmdSend")
            End Sub)
        Dim blnCancel As Boolean = False
        Dim objSendOptions As IOutputSendOptions = m_objAddIn.GetSendOptions(Nothing, objOutput, objImageData, blnCancel)
        Assert.False(blnCancel)

        Dim objResult As New SendResult
        ' The result is read as soon as SendAsync returns, so these tests expect the send to be
        ' finished by then.
        m_objAddIn.SendAsync(objOutput, objImageData, objSendOptions, objResult)
        Return objResult
    End Function

    <Fact>
    Public Sub Send_CreatesBugOnServer_UpdateOutputCarriesItsID()
        Dim objResult As SendResult = Send(GetOutput(enumLoginType.FixedCredentials, PASSWORD), True)

        Assert.Equal(enumSendResult.Success, objResult.Result)
        Dim objUpdated As OutputValueCollection = m_objAddIn.SerializeOutput(objResult.UpdateOutput)
        Dim strBugID As String = objUpdated("LastBugID", "").Value
        Using objClient As New WebClient
            Assert.Contains("from the test", objClient.DownloadString(m_strBaseUrl & "btnet/edit_bug.aspx?id=" & strBugID))
        End Using

        ' A second send from the updated output, this time to the existing bug, must leave
        ' LastBugID unchanged, so it went to the same bug.
        Dim objSecond As SendResult = Send(objResult.UpdateOutput, False)
        Assert.Equal(enumSendResult.Success, objSecond.Result)
        Assert.Equal(strBugID, m_objAddIn.SerializeOutput(objSecond.UpdateOutput)("LastBugID", "").Value)
    End Sub

    <Fact>
    Public Sub Send_WrongPasswordLeadsToAnotherLogin()
        Dim objLoginShown As Func(Of Boolean) = Nothing
        Dim objImageData As New ImageData(New Bitmap(40, 20), "shot", "", Date.Now, Date.Now)
        Dim objOutput As IOutput = GetOutput(enumLoginType.FixedCredentials, "wrong")
        AddInHost.Answer("SendOptionsForm", Sub(objForm) AddInHost.Click(objForm, "cmdSend"))
        Dim objSendOptions As IOutputSendOptions = m_objAddIn.GetSendOptions(Nothing, objOutput, objImageData, False)

        ' The wrong password makes the server refuse the login, and the add-in must then ask again
        ' through frmOutputLogin; cancelling that dialog must end the send as Canceled, and the
        ' flag checked below proves the dialog appeared.
        objLoginShown = AddInHost.Answer("frmOutputLogin", Sub(objForm) AddInHost.Click(objForm, "cmdCancel"))
        Dim objResult As New SendResult
        m_objAddIn.SendAsync(objOutput, objImageData, objSendOptions, objResult)

        Assert.True(objLoginShown())
        Assert.Equal(enumSendResult.Canceled, objResult.Result)
    End Sub

End Class
