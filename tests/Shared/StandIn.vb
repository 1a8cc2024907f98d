''' <summary>
''' Shared by the test projects (linked into each): the stand-in server started in the test's own process on a free
''' port of 127.0.0.1.
''' </summary>
Public Module StandIn

    Public Function GetFreePort() As Integer
        Dim objListener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        objListener.Start()
        Dim intPort As Integer = CType(objListener.LocalEndpoint, Net.IPEndPoint).Port
        objListener.Stop()
        Return intPort
    End Function

    ''' <summary>
    ''' Starts the stand-in server with its data folder and the credentials it accepts; returns its address,
    ''' http://127.0.0.1:&lt;port&gt; (without a closing slash).
    ''' </summary>
    Public Function StartServer(strDataFolder As String, strUser As String, strPassword As String, ByRef objServer As Global.StandInServer.StandInServer) As String
        Dim intPort As Integer = GetFreePort()
        objServer = New Global.StandInServer.StandInServer(New Global.StandInServer.ServerSettings({"--port", CStr(intPort), "--data", strDataFolder, "--user", strUser, "--password", strPassword}))
        objServer.Start()
        Return "http://127.0.0.1:" & intPort
    End Function

End Module
