Imports MELVANIA.Core.Output
Imports MELVANIA.Output

''' <summary>
''' An add-in as the program loads them: this assembly is copied into AppDataPath\Plugins\Test\, where OutputLoader
''' finds it. Its settings dialog is the core's frmOutputEditDefault with every capability panel.
''' </summary>
Public Class DialogTestAddIn
    Inherits V2.OutputAddIn(Of DialogTestOutput, DialogTestSendOptions)

    ''' <summary>
    ''' The tests look the add-in up under this fixed ID in OutputLoader.GetAddInList.
    ''' </summary>
    Public Shared ReadOnly AddInID As New Guid("6d1f0a52-3f4e-4b7a-9c1d-2e5b8a7f0c31")

    Public Shared Sub Deploy()
        Dim strFolder As String = IO.Path.Combine(BehindLicense.Enter(), "Plugins", "Test")
        ' If the folder exists, even from an earlier run, nothing is copied and the DLL already
        ' there is kept.
        If IO.Directory.Exists(strFolder) Then Return
        IO.Directory.CreateDirectory(strFolder)
        ' Copying this test assembly itself lets the loader find this class and the output and
        ' send-options types declared with it.
        IO.File.Copy(GetType(DialogTestAddIn).Assembly.Location, IO.Path.Combine(strFolder, "DialogTestAddIn.dll"))
    End Sub

    ''' <summary>
    ''' These values only need to make the add-in listable. Editable is True, and the settings test
    ''' calls EditOutput.
    ''' </summary>
    Protected Overrides ReadOnly Property ID As Guid = AddInID
    Protected Overrides ReadOnly Property Name As String = "Dialog test"
    Protected Overrides ReadOnly Property GroupName As String = "Test"
    Protected Overrides ReadOnly Property Description As String = "Dialog test"
    Protected Overrides ReadOnly Property Category As OutputCategory = OutputCategory.Misc
    ''' <summary>
    ''' A blank bitmap of the required size fills the image property.
    ''' </summary>
    Protected Overrides ReadOnly Property Image64x32 As Image = New Bitmap(64, 32)
    Protected Overrides ReadOnly Property Editable As Boolean = True
    Protected Overrides ReadOnly Property MultiInstancePossible As Boolean = True

    Protected Overrides Function CreateOutput(Owner As IWin32Window) As DialogTestOutput
        ' The output carries the default values that the settings test feeds to the edit form.
        Return New DialogTestOutput
    End Function

    Protected Overrides Function EditOutput(Owner As IWin32Window, Output As DialogTestOutput) As DialogTestOutput
        ' Using disposes the form only after its values have been copied into the new output.
        Using objForm As New frmOutputEditDefault(Output, "http://tracker.example/", True)
            ' Any result but OK, such as Cancel or a closed window, gives Nothing, which the
            ' settings test asserts.
            If objForm.ShowDialog(Owner) <> DialogResult.OK Then Return Nothing
            Return New DialogTestOutput(objForm)
        End Using
    End Function

    Protected Overrides Function GetSendOptions(Owner As IWin32Window, Output As DialogTestOutput, ImageData As ImageData, ByRef Cancel As Boolean) As DialogTestSendOptions
        ' The dialog tests never send, store or load outputs, so these members throw
        ' NotSupportedException.
        Throw New NotSupportedException
    End Function

    Protected Overrides Sub SendAsync(Output As DialogTestOutput, ImageData As ImageData, SendOptions As DialogTestSendOptions, SendResult As SendResult)
        Throw New NotSupportedException
    End Sub

    Protected Overrides Function SerializeOutput(objOutput As DialogTestOutput) As OutputValueCollection
        Throw New NotSupportedException
    End Function

    Protected Overrides Function DeserializeOutput(objOutputValues As OutputValueCollection) As DialogTestOutput
        Throw New NotSupportedException
    End Function

End Class

''' <summary>
''' The class is empty and exists only because the add-in base class takes a send-options type.
''' </summary>
Public Class DialogTestSendOptions
    Implements IOutputSendOptions
End Class

''' <summary>
''' It implements each capability interface listed here with fixed defaults, so the edit form shows
''' those panels and a round trip through the form can be compared.
''' </summary>
Public Class DialogTestOutput
    Implements IOutput, IOutputURL, IOutputAccountName, IOutputCredentials, IOutputProxyWithAuthentication, IOutputImageFormat, IOutputOpenItemInBrowser, IOutputCopyItemUrl

    Public ReadOnly Property Name As String = "Tracker" Implements IOutput.Name
    Public ReadOnly Property Information As String = "http://127.0.0.1/tracker" Implements IOutput.Information
    Public ReadOnly Property URL As String = "http://127.0.0.1/tracker" Implements IOutputURL.URL
    Public ReadOnly Property AccountName As String = "team" Implements IOutputAccountName.AccountName
    ''' <summary>
    ''' The default is FixedCredentials, and the two-argument constructor can replace it.
    ''' </summary>
    Public ReadOnly Property LoginType As enumLoginType = enumLoginType.FixedCredentials Implements IOutputLoginType.LoginType
    Public ReadOnly Property UserName As String = "anna" Implements IOutputCredentials.UserName
    Public ReadOnly Property Password As String = "secret" Implements IOutputCredentials.Password
    ''' <summary>
    ''' True lets the dialog offer integrated authentication, while the settings test builds an
    ''' output with False.
    ''' </summary>
    Public ReadOnly Property CanIntegratedAuthentication As Boolean = True Implements IOutputCredentials.CanIntegratedAuthentication
    Public ReadOnly Property UseProxy As Boolean = True Implements IOutputProxy.UseProxy
    Public ReadOnly Property ProxyAddress As String = "proxy.test" Implements IOutputProxy.ProxyAddress
    Public ReadOnly Property ProxyPort As Integer = 3128 Implements IOutputProxy.ProxyPort
    Public ReadOnly Property ProxyUseAuthentication As Boolean = True Implements IOutputProxyWithAuthentication.ProxyUseAuthentication
    Public ReadOnly Property ProxyUserName As String = "proxyuser" Implements IOutputProxyWithAuthentication.ProxyUserName
    Public ReadOnly Property ProxyPassword As String = "proxypw" Implements IOutputProxyWithAuthentication.ProxyPassword
    Public ReadOnly Property FileNameAvailable As Boolean = True Implements IOutputFileName.FileNameAvailable
    Public ReadOnly Property FileNameType As enumFileNameType = enumFileNameType.DateTimeFormat Implements IOutputFileName.FileNameType
    Public ReadOnly Property FileNameValue As String = "yyyy-MM-dd" Implements IOutputFileName.FileNameValue
    Public ReadOnly Property ImageFormat As enumImageFormat = enumImageFormat.Jpeg Implements IOutputImageFormat.ImageFormat
    Public ReadOnly Property ImageQuality As Integer = 85 Implements IOutputImageFormat.ImageQuality
    Public ReadOnly Property ImageFormatSupportsPng As Boolean = True Implements IOutputImageFormat.ImageFormatSupportsPng
    Public ReadOnly Property ImageFormatSupportsJpeg As Boolean = True Implements IOutputImageFormat.ImageFormatSupportsJpeg
    ''' <summary>
    ''' GIF and BMP are reported as unsupported, while PNG and JPEG are supported.
    ''' </summary>
    Public ReadOnly Property ImageFormatSupportsGif As Boolean = False Implements IOutputImageFormat.ImageFormatSupportsGif
    Public ReadOnly Property ImageFormatSupportsBmp As Boolean = False Implements IOutputImageFormat.ImageFormatSupportsBmp
    Public ReadOnly Property OpenItemInBrowser As Boolean = True Implements IOutputOpenItemInBrowser.OpenItemInBrowser
    Public ReadOnly Property CopyItemUrl As Boolean = False Implements IOutputCopyItemUrl.CopyItemUrl

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The settings test calls this through Activator to store a login type the dialog must not
    ''' keep. ReadOnly auto-properties can be assigned only here in a constructor.
    ''' </summary>
    Public Sub New(enuLoginType As enumLoginType, blnCanIntegratedAuthentication As Boolean)
        LoginType = enuLoginType
        CanIntegratedAuthentication = blnCanIntegratedAuthentication
    End Sub

    ''' <summary>
    ''' Each edited value is copied back from the form. Information, CanIntegratedAuthentication,
    ''' FileNameAvailable and the ImageFormatSupports flags are not read from it and keep their
    ''' defaults.
    ''' </summary>
    Public Sub New(objForm As frmOutputEditDefault)
        Name = objForm.OutputName
        URL = objForm.URL
        AccountName = objForm.AccountName
        LoginType = objForm.LoginType
        UserName = objForm.UserName
        Password = objForm.Password
        UseProxy = objForm.UseProxy
        ProxyAddress = objForm.ProxyAddress
        ProxyPort = objForm.ProxyPort
        ProxyUseAuthentication = objForm.ProxyUseAuthentication
        ProxyUserName = objForm.ProxyUserName
        ProxyPassword = objForm.ProxyPassword
        FileNameType = objForm.FileNameType
        FileNameValue = objForm.FileNameValue
        ImageFormat = objForm.ImageFormat
        ImageQuality = objForm.ImageQuality
        OpenItemInBrowser = objForm.OpenItemInBrowser
        CopyItemUrl = objForm.CopyItemUrl
    End Sub

    Public Overrides Function ToString() As String
        ' Joins every value copied from the form with '|', so comparing two strings compares all
        ' of those fields. The fields the form does not set are left out.
        Return String.Join("|", Name, URL, AccountName, LoginType, UserName, Password, UseProxy, ProxyAddress, ProxyPort, ProxyUseAuthentication,
                           ProxyUserName, ProxyPassword, FileNameType, FileNameValue, ImageFormat, ImageQuality, OpenItemInBrowser, CopyItemUrl)
    End Function

End Class
