''' <summary>
''' Starts the stand-in server (stubs/Server) on a free port of 127.0.0.1 with its own data folder,
''' and stops it when the tests are done.
''' </summary>
Public Class StandInServerFixture
    Implements IDisposable

    Public Const USER As String = "tester"
    Public Const PASSWORD As String = "secret"

    Private ReadOnly m_objProcess As Process

    Public ReadOnly Property BaseUrl As String

    Public ReadOnly Property DataFolder As String

    Public Sub New()
        Dim intPort As Integer = StandIn.GetFreePort()
        DataFolder = Path.Combine(Path.GetTempPath(), "standin-" & Guid.NewGuid().ToString("N"))
        Dim strExe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MELVANIA.StandInServer.exe")
        Dim strArgs As String = String.Format("--port {0} --data ""{1}"" --user {2} --password {3}", intPort, DataFolder, USER, PASSWORD)
        Dim objStart As New ProcessStartInfo(strExe, strArgs)
        If Type.GetType("Mono.Runtime") IsNot Nothing Then objStart = New ProcessStartInfo("mono", """" & strExe & """ " & strArgs)
        objStart.UseShellExecute = False
        objStart.RedirectStandardOutput = True
        m_objProcess = Process.Start(objStart)
        ' The server writes its first line once it listens.
        If m_objProcess.StandardOutput.ReadLine() Is Nothing Then Throw New InvalidOperationException("The stand-in server did not start.")
        BaseUrl = "http://127.0.0.1:" & intPort
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not m_objProcess.HasExited Then m_objProcess.Kill()
        m_objProcess.Dispose()
        If Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
    End Sub
End Class
