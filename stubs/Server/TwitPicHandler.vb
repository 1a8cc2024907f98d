' Stand-in for TwitPic's upload API with a Twitter user name and password (api/uploadAndPost), as the TwitPic add-in
' (007) sends it: a multipart/form-data POST of media, username, password and message. It checks the credentials
' the server was started with, keeps the image and its message in the data folder (TwitPic\<id>.<ext>, <id>.txt)
' and answers TwitPic's XML: rsp with mediaid and mediaurl, or rsp stat="fail" with err code and msg
' (1001 wrong user name or password, 1002 no image, 1003 not an image, 1004 larger than 4 MB).
' GET twitpic/<id> (the mediaurl) shows the image.
Imports System.Net
Imports System.Text.RegularExpressions

Public Class TwitPicHandler
    Inherits Handler

    Private Const PATH_PREFIX As String = "/twitpic/"
    Private Const MAX_IMAGE_SIZE As Integer = 4 * 1024 * 1024

    Private ReadOnly m_objLock As New Object

    Public Sub New(objSettings As ServerSettings)
        MyBase.New(objSettings)
    End Sub

    Private ReadOnly Property Folder As String
        Get
            Return IO.Path.Combine(Settings.DataFolder, "TwitPic")
        End Get
    End Property

    Public Overrides Function TryHandle(objContext As HttpListenerContext) As Boolean
        Dim strPath As String = objContext.Request.Url.AbsolutePath
        If Not strPath.StartsWith(PATH_PREFIX, StringComparison.OrdinalIgnoreCase) Then Return False

        If objContext.Request.HttpMethod = "POST" AndAlso strPath.Equals(PATH_PREFIX & "api/uploadAndPost", StringComparison.OrdinalIgnoreCase) Then
            Upload(objContext)
        Else
            Show(objContext, strPath.Substring(PATH_PREFIX.Length))
        End If
        Return True
    End Function

    Private Sub Upload(objContext As HttpListenerContext)
        Dim dicFields As New Dictionary(Of String, String)
        Dim objMedia As FormPart = Nothing

        For Each objPart As FormPart In If(ReadMultipart(objContext), New List(Of FormPart))
            If objPart.Name = "media" Then
                objMedia = objPart
            Else
                dicFields(objPart.Name) = objPart.Text
            End If
        Next

        If Not dicFields.ContainsKey("username") OrElse dicFields("username") <> Settings.User OrElse
           Not dicFields.ContainsKey("password") OrElse dicFields("password") <> Settings.Password Then
            Fail(objContext, 1001, "Invalid twitter username or password")
        ElseIf objMedia Is Nothing OrElse objMedia.Content.Length = 0 Then
            Fail(objContext, 1002, "Image not found")
        ElseIf Not Regex.IsMatch(objMedia.Headers, "Content-Type:\s*image/", RegexOptions.IgnoreCase) Then
            Fail(objContext, 1003, "Invalid image type")
        ElseIf objMedia.Content.Length > MAX_IMAGE_SIZE Then
            Fail(objContext, 1004, "Image larger than 4MB")
        Else
            Dim strExtension As String = IO.Path.GetExtension(objMedia.FileName)
            Dim strId As String
            SyncLock m_objLock
                IO.Directory.CreateDirectory(Folder)
                strId = (IO.Directory.GetFiles(Folder, "*.txt").Length + 1).ToString
                Save("TwitPic", strId & strExtension, objMedia.Content)
                Save("TwitPic", strId & ".txt", dicFields("username") & vbLf & If(dicFields.ContainsKey("message"), dicFields("message"), String.Empty))
            End SyncLock
            Dim xdocAnswer As New XDocument(New XElement("rsp", New XAttribute("status", "ok"),
                                                         New XElement("mediaid", strId),
                                                         New XElement("mediaurl", Settings.BaseUrl & PATH_PREFIX.Substring(1) & strId)))
            Respond(objContext, 200, "text/xml; charset=utf-8", "<?xml version=""1.0"" encoding=""UTF-8""?>" & xdocAnswer.ToString)
        End If
    End Sub

    Private Shared Sub Fail(objContext As HttpListenerContext, intCode As Integer, strMessage As String)
        Dim xdocAnswer As New XDocument(New XElement("rsp", New XAttribute("stat", "fail"),
                                                     New XElement("err", New XAttribute("code", intCode), New XAttribute("msg", strMessage))))
        Respond(objContext, 200, "text/xml; charset=utf-8", "<?xml version=""1.0"" encoding=""UTF-8""?>" & xdocAnswer.ToString)
    End Sub

    ''' <summary>
    ''' Shows the image of one item: the page that mediaurl names.
    ''' </summary>
    Private Sub Show(objContext As HttpListenerContext, strId As String)
        Dim strImage As String = Nothing
        If IO.Directory.Exists(Folder) AndAlso Regex.IsMatch(strId, "^\w+$") Then
            strImage = IO.Directory.GetFiles(Folder, strId & ".*").FirstOrDefault(Function(strFile) Not strFile.EndsWith(".txt"))
        End If
        If strImage Is Nothing Then
            Respond(objContext, 404, "text/plain", "No such image: " & strId)
            Return
        End If
        Dim strType As String = IO.Path.GetExtension(strImage).TrimStart("."c).ToLowerInvariant
        Respond(objContext, 200, "image/" & If(strType = "jpg", "jpeg", strType), IO.File.ReadAllBytes(strImage))
    End Sub

End Class
