' Connects a YouTrack bug tracker to the output add-in framework: it configures a connection,
' stores it and uploads a captured image as an issue attachment. CreateOutput builds default
' settings and passes them to EditOutput, which shows the edit dialog and returns a new
' clsOutputYouTrack, or Nothing if the user cancels. SerializeOutput and DeserializeOutput turn
' those settings into named string values and back, and the two passwords go through CryptHelper.
' SendAsync logs in, loads the project list and shows IssueSendForm on the main thread through
' ShowSendDialog. It then creates or picks an issue, attaches the image and stores an updated
' output holding the project and issue IDs it used.
Imports System.Net
Imports System.Windows.Forms
Imports MELVANIA.Core
Imports MELVANIA.Core.Output
Imports MELVANIA.Output.V2

Namespace MELVANIA.Output.Outputs.YouTrack
  Partial Public Class OutputAddInYouTrack

    Inherits MELVANIA.Output.V2.OutputAddIn(Of clsOutputYouTrack, IOutputSendOptions)

    ''' <summary>
    ''' Parsed from a constant string, so every call returns an equal Guid.
    ''' </summary>
    Protected Overrides ReadOnly Property ID As Guid
      Get
        Return New Guid("DC221EC5-04F5-483E-AFA3-5855A501CE8F")
      End Get
    End Property
    Protected Overrides ReadOnly Property Name As String
      Get
        Return "YouTrack"
      End Get
    End Property
    Protected Overrides ReadOnly Property Category As OutputCategory
      Get
        Return OutputCategory.BugTracker
      End Get
    End Property

    ''' <summary>
    ''' The group label reuses Name, so it is "YouTrack" as well.
    ''' </summary>
    Protected Overrides ReadOnly Property GroupName As String
      Get
        Return Name
      End Get
    End Property
    Protected Overrides ReadOnly Property Image64x32 As Image
      Get
        Return Icons.BitmapResources.GetYouTrackBitmap64x32()
      End Get
    End Property
    Protected Overrides ReadOnly Property Image16x16 As Image
      Get
        Return Icons.BitmapResources.GetYouTrackBitmap16x16()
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
        Return LanguageRecources.Instance.GetText("OutputYouTrack")
      End Get
    End Property

    ''' <summary>
    ''' Defaults are an empty URL, proxy off with port 8080, OnDemand login, a fixed-text file name,
    ''' PNG at quality 100, open-in-browser on, and no last project or issue; cancelling the dialog
    ''' makes this return Nothing.
    ''' </summary>
    Protected Overrides Function CreateOutput(ByVal objFormOwner As IWin32Window) As clsOutputYouTrack
      Dim objOutput As clsOutputYouTrack = New clsOutputYouTrack(Name, String.Empty, False, String.Empty, 8080, False, String.Empty, String.Empty, enumLoginType.OnDemand, String.Empty, String.Empty, enumFileNameType.FixedText, OutputHelper.GetDefaultFileNameText(), enumImageFormat.Png, 100, True, String.Empty, String.Empty)
      Return EditOutput(objFormOwner, objOutput)
    End Function
    ''' <summary>
    ''' Builds a fresh instance from the dialog fields instead of changing objOutput; LastProjectID
    ''' and LastIssueID are copied from the input because the dialog does not supply them.
    ''' </summary>
    Protected Overrides Function EditOutput(ByVal objFormOwner As IWin32Window, ByVal objOutput As clsOutputYouTrack) As clsOutputYouTrack
      Using frmOutput As New frmOutputEditDefault(objOutput, "YouTrack", False)
        If frmOutput.ShowDialog(objFormOwner) = DialogResult.OK Then
          Return New clsOutputYouTrack(frmOutput.OutputName, frmOutput.URL, frmOutput.UseProxy, frmOutput.ProxyAddress, frmOutput.ProxyPort, frmOutput.ProxyUseAuthentication, frmOutput.ProxyUserName, frmOutput.ProxyPassword, frmOutput.LoginType, frmOutput.UserName, frmOutput.Password, frmOutput.FileNameType, frmOutput.FileNameValue, frmOutput.ImageFormat, frmOutput.ImageQuality, frmOutput.OpenItemInBrowser, objOutput.LastProjectID, objOutput.LastIssueID)
        Else
          Return Nothing
        End If
      End Using
    End Function
    ''' <summary>
    ''' No options are gathered here; SendAsync asks for them itself after login, because
    ''' IssueSendForm needs the loaded project list.
    ''' </summary>
    Protected Overrides Function GetSendOptions(ByVal objFormOwner As IWin32Window, ByVal objOutput As clsOutputYouTrack, ByVal objImageData As ImageData, ByRef blnCancel As Boolean) As IOutputSendOptions
      Return Nothing
    End Function

    ''' <summary>
    ''' Every value is stored as a string: Booleans through CStr, enums as their integer value, and
    ''' passwords encrypted; the keys must stay identical to those DeserializeOutput reads.
    ''' </summary>
    Protected Overrides Function SerializeOutput(ByVal objOutput As clsOutputYouTrack) As OutputValueCollection
      Dim objOutputValues As New OutputValueCollection()
      objOutputValues.Add(New OutputValue("Name", objOutput.Name))
      objOutputValues.Add(New OutputValue("URL", objOutput.URL))
      objOutputValues.Add(New OutputValue("UseProxy", CStr(objOutput.UseProxy)))
      objOutputValues.Add(New OutputValue("ProxyAddress", objOutput.ProxyAddress))
      objOutputValues.Add(New OutputValue("ProxyPort", CStr(objOutput.ProxyPort)))
      objOutputValues.Add(New OutputValue("ProxyUseAuthentication", CStr(objOutput.ProxyUseAuthentication)))
      objOutputValues.Add(New OutputValue("ProxyUserName", objOutput.ProxyUserName))
      objOutputValues.Add(New OutputValue("ProxyPassword", CryptHelper.Encrypt(objOutput.ProxyPassword)))
      objOutputValues.Add(New OutputValue("LoginType", CStr(CInt(objOutput.LoginType))))
      objOutputValues.Add(New OutputValue("UserName", objOutput.UserName))
      objOutputValues.Add(New OutputValue("Password", CryptHelper.Encrypt(objOutput.Password)))
      objOutputValues.Add(New OutputValue("FileNameType", CStr(CInt(objOutput.FileNameType))))
      objOutputValues.Add(New OutputValue("FileNameValue", objOutput.FileNameValue))
      objOutputValues.Add(New OutputValue("ImageFormat", CStr(CInt(objOutput.ImageFormat))))
      objOutputValues.Add(New OutputValue("ImageQuality", CStr(objOutput.ImageQuality)))
      objOutputValues.Add(New OutputValue("OpenItemInBrowser", CStr(objOutput.OpenItemInBrowser)))
      objOutputValues.Add(New OutputValue("LastProjectID", objOutput.LastProjectID))
      objOutputValues.Add(New OutputValue("LastIssueID", objOutput.LastIssueID))
      Return objOutputValues
    End Function
    ''' <summary>
    ''' Each lookup passes a fallback that is used when the key is missing; for example, a missing
    ''' "ProxyPort" yields "8080" and CInt gives 8080. The fallbacks match CreateOutput's defaults,
    ''' except that Name falls back to Me.Name.
    ''' </summary>
    Protected Overrides Function DeserializeOutput(ByVal objOutputValues As OutputValueCollection) As clsOutputYouTrack
      Return New clsOutputYouTrack(objOutputValues("Name", Me.Name).Value, objOutputValues("URL", "").Value, CBool(objOutputValues("UseProxy", CStr(False)).Value), objOutputValues("ProxyAddress", "").Value, CInt(objOutputValues("ProxyPort", CStr(8080)).Value), CBool(objOutputValues("ProxyUseAuthentication", CStr(False)).Value), objOutputValues("ProxyUserName", String.Empty).Value, CryptHelper.Decrypt(objOutputValues("ProxyPassword", String.Empty).Value), CType(CInt(objOutputValues("LoginType", CStr(enumLoginType.OnDemand)).Value), enumLoginType), objOutputValues("UserName", "").Value, CryptHelper.Decrypt(objOutputValues("Password", "").Value), CType(CInt(objOutputValues("FileNameType", CStr(enumFileNameType.FixedText)).Value), enumFileNameType), objOutputValues("FileNameValue", OutputHelper.GetDefaultFileNameText()).Value, CType(CInt(objOutputValues("ImageFormat", CStr(enumImageFormat.Png)).Value), enumImageFormat), CInt(objOutputValues("ImageQuality", CStr(100)).Value), CBool(objOutputValues("OpenItemInBrowser", CStr(True)).Value), objOutputValues("LastProjectID", String.Empty).Value, objOutputValues("LastIssueID", String.Empty).Value)
    End Function

    Protected Overrides Sub SendAsync(ByVal objOutput As clsOutputYouTrack, ByVal objImageData As ImageData, ByVal objSendOptions As IOutputSendOptions, ByVal objSendResult As SendResult)
      Try
        Dim objLoginHelper As New LoginHelper(objOutput, objOutput)
        Dim objOutputProxy As WebProxy = OutputHelper.GetOutputProxy(objOutput)
        ' Only a failed YouTrackApi.Login repeats the loop: LoginFailed is called and the next
        ' pass asks LoginHelper.Login again; a cancel, a success or an error leaves through Exit
        ' Sub.
        Do
          If Not objLoginHelper.Login Then
            objSendResult.Result = enumSendResult.Canceled
            Exit Sub
          End If
          Dim objCookieCollection As CookieCollection = Nothing
          ' Login fills objCookieCollection ByRef, and that cookie collection is the session
          ' passed to every later API call.
          If Not YouTrackApi.Login(objOutput.URL, objOutputProxy, objLoginHelper.UserName, objLoginHelper.Password, objCookieCollection) Then
            objLoginHelper.LoginFailed()
          Else
            Try
              Dim objProjects As List(Of YouTrackProject) = YouTrackApi.LoadProjects(objOutput.URL, objOutputProxy, objCookieCollection)
              ' Slot 3 starts as Nothing and is read back after the call, so this depends on
              ' ShowSendDialog's ByRef objUploadOptions being written back into the argument
              ' array.
              Dim arrParam As Object() = {objOutput, objImageData, objProjects, Nothing}
              ' The form is shown through MainThreadHelper so that it runs on the main thread and
              ' not on the thread SendAsync runs on.
              If Not CBool(MainThreadHelper.InvokeOnMainThread(New ShowSendDialogHandler(AddressOf ShowSendDialog), arrParam)) Then
                objSendResult.Result = enumSendResult.Canceled
                Exit Sub
              End If
              Dim objUploadOptions As IssueSendData = CType(arrParam(3), IssueSendData)
              Dim objOutputImageFormat As OutputImageFormat = New OutputImageFormat(objImageData.Image, objUploadOptions.FileName, objUploadOptions.ImageFormat, objUploadOptions.ImageQuality)

              Dim strErrorText As String = String.Empty
              Dim strProjectID As String
              Dim strIssueID As String = String.Empty
              ' With a project chosen, a new issue is created and its ID comes back in strIssueID;
              ' otherwise the user's IssueID is used and the stored LastProjectID is kept.
              If objUploadOptions.HasProject Then
                strProjectID = objUploadOptions.ProjectID
                If Not YouTrackApi.CreateIssue(objOutput.URL, objOutputProxy, objCookieCollection, strProjectID, objUploadOptions.Summary, objUploadOptions.Description, strIssueID, strErrorText) Then
                  objSendResult.Result = enumSendResult.Failed
                  objSendResult.ResultMessage = strErrorText
                  Exit Sub
                End If
              Else
                strProjectID = objOutput.LastProjectID
                strIssueID = objUploadOptions.IssueID
              End If
              ' The image is attached to whichever issue the branch above picked, new or existing.
              If Not YouTrackApi.AttachFile(objOutput.URL, objOutputProxy, objCookieCollection, strIssueID, objOutputImageFormat, strErrorText) Then
                objSendResult.Result = enumSendResult.Failed
                objSendResult.ResultMessage = strErrorText
                Exit Sub
              End If

              ' Saves the remembered login values and the project and issue just used; this is set
              ' before the browser step, so a browser failure still leaves the updated output in
              ' place.
              objSendResult.UpdateOutput = New clsOutputYouTrack(objOutput.Name, objOutput.URL, objOutput.UseProxy, objOutput.ProxyAddress, objOutput.ProxyPort, objOutput.ProxyUseAuthentication, objOutput.ProxyUserName, objOutput.ProxyPassword, objLoginHelper.RememberLoginType, objLoginHelper.RememberUserName, objLoginHelper.RememberPassword, objOutput.FileNameType, objOutput.FileNameValue, objOutput.ImageFormat, objOutput.ImageQuality, objOutput.OpenItemInBrowser, strProjectID, strIssueID)

              'Open issue in browser
              If objUploadOptions.OpenItemInBrowser Then
                Dim strErrorMessage As String = String.Empty
                ' The issue page is the configured base URL followed by "/issue/" and the issue
                ' ID.
                Dim strURL As String = objOutput.URL & "/issue/" & strIssueID
                If Not BrowserHelper.OpenURLInDefaultBrowser(strURL, strErrorMessage) Then
                  objSendResult.Result = enumSendResult.Failed
                  objSendResult.ResultMessage = strErrorMessage
                  Exit Sub
                End If
              End If

              objSendResult.Result = enumSendResult.Success
              Exit Sub
            Catch ex As Exception
              objSendResult.Result = enumSendResult.Failed
              objSendResult.ResultMessage = ex.Message
              Exit Sub
            End Try
          End If
        Loop
      Catch ex As UriFormatException
        objSendResult.Result = enumSendResult.Failed
        objSendResult.ResultMessage = LanguageRecources.Instance.GetText("UriTooShort")
        Exit Sub
      Catch ex As Exception
        LogHelper.WriteLog(ex)
        objSendResult.Result = enumSendResult.Failed
        objSendResult.ResultMessage = ex.Message
        Exit Sub
      End Try
    End Sub

    ''' <summary>
    ''' Runs on the main thread through MainThreadHelper and returns True only when the form closes
    ''' with OK, in which case objUploadOptions is filled; exceptions are logged and rethrown to the
    ''' caller.
    ''' </summary>
    Private Function ShowSendDialog(ByVal objOutput As clsOutputYouTrack, ByVal objImageData As ImageData, ByVal objProjects As List(Of YouTrackProject), ByRef objUploadOptions As IssueSendData) As Boolean
      Try
        Using frmSendOptions As New IssueSendForm(objOutput, objImageData, objProjects)
          If frmSendOptions.ShowDialog = DialogResult.OK Then
            objUploadOptions = New IssueSendData(frmSendOptions.UseGUIValues, frmSendOptions.Project, frmSendOptions.Summary, frmSendOptions.Description, frmSendOptions.IssueID, frmSendOptions.FileName, frmSendOptions.ImageFormat.Value, frmSendOptions.ImageQuality.Value, frmSendOptions.OpenItemInBrowser)
            Return True
          Else
            Return False
          End If
        End Using
      Catch ex As Exception
        LogHelper.WriteLog(ex)
        Throw
      End Try
    End Function

  End Class
End Namespace
