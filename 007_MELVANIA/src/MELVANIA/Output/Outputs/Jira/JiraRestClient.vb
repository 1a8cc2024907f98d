' Wraps the issue server's REST API: listing projects, fetching creation metadata with issue
' types, creating an issue, adding a comment and uploading an image attachment. Each public
' operation builds its address with BuildUrl, sends through GetOutputData (GET), InputData (JSON
' POST) or OutputFile (multipart POST), all using preemptive Basic authentication, and parses JSON
' replies with JsonHelper.FromJson. Outcomes come back through ByRef JiraResult and message
' arguments: HTTP 401 becomes InvalidUsernameOrPassword, other HTTP error statuses become Failed
' with a message. A WebException carrying no HTTP response, and every other exception, reaches the
' caller unchanged.
Imports System.Net
Imports System.Text
Imports System.Web

Namespace MELVANIA.Output.Outputs.Jira
Partial Friend Class JiraRestClient

    ''' <summary>
    ''' Returns the parsed project list, or Nothing when an HTTP error status was caught.
    ''' intTestResult is Success once the GET returns, even before parsing; strErrorMsg is written
    ''' only for failures other than 401, so on success or bad credentials it keeps the caller's
    ''' value.
    ''' </summary>
    Friend Shared Function GetProjects(ByVal jurl As String, ByVal proxy As WebProxy, ByVal strLogin As String, ByVal strPassword As String, _
                                         ByRef intTestResult As JiraResult, ByRef strErrorMsg As String) As List(Of MELVANIA.Output.Outputs.Jira.JiraRestProject)
        Dim objProjectsList As List(Of MELVANIA.Output.Outputs.Jira.JiraRestProject) = Nothing
        Try
            Dim projectsUrl As String = BuildUrl(jurl, "project")
            Dim jsonString As String = GetOutputData(projectsUrl, proxy, strLogin, strPassword)

            intTestResult = JiraResult.Success
            objProjectsList = MELVANIA.Output.Outputs.JsonHelper.FromJson(Of List(Of MELVANIA.Output.Outputs.Jira.JiraRestProject))(jsonString)

        Catch webEx As Net.WebException
            ' Only failures that produced an HTTP response are turned into a result; a
            ' WebException with no response, for example when the connection cannot be made, is
            ' rethrown as is by the Else branch.
            If TypeOf (webEx.Response) Is HttpWebResponse Then
                Dim objResponse As HttpWebResponse = CType(webEx.Response, HttpWebResponse)
                Select Case objResponse.StatusCode
                    Case Net.HttpStatusCode.Unauthorized
                        intTestResult = JiraResult.InvalidUsernameOrPassword
                    Case Else
                        MELVANIA.Core.LogHelper.WriteLog(webEx)
                        intTestResult = JiraResult.Failed
                        strErrorMsg = objResponse.StatusDescription
                End Select
                objResponse.Close()
            Else
                Throw
            End If
        End Try

        Return objProjectsList
    End Function

    ''' <summary>
    ''' Same flow and error mapping as GetProjects, but the reply is the creation metadata,
    ''' deserialized into JiraProjectsResponse whose projects list carries each project's issue
    ''' types.
    ''' </summary>
    Friend Shared Function GetProjectIssueTypes(ByVal jurl As String, ByVal proxy As WebProxy, ByVal strLogin As String, _
                                                      ByVal strPassword As String, ByRef intTestResult As JiraResult, _
                                                      ByRef strErrorMsg As String) As JiraProjectsResponse
        Dim objIssueTypesData As JiraProjectsResponse = Nothing
        Try
            ' The expand query asks the server to nest each project's issue types and their fields
            ' in the one reply.
            Dim issueUrl As String = BuildUrl(jurl, "issue/createmeta?expand=projects.issuetypes.fields")
            Dim jsonString As String = GetOutputData(issueUrl, proxy, strLogin, strPassword)

            intTestResult = JiraResult.Success
            objIssueTypesData = MELVANIA.Output.Outputs.JsonHelper.FromJson(Of JiraProjectsResponse)(jsonString)

        Catch webEx As Net.WebException
            If TypeOf (webEx.Response) Is HttpWebResponse Then
                Dim objResponse As HttpWebResponse = CType(webEx.Response, HttpWebResponse)
                Select Case objResponse.StatusCode
                    Case Net.HttpStatusCode.Unauthorized
                        intTestResult = JiraResult.InvalidUsernameOrPassword
                    Case Else
                        MELVANIA.Core.LogHelper.WriteLog(webEx)
                        intTestResult = JiraResult.Failed
                        strErrorMsg = objResponse.StatusDescription
                End Select
                objResponse.Close()
            Else
                Throw
            End If
        End Try

        Return objIssueTypesData
    End Function

    ''' <summary>
    ''' Posts a new issue and returns the key from the reply, or an empty string after any caught
    ''' HTTP error. Unlike the GET calls, a 400 reply is read as a JSON error body so the server's
    ''' messages reach strErrorMsg.
    ''' </summary>
    Friend Shared Function CreateIssue(ByVal jurl As String, ByVal proxy As WebProxy, ByVal strLogin As String, ByVal strPassword As String, _
                                                        ByVal strProjectKey As String, ByVal intIssueTypeId As Integer, _
                                                        ByVal strSummary As String, ByVal strDescription As String, ByRef intTestResult As JiraResult, _
                                                        ByRef strErrorMsg As String) As String
        Dim strKey As String = ""

        Try
            Dim issueUrl As String = BuildUrl(jurl, "issue")

            ' The body interleaves resource-table strings with the values. Text values go through
            ' JavaScriptStringEncode so quotes, backslashes and line breaks stay inside their JSON
            ' strings, e.g. the summary Say "hi" is inserted as Say \"hi\"; the issue type ID goes
            ' in as plain digits via CStr.
            Dim jsonString As String = InputData(issueUrl, proxy, strLogin, strPassword, _
                StringTable.ResourceStrings.GetString(15352) & HttpUtility.JavaScriptStringEncode(strProjectKey) & _
                StringTable.ResourceStrings.GetString(15414) & HttpUtility.JavaScriptStringEncode(strSummary) & _
                StringTable.ResourceStrings.GetString(15446) & HttpUtility.JavaScriptStringEncode(strDescription) & _
                StringTable.ResourceStrings.GetString(15484) & CStr(intIssueTypeId) & _
                StringTable.ResourceStrings.GetString(15532))

            intTestResult = JiraResult.Success

            Dim objNewIssueInfo As CreatedIssueResponse = MELVANIA.Output.Outputs.JsonHelper.FromJson(Of CreatedIssueResponse)(jsonString)

            strKey = objNewIssueInfo.Key
        Catch webEx As Net.WebException
            If TypeOf (webEx.Response) Is HttpWebResponse Then
                Dim objResponse As HttpWebResponse = CType(webEx.Response, HttpWebResponse)
                Select Case objResponse.StatusCode
                    Case Net.HttpStatusCode.Unauthorized
                        intTestResult = JiraResult.InvalidUsernameOrPassword
                        strKey = String.Empty
                    ' FromJson is handed the error response itself, so this parse has to run
                    ' before objResponse.Close below.
                    Case Net.HttpStatusCode.BadRequest
                        intTestResult = JiraResult.Failed
                        strErrorMsg = MELVANIA.Output.Outputs.JsonHelper.FromJson(Of ErrorResponse)(objResponse).GetAllMessages()
                        strKey = String.Empty
                    Case Else
                        MELVANIA.Core.LogHelper.WriteLog(webEx)
                        intTestResult = JiraResult.Failed
                        strErrorMsg = objResponse.StatusDescription
                        strKey = String.Empty
                End Select
                objResponse.Close()
            Else
                Throw
            End If
        End Try

        Return strKey
    End Function

    ''' <summary>Tries to add a comment to the specified Jira issue.</summary> 
    ''' <param name="jurl">Jira root URL</param>
    ''' <param name="strLogin">Login for the Jira server.</param>
    ''' <param name="strPassword">Password for the Jira server.</param>
    ''' <param name="strIssueKey">ID of the Jira issue.</param>
    ''' <param name="strComment">Text of the comment.</param>
    ''' <param name="intCommentStatus">Enumeration that specifies if the comment was successfuly added to the Jira server.</param>
    ''' <param name="strErrorMsg">Error returned from the server.</param>
    Friend Shared Sub AddComment(ByVal jurl As String, ByVal proxy As WebProxy, ByVal strLogin As String, ByVal strPassword As String, ByVal strIssueKey As String, _
                                                              ByVal strComment As String, ByRef intCommentStatus As JiraResult, ByRef strErrorMsg As String)
        Try
            ' The issue key goes straight into the path, e.g. ABC-12 gives issue/ABC-12/comment
            ' after the root and resource prefix from BuildUrl.
            Dim issueUrl As String = BuildUrl(jurl, "issue/" & strIssueKey & "/comment")
            ' The body is a one-field JSON object, e.g. a comment of two lines, a and "b", is sent
            ' as {"body":"a\n\"b\""}. The server's reply text is discarded.
            InputData(issueUrl, proxy, strLogin, strPassword, "{""body"":""" & HttpUtility.JavaScriptStringEncode(strComment) & """}")

            intCommentStatus = JiraResult.Success

        Catch webEx As Net.WebException
            If TypeOf (webEx.Response) Is HttpWebResponse Then
                Dim objResponse As HttpWebResponse = CType(webEx.Response, HttpWebResponse)
                Select Case objResponse.StatusCode
                    Case Net.HttpStatusCode.Unauthorized
                        intCommentStatus = JiraResult.InvalidUsernameOrPassword
                    Case Net.HttpStatusCode.BadRequest
                        intCommentStatus = JiraResult.Failed
                        strErrorMsg = MELVANIA.Output.Outputs.JsonHelper.FromJson(Of ErrorResponse)(objResponse).GetAllMessages()
                    Case Else
                        MELVANIA.Core.LogHelper.WriteLog(webEx)
                        intCommentStatus = JiraResult.Failed
                        strErrorMsg = objResponse.StatusDescription
                End Select
                objResponse.Close()
            Else
                Throw
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Uploads objOutputFile as a multipart attachment to an existing issue. Here 403 and 404
    ''' replies are parsed as JSON error bodies, while a 400 reply falls to the generic branch and
    ''' reports only the status description.
    ''' </summary>
    Friend Shared Sub UploadAttachment(ByVal jurl As String, ByVal proxy As WebProxy, ByVal strLogin As String, ByVal strPassword As String, _
                                                            ByVal strIssueKey As String, _
                                                            ByVal objOutputFile As MELVANIA.Core.Output.OutputImageFormat, _
                                                            ByRef intAttachmentStatus As JiraResult, _
                                                            ByRef strErrorMsg As String)
        Try
            Dim attachmentUrl As String = BuildUrl(jurl, "issue/" & strIssueKey & "/attachments")
            OutputFile(attachmentUrl, proxy, strLogin, strPassword, objOutputFile)
            intAttachmentStatus = JiraResult.Success

        Catch webEx As Net.WebException
            If TypeOf (webEx.Response) Is HttpWebResponse Then
                Dim objResponse As HttpWebResponse = CType(webEx.Response, HttpWebResponse)
                Select Case objResponse.StatusCode
                    Case Net.HttpStatusCode.Unauthorized
                        intAttachmentStatus = JiraResult.InvalidUsernameOrPassword
                    Case Net.HttpStatusCode.Forbidden
                        intAttachmentStatus = JiraResult.Failed
                        strErrorMsg = MELVANIA.Output.Outputs.JsonHelper.FromJson(Of ErrorResponse)(objResponse).GetAllMessages()
                    Case Net.HttpStatusCode.NotFound
                        intAttachmentStatus = JiraResult.Failed
                        strErrorMsg = MELVANIA.Output.Outputs.JsonHelper.FromJson(Of ErrorResponse)(objResponse).GetAllMessages()
                    Case Else
                        MELVANIA.Core.LogHelper.WriteLog(webEx)
                        intAttachmentStatus = JiraResult.Failed
                        strErrorMsg = objResponse.StatusDescription
                End Select
                objResponse.Close()
            Else
                Throw
            End If
        End Try
    End Sub

    ''' <summary>Prepares a GET request and sends it to the server. Returns a response in text form.</summary>
    ''' <param name="url">URL.</param>
    ''' <param name="proxy">Proxy to connect to server.</param>
    ''' <param name="login">Login.</param>
    ''' <param name="password">Password.</param>
    ''' <returns>Resturns a JSON string of data.</returns>
    Private Shared Function GetOutputData(ByVal url As String, ByVal proxy As WebProxy, ByVal login As String, ByVal password As String) As String
        Dim wrGETURL As WebRequest = WebRequest.Create(url)
        wrGETURL.Proxy = proxy
        wrGETURL.Method = "GET"
        wrGETURL.ContentType = "application/json"

        ' Basic credentials are login:password as ASCII bytes in Base64, e.g. bob and pw give
        ' Ym9iOnB3. Encoding.ASCII turns any non-ASCII character into ?, so such characters are
        ' not sent as typed.
        Dim authInfo As String = Convert.ToBase64String(Encoding.ASCII.GetBytes(String.Format("{0}:{1}", login, password)))
        ' Setting the header directly, rather than Credentials, sends authentication with the
        ' first request instead of after a 401 challenge.
        wrGETURL.Headers.Add("Authorization", "Basic " + authInfo)

        ' GetResponse throws WebException for error statuses, which is what the callers' Catch
        ' blocks map; on success the whole body is returned as unparsed text.
        Using strReader As IO.StreamReader = New IO.StreamReader(wrGETURL.GetResponse().GetResponseStream)
            Return strReader.ReadToEnd()
        End Using
    End Function

    ''' <summary>Prepares a POST request and sends it to the server. Returns a response in text form.</summary>
    ''' <param name="url">URL.</param>
    ''' <param name="proxy">Proxy to connect to server.</param>
    ''' <param name="login">Login.</param>
    ''' <param name="password">Password.</param>
    ''' <returns>Returns a JSON string of data.</returns>
    Private Shared Function InputData(ByVal url As String, ByVal proxy As WebProxy, ByVal login As String, ByVal password As String, ByVal postData As String) As String
        Dim wrPOSTURL As WebRequest = WebRequest.Create(url)
        wrPOSTURL.Proxy = proxy
        wrPOSTURL.Method = "POST"
        wrPOSTURL.ContentType = "application/json"

        Dim authInfo As String = Convert.ToBase64String(Encoding.ASCII.GetBytes(String.Format("{0}:{1}", login, password)))
        wrPOSTURL.Headers.Add("Authorization", "Basic " + authInfo)

        ' The body is sent as UTF-8 and ContentLength must count bytes, not characters: e.g. the
        ' comment é is one character but two bytes.
        Dim objEncoding As UTF8Encoding = New UTF8Encoding()
        Dim byteData() As Byte = objEncoding.GetBytes(postData)

        'Set Request content length
        wrPOSTURL.ContentLength = byteData.Length

        ' The body has to be fully written and the stream closed before GetResponse below sends
        ' the request and waits for the reply.
        Using stream As IO.Stream = wrPOSTURL.GetRequestStream
            stream.Write(byteData, 0, byteData.Length)
            stream.Close()
        End Using

        Using strReader As IO.StreamReader = New IO.StreamReader(wrPOSTURL.GetResponse().GetResponseStream)
            Return strReader.ReadToEnd()
        End Using
    End Function

    ''' <summary>Prepares a multipart POST request with the image file and sends it to the server. Returns a response in text form.</summary>
    ''' <param name="url">URL.</param>
    ''' <param name="proxy">Proxy to connect to server.</param>
    ''' <param name="login">Login.</param>
    ''' <param name="password">Password.</param>
    ''' <returns>Returns a JSON string of data.</returns>
    Private Shared Function OutputFile(ByVal url As String, ByVal proxy As WebProxy, ByVal login As String, ByVal password As String, ByVal objOutputFile As MELVANIA.Core.Output.OutputImageFormat) As String
        ' The boundary is ten dashes plus the current tick count in lowercase hex, so it differs
        ' between calls; it must not occur inside the image bytes or the server would split the
        ' part there.
        Dim strBoundary As String = "----------" & DateTime.Now.Ticks.ToString("x")
        Dim wrPOSTURL As WebRequest = WebRequest.Create(url)
        wrPOSTURL.Proxy = proxy

        wrPOSTURL.Method = WebRequestMethods.Http.Post
        wrPOSTURL.ContentType = "multipart/form-data; boundary=" & strBoundary

        Dim sbPostBody As New StringBuilder
        ' Part header: delimiter line, Content-Disposition naming the form field file and the
        ' image's file name, Content-Type from its MIME type, then an empty line that separates
        ' these headers from the raw image bytes.
        sbPostBody.Append("--" & strBoundary)
        sbPostBody.Append(vbCrLf)
        sbPostBody.Append(String.Format("Content-Disposition: form-data; name=""file""; " & _
                                        "filename=""{0}""", objOutputFile.FullFileName))
        sbPostBody.Append(vbCrLf)
        sbPostBody.Append(String.Format("Content-Type: {0}", objOutputFile.MimeType))
        sbPostBody.Append(vbCrLf)
        sbPostBody.Append(vbCrLf)
        Dim bytPostBody() As Byte = New UTF8Encoding().GetBytes(sbPostBody.ToString())

        ' The closing delimiter starts with CRLF to end the image data and ends with -- to mark
        ' the last part.
        Dim bytEndBoundary() As Byte = System.Text.Encoding.ASCII.GetBytes(vbCrLf & "--" & _
            strBoundary & "--" & vbCrLf)

        ' Attachment uploads without the nocheck token header are refused by the server's
        ' cross-site request check.
        wrPOSTURL.Headers.Add("X-Atlassian-Token", "nocheck")

        Dim authInfo As String = Convert.ToBase64String(Encoding.ASCII.GetBytes(String.Format("{0}:{1}", login, password)))
        wrPOSTURL.Headers.Add("Authorization", "Basic " + authInfo)

        ' Must equal the three writes below exactly; e.g. a 25-character boundary makes the
        ' trailer 33 bytes, so a 150-byte part header and 40000 image bytes give 40183.
        wrPOSTURL.ContentLength = bytPostBody.Length + objOutputFile.ImageBytes.Length + bytEndBoundary.Length

        Using stream As IO.Stream = wrPOSTURL.GetRequestStream
            stream.Write(bytPostBody, 0, bytPostBody.Length)
            stream.Write(objOutputFile.ImageBytes, 0, objOutputFile.ImageBytes.Length)
            stream.Write(bytEndBoundary, 0, bytEndBoundary.Length)
            stream.Close()
        End Using

        Using strReader As IO.StreamReader = New IO.StreamReader(wrPOSTURL.GetResponse().GetResponseStream)
            Return strReader.ReadToEnd()
        End Using
    End Function

    Private Shared Function BuildUrl(ByVal jurl As String, ByVal strPath As String) As String
        Dim strUrl As String = jurl
        If (strUrl.LastIndexOf("/") <> (strUrl.Length - 1)) Then strUrl += "/"

        strUrl = strUrl & StringTable.ResourceStrings.GetString(15846) & strPath
        Return strUrl
    End Function

End Class
End Namespace
