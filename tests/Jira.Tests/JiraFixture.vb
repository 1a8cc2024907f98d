Imports System.ComponentModel
Imports System.IO
Imports MELVANIA.Core.Output

''' <summary>
''' Stands where the host stands, behind the licence check as tests do: the add-ins deployed in AppData\Plugins\ and
''' loaded through OutputLoader, the stand-in server on a free port of 127.0.0.1, and a way to answer the dialogs.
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
        ApplicationHelper.InitApplication(Nothing, New Version(1, 0), Path.Combine(Path.GetDirectoryName(GetType(JiraFixture).Assembly.Location), "AppData") & Path.DirectorySeparatorChar, String.Empty)

        DataFolder = Path.Combine(Path.GetTempPath, "jira-tests-" & Guid.NewGuid.ToString("N"))
        BaseUrl = StandIn.StartServer(DataFolder, USER, PASSWORD, m_objServer)

        For Each objAddIn As MELVANIA.Output.V2.IOutputAddIn In OutputLoader.GetAddInList()
            If objAddIn.Name = "Jira" Then AddIn = objAddIn
        Next
    End Sub

    ''' <summary>
    ''' An output of the add-in as saved settings give it, with fixed credentials and the last project WEB, issue type 3
    ''' and issue number 7.
    ''' </summary>
    Public Function GetOutput(ByVal strURL As String, ByVal strPassword As String) As IOutput
        Dim objValues As New OutputValueCollection
        objValues.Add(New OutputValue("URL", strURL))
        objValues.Add(New OutputValue("LoginType", CStr(CInt(enumLoginType.FixedCredentials))))
        objValues.Add(New OutputValue("UserName", USER))
        objValues.Add(New OutputValue("Password", CryptHelper.Encrypt(strPassword)))
        objValues.Add(New OutputValue("LastProjectKey", "WEB"))
        objValues.Add(New OutputValue("LastIssueTypeID", "3"))
        objValues.Add(New OutputValue("LastIssueID", "7"))
        Return AddIn.DeserializeOutput(objValues)
    End Function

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
    ''' Calls one of the add-in's JiraRestClient methods; its ByRef results come back in objArgs.
    ''' </summary>
    Public Function Client(ByVal strMethod As String, ByVal objArgs() As Object) As Object
        Dim objType As Type = AddIn.OutputType.Assembly.GetType("MELVANIA.Output.Outputs.Jira.JiraRestClient")
        Return objType.GetMethod(strMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, objArgs)
    End Function

    Public Function JiraResult(ByVal strName As String) As Object
        Return [Enum].Parse(AddIn.OutputType.Assembly.GetType("MELVANIA.Output.Outputs.Jira.JiraRestClient+JiraResult"), strName)
    End Function

    ''' <summary>
    ''' Runs objAction while a timer on this thread hands the first dialog that opens to objOnDialog.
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
