Namespace MELVANIA.Core

    ''' <summary>
    ''' Capabilities an output offers; the settings dialog shows a panel for each one it finds.
    ''' </summary>
    Public Interface IOutputURL
        ''' <summary>
        ''' Every property in these interfaces is ReadOnly, so code that reaches an output through
        ''' one of them can read its settings but cannot assign them.
        ''' </summary>
        ReadOnly Property URL() As String
    End Interface

    Public Interface IOutputAccountName
        ReadOnly Property AccountName() As String
    End Interface

    Public Interface IOutputLoginType
        ''' <summary>
        ''' The type is enumLoginType, whose members start at 1, so the default value 0 of an unset
        ''' variable is not one of its named members.
        ''' </summary>
        ReadOnly Property LoginType() As enumLoginType
    End Interface

    ''' <summary>
    ''' Because it inherits IOutputLoginType, an implementer must also supply LoginType, and any
    ''' output that implements this interface also passes a test for IOutputLoginType.
    ''' </summary>
    Public Interface IOutputCredentials
        Inherits IOutputLoginType
        ReadOnly Property UserName() As String
        ReadOnly Property Password() As String
        ReadOnly Property CanIntegratedAuthentication() As Boolean
    End Interface

    Public Interface IOutputProxy
        ReadOnly Property UseProxy() As Boolean
        ReadOnly Property ProxyAddress() As String
        ''' <summary>
        ''' The interface sets no range, so nothing here keeps the value within the TCP port range 1
        ''' to 65535.
        ''' </summary>
        ReadOnly Property ProxyPort() As Integer
    End Interface

    ''' <summary>
    ''' An implementer must supply all six proxy properties, the three inherited from IOutputProxy
    ''' and the three declared here.
    ''' </summary>
    Public Interface IOutputProxyWithAuthentication
        Inherits IOutputProxy
        ReadOnly Property ProxyUseAuthentication() As Boolean
        ReadOnly Property ProxyUserName() As String
        ReadOnly Property ProxyPassword() As String
    End Interface

    Public Interface IOutputFileName
        ReadOnly Property FileNameAvailable() As Boolean
        ReadOnly Property FileNameType() As enumFileNameType
        ReadOnly Property FileNameValue() As String
    End Interface

    ''' <summary>
    ''' Inheriting IOutputFileName means an output that offers an image format must also supply the
    ''' three file name properties.
    ''' </summary>
    Public Interface IOutputImageFormat
        Inherits IOutputFileName
        ReadOnly Property ImageFormat() As enumImageFormat
        ''' <summary>
        ''' No range is set for the quality number at this level, so any bounds depend on the
        ''' implementing output.
        ''' </summary>
        ReadOnly Property ImageQuality() As Integer
        ''' <summary>
        ''' The four Supports flags line up one to one with the four members of enumImageFormat,
        ''' Png, Jpeg, Gif and Bmp.
        ''' </summary>
        ReadOnly Property ImageFormatSupportsPng() As Boolean
        ReadOnly Property ImageFormatSupportsJpeg() As Boolean
        ReadOnly Property ImageFormatSupportsGif() As Boolean
        ReadOnly Property ImageFormatSupportsBmp() As Boolean
    End Interface

    Public Interface IOutputOpenItemInBrowser
        ReadOnly Property OpenItemInBrowser() As Boolean
    End Interface

    Public Interface IOutputCopyItemUrl
        ReadOnly Property CopyItemUrl() As Boolean
    End Interface

End Namespace
