' Lets the user set up, edit, store and use a bug-tracker output that sends a captured image to a
' web service, either as a new issue or as a comment on an existing one. CreateOutput and
' EditOutput build immutable clsOutputDoneDone instances from an options form. SendAsync runs off
' the UI thread: it logs in, loads projects and priorities, then shows the send form on the main
' thread through GetSendOptionsOnMainThread and uploads through ApiClient. It returns an updated
' output that remembers the login and the last-used IDs. SerializeOutput and DeserializeOutput
' convert that output to and from named text values, using matching defaults.
Imports MELVANIA.Core
Imports MELVANIA.Core.LanguageRecources
Imports MELVANIA.Core.Output
Imports MELVANIA.Output
Imports MELVANIA.Output.V2
Imports System.Web.Services.Protocols

Namespace MELVANIA.Output.Outputs.DoneDone
Partial Public Class OutputAddInDoneDone

    Inherits MELVANIA.Output.V2.OutputAddIn(Of clsOutputDoneDone, IOutputSendOptions)


#Region "Public Sub New"

    Public Sub New()
    End Sub

#End Region

#Region "AddIn Interface"

    ''' <summary>
    ''' Returns a constant GUID, so every call gives this add-in the same identity.
    ''' </summary>
    Protected Overrides ReadOnly Property ID() As System.Guid
        Get
            Return New Guid("848FE6E4-906B-4DA6-8B8B-3060B0EF7DD7")
        End Get
    End Property

    Protected Overrides ReadOnly Property Name() As String
        Get
            Return "DoneDone"
        End Get
    End Property

    Protected Overrides ReadOnly Property Category() As MELVANIA.Output.OutputCategory
        Get
            Return OutputCategory.BugTracker
        End Get
    End Property

    ''' <summary>
    ''' Uses the add-in name as the group name, so the group is labelled the same as the add-in
    ''' itself.
    ''' </summary>
    Protected Overrides ReadOnly Property GroupName() As String
        Get
            Return Name
        End Get
    End Property

    Protected Overrides ReadOnly Property Image64x32() As Image
        Get
            Return Icons.BitmapResources.GetDoneDoneBitmap64x32()
        End Get
    End Property

    Protected Overrides ReadOnly Property Image16x16() As Image
        Get
            Return Icons.BitmapResources.GetDoneDoneBitmap16x16()
        End Get
    End Property

    ''' <summary>
    ''' True lets an existing output be reopened through EditOutput.
    ''' </summary>
    Protected Overrides ReadOnly Property Editable() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' True lets several outputs of this kind exist side by side, each with its own server,
    ''' credentials and remembered IDs.
    ''' </summary>
    Protected Overrides ReadOnly Property MultiInstancePossible() As Boolean
        Get
            Return True
        End Get
    End Property

    Protected Overrides ReadOnly Property Description() As String
        Get
            ' Looked up through the language resources on each call, so the text follows the
            ' current UI language.
            Return LanguageRecources.Instance.GetText("Ausgabeziel_DoneDone_Beschreibung")
        End Get
    End Property

#End Region

#Region "Create / Edit"

    Protected Overrides Function CreateOutput(ByVal objFormOwner As System.Windows.Forms.IWin32Window) As clsOutputDoneDone
        Dim objOutput As clsOutputDoneDone

        ' Starts from defaults that DeserializeOutput also uses for missing values: proxy port
        ' 8080, on-demand login, fixed-text file name, PNG at quality 100, and opening the item in
        ' the browser. Every remembered ID starts at 1.
        objOutput = New clsOutputDoneDone(Me.Name, String.Empty, String.Empty, False, String.Empty, 8080, False, String.Empty, String.Empty, enumLoginType.OnDemand, String.Empty, String.Empty, enumFileNameType.FixedText, OutputHelper.GetDefaultFileNameText(), enumImageFormat.PNG, 100, True, 1, 1, 1, 1, 1)

        ' If the user cancels the form, EditOutput returns Nothing, so no output is created.
        Return EditOutput(objFormOwner, objOutput)
    End Function

    Protected Overrides Function EditOutput(ByVal objFormOwner As System.Windows.Forms.IWin32Window, ByVal objOutput As clsOutputDoneDone) As clsOutputDoneDone
        Using objForm As New frmOptionsDoneDone(objOutput)
            If objForm.ShowDialog(objFormOwner) = DialogResult.OK Then
                ' Only the settings shown on the form are taken from it. The five Last* IDs are
                ' copied from the incoming output, so editing the connection keeps the selections
                ' remembered from earlier sends.
                Return New clsOutputDoneDone(objForm.OutputName, objForm.URL, objForm.APIToken, objForm.UseProxy, objForm.ProxyAddress, objForm.ProxyPort, objForm.ProxyUseAuthentication, objForm.ProxyUserName, objForm.ProxyPassword, objForm.LoginType, objForm.UserName, objForm.Password, objForm.FileNameType, objForm.FileNameValue, objForm.ImageFormat, objForm.ImageQuality, objForm.OpenItemInBrowser, objOutput.LastProjectID, objOutput.LastPriorityID, objOutput.LastResolverID, objOutput.LastTesterID, objOutput.LastIssueID)
            Else
                ' Nothing tells the caller that the edit was cancelled and the old output stays
                ' unchanged.
                Return Nothing
            End If
        End Using
    End Function

#End Region

#Region "Send"

    Protected Overrides Function GetSendOptions(ByVal objFormOwner As System.Windows.Forms.IWin32Window, ByVal objOutput As clsOutputDoneDone, ByVal objImageData As ImageData, ByRef blnCancel As Boolean) As IOutputSendOptions
        ' No options are gathered here. The send form needs the project and priority lists, which
        ' SendAsync fetches first and then shows on the main thread itself.
        Return Nothing
    End Function

    Protected Overrides Sub SendAsync(ByVal objOutput As clsOutputDoneDone, ByVal objImageData As ImageData, ByVal objSendOptions As IOutputSendOptions, ByVal objSendResult As SendResult)
        ' Any failure ends in objSendResult rather than an exception. Each early exit sets Result
        ' (and usually ResultMessage) before returning.
        Try
            Dim objProjects As List(Of ProjectInfo)
            Dim objPriorities As List(Of PriorityInfo)

            objProjects = Nothing
            objPriorities = Nothing

            ' The same output is passed as both arguments. LoginHelper supplies the user name and
            ' password used by every ApiClient call below, and later the Remember* values stored
            ' in the updated output.
            Dim objLoginHelper As New LoginHelper(objOutput, objOutput)

            Dim objProxy As Net.WebProxy = OutputHelper.GetOutputProxy(objOutput)

            Dim blnProjectsSuccess As Boolean = False

            ' Retry loop. It is left only when both lookups succeed, when Login returns False
            ' (Canceled), or on a hard error (Failed). A login failure or a SoapException falls
            ' through to LoginFailed and a new Login attempt.
            Do Until blnProjectsSuccess
                If Not objLoginHelper.Login() Then
                    objSendResult.Result = enumSendResult.Canceled
                    Exit Sub
                End If

                Try
                    Dim strResultMessage As String
                    strResultMessage = String.Empty

                    Dim enuResult As ApiClient.ApiResult

                    ' enuResult and strResultMessage are filled in by the call. Priorities are
                    ' only requested after projects succeed.
                    objProjects = ApiClient.NetGetProjects(objOutput.URL, objProxy, objLoginHelper.UserName, objLoginHelper.Password, objOutput.APIToken, enuResult, strResultMessage)

                    Select Case enuResult
                        Case ApiClient.ApiResult.Success
                            objPriorities = ApiClient.NetGetPriorities(objOutput.URL, objProxy, objLoginHelper.UserName, objLoginHelper.Password, objOutput.APIToken, enuResult, strResultMessage)

                            Select Case enuResult
                                Case ApiClient.ApiResult.Success
                                    ' Exit Do is the only way out of the loop with both lists
                                    ' loaded.
                                    Exit Do

                                ' Even though the project lookup already succeeded, a login
                                ' failure here retries both lookups after a new Login.
                                Case ApiClient.ApiResult.LoginFailed
                                    'Do Nothing

                                Case ApiClient.ApiResult.Unknown
                                    ' An unknown result from the service ends the send and passes
                                    ' the service's message on.
                                    objSendResult.Result = enumSendResult.Failed
                                    objSendResult.ResultMessage = strResultMessage
                                    Exit Sub

                            End Select


                        Case ApiClient.ApiResult.LoginFailed
                            'Do Nothing

                        Case ApiClient.ApiResult.Unknown
                            objSendResult.Result = enumSendResult.Failed
                            objSendResult.ResultMessage = strResultMessage
                            Exit Sub

                    End Select
                Catch ex As SoapException
                    'Do Nothing!

                Catch ex As Net.WebException
                    objSendResult.Result = enumSendResult.Failed
                    objSendResult.ResultMessage = ex.Message
                    Exit Sub

                Catch ex As Exception
                    objSendResult.Result = enumSendResult.Failed
                    objSendResult.ResultMessage = ex.Message
                    Exit Sub
                End Try

                ' Reached only after a login failure or a SOAP fault. It is called before the next
                ' Login at the top of the loop.
                objLoginHelper.LoginFailed()
            Loop

            ' Eight slots, indexes 0 to 7, matching the eight parameters of
            ' GetSendOptionsOnMainThread. Slot 7 is left empty for the ByRef clsSendOptions, and
            ' the code reads it back after the call.
            Dim objInvokeParams As Object() = New Object(7) {}
            objInvokeParams(0) = objOutput
            objInvokeParams(1) = objImageData
            objInvokeParams(2) = objProxy
            objInvokeParams(3) = objLoginHelper.UserName
            objInvokeParams(4) = objLoginHelper.Password
            objInvokeParams(5) = objProjects
            objInvokeParams(6) = objPriorities

            ' The form has to be shown on the main thread because this method runs asynchronously.
            ' A False return means the user closed the form without OK, so the send is reported as
            ' Canceled.
            If Not CBool(MainThreadHelper.InvokeOnMainThread(New ShowSendOptionsDelegate(AddressOf GetSendOptionsOnMainThread), objInvokeParams)) Then
                objSendResult.Result = enumSendResult.Canceled
                Exit Sub
            End If

            ' Depends on the main-thread invocation having written the ByRef objSendOptions back
            ' into slot 7.
            Dim objSelectedOptions As clsSendOptions = CType(objInvokeParams(7), clsSendOptions)

            ' The image is encoded with the file name, format and quality chosen on the send form,
            ' not with the output's stored settings.
            Dim objImageFormat As New OutputImageFormat(objImageData.Image,
                                                        objSelectedOptions.FileName,
                                                        objSelectedOptions.ImageFormat,
                                                        objSelectedOptions.ImageQuality)

            Dim intOpenProjectID As Integer
            Dim intOpenPriorityID As Integer
            Dim intOpenResolverID As Integer
            Dim intOpenTesterID As Integer
            Dim intOpenIssueID As Integer


            Dim strOpenItemURL As String
            ' Overwritten in both branches below by the URL that ApiClient returns for the created
            ' or commented item.
            strOpenItemURL = objOutput.URL

            If objSelectedOptions.CreateNewIssue Then
                Dim strResultMessage As String
                strResultMessage = String.Empty

                Dim enuResult As ApiClient.ApiResult
                Dim intIssueID As Integer

                ' The new issue's number comes back through intIssueID. A result other than
                ' Success fails the whole send.
                strOpenItemURL = ApiClient.NetCreateNewProblem(objOutput.URL, objProxy, objLoginHelper.UserName, objLoginHelper.Password, objOutput.APIToken, objSelectedOptions.ProjectID, objSelectedOptions.PriorityID, objSelectedOptions.ResolverID, objSelectedOptions.TesterID, objSelectedOptions.Title, objSelectedOptions.Description, objImageFormat, enuResult, strResultMessage, intIssueID)

                Select Case enuResult
                    Case ApiClient.ApiResult.Success
                        ' After a new issue, all four selections chosen on the form become the
                        ' remembered defaults, along with the new issue number.
                        intOpenProjectID = objSelectedOptions.ProjectID
                        intOpenPriorityID = objSelectedOptions.PriorityID
                        intOpenResolverID = objSelectedOptions.ResolverID
                        intOpenTesterID = objSelectedOptions.TesterID

                        intOpenIssueID = intIssueID

                    Case Else
                        objSendResult.Result = enumSendResult.Failed
                        objSendResult.ResultMessage = strResultMessage
                        Exit Sub

                End Select
            Else
                Dim strResultMessage As String
                strResultMessage = String.Empty

                Dim enuResult As ApiClient.ApiResult

                ' Adding a comment selects only a project and an issue, so the priority, resolver
                ' and tester remembered earlier are carried forward below unchanged.
                strOpenItemURL = ApiClient.NetAddCommentToExistingProblem(objOutput.URL, objProxy, objLoginHelper.UserName, objLoginHelper.Password, objOutput.APIToken, objSelectedOptions.ProjectID, objSelectedOptions.IssueID, objSelectedOptions.Comment, objImageFormat, enuResult, strResultMessage)

                Select Case enuResult
                    Case ApiClient.ApiResult.Success
                        intOpenProjectID = objSelectedOptions.ProjectID
                        intOpenPriorityID = objOutput.LastPriorityID
                        intOpenResolverID = objOutput.LastResolverID
                        intOpenTesterID = objOutput.LastTesterID

                        intOpenIssueID = objSelectedOptions.IssueID

                    Case Else
                        objSendResult.Result = enumSendResult.Failed
                        objSendResult.ResultMessage = strResultMessage
                        Exit Sub

                End Select
            End If

            ' Built before the optional browser step. If opening the browser fails, UpdateOutput
            ' is still set even though Result becomes Failed. Login details come from
            ' LoginHelper's Remember* values, and everything else is copied from the current
            ' output.
            objSendResult.UpdateOutput = New clsOutputDoneDone(objOutput.Name, objOutput.URL, objOutput.APIToken, objOutput.UseProxy, objOutput.ProxyAddress, objOutput.ProxyPort, objOutput.ProxyUseAuthentication, objOutput.ProxyUserName, objOutput.ProxyPassword, objLoginHelper.RememberLoginType, objLoginHelper.RememberUserName, objLoginHelper.RememberPassword, objOutput.FileNameType, objOutput.FileNameValue, objOutput.ImageFormat, objOutput.ImageQuality, objOutput.OpenItemInBrowser, intOpenProjectID, intOpenPriorityID, intOpenResolverID, intOpenTesterID, intOpenIssueID)

            ' Decided by the send form's OpenIssueInBrowser choice for this send, not by the
            ' output's stored OpenItemInBrowser setting.
            If objSelectedOptions.OpenIssueInBrowser Then
                Dim strResultMessage As String
                strResultMessage = String.Empty

                ' A failure to open the browser fails the send, even though the upload itself has
                ' already succeeded.
                If Not BrowserHelper.OpenURLInDefaultBrowser(strOpenItemURL, strResultMessage) Then
                    objSendResult.Result = enumSendResult.Failed
                    objSendResult.ResultMessage = strResultMessage
                    Exit Sub
                End If
            End If

            objSendResult.Result = enumSendResult.Success
        Catch ex As UriFormatException
            objSendResult.Result = enumSendResult.Failed
            objSendResult.ResultMessage = LanguageRecources.Instance.GetText("Ausgabeziel_Allgemein_UngueltigeURL")
        Catch ex As Exception
            ' Unexpected exceptions, including any rethrown by GetSendOptionsOnMainThread, are
            ' logged and reported with their message.
            LogHelper.WriteLog(ex)
            objSendResult.Result = enumSendResult.Failed
            objSendResult.ResultMessage = ex.Message
        End Try
    End Sub

    Private Function GetSendOptionsOnMainThread(ByVal objOutput As clsOutputDoneDone, ByVal objImageData As ImageData, ByVal objProxy As Net.WebProxy, ByVal strUserName As String, ByVal strPassword As String, ByVal objProjects As List(Of ProjectInfo), ByVal objPriorities As List(Of PriorityInfo), ByRef objSendOptions As clsSendOptions) As Boolean
        Try
            ' Shown modally with no owner window. The form gets the proxy and credentials already
            ' validated by SendAsync, along with the loaded project and priority lists.
            Using objFormProject As New SendOptionsForm(objOutput, objImageData, objProxy, strUserName, strPassword, objProjects, objPriorities)
                If objFormProject.ShowDialog() = DialogResult.OK Then
                    ' The options are returned through the ByRef parameter and exist only when the
                    ' user confirmed with OK. ImageFormat and ImageQuality are read through
                    ' .Value.
                    objSendOptions = New clsSendOptions(objFormProject.CreateNewIssue, objFormProject.OpenIssueInBrowser, objFormProject.ProjectID, objFormProject.PriorityID, objFormProject.ResolverID, objFormProject.TesterID, objFormProject.Title, objFormProject.Description, objFormProject.IssueID, objFormProject.Comment, objFormProject.FileName, objFormProject.ImageFormat.Value, objFormProject.ImageQuality.Value, objFormProject.OpenItemInBrowser)

                    Return True
                Else
                    Return False
                End If
            End Using
        Catch ex As Exception
            LogHelper.WriteLog(ex)
            ' Logged here so main-thread errors are recorded, then rethrown so SendAsync's outer
            ' handler reports the send as Failed.
            Throw
        End Try
    End Function

#End Region

#Region "Serialize / Deserialize"

    ''' <summary>
    ''' Each setting is stored as a named string. Booleans and numbers go through CStr, and enums
    ''' are stored as their integer value. The proxy password and login password are passed through
    ''' CryptHelper.Encrypt, so only those two values are stored transformed.
    ''' </summary>
    Protected Overrides Function SerializeOutput(ByVal objOutput As clsOutputDoneDone) As OutputValueCollection
        Dim objOutputValues As New OutputValueCollection

        objOutputValues.Add(New OutputValue("Name", objOutput.Name))

        objOutputValues.Add(New OutputValue("URL", objOutput.URL))
        objOutputValues.Add(New OutputValue("APIToken", objOutput.APIToken))

        objOutputValues.Add(New OutputValue("UseProxy", CStr(objOutput.UseProxy)))
        objOutputValues.Add(New OutputValue("ProxyAddress", objOutput.ProxyAddress))
        objOutputValues.Add(New OutputValue("ProxyPort", CStr(objOutput.ProxyPort)))

        objOutputValues.Add(New OutputValue("ProxyUseAuthentication", CStr(objOutput.ProxyUseAuthentication)))
        objOutputValues.Add(New OutputValue("ProxyUserName", objOutput.ProxyUserName))
        objOutputValues.Add(New OutputValue("ProxyPassword", CryptHelper.Encrypt(objOutput.ProxyPassword)))

        ' Stored as an integer string so DeserializeOutput can turn it back into the enum with
        ' CType.
        objOutputValues.Add(New OutputValue("LoginType", CStr(CInt(objOutput.LoginType))))
        objOutputValues.Add(New OutputValue("UserName", objOutput.UserName))
        objOutputValues.Add(New OutputValue("Password", CryptHelper.Encrypt(objOutput.Password)))

        objOutputValues.Add(New OutputValue("FileNameType", CStr(CInt(objOutput.FileNameType))))
        objOutputValues.Add(New OutputValue("FileNameValue", objOutput.FileNameValue))
        objOutputValues.Add(New OutputValue("ImageFormat", CStr(CInt(objOutput.ImageFormat))))
        objOutputValues.Add(New OutputValue("ImageQuality", CStr(objOutput.ImageQuality)))

        objOutputValues.Add(New OutputValue("OpenItemInBrowser", CStr(objOutput.OpenItemInBrowser)))

        objOutputValues.Add(New OutputValue("LastProjectID", CStr(objOutput.LastProjectID)))
        objOutputValues.Add(New OutputValue("LastPriorityID", CStr(objOutput.LastPriorityID)))
        objOutputValues.Add(New OutputValue("LastResolverID", CStr(objOutput.LastResolverID)))
        objOutputValues.Add(New OutputValue("LastTesterID", CStr(objOutput.LastTesterID)))
        ' The remembered IDs are saved, so the send form can offer the last project and issue
        ' again in a later session.
        objOutputValues.Add(New OutputValue("LastIssueID", CStr(objOutput.LastIssueID)))

        Return objOutputValues
    End Function

    Protected Overrides Function DeserializeOutput(ByVal objOutputValues As OutputValueCollection) As clsOutputDoneDone
        ' Each lookup supplies a default for missing keys, matching CreateOutput: the add-in name,
        ' port 8080, on-demand login, fixed-text file name, PNG at quality 100, open in browser,
        ' and IDs of 1. Enum defaults use CStr of the enum, which gives the same integer text that
        ' SerializeOutput writes. The two passwords are run through CryptHelper.Decrypt to reverse
        ' the encryption applied on save.
        Return New clsOutputDoneDone(objOutputValues("Name", Me.Name).Value,
                                     objOutputValues("URL", "").Value,
                                     objOutputValues("APIToken", "").Value,
                                     CBool(objOutputValues("UseProxy", CStr(False)).Value),
                                     objOutputValues("ProxyAddress", "").Value,
                                     CInt(objOutputValues("ProxyPort", CStr(8080)).Value),
                                     CBool(objOutputValues("ProxyUseAuthentication", CStr(False)).Value),
                                     objOutputValues("ProxyUserName", String.Empty).Value,
                                     CryptHelper.Decrypt(objOutputValues("ProxyPassword", String.Empty).Value),
                                     CType(objOutputValues("LoginType", CStr(enumLoginType.OnDemand)).Value, enumLoginType),
                                     objOutputValues("UserName", "").Value,
                                     CryptHelper.Decrypt(objOutputValues("Password", "").Value),
                                     CType(objOutputValues("FileNameType", CStr(enumFileNameType.FixedText)).Value, enumFileNameType),
                                     objOutputValues("FileNameValue", OutputHelper.GetDefaultFileNameText()).Value,
                                     CType(objOutputValues("ImageFormat", CStr(enumImageFormat.PNG)).Value, enumImageFormat),
                                     CInt(objOutputValues("ImageQuality", CStr(100)).Value),
                                     CBool(objOutputValues("OpenItemInBrowser", CStr(True)).Value),
                                     CInt(objOutputValues("LastProjectID", CStr(1)).Value),
                                     CInt(objOutputValues("LastPriorityID", CStr(1)).Value),
                                     CInt(objOutputValues("LastResolverID", CStr(1)).Value),
                                     CInt(objOutputValues("LastTesterID", CStr(1)).Value),
                                     CInt(objOutputValues("LastIssueID", CStr(1)).Value))
    End Function

#End Region

End Class
End Namespace
