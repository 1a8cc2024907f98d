' Adds a destination that uploads a captured screenshot to a bug tracker web server as an
' attachment over HTTP. Settings are created or edited through a dialog, stored as name/value
' pairs with the passwords encrypted, and read back with a default for each key. On send, a second
' dialog supplies the per-send options. SendAsync then encodes the image, signs in through
' LoginHelper, and posts a form to the server. It retries the sign-in until the server confirms,
' then optionally opens the bug page and returns updated settings that hold the confirmed bug id.
Imports System.Net
Imports System.IO
Imports System.Web
Imports MELVANIA.Core
Imports MELVANIA.Core.LanguageRecources
Imports MELVANIA.Core.Output
Imports MELVANIA.Output.V2

Namespace MELVANIA.Output.Outputs.BugTrackerNet

    ''' <summary>
    ''' Binds the generic output base to the settings type and the per-send options type; the base
    ''' class calls the overrides below.
    ''' </summary>
    Public Class OutputAddInBugTrackerNET
        Inherits MELVANIA.Output.V2.OutputAddIn(Of clsOutputBugTrackerNET, clsBugTrackerNETSendOptions)

        Protected Overrides ReadOnly Property ID As Guid
            Get
                ' Parsed from a constant string, so every call returns the same identity rather
                ' than a new random Guid.
                Return New Guid("FF734DC1-1E2A-4A05-9BB4-871C1A8325D9")
            End Get
        End Property

        Protected Overrides ReadOnly Property Name As String
            Get
                Return "BugTracker.NET"
            End Get
        End Property

        Protected Overrides ReadOnly Property Category As OutputCategory
            Get
                Return OutputCategory.BugTracker
            End Get
        End Property

        Protected Overrides ReadOnly Property GroupName As String
            Get
                Return Me.Name
            End Get
        End Property

        Protected Overrides ReadOnly Property Image64x32 As Image
            Get
                Return Icons.BitmapResources.GetBugTrackerNetBitmap64x32()
            End Get
        End Property

        Protected Overrides ReadOnly Property Image16x16 As System.Drawing.Image
            Get
                Return Icons.BitmapResources.GetBugTrackerNetBitmap16x16()
            End Get
        End Property

        Protected Overrides ReadOnly Property Editable As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides ReadOnly Property MultiInstancePossible As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides ReadOnly Property Description As String
            Get
                Return LanguageRecources.Instance.GetText("Dieses Modul ermöglicht Screenshots an ein BugTracker.NET zu senden.")
            End Get
        End Property

        Protected Overrides Function CreateOutput(ByVal objFormOwner As IWin32Window) As clsOutputBugTrackerNET
            ' Seeds a new instance with defaults: proxy off on port 8080, on-demand login,
            ' fixed-text file name, PNG at quality 100, open in browser, last bug id 1. If the
            ' user cancels the edit dialog, EditOutput returns Nothing, so nothing is created.
            Dim objOutput As New clsOutputBugTrackerNET(Me.Name, String.Empty, False, String.Empty, 8080, False, String.Empty, String.Empty, enumLoginType.OnDemand, String.Empty, String.Empty, enumFileNameType.FixedText, OutputHelper.GetDefaultFileNameText, enumImageFormat.PNG, 100, True, 1)
            Return EditOutput(objFormOwner, objOutput)
        End Function

        Protected Overrides Function EditOutput(ByVal objFormOwner As IWin32Window, ByVal objOutput As clsOutputBugTrackerNET) As clsOutputBugTrackerNET
            Using objForm As New frmOutputEditDefault(objOutput, "BugTracker.NET", False)
                If objForm.ShowDialog(objFormOwner) = DialogResult.OK Then
                    ' A new settings object is built from the dialog fields rather than changing
                    ' the passed one. LastBugID is not edited in the form, so it is carried over
                    ' from the existing instance.
                    Return New clsOutputBugTrackerNET(objForm.OutputName, objForm.URL, objForm.UseProxy, objForm.ProxyAddress, objForm.ProxyPort, objForm.ProxyUseAuthentication, objForm.ProxyUserName, objForm.ProxyPassword, objForm.LoginType, objForm.UserName, objForm.Password, objForm.FileNameType, objForm.FileNameValue, objForm.ImageFormat, objForm.ImageQuality, objForm.OpenItemInBrowser, objOutput.LastBugID)
                Else
                    Return Nothing
                End If
            End Using
        End Function

        Protected Overrides Function GetSendOptions(ByVal objFormOwner As System.Windows.Forms.IWin32Window, ByVal objOutput As clsOutputBugTrackerNET, ByVal objImageData As ImageData, ByRef blnCancel As Boolean) As clsBugTrackerNETSendOptions
            Using objForm As New SendOptionsForm(objOutput, objImageData)
                If objForm.ShowDialog(objFormOwner) = DialogResult.OK Then
                    Return objForm.CurrentSendOptions
                Else
                    ' The ByRef flag tells the caller the user cancelled, so Nothing here is not
                    ' taken as valid options.
                    blnCancel = True
                    Return Nothing
                End If
            End Using
        End Function

        ''' <summary>
        ''' The order of keys does not matter because DeserializeOutput looks each one up by name.
        ''' Booleans go through CStr as "True"/"False" and enums as their integer value.
        ''' </summary>
        Protected Overrides Function SerializeOutput(ByVal objOutput As clsOutputBugTrackerNET) As OutputValueCollection
            Dim colValues As New OutputValueCollection
            colValues.Add(New OutputValue("Name", objOutput.Name))
            colValues.Add(New OutputValue("URL", objOutput.URL))

            colValues.Add(New OutputValue("UseProxy", CStr(objOutput.UseProxy)))
            colValues.Add(New OutputValue("ProxyAddress", objOutput.ProxyAddress))
            colValues.Add(New OutputValue("ProxyPort", CStr(objOutput.ProxyPort)))
            colValues.Add(New OutputValue("ProxyUseAuthentication", CStr(objOutput.ProxyUseAuthentication)))
            colValues.Add(New OutputValue("ProxyUserName", objOutput.ProxyUserName))
            ' Both passwords are stored only in encrypted form and are decrypted again in
            ' DeserializeOutput.
            colValues.Add(New OutputValue("ProxyPassword", CryptHelper.Encrypt(objOutput.ProxyPassword)))

            colValues.Add(New OutputValue("LoginType", CStr(CInt(objOutput.LoginType))))
            colValues.Add(New OutputValue("UserName", objOutput.UserName))
            colValues.Add(New OutputValue("Password", CryptHelper.Encrypt(objOutput.Password)))

            colValues.Add(New OutputValue("FileNameType", CStr(CInt(objOutput.FileNameType))))
            colValues.Add(New OutputValue("FileNameValue", objOutput.FileNameValue))

            colValues.Add(New OutputValue("ImageFormat", CStr(CInt(objOutput.ImageFormat))))
            colValues.Add(New OutputValue("ImageQuality", CStr(objOutput.ImageQuality)))

            colValues.Add(New OutputValue("OpenItemInBrowser", CStr(objOutput.OpenItemInBrowser)))
            colValues.Add(New OutputValue("LastBugID", CStr(objOutput.LastBugID)))

            Return colValues
        End Function

        Protected Overrides Function DeserializeOutput(ByVal objOutputValues As OutputValueCollection) As clsOutputBugTrackerNET
            ' Each key is read with a fallback equal to the CreateOutput default, so settings
            ' saved without a newer key still load. CStr of an enum yields its numeric text, which
            ' CInt and CType turn back into the enum. A stored value that does not convert makes
            ' CBool or CInt throw.
            Return New clsOutputBugTrackerNET(objOutputValues("Name", Me.Name).Value, objOutputValues("URL", String.Empty).Value, CBool(objOutputValues("UseProxy", CStr(False)).Value), objOutputValues("ProxyAddress", String.Empty).Value, CInt(objOutputValues("ProxyPort", CStr(8080)).Value), CBool(objOutputValues("ProxyUseAuthentication", CStr(False)).Value), objOutputValues("ProxyUserName", String.Empty).Value, CryptHelper.Decrypt(objOutputValues("ProxyPassword", String.Empty).Value), CType(CInt(objOutputValues("LoginType", CStr(enumLoginType.OnDemand)).Value), enumLoginType), objOutputValues("UserName", String.Empty).Value, CryptHelper.Decrypt(objOutputValues("Password", String.Empty).Value), CType(CInt(objOutputValues("FileNameType", CStr(enumFileNameType.FixedText)).Value), enumFileNameType), objOutputValues("FileNameValue", OutputHelper.GetDefaultFileNameText).Value, CType(CInt(objOutputValues("ImageFormat", CStr(enumImageFormat.Png)).Value), enumImageFormat), CInt(objOutputValues("ImageQuality", CStr(100)).Value), CBool(objOutputValues("OpenItemInBrowser", CStr(True)).Value), CInt(objOutputValues("LastBugID", CStr(1)).Value))
        End Function

        Protected Overrides Sub SendAsync(ByVal objOutput As clsOutputBugTrackerNET, ByVal objImageData As ImageData, ByVal objSendOptions As clsBugTrackerNETSendOptions, ByVal objSendResult As SendResult)
            Try
                Dim intBugID As Integer = objSendOptions.BugID
                ' Renders the image into the chosen format and quality once, before the loop, so
                ' retries reuse the same bytes.
                Dim objOutputImageFormat As New OutputImageFormat(objImageData.Image, objSendOptions.FileName, objSendOptions.ImageFormat, objSendOptions.ImageQuality)
                ' Base64 output contains '+', '/' and '='. These would be misread in form-encoded
                ' data, so the string is URL-encoded as well. It is appended later without further
                ' encoding.
                Dim strImageBytesBase64 As String = HttpUtility.UrlEncode(System.Convert.ToBase64String(objOutputImageFormat.ImageBytes))

                Dim objLoginHelper As New LoginHelper(objOutput, objOutput)
                ' This loop ends only in three ways: Login returns False (Cancel), the server
                ' answers with "ok:" (success), or an exception is thrown (failure). Any other
                ' outcome falls through to LoginFailed and signs in again.
                Do
                    ' Login returning False means the user declined to supply credentials. The
                    ' send ends as Canceled, and no request is made on that pass.
                    If objLoginHelper.Login = False Then
                        objSendResult.Result = enumSendResult.Canceled
                        Exit Sub
                    End If

                    Dim strComment As String
                    ' The send-options comment is used as the description only when the flag is
                    ' set and the comment holds a non-blank value. Otherwise a fixed default text
                    ' is sent.
                    If objSendOptions.UseEnvisionAIProjectDescription AndAlso Not IsNothing(objSendOptions.Comment) AndAlso objSendOptions.Comment.Trim.Length <> 0 Then
                        strComment = objSendOptions.Comment
                    Else
                        strComment = "Envision AI"
                    End If

                    ' The body is rebuilt on each pass because the helper's user name and password
                    ' may change after LoginFailed and a new sign-in.
                    Dim strParameters As String = "username=" & HttpUtility.UrlEncode(objLoginHelper.UserName) & "&password=" & HttpUtility.UrlEncode(objLoginHelper.Password) & "&description=" & HttpUtility.UrlEncode(strComment)
                    strParameters &= "&filemimetype=" & objOutputImageFormat.MimeType
                    strParameters &= "&filename=" & HttpUtility.UrlEncode(objOutputImageFormat.FullFileName)
                    strParameters &= "&note=" & HttpUtility.UrlEncode(objSendOptions.Comment)
                    strParameters &= "&fileencoding=" & strImageBytesBase64    'Enthält die Base64-kodierten Bilddaten
                    ' When the flag is True, no bug id is sent, and the server is left to decide
                    ' which bug the attachment goes to.
                    If objSendOptions.UseEnvisionAIProjectDescription = False Then strParameters &= "&bugid=" & intBugID.ToString

                    ' A malformed URL makes WebRequest.Create throw UriFormatException, which the
                    ' outer catch turns into a localized message.
                    Dim objHttpWebRequest As HttpWebRequest = CType(WebRequest.Create(objOutput.URL & "/bug_attachment_post.aspx"), HttpWebRequest)
                    objHttpWebRequest.ContentType = "application/x-www-form-urlencoded"
                    objHttpWebRequest.Method = "POST"
                    objHttpWebRequest.Proxy = OutputHelper.GetOutputProxy(objOutput)

                    Dim bytes As Byte() = (New System.Text.UTF8Encoding).GetBytes(strParameters)
                    ' ContentLength must be the UTF-8 byte count, not the string length. For
                    ' example, "ü" is one character but two bytes.
                    objHttpWebRequest.ContentLength = bytes.Length
                    Try
                        Using objStream As Stream = objHttpWebRequest.GetRequestStream
                            objStream.Write(bytes, 0, bytes.Length)
                            objStream.Close()
                        End Using

                        ' HttpWebRequest throws WebException for error statuses such as 401 or
                        ' 500, so those land in the WebException catch rather than the retry path.
                        Dim objHttpWebResponse As HttpWebResponse = CType(objHttpWebRequest.GetResponse, HttpWebResponse)
                        If objHttpWebResponse.StatusCode = HttpStatusCode.OK Then
                            Using objResponseStream As Stream = objHttpWebResponse.GetResponseStream
                                Dim strResponse As String
                                Using objStreamReader As New StreamReader(objResponseStream)
                                    strResponse = objStreamReader.ReadToEnd()
                                End Using
                                ' ToLower makes the prefix check case-insensitive, so "OK:42" and
                                ' "ok:42" both count as success.
                                If strResponse.ToLower.StartsWith("ok:") Then
                                    ' The text after the prefix is the bug id, e.g. "OK:42" gives
                                    ' 42. If it is not an integer, CInt throws and the general
                                    ' catch below ends the send as failed.
                                    intBugID = CInt(strResponse.Substring(3))
                                    ' Returns the stored settings unchanged except for the login
                                    ' data the helper chose to remember and the confirmed bug id.
                                    ' The caller can then save these as the new LastBugID and
                                    ' credentials.
                                    objSendResult.UpdateOutput = New clsOutputBugTrackerNET(objOutput.Name, objOutput.URL, objOutput.UseProxy, objOutput.ProxyAddress, objOutput.ProxyPort, objOutput.ProxyUseAuthentication, objOutput.ProxyUserName, objOutput.ProxyPassword, objLoginHelper.RememberLoginType, objLoginHelper.RememberUserName, objLoginHelper.RememberPassword, objOutput.FileNameType, objOutput.FileNameValue, objOutput.ImageFormat, objOutput.ImageQuality, objOutput.OpenItemInBrowser, intBugID)
                                    Exit Do
                                End If
                            End Using
                        End If
                    Catch ex As WebException
                        ' Network and HTTP errors end the send with the exception message and are
                        ' not retried or logged.
                        objSendResult.Result = enumSendResult.Failed
                        objSendResult.ResultMessage = ex.Message
                        Exit Sub
                    Catch ex As Exception
                        ' Other failures, including a non-numeric id after "ok:", are logged
                        ' before the send is reported as failed.
                        LogHelper.WriteLog(ex)
                        objSendResult.Result = enumSendResult.Failed
                        objSendResult.ResultMessage = ex.Message
                        Exit Sub
                    End Try

                    ' Reached on a non-OK status or on a reply without "ok:". The login is marked
                    ' as failed before the next pass.
                    objLoginHelper.LoginFailed()
                Loop

                'Bug im Browser anzeigen
                If objSendOptions.OpenBugInBrowser Then
                    ' For example, with bug id 42 this opens the configured URL followed by
                    ' "/edit_bug.aspx?id=42".
                    Dim strAddress As String = objOutput.URL & "/edit_bug.aspx?id=" & intBugID.ToString
                    Dim strErrorMessage As String = String.Empty
                    If BrowserHelper.OpenURLInDefaultBrowser(strAddress, strErrorMessage) = False Then
                        ' The upload has already succeeded at this point, yet a browser launch
                        ' failure reports the whole send as Failed.
                        objSendResult.Result = enumSendResult.Failed
                        objSendResult.ResultMessage = strErrorMessage
                        Exit Sub
                    End If
                End If

                ' Reached only after the loop exits on a confirmed upload and the optional browser
                ' step succeeds.
                objSendResult.Result = enumSendResult.Success
            Catch ex As UriFormatException
                objSendResult.Result = enumSendResult.Failed
                objSendResult.ResultMessage = LanguageRecources.Instance.GetText("Die URL ist ungültig.")
            Catch ex As Exception
                ' Any other unexpected error, including one from encoding the image before the
                ' loop, is logged and ends the send as failed.
                LogHelper.WriteLog(ex)
                objSendResult.Result = enumSendResult.Failed
                objSendResult.ResultMessage = ex.Message
            End Try
        End Sub

    End Class

End Namespace
