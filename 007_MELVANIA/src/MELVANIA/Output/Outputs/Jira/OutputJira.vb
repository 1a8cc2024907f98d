Imports MELVANIA.Core

Namespace MELVANIA.Output.Outputs.Jira

    ''' <summary>
    ''' Settings for one Jira output. Values are set only in the constructor; editing or sending builds a new
    ''' instance. The last project, issue type and issue number preset the send dialog.
    ''' </summary>
    Public Class OutputJira
        Implements IOutput
        Implements IOutputURL
        Implements IOutputProxyWithAuthentication
        Implements IOutputCredentials
        Implements IOutputImageFormat
        Implements IOutputOpenItemInBrowser

        ''' <summary>
        ''' The fields keep the constructor arguments exactly as passed. Nothing here trims,
        ''' validates or supplies defaults, so a Nothing string, an empty URL or a zero value stays
        ''' as given and comes back unchanged from the matching property.
        ''' </summary>
        Private mstrName As String
        Private mstrURL As String
        Private mblnUseProxy As Boolean
        Private mstrProxyAddress As String
        ''' <summary>
        ''' Any Integer is accepted. No range check is made here, so 0 or a negative port reaches
        ''' ProxyPort as it was passed in.
        ''' </summary>
        Private mintProxyPort As Integer
        Private mblnProxyUseAuthentication As Boolean
        Private mstrProxyUserName As String
        Private mstrProxyPassword As String
        ''' <summary>
        ''' Held as the enumLoginType value passed in and returned by LoginType. It is kept even
        ''' though CanIntegratedAuthentication is fixed at False.
        ''' </summary>
        Private menuLoginType As enumLoginType
        Private mstrUserName As String
        Private mstrPassword As String
        Private menuFileNameType As enumFileNameType
        Private mstrFileNameValue As String
        Private menuImageFormat As enumImageFormat
        ''' <summary>
        ''' Stored unchecked. This class sets no range for the quality and returns it whatever
        ''' ImageFormat holds.
        ''' </summary>
        Private mintImageQuality As Integer
        Private mblnOpenItemInBrowser As Boolean
        ''' <summary>
        ''' These three values belong to no implemented interface. Only code that holds an
        ''' OutputJira, rather than an IOutput, can read them. The project is identified by a string
        ''' key, while the issue type and the issue use Integer IDs.
        ''' </summary>
        Private mstrLastProjectKey As String
        Private mintLastIssueTypeID As Integer
        Private mintLastIssueID As Integer

        ''' <summary>
        ''' Takes all 19 settings by position and copies each one into its field in the same order.
        ''' Many neighbouring parameters share a type (String, Integer, Boolean), so passing two of
        ''' them in swapped order still compiles and stores them under the wrong properties.
        ''' </summary>
        Public Sub New(ByVal strName As String, ByVal strURL As String, ByVal blnUseProxy As Boolean, ByVal strProxyAddress As String, ByVal intProxyPort As Integer, ByVal blnProxyUseAuthentication As Boolean, ByVal strProxyUserName As String, ByVal strProxyPassword As String, ByVal intLoginType As enumLoginType, ByVal strUserName As String, ByVal strPassword As String, ByVal intFileNameType As enumFileNameType, ByVal strFileNameValue As String, ByVal intImageFormat As enumImageFormat, ByVal intImageQuality As Integer, ByVal blnOpenItemInBrowser As Boolean, ByVal strLastProjectKey As String, ByVal intLastIssueTypeID As Integer, ByVal intLastIssueID As Integer)
            mstrName = strName
            mstrURL = strURL
            mblnUseProxy = blnUseProxy
            mstrProxyAddress = strProxyAddress
            mintProxyPort = intProxyPort
            mblnProxyUseAuthentication = blnProxyUseAuthentication
            mstrProxyUserName = strProxyUserName
            mstrProxyPassword = strProxyPassword
            menuLoginType = intLoginType
            mstrUserName = strUserName
            mstrPassword = strPassword
            menuFileNameType = intFileNameType
            mstrFileNameValue = strFileNameValue
            menuImageFormat = intImageFormat
            mintImageQuality = intImageQuality
            mblnOpenItemInBrowser = blnOpenItemInBrowser
            mstrLastProjectKey = strLastProjectKey
            mintLastIssueTypeID = intLastIssueTypeID
            mintLastIssueID = intLastIssueID
        End Sub

        Public ReadOnly Property Name As String Implements IOutput.Name
            Get
                Return mstrName
            End Get
        End Property

        ''' <summary>
        ''' Returns the server URL, the same value as the URL property, so a caller that only knows
        ''' IOutput can still read the address.
        ''' </summary>
        Public ReadOnly Property Information As String Implements IOutput.Information
            Get
                Return mstrURL
            End Get
        End Property

        Public ReadOnly Property URL As String Implements IOutputURL.URL
            Get
                Return mstrURL
            End Get
        End Property

        ''' <summary>
        ''' UseProxy, ProxyAddress and ProxyPort implement IOutputProxy, which the class does not
        ''' list itself. VB accepts this only because one of the declared interfaces inherits
        ''' IOutputProxy.
        ''' </summary>
        Public ReadOnly Property UseProxy As Boolean Implements IOutputProxy.UseProxy
            Get
                Return mblnUseProxy
            End Get
        End Property

        Public ReadOnly Property ProxyAddress As String Implements IOutputProxy.ProxyAddress
            Get
                Return mstrProxyAddress
            End Get
        End Property

        Public ReadOnly Property ProxyPort As Integer Implements IOutputProxy.ProxyPort
            Get
                Return mintProxyPort
            End Get
        End Property

        Public ReadOnly Property ProxyUseAuthentication As Boolean Implements IOutputProxyWithAuthentication.ProxyUseAuthentication
            Get
                Return mblnProxyUseAuthentication
            End Get
        End Property

        Public ReadOnly Property ProxyUserName As String Implements IOutputProxyWithAuthentication.ProxyUserName
            Get
                Return mstrProxyUserName
            End Get
        End Property

        Public ReadOnly Property ProxyPassword As String Implements IOutputProxyWithAuthentication.ProxyPassword
            Get
                Return mstrProxyPassword
            End Get
        End Property

        ''' <summary>
        ''' IOutputLoginType, like IOutputProxy, is reached through an interface the class declares,
        ''' so it is not named in the Implements list.
        ''' </summary>
        Public ReadOnly Property LoginType As enumLoginType Implements IOutputLoginType.LoginType
            Get
                Return menuLoginType
            End Get
        End Property

        Public ReadOnly Property UserName As String Implements IOutputCredentials.UserName
            Get
                Return mstrUserName
            End Get
        End Property

        Public ReadOnly Property Password As String Implements IOutputCredentials.Password
            Get
                Return mstrPassword
            End Get
        End Property

        ''' <summary>
        ''' Constant False, whatever LoginType holds. This output never reports integrated
        ''' authentication as possible, so UserName and Password are the credentials it offers.
        ''' </summary>
        Public ReadOnly Property CanIntegratedAuthentication As Boolean Implements IOutputCredentials.CanIntegratedAuthentication
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' FileNameType, FileNameValue and FileNameAvailable implement IOutputFileName, which is
        ''' also reached through a declared interface rather than listed directly.
        ''' </summary>
        Public ReadOnly Property FileNameType As enumFileNameType Implements IOutputFileName.FileNameType
            Get
                Return menuFileNameType
            End Get
        End Property

        Public ReadOnly Property FileNameValue As String Implements IOutputFileName.FileNameValue
            Get
                Return mstrFileNameValue
            End Get
        End Property

        ''' <summary>
        ''' Constant True: every Jira output can take a file name, given by FileNameType and
        ''' FileNameValue.
        ''' </summary>
        Public ReadOnly Property FileNameAvailable As Boolean Implements IOutputFileName.FileNameAvailable
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property ImageFormat As enumImageFormat Implements IOutputImageFormat.ImageFormat
            Get
                Return menuImageFormat
            End Get
        End Property

        Public ReadOnly Property ImageQuality As Integer Implements IOutputImageFormat.ImageQuality
            Get
                Return mintImageQuality
            End Get
        End Property

        ''' <summary>
        ''' All four ImageFormatSupports properties return True, so PNG, JPEG, GIF and BMP can all
        ''' be offered. ImageFormat holds the one that was chosen.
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

        Public ReadOnly Property OpenItemInBrowser As Boolean Implements IOutputOpenItemInBrowser.OpenItemInBrowser
            Get
                Return mblnOpenItemInBrowser
            End Get
        End Property

        ''' <summary>
        ''' No default is applied, so if the constructor got Nothing, this returns Nothing.
        ''' </summary>
        Public ReadOnly Property LastProjectKey As String
            Get
                Return mstrLastProjectKey
            End Get
        End Property

        Public ReadOnly Property LastIssueTypeID As Integer
            Get
                Return mintLastIssueTypeID
            End Get
        End Property

        Public ReadOnly Property LastIssueID As Integer
            Get
                Return mintLastIssueID
            End Get
        End Property

    End Class

End Namespace
