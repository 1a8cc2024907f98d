' Stand-in for the shared services web service (SOAP 1.1, document/literal, wrapped) that the core library's
' SharedServices proxy calls. Licence operations always refuse; unlock requests and SendErrorReport are recorded
' in the data folder.
Imports System.Net

''' <summary>
''' Reads the SOAP request and picks the operation from the first element in its Body. Each licence
''' operation gets a fixed refusal. Unlock requests are saved under their serial ID, and error
''' reports under a running count. Any other operation gets a SOAP fault with status 500.
''' </summary>
Public Class SharedServicesHandler
    Inherits Handler

    Private Shared ReadOnly s_xnsSoap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Shared ReadOnly s_xnsService As XNamespace = "http://www.vendor.example/SharedServices"

    Private m_intReportCount As Integer

    Public Sub New(objSettings As ServerSettings)
        MyBase.New(objSettings)
    End Sub

    Public Overrides Function TryHandle(objContext As HttpListenerContext) As Boolean
        If Not objContext.Request.Url.AbsolutePath.EndsWith("/SharedServices.asmx", StringComparison.OrdinalIgnoreCase) Then Return False

        Dim xdocRequest As XDocument = XDocument.Parse(ReadText(objContext))
        Dim xelOperation As XElement = xdocRequest.Root.Element(s_xnsSoap + "Body").Elements().First()
        Dim strOperation As String = xelOperation.Name.LocalName

        Select Case strOperation
            Case "ActivateLicense"
                Answer(objContext, strOperation, New XElement(s_xnsService + "ActivateLicenseResult", "LicenseNotAvailable"),
                       New XElement(s_xnsService + "strLicenseMessage", ""))
            Case "DeactivateLicense"
                Answer(objContext, strOperation, New XElement(s_xnsService + "DeactivateLicenseResult", "ActivationNotAvailable"))
            Case "RequestLicenseUnlock"
                Save("LicenseUnlockRequests", CStr(xelOperation.Element(s_xnsService + "strSerialID")) & ".xml", xelOperation.ToString)
                Answer(objContext, strOperation, New XElement(s_xnsService + "RequestLicenseUnlockResult", "LicenseNotAvailable"))
            Case "SendErrorReport"
                m_intReportCount += 1
                Save("ErrorReports", m_intReportCount & ".txt",
                     CStr(xelOperation.Element(s_xnsService + "strTitle")) & vbLf & CStr(xelOperation.Element(s_xnsService + "strMessage")))
                Answer(objContext, strOperation)
            Case Else
                Dim xdocFault As New XDocument(New XElement(s_xnsSoap + "Envelope", New XElement(s_xnsSoap + "Body",
                    New XElement(s_xnsSoap + "Fault", New XElement("faultcode", "soap:Client"), New XElement("faultstring", "Unknown operation " & strOperation)))))
                Respond(objContext, 500, "text/xml; charset=utf-8", xdocFault.ToString)
        End Select
        Return True
    End Function

    Private Sub Answer(objContext As HttpListenerContext, strOperation As String, ParamArray xelResults As XElement())
        Dim xdocResponse As New XDocument(New XElement(s_xnsSoap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", s_xnsSoap),
            New XElement(s_xnsSoap + "Body", New XElement(s_xnsService + (strOperation & "Response"), xelResults))))
        Respond(objContext, 200, "text/xml; charset=utf-8", xdocResponse.ToString)
    End Sub

End Class
