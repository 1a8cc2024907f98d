' Stand-in for a Jira server's REST API (version 2, under /rest/api/2/), as far as the Jira add-in's client
' (007 JiraRestClient) calls it: the project list, the create metadata, creating an issue, adding a comment and
' attaching files (multipart, only with the X-Atlassian-Token header). Every call needs Basic authentication with
' the user and password the server was started with. Errors are answered as JSON with "errorMessages" and "errors".
' Issues, comments and attachments are kept in memory and written into the data folder (jira/); the projects come
' from jira-projects.txt and the issue types from issuetypes.txt (the SOAP handler's file), both written with a
' starting set when missing. GET /browse/<key> shows an issue as a page, as the add-in opens it in the browser.
Imports System.Web.Script.Serialization

Public Class JiraRestHandler
    Inherits Handler

    Private Const API_PATH As String = "/rest/api/2/"
    Private Const BROWSE_PATH As String = "/browse/"

    Private ReadOnly m_objJson As New JavaScriptSerializer
    Private ReadOnly m_dicIssues As New Dictionary(Of String, Dictionary(Of String, Object))(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' One counter, starting at 10000, numbers issues, comments and attachments alike, so the ids
    ''' of each kind have gaps; Jira gives each kind its own sequence.
    ''' </summary>
    Private m_intNextID As Integer = 10000

    Public Sub New(ByVal objSettings As ServerSettings)
        MyBase.New(objSettings)
    End Sub

    Public Overrides Function TryHandle(ByVal objContext As HttpListenerContext) As Boolean
        Dim strPath As String = objContext.Request.Url.AbsolutePath
        If strPath.StartsWith(BROWSE_PATH) Then
            Browse(objContext, strPath.Substring(BROWSE_PATH.Length))
            Return True
        End If
        If Not strPath.StartsWith(API_PATH) Then Return False

        If Not IsBasicAuthorized(objContext) Then
            objContext.Response.AddHeader("WWW-Authenticate", "Basic realm=""protected-area""")
            RespondError(objContext, 401, "You are not authenticated: the user name or password is wrong.", Nothing)
            Return True
        End If

        Dim strRoute As String = strPath.Substring(API_PATH.Length).TrimEnd("/"c)
        Dim strParts() As String = strRoute.Split("/"c)
        Dim blnPost As Boolean = objContext.Request.HttpMethod = "POST"
        If Not blnPost AndAlso strRoute = "project" Then
            ' Each project carries only self, id, key and name here, while Jira's project list
            ' also gives avatarUrls and other fields.
            RespondJson(objContext, 200, Projects(objContext).Select(Function(p) New Dictionary(Of String, Object) From {{"self", p("self")}, {"id", p("id")}, {"key", p("key")}, {"name", p("name")}}).ToList())
        ElseIf Not blnPost AndAlso strRoute = "issue/createmeta" Then
            CreateMeta(objContext)
        ElseIf blnPost AndAlso strRoute = "issue" Then
            CreateIssue(objContext)
        ElseIf blnPost AndAlso strParts.Length = 3 AndAlso strParts(0) = "issue" AndAlso strParts(2) = "comment" Then
            AddComment(objContext, strParts(1))
        ElseIf blnPost AndAlso strParts.Length = 3 AndAlso strParts(0) = "issue" AndAlso strParts(2) = "attachments" Then
            AddAttachments(objContext, strParts(1))
        Else
            RespondError(objContext, 404, "No such resource: " & objContext.Request.HttpMethod & " " & strPath, Nothing)
        End If
        Return True
    End Function

    ''' <summary>
    ''' The projects of jira-projects.txt (lines id|key|name), each with every issue type of issuetypes.txt.
    ''' </summary>
    Private Function Projects(ByVal objContext As HttpListenerContext) As List(Of Dictionary(Of String, Object))
        Dim strFile As String = Path.Combine(Settings.DataFolder, "jira-projects.txt")
        If Not File.Exists(strFile) Then File.WriteAllLines(strFile, {"10000|DEMO|Demo project", "10001|WEB|Web site"})
        Dim strTypesFile As String = Path.Combine(Settings.DataFolder, "issuetypes.txt")
        If Not File.Exists(strTypesFile) Then
            File.WriteAllLines(strTypesFile, {"1|Bug|A problem which impairs or prevents the functions of the product.|False",
                "2|New Feature|A new feature of the product.|False", "3|Task|A task that needs to be done.|False",
                "4|Improvement|An improvement to an existing feature.|False", "5|Sub-task|A part of a larger issue.|True"})
        End If
        Dim strBase As String = objContext.Request.Url.GetLeftPart(UriPartial.Authority) & API_PATH
        Dim lstTypes As New List(Of Dictionary(Of String, Object))
        For Each strLine As String In File.ReadAllLines(strTypesFile)
            Dim strType() As String = strLine.Split("|"c)
            If strType.Length < 4 Then Continue For
            lstTypes.Add(New Dictionary(Of String, Object) From {{"self", strBase & "issuetype/" & strType(0)}, {"id", strType(0)},
                {"name", strType(1)}, {"description", strType(2)}, {"subtask", CBool(strType(3))}})
        Next
        Dim lstProjects As New List(Of Dictionary(Of String, Object))
        For Each strLine As String In File.ReadAllLines(strFile)
            Dim strProject() As String = strLine.Split("|"c)
            If strProject.Length < 3 Then Continue For
            lstProjects.Add(New Dictionary(Of String, Object) From {{"self", strBase & "project/" & strProject(0)}, {"id", strProject(0)},
                {"key", strProject(1)}, {"name", strProject(2)}, {"issuetypes", lstTypes}})
        Next
        Return lstProjects
    End Function

    ''' <summary>
    ''' The projects with their issue types; with expand=projects.issuetypes.fields each issue type also lists the
    ''' fields an issue of it is created with.
    ''' </summary>
    Private Sub CreateMeta(ByVal objContext As HttpListenerContext)
        Dim blnFields As Boolean = ("," & objContext.Request.QueryString("expand") & ",").Contains(",projects.issuetypes.fields,")
        Dim lstProjects As List(Of Dictionary(Of String, Object)) = Projects(objContext)
        If blnFields Then
            Dim objFields As New Dictionary(Of String, Object) From {{"project", Field("Project", "project", True)},
                {"issuetype", Field("Issue Type", "issuetype", True)}, {"summary", Field("Summary", "string", True)},
                {"description", Field("Description", "string", False)}}
            For Each objProject As Dictionary(Of String, Object) In lstProjects
                objProject("issuetypes") = CType(objProject("issuetypes"), List(Of Dictionary(Of String, Object))).Select(
                    Function(t) New Dictionary(Of String, Object)(t) From {{"fields", objFields}}).ToList()
            Next
        End If
        RespondJson(objContext, 200, New Dictionary(Of String, Object) From {{"expand", "projects"}, {"projects", lstProjects}})
    End Sub

    Private Shared Function Field(ByVal strName As String, ByVal strType As String, ByVal blnRequired As Boolean) As Dictionary(Of String, Object)
        Return New Dictionary(Of String, Object) From {{"required", blnRequired}, {"schema", New Dictionary(Of String, Object) From {{"type", strType}}},
            {"name", strName}, {"operations", {"set"}}}
    End Function

    ''' <summary>
    ''' Creates an issue from {"fields": {"project": {"key"|"id"}, "issuetype": {"id"|"name"}, "summary", "description"}}
    ''' and answers its id and key, e.g. DEMO-3 for the third issue of project DEMO.
    ''' </summary>
    Private Sub CreateIssue(ByVal objContext As HttpListenerContext)
        Dim objRequest As Dictionary(Of String, Object) = ReadJson(objContext)
        If objRequest Is Nothing Then Return
        Dim objFields As Dictionary(Of String, Object) = TryCast(Value(objRequest, "fields"), Dictionary(Of String, Object))
        If objFields Is Nothing Then objFields = New Dictionary(Of String, Object)

        Dim dicErrors As New Dictionary(Of String, String)
        Dim objRef As Dictionary(Of String, Object) = TryCast(Value(objFields, "project"), Dictionary(Of String, Object))
        Dim objProject As Dictionary(Of String, Object) = Projects(objContext).FirstOrDefault(Function(p) objRef IsNot Nothing AndAlso
            (CStr(Value(objRef, "key")) = CStr(p("key")) OrElse CStr(Value(objRef, "id")) = CStr(p("id"))))
        Dim objIssueType As Dictionary(Of String, Object) = Nothing
        If objProject Is Nothing Then
            dicErrors("project") = "A valid project is required."
        Else
            objRef = TryCast(Value(objFields, "issuetype"), Dictionary(Of String, Object))
            objIssueType = CType(objProject("issuetypes"), List(Of Dictionary(Of String, Object))).FirstOrDefault(Function(t) objRef IsNot Nothing AndAlso
                (CStr(Value(objRef, "id")) = CStr(t("id")) OrElse CStr(Value(objRef, "name")) = CStr(t("name"))))
            If objIssueType Is Nothing Then
                dicErrors("issuetype") = "A valid issue type is required."
            ElseIf CBool(objIssueType("subtask")) Then
                dicErrors("issuetype") = "A sub-task needs a parent issue."
            End If
        End If
        Dim strSummary As String = CStr(Value(objFields, "summary"))
        If String.IsNullOrWhiteSpace(strSummary) Then dicErrors("summary") = "You must specify a summary of the issue."
        If dicErrors.Count > 0 Then
            RespondError(objContext, 400, Nothing, dicErrors)
            Return
        End If

        Dim strProjectKey As String = CStr(objProject("key"))
        Dim intNumber As Integer = m_dicIssues.Values.Where(Function(i) CStr(i("project")) = strProjectKey).Count() + 1
        Dim objIssue As New Dictionary(Of String, Object) From {{"id", CStr(m_intNextID)}, {"key", strProjectKey & "-" & intNumber},
            {"project", strProjectKey}, {"issuetype", objIssueType("name")}, {"summary", strSummary},
            {"description", CStr(Value(objFields, "description"))}, {"created", Date.Now.ToString("o")},
            {"comments", New List(Of Object)}, {"attachments", New List(Of Object)}}
        m_intNextID += 1
        m_dicIssues(CStr(objIssue("key"))) = objIssue
        Store(objIssue)
        RespondJson(objContext, 201, New Dictionary(Of String, Object) From {{"id", objIssue("id")}, {"key", objIssue("key")},
            {"self", objContext.Request.Url.GetLeftPart(UriPartial.Authority) & API_PATH & "issue/" & CStr(objIssue("id"))}})
    End Sub

    Private Sub AddComment(ByVal objContext As HttpListenerContext, ByVal strIssue As String)
        Dim objIssue As Dictionary(Of String, Object) = FindIssue(objContext, strIssue)
        If objIssue Is Nothing Then Return
        Dim objRequest As Dictionary(Of String, Object) = ReadJson(objContext)
        If objRequest Is Nothing Then Return
        Dim strBody As String = CStr(Value(objRequest, "body"))
        If String.IsNullOrWhiteSpace(strBody) Then
            RespondError(objContext, 400, Nothing, New Dictionary(Of String, String) From {{"comment", "The comment body can not be empty."}})
            Return
        End If
        Dim lstComments As List(Of Object) = CType(objIssue("comments"), List(Of Object))
        Dim objComment As New Dictionary(Of String, Object) From {{"id", CStr(m_intNextID)}, {"body", strBody},
            {"author", New Dictionary(Of String, Object) From {{"name", Settings.User}}}, {"created", Date.Now.ToString("o")}}
        m_intNextID += 1
        lstComments.Add(objComment)
        Store(objIssue)
        RespondJson(objContext, 201, objComment)
    End Sub

    ''' <summary>
    ''' Attaches each part named "file" of a multipart/form-data body and answers the list of new attachments.
    ''' Without the X-Atlassian-Token header the upload is refused, as by Jira's XSRF check.
    ''' </summary>
    Private Sub AddAttachments(ByVal objContext As HttpListenerContext, ByVal strIssue As String)
        Dim strToken As String = objContext.Request.Headers("X-Atlassian-Token")
        If strToken <> "nocheck" AndAlso strToken <> "no-check" Then
            RespondError(objContext, 403, "XSRF check failed: the X-Atlassian-Token header is missing.", Nothing)
            Return
        End If
        Dim objIssue As Dictionary(Of String, Object) = FindIssue(objContext, strIssue)
        If objIssue Is Nothing Then Return

        Dim lstParts As List(Of FormPart) = ReadMultipart(objContext)
        If lstParts Is Nothing Then
            RespondError(objContext, 415, "The attachments must be sent as multipart/form-data.", Nothing)
            Return
        End If
        Dim lstNew As New List(Of Object)
        For Each objPart As FormPart In lstParts
            If objPart.Name = "file" AndAlso Not String.IsNullOrEmpty(objPart.FileName) Then
                Dim strFileName As String = Path.GetFileName(objPart.FileName)
                Save(Path.Combine("jira", CStr(objIssue("key"))), strFileName, objPart.Content)
                Dim strID As String = CStr(m_intNextID)
                m_intNextID += 1
                Dim intType As Integer = objPart.Headers.IndexOf("Content-Type:", StringComparison.OrdinalIgnoreCase)
                lstNew.Add(New Dictionary(Of String, Object) From {{"id", strID}, {"filename", strFileName}, {"size", objPart.Content.Length},
                    {"mimeType", If(intType < 0, "application/octet-stream", objPart.Headers.Substring(intType + 13).Split(ChrW(13))(0).Trim())},
                    {"author", New Dictionary(Of String, Object) From {{"name", Settings.User}}}, {"created", Date.Now.ToString("o")},
                    {"content", objContext.Request.Url.GetLeftPart(UriPartial.Authority) & "/secure/attachment/" & strID & "/" & Uri.EscapeDataString(strFileName)}})
            End If
        Next
        If lstNew.Count = 0 Then
            RespondError(objContext, 400, "No file was sent in a part named ""file"".", Nothing)
            Return
        End If
        CType(objIssue("attachments"), List(Of Object)).AddRange(lstNew)
        Store(objIssue)
        RespondJson(objContext, 200, lstNew)
    End Sub

    ''' <summary>
    ''' The issue as a page, with its comments and attachments.
    ''' </summary>
    Private Sub Browse(ByVal objContext As HttpListenerContext, ByVal strKey As String)
        Dim objIssue As Dictionary(Of String, Object) = Nothing
        If Not m_dicIssues.TryGetValue(strKey, objIssue) Then
            Respond(objContext, 404, "text/html; charset=utf-8", "<html><body><h1>Issue " & WebUtility.HtmlEncode(strKey) & " does not exist.</h1></body></html>")
            Return
        End If
        Dim sbPage As New StringBuilder("<html><head><title>" & WebUtility.HtmlEncode(CStr(objIssue("key"))) & "</title></head><body>")
        sbPage.Append("<h1>" & WebUtility.HtmlEncode(CStr(objIssue("key")) & ": " & CStr(objIssue("summary"))) & "</h1>")
        sbPage.Append("<p>" & WebUtility.HtmlEncode(CStr(objIssue("issuetype"))) & "</p><pre>" & WebUtility.HtmlEncode(CStr(objIssue("description"))) & "</pre><h2>Comments</h2>")
        For Each objComment As Dictionary(Of String, Object) In CType(objIssue("comments"), List(Of Object))
            sbPage.Append("<p>" & WebUtility.HtmlEncode(CStr(objComment("body"))) & "</p>")
        Next
        sbPage.Append("<h2>Attachments</h2>")
        For Each objAttachment As Dictionary(Of String, Object) In CType(objIssue("attachments"), List(Of Object))
            sbPage.Append("<p>" & WebUtility.HtmlEncode(CStr(objAttachment("filename")) & " (" & CStr(objAttachment("size")) & " bytes)") & "</p>")
        Next
        Respond(objContext, 200, "text/html; charset=utf-8", sbPage.Append("</body></html>").ToString())
    End Sub

    Private Function FindIssue(ByVal objContext As HttpListenerContext, ByVal strIssue As String) As Dictionary(Of String, Object)
        Dim objIssue As Dictionary(Of String, Object) = Nothing
        If Not m_dicIssues.TryGetValue(strIssue, objIssue) Then objIssue = m_dicIssues.Values.FirstOrDefault(Function(i) CStr(i("id")) = strIssue)
        If objIssue Is Nothing Then RespondError(objContext, 404, "Issue does not exist: " & strIssue, Nothing)
        Return objIssue
    End Function

    ''' <summary>
    ''' The body as a JSON object; Nothing after answering 400 when it is not one.
    ''' </summary>
    Private Function ReadJson(ByVal objContext As HttpListenerContext) As Dictionary(Of String, Object)
        Dim objBody As Object = Nothing
        Try
            objBody = m_objJson.DeserializeObject(ReadText(objContext))
        Catch ex As ArgumentException
        Catch ex As InvalidOperationException
        End Try
        If TypeOf objBody Is Dictionary(Of String, Object) Then Return CType(objBody, Dictionary(Of String, Object))
        RespondError(objContext, 400, "The request body is not a valid JSON object.", Nothing)
        Return Nothing
    End Function

    Private Shared Function Value(ByVal objObject As Dictionary(Of String, Object), ByVal strName As String) As Object
        Dim objValue As Object = Nothing
        objObject.TryGetValue(strName, objValue)
        Return objValue
    End Function

    Private Sub Store(ByVal objIssue As Dictionary(Of String, Object))
        Save("jira", CStr(objIssue("key")) & ".json", m_objJson.Serialize(objIssue))
    End Sub

    Private Sub RespondJson(ByVal objContext As HttpListenerContext, ByVal intStatus As Integer, ByVal objValue As Object)
        Respond(objContext, intStatus, "application/json;charset=UTF-8", m_objJson.Serialize(objValue))
    End Sub

    Private Sub RespondError(ByVal objContext As HttpListenerContext, ByVal intStatus As Integer, ByVal strMessage As String, ByVal dicErrors As Dictionary(Of String, String))
        Dim lstMessages As New List(Of String)
        If strMessage IsNot Nothing Then lstMessages.Add(strMessage)
        RespondJson(objContext, intStatus, New Dictionary(Of String, Object) From {{"errorMessages", lstMessages},
            {"errors", If(dicErrors, New Dictionary(Of String, String))}})
    End Sub

End Class
