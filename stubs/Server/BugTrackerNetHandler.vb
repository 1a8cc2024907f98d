' Stand-in for a BugTracker.NET server, as far as the BugTracker.NET add-in calls it: bug_attachment_post.aspx
' (user name and password checked; the file and its note attached to bug <bugid>, or to a new bug with the
' description when no bugid comes; answers "OK:<id>"), edit_bug.aspx?id=<id> (shows the bug) and
' view_attachment.aspx?id=<id>&n=<index> (the attached file). Bugs are kept in memory and written into the data
' folder under BugTrackerNet\<id>\.
Imports System.Net
Imports System.Web

Public Class BugTrackerNetHandler
    Inherits Handler

    Private Class Bug
        Public Description As String
        Public ReadOnly Attachments As New List(Of Attachment)
    End Class

    Private Class Attachment
        Public FileName As String
        Public MimeType As String
        Public Note As String
        Public Content As Byte()
    End Class

    Private ReadOnly m_dicBugs As New Dictionary(Of Integer, Bug)

    Public Sub New(objSettings As ServerSettings)
        MyBase.New(objSettings)
    End Sub

    Public Overrides Function TryHandle(objContext As HttpListenerContext) As Boolean
        Dim strPath As String = objContext.Request.Url.AbsolutePath
        If strPath.EndsWith("/bug_attachment_post.aspx", StringComparison.OrdinalIgnoreCase) Then
            PostAttachment(objContext)
        ElseIf strPath.EndsWith("/edit_bug.aspx", StringComparison.OrdinalIgnoreCase) Then
            ShowBug(objContext)
        ElseIf strPath.EndsWith("/view_attachment.aspx", StringComparison.OrdinalIgnoreCase) Then
            ShowAttachment(objContext)
        Else
            Return False
        End If
        Return True
    End Function

    Private Sub PostAttachment(objContext As HttpListenerContext)
        Dim colFields As Specialized.NameValueCollection = HttpUtility.ParseQueryString(ReadText(objContext))
        If colFields("username") <> Settings.User OrElse colFields("password") <> Settings.Password Then
            Respond(objContext, 200, "text/plain", "ERROR: wrong user name or password")
            Return
        End If

        Dim objBug As Bug = Nothing
        Dim intBugID As Integer
        If String.IsNullOrEmpty(colFields("bugid")) Then
            intBugID = m_dicBugs.Count + 1
            objBug = New Bug With {.Description = colFields("description")}
            m_dicBugs.Add(intBugID, objBug)
            Save(IO.Path.Combine("BugTrackerNet", CStr(intBugID)), "description.txt", objBug.Description)
        ElseIf Not Integer.TryParse(colFields("bugid"), intBugID) OrElse Not m_dicBugs.TryGetValue(intBugID, objBug) Then
            Respond(objContext, 200, "text/plain", "ERROR: bug " & colFields("bugid") & " not found")
            Return
        End If

        Dim objAttachment As New Attachment With {.FileName = colFields("filename"), .MimeType = colFields("filemimetype"), .Note = colFields("note"),
                                                  .Content = Convert.FromBase64String(colFields("fileencoding"))}
        objBug.Attachments.Add(objAttachment)
        Save(IO.Path.Combine("BugTrackerNet", CStr(intBugID)), objAttachment.FileName, objAttachment.Content)
        Save(IO.Path.Combine("BugTrackerNet", CStr(intBugID)), objAttachment.FileName & ".note.txt", If(objAttachment.Note, String.Empty))
        Respond(objContext, 200, "text/plain", "OK:" & intBugID)
    End Sub

    Private Sub ShowBug(objContext As HttpListenerContext)
        Dim intBugID As Integer
        Dim objBug As Bug = Nothing
        If Not Integer.TryParse(objContext.Request.QueryString("id"), intBugID) OrElse Not m_dicBugs.TryGetValue(intBugID, objBug) Then
            Respond(objContext, 404, "text/html", "<html><body>Bug not found.</body></html>")
            Return
        End If
        Dim objHtml As New Text.StringBuilder
        objHtml.Append("<html><body><h1>Bug " & intBugID & "</h1><p>" & HttpUtility.HtmlEncode(objBug.Description) & "</p>")
        For intIndex As Integer = 0 To objBug.Attachments.Count - 1
            Dim objAttachment As Attachment = objBug.Attachments(intIndex)
            objHtml.Append("<h2>" & HttpUtility.HtmlEncode(objAttachment.FileName) & "</h2><p>" & HttpUtility.HtmlEncode(objAttachment.Note) & "</p>")
            objHtml.Append("<img src=""view_attachment.aspx?id=" & intBugID & "&n=" & intIndex & """>")
        Next
        Respond(objContext, 200, "text/html; charset=utf-8", objHtml.Append("</body></html>").ToString)
    End Sub

    Private Sub ShowAttachment(objContext As HttpListenerContext)
        Dim intBugID, intIndex As Integer
        Dim objBug As Bug = Nothing
        If Integer.TryParse(objContext.Request.QueryString("id"), intBugID) AndAlso m_dicBugs.TryGetValue(intBugID, objBug) AndAlso
           Integer.TryParse(objContext.Request.QueryString("n"), intIndex) AndAlso intIndex >= 0 AndAlso intIndex < objBug.Attachments.Count Then
            Respond(objContext, 200, objBug.Attachments(intIndex).MimeType, objBug.Attachments(intIndex).Content)
        Else
            Respond(objContext, 404, "text/plain", "Attachment not found.")
        End If
    End Sub

End Class
