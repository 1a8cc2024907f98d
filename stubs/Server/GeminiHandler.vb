' Stand-in for a Gemini issue tracker's web services, as the Gemini client library stand-in (stubs/Gemini) calls
' them under <Gemini URL>/webservices/: users/whoami, projects, issuetypes, issues (create), issues/N (read),
' issues/N/attachments and issues/N/comments. Every call must carry the user and password the server was started
' with (Basic authentication). Entities travel as XML elements named as the client's classes (IssueEN, FileEN...);
' a fault is answered with status 500 and its message. The projects and item types are kept in gemini/projects.txt
' and gemini/issuetypes.txt (written with a starting set when missing); each issue, with its comments and the names
' of its attachments, in gemini/issues/N.xml, and the attachments' bytes in gemini/attachments/N/<file id>-<file name>.
Public Class GeminiHandler
    Inherits Handler

    Private Const USER_ID As Integer = 1
    Private ReadOnly m_strFolder As String
    Private ReadOnly m_objIssues As New Dictionary(Of Integer, XElement)
    Private m_intLastID As Integer

    Public Sub New(ByVal objSettings As ServerSettings)
        MyBase.New(objSettings)
        m_strFolder = Path.Combine(objSettings.DataFolder, "gemini")
        Directory.CreateDirectory(Path.Combine(m_strFolder, "issues"))
        ' Issues kept by an earlier run stay, and new ids go on after them.
        For Each strFile As String In Directory.GetFiles(Path.Combine(m_strFolder, "issues"), "*.xml")
            Dim xelIssue As XElement = XElement.Load(strFile)
            m_objIssues(CInt(xelIssue.Element("IssueID"))) = xelIssue
            m_intLastID = Math.Max(m_intLastID, CInt(xelIssue.Element("IssueID")))
        Next
    End Sub

    Public Overrides Function TryHandle(ByVal objContext As HttpListenerContext) As Boolean
        Dim strPath As String = objContext.Request.Url.AbsolutePath
        Dim intIndex As Integer = strPath.IndexOf("/webservices/", StringComparison.OrdinalIgnoreCase)
        If intIndex < 0 Then Return False
        Dim strParts() As String = strPath.Substring(intIndex + "/webservices/".Length).Trim("/"c).ToLowerInvariant.Split("/"c)
        ' The issue's id stands as N in the route: "POST issues/N/comments".
        Dim intIssueID As Integer
        If strParts.Length > 1 AndAlso Integer.TryParse(strParts(1), intIssueID) Then strParts(1) = "N"
        Dim strCall As String = objContext.Request.HttpMethod & " " & String.Join("/", strParts)

        If Not IsBasicAuthorized(objContext) Then
            Fault(objContext, "Invalid user name or password.")
            Return True
        End If
        If strParts.Length > 1 AndAlso strParts(1) = "N" AndAlso Not m_objIssues.ContainsKey(intIssueID) Then
            If strCall = "GET issues/N" Then
                ' Reading an issue that does not exist gives an empty answer, not a fault.
                Respond(objContext, 200, "text/xml; charset=utf-8", New Byte() {})
            Else
                Fault(objContext, "Issue " & intIssueID & " does not exist.")
            End If
            Return True
        End If

        Select Case strCall
            Case "GET users/whoami"
                Answer(objContext, New XElement("UserEN", New XElement("UserID", USER_ID), New XElement("UserName", Settings.User)))
            Case "GET projects"
                Answer(objContext, New XElement("ArrayOfProjectEN", From strLine In Projects()
                                                                    Select New XElement("ProjectEN", New XElement("ProjectID", strLine(0)), New XElement("ProjectName", strLine(1)))))
            Case "GET issuetypes"
                Answer(objContext, New XElement("ArrayOfIssueTypeEN", From strLine In IssueTypes()
                                                                      Select New XElement("IssueTypeEN", New XElement("IssueTypeID", strLine(0)), New XElement("Description", strLine(1)))))
            Case "GET issues/N"
                Answer(objContext, m_objIssues(intIssueID))
            Case "POST issues"
                CreateIssue(objContext, XElement.Parse(ReadText(objContext)))
            Case "POST issues/N/attachments"
                Dim xelFile As XElement = XElement.Parse(ReadText(objContext))
                AddAttachment(intIssueID, xelFile)
                Store(intIssueID)
                Answer(objContext, xelFile)
            Case "POST issues/N/comments"
                Dim xelComment As XElement = XElement.Parse(ReadText(objContext))
                Dim xelIssue As XElement = m_objIssues(intIssueID)
                xelComment.SetElementValue("CommentID", xelIssue.Elements("IssueCommentEN").Count + 1)
                xelComment.SetElementValue("IssueID", intIssueID)
                xelComment.SetElementValue("UserID", USER_ID)
                If xelComment.Element("Attachment") IsNot Nothing Then AddAttachment(intIssueID, xelComment.Element("Attachment"))
                xelIssue.Add(xelComment)
                Store(intIssueID)
                Answer(objContext, xelComment)
            Case Else
                Fault(objContext, "Unknown call: " & objContext.Request.HttpMethod & " " & strPath)
        End Select
        Return True
    End Function

    Private Sub CreateIssue(ByVal objContext As HttpListenerContext, ByVal xelIssue As XElement)
        If Not Projects().Any(Function(strLine) strLine(0) = CStr(xelIssue.Element("ProjectID"))) Then
            Fault(objContext, "Project " & CStr(xelIssue.Element("ProjectID")) & " does not exist.")
        ElseIf Not IssueTypes().Any(Function(strLine) strLine(0) = CStr(xelIssue.Element("IssueType"))) Then
            Fault(objContext, "Item type " & CStr(xelIssue.Element("IssueType")) & " does not exist.")
        ElseIf String.IsNullOrWhiteSpace(CStr(xelIssue.Element("IssueSummary"))) Then
            Fault(objContext, "The issue needs a title.")
        Else
            m_intLastID += 1
            xelIssue.SetElementValue("IssueID", m_intLastID)
            xelIssue.SetElementValue("ReportedBy", USER_ID)
            m_objIssues(m_intLastID) = xelIssue
            Store(m_intLastID)
            Answer(objContext, xelIssue)
        End If
    End Sub

    ''' <summary>
    ''' Writes the file's bytes into the issue's folder and keeps the file, without its bytes, in the issue.
    ''' </summary>
    Private Sub AddAttachment(ByVal intIssueID As Integer, ByVal xelFile As XElement)
        Dim xelIssue As XElement = m_objIssues(intIssueID)
        Dim bytData() As Byte = Convert.FromBase64String(CStr(xelFile.Element("FileData")))
        Dim intFileID As Integer = xelIssue.Elements("FileEN").Count + xelIssue.Descendants("Attachment").Count + 1
        Save(Path.Combine("gemini", "attachments", CStr(intIssueID)), intFileID & "-" & Path.GetFileName(CStr(xelFile.Element("FileName"))), bytData)
        xelFile.SetElementValue("FileData", Nothing)
        xelFile.SetElementValue("FileID", intFileID)
        xelFile.SetElementValue("IssueID", intIssueID)
        xelFile.SetElementValue("ContentLength", bytData.Length)
        If xelFile.Name = "FileEN" Then xelIssue.Add(New XElement(xelFile))
    End Sub

    Private Sub Store(ByVal intIssueID As Integer)
        m_objIssues(intIssueID).Save(Path.Combine(m_strFolder, "issues", intIssueID & ".xml"))
    End Sub

    Private Function Projects() As IEnumerable(Of String())
        Return List("projects.txt", "1|Screenshots", "2|Support")
    End Function

    Private Function IssueTypes() As IEnumerable(Of String())
        Return List("issuetypes.txt", "1|Bug", "2|New Feature", "3|Task")
    End Function

    ' Each line: id|name. The starting set is written when the file is missing.
    Private Function List(ByVal strFile As String, ParamArray strStart() As String) As IEnumerable(Of String())
        strFile = Path.Combine(m_strFolder, strFile)
        If Not File.Exists(strFile) Then File.WriteAllLines(strFile, strStart)
        Return From strLine In File.ReadAllLines(strFile) Where strLine.Contains("|") Select strLine.Split("|"c)
    End Function

    Private Shared Sub Answer(ByVal objContext As HttpListenerContext, ByVal xelAnswer As XElement)
        Respond(objContext, 200, "text/xml; charset=utf-8", xelAnswer.ToString)
    End Sub

    Private Shared Sub Fault(ByVal objContext As HttpListenerContext, ByVal strMessage As String)
        Respond(objContext, 500, "text/plain; charset=utf-8", strMessage)
    End Sub

End Class
