Partial Public Class JiraSoapServiceService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getComment(ByVal in0 As String, ByVal in1 As Long) As <System.Xml.Serialization.SoapElementAttribute("getCommentReturn")> RemoteComment
        ' Invoke finds the web method by this name and matches the array to its parameters by
        ' position, so the order and count must match this function's parameter list. A SOAP fault
        ' returned by the server is thrown here as an exception.
        Dim results() As Object = Me.Invoke("getComment", New Object() {in0, in1})
        ' The return value is in the first slot of the reply array. CType passes a Nothing reply
        ' through unchanged and throws if the reply is of another type.
        Return CType(results(0),RemoteComment)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCommentAsync(ByVal in0 As String, ByVal in1 As Long)
        ' With Nothing as userState, a handler cannot tell this call apart from other pending
        ' calls of the same operation.
        Me.getCommentAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCommentAsync(ByVal in0 As String, ByVal in1 As Long, ByVal userState As Object)
        ' The callback delegate is built on first use and cached, so later calls reuse the same
        ' instance instead of allocating a new one.
        If (Me.getCommentOperationCompleted Is Nothing) Then
            Me.getCommentOperationCompleted = AddressOf Me.OngetCommentOperationCompleted
        End If
        ' This returns at once. The outcome, including any fault, arrives only through the
        ' completion callback and is never thrown from this line.
        Me.InvokeAsync("getComment", New Object() {in0, in1}, Me.getCommentOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' This runs once for every finished call of this operation, whether it succeeded, failed or
    ''' was cancelled.
    ''' </summary>
    Private Sub OngetCommentOperationCompleted(ByVal arg As Object)
        ' If no handler is attached, the reply is dropped, so a failed call goes unnoticed.
        If (Not (Me.getCommentCompletedEvent) Is Nothing) Then
            ' The protocol always hands its own InvokeCompletedEventArgs to this callback, so the
            ' cast holds.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Handlers run on the synchronization context captured when InvokeAsync was called, so
            ' a call started on a form's thread completes on that thread.
            RaiseEvent getCommentCompleted(Me, New getCommentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function createGroup(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteUser) As <System.Xml.Serialization.SoapElementAttribute("createGroupReturn")> RemoteGroup
        ' in2 is serialized as a RemoteUser object. Passing Nothing sends an empty element and
        ' leaves it to the server to accept or reject.
        Dim results() As Object = Me.Invoke("createGroup", New Object() {in0, in1, in2})
        Return CType(results(0),RemoteGroup)
    End Function
    
    '''<remarks/>
    Public Overloads Sub createGroupAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteUser)
        ' Every overload without userState funnels into the four-argument form, so only one code
        ' path starts the request.
        Me.createGroupAsync(in0, in1, in2, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub createGroupAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteUser, ByVal userState As Object)
        If (Me.createGroupOperationCompleted Is Nothing) Then
            Me.createGroupOperationCompleted = AddressOf Me.OncreateGroupOperationCompleted
        End If
        ' Several createGroup calls may be pending at once, and each completes separately through
        ' the shared cached delegate.
        Me.InvokeAsync("createGroup", New Object() {in0, in1, in2}, Me.createGroupOperationCompleted, userState)
    End Sub
    
    Private Sub OncreateGroupOperationCompleted(ByVal arg As Object)
        If (Not (Me.createGroupCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled are passed on exactly as received, so handlers must check them
            ' before reading the result.
            RaiseEvent createGroupCompleted(Me, New createGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getServerInfo(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getServerInfoReturn")> RemoteServerInfo
        ' This operation takes a single argument, so the array has one element.
        Dim results() As Object = Me.Invoke("getServerInfo", New Object() {in0})
        Return CType(results(0),RemoteServerInfo)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getServerInfoAsync(ByVal in0 As String)
        Me.getServerInfoAsync(in0, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getServerInfoAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getServerInfoOperationCompleted Is Nothing) Then
            Me.getServerInfoOperationCompleted = AddressOf Me.OngetServerInfoOperationCompleted
        End If
        Me.InvokeAsync("getServerInfo", New Object() {in0}, Me.getServerInfoOperationCompleted, userState)
    End Sub
    
    Private Sub OngetServerInfoOperationCompleted(ByVal arg As Object)
        If (Not (Me.getServerInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A fault from an asynchronous call shows up in invokeArgs.Error and is never thrown
            ' on this path.
            RaiseEvent getServerInfoCompleted(Me, New getServerInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getGroup(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getGroupReturn")> RemoteGroup
        Dim results() As Object = Me.Invoke("getGroup", New Object() {in0, in1})
        Return CType(results(0),RemoteGroup)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getGroupAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getGroupAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getGroupAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getGroupOperationCompleted Is Nothing) Then
            Me.getGroupOperationCompleted = AddressOf Me.OngetGroupOperationCompleted
        End If
        ' The argument order here must match the order used by the synchronous getGroup.
        Me.InvokeAsync("getGroup", New Object() {in0, in1}, Me.getGroupOperationCompleted, userState)
    End Sub
    
    Private Sub OngetGroupOperationCompleted(ByVal arg As Object)
        If (Not (Me.getGroupCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getGroupCompleted(Me, New getGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function login(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("loginReturn")> String
        Dim results() As Object = Me.Invoke("login", New Object() {in0, in1})
        ' A Nothing reply comes back as Nothing instead of an empty string, so callers should test
        ' for Nothing before using the result.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub loginAsync(ByVal in0 As String, ByVal in1 As String)
        Me.loginAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub loginAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.loginOperationCompleted Is Nothing) Then
            Me.loginOperationCompleted = AddressOf Me.OnloginOperationCompleted
        End If
        ' Login follows the same event pattern, so code that waits for loginCompleted must
        ' subscribe before this call returns a result.
        Me.InvokeAsync("login", New Object() {in0, in1}, Me.loginOperationCompleted, userState)
    End Sub
    
    Private Sub OnloginOperationCompleted(ByVal arg As Object)
        If (Not (Me.loginCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent loginCompleted(Me, New loginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getUser(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getUserReturn")> RemoteUser
        Dim results() As Object = Me.Invoke("getUser", New Object() {in0, in1})
        ' The reply is deserialized into a RemoteUser. A missing user may come back as Nothing or
        ' as a fault, depending on the server.
        Return CType(results(0),RemoteUser)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getUserAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getUserAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getUserAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getUserOperationCompleted Is Nothing) Then
            Me.getUserOperationCompleted = AddressOf Me.OngetUserOperationCompleted
        End If
        ' userState travels unchanged to the loginCompleted and getUserCompleted handlers and is
        ' never sent to the server.
        Me.InvokeAsync("getUser", New Object() {in0, in1}, Me.getUserOperationCompleted, userState)
    End Sub
    
    Private Sub OngetUserOperationCompleted(ByVal arg As Object)
        If (Not (Me.getUserCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getUserCompleted(Me, New getUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
