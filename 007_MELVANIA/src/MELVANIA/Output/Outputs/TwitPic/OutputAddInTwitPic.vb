' Provides an output add-in that uploads a captured image to TwitPic; the V2 OutputAddIn base
' class calls these overrides. CreateOutput builds a default configuration and passes it to
' EditOutput, whose dialog either yields a new clsOutputTwitPic or Nothing. SerializeOutput and
' DeserializeOutput handle the same twelve named values, encrypting the two passwords on the way
' out and decrypting them on the way in. GetSendOptions asks for a message and URL handling for
' one send. SendAsync combines those options with the stored configuration to log in, upload with
' retries, and report the outcome through a SendResult.
Imports MELVANIA.Output.TwitPic
Imports MELVANIA.Core
Imports System.Drawing

Namespace MELVANIA.Output.Outputs.TwitPic

Public Class OutputAddInTwitPic

    Inherits MELVANIA.Output.V2.OutputAddIn(Of clsOutputTwitPic, clsTwitPicSendOptions)

#Region "Properties"

    ''' <summary>
    ''' Every call builds a new Guid object, but each one parses the same literal, so all of them
    ''' compare equal.
    ''' </summary>
    Protected Overrides ReadOnly Property ID As Guid
        Get
            Return New Guid("F2FA576B-48FE-4D91-A61D-F8BDEBE735FF")
        End Get
    End Property

    Protected Overrides ReadOnly Property Name As String
        Get
            Return "TwitPic"
        End Get
    End Property

    Protected Overrides ReadOnly Property Category As OutputCategory
        Get
            Return OutputCategory.MediaSharing
        End Get
    End Property

    ''' <summary>
    ''' Reuses Name, so the group and the output both read "TwitPic".
    ''' </summary>
    Protected Overrides ReadOnly Property GroupName As String
        Get
            Return Name
        End Get
    End Property

    Protected Overrides ReadOnly Property Image64x32 As Image
        Get
            Return Icons.BitmapResources.GetTwitPicBitmap64x32()
        End Get
    End Property

    Protected Overrides ReadOnly Property Image16x16 As Image
        Get
            Return Icons.BitmapResources.GetTwitPicBitmap16x16()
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
            ' The text is fetched from LanguageRecources.Instance by a numeric key, so it follows
            ' whatever language those resources supply.
            Return LanguageRecources.Instance.GetText(901)
        End Get
    End Property

#End Region

#Region "Methods"

    Protected Overrides Function CreateOutput(objFormOwner As System.Windows.Forms.IWin32Window) As clsOutputTwitPic
        ' Defaults are no proxy, port 8080, no proxy authentication, OnDemand login, empty
        ' credentials, open in browser on and copy URL off. These match the fallbacks passed in
        ' DeserializeOutput. The object is only a starting point for the edit dialog, and
        ' cancelling that dialog makes CreateOutput return Nothing.
        Dim objOutput As New clsOutputTwitPic(Name, False, String.Empty, 8080, False, String.Empty, String.Empty, enumLoginType.OnDemand, String.Empty, String.Empty, True, False)
        Return EditOutput(objFormOwner, objOutput)
    End Function

    Protected Overrides Function EditOutput(objFormOwner As System.Windows.Forms.IWin32Window, objOutput As clsOutputTwitPic) As clsOutputTwitPic
        ' The result is a new instance built from the form's properties rather than objOutput
        ' itself, so callers must use the returned object.
        Using frmOutputEditDefault As New MELVANIA.Core.Output.frmOutputEditDefault(objOutput, String.Empty, False)
            If frmOutputEditDefault.ShowDialog(objFormOwner) = Windows.Forms.DialogResult.OK Then
                Return New clsOutputTwitPic(frmOutputEditDefault.OutputName,
                                            frmOutputEditDefault.UseProxy,
                                            frmOutputEditDefault.ProxyAddress,
                                            frmOutputEditDefault.ProxyPort,
                                            frmOutputEditDefault.ProxyUseAuthentication,
                                            frmOutputEditDefault.ProxyUserName,
                                            frmOutputEditDefault.ProxyPassword,
                                            frmOutputEditDefault.LoginType,
                                            frmOutputEditDefault.UserName,
                                            frmOutputEditDefault.Password,
                                            frmOutputEditDefault.OpenItemInBrowser,
                                            frmOutputEditDefault.CopyItemUrl)
            End If
        End Using
        ' Reached whenever the dialog closes with anything other than OK.
        Return Nothing
    End Function

    ''' <summary>
    ''' blnCancel is written only on the non-OK path; after OK it keeps whatever value the caller
    ''' passed in.
    ''' </summary>
    Protected Overrides Function GetSendOptions(objFormOwner As System.Windows.Forms.IWin32Window, objOutput As clsOutputTwitPic, objImageData As ImageData, ByRef blnCancel As Boolean) As clsTwitPicSendOptions
        Using frmSendOptions As New TwitPicSendOptionsForm(objOutput, objImageData)
            ' Unlike EditOutput, this dialog is shown without objFormOwner as its owner.
            If frmSendOptions.ShowDialog = Windows.Forms.DialogResult.OK Then
                Return New clsTwitPicSendOptions(frmSendOptions.Message, frmSendOptions.OpenItemInBrowser, frmSendOptions.CopyItemUrl)
            Else
                blnCancel = True
                Return Nothing
            End If
        End Using
    End Function

    Protected Overrides Function SerializeOutput(objOutput As clsOutputTwitPic) As OutputValueCollection
        Dim objOutputValues As New OutputValueCollection
        objOutputValues.Add(New OutputValue("OutputName", objOutput.Name))
        objOutputValues.Add(New OutputValue("UseProxy", objOutput.UseProxy))
        objOutputValues.Add(New OutputValue("ProxyAddress", objOutput.ProxyAddress))
        objOutputValues.Add(New OutputValue("ProxyPort", objOutput.ProxyPort))
        objOutputValues.Add(New OutputValue("ProxyUseAuthentication", objOutput.ProxyUseAuthentication))
        objOutputValues.Add(New OutputValue("ProxyUserName", objOutput.ProxyUserName))
        ' Both passwords go through CryptHelper.Encrypt here and CryptHelper.Decrypt in
        ' DeserializeOutput under the same key names, so a change to one side must be made on the
        ' other.
        objOutputValues.Add(New OutputValue("ProxyPassword", CryptHelper.Encrypt(objOutput.ProxyPassword)))
        objOutputValues.Add(New OutputValue("LoginType", objOutput.LoginType))
        objOutputValues.Add(New OutputValue("UserName", objOutput.UserName))
        objOutputValues.Add(New OutputValue("Password", CryptHelper.Encrypt(objOutput.Password)))
        objOutputValues.Add(New OutputValue("OpenItemInBrowser", objOutput.OpenItemInBrowser))
        objOutputValues.Add(New OutputValue("CopyItemUrl", objOutput.CopyItemUrl))
        Return objOutputValues
    End Function

    Protected Overrides Function DeserializeOutput(objOutputValues As OutputValueCollection) As clsOutputTwitPic
        ' The second argument of each lookup is the same value CreateOutput uses as its default,
        ' with Name for the output name.
        Return New clsOutputTwitPic(objOutputValues("OutputName", Name).Value,
                                    objOutputValues("UseProxy", False).Value,
                                    objOutputValues("ProxyAddress", String.Empty).Value,
                                    objOutputValues("ProxyPort", 8080).Value,
                                    objOutputValues("ProxyUseAuthentication", False).Value,
                                    objOutputValues("ProxyUserName", String.Empty).Value,
                                    CryptHelper.Decrypt(objOutputValues("ProxyPassword", String.Empty).Value),
                                    objOutputValues("LoginType", enumLoginType.OnDemand).Value,
                                    objOutputValues("UserName", String.Empty).Value,
                                    CryptHelper.Decrypt(objOutputValues("Password", String.Empty).Value),
                                    objOutputValues("OpenItemInBrowser", True).Value,
                                    objOutputValues("CopyItemUrl", False).Value)
    End Function

    ''' <summary>
    ''' The whole body sits inside one Try, so an exception from login, upload, clipboard or browser
    ''' ends up as Failed with the exception's message.
    ''' </summary>
    Protected Overrides Sub SendAsync(objOutput As clsOutputTwitPic, objImageData As ImageData, objSendOptions As clsTwitPicSendOptions, objSendResult As SendResult)
        Try
            Dim objLoginHelper As New LoginHelper(objOutput, objOutput)
            Dim objProxy As Net.WebProxy = OutputHelper.GetOutputProxy(objOutput)
            ' The image is wrapped once as Jpeg outside the retry loop, so each upload attempt
            ' reuses the same format object.
            Dim objOutputImageFormat As New MELVANIA.Core.Output.OutputImageFormat(objImageData.Image, 9090, enumImageFormat.Jpeg, 100)
            ' Passed into UploadImage and later used for the clipboard and the browser; it keeps
            ' its empty value unless that call sets it.
            Dim strItemUrl As String = String.Empty

            ' Only three things end this loop: Success leaves it, FatalError reports an error, and
            ' a False from Login returns Canceled. Any other upload result calls
            ' LoginFailed and tries again.
            Do
                If objLoginHelper.Login = False Then
                    objSendResult.Result = enumSendResult.Canceled
                    Exit Sub
                End If

                Dim strErrorMessage As String = String.Empty
                ' strErrorMessage is declared fresh in each pass, so a FatalError reports only the
                ' message from the last attempt.
                Dim enuResult As TwitPicApi.TwitPicClient.LoginResult = TwitPicApi.TwitPicClient.UploadImage(objProxy, objLoginHelper.UserName, objLoginHelper.Password, objSendOptions.Message, objOutputImageFormat, strItemUrl, strErrorMessage)

                Select Case enuResult
                    Case TwitPicApi.TwitPicClient.LoginResult.Success
                        Exit Do
                    Case TwitPicApi.TwitPicClient.LoginResult.FatalError
                        objSendResult.Result = enumSendResult.Failed
                        objSendResult.ResultMessage = strErrorMessage
                        Exit Sub
                End Select

                ' Tells LoginHelper the previous credentials failed before the next pass calls
                ' Login again.
                objLoginHelper.LoginFailed()
            Loop

            ' Everything is copied from objOutput except login type, user name and password, which
            ' come from LoginHelper's Remember values, so the stored configuration picks up
            ' whatever LoginHelper kept from this login. The proxy password passes through as held
            ' in memory, because encryption happens only in SerializeOutput.
            objSendResult.UpdateOutput = New clsOutputTwitPic(objOutput.Name,
                                                              objOutput.UseProxy,
                                                              objOutput.ProxyAddress,
                                                              objOutput.ProxyPort,
                                                              objOutput.ProxyUseAuthentication,
                                                              objOutput.ProxyUserName,
                                                              objOutput.ProxyPassword,
                                                              objLoginHelper.RememberLoginType,
                                                              objLoginHelper.RememberUserName,
                                                              objLoginHelper.RememberPassword,
                                                              objOutput.OpenItemInBrowser,
                                                              objOutput.CopyItemUrl)

            ' The clipboard copy runs before the browser step, so the URL is copied even when
            ' opening the browser later fails.
            If objSendOptions.CopyItemUrl Then ClipboardHelper.TextToClipboard(strItemUrl)

            If objSendOptions.OpenItemInBrowser Then
                Dim strErrorMessage As String = String.Empty
                ' The upload has already succeeded at this point. A browser failure still reports
                ' the whole send as Failed with the browser's message.
                If BrowserHelper.OpenURLInDefaultBrowser(strItemUrl, strErrorMessage) = False Then
                    objSendResult.Result = enumSendResult.Failed
                    objSendResult.ResultMessage = strErrorMessage
                    Exit Sub
                End If
            End If

            ' Reached only after the upload and both optional steps have succeeded.
            objSendResult.Result = enumSendResult.Success
        Catch ex As Exception
            ' The exception is logged before its message is handed back through ResultMessage.
            LogHelper.WriteLog(ex)
            objSendResult.Result = enumSendResult.Failed
            objSendResult.ResultMessage = ex.Message
        End Try
    End Sub

#End Region

End Class

End Namespace
