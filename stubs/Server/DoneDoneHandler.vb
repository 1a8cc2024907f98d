' Stand-in for DoneDone's issue tracker API (IssueTracker/API/...), as far as the DoneDone add-in (007) calls it:
' Projects, PriorityLevels, PeopleInProject/{project}, a new issue (POST Issue/{project}) and a comment on one
' (POST Comment/{project}/{issue}), both multipart forms with the image as attachment. Every call must carry HTTP
' Basic credentials: the user name and the secret the server was started with (--user, --password; DoneDone takes
' the API token or the password there), else 401. Projects, people and priority levels are kept in projects.txt,
' people.txt and priorities.txt (lines "id;name") in the donedone folder of the data folder, written with a
' starting set when missing. Issues, comments and their attachments are written into donedone/project-{id}/; the
' numbers count on from what is there.
Public Class DoneDoneHandler
    Inherits Handler

    Private Const API_PATH As String = "/issuetracker/api/"

    Private ReadOnly m_strFolder As String

    Public Sub New(ByVal objSettings As ServerSettings)
        MyBase.New(objSettings)
        m_strFolder = Path.Combine(objSettings.DataFolder, "donedone")
    End Sub

    Public Overrides Function TryHandle(ByVal objContext As HttpListenerContext) As Boolean
        Dim strPath As String = objContext.Request.Url.AbsolutePath.ToLowerInvariant
        If Not strPath.StartsWith(API_PATH) Then Return False

        If Not IsBasicAuthorized(objContext) Then
            objContext.Response.AddHeader("WWW-Authenticate", "Basic realm=""DoneDone""")
            Respond(objContext, 401, "text/plain", "Invalid user name or API token.")
            Return True
        End If

        Dim strParts As String() = strPath.Substring(API_PATH.Length).TrimEnd("/"c).Split("/"c)
        Dim blnPost As Boolean = objContext.Request.HttpMethod = "POST"
        Dim strProjectFolder As String
        If strParts(0) = "projects" Then
            RespondList(objContext, Projects(), "Name", ",""Issues"":null")
        ElseIf strParts(0) = "prioritylevels" Then
            RespondList(objContext, Priorities(), "Value", String.Empty)
        ElseIf strParts(0) = "peopleinproject" Then
            ' Every project gets the same people here, all from people.txt, and the resolver and
            ' tester checks use that same list; DoneDone answers the people of the project named
            ' in the route.
            If FindProject(objContext, strParts) IsNot Nothing Then RespondList(objContext, People(), "Value", String.Empty)
        ElseIf strParts(0) = "issue" AndAlso blnPost Then
            strProjectFolder = FindProject(objContext, strParts)
            If strProjectFolder IsNot Nothing Then CreateIssue(objContext, strProjectFolder, strParts(1))
        ElseIf strParts(0) = "comment" AndAlso blnPost AndAlso strParts.Length = 3 Then
            strProjectFolder = FindProject(objContext, strParts)
            If strProjectFolder IsNot Nothing Then CreateComment(objContext, strProjectFolder, strParts(1), strParts(2))
        Else
            Respond(objContext, 404, "text/plain", "No such API method: " & objContext.Request.HttpMethod & " " & objContext.Request.Url.AbsolutePath)
        End If
        Return True
    End Function

    Private Sub CreateIssue(ByVal objContext As HttpListenerContext, ByVal strProjectFolder As String, ByVal strProjectID As String)
        Dim objFields As Dictionary(Of String, String) = Nothing
        Dim objFiles As Dictionary(Of String, Byte()) = Nothing
        ReadForm(objContext, objFields, objFiles)

        Dim strError As String = String.Empty
        If Not objFields.ContainsKey("title") OrElse objFields("title").Trim.Length = 0 Then strError = "A title is required."
        If Not IsListed(Priorities(), objFields, "priority_level_id") Then strError = "Unknown priority level."
        If Not IsListed(People(), objFields, "resolver_id") Then strError = "The resolver is not a person of this project."
        If Not IsListed(People(), objFields, "tester_id") Then strError = "The tester is not a person of this project."
        If strError.Length > 0 Then
            Respond(objContext, 400, "text/plain", strError)
            Return
        End If

        Dim intIssue As Integer = Directory.GetFiles(strProjectFolder, "issue-*.txt").Length + 1
        Dim sbIssue As New StringBuilder
        For Each strKey As String In New String() {"title", "priority_level_id", "resolver_id", "tester_id", "description"}
            sbIssue.AppendLine(strKey & ": " & If(objFields.ContainsKey(strKey), objFields(strKey), String.Empty))
        Next
        SaveAttachments(strProjectFolder, "issue-" & intIssue, objFiles, sbIssue)
        Save(strProjectFolder, "issue-" & intIssue & ".txt", sbIssue.ToString)

        Respond(objContext, 200, "application/json", "{""IssueID"":" & intIssue & ",""IssueURL"":" & Json(IssueUrl(strProjectID, intIssue)) & "}")
    End Sub

    Private Sub CreateComment(ByVal objContext As HttpListenerContext, ByVal strProjectFolder As String, ByVal strProjectID As String, ByVal strIssue As String)
        Dim intIssue As Integer
        If Not Integer.TryParse(strIssue, intIssue) OrElse Not File.Exists(Path.Combine(strProjectFolder, "issue-" & intIssue & ".txt")) Then
            Respond(objContext, 404, "text/plain", "Issue " & strIssue & " does not exist in project " & strProjectID & ".")
            Return
        End If

        Dim objFields As Dictionary(Of String, String) = Nothing
        Dim objFiles As Dictionary(Of String, Byte()) = Nothing
        ReadForm(objContext, objFields, objFiles)

        Dim intComment As Integer = Directory.GetFiles(strProjectFolder, "comment-" & intIssue & "-*.txt").Length + 1
        Dim sbComment As New StringBuilder
        sbComment.AppendLine("comment: " & If(objFields.ContainsKey("comment"), objFields("comment"), String.Empty))
        SaveAttachments(strProjectFolder, "comment-" & intIssue & "-" & intComment, objFiles, sbComment)
        Save(strProjectFolder, "comment-" & intIssue & "-" & intComment & ".txt", sbComment.ToString)

        Respond(objContext, 200, "application/json", "{""CommentURL"":" & Json(IssueUrl(strProjectID, intIssue) & "#comment-" & intComment) & "}")
    End Sub

    Private Sub SaveAttachments(ByVal strProjectFolder As String, ByVal strPrefix As String, ByVal objFiles As Dictionary(Of String, Byte()), ByVal sbRecord As StringBuilder)
        For Each objFile As KeyValuePair(Of String, Byte()) In objFiles
            Save(Path.Combine(strProjectFolder, "attachments"), strPrefix & "-" & objFile.Key, objFile.Value)
            sbRecord.AppendLine("attachment: " & objFile.Key & " (" & objFile.Value.Length & " bytes)")
        Next
    End Sub

    ''' <summary>
    ''' The project's folder, or Nothing after answering 404 when the project is not listed.
    ''' </summary>
    Private Function FindProject(ByVal objContext As HttpListenerContext, ByVal strParts As String()) As String
        Dim intProject As Integer
        If strParts.Length < 2 OrElse Not Integer.TryParse(strParts(1), intProject) OrElse Not Projects().ContainsKey(intProject) Then
            Respond(objContext, 404, "text/plain", "No such project.")
            Return Nothing
        End If
        Dim strProjectFolder As String = Path.Combine(m_strFolder, "project-" & intProject)
        Directory.CreateDirectory(strProjectFolder)
        Return strProjectFolder
    End Function

    Private Function Projects() As Dictionary(Of Integer, String)
        Return ReadList("projects.txt", "1;Website" & vbCrLf & "2;Mobile app")
    End Function

    Private Function Priorities() As Dictionary(Of Integer, String)
        Return ReadList("priorities.txt", "1;Low" & vbCrLf & "2;Medium" & vbCrLf & "3;High" & vbCrLf & "4;Critical")
    End Function

    Private Function People() As Dictionary(Of Integer, String)
        Return ReadList("people.txt", "1;" & Settings.User & vbCrLf & "2;Tester")
    End Function

    Private Function IssueUrl(ByVal strProjectID As String, ByVal intIssue As Integer) As String
        Return Settings.BaseUrl & "issuetracker/projects/" & strProjectID & "/issues/" & intIssue
    End Function

    ''' <summary>
    ''' Reads a list of "id;name" lines from the donedone folder, writing strDefault there first when it is missing.
    ''' </summary>
    Private Function ReadList(ByVal strFile As String, ByVal strDefault As String) As Dictionary(Of Integer, String)
        Dim strPath As String = Path.Combine(m_strFolder, strFile)
        If Not File.Exists(strPath) Then Save("donedone", strFile, strDefault)
        Dim objList As New Dictionary(Of Integer, String)
        For Each strLine As String In File.ReadAllLines(strPath)
            Dim intSeparator As Integer = strLine.IndexOf(";"c)
            If intSeparator > 0 Then objList(CInt(strLine.Substring(0, intSeparator))) = strLine.Substring(intSeparator + 1)
        Next
        Return objList
    End Function

    Private Shared Function IsListed(ByVal objList As Dictionary(Of Integer, String), ByVal objFields As Dictionary(Of String, String), ByVal strKey As String) As Boolean
        Dim intID As Integer
        Return objFields.ContainsKey(strKey) AndAlso Integer.TryParse(objFields(strKey), intID) AndAlso objList.ContainsKey(intID)
    End Function

    Private Shared Sub RespondList(ByVal objContext As HttpListenerContext, ByVal objList As Dictionary(Of Integer, String), ByVal strNameField As String, ByVal strExtra As String)
        Dim lstItems As New List(Of String)
        For Each objItem As KeyValuePair(Of Integer, String) In objList
            lstItems.Add("{""ID"":" & objItem.Key & ",""" & strNameField & """:" & Json(objItem.Value) & strExtra & "}")
        Next
        Respond(objContext, 200, "application/json", "[" & String.Join(",", lstItems) & "]")
    End Sub

    Private Shared Function Json(ByVal strText As String) As String
        Dim sbText As New StringBuilder("""")
        For Each chrText As Char In strText
            Select Case chrText
                Case """"c, "\"c : sbText.Append("\"c).Append(chrText)
                Case Is < " "c : sbText.Append("\u").Append(AscW(chrText).ToString("x4"))
                Case Else : sbText.Append(chrText)
            End Select
        Next
        Return sbText.Append("""").ToString
    End Function

    ''' <summary>
    ''' Splits a multipart/form-data body into its text fields and its files (by file name).
    ''' </summary>
    Private Shared Sub ReadForm(ByVal objContext As HttpListenerContext, ByRef objFields As Dictionary(Of String, String), ByRef objFiles As Dictionary(Of String, Byte()))
        objFields = New Dictionary(Of String, String)
        objFiles = New Dictionary(Of String, Byte())
        For Each objPart As FormPart In If(ReadMultipart(objContext), New List(Of FormPart))
            If objPart.FileName IsNot Nothing Then
                objFiles(Path.GetFileName(objPart.FileName)) = objPart.Content
            ElseIf objPart.Name.Length > 0 Then
                objFields(objPart.Name) = objPart.Text
            End If
        Next
    End Sub

End Class
