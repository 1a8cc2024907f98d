' Stand-in for a Jira server's SOAP service (rpc/soap/jirasoapservice-v2), as far as the Jira SOAP
' client library (002) and its example call it: login, getServerInfo, getIssueTypes and
' addAttachmentsToIssue, in the rpc/encoded form that the proxy's attributes ask for. login checks
' the user and password the server was started with and hands out a random token; the other calls
' accept only such a token. Anything else is answered with a SOAP fault. The issue types are kept in
' issuetypes.txt in the data folder (written with a starting set when missing), attachments under
' jirasoap/<issue key>/; each call is logged to jirasoap.log.
Public Class JiraSoapHandler
    Inherits Handler

    Private Const SOAP_ENVELOPE As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Const SOAP_ENCODING As String = "http://schemas.xmlsoap.org/soap/encoding/"
    Private Const BEANS_NAMESPACE As String = "http://beans.soap.rpc.jira.atlassian.com"
    ' The namespace of the answers, as the proxy's SoapRpcMethod attributes name it. It is only a
    ' name on the wire; nothing is sent to that address.
    Private Const RESPONSE_NAMESPACE As String = "http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2"

    Private ReadOnly m_strDataFolder As String
    Private ReadOnly m_objTokens As New Dictionary(Of String, String)

    Public Sub New(ByVal objSettings As ServerSettings)
        MyBase.New(objSettings)
        m_strDataFolder = objSettings.DataFolder
    End Sub

    Public Overrides Function TryHandle(ByVal objContext As HttpListenerContext) As Boolean
        If Not objContext.Request.Url.AbsolutePath.Contains("/rpc/soap/") Then Return False
        Handle(objContext, Settings.User, Settings.Password)
        objContext.Response.Close()
        Return True
    End Function

    ''' <summary>
    ''' Answers one SOAP request. strUser and strPassword are the only credentials login accepts.
    ''' </summary>
    Public Sub Handle(ByVal objContext As HttpListenerContext, ByVal strUser As String, ByVal strPassword As String)
        Dim objRequest As New XmlDocument()
        objRequest.Load(objContext.Request.InputStream)
        Dim objNamespaces As New XmlNamespaceManager(objRequest.NameTable)
        objNamespaces.AddNamespace("soap", SOAP_ENVELOPE)
        Dim objCall As XmlElement = Nothing
        For Each objNode As XmlNode In objRequest.SelectSingleNode("/soap:Envelope/soap:Body", objNamespaces).ChildNodes
            If TypeOf objNode Is XmlElement AndAlso objNode.NamespaceURI <> SOAP_ENVELOPE Then
                objCall = CType(objNode, XmlElement)
                Exit For
            End If
        Next
        ' Arrays are sent apart from the call (multi-reference): an argument with href="#id" stands
        ' for the body's element with that id.
        Dim lstArgs As New List(Of String)
        Dim lstValues As New List(Of XmlElement)
        For Each objNode As XmlNode In objCall.ChildNodes
            If TypeOf objNode Is XmlElement Then
                Dim objValue As XmlElement = CType(objNode, XmlElement)
                If objValue.HasAttribute("href") Then objValue = CType(objRequest.SelectSingleNode("//*[@id='" & objValue.GetAttribute("href").TrimStart("#"c) & "']"), XmlElement)
                lstValues.Add(objValue)
                lstArgs.Add(objValue.InnerText)
            End If
        Next

        Dim strOperation As String = objCall.LocalName
        Dim strReturn As String
        If strOperation = "login" Then
            ' Only the single user and password given on the command line can log in, whereas a
            ' real Jira server checks the accounts it holds.
            If lstArgs.Count < 2 OrElse lstArgs(0) <> strUser OrElse lstArgs(1) <> strPassword Then
                WriteFault(objContext, strOperation, "Authentication failed: wrong user name or password.")
                Return
            End If
            Dim strToken As String = NewToken()
            ' Tokens stay valid until the process ends, unlike Jira's, which time out after a
            ' period without use.
            SyncLock m_objTokens
                m_objTokens(strToken) = lstArgs(0)
            End SyncLock
            strReturn = Value("loginReturn", "xsd:string", strToken)
        Else
            Dim blnKnownToken As Boolean
            SyncLock m_objTokens
                blnKnownToken = lstArgs.Count > 0 AndAlso m_objTokens.ContainsKey(lstArgs(0))
            End SyncLock
            If Not blnKnownToken Then
                WriteFault(objContext, strOperation, "The token is not valid: log in first.")
                Return
            End If
            Select Case strOperation
                Case "getServerInfo"
                    ' The values here describe this server, not a Jira installation: baseUrl is
                    ' the scheme, host and port the request was sent to, edition is the assembly's
                    ' name, buildNumber and version come from its version, and buildDate is the
                    ' time its file was last written.
                    strReturn = ServerInfo(objContext.Request.Url)
                Case "getIssueTypes"
                    strReturn = IssueTypes()
                Case "addAttachmentsToIssue"
                    ' The issue key is only used as a folder name and is never checked, where Jira
                    ' rejects an issue that does not exist.
                    strReturn = AddAttachment(lstValues)
                    If strReturn Is Nothing Then
                        WriteFault(objContext, strOperation, "The attachment must be an array of xsd:byte.")
                        Return
                    End If
                Case Else
                    WriteFault(objContext, strOperation, "Operation '" & strOperation & "' is not supported by this server.")
                    Return
            End Select
        End If
        WriteEnvelope(objContext, 200, "<ns1:" & strOperation & "Response xmlns:ns1=""" & RESPONSE_NAMESPACE & """>" & strReturn & "</ns1:" & strOperation & "Response>")
        Log(strOperation & " ok")
    End Sub

    Private Shared Function NewToken() As String
        Dim bytToken(15) As Byte
        Using objRandom As New Security.Cryptography.RNGCryptoServiceProvider()
            objRandom.GetBytes(bytToken)
        End Using
        Return BitConverter.ToString(bytToken).Replace("-", "").ToLowerInvariant()
    End Function

    Private Function ServerInfo(ByVal objUrl As Uri) As String
        Dim objAssembly As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly()
        Dim objName As Reflection.AssemblyName = objAssembly.GetName()
        Dim strTime As String = Value("serverTime", "xsd:string", Date.Now.ToString("yyyy-MM-dd'T'HH:mm:ss.fffzzz")) &
            Value("timeZoneId", "xsd:string", TimeZoneInfo.Local.Id)
        Return "<getServerInfoReturn xsi:type=""ns2:RemoteServerInfo"" xmlns:ns2=""" & BEANS_NAMESPACE & """>" &
            Value("baseUrl", "xsd:string", objUrl.GetLeftPart(UriPartial.Authority)) &
            Value("buildDate", "xsd:dateTime", File.GetLastWriteTimeUtc(objAssembly.Location).ToString("yyyy-MM-dd'T'HH:mm:ss'Z'")) &
            Value("buildNumber", "xsd:string", CStr(objName.Version.Build)) &
            Value("edition", "xsd:string", objName.Name) &
            "<serverTime xsi:type=""ns2:RemoteTimeInfo"">" & strTime & "</serverTime>" &
            Value("version", "xsd:string", objName.Version.ToString()) &
            "</getServerInfoReturn>"
    End Function

    ' Each line of issuetypes.txt: id|name|description|subtask (True or False).
    Private Function IssueTypes() As String
        Dim strFile As String = Path.Combine(m_strDataFolder, "issuetypes.txt")
        SyncLock m_objTokens
            If Not File.Exists(strFile) Then
                File.WriteAllLines(strFile, New String() {"1|Bug|A problem which impairs or prevents the functions of the product.|False",
                    "2|New Feature|A new feature of the product.|False", "3|Task|A task that needs to be done.|False",
                    "4|Improvement|An improvement to an existing feature.|False", "5|Sub-task|A part of a larger issue.|True"})
            End If
        End SyncLock
        Dim lstItems As New List(Of String)
        For Each strLine As String In File.ReadAllLines(strFile)
            Dim strParts() As String = strLine.Split("|"c)
            If strParts.Length < 4 Then Continue For
            lstItems.Add("<item xsi:type=""ns2:RemoteIssueType"">" & Value("id", "xsd:string", strParts(0)) &
                Value("name", "xsd:string", strParts(1)) & Value("description", "xsd:string", strParts(2)) &
                Value("subTask", "xsd:boolean", strParts(3).ToLowerInvariant()) & "</item>")
        Next
        Return "<getIssueTypesReturn xsi:type=""soapenc:Array"" soapenc:arrayType=""ns2:RemoteIssueType[" & lstItems.Count &
            "]"" xmlns:ns2=""" & BEANS_NAMESPACE & """>" & String.Join("", lstItems) & "</getIssueTypesReturn>"
    End Function

    ''' <summary>
    ''' Keeps the file (in2's first name, in3's bytes) with the issue in1. Jira takes the bytes as an
    ''' array of xsd:byte, Java's signed bytes; anything else gives Nothing.
    ''' </summary>
    Private Function AddAttachment(ByVal lstValues As List(Of XmlElement)) As String
        If lstValues.Count < 4 OrElse Not lstValues(3).GetAttribute("arrayType", SOAP_ENCODING).StartsWith("xsd:byte[") Then Return Nothing
        Dim lstBytes As New List(Of Byte)
        For Each objItem As XmlNode In lstValues(3).ChildNodes
            lstBytes.Add(CByte(CSByte(objItem.InnerText) And &HFF))
        Next
        ' Only the first of the file names is read, so at most one file is kept per call, while
        ' Jira attaches every file it is sent.
        Save(Path.Combine("jirasoap", Path.GetFileName(lstValues(1).InnerText)), lstValues(2).FirstChild.InnerText, lstBytes.ToArray())
        Return Value("addAttachmentsToIssueReturn", "xsd:boolean", "true")
    End Function

    Private Shared Function Value(ByVal strName As String, ByVal strType As String, ByVal strValue As String) As String
        Return "<" & strName & " xsi:type=""" & strType & """>" & Security.SecurityElement.Escape(strValue) & "</" & strName & ">"
    End Function

    Private Sub WriteFault(ByVal objContext As HttpListenerContext, ByVal strOperation As String, ByVal strMessage As String)
        WriteEnvelope(objContext, 500, "<soapenv:Fault><faultcode>soapenv:Server.userException</faultcode><faultstring>" &
            Security.SecurityElement.Escape(strMessage) & "</faultstring><detail/></soapenv:Fault>")
        Log(strOperation & " fault: " & strMessage)
    End Sub

    Private Shared Sub WriteEnvelope(ByVal objContext As HttpListenerContext, ByVal intStatus As Integer, ByVal strBody As String)
        Dim bytBody() As Byte = Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" &
            "<soapenv:Envelope xmlns:soapenv=""" & SOAP_ENVELOPE & """ xmlns:soapenc=""" & SOAP_ENCODING & """" &
            " xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"">" &
            "<soapenv:Body soapenv:encodingStyle=""" & SOAP_ENCODING & """>" & strBody & "</soapenv:Body></soapenv:Envelope>")
        objContext.Response.StatusCode = intStatus
        objContext.Response.ContentType = "text/xml; charset=utf-8"
        objContext.Response.ContentLength64 = bytBody.Length
        objContext.Response.OutputStream.Write(bytBody, 0, bytBody.Length)
    End Sub

    Private Sub Log(ByVal strLine As String)
        SyncLock m_objTokens
            File.AppendAllText(Path.Combine(m_strDataFolder, "jirasoap.log"), Date.Now.ToString("s") & " " & strLine & Environment.NewLine)
        End SyncLock
    End Sub
End Class
