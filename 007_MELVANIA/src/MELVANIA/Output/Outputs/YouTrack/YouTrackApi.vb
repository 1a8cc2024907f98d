Imports System.Net
Imports System.Text
Imports MELVANIA.Core.Output

Namespace MELVANIA.Output.Outputs.YouTrack
  ''' <summary>
  ''' Client for YouTrack's REST API with its cookie login: the login answers with session cookies,
  ''' which every later call sends along. Errors with an HTTP response are mapped to a result and the
  ''' server's error text; errors without one (no connection, bad URL) reach the caller.
  ''' </summary>
  Public Class YouTrackApi

    ''' <summary>
    ''' Posts the credentials to rest/user/login. Returns False when the server refuses them (401
    ''' or 403); on success objCookieCollection holds the session cookies.
    ''' </summary>
    Public Shared Function Login(ByVal strURL As String, ByVal objProxy As WebProxy, ByVal strUserName As String, ByVal strPassword As String, ByRef objCookieCollection As CookieCollection) As Boolean
      Dim objRequest As HttpWebRequest = CreateRequest(strURL & "/rest/user/login", objProxy, New CookieCollection, "POST")
      Dim bytBody As Byte() = Encoding.UTF8.GetBytes("login=" & Uri.EscapeDataString(strUserName) & "&password=" & Uri.EscapeDataString(strPassword))
      objRequest.ContentType = "application/x-www-form-urlencoded"
      objRequest.ContentLength = bytBody.Length
      Try
        Using objStream As IO.Stream = objRequest.GetRequestStream
          objStream.Write(bytBody, 0, bytBody.Length)
        End Using
        Using objResponse As HttpWebResponse = CType(objRequest.GetResponse, HttpWebResponse)
          ' The container took the Set-Cookie headers; the response lists them.
          objCookieCollection = objResponse.Cookies
        End Using
        Return True
      Catch webEx As WebException
        If TypeOf webEx.Response Is HttpWebResponse Then
          Select Case CType(webEx.Response, HttpWebResponse).StatusCode
            Case HttpStatusCode.Unauthorized, HttpStatusCode.Forbidden
              webEx.Response.Close()
              Return False
          End Select
        End If
        Throw
      End Try
    End Function

    ''' <summary>
    ''' Reads the projects the logged-in user can see from rest/project/all, as JSON.
    ''' </summary>
    Public Shared Function LoadProjects(ByVal strURL As String, ByVal objProxy As WebProxy, ByVal objCookieCollection As CookieCollection) As List(Of YouTrackProject)
      Dim objRequest As HttpWebRequest = CreateRequest(strURL & "/rest/project/all", objProxy, objCookieCollection, "GET")
      objRequest.Accept = "application/json"
      Using objResponse As WebResponse = objRequest.GetResponse
        Return JsonHelper.FromJson(Of List(Of YouTrackProject))(objResponse)
      End Using
    End Function

    ''' <summary>
    ''' Reports a new issue with PUT rest/issue. The server answers 201 with the new issue's address
    ''' in the Location header, whose last segment is its id (e.g. "SP-12").
    ''' </summary>
    Public Shared Function CreateIssue(ByVal strURL As String, ByVal objProxy As WebProxy, ByVal objCookieCollection As CookieCollection, ByVal strProjectID As String, ByVal strSummary As String, ByVal strDescription As String, ByRef strIssueID As String, ByRef strErrorText As String) As Boolean
      Dim strIssueURL As String = strURL & "/rest/issue?project=" & Uri.EscapeDataString(strProjectID) & "&summary=" & Uri.EscapeDataString(strSummary) & "&description=" & Uri.EscapeDataString(strDescription)
      Dim objRequest As HttpWebRequest = CreateRequest(strIssueURL, objProxy, objCookieCollection, "PUT")
      objRequest.ContentLength = 0
      Try
        Using objResponse As HttpWebResponse = CType(objRequest.GetResponse, HttpWebResponse)
          Dim strLocation As String = objResponse.Headers(HttpResponseHeader.Location)
          strIssueID = strLocation.Substring(strLocation.LastIndexOf("/"c) + 1)
        End Using
        Return True
      Catch webEx As WebException When TypeOf webEx.Response Is HttpWebResponse
        strErrorText = GetErrorText(CType(webEx.Response, HttpWebResponse))
        Return False
      End Try
    End Function

    ''' <summary>
    ''' Attaches the image to the issue with a multipart POST to rest/issue/{id}/attachment.
    ''' </summary>
    Public Shared Function AttachFile(ByVal strURL As String, ByVal objProxy As WebProxy, ByVal objCookieCollection As CookieCollection, ByVal strIssueID As String, ByVal objOutputImageFormat As OutputImageFormat, ByRef strErrorText As String) As Boolean
      Dim objRequest As HttpWebRequest = CreateRequest(strURL & "/rest/issue/" & Uri.EscapeDataString(strIssueID) & "/attachment", objProxy, objCookieCollection, "POST")
      Dim strBoundary As String = "----------" & DateTime.Now.Ticks.ToString("x")
      objRequest.ContentType = "multipart/form-data; boundary=" & strBoundary

      Dim bytHead As Byte() = Encoding.UTF8.GetBytes("--" & strBoundary & vbCrLf &
        "Content-Disposition: form-data; name=""" & objOutputImageFormat.FullFileName & """; filename=""" & objOutputImageFormat.FullFileName & """" & vbCrLf &
        "Content-Type: " & objOutputImageFormat.MimeType & vbCrLf & vbCrLf)
      Dim bytEnd As Byte() = Encoding.ASCII.GetBytes(vbCrLf & "--" & strBoundary & "--" & vbCrLf)
      objRequest.ContentLength = bytHead.Length + objOutputImageFormat.ImageBytes.Length + bytEnd.Length
      Try
        Using objStream As IO.Stream = objRequest.GetRequestStream
          objStream.Write(bytHead, 0, bytHead.Length)
          objStream.Write(objOutputImageFormat.ImageBytes, 0, objOutputImageFormat.ImageBytes.Length)
          objStream.Write(bytEnd, 0, bytEnd.Length)
        End Using
        objRequest.GetResponse.Close()
        Return True
      Catch webEx As WebException When TypeOf webEx.Response Is HttpWebResponse
        strErrorText = GetErrorText(CType(webEx.Response, HttpWebResponse))
        Return False
      End Try
    End Function

    Private Shared Function CreateRequest(ByVal strURL As String, ByVal objProxy As WebProxy, ByVal objCookieCollection As CookieCollection, ByVal strMethod As String) As HttpWebRequest
      Dim objRequest As HttpWebRequest = CType(WebRequest.Create(strURL), HttpWebRequest)
      objRequest.Proxy = objProxy
      objRequest.Method = strMethod
      objRequest.CookieContainer = New CookieContainer
      objRequest.CookieContainer.Add(objRequest.RequestUri, objCookieCollection)
      Return objRequest
    End Function

    ''' <summary>
    ''' YouTrack answers errors with an XML body like "&lt;error&gt;text&lt;/error&gt;"; its text is
    ''' returned, else the status description.
    ''' </summary>
    Private Shared Function GetErrorText(ByVal objResponse As HttpWebResponse) As String
      Using objResponse
        Try
          Dim objXml As New Xml.XmlDocument
          objXml.Load(objResponse.GetResponseStream)
          Return objXml.DocumentElement.InnerText
        Catch ex As Xml.XmlException
          Return objResponse.StatusDescription
        End Try
      End Using
    End Function

  End Class
End Namespace
