Imports MELVANIA.Core

Namespace MELVANIA.Output.Outputs.DoneDone
    ''' <summary>
    ''' Settings for one DoneDone output. Values are set only in the constructor; editing or sending builds a
    ''' new instance.
    ''' </summary>
    Public Class clsOutputDoneDone
        Implements IOutput
        Implements IOutputURL
        Implements IOutputProxyWithAuthentication
        Implements IOutputCredentials
        Implements IOutputImageFormat
        Implements IOutputOpenItemInBrowser

        ''' <summary>
        ''' Every field below is assigned once, in the constructor, and is only read afterwards
        ''' through the matching read-only property.
        ''' </summary>
        Private mvarName As String
        Private mvarURL As String
        Private mvarAPIToken As String
        Private mvarUseProxy As Boolean
        Private mvarProxyAddress As String
        ''' <summary>
        ''' No range check is made, so a port of 0 or 70000 is kept exactly as passed in.
        ''' </summary>
        Private mvarProxyPort As Integer
        Private mvarProxyUseAuthentication As Boolean
        Private mvarProxyUserName As String
        Private mvarProxyPassword As String
        Private mvarLoginType As enumLoginType
        Private mvarUserName As String
        Private mvarPassword As String
        Private mvarFileNameType As enumFileNameType
        Private mvarFileNameValue As String
        Private mvarImageFormat As enumImageFormat
        ''' <summary>
        ''' Stored without clamping or validation, whatever the chosen image format is.
        ''' </summary>
        Private mvarImageQuality As Integer
        Private mvarOpenItemInBrowser As Boolean
        ''' <summary>
        ''' These Last* IDs are passed in by whoever builds the instance and are handed back
        ''' unchanged; this class never updates them itself.
        ''' </summary>
        Private mvarLastProjectID As Integer
        Private mvarLastPriorityID As Integer
        Private mvarLastResolverID As Integer
        Private mvarLastTesterID As Integer
        Private mvarLastIssueID As Integer

        ''' <summary>
        ''' Each argument goes into its field as given and none is checked, so a Nothing string or a
        ''' zero ID reaches every reader unchanged. Adding a setting means extending this long
        ''' positional list and every call that builds an instance, keeping the argument order
        ''' aligned.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strURL As String, ByVal strAPIToken As String, ByVal blnUseProxy As Boolean, ByVal strProxyAddress As String, ByVal intProxyPort As Integer, ByVal blnProxyUseAuthentication As Boolean, ByVal strProxyUserName As String, ByVal strProxyPassword As String, ByVal intLoginType As enumLoginType, ByVal strUserName As String, ByVal strPassword As String, ByVal intFileNameType As enumFileNameType, ByVal strFileNameValue As String, ByVal intImageFormat As enumImageFormat, ByVal intImageQuality As Integer, ByVal blnOpenItemInBrowser As Boolean, ByVal intLastProjectID As Integer, ByVal intLastPriorityID As Integer, ByVal intLastResolverID As Integer, ByVal intLastTesterID As Integer, ByVal intLastIssueID As Integer)
            mvarName = strName
            mvarURL = strURL
            mvarAPIToken = strAPIToken
            mvarUseProxy = blnUseProxy
            mvarProxyAddress = strProxyAddress
            mvarProxyPort = intProxyPort
            mvarProxyUseAuthentication = blnProxyUseAuthentication
            mvarProxyUserName = strProxyUserName
            mvarProxyPassword = strProxyPassword
            mvarLoginType = intLoginType
            mvarUserName = strUserName
            mvarPassword = strPassword
            mvarFileNameType = intFileNameType
            mvarFileNameValue = strFileNameValue
            mvarImageFormat = intImageFormat
            mvarImageQuality = intImageQuality
            mvarOpenItemInBrowser = blnOpenItemInBrowser
            mvarLastProjectID = intLastProjectID
            mvarLastPriorityID = intLastPriorityID
            mvarLastResolverID = intLastResolverID
            mvarLastTesterID = intLastTesterID
            mvarLastIssueID = intLastIssueID
        End Sub

        Public ReadOnly Property Name As String Implements IOutput.Name
            Get
                Return mvarName
            End Get
        End Property

        ''' <summary>
        ''' Information and URL both return mvarURL, so the same address is exposed through IOutput
        ''' and through IOutputURL.
        ''' </summary>
        Public ReadOnly Property Information As String Implements IOutput.Information
            Get
                Return mvarURL
            End Get
        End Property

        Public ReadOnly Property URL As String Implements IOutputURL.URL
            Get
                Return mvarURL
            End Get
        End Property

        ''' <summary>
        ''' APIToken belongs to no interface, so it can only be read through this concrete type, as
        ''' frmOptionsDoneDone does when it fills its token box.
        ''' </summary>
        Public ReadOnly Property APIToken As String
            Get
                Return mvarAPIToken
            End Get
        End Property

        ''' <summary>
        ''' IOutputProxy is not named in the Implements lines, so it must be inherited by one of the
        ''' declared interfaces for this clause to compile; the same holds for IOutputLoginType and
        ''' IOutputFileName below.
        ''' </summary>
        Public ReadOnly Property UseProxy As Boolean Implements IOutputProxy.UseProxy
            Get
                Return mvarUseProxy
            End Get
        End Property

        Public ReadOnly Property ProxyAddress As String Implements IOutputProxy.ProxyAddress
            Get
                Return mvarProxyAddress
            End Get
        End Property

        Public ReadOnly Property ProxyPort As Integer Implements IOutputProxy.ProxyPort
            Get
                Return mvarProxyPort
            End Get
        End Property

        Public ReadOnly Property ProxyUseAuthentication As Boolean Implements IOutputProxyWithAuthentication.ProxyUseAuthentication
            Get
                Return mvarProxyUseAuthentication
            End Get
        End Property

        Public ReadOnly Property ProxyUserName As String Implements IOutputProxyWithAuthentication.ProxyUserName
            Get
                Return mvarProxyUserName
            End Get
        End Property

        Public ReadOnly Property ProxyPassword As String Implements IOutputProxyWithAuthentication.ProxyPassword
            Get
                Return mvarProxyPassword
            End Get
        End Property

        ''' <summary>
        ''' LoginType is kept and returned, but nothing in this class reads it to decide anything.
        ''' </summary>
        Public ReadOnly Property LoginType As enumLoginType Implements IOutputLoginType.LoginType
            Get
                Return mvarLoginType
            End Get
        End Property

        Public ReadOnly Property UserName As String Implements IOutputCredentials.UserName
            Get
                Return mvarUserName
            End Get
        End Property

        Public ReadOnly Property Password As String Implements IOutputCredentials.Password
            Get
                Return mvarPassword
            End Get
        End Property

        ''' <summary>
        ''' Constant False: no constructor argument can change it, so through IOutputCredentials
        ''' this output only reports the stored user name and password.
        ''' </summary>
        Public ReadOnly Property CanIntegratedAuthentication As Boolean Implements IOutputCredentials.CanIntegratedAuthentication
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property FileNameType As enumFileNameType Implements IOutputFileName.FileNameType
            Get
                Return mvarFileNameType
            End Get
        End Property

        Public ReadOnly Property FileNameValue As String Implements IOutputFileName.FileNameValue
            Get
                Return mvarFileNameValue
            End Get
        End Property

        ''' <summary>
        ''' Constant True regardless of FileNameType or FileNameValue, even when the value is empty
        ''' or Nothing.
        ''' </summary>
        Public ReadOnly Property FileNameAvailable As Boolean Implements IOutputFileName.FileNameAvailable
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property ImageFormat As enumImageFormat Implements IOutputImageFormat.ImageFormat
            Get
                Return mvarImageFormat
            End Get
        End Property

        Public ReadOnly Property ImageQuality As Integer Implements IOutputImageFormat.ImageQuality
            Get
                Return mvarImageQuality
            End Get
        End Property

        ''' <summary>
        ''' All four ImageFormatSupports* properties return a fixed True, so this output reports
        ''' PNG, JPEG, GIF and BMP as usable whatever ImageFormat holds.
        ''' </summary>
        Public ReadOnly Property ImageFormatSupportsPng As Boolean Implements IOutputImageFormat.ImageFormatSupportsPng
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property ImageFormatSupportsJpeg As Boolean Implements IOutputImageFormat.ImageFormatSupportsJpeg
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property ImageFormatSupportsGif As Boolean Implements IOutputImageFormat.ImageFormatSupportsGif
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property ImageFormatSupportsBmp As Boolean Implements IOutputImageFormat.ImageFormatSupportsBmp
            Get
                Return True
            End Get
        End Property

        ''' <summary>
        ''' OpenItemInBrowser is the stored default only; the per-send choice travels separately in
        ''' clsSendOptions.OpenItemInBrowser.
        ''' </summary>
        Public ReadOnly Property OpenItemInBrowser As Boolean Implements IOutputOpenItemInBrowser.OpenItemInBrowser
            Get
                Return mvarOpenItemInBrowser
            End Get
        End Property

        ''' <summary>
        ''' The remembered project, priority, resolver, tester and issue IDs are plain integers with
        ''' no marker for "none", so 0 is returned as 0 and callers must treat it themselves.
        ''' </summary>
        Public ReadOnly Property LastProjectID As Integer
            Get
                Return mvarLastProjectID
            End Get
        End Property

        Public ReadOnly Property LastPriorityID As Integer
            Get
                Return mvarLastPriorityID
            End Get
        End Property

        Public ReadOnly Property LastResolverID As Integer
            Get
                Return mvarLastResolverID
            End Get
        End Property

        Public ReadOnly Property LastTesterID As Integer
            Get
                Return mvarLastTesterID
            End Get
        End Property

        Public ReadOnly Property LastIssueID As Integer
            Get
                Return mvarLastIssueID
            End Get
        End Property

    End Class
End Namespace
