Imports MELVANIA.Core

Namespace MELVANIA.Output.Outputs.TwitPic
    ''' <summary>
    ''' Settings for one TwitPic output. Values are set only in the constructor; editing or sending builds a new
    ''' instance. TwitPic has one address and the add-in always sends JPEG, so there is no URL and no image format.
    ''' </summary>
    Public Class clsOutputTwitPic
        Implements IOutput
        Implements IOutputProxyWithAuthentication
        Implements IOutputCredentials
        Implements IOutputOpenItemInBrowser
        Implements IOutputCopyItemUrl

        ''' <summary>
        ''' The fields hold the constructor arguments unchanged. There is no URL, file name or image
        ''' field, so proxy, login and the two link options make up all of this output's state.
        ''' </summary>
        Private mvarName As String
        Private mvarUseProxy As Boolean
        Private mvarProxyAddress As String
        ''' <summary>
        ''' Any Integer is accepted as the port. No range check is made here.
        ''' </summary>
        Private mvarProxyPort As Integer
        Private mvarProxyUseAuthentication As Boolean
        Private mvarProxyUserName As String
        Private mvarProxyPassword As String
        Private mvarLoginType As enumLoginType
        Private mvarUserName As String
        Private mvarPassword As String
        Private mvarOpenItemInBrowser As Boolean
        Private mvarCopyItemUrl As Boolean

        ''' <summary>
        ''' Takes 12 settings by position and copies each into its field in the same order. Adjacent
        ''' String or Boolean parameters can be swapped without a compile error.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal blnUseProxy As Boolean, ByVal strProxyAddress As String, ByVal intProxyPort As Integer, ByVal blnProxyUseAuthentication As Boolean, ByVal strProxyUserName As String, ByVal strProxyPassword As String, ByVal intLoginType As enumLoginType, ByVal strUserName As String, ByVal strPassword As String, ByVal blnOpenItemInBrowser As Boolean, ByVal blnCopyItemUrl As Boolean)
            mvarName = strName
            mvarUseProxy = blnUseProxy
            mvarProxyAddress = strProxyAddress
            mvarProxyPort = intProxyPort
            mvarProxyUseAuthentication = blnProxyUseAuthentication
            mvarProxyUserName = strProxyUserName
            mvarProxyPassword = strProxyPassword
            mvarLoginType = intLoginType
            mvarUserName = strUserName
            mvarPassword = strPassword
            mvarOpenItemInBrowser = blnOpenItemInBrowser
            mvarCopyItemUrl = blnCopyItemUrl
        End Sub

        Public ReadOnly Property Name As String Implements IOutput.Name
            Get
                Return mvarName
            End Get
        End Property

        ''' <summary>
        ''' Returns the stored user name rather than an address. Information is therefore Nothing or
        ''' empty whenever UserName is.
        ''' </summary>
        Public ReadOnly Property Information As String Implements IOutput.Information
            Get
                Return mvarUserName
            End Get
        End Property

        ''' <summary>
        ''' UseProxy, ProxyAddress and ProxyPort answer IOutputProxy. The class lists only
        ''' IOutputProxyWithAuthentication and others, so a declared interface must inherit
        ''' IOutputProxy.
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
        ''' IOutputLoginType is likewise reached through a declared interface.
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
        ''' Constant False, independent of LoginType. Only UserName and Password are offered as
        ''' credentials.
        ''' </summary>
        Public ReadOnly Property CanIntegratedAuthentication As Boolean Implements IOutputCredentials.CanIntegratedAuthentication
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' TwitPicSendOptionsForm presets its check box from this value, then reports the box's own
        ''' state through its properties. Unchecking the box therefore never changes what this
        ''' instance returns.
        ''' </summary>
        Public ReadOnly Property OpenItemInBrowser As Boolean Implements IOutputOpenItemInBrowser.OpenItemInBrowser
            Get
                Return mvarOpenItemInBrowser
            End Get
        End Property

        ''' <summary>
        ''' Presets the form's copy check box in the same way as OpenItemInBrowser.
        ''' </summary>
        Public ReadOnly Property CopyItemUrl As Boolean Implements IOutputCopyItemUrl.CopyItemUrl
            Get
                Return mvarCopyItemUrl
            End Get
        End Property

    End Class
End Namespace
