' The Jira output add-in: it registers a bug-tracker output that can exist more than once, edits
' its settings in the default output edit form, stores them as name/value text pairs and sends an
' image to Jira. Sending is one loop: log in, fetch projects and project issue types, show the
' issue form on the main thread, then create a new issue or comment on an existing one, and
' finally upload the image as an attachment. A LoginFailed result from any REST call tells the
' login helper and restarts the loop at the login, while Failed ends the send with the REST error
' message. After a successful pass the output is rebuilt with the used project key, issue type and
' issue number and handed back through the send result, and the issue page may then be opened in
' the browser.
Imports MELVANIA.Core
Imports MELVANIA.Core.Output
Imports MELVANIA.Output.V2
Imports Icons

Namespace MELVANIA.Output.Outputs.Jira

    ''' <summary>
    ''' Class to add the output to the output list in MELVANIA.UI
    ''' </summary>
    Partial Public Class OutputAddInJira
        Inherits MELVANIA.Output.V2.OutputAddIn(Of OutputJira, IOutputSendOptions)

        Protected Overrides ReadOnly Property ID As Guid
            Get
                ' A fixed value, so this add-in reports the same ID on every run.
                Return New Guid("b8b83183-11b9-46df-8f39-eb9ef855cbd5")
            End Get
        End Property

        Protected Overrides ReadOnly Property Name As String
            Get
                ' Name and GroupName both return the same constant.
                Return Jira_BugTracker_Name
            End Get
        End Property

        Protected Overrides ReadOnly Property Category() As OutputCategory
            Get
                Return OutputCategory.BugTracker
            End Get
        End Property

        Protected Overrides ReadOnly Property GroupName As String
            Get
                Return Jira_BugTracker_Name
            End Get
        End Property

        Protected Overrides ReadOnly Property Image64x32 As Image
            Get
                Return BitmapResources.GetJiraBitmap64x32()
            End Get
        End Property

        Protected Overrides ReadOnly Property Image16x16 As Image
            Get
                Return BitmapResources.GetJiraBitmap16x16()
            End Get
        End Property

        Protected Overrides ReadOnly Property [Editable] As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides ReadOnly Property MultiInstancePossible As Boolean
            Get
                ' More than one Jira output can be set up, each with its own URL, login and
                ' last-used issue.
                Return True
            End Get
        End Property

        Protected Overrides ReadOnly Property Description As String
            Get
                Return LanguageRecources.Instance.GetText("DESCRIPTION_BUGTRACKER_JIRA")
            End Get
        End Property

        Protected Overrides Function CreateOutput(ByVal objFormOwner As IWin32Window) As OutputJira
            ' Starting values: empty URL, no proxy with port 8080, OnDemand login, fixed-text file
            ' name, PNG at quality 100, open in browser, no last project, issue type 0 and issue
            ' number 1. They are the same as the fallbacks in DeserializeOutput. The output is
            ' only created if the edit dialog is confirmed.
            Dim objOutput As New OutputJira(Name, String.Empty, False, String.Empty, 8080, False, String.Empty, String.Empty, Core.enumLoginType.OnDemand, String.Empty, String.Empty, Core.enumFileNameType.FixedText, OutputHelper.GetDefaultFileNameText, Core.enumImageFormat.Png, 100, True, String.Empty, 0, 1)
            Return EditOutput(objFormOwner, objOutput)
        End Function

        Protected Overrides Function EditOutput(ByVal objFormOwner As IWin32Window, ByVal objOutput As OutputJira) As OutputJira

            Using objFormOutputEdit As New frmOutputEditDefault(objOutput, Jira_BugTracker_Name, False)
                If objFormOutputEdit.ShowDialog(objFormOwner) = DialogResult.OK Then
                    ' Only connection, login, file and image settings come from the form.
                    ' LastProjectKey, LastIssueTypeID and LastIssueID are copied from the old
                    ' output, so editing keeps the values saved by the last send.
                    Return New OutputJira(objFormOutputEdit.OutputName, objFormOutputEdit.URL, objFormOutputEdit.UseProxy, objFormOutputEdit.ProxyAddress, objFormOutputEdit.ProxyPort, objFormOutputEdit.ProxyUseAuthentication, objFormOutputEdit.ProxyUserName, objFormOutputEdit.ProxyPassword, objFormOutputEdit.LoginType, objFormOutputEdit.UserName, objFormOutputEdit.Password, objFormOutputEdit.FileNameType, objFormOutputEdit.FileNameValue, objFormOutputEdit.ImageFormat, objFormOutputEdit.ImageQuality, objFormOutputEdit.OpenItemInBrowser, objOutput.LastProjectKey, objOutput.LastIssueTypeID, objOutput.LastIssueID)
                End If

                ' Cancelling the dialog returns Nothing, and no new or changed output is made.
                Return Nothing
            End Using

        End Function

        Protected Overrides Function GetSendOptions(ByVal objFormOwner As IWin32Window, ByVal objOutput As OutputJira, ByVal objImageData As ImageData, ByRef blnCancel As Boolean) As IOutputSendOptions
            ' Jira send options are not collected here. SendAsync collects them itself once
            ' projects and issue types have been fetched, because the issue form needs both.
            Return Nothing
        End Function

        Protected Overrides Function SerializeOutput(ByVal objOutput As OutputJira) As OutputValueCollection
            ' Every value is stored as text. Booleans and integers go through CStr, enums are
            ' stored as their integer value, and both passwords are passed through
            ' CryptHelper.Encrypt.
            Dim objOutputValues As New OutputValueCollection
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_NAME, objOutput.Name))
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_URL, objOutput.URL))
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_USE_PROXY, CStr(objOutput.UseProxy)))
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_PROXY_ADDRESS, objOutput.ProxyAddress))
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_PROXY_PORT, CStr(objOutput.ProxyPort)))
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_PROXY_USE_AUTHENTICATION, CStr(objOutput.ProxyUseAuthentication)))
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_PROXY_USER_NAME, objOutput.ProxyUserName))
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_PROXY_PASSWORD, CryptHelper.Encrypt(objOutput.ProxyPassword)))
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_LOGIN_TYPE, CStr(CInt(objOutput.LoginType))))
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_USERNAME, objOutput.UserName))
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_PASSWORD, CryptHelper.Encrypt(objOutput.Password)))

            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_FILE_NAME_TYPE, CStr(CInt(objOutput.FileNameType))))
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_FILE_NAME_VALUE, objOutput.FileNameValue))

            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_IMAGE_FORMAT, CStr(CInt(objOutput.ImageFormat))))
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_IMAGE_QUALITY, CStr(objOutput.ImageQuality)))

            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_OPEN_ITEM_IN_BROWSER, CStr(objOutput.OpenItemInBrowser)))

            ' These three values change after each successful send, when SendAsync puts a rebuilt
            ' output into UpdateOutput.
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_LAST_POROJECT_KEY, objOutput.LastProjectKey))
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_LAST_ISSUE_TYPE_ID, CStr(objOutput.LastIssueTypeID)))
            objOutputValues.Add(New OutputValue(OUTPUT_OPTION_LAST_ISSUE_ID, CStr(objOutput.LastIssueID)))

            Return objOutputValues
        End Function

        Protected Overrides Function DeserializeOutput(ByVal objOutputValues As OutputValueCollection) As OutputJira

            ' Each lookup passes a fallback for a key that is not stored, and these fallbacks
            ' equal the CreateOutput defaults. Stored text is converted back with CBool, CInt and
            ' CType to the enum, so each value has to parse as it was written by SerializeOutput.
            ' Both passwords are decrypted.
            Return New OutputJira(objOutputValues(OUTPUT_OPTION_NAME, Name).Value,
                                  objOutputValues(OUTPUT_OPTION_URL, "").Value,
                                  CBool(objOutputValues(OUTPUT_OPTION_USE_PROXY, CStr(False)).Value),
                                  objOutputValues(OUTPUT_OPTION_PROXY_ADDRESS, "").Value,
                                  CInt(objOutputValues(OUTPUT_OPTION_PROXY_PORT, CStr(8080)).Value),
                                  CBool(objOutputValues(OUTPUT_OPTION_PROXY_USE_AUTHENTICATION, CStr(False)).Value),
                                  objOutputValues(OUTPUT_OPTION_PROXY_USER_NAME, String.Empty).Value,
                                  CryptHelper.Decrypt(objOutputValues(OUTPUT_OPTION_PROXY_PASSWORD, String.Empty).Value),
                                  CType(CInt(objOutputValues(OUTPUT_OPTION_LOGIN_TYPE, CStr(enumLoginType.OnDemand)).Value), enumLoginType),
                                  objOutputValues(OUTPUT_OPTION_USERNAME, "").Value,
                                  CryptHelper.Decrypt(objOutputValues(OUTPUT_OPTION_PASSWORD, "").Value),
                                  CType(CInt(objOutputValues(OUTPUT_OPTION_FILE_NAME_TYPE, CStr(enumFileNameType.FixedText)).Value), enumFileNameType),
                                  objOutputValues(OUTPUT_OPTION_FILE_NAME_VALUE, OutputHelper.GetDefaultFileNameText).Value,
                                  CType(CInt(objOutputValues(OUTPUT_OPTION_IMAGE_FORMAT, CStr(enumImageFormat.Png)).Value), enumImageFormat),
                                  CInt(objOutputValues(OUTPUT_OPTION_IMAGE_QUALITY, CStr(100)).Value),
                                  CBool(objOutputValues(OUTPUT_OPTION_OPEN_ITEM_IN_BROWSER, CStr(True)).Value),
                                  objOutputValues(OUTPUT_OPTION_LAST_POROJECT_KEY, String.Empty).Value,
                                  CInt(objOutputValues(OUTPUT_OPTION_LAST_ISSUE_TYPE_ID, CStr(0)).Value),
                                  CInt(objOutputValues(OUTPUT_OPTION_LAST_ISSUE_ID, CStr(1)).Value))
        End Function

        Protected Overrides Sub SendAsync(ByVal objOutput As OutputJira, ByVal objImageData As ImageData, ByVal objSendOptions As IOutputSendOptions, ByVal objSendResult As SendResult)

            Try

                Dim objLoginHelper As New LoginHelper(objOutput, objOutput)
                ' The proxy is built once from the output settings and reused for every REST call
                ' in the loop, including every retry.
                Dim objProxy As Net.WebProxy = Core.OutputHelper.GetOutputProxy(objOutput)
                ' The project key stays empty until the form has been confirmed. It is saved as
                ' LastProjectKey.
                Dim strProjectKey As String = String.Empty
                Dim objResult As JiraRestClient.JiraResult
                Dim strErrorMessage As String
                Dim blnOpenItemInBrowser As Boolean
                Dim strIssueID As String
                Dim intIssueTypeID As Integer

                ' Each pass starts with the login. A LoginFailed result anywhere below restarts
                ' the whole sequence, including the form. Exit Do is reached only after the
                ' attachment upload has succeeded.
                Do

                    'LOGIN
                    If Not objLoginHelper.Login Then
                        ' If the login is declined, the send counts as cancelled, not failed.
                        objSendResult.Result = enumSendResult.Canceled
                        Return
                    End If

                    ' The message is cleared at the start of every pass, so a failed call never
                    ' reports the text of an earlier pass.
                    strErrorMessage = String.Empty

                    'GET PROJECTS
                    Dim objProjects As List(Of JiraRestProject) = JiraRestClient.GetProjects(objOutput.URL, objProxy, objLoginHelper.UserName, objLoginHelper.Password, objResult, strErrorMessage)

                    ' No Case Else is needed. JiraResult has only three distinct values, because
                    ' InvalidUsernameOrPassword equals LoginFailed, so all results are handled.
                    Select Case objResult
                        Case JiraRestClient.JiraResult.Success
                            'do nothing, continue
                        Case JiraRestClient.JiraResult.LoginFailed
                            objLoginHelper.LoginFailed()
                            Continue Do
                        Case JiraRestClient.JiraResult.Failed
                            'exit function
                            objSendResult.Result = enumSendResult.Failed
                            objSendResult.ResultMessage = strErrorMessage
                            Return
                    End Select

                    'GET PROJECT ISSUE TYPES
                    Dim objProjectsResponse As JiraProjectsResponse = JiraRestClient.GetProjectIssueTypes(objOutput.URL, objProxy, objLoginHelper.UserName, objLoginHelper.Password, objResult, strErrorMessage)

                    Select Case objResult
                        Case JiraRestClient.JiraResult.Success
                            'do nothing, continue
                        Case JiraRestClient.JiraResult.LoginFailed
                            objLoginHelper.LoginFailed()
                            Continue Do
                        Case JiraRestClient.JiraResult.Failed
                            'exit function
                            objSendResult.Result = enumSendResult.Failed
                            objSendResult.ResultMessage = strErrorMessage
                            Return
                    End Select

                    'SHOW EDIT OPTIONS FORM
                    Dim objData As Object() = {objOutput, objImageData, objProjects, objProjectsResponse, Nothing}
                    ' The form is shown through MainThreadHelper so it runs on the main thread.
                    ' objData holds the delegate arguments in order, and its fifth slot stands for
                    ' the ByRef options parameter.
                    If Not CBool(MainThreadHelper.InvokeOnMainThread(New SendAsync_EditOptionsDelegate(AddressOf SendAsync_EditOptions), objData)) Then
                        'user has cancelled the form
                        objSendResult.Result = enumSendResult.Canceled
                        Return
                    End If

                    'get options
                    Dim objOptions As IssueSendOptions = CType(objData(4), IssueSendOptions)
                    strProjectKey = objOptions.GetProjectKey()

                    blnOpenItemInBrowser = objOptions.OpenItemInBrowser
                    ' The image, file name, format and quality are fixed before the branch, so the
                    ' same attachment is uploaded for a new issue and for an existing one.
                    Dim objImageFormatOptions As New OutputImageFormat(objImageData.Image, objOptions.GetFileName(), objOptions.ImageFormat, objOptions.ImageQuality)

                    ' IsNewIssue chooses between creating a new issue and adding to the existing
                    ' issue chosen in the form.
                    If objOptions.IsNewIssue() Then
                        'CREATE NEW ISSUE
                        intIssueTypeID = objOptions.GetIssueTypeID()

                        ' For a new issue, the key returned by CreateIssue becomes strIssueID.
                        ' This key is used for the upload, the browser URL and the issue number
                        ' parsed after the loop.
                        strIssueID = JiraRestClient.CreateIssue(objOutput.URL, objProxy, objLoginHelper.UserName, objLoginHelper.Password, objOptions.GetProjectKey(), intIssueTypeID, objOptions.Summary, objOptions.Description, objResult, strErrorMessage)

                        Select Case objResult
                            Case JiraRestClient.JiraResult.Success
                                'do nothing, continue
                            Case JiraRestClient.JiraResult.LoginFailed
                                objLoginHelper.LoginFailed()
                                Continue Do
                            Case JiraRestClient.JiraResult.Failed
                                'exit function
                                objSendResult.Result = enumSendResult.Failed
                                objSendResult.ResultMessage = strErrorMessage
                                Return
                        End Select

                    Else
                        'SET EXISTING ISSUE INFOS
                        intIssueTypeID = objOutput.LastIssueTypeID
                        ' The key is the project key, then JiraSeparator, then the issue number.
                        ' The number is later recovered by splitting this key on '-'.
                        strIssueID = objOptions.GetProjectKey() & JiraSeparator & CStr(objOptions.IssueID)

                        'ADD COMMENT
                        If Not String.IsNullOrEmpty(objOptions.Comment) Then

                            JiraRestClient.AddComment(objOutput.URL, objProxy, objLoginHelper.UserName, objLoginHelper.Password, strIssueID, objOptions.Comment, objResult, strErrorMessage)

                            Select Case objResult
                                Case JiraRestClient.JiraResult.Success
                                    'do nothing, continue
                                Case JiraRestClient.JiraResult.LoginFailed
                                    objLoginHelper.LoginFailed()
                                    Continue Do
                                Case JiraRestClient.JiraResult.Failed
                                    'exit function
                                    objSendResult.Result = enumSendResult.Failed
                                    objSendResult.ResultMessage = strErrorMessage
                                    Return
                            End Select

                        End If

                    End If

                    ' Runs in both branches. strIssueID is the new or the existing issue key.
                    JiraRestClient.UploadAttachment(objOutput.URL, objProxy, objLoginHelper.UserName, objLoginHelper.Password, strIssueID, objImageFormatOptions, objResult, strErrorMessage)

                    Select Case objResult
                        Case JiraRestClient.JiraResult.Success
                            'do nothing, continue
                        Case JiraRestClient.JiraResult.LoginFailed
                            objLoginHelper.LoginFailed()
                            Continue Do
                        Case JiraRestClient.JiraResult.Failed
                            'exit function
                            objSendResult.Result = enumSendResult.Failed
                            objSendResult.ResultMessage = strErrorMessage
                            Return
                    End Select

                    Exit Do

                Loop

                ' Takes the text after the first '-' as the issue number. For example, "ABC-42"
                ' gives 42.
                Dim intIssueID As Integer = CInt(strIssueID.Split("-"c)(1))

                'SAVE PROJECT KEY AND ISSUE ID
                objSendResult.UpdateOutput = New OutputJira(objOutput.Name, objOutput.URL, objOutput.UseProxy, objOutput.ProxyAddress, objOutput.ProxyPort, objOutput.ProxyUseAuthentication, objOutput.ProxyUserName, objOutput.ProxyPassword, objLoginHelper.RememberLoginType, objLoginHelper.RememberUserName, objLoginHelper.RememberPassword, objOutput.FileNameType, objOutput.FileNameValue, objOutput.ImageFormat, objOutput.ImageQuality, objOutput.OpenItemInBrowser, strProjectKey, intIssueTypeID, intIssueID)

                If blnOpenItemInBrowser Then
                    Dim strError As String = String.Empty
                    ' For example, the output URL followed by "/browse/ABC-42".
                    Dim strURL As String = objOutput.URL & JiraUrlIssuePart & strIssueID
                    ' If the browser cannot be opened, the send is reported as Failed, even though
                    ' the issue and its attachment have already been sent.
                    If Not BrowserHelper.OpenURLInDefaultBrowser(strURL, strError) Then
                        objSendResult.Result = enumSendResult.Failed
                        objSendResult.ResultMessage = strError
                        Return
                    End If
                End If

                ' Success is set only after the loop and the optional browser step have both
                ' finished.
                objSendResult.Result = enumSendResult.Success

            Catch ex_uriFormat As UriFormatException
                objSendResult.Result = enumSendResult.Failed
                objSendResult.ResultMessage = LanguageRecources.Instance.GetText("ERROR_ENTER_VALID_URL")
            Catch ex As Exception
                LogHelper.WriteLog(ex)
                objSendResult.Result = enumSendResult.Failed
                objSendResult.ResultMessage = ex.Message
            End Try

        End Sub

        ''' <summary>
        ''' Runs on the main thread through the delegate in SendAsync. It returns True with
        ''' objOptions filled, or False on cancel. In that case objOptions is left unchanged, and
        ''' SendAsync reports Canceled.
        ''' </summary>
        Private Function SendAsync_EditOptions(ByVal objOutput As OutputJira, ByVal objImageData As ImageData, ByVal objProjects As List(Of JiraRestProject), ByVal objProjectsResponse As JiraProjectsResponse, ByRef objOptions As IssueSendOptions) As Boolean
            Try
                Using objForm As New IssueEditForm(objOutput, objImageData, objProjects, objProjectsResponse)
                    If objForm.ShowDialog() = DialogResult.OK Then

                        ' Takes .Value of the form's ImageFormat and ImageQuality, so both must
                        ' hold a value when the form is confirmed.
                        objOptions = New IssueSendOptions(objForm.GetNewIssue(),
                                                          objForm.GetProjectKey(),
                                                          objForm.GetIssueTypeID(),
                                                          objForm.Summary,
                                                          objForm.Description,
                                                          objForm.IssueID,
                                                          objForm.Comment,
                                                          objForm.FileName,
                                                          objForm.ImageFormat.Value,
                                                          objForm.ImageQuality.Value,
                                                          objForm.OpenItemInBrowser)

                        Return True
                    Else
                        Return False
                    End If
                End Using
            Catch ex As Exception
                ' The exception is logged and then rethrown unchanged, so the caller still sees
                ' the failure.
                LogHelper.WriteLog(ex)
                Throw
            End Try

        End Function

    End Class

End Namespace
