' Stand-in server: one HttpListener on 127.0.0.1 that answers the project's clients in place of
' the services they call, so that runs and tests need nothing outside this machine. It takes
' --port N --data DIR --user U --password P, accepts only that user and password, and hands
' each request to the handler of the service its path names.
Module Program

    Private m_strUser As String
    Private m_strPassword As String
    Private m_objJiraSoap As JiraSoapHandler

    Function Main(ByVal args() As String) As Integer
        Dim objArgs As New Dictionary(Of String, String)
        For intIndex As Integer = 0 To args.Length - 2 Step 2
            objArgs(args(intIndex)) = args(intIndex + 1)
        Next
        For Each strName As String In New String() {"--port", "--data", "--user", "--password"}
            If Not objArgs.ContainsKey(strName) Then
                Console.Error.WriteLine("Usage: MELVANIA.StandInServer --port N --data DIR --user U --password P")
                Return 2
            End If
        Next
        m_strUser = objArgs("--user")
        m_strPassword = objArgs("--password")
        Directory.CreateDirectory(objArgs("--data"))
        m_objJiraSoap = New JiraSoapHandler(objArgs("--data"))

        Dim objListener As New HttpListener()
        objListener.Prefixes.Add("http://127.0.0.1:" & objArgs("--port") & "/")
        objListener.Start()
        Console.WriteLine("Listening on http://127.0.0.1:" & objArgs("--port") & "/")
        Do
            Dim objContext As HttpListenerContext = objListener.GetContext()
            Threading.ThreadPool.QueueUserWorkItem(AddressOf HandleRequest, objContext)
        Loop
    End Function

    Private Sub HandleRequest(ByVal objState As Object)
        Dim objContext As HttpListenerContext = CType(objState, HttpListenerContext)
        Try
            If objContext.Request.Url.AbsolutePath.Contains("/rpc/soap/") Then
                m_objJiraSoap.Handle(objContext, m_strUser, m_strPassword)
            Else
                objContext.Response.StatusCode = 404
            End If
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
            objContext.Response.StatusCode = 500
        Finally
            objContext.Response.Close()
        End Try
    End Sub
End Module
