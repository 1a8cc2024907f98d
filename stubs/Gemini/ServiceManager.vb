' Stand-in for the Gemini web services client library (CounterSoft.Gemini.WebServices), which no registry serves:
' the ServiceManager and the services the Gemini add-in (006) and its send dialog call, with only the members they
' call. Each call is one HTTP request to <Gemini URL>/webservices/..., answered by the stand-in server
' (stubs/Server/GeminiHandler.vb): the entities travel as XML, the user and password as Basic authentication (or
' the Windows user's credentials), a fault comes back with status 500 and its message and is raised here as an
' InvalidOperationException. A request that reaches no service raises the WebException as it is.
Imports CounterSoft.Gemini.Commons.Entity

Namespace CounterSoft.Gemini.WebServices

    Public Class ServiceManager

        Friend ReadOnly m_strURL As String
        Friend ReadOnly m_strUserName As String
        Friend ReadOnly m_strPassword As String
        Friend ReadOnly m_blnWindowsAuthentication As Boolean

        Public ReadOnly Property UsersService As UsersService
        Public ReadOnly Property IssuesService As IssuesService
        Public ReadOnly Property ProjectsService As ProjectsService

        ''' <summary>
        ''' strApiKey is not used here: the stand-in service knows users and passwords only.
        ''' </summary>
        Public Sub New(ByVal strURL As String, ByVal strUserName As String, ByVal strPassword As String, ByVal strApiKey As String, ByVal blnWindowsAuthentication As Boolean)
            ' An URL that is empty or not absolute raises a UriFormatException here.
            m_strURL = New Uri(strURL).AbsoluteUri.TrimEnd("/"c)
            m_strUserName = strUserName
            m_strPassword = strPassword
            m_blnWindowsAuthentication = blnWindowsAuthentication
            UsersService = New UsersService(Me)
            IssuesService = New IssuesService(Me)
            ProjectsService = New ProjectsService(Me)
        End Sub

    End Class

    ''' <summary>
    ''' One service of the Gemini web services; Proxy is the proxy its requests go through (Nothing: none).
    ''' </summary>
    Public MustInherit Class GeminiService

        Private ReadOnly m_objManager As ServiceManager

        Public Property Proxy As IWebProxy

        Friend Sub New(ByVal objManager As ServiceManager)
            m_objManager = objManager
        End Sub

        ''' <summary>
        ''' Sends objBody (if any) to the service and reads its answer as a T; an empty answer is Nothing.
        ''' </summary>
        Protected Function Request(Of T)(ByVal strMethod As String, ByVal strPath As String, ByVal objBody As Object) As T
            Dim objRequest As HttpWebRequest = CType(WebRequest.Create(m_objManager.m_strURL & "/webservices/" & strPath), HttpWebRequest)
            objRequest.Method = strMethod
            objRequest.Proxy = Me.Proxy
            If m_objManager.m_blnWindowsAuthentication Then
                objRequest.UseDefaultCredentials = True
            Else
                objRequest.Headers(HttpRequestHeader.Authorization) = "Basic " & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(m_objManager.m_strUserName & ":" & m_objManager.m_strPassword))
            End If
            If objBody IsNot Nothing Then
                objRequest.ContentType = "text/xml; charset=utf-8"
                Using objStream As Stream = objRequest.GetRequestStream
                    Call New XmlSerializer(objBody.GetType).Serialize(objStream, objBody)
                End Using
            End If
            Try
                Using objResponse As WebResponse = objRequest.GetResponse, objStream As Stream = objResponse.GetResponseStream
                    If objResponse.ContentLength = 0 Then Return Nothing
                    Return CType(New XmlSerializer(GetType(T)).Deserialize(objStream), T)
                End Using
            Catch ex As WebException When ex.Response IsNot Nothing AndAlso CType(ex.Response, HttpWebResponse).StatusCode = HttpStatusCode.InternalServerError
                Using objReader As New StreamReader(ex.Response.GetResponseStream)
                    Throw New InvalidOperationException(objReader.ReadToEnd, ex)
                End Using
            End Try
        End Function

    End Class

    Public Class UsersService
        Inherits GeminiService

        Friend Sub New(ByVal objManager As ServiceManager)
            MyBase.New(objManager)
        End Sub

        ''' <summary>
        ''' The user the service recognises by the manager's credentials.
        ''' </summary>
        Public Function WhoAmI() As UserEN
            Return Request(Of UserEN)("GET", "users/whoami", Nothing)
        End Function

    End Class

    Public Class IssuesService
        Inherits GeminiService

        Friend Sub New(ByVal objManager As ServiceManager)
            MyBase.New(objManager)
        End Sub

        ''' <summary>
        ''' Creates the issue and returns it as stored, with its new IssueID.
        ''' </summary>
        Public Function CreatePartialIssue(ByVal objIssue As IssueEN) As IssueEN
            Return Request(Of IssueEN)("POST", "issues", objIssue)
        End Function

        ''' <summary>
        ''' The issue, or Nothing when there is none with this id.
        ''' </summary>
        Public Function GetIssue(ByVal intIssueID As Integer) As IssueEN
            Return Request(Of IssueEN)("GET", "issues/" & intIssueID, Nothing)
        End Function

        Public Function CreateAttachment(ByVal intIssueID As Integer, ByVal objFile As FileEN) As FileEN
            Return Request(Of FileEN)("POST", "issues/" & intIssueID & "/attachments", objFile)
        End Function

        ''' <summary>
        ''' Adds the comment, and its Attachment if it has one, to the issue.
        ''' </summary>
        Public Function CreateComment(ByVal intIssueID As Integer, ByVal objComment As IssueCommentEN) As IssueCommentEN
            Return Request(Of IssueCommentEN)("POST", "issues/" & intIssueID & "/comments", objComment)
        End Function

    End Class

    Public Class ProjectsService
        Inherits GeminiService

        Friend Sub New(ByVal objManager As ServiceManager)
            MyBase.New(objManager)
        End Sub

        Public Function GetProjects() As ProjectEN()
            Return Request(Of ProjectEN())("GET", "projects", Nothing)
        End Function

        Public Function GetIssueTypes() As IssueTypeEN()
            Return Request(Of IssueTypeEN())("GET", "issuetypes", Nothing)
        End Function

    End Class

End Namespace
