' Stands in for YouTrack's REST API with its cookie login, as the YouTrack add-in (007) calls it under the
' output's URL: POST rest/user/login (form fields login, password; answers session cookies), GET rest/project/all,
' PUT rest/issue?project=&summary=&description= (201, Location of the new issue) and POST
' rest/issue/{id}/attachment (multipart). Every call but the login needs a session cookie. Errors come as
' <error>text</error> with the status the real service gives. The projects are read from youtrack\projects.txt in
' the data folder ("ID;Name" a line; one project "DEMO;Demo project" is written when the file is missing); each
' issue is a folder youtrack\<id>\ holding issue.txt and its attachments, read back at the next start.
Imports System.Text.RegularExpressions

Public Class YouTrackHandler
    Inherits Handler

    Private Const COOKIE_NAME As String = "JSESSIONID"
    Private Shared ReadOnly s_objRoute As New Regex("^(?<base>.*)/rest/(?<route>user/login|project/all|issue(/(?<id>[^/]+)/attachment)?)$")

    Private ReadOnly m_lstSessions As New HashSet(Of String)
    Private ReadOnly m_dicProjects As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly m_lstIssues As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(objSettings As ServerSettings)
        MyBase.New(objSettings)
        Dim strFolder As String = Path.Combine(Settings.DataFolder, "youtrack")
        Dim strProjects As String = Path.Combine(strFolder, "projects.txt")
        If Not File.Exists(strProjects) Then Save("youtrack", "projects.txt", "DEMO;Demo project" & vbLf)
        For Each strLine As String In File.ReadAllLines(strProjects)
            If strLine.Contains(";") Then m_dicProjects(strLine.Split(";"c)(0)) = strLine.Substring(strLine.IndexOf(";"c) + 1)
        Next
        For Each strIssue As String In Directory.GetDirectories(strFolder)
            m_lstIssues.Add(Path.GetFileName(strIssue))
        Next
    End Sub

    Public Overrides Function TryHandle(objContext As HttpListenerContext) As Boolean
        Dim objMatch As Match = s_objRoute.Match(objContext.Request.Url.AbsolutePath)
        If Not objMatch.Success Then Return False
        Dim strMethod As String = objContext.Request.HttpMethod
        Dim strRoute As String = objMatch.Groups("route").Value

        If strRoute = "user/login" Then
            If strMethod <> "POST" Then Return RespondError(objContext, 405, "Method not allowed.")
            Dim colForm As Specialized.NameValueCollection = Web.HttpUtility.ParseQueryString(ReadText(objContext))
            ' Only the one user and password from the server settings can log in to this stub,
            ' whereas a real YouTrack server checks its own user accounts.
            If colForm("login") <> Settings.User OrElse colForm("password") <> Settings.Password Then
                Return RespondError(objContext, 403, "Incorrect login or password.")
            End If
            Dim strSession As String = Guid.NewGuid.ToString("N")
            SyncLock m_lstSessions
                m_lstSessions.Add(strSession)
            End SyncLock
            objContext.Response.Headers.Add(HttpResponseHeader.SetCookie, COOKIE_NAME & "=" & strSession & "; Path=/")
            Respond(objContext, 200, "application/xml;charset=UTF-8", "<login>ok</login>")
            Return True
        End If

        Dim objCookie As Cookie = objContext.Request.Cookies(COOKIE_NAME)
        ' Sessions live only in this in-memory set and never expire here, so restarting the stub
        ' ends every session, whereas a real YouTrack server times idle sessions out.
        SyncLock m_lstSessions
            If objCookie Is Nothing OrElse Not m_lstSessions.Contains(objCookie.Value) Then Return RespondError(objContext, 401, "You are not logged in.")
        End SyncLock

        If strRoute = "project/all" Then
            If strMethod <> "GET" Then Return RespondError(objContext, 405, "Method not allowed.")
            If (objContext.Request.AcceptTypes IsNot Nothing) AndAlso objContext.Request.AcceptTypes.Any(Function(s) s.StartsWith("application/json")) Then
                Respond(objContext, 200, "application/json;charset=UTF-8", "[" & String.Join(",", m_dicProjects.Select(Function(p) "{""shortName"":" & Json(p.Key) & ",""name"":" & Json(p.Value) & "}")) & "]")
            Else
                Respond(objContext, 200, "application/xml;charset=UTF-8", New XElement("projects", m_dicProjects.Select(Function(p) New XElement("project", New XAttribute("name", p.Value), New XAttribute("shortName", p.Key)))).ToString)
            End If
            Return True
        End If

        If strRoute = "issue" Then
            If strMethod <> "PUT" Then Return RespondError(objContext, 405, "Method not allowed.")
            Dim colQuery As Specialized.NameValueCollection = objContext.Request.QueryString
            Dim strProject As String = colQuery("project")
            If String.IsNullOrEmpty(strProject) OrElse Not m_dicProjects.ContainsKey(strProject) Then Return RespondError(objContext, 404, "Project not found.")
            If String.IsNullOrWhiteSpace(colQuery("summary")) Then Return RespondError(objContext, 400, "Summary is required.")
            Dim strIssueID As String
            SyncLock m_lstIssues
                Dim intNumber As Integer = 1
                Do While m_lstIssues.Contains(strProject & "-" & intNumber)
                    intNumber += 1
                Loop
                strIssueID = strProject.ToUpperInvariant & "-" & intNumber
                m_lstIssues.Add(strIssueID)
            End SyncLock
            Save(Path.Combine("youtrack", strIssueID), "issue.txt", "Summary: " & colQuery("summary") & vbLf & "Reporter: " & Settings.User & vbLf & vbLf & colQuery("description"))
            Console.WriteLine("YouTrack: issue " & strIssueID & " created")
            objContext.Response.Headers.Add(HttpResponseHeader.Location, "http://" & objContext.Request.Url.Authority & objMatch.Groups("base").Value & "/rest/issue/" & strIssueID)
            Respond(objContext, 201, "application/xml;charset=UTF-8", String.Empty)
            Return True
        End If

        ' issue/{id}/attachment
        If strMethod <> "POST" Then Return RespondError(objContext, 405, "Method not allowed.")
        Dim strID As String = Uri.UnescapeDataString(objMatch.Groups("id").Value).ToUpperInvariant
        If Not m_lstIssues.Contains(strID) Then Return RespondError(objContext, 404, "Issue not found.")
        Dim lstParts As List(Of FormPart) = ReadMultipart(objContext)
        If lstParts Is Nothing Then Return RespondError(objContext, 400, "Files are expected as multipart/form-data.")
        Dim intFiles As Integer = 0
        For Each objPart As FormPart In lstParts
            If Not String.IsNullOrEmpty(objPart.FileName) Then
                Save(Path.Combine("youtrack", strID), objPart.FileName, objPart.Content)
                intFiles += 1
            End If
        Next
        If intFiles = 0 Then Return RespondError(objContext, 400, "No file to attach.")
        Console.WriteLine("YouTrack: " & intFiles & " file(s) attached to " & strID)
        Respond(objContext, 201, "application/xml;charset=UTF-8", String.Empty)
        Return True
    End Function

    Private Shared Function Json(strText As String) As String
        Return """" & Web.HttpUtility.JavaScriptStringEncode(strText) & """"
    End Function

    Private Shared Function RespondError(objContext As HttpListenerContext, intStatus As Integer, strText As String) As Boolean
        Respond(objContext, intStatus, "application/xml;charset=UTF-8", New XElement("error", strText).ToString)
        Return True
    End Function

End Class
