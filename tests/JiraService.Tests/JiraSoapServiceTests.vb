''' <summary>
''' The Jira SOAP client library (002) against the stand-in server, as its example uses it.
''' </summary>
Public Class JiraSoapServiceTests
    Implements IClassFixture(Of StandInServerFixture)

    Private ReadOnly m_objService As JiraSoapServiceService
    Private ReadOnly m_objServer As StandInServerFixture

    Public Sub New(ByVal objServer As StandInServerFixture)
        m_objServer = objServer
        m_objService = New JiraSoapServiceService()
        ' The fixture's BaseUrl has no closing slash, so the SOAP path is appended with its own
        ' leading slash. xunit builds a new instance for each test but shares one fixture, so
        ' every test talks to the same server through a fresh proxy.
        m_objService.Url = objServer.BaseUrl & "/rpc/soap/jirasoapservice-v2"
    End Sub

    <Fact>
    Public Sub Login_ThenServerInfoAndIssueTypes()
        Dim strToken As String = m_objService.login(StandInServerFixture.USER, StandInServerFixture.PASSWORD)
        Assert.False(String.IsNullOrEmpty(strToken))

        Dim objInfo As RemoteServerInfo = m_objService.getServerInfo(strToken)
        Assert.Equal(New Uri(m_objService.Url).GetLeftPart(UriPartial.Authority), objInfo.baseUrl)
        Assert.False(String.IsNullOrEmpty(objInfo.version))
        Assert.NotNull(objInfo.serverTime)

        Dim objTypes() As RemoteIssueType = m_objService.getIssueTypes(strToken)
        Assert.Contains(objTypes, Function(t) t.name = "Bug" AndAlso Not t.subTask AndAlso t.id <> "")
        Assert.Contains(objTypes, Function(t) t.subTask)
    End Sub

    <Fact>
    Public Sub AddAttachmentsToIssue_SendsTheBytesAsJiraTakesThem()
        Dim strToken As String = m_objService.login(StandInServerFixture.USER, StandInServerFixture.PASSWORD)
        ' The proxy takes signed bytes. The bit pattern of -2 is the unsigned byte 254, so the
        ' stored file must read 1, 254, 3 and not lose or shift the negative value.
        Assert.True(m_objService.addAttachmentsToIssue(strToken, "DEMO-1", {"shot.png"}, New SByte() {1, -2, 3}))
        Assert.Equal(New Byte() {1, 254, 3}, File.ReadAllBytes(Path.Combine(m_objServer.DataFolder, "jirasoap", "DEMO-1", "shot.png")))
    End Sub

    <Fact>
    Public Sub Login_WrongPassword_GivesFault()
        ' A rejected login must reach the caller as a SOAP fault, with the server's text carried
        ' in the exception message.
        Dim ex = Assert.Throws(Of Web.Services.Protocols.SoapException)(
            Function() m_objService.login(StandInServerFixture.USER, "wrong"))
        Assert.Contains("wrong user name or password", ex.Message)
    End Sub
End Class
