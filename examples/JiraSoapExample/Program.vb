' Example of the Jira SOAP client library (002): logs in, prints the server info and the issue
' types. Usage: JiraSoapExample <service url> <user> <password>, e.g.
' http://127.0.0.1:8080/rpc/soap/jirasoapservice-v2 against the stand-in server (stubs/Server).
Module Program

    Function Main(ByVal args() As String) As Integer
        ' Fewer than three arguments print the usage to standard error and return exit code 2; any
        ' extra arguments are ignored.
        If args.Length < 3 Then
            Console.Error.WriteLine("Usage: JiraSoapExample <service url> <user> <password>")
            Return 2
        End If
        Dim objService As New JiraSoapServiceService()
        objService.Url = args(0)
        Try
            ' login returns a token that each later call passes as its first argument.
            Dim strToken As String = objService.login(args(1), args(2))
            Console.WriteLine("Logged in as " & args(1))

            Dim objInfo As RemoteServerInfo = objService.getServerInfo(strToken)
            Console.WriteLine("Server:  " & objInfo.baseUrl)
            Console.WriteLine("Version: " & objInfo.version & " (build " & objInfo.buildNumber & ", " & objInfo.edition & ")")
            Console.WriteLine("Built:   " & CStr(objInfo.buildDate))
            ' serverTime may be Nothing, so the time line is printed only when it is set.
            If objInfo.serverTime IsNot Nothing Then
                Console.WriteLine("Time:    " & objInfo.serverTime.serverTime & " " & objInfo.serverTime.timeZoneId)
            End If

            Console.WriteLine("Issue types:")
            For Each objType As RemoteIssueType In objService.getIssueTypes(strToken)
                ' Sub-task types get " (sub-task)" after their name.
                Console.WriteLine("  " & objType.id & "  " & objType.name & If(objType.subTask, " (sub-task)", "") & ": " & objType.description)
            Next
            Return 0
        Catch ex As Web.Services.Protocols.SoapException
            Console.WriteLine("SOAP fault: " & ex.Message)
            Return 1
        End Try
    End Function
End Module
