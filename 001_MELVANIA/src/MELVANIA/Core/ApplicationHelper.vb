' Keeps process-wide application settings (icon, version, data path and user profile) in shared
' fields that InitApplication fills in one call, and builds web-service clients. The getters for
' the path, the profile and the version throw InvalidOperationException until InitApplication has
' run. The icon getter does no such check. GetSharedServices creates a service client aimed at
' SHAREDSERVICES_URL, with an optional HTTP proxy and credentials.
Namespace MELVANIA.Core
Public Class ApplicationHelper

    ''' <summary>
    ''' Only InitApplication sets this flag, and nothing clears it. A second InitApplication call
    ''' simply overwrites every stored value.
    ''' </summary>
    Private Shared m_blnInitialized As Boolean
    Private Shared m_objAppIcon As Drawing.Icon
    Private Shared m_objAppVersion As Version
    Private Shared m_strAppDataPath As String
    Private Shared m_strUserProfile As String

    Public Shared Sub InitApplication(ByVal objAppIcon As Drawing.Icon, ByVal objAppVersion As Version, ByVal strAppDataPath As String, ByVal strUserProfile As String)
        m_objAppIcon = objAppIcon
        m_objAppVersion = objAppVersion
        m_strAppDataPath = strAppDataPath
        m_strUserProfile = strUserProfile
        m_blnInitialized = True
    End Sub

    Public Shared ReadOnly Property AppDataPath As String
        Get
            If m_blnInitialized = False Then
                Throw New InvalidOperationException("ApplicationHelper is not initialized")
            End If
            Return m_strAppDataPath
        End Get
    End Property

    Public Shared ReadOnly Property UserProfile As String
        Get
            If m_blnInitialized = False Then
                Throw New InvalidOperationException("ApplicationHelper is not initialized")
            End If
            Return m_strUserProfile
        End Get
    End Property


    Public Shared ReadOnly Property AppVersion As Version
        Get
            If m_blnInitialized = False Then
                Throw New InvalidOperationException("ApplicationHelper is not initialized")
            End If
            Return m_objAppVersion
        End Get
    End Property

    ''' <summary>
    ''' Unlike the other getters this one never checks m_blnInitialized, so it returns Nothing
    ''' before InitApplication has run.
    ''' </summary>
    Public Shared ReadOnly Property AppIcon As Drawing.Icon
        Get
            Return m_objAppIcon
        End Get
    End Property

    Public Shared HOMEPAGE_URL As String = "http://www.rallalin.com"
    Public Shared MAIL As String = "info@rallalin.com"
    Public Shared ACTIVATION_MAIL As String = "activation@rallalin.com"
    ''' <summary>
    ''' These derived fields are built from HOMEPAGE_URL once, in declaration order, when the type
    ''' is initialized. Because the fields are public and writable, a later change to HOMEPAGE_URL
    ''' does not update them.
    ''' </summary>
    Public Shared ACTIVATION_URL As String = HOMEPAGE_URL + "/activation"
    Public Shared FEEDBACK_URL As String = HOMEPAGE_URL + "/feedback"
    Public Shared RELEASE_NOTES_URL As String = HOMEPAGE_URL + "/release-notes"
    Public Shared HELP_URL As String = HOMEPAGE_URL + "/help"
    Public Shared PURCHASE_URL As String = HOMEPAGE_URL + "/buy"
    Public Shared OUTPUTAPI_URL As String = HOMEPAGE_URL + "/outputapi"
    Public Shared TRANSLATE_URL As String = HOMEPAGE_URL + "/translate"

    Public Shared SHAREDSERVICES_URL As String = "http://www.rallalin.com/archive/web_services/SharedServices.asmx"

    Public Shared Function GetSharedServices() As RallaLin.SharedServices.SharedServices
        ' Passes blnUseProxy = False, so the remaining proxy arguments are never read.
        Return GetSharedServices(False, String.Empty, 0, False, String.Empty, String.Empty)
    End Function

    Public Shared Function GetSharedServices(ByVal blnUseProxy As Boolean, ByVal strProxyAddress As String, ByVal intProxyPort As Integer, ByVal blnUseProxyAuthentication As Boolean, ByVal strProxyAuthenticationUser As String, ByVal strProxyAuthenticationPassword As String) As RallaLin.SharedServices.SharedServices
        Dim objSharedServices As New RallaLin.SharedServices.SharedServices
        objSharedServices.Url = SHAREDSERVICES_URL
        If blnUseProxy = True Then
            ' If building the proxy throws, the error is only logged. The client is still
            ' returned, without a proxy, so its calls go out directly.
            Try
                Dim objProxy As New Net.WebProxy(strProxyAddress, intProxyPort)
                ' Credentials are attached only when authentication is requested. Otherwise the
                ' proxy is used with no credentials set.
                If blnUseProxyAuthentication = True Then
                    objProxy.Credentials = New Net.NetworkCredential(strProxyAuthenticationUser, strProxyAuthenticationPassword)
                End If
                objSharedServices.Proxy = objProxy
            Catch ex As Exception
                LogHelper.WriteLog(ex)
            End Try
        End If
        Return objSharedServices
    End Function

End Class
End Namespace
