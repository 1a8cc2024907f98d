' Talks to the shared licensing service to activate a license, deactivate it and request that it
' be unlocked, and keeps the activated license as an XML file in the application data folder.
' Activation and deactivation send the same XML message, which GetLicenseActivationMessage builds
' from a registration name, a serial ID and an installation ID with an optional user profile added
' to it. A successful activation writes the license text that the service returns to
' LicenseFilePath. GetLicenseInfo later parses such a file into a LicenseInfo, which
' DeactivateLicense needs to build its message. Service results are mapped onto this class's own
' result enums, and activation and unlock failures are also logged through LogHelper.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports MELVANIA.Core.RallaLin

Namespace MELVANIA.Core
Public Class LicenseHelper
    Public Shared ReadOnly Property LicenseFileName As String
        Get
            Return "License.lic"
        End Get
    End Property

    Public Shared ReadOnly Property ActivationFileName As String
        Get
            Return "Activation.xml"
        End Get
    End Property

    ''' <summary>
    ''' Combines the application data folder with License.lic, which is the file that
    ''' ActivateLicense overwrites on success.
    ''' </summary>
    Public Shared ReadOnly Property LicenseFilePath As String
        Get
            Return ApplicationHelper.AppDataPath & "\" & LicenseFileName
        End Get
    End Property

    ''' <summary>
    ''' Builds the request sent for both activation and deactivation: a LicenseInfo root holding
    ''' RegName, SerialID and InstallationID elements, returned as a string.
    ''' </summary>
    Public Shared Function GetLicenseActivationMessage(ByVal strRegName As String, ByVal strSerialID As String, ByVal strUserProfile As String) As String
        Dim strXML As String

        Dim strInstallationID As String = MessageFactory.MessageBuilder.GetInstallationID(False, True, False, False)
        ' A non-empty user profile is appended directly with no separator, so the InstallationID
        ' on the same machine differs for each profile.
        If Not String.IsNullOrEmpty(strUserProfile) Then strInstallationID &= strUserProfile

        Using objStringWriter As New StringWriter()
            Using objXmlTextWriter As New XmlTextWriter(objStringWriter)
                objXmlTextWriter.WriteStartDocument()
                objXmlTextWriter.WriteStartElement("LicenseInfo")
                objXmlTextWriter.WriteElementString("RegName", strRegName)
                objXmlTextWriter.WriteElementString("SerialID", strSerialID)
                objXmlTextWriter.WriteElementString("InstallationID", strInstallationID)
                objXmlTextWriter.WriteEndElement()
                objXmlTextWriter.WriteEndDocument()
            End Using

            ' Read only after the inner Using has disposed the XmlTextWriter, so that everything
            ' written up to WriteEndDocument has been flushed into the builder.
            strXML = objStringWriter.GetStringBuilder().ToString()
        End Using
        Return strXML
    End Function

    ''' <summary>
    ''' Fills objLicenseInfo and returns True, or returns False without touching objLicenseInfo when
    ''' the file does not exist. Elements that are missing leave their value as an empty string, and
    ''' malformed XML throws from Load.
    ''' </summary>
    Public Shared Function GetLicenseInfo(ByVal strLicenseFile As String, ByRef objLicenseInfo As LicenseInfo) As Boolean
        If Not File.Exists(strLicenseFile) Then Return False

        Dim strRegName As String = String.Empty
        Dim strSerialID As String = String.Empty
        Dim strKey As String = String.Empty

        Dim objLicenseFile As New XmlDocument()
        ' Clearing the resolver keeps the parser from fetching DTDs or external entities that the
        ' file references.
        objLicenseFile.XmlResolver = Nothing
        Using objStreamReader As New StreamReader(strLicenseFile, System.Text.Encoding.UTF8)
            objLicenseFile.Load(objStreamReader)
        End Using

        ' Only the direct children of the second top-level node are scanned; when the file starts
        ' with an XML declaration, that node is the root element. Unknown names are ignored, and
        ' for a repeated name the last value wins.
        For Each objXmlNodeList As XmlNode In objLicenseFile.ChildNodes(1)
            Select Case objXmlNodeList.Name
                Case "RegName"
                    strRegName = objXmlNodeList.InnerText
                Case "SerialID"
                    strSerialID = objXmlNodeList.InnerText
                Case "ActivationKey"
                    strKey = objXmlNodeList.InnerText
            End Select
        Next

        objLicenseInfo = New LicenseInfo(strRegName, strSerialID, strKey)
        Return True
    End Function

    ''' <summary>
    ''' Reads the license file, sends a message built from it and maps the service result. The
    ''' Finally deletes the file if it still exists on every path, including an invalid license, a
    ''' lost connection, and an exception from GetLicenseInfo, which still propagates.
    ''' </summary>
    Public Shared Function DeactivateLicense(ByVal strLicenseFile As String, ByVal strUserProfile As String) As enumDeactivationResult
        Try
            Dim objLicenseInfo As LicenseHelper.LicenseInfo = Nothing
            If LicenseHelper.GetLicenseInfo(strLicenseFile, objLicenseInfo) Then

                Dim objSharedServices As SharedServices.SharedServices = ApplicationHelper.GetSharedServices()

                ' Rebuilds the activation-format message from the stored name and serial ID plus
                ' the current installation ID and profile; the stored activation key is not sent.
                Dim strDeactivationMessage As String = LicenseHelper.GetLicenseActivationMessage(objLicenseInfo.RegName, objLicenseInfo.SerialID, strUserProfile)

                Try
                    Select Case objSharedServices.DeactivateLicense(strDeactivationMessage)
                        Case SharedServices.enumDeactivationResult.DeactivationSuccess
                            Return LicenseHelper.enumDeactivationResult.DeactivationSuccess
                        Case SharedServices.enumDeactivationResult.DeactivationError
                            Return LicenseHelper.enumDeactivationResult.DeactivationProcessError
                        Case SharedServices.enumDeactivationResult.ActivationNotAvailable
                            Return LicenseHelper.enumDeactivationResult.InvalidLicense
                    End Select
                Catch
                    ' Any exception from the service call is reported as NoConnectioon and is not
                    ' logged.
                    Return LicenseHelper.enumDeactivationResult.NoConnectioon
                End Try

            Else
                Return enumDeactivationResult.InvalidLicense
            End If

        Finally
            If File.Exists(strLicenseFile) Then File.Delete(strLicenseFile)
        End Try

        ' Reached only when the service returns a value that none of the cases above handle.
        Return enumDeactivationResult.DeactivationProcessError
    End Function

    Public Shared Function ActivateLicense(ByVal strRegName As String, ByVal strSerialID As String, ByVal strUserProfile As String, _
                                            ByVal blnUseProxy As Boolean, _
                                            ByVal strProxyAddress As String, ByVal intProxyPort As Integer, _
                                            ByVal blnUseProxyAuthentication As Boolean, _
                                            ByVal strProxyAuthenticationUser As String, _
                                            ByVal strProxyAuthenticationPassword As String) As enumActivationResult
        ' The service object is created outside the Try, so an exception from GetSharedServices
        ' reaches the caller instead of becoming a result code.
        Dim objSharedServices As SharedServices.SharedServices = ApplicationHelper.GetSharedServices(blnUseProxy, strProxyAddress, intProxyPort, blnUseProxyAuthentication, strProxyAuthenticationUser, strProxyAuthenticationPassword)

        Try
            Dim objActivationResult As SharedServices.enumActivationResult
            Dim strLicenseActivationMessage As String = LicenseHelper.GetLicenseActivationMessage(strRegName, strSerialID, strUserProfile)
            Dim strLicenseInfo As String = String.Empty

            Try
                objActivationResult = objSharedServices.ActivateLicense(strLicenseActivationMessage, strLicenseInfo)
            Catch ex As Exception
                LogHelper.WriteLog(ex)
                Return enumActivationResult.NoConnection
            End Try

            Select Case objActivationResult
                ' AlreadyActivated is handled like a new activation: the returned license text
                ' overwrites License.lic as UTF-8. If writing the file fails, the outer Catch
                ' turns that into ActivationProcessError.
                Case SharedServices.enumActivationResult.ActivationSuccess, SharedServices.enumActivationResult.AlreadyActivated
                    ' write license info to disk
                    Using sw As New StreamWriter(LicenseHelper.LicenseFilePath, False, System.Text.Encoding.UTF8)
                        sw.Write(strLicenseInfo)
                    End Using
                    ' activation was successful
                    Return enumActivationResult.ActivationSuccess
                Case SharedServices.enumActivationResult.LicenseNotAvailable
                    Return enumActivationResult.LicenseNotAvailable
                Case SharedServices.enumActivationResult.MaxActivationCountReached
                    Return enumActivationResult.MaxActivationCountReached
                Case SharedServices.enumActivationResult.ActivationError
                    Return enumActivationResult.ActivationProcessError
            End Select
        Catch ex As Exception
            LogHelper.WriteLog(ex)
            Return LicenseHelper.enumActivationResult.ActivationProcessError
        End Try
    End Function

    ''' <summary>
    ''' Uses the same proxy settings as ActivateLicense and returns True only for Success.
    ''' </summary>
    Public Shared Function RequestLicenseUnlock(ByVal strRegName As String, ByVal strSerialID As String, ByVal strEmail As String, _
                                                ByVal blnUseProxy As Boolean, _
                                                ByVal strProxyAddress As String, ByVal intProxyPort As Integer, _
                                                ByVal blnUseProxyAuthentication As Boolean, _
                                                ByVal strProxyAuthenticationUser As String, _
                                                ByVal strProxyAuthenticationPassword As String) As Boolean
        Dim objSharedServices As SharedServices.SharedServices = ApplicationHelper.GetSharedServices(blnUseProxy, strProxyAddress, intProxyPort, blnUseProxyAuthentication, strProxyAuthenticationUser, strProxyAuthenticationPassword)

        Try
            Dim objLanguage As SharedServices.enumLanguage
            ' Only the language ID "de" selects German; every other language gets English.
            If LanguageRecources.Instance.CurrentLanguageID = "de" Then
                objLanguage = SharedServices.enumLanguage.German
            Else
                objLanguage = SharedServices.enumLanguage.English
            End If

            Dim objResult As SharedServices.enumLicenseUnlockRequestResult = objSharedServices.RequestLicenseUnlock(strRegName, strSerialID, strEmail, objLanguage)

            Select Case objResult
                Case SharedServices.enumLicenseUnlockRequestResult.Success
                    Return True
                Case SharedServices.enumLicenseUnlockRequestResult.LicenseNotAvailable
                    Return False
                Case Else
                    ' Any other result is thrown so that the Catch below logs it and the method
                    ' returns False.
                    Throw New InvalidValueException(objResult)
            End Select
        Catch ex As Exception
            LogHelper.WriteLog(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Read-only holder for the three values that GetLicenseInfo reads from a license file;
    ''' DeactivateLicense uses only RegName and SerialID.
    ''' </summary>
    Public Class LicenseInfo
        Public Sub New(ByVal strRegName As String, ByVal strSerialID As String, ByVal strActivationKey As String)
            _RegName = strRegName
            _SerialID = strSerialID
            _ActivationKey = strActivationKey
        End Sub

        Private _RegName As String
        Public ReadOnly Property RegName() As String
            Get
                Return _RegName
            End Get
        End Property

        Private _SerialID As String
        Public ReadOnly Property SerialID() As String
            Get
                Return _SerialID
            End Get
        End Property

        Private _ActivationKey As String
        Public ReadOnly Property ActivationKey() As String
            Get
                Return _ActivationKey
            End Get
        End Property
    End Class

    Public Enum enumDeactivationResult
        DeactivationSuccess = 1
        DeactivationProcessError = 2
        NoConnectioon = 3
        InvalidLicense = 4
    End Enum

    ''' <summary>
    ''' NoConnection covers only an exception from the service call, while ActivationProcessError
    ''' also covers failures around it, such as writing the license file.
    ''' </summary>
    Public Enum enumActivationResult
        ActivationSuccess = 1
        LicenseNotAvailable = 2
        MaxActivationCountReached = 3
        ActivationProcessError = 4
        NoConnection = 5
    End Enum
End Class
End Namespace
