Imports System.ComponentModel
Imports System.IO
Imports MELVANIA.Core.Output

''' <summary>
''' Behind the licence check (a design-time licence context, as in the forms designer), with a temp AppDataPath, the
''' stand-in server on a free port of 127.0.0.1, and the Jira add-in in the loader's list, where the send dialogs
''' look it up.
''' </summary>
Public Class JiraFixture
    Implements IDisposable

    Public Const USER As String = "tester"
    Public Const PASSWORD As String = "secret"

    Private ReadOnly m_objServer As Global.StandInServer.StandInServer

    Public ReadOnly Property BaseUrl As String
    Public ReadOnly Property DataFolder As String
    Public ReadOnly Property AddIn As MELVANIA.Output.V2.IOutputAddIn

    Public Sub New()
        LicenseManager.CurrentContext = New Design.DesigntimeLicenseContext()
        Dim strAppDataPath As String = Path.Combine(Path.GetTempPath, "jira-tests-" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(strAppDataPath)
        ApplicationHelper.InitApplication(Nothing, New Version(1, 0), strAppDataPath, String.Empty)

        Dim objProbe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        objProbe.Start()
        Dim intPort As Integer = CType(objProbe.LocalEndpoint, Net.IPEndPoint).Port
        objProbe.Stop()
        DataFolder = strAppDataPath & "server"
        m_objServer = New Global.StandInServer.StandInServer(New Global.StandInServer.ServerSettings({"--port", CStr(intPort), "--data", DataFolder, "--user", USER, "--password", PASSWORD}))
        m_objServer.Start()
        BaseUrl = "http://127.0.0.1:" & intPort

        ' Under the test host there is no entry assembly, so the loader stops before its plug-in folder and keeps its
        ' list empty; the add-in is put in that list as the loader would put it there.
        Dim objList As OutputAddInList
        Try
            objList = OutputLoader.GetAddInList()
        Catch ex As NullReferenceException
            objList = OutputLoader.GetAddInList()
        End Try
        AddIn = New OutputAddInJira
        If objList(AddIn.ID) Is Nothing Then objList.Add(AddIn)
    End Sub

    ''' <summary>
    ''' A URL from which the client reaches the stand-in's route. The client puts the hidden path prefix
    ''' (GetString(15846)) between the output's URL and the route, so from the output's own URL it reaches no route;
    ''' this URL ends in the route and a query, so what the client appends lands in the query string.
    ''' </summary>
    Public Function ApiUrl(ByVal strRoute As String) As String
        Return BaseUrl & "/rest/api/2/" & strRoute & If(strRoute.Contains("?"), "&", "?") & "x="
    End Function

    ''' <summary>
    ''' Creates an issue straight through the REST API (the client's own request body is hidden text) and returns its key.
    ''' </summary>
    Public Function CreateIssue(ByVal strProjectKey As String, ByVal strSummary As String) As String
        Using objClient As New Net.WebClient
            objClient.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(Text.Encoding.ASCII.GetBytes(USER & ":" & PASSWORD)))
            objClient.Headers.Add("Content-Type", "application/json")
            Dim strAnswer As String = objClient.UploadString(BaseUrl & "/rest/api/2/issue", "{""fields"":{""project"":{""key"":""" & strProjectKey & """},""issuetype"":{""id"":""1""},""summary"":""" & strSummary & """}}")
            Return Text.RegularExpressions.Regex.Match(strAnswer, """key"":""([^""]+)""").Groups(1).Value
        End Using
    End Function

    ''' <summary>
    ''' Calls one of JiraRestClient's shared methods; its ByRef results come back in objArgs.
    ''' </summary>
    Public Shared Function Client(ByVal strMethod As String, ByVal objArgs() As Object) As Object
        Dim objType As Type = GetType(OutputJira).Assembly.GetType("Jira.JiraRestClient")
        Return objType.GetMethod(strMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, objArgs)
    End Function

    Public Shared Function JiraResult(ByVal strName As String) As Object
        Return [Enum].Parse(GetType(OutputJira).Assembly.GetType("Jira.JiraRestClient+JiraResult"), strName)
    End Function

    ''' <summary>
    ''' Runs objAction while a timer on this thread hands each dialog that opens to objOnDialog.
    ''' </summary>
    Public Shared Sub WithDialog(ByVal objOnDialog As Action(Of Form), ByVal objAction As Action)
        Using objTimer As New Timer With {.Interval = 100}
            AddHandler objTimer.Tick, Sub()
                                          For Each objForm As Form In Application.OpenForms
                                              If objForm.Visible AndAlso objForm.Modal Then
                                                  objTimer.Stop()
                                                  objOnDialog(objForm)
                                                  Exit For
                                              End If
                                          Next
                                      End Sub
            objTimer.Start()
            objAction()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_objServer.Stop()
    End Sub

End Class
