' Holds the settings of one Gemini output target and exposes them through the MELVANIA output
' interfaces. The Friend constructor copies each argument into a private field once. After that,
' every property only reads a field or returns a fixed value, so an instance never changes after
' it is built. Other parts of the program reach the settings through the interfaces: URL, proxy,
' credentials, file name, image format and browser opening. The last used project, item type and
' issue IDs are readable only inside this assembly. To change any setting, a new instance has to
' be built.
Imports CounterSoft.Gemini.Commons.WSIClientITS._6_0
Imports CounterSoft.Gemini.WebServices
Imports MELVANIA.Core
Imports System.Windows.Forms

''' <summary>
''' Each Implements line adds one group of settings, and the members for each group sit in a region
''' with a matching name below.
''' </summary>
Public Class clsOutputGemini
    Implements MELVANIA.Output.IOutput
    Implements MELVANIA.Core.IOutputURL
    Implements MELVANIA.Core.IOutputProxyWithAuthentication
    Implements MELVANIA.Core.IOutputCredentials
    Implements MELVANIA.Core.IOutputImageFormat
    Implements MELVANIA.Core.IOutputOpenItemInBrowser

#Region "Constructor"

    ''' <summary>
    ''' Friend, so only code in this assembly can create an instance. The arguments map one to one,
    ''' in order, onto the fields. blnOpenIssueInBrowser is stored as m_OpenItemInBrowser. No
    ''' argument is checked, so a Nothing string or a zero port is stored as given and handed on
    ''' unchanged by the matching property.
    ''' </summary>
    Friend Sub New(ByVal strName As String, ByVal strURL As String, _
                   ByVal blnUseProxy As Boolean, ByVal strProxyAddress As String, ByVal intProxyPort As Integer, _
                   ByVal blnProxyUseAuthentication As Boolean, ByVal strProxyUserName As String, ByVal strProxyPassword As String, _
                   ByVal intLoginType As MELVANIA.Core.enumLoginType, ByVal strUserName As String, ByVal strPassword As String, _
                   ByVal intFileNameType As MELVANIA.Core.enumFileNameType, ByVal strFileNameValue As String, _
                   ByVal intImageFormat As MELVANIA.Core.enumImageFormat, ByVal intImageQuality As Integer, _
                   ByVal blnOpenIssueInBrowser As Boolean, ByVal intLastProjectID As Integer, ByVal intLastItemTypeID As Integer, ByVal intLastIssueID As Integer)

        Me.m_Name = strName
        Me.m_URL = strURL
        Me.m_UseProxy = blnUseProxy
        Me.m_ProxyAddress = strProxyAddress
        Me.m_ProxyPort = intProxyPort
        Me.m_ProxyUseAuthentication = blnProxyUseAuthentication
        Me.m_ProxyUserName = strProxyUserName
        Me.m_ProxyPassword = strProxyPassword
        Me.m_LoginType = intLoginType
        Me.m_UserName = strUserName
        Me.m_Password = strPassword
        Me.m_FileNameType = intFileNameType
        Me.m_FileNameValue = strFileNameValue
        Me.m_ImageFormat = intImageFormat
        Me.m_ImageQuality = intImageQuality
        Me.m_OpenItemInBrowser = blnOpenIssueInBrowser
        Me.m_LastProjectID = intLastProjectID
        Me.m_LastItemTypeID = intLastItemTypeID
        Me.m_LastIssueID = intLastIssueID

    End Sub

#End Region

#Region " Namings "

    Dim m_Name As String
    Friend ReadOnly Property Name() As String Implements MELVANIA.Output.IOutput.Name
        Get
            Return m_Name
        End Get
    End Property

    ''' <summary>
    ''' Reuses the URL as the descriptive text for this output. The text shown therefore follows the
    ''' configured address, and it is Nothing if the URL was passed as Nothing.
    ''' </summary>
    Friend ReadOnly Property Information() As String Implements MELVANIA.Output.IOutput.Information
        Get
            Return URL
        End Get
    End Property

#End Region

#Region " Output Options "

#Region " IOutputURL "

    Dim m_URL As String
    Friend ReadOnly Property URL() As String Implements MELVANIA.Core.IOutputURL.URL
        Get
            Return m_URL
        End Get
    End Property

#End Region

#Region " IOutputProxyWithAuthentication "

    Dim m_UseProxy As Boolean
    Friend ReadOnly Property UseProxy() As Boolean Implements MELVANIA.Core.IOutputProxyWithAuthentication.UseProxy
        Get
            Return m_UseProxy
        End Get
    End Property

    Dim m_ProxyAddress As String
    Friend ReadOnly Property ProxyAddress() As String Implements MELVANIA.Core.IOutputProxyWithAuthentication.ProxyAddress
        Get
            Return m_ProxyAddress
        End Get
    End Property

    ''' <summary>
    ''' Kept exactly as passed, with no check that the number is a valid port.
    ''' </summary>
    Dim m_ProxyPort As Integer
    Friend ReadOnly Property ProxyPort() As Integer Implements MELVANIA.Core.IOutputProxyWithAuthentication.ProxyPort
        Get
            Return m_ProxyPort
        End Get
    End Property

    Dim m_ProxyUseAuthentication As Boolean
    Public ReadOnly Property ProxyUseAuthentication() As Boolean Implements MELVANIA.Core.IOutputProxyWithAuthentication.ProxyUseAuthentication
        Get
            Return m_ProxyUseAuthentication
        End Get
    End Property

    Dim m_ProxyUserName As String
    Public ReadOnly Property ProxyUserName() As String Implements MELVANIA.Core.IOutputProxyWithAuthentication.ProxyUserName
        Get
            Return m_ProxyUserName
        End Get
    End Property

    Dim m_ProxyPassword As String
    Public ReadOnly Property ProxyPassword() As String Implements MELVANIA.Core.IOutputProxyWithAuthentication.ProxyPassword
        Get
            Return m_ProxyPassword
        End Get
    End Property

#End Region

#Region " IOutputCredentials "

    Dim m_LoginType As MELVANIA.Core.enumLoginType
    Friend ReadOnly Property LoginType() As MELVANIA.Core.enumLoginType Implements MELVANIA.Core.IOutputCredentials.LoginType
        Get
            Return m_LoginType
        End Get
    End Property

    Dim m_UserName As String
    Friend ReadOnly Property UserName() As String Implements MELVANIA.Core.IOutputCredentials.UserName
        Get
            Return m_UserName
        End Get
    End Property

    Dim m_Password As String
    Friend ReadOnly Property Password() As String Implements MELVANIA.Core.IOutputCredentials.Password
        Get
            Return m_Password
        End Get
    End Property

    ''' <summary>
    ''' Fixed True, so this output always reports integrated authentication as available, whatever
    ''' m_LoginType holds.
    ''' </summary>
    ReadOnly Property CanIntegratedAuthentication() As Boolean Implements MELVANIA.Core.IOutputCredentials.CanIntegratedAuthentication
        Get
            Return True
        End Get
    End Property

#End Region

#Region " File name "

    ''' <summary>
    ''' Fixed True, so callers can always treat a file name as configurable for this output. The
    ''' actual choice comes from FileNameType and FileNameValue below.
    ''' </summary>
    ReadOnly Property FileNameAvailable() As Boolean Implements MELVANIA.Core.IOutputFileName.FileNameAvailable
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Set only by the constructor. It is returned unchanged, together with FileNameValue, which
    ''' holds the matching text.
    ''' </summary>
    Dim m_FileNameType As MELVANIA.Core.enumFileNameType
    Public ReadOnly Property FileNameType() As MELVANIA.Core.enumFileNameType Implements MELVANIA.Core.IOutputFileName.FileNameType
        Get
            Return m_FileNameType
        End Get
    End Property

    Dim m_FileNameValue As String
    Public ReadOnly Property FileNameValue() As String Implements MELVANIA.Core.IOutputFileName.FileNameValue
        Get
            Return m_FileNameValue
        End Get
    End Property

#End Region

#Region " IOutputImageFormat "

    Dim m_ImageFormat As MELVANIA.Core.enumImageFormat
    Public ReadOnly Property ImageFormat() As MELVANIA.Core.enumImageFormat Implements MELVANIA.Core.IOutputImageFormat.ImageFormat
        Get
            Return m_ImageFormat
        End Get
    End Property

    ''' <summary>
    ''' Kept exactly as passed, with no clamping to any range.
    ''' </summary>
    Dim m_ImageQuality As Integer
    Public ReadOnly Property ImageQuality() As Integer Implements MELVANIA.Core.IOutputImageFormat.ImageQuality
        Get
            Return m_ImageQuality
        End Get
    End Property

    ''' <summary>
    ''' All four format flags in this region return True. Every listed format is therefore reported
    ''' as supported, independent of the format stored in m_ImageFormat.
    ''' </summary>
    ReadOnly Property ImageFormatSupportsPng() As Boolean Implements MELVANIA.Core.IOutputImageFormat.ImageFormatSupportsPng
        Get
            Return True
        End Get
    End Property

    ReadOnly Property ImageFormatSupportsJpeg() As Boolean Implements MELVANIA.Core.IOutputImageFormat.ImageFormatSupportsJpeg
        Get
            Return True
        End Get
    End Property

    ReadOnly Property ImageFormatSupportsGif() As Boolean Implements MELVANIA.Core.IOutputImageFormat.ImageFormatSupportsGif
        Get
            Return True
        End Get
    End Property

    ReadOnly Property ImageFormatSupportsBmp() As Boolean Implements MELVANIA.Core.IOutputImageFormat.ImageFormatSupportsBmp
        Get
            Return True
        End Get
    End Property

#End Region

#Region " IOutputOpenItemInBrowser "

    ''' <summary>
    ''' Filled from the constructor argument blnOpenIssueInBrowser. The name differs, but the value
    ''' is copied as is.
    ''' </summary>
    Dim m_OpenItemInBrowser As Boolean
    Public ReadOnly Property OpenItemInBrowser() As Boolean Implements MELVANIA.Core.IOutputOpenItemInBrowser.OpenItemInBrowser
        Get
            Return m_OpenItemInBrowser
        End Get
    End Property

#End Region

#Region " Last used project, item type and issue "

    ''' <summary>
    ''' These three IDs belong to no interface and are Friend, so only code in this assembly can
    ''' read them. Each returns whatever the constructor received, including zero, and nothing here
    ''' updates them after construction.
    ''' </summary>
    Dim m_LastProjectID As Integer
    Friend ReadOnly Property LastProjectID() As Integer
        Get
            Return m_LastProjectID
        End Get
    End Property

    Dim m_LastItemTypeID As Integer
    ''' <summary>
    ''' Read together with LastProjectID and LastIssueID, and like them it is fixed for the life of
    ''' the instance.
    ''' </summary>
    Friend ReadOnly Property LastItemTypeID() As Integer
        Get
            Return m_LastItemTypeID
        End Get
    End Property

    Dim m_LastIssueID As Integer
    ''' <summary>
    ''' Returns the issue ID given at construction. A new selection needs a new instance, because no
    ''' setter exists.
    ''' </summary>
    Friend ReadOnly Property LastIssueID() As Integer
        Get
            Return m_LastIssueID
        End Get
    End Property

#End Region

#End Region

End Class
