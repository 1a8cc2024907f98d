' Stand-in server for the services the project's clients call, which can't be had here: the shared services and
' the issue trackers and image services of the add-ins. One HttpListener on 127.0.0.1; each service is a handler
' of its own that answers what the project's client sends, checks the credentials given on the command line, keeps
' what it is sent and writes it into the data folder.
' Usage: MELVANIA.StandInServer.exe --port 8085 --data <folder> --user <name> --password <password>
Imports System.Net

Public Module Program

    Public Sub Main(strArgs As String())
        Dim objSettings As New ServerSettings(strArgs)
        Dim objServer As New StandInServer(objSettings)
        objServer.Start()
        Console.WriteLine("Stand-in server listening on " & objSettings.BaseUrl & " (data: " & objSettings.DataFolder & ")")
        Console.Out.Flush()
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module

Public Class ServerSettings
    Public ReadOnly Property Port As Integer = 8085
    Public ReadOnly Property DataFolder As String = IO.Path.Combine(IO.Path.GetTempPath, "melvania-server")
    Public ReadOnly Property User As String = "user"
    Public ReadOnly Property Password As String = "password"

    Public Sub New(strArgs As String())
        For intIndex As Integer = 0 To strArgs.Length - 2 Step 2
            Select Case strArgs(intIndex)
                Case "--port" : Port = CInt(strArgs(intIndex + 1))
                Case "--data" : DataFolder = strArgs(intIndex + 1)
                Case "--user" : User = strArgs(intIndex + 1)
                Case "--password" : Password = strArgs(intIndex + 1)
            End Select
        Next
        IO.Directory.CreateDirectory(DataFolder)
    End Sub

    Public ReadOnly Property BaseUrl As String
        Get
            Return "http://127.0.0.1:" & Port & "/"
        End Get
    End Property
End Class

''' <summary>
''' Listens on 127.0.0.1 and hands each request to the first handler that takes it, one request at a time.
''' </summary>
Public Class StandInServer

    Private ReadOnly m_objListener As New HttpListener
    Private ReadOnly m_lstHandlers As New List(Of Handler)

    Public Sub New(objSettings As ServerSettings)
        m_objListener.Prefixes.Add(objSettings.BaseUrl)
        m_lstHandlers.Add(New SharedServicesHandler(objSettings))
        m_lstHandlers.Add(New JiraSoapHandler(objSettings))
        m_lstHandlers.Add(New BugTrackerNetHandler(objSettings))
        m_lstHandlers.Add(New DoneDoneHandler(objSettings))
        m_lstHandlers.Add(New JiraRestHandler(objSettings))
        m_lstHandlers.Add(New YouTrackHandler(objSettings))
        m_lstHandlers.Add(New TwitPicHandler(objSettings))
        m_lstHandlers.Add(New GeminiHandler(objSettings))
    End Sub

    Public Sub Start()
        m_objListener.Start()
        Dim objThread As New Threading.Thread(AddressOf Listen)
        objThread.IsBackground = True
        objThread.Start()
    End Sub

    Public Sub [Stop]()
        m_objListener.Close()
    End Sub

    Private Sub Listen()
        While m_objListener.IsListening
            Dim objContext As HttpListenerContext
            Try
                objContext = m_objListener.GetContext()
            Catch ex As Exception
                Exit While
            End Try
            Try
                Dim blnHandled As Boolean = False
                For Each objHandler As Handler In m_lstHandlers
                    If objHandler.TryHandle(objContext) Then
                        blnHandled = True
                        Exit For
                    End If
                Next
                If Not blnHandled Then Handler.Respond(objContext, 404, "text/plain", "Not found: " & objContext.Request.Url.AbsolutePath)
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString)
                Try
                    Handler.Respond(objContext, 500, "text/plain", ex.Message)
                Catch
                End Try
            End Try
        End While
    End Sub

End Class

''' <summary>
''' One service of the stand-in server.
''' </summary>
Public MustInherit Class Handler

    Protected ReadOnly Settings As ServerSettings

    Protected Sub New(objSettings As ServerSettings)
        Settings = objSettings
    End Sub

    ''' <summary>
    ''' Answers the request and returns True when it belongs to this service.
    ''' </summary>
    Public MustOverride Function TryHandle(objContext As HttpListenerContext) As Boolean

    Public Shared Function ReadBody(objContext As HttpListenerContext) As Byte()
        Using objStream As New IO.MemoryStream
            objContext.Request.InputStream.CopyTo(objStream)
            Return objStream.ToArray
        End Using
    End Function

    Public Shared Function ReadText(objContext As HttpListenerContext) As String
        Return Text.Encoding.UTF8.GetString(ReadBody(objContext))
    End Function

    ''' <summary>
    ''' True when the request carries Basic authentication with the user and password the server was started with.
    ''' </summary>
    Protected Function IsBasicAuthorized(objContext As HttpListenerContext) As Boolean
        Dim strHeader As String = objContext.Request.Headers("Authorization")
        If strHeader Is Nothing OrElse Not strHeader.StartsWith("Basic ") Then Return False
        Try
            Return Text.Encoding.UTF8.GetString(Convert.FromBase64String(strHeader.Substring(6).Trim)) = Settings.User & ":" & Settings.Password
        Catch ex As FormatException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' One part of a multipart/form-data body: a field, or a file when FileName is not Nothing.
    ''' </summary>
    Public Class FormPart
        Public Name As String
        Public FileName As String
        Public Headers As String
        Public Content As Byte()

        Public ReadOnly Property Text As String
            Get
                Return System.Text.Encoding.UTF8.GetString(Content)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The parts of a multipart/form-data body; Nothing when the request is not one. The body is read as Latin-1,
    ''' which keeps every byte as one character, so file bytes come back unchanged.
    ''' </summary>
    Public Shared Function ReadMultipart(objContext As HttpListenerContext) As List(Of FormPart)
        Dim objBoundary As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(If(objContext.Request.ContentType, String.Empty), "^multipart/form-data;.*boundary=""?([^"";]+)")
        If Not objBoundary.Success Then Return Nothing
        Dim objLatin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)
        Dim lstParts As New List(Of FormPart)
        For Each strPart As String In objLatin1.GetString(ReadBody(objContext)).Split({"--" & objBoundary.Groups(1).Value}, StringSplitOptions.None)
            Dim intHeaderEnd As Integer = strPart.IndexOf(vbCrLf & vbCrLf)
            If intHeaderEnd < 0 Then Continue For
            Dim strHeaders As String = strPart.Substring(0, intHeaderEnd)
            Dim strContent As String = strPart.Substring(intHeaderEnd + 4)
            If strContent.EndsWith(vbCrLf) Then strContent = strContent.Substring(0, strContent.Length - 2)
            Dim objFileName As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(strHeaders, "\bfilename=""([^""]*)""")
            lstParts.Add(New FormPart With {.Name = Text.RegularExpressions.Regex.Match(strHeaders, "\bname=""([^""]*)""").Groups(1).Value,
                                            .FileName = If(objFileName.Success, objFileName.Groups(1).Value, Nothing),
                                            .Headers = strHeaders, .Content = objLatin1.GetBytes(strContent)})
        Next
        Return lstParts
    End Function

    Public Shared Sub Respond(objContext As HttpListenerContext, intStatus As Integer, strContentType As String, strText As String)
        Respond(objContext, intStatus, strContentType, Text.Encoding.UTF8.GetBytes(strText))
    End Sub

    Public Shared Sub Respond(objContext As HttpListenerContext, intStatus As Integer, strContentType As String, bytContent As Byte())
        objContext.Response.StatusCode = intStatus
        objContext.Response.ContentType = strContentType
        objContext.Response.ContentLength64 = bytContent.Length
        objContext.Response.OutputStream.Write(bytContent, 0, bytContent.Length)
        objContext.Response.Close()
    End Sub

    ''' <summary>
    ''' Writes what the server received into its data folder, under a name of its own.
    ''' </summary>
    Protected Function Save(strFolder As String, strFileName As String, bytContent As Byte()) As String
        Dim strPath As String = IO.Path.Combine(Settings.DataFolder, strFolder)
        IO.Directory.CreateDirectory(strPath)
        strPath = IO.Path.Combine(strPath, IO.Path.GetFileName(strFileName))
        IO.File.WriteAllBytes(strPath, bytContent)
        Return strPath
    End Function

    Protected Function Save(strFolder As String, strFileName As String, strText As String) As String
        Return Save(strFolder, strFileName, Text.Encoding.UTF8.GetBytes(strText))
    End Function

End Class
