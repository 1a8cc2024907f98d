Imports System.Net
Imports System.Text
Imports MELVANIA.Core.Output

Namespace MELVANIA.Output.Outputs.DoneDone
    ''' <summary>
    ''' Client of DoneDone's issue tracker API: JSON over HTTP under {URL}/IssueTracker/API/, authenticated by HTTP Basic
    ''' with the user name and the API token (the password stands in when no token is given). A 401 answer gives
    ''' LoginFailed; any other HTTP error gives Unknown with the server's message. Errors without an HTTP answer, and
    ''' answers that are not the expected JSON, reach the caller.
    ''' </summary>
    Friend Class ApiClient

        Public Enum ApiResult
            Success
            LoginFailed
            Unknown
        End Enum

        Friend Shared Function NetGetProjects(ByVal strURL As String, ByVal objProxy As WebProxy, ByVal strUserName As String, ByVal strPassword As String, ByVal strAPIToken As String,
                                              ByRef enuResult As ApiResult, ByRef strResultMessage As String) As List(Of ProjectInfo)
            Dim strJson As String = CallApi(strURL, "Projects", objProxy, strUserName, strPassword, strAPIToken, Nothing, Nothing, enuResult, strResultMessage)
            If enuResult <> ApiResult.Success Then Return Nothing
            Return JsonHelper.FromJson(Of List(Of ProjectInfo))(strJson)
        End Function

        Friend Shared Function NetGetPriorities(ByVal strURL As String, ByVal objProxy As WebProxy, ByVal strUserName As String, ByVal strPassword As String, ByVal strAPIToken As String,
                                                ByRef enuResult As ApiResult, ByRef strResultMessage As String) As List(Of PriorityInfo)
            Dim strJson As String = CallApi(strURL, "PriorityLevels", objProxy, strUserName, strPassword, strAPIToken, Nothing, Nothing, enuResult, strResultMessage)
            If enuResult <> ApiResult.Success Then Return Nothing
            Return JsonHelper.FromJson(Of List(Of PriorityInfo))(strJson)
        End Function

        ''' <summary>
        ''' The people of a project, who can be the resolver or the tester of its issues.
        ''' </summary>
        Friend Shared Function NetGetPeopleInProject(ByVal strURL As String, ByVal objProxy As WebProxy, ByVal strUserName As String, ByVal strPassword As String, ByVal strAPIToken As String,
                                                     ByVal intProjectID As Integer, ByRef enuResult As ApiResult, ByRef strResultMessage As String) As List(Of PersonInfo)
            Dim strJson As String = CallApi(strURL, "PeopleInProject/" & intProjectID, objProxy, strUserName, strPassword, strAPIToken, Nothing, Nothing, enuResult, strResultMessage)
            If enuResult <> ApiResult.Success Then Return Nothing
            Return JsonHelper.FromJson(Of List(Of PersonInfo))(strJson)
        End Function

        ''' <summary>
        ''' Opens a new issue in the project with the image attached. Returns the issue's URL and sets intIssueID to its
        ''' number, or returns an empty string when the server refused it.
        ''' </summary>
        Friend Shared Function NetCreateNewProblem(ByVal strURL As String, ByVal objProxy As WebProxy, ByVal strUserName As String, ByVal strPassword As String, ByVal strAPIToken As String,
                                                   ByVal intProjectID As Integer, ByVal intPriorityID As Integer, ByVal intResolverID As Integer, ByVal intTesterID As Integer,
                                                   ByVal strTitle As String, ByVal strDescription As String, ByVal objImageFormat As OutputImageFormat,
                                                   ByRef enuResult As ApiResult, ByRef strResultMessage As String, ByRef intIssueID As Integer) As String
            Dim objFields As New Dictionary(Of String, String)
            objFields.Add("title", strTitle)
            objFields.Add("priority_level_id", CStr(intPriorityID))
            objFields.Add("resolver_id", CStr(intResolverID))
            objFields.Add("tester_id", CStr(intTesterID))
            objFields.Add("description", strDescription)

            Dim strJson As String = CallApi(strURL, "Issue/" & intProjectID, objProxy, strUserName, strPassword, strAPIToken, objFields, objImageFormat, enuResult, strResultMessage)
            If enuResult <> ApiResult.Success Then Return String.Empty

            Dim objIssue As IssueCreatedInfo = JsonHelper.FromJson(Of IssueCreatedInfo)(strJson)
            intIssueID = objIssue.IssueID
            Return objIssue.IssueURL
        End Function

        ''' <summary>
        ''' Adds the comment with the image attached to issue intIssueID of the project. Returns the URL of the issue at
        ''' that comment, or an empty string when the server refused it.
        ''' </summary>
        Friend Shared Function NetAddCommentToExistingProblem(ByVal strURL As String, ByVal objProxy As WebProxy, ByVal strUserName As String, ByVal strPassword As String, ByVal strAPIToken As String,
                                                              ByVal intProjectID As Integer, ByVal intIssueID As Integer, ByVal strComment As String, ByVal objImageFormat As OutputImageFormat,
                                                              ByRef enuResult As ApiResult, ByRef strResultMessage As String) As String
            Dim objFields As New Dictionary(Of String, String)
            objFields.Add("comment", strComment)

            Dim strJson As String = CallApi(strURL, "Comment/" & intProjectID & "/" & intIssueID, objProxy, strUserName, strPassword, strAPIToken, objFields, objImageFormat, enuResult, strResultMessage)
            If enuResult <> ApiResult.Success Then Return String.Empty

            Return JsonHelper.FromJson(Of CommentCreatedInfo)(strJson).CommentURL
        End Function

        ''' <summary>
        ''' Sends one call and returns the answer's text. Without objFields it is a GET; with them a multipart POST of the
        ''' fields and the image as the first attachment.
        ''' </summary>
        Private Shared Function CallApi(ByVal strURL As String, ByVal strMethod As String, ByVal objProxy As WebProxy, ByVal strUserName As String, ByVal strPassword As String, ByVal strAPIToken As String,
                                        ByVal objFields As Dictionary(Of String, String), ByVal objImageFormat As OutputImageFormat,
                                        ByRef enuResult As ApiResult, ByRef strResultMessage As String) As String
            Dim objRequest As HttpWebRequest = CType(WebRequest.Create(strURL.TrimEnd("/"c) & "/IssueTracker/API/" & strMethod), HttpWebRequest)
            objRequest.Proxy = objProxy

            ' The header goes out with the first request, without waiting for a challenge.
            Dim strSecret As String = If(String.IsNullOrEmpty(strAPIToken), strPassword, strAPIToken)
            objRequest.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(strUserName & ":" & strSecret)))

            If objFields Is Nothing Then
                objRequest.Method = WebRequestMethods.Http.Get
            Else
                WriteForm(objRequest, objFields, objImageFormat)
            End If

            Try
                Using objResponse As WebResponse = objRequest.GetResponse()
                    Using objReader As New IO.StreamReader(objResponse.GetResponseStream)
                        enuResult = ApiResult.Success
                        Return objReader.ReadToEnd()
                    End Using
                End Using
            Catch webEx As WebException
                If TypeOf webEx.Response Is HttpWebResponse Then
                    Dim objResponse As HttpWebResponse = CType(webEx.Response, HttpWebResponse)
                    ' A 401 is expected for a wrong user name or token, so it is not logged.
                    If objResponse.StatusCode = HttpStatusCode.Unauthorized Then
                        enuResult = ApiResult.LoginFailed
                    Else
                        MELVANIA.Core.LogHelper.WriteLog(webEx)
                        enuResult = ApiResult.Unknown
                    End If
                    Using objReader As New IO.StreamReader(objResponse.GetResponseStream)
                        strResultMessage = objReader.ReadToEnd()
                    End Using
                    If strResultMessage.Length = 0 Then strResultMessage = objResponse.StatusDescription
                    Return Nothing
                Else
                    Throw
                End If
            End Try
        End Function

        Private Shared Sub WriteForm(ByVal objRequest As HttpWebRequest, ByVal objFields As Dictionary(Of String, String), ByVal objImageFormat As OutputImageFormat)
            Dim strBoundary As String = "----------" & DateTime.Now.Ticks.ToString("x")
            objRequest.Method = WebRequestMethods.Http.Post
            objRequest.ContentType = "multipart/form-data; boundary=" & strBoundary

            Dim sbHead As New StringBuilder
            For Each objField As KeyValuePair(Of String, String) In objFields
                sbHead.Append("--" & strBoundary & vbCrLf)
                sbHead.Append("Content-Disposition: form-data; name=""" & objField.Key & """" & vbCrLf & vbCrLf)
                sbHead.Append(objField.Value & vbCrLf)
            Next
            sbHead.Append("--" & strBoundary & vbCrLf)
            sbHead.Append("Content-Disposition: form-data; name=""attachment-0""; filename=""" & objImageFormat.FullFileName & """" & vbCrLf)
            sbHead.Append("Content-Type: " & objImageFormat.MimeType & vbCrLf & vbCrLf)

            Dim bytHead() As Byte = Encoding.UTF8.GetBytes(sbHead.ToString)
            Dim bytEnd() As Byte = Encoding.ASCII.GetBytes(vbCrLf & "--" & strBoundary & "--" & vbCrLf)
            objRequest.ContentLength = bytHead.Length + objImageFormat.ImageBytes.Length + bytEnd.Length

            Using objStream As IO.Stream = objRequest.GetRequestStream
                objStream.Write(bytHead, 0, bytHead.Length)
                objStream.Write(objImageFormat.ImageBytes, 0, objImageFormat.ImageBytes.Length)
                objStream.Write(bytEnd, 0, bytEnd.Length)
            End Using
        End Sub

    End Class
End Namespace
