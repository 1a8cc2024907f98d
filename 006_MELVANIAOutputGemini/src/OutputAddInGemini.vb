' Registers a Gemini issue-tracker output with the add-in host and turns a captured image into a
' new Gemini issue or a comment on an existing one. CreateOutput builds an output with default
' settings and passes it through EditOutput's settings form. SerializeOutput and DeserializeOutput
' store and restore it as key-value pairs, and both must use the same keys. SendAsync logs in and
' retries until the server accepts the credentials, then has ShowIssueDialog run the issue form on
' the main thread. It uploads the image and hands back an updated output that carries the
' remembered login and the last issue used.
Partial Public Class OutputAddInGemini
    Inherits V2.OutputAddIn(Of clsOutputGemini, IOutputSendOptions)

#Region "Output Properties"

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' A unique ID to identify this output type
    ''' </summary>
    Protected Overrides Readonly Property ID() As System.Guid
        Get
            ' A new Guid is built on each read, but always from the same literal, so every read
            ' compares equal by value.
            Return New Guid("{51460dd2-3081-4976-813d-d780b28545d9}")
        End Get
    End Property

    ''' <summary>
    ''' The name of the output type
    ''' </summary>
    Protected Overrides Readonly Property Name() As String
        Get
            Return "Gemini"
        End Get
    End Property

    Protected Overrides ReadOnly Property Category As OutputCategory
        Get
            Return OutputCategory.BugTracker
        End Get
    End Property

    Protected Overrides ReadOnly Property GroupName As String
        Get
            ' Reuses Name, so the group caption is "Gemini", the same as the output type name.
            Return Name
        End Get
    End Property

    ''' <summary>
    ''' The image to show in the output list
    ''' </summary>
    Protected Overrides Readonly Property Image64x32() As System.Drawing.Image
        Get
            Return My.Resources.Output64
        End Get
    End Property
    Protected Overrides Readonly Property Image16x16() As System.Drawing.Image
        Get
            Return My.Resources.Output16
        End Get
    End Property

    ''' <summary>
    ''' Determines if the user can edit the properties of the output. 
    ''' Return false if only one static output can exist
    ''' </summary>
    Protected Overrides Readonly Property Editable() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Determines if the user can create multiple output objects
    ''' </summary>
    Protected Overrides Readonly Property MultiInstancePossible() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' A helptext wich describes the output. Will be shown in the settings MS
    ''' </summary>
    Protected Overrides ReadOnly Property Description As String
        Get
            ' The text is looked up from the language resources each time the property is read; it
            ' is not cached.
            Return Core.LanguageRecources.Instance.GetText(10867)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Creates a new output object
    ''' </summary>
    ''' <param name="objFormOwner"></param>
    Protected Overrides Function CreateOutput(objFormOwner As IWin32Window) As clsOutputGemini
        ' The last project, item type and issue IDs start at 1, and the proxy port starts at 8080;
        ' the same values are the fallbacks in DeserializeOutput.
        Dim objOutput As New clsOutputGemini(Name, String.Empty, False, String.Empty, 8080, False, String.Empty, String.Empty, Core.enumLoginType.FixedCredentials, String.Empty, String.Empty, Core.enumFileNameType.FixedText, Core.OutputHelper.GetDefaultFileNameText, Core.enumImageFormat.PNG, 100, blnOpenIssueInBrowser:=True, intLastProjectID:=1, intLastItemTypeID:=1, intLastIssueID:=1)
        ' A new output exists only if the user confirms the form; on cancel EditOutput returns
        ' Nothing, so nothing is created.
        Return EditOutput(objFormOwner, objOutput)
    End Function

    ''' <summary>
    ''' Called when the user edits an output (double click)
    ''' </summary>
    ''' <param name="objFormOwner"></param>
    ''' <param name="objOutput"></param>
    Protected Overrides Function EditOutput(objFormOwner As IWin32Window, objOutput As clsOutputGemini) As clsOutputGemini
        ' The string argument is the default URL the form offers.
        Using objForm As New Core.Output.frmOutputEditDefault(objOutput, "http://GEMINI:8080/gemini", False)
            If objForm.ShowDialog(objFormOwner) = DialogResult.OK Then
                ' A fresh object is returned instead of changing objOutput. The form does not edit
                ' the last project, item type and issue IDs, so they are copied from the existing
                ' output and survive the edit.
                Return New clsOutputGemini(objForm.OutputName, objForm.URL, objForm.UseProxy, objForm.ProxyAddress, objForm.ProxyPort, objForm.ProxyUseAuthentication, objForm.ProxyUserName, objForm.ProxyPassword, objForm.LoginType, objForm.UserName, objForm.Password, objForm.FileNameType, objForm.FileNameValue, objForm.ImageFormat, objForm.ImageQuality, objForm.OpenItemInBrowser, objOutput.LastProjectID, objOutput.LastItemTypeID, objOutput.LastIssueID)
            Else
                ' Nothing tells the caller the user cancelled and the existing output stays as it
                ' was.
                Return Nothing
            End If
        End Using
    End Function


    ''' <summary>
    ''' Return nothing if no settings are required.
    ''' </summary>
    ''' <param name="objFormOwner"></param>
    ''' <param name="objOutput"></param>
    ''' <param name="objImageData"></param>
    ''' <param name="blnCancel"></param>
    Protected Overrides Function GetSendOptions(objFormOwner As IWin32Window, objOutput As clsOutputGemini, objImageData As ImageData, ByRef blnCancel As Boolean) As IOutputSendOptions
        ' blnCancel is not touched, so sending goes on without a per-send options step.
        Return Nothing
    End Function

    ''' <summary>
    ''' Converts the output to key-value pairs. Will be called on save
    ''' </summary>
    ''' <param name="objOutput"></param>
    Protected Overrides Function SerializeOutput(objOutput As clsOutputGemini) As OutputValueCollection
        ' Each key written here must match the key read in DeserializeOutput character for
        ' character, including "ProxyUseautentication". If a key is renamed on one side only, that
        ' setting silently falls back to its default when loaded.
        Dim objValues As New OutputValueCollection
        objValues.Add(New OutputValue("OutputName", objOutput.Name))
        objValues.Add(New OutputValue("URL", objOutput.URL))
        objValues.Add(New OutputValue("ProxyUsage", objOutput.UseProxy))
        objValues.Add(New OutputValue("ProxyAddress", objOutput.ProxyAddress))
        objValues.Add(New OutputValue("ProxyPort", objOutput.ProxyPort))
        objValues.Add(New OutputValue("ProxyUseautentication", objOutput.ProxyUseAuthentication))
        objValues.Add(New OutputValue("ProxyUserName", objOutput.ProxyUserName))
        ' Both passwords are stored only in encrypted form; DeserializeOutput decrypts them with
        ' the matching CryptHelper.Decrypt.
        objValues.Add(New OutputValue("ProxyPassword", Core.CryptHelper.Encrypt(objOutput.ProxyPassword)))
        ' Enum settings are stored as their values and converted back with CInt when loaded.
        objValues.Add(New OutputValue("LoginType", objOutput.LoginType))
        objValues.Add(New OutputValue("UserName", objOutput.UserName))
        objValues.Add(New OutputValue("Password", Core.CryptHelper.Encrypt(objOutput.Password)))
        objValues.Add(New OutputValue("FileNameType", objOutput.FileNameType))
        objValues.Add(New OutputValue("FileNameValue", objOutput.FileNameValue))
        objValues.Add(New OutputValue("ImageFormat", objOutput.ImageFormat))
        objValues.Add(New OutputValue("ImageQuality", objOutput.ImageQuality))
        objValues.Add(New OutputValue("OpenIssueInBrowser", objOutput.OpenItemInBrowser))
        ' These three IDs are updated after each successful send through UpdateOutput, so saving
        ' them keeps the last issue choice between sessions.
        objValues.Add(New OutputValue("LastProjectID", objOutput.LastProjectID))
        objValues.Add(New OutputValue("LastItemTypeID", objOutput.LastItemTypeID))
        objValues.Add(New OutputValue("LastIssueID", objOutput.LastIssueID))
        Return objValues
    End Function

    ''' <summary>
    ''' Creates an output object again from key value pairs
    ''' </summary>
    ''' <param name="objOutputValues"></param>
    Protected Overrides Function DeserializeOutput(objOutputValues As OutputValueCollection) As clsOutputGemini
        ' Item(key, default) supplies the default when a key is missing. For example, a saved set
        ' without "ProxyPort" loads with port 8080, and one without "LastIssueID" loads with 1.
        ' Stored values are converted with CBool or CInt, so a value that cannot be converted
        ' throws here.
        Return New clsOutputGemini(objOutputValues.Item("OutputName", Name).Value,
                                               objOutputValues.Item("URL", "").Value,
                                               CBool(objOutputValues.Item("ProxyUsage", False).Value),
                                               objOutputValues.Item("ProxyAddress", "").Value,
                                               CInt(objOutputValues.Item("ProxyPort", 8080).Value),
                                               CBool(objOutputValues.Item("ProxyUseautentication", False).Value),
                                               objOutputValues.Item("ProxyUserName", String.Empty).Value,
                                               Core.CryptHelper.Decrypt(objOutputValues.Item("ProxyPassword", String.Empty).Value),
                                               CInt(objOutputValues.Item("LoginType", Core.enumLoginType.FixedCredentials).Value),
                                               objOutputValues.Item("UserName", "").Value,
                                               Core.CryptHelper.Decrypt(objOutputValues.Item("Password", "").Value),
                                               CInt(objOutputValues.Item("FileNameType", Core.enumFileNameType.FixedText).Value),
                                               objOutputValues.Item("FileNameValue", Core.OutputHelper.GetDefaultFileNameText).Value,
                                               CInt(objOutputValues.Item("ImageFormat", Core.enumImageFormat.PNG).Value),
                                               CInt(objOutputValues.Item("ImageQuality", 100).Value),
                                               CBool(objOutputValues.Item("OpenIssueInBrowser", True).Value),
                                               CInt(objOutputValues.Item("LastProjectID", 1).Value),
                                               CInt(objOutputValues.Item("LastItemTypeID", 1).Value),
                                               CInt(objOutputValues.Item("LastIssueID", 1).Value))
    End Function

    ''' <summary>
    ''' Will be called when the user clicks on "Send". Has to send the output
    ''' </summary>
    ''' <param name="objOutput"></param>
    ''' <param name="objImageData"></param>
    ''' <param name="objSendOptions"></param>
    ''' <param name="objSendResult"></param>
    Protected Overrides Sub SendAsync(objOutput As clsOutputGemini, objImageData As ImageData, objSendOptions As MELVANIA.Output.IOutputSendOptions, objSendResult As MELVANIA.Output.SendResult)
        ' Any exception not handled in the login loop ends up in the outer Catch, which logs it
        ' and reports Failed with the exception message.
        Try

            ' Login, LoginFailed and the Remember values all come from this one helper. The
            ' credentials that finally succeed in the loop are therefore the ones saved into
            ' UpdateOutput.
            Dim objLoginHelper As New Core.LoginHelper(objOutput, objOutput)

            ' Both stay Nothing until the loop exits with success; they are only used after the
            ' loop.
            Dim objGeminiServices As CounterSoft.Gemini.WebServices.ServiceManager = Nothing
            Dim objCurrentUser As CounterSoft.Gemini.Commons.Entity.UserEN = Nothing

            'loop until success, credentials failed or output cancelled
            Dim blnSuccess As Boolean = False
            ' Each pass asks for or reuses credentials and then tests them with a WhoAmI call.
            ' Only Login returning False, a bad URL or a network error leave the loop without
            ' success.
            While Not blnSuccess

                ' Login returning False is treated as the user giving up, so the send is reported
                ' as Canceled and no error message is set.
                If Not objLoginHelper.Login Then
                    objSendResult.Result = enumSendResult.Canceled
                    Exit Sub
                End If

                Try
                    ' Integrated authentication passes empty user name and password with the flag
                    ' True; every other login type passes the helper's current user name and
                    ' password.
                    If objLoginHelper.RememberLoginType = Core.enumLoginType.IntegratedAuthentication Then
                        objGeminiServices = New CounterSoft.Gemini.WebServices.ServiceManager(objOutput.URL, "", "", "", True)
                    Else
                        objGeminiServices = New CounterSoft.Gemini.WebServices.ServiceManager(objOutput.URL, objLoginHelper.UserName, objLoginHelper.Password, "", False)
                    End If
                    ' The proxy is set on both the users service and the issues service, because
                    ' these are the only services SendAsync calls.
                    objGeminiServices.UsersService.Proxy = Core.OutputHelper.GetOutputProxy(objOutput)
                    objGeminiServices.IssuesService.Proxy = Core.OutputHelper.GetOutputProxy(objOutput)

                    objCurrentUser = objGeminiServices.UsersService.WhoAmI

                    ' The login counts as accepted only when the server returns a user with an ID
                    ' above 0.
                    blnSuccess = objCurrentUser.UserID > 0
                Catch ex As UriFormatException
                    objSendResult.Result = enumSendResult.Failed
                    objSendResult.ResultMessage = Core.LanguageRecources.Instance.GetText(11125)
                    Exit Sub
                Catch ex As Net.WebException
                    objSendResult.Result = enumSendResult.Failed
                    objSendResult.ResultMessage = ex.Message
                    Exit Sub
                Catch ex As Exception
                    blnSuccess = False
                End Try

                ' LoginFailed runs before the next Login call, so the next pass of the loop can
                ' ask for credentials again.
                If Not blnSuccess Then objLoginHelper.LoginFailed()
            End While

            ' The array holds ShowIssueDialog's arguments in order. Slot 3 stands for its ByRef
            ' result, and the code reads that slot back after the call.
            Dim objArguments As Object() = New Object() {objOutput, objImageData, objGeminiServices, Nothing}

            ' The issue form is shown through the main thread helper rather than directly from
            ' this method. A False return, meaning the form was not confirmed, ends the send as
            ' Canceled.
            If Not CBool(Core.MainThreadHelper.InvokeOnMainThread(New MainThreadCallback(AddressOf ShowIssueDialog), objArguments)) Then
                objSendResult.Result = enumSendResult.Canceled
                Exit Sub
            End If

            Dim objResult As SendDialogResult = CType(objArguments(3), SendDialogResult)

            ' The image bytes, MIME type and file name are built from the choices made in the
            ' issue form, not from the output's stored defaults.
            Dim objOutputImageFormat As New Core.Output.OutputImageFormat(objImageData.Image, objResult.FileName, objResult.ImageFormat, objResult.ImageQuality)

            Dim objIssue As CounterSoft.Gemini.Commons.Entity.IssueEN

            If objResult.NewIssue Then
                objIssue = New CounterSoft.Gemini.Commons.Entity.IssueEN
                objIssue.ProjectID = objResult.ProjectID
                objIssue.IssueSummary = objResult.Title
                objIssue.IssueLongDesc = objResult.Description
                objIssue.ReportedBy = objCurrentUser.UserID
                objIssue.IssueType = objResult.ItemTypeID

                ' The returned issue replaces the local one, so the IssueID used for the
                ' attachment and the browser URL is the one the server assigned.
                objIssue = objGeminiServices.IssuesService.CreatePartialIssue(objIssue)

                Dim objAttachement As New CounterSoft.Gemini.Commons.Entity.FileEN
                objAttachement.IssueID = objIssue.IssueID
                objAttachement.ContentLength = objOutputImageFormat.ImageBytes.Length
                objAttachement.ContentType = objOutputImageFormat.MimeType
                objAttachement.FileData = objOutputImageFormat.ImageBytes
                objAttachement.ProjectID = objIssue.ProjectID
                objAttachement.FileName = objOutputImageFormat.FullFileName

                ' In the new-issue path the image is uploaded as a separate attachment after the
                ' issue exists, because it needs the new IssueID.
                objGeminiServices.IssuesService.CreateAttachment(objIssue.IssueID, objAttachement)
            Else
                objIssue = objGeminiServices.IssuesService.GetIssue(objResult.IssueID)

                ' A missing issue, or one whose ID differs from the one requested, fails the send
                ' before any comment is written.
                If IsNothing(objIssue) OrElse objIssue.IssueID <> objResult.IssueID Then
                    objSendResult.Result = enumSendResult.Failed
                    objSendResult.ResultMessage = Core.LanguageRecources.Instance.GetText(11185)
                    Exit Sub
                End If

                Dim objIssueComment As New CounterSoft.Gemini.Commons.Entity.IssueCommentEN

                objIssueComment.IssueID = objIssue.IssueID
                objIssueComment.UserID = objCurrentUser.UserID
                objIssueComment.Comment = objResult.Comment
                objIssueComment.ProjectID = objIssue.ProjectID

                Dim objAttachement As New CounterSoft.Gemini.Commons.Entity.FileEN
                objAttachement.IssueID = objIssue.IssueID
                objAttachement.ContentLength = objOutputImageFormat.ImageBytes.Length
                objAttachement.ContentType = objOutputImageFormat.MimeType
                objAttachement.FileData = objOutputImageFormat.ImageBytes
                objAttachement.ProjectID = objIssue.ProjectID
                objAttachement.FileName = objOutputImageFormat.FullFileName

                ' In the comment path the image travels inside the comment instead of going
                ' through CreateAttachment.
                objIssueComment.Attachment = objAttachement

                objGeminiServices.IssuesService.CreateComment(objIssue.IssueID, objIssueComment)
            End If

            ' This carries the credentials that worked and the project, item type and ID of the
            ' issue just used, so the host can persist them with the output. All other settings
            ' are copied unchanged.
            objSendResult.UpdateOutput = New clsOutputGemini(objOutput.Name, objOutput.URL, objOutput.UseProxy, objOutput.ProxyAddress, objOutput.ProxyPort, objOutput.ProxyUseAuthentication, objOutput.ProxyUserName, objOutput.ProxyPassword, objLoginHelper.RememberLoginType, objLoginHelper.RememberUserName, objLoginHelper.RememberPassword, objOutput.FileNameType, objOutput.FileNameValue, objOutput.ImageFormat, objOutput.ImageQuality, objOutput.OpenItemInBrowser, objIssue.ProjectID, objIssue.IssueType, objIssue.IssueID)

            If objResult.OpenInBrowser Then
                Dim strError As String = String.Empty

                ' For example, with ProjectID 3 and IssueID 42 the URL is the output URL followed
                ' by "#Project/Issues/3/42".
                Dim strURL As String = objOutput.URL & "#Project/Issues/" & objIssue.ProjectID.ToString & "/" & objIssue.IssueID.ToString
                ' strError is filled by the helper when the browser cannot be opened. The issue
                ' has already been written, yet the send is reported as Failed with that message.
                If Not Core.BrowserHelper.OpenURLInDefaultBrowser(strURL, strError) Then
                    objSendResult.Result = enumSendResult.Failed
                    objSendResult.ResultMessage = strError
                    Exit Sub
                End If
            End If

            ' Success is set only after the upload and the optional browser step have both
            ' finished without leaving early.
            objSendResult.Result = enumSendResult.Success
        Catch ex As Exception
            Core.LogHelper.WriteLog(ex)
            objSendResult.Result = enumSendResult.Failed
            objSendResult.ResultMessage = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the main thread at SendAsync's request and hands the user's choices back through the
    ''' ByRef objFormResults. It returns True only when the form is confirmed with OK. Exceptions
    ''' are logged and rethrown so the failure reaches the caller instead of looking like a cancel.
    ''' </summary>
    Private Function ShowIssueDialog(objOutputSend As clsOutputGemini, objImageDataSend As ImageData, objGeminiServicesSend As CounterSoft.Gemini.WebServices.ServiceManager, ByRef objFormResults As SendDialogResult) As Boolean
        Try
            Using objFormIssue As New SendIssueForm(objOutputSend, objImageDataSend, objGeminiServicesSend)
                ' The form is shown without an owner window, unlike the settings form in
                ' EditOutput.
                If objFormIssue.ShowDialog = DialogResult.OK Then
                    ' objFormResults is assigned only on OK; on cancel it keeps whatever value was
                    ' passed in.
                    objFormResults = New SendDialogResult(objFormIssue.NewIssue, objFormIssue.ProjectID, objFormIssue.ItemTypeID, objFormIssue.Title, objFormIssue.Description, objFormIssue.IssueID, objFormIssue.Comment, objFormIssue.FileName, objFormIssue.ImageFormat, objFormIssue.ImageQuality, objFormIssue.OpenItemInBrowser)
                    Return True
                Else
                    Return False
                End If
            End Using
        Catch ex As Exception
            Core.LogHelper.WriteLog(ex)
            Throw
        End Try

    End Function
End Class
