Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class JiraSoapServiceService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' The empty first argument sends no SOAPAction value, and the request and response
    ''' namespaces differ, so both must match what the server uses or the call fails to
    ''' serialize or to read the reply.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function hasPermissionToUpdateWorklog(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("hasPermissionToUpdateWorklogReturn")> Boolean
        ' Arguments go into the envelope in array order, so in0 and in1 must stay in this
        ' order to match the service's parameter order.
        Dim results() As Object = Me.Invoke("hasPermissionToUpdateWorklog", New Object() {in0, in1})
        ' Invoke returns one slot per return or out value, and this method has only the
        ' return, so slot 0 holds it; it blocks the calling thread until the reply arrives and
        ' turns a server fault into an exception.
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub hasPermissionToUpdateWorklogAsync(ByVal in0 As String, ByVal in1 As String)
        ' Passing Nothing as userState leaves the caller no value to tell this call apart from
        ' others when the event fires.
        Me.hasPermissionToUpdateWorklogAsync(in0, in1, Nothing)
    End Sub
    
    ''' <summary>
    ''' userState is handed back in the completion arguments, which lets a handler tell
    ''' overlapping calls apart and lets CancelAsync target one call.
    ''' </summary>
    Public Overloads Sub hasPermissionToUpdateWorklogAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        ' The callback delegate is created on the first async call and then reused, so
        ' repeated calls allocate nothing new.
        If (Me.hasPermissionToUpdateWorklogOperationCompleted Is Nothing) Then
            Me.hasPermissionToUpdateWorklogOperationCompleted = AddressOf Me.OnhasPermissionToUpdateWorklogOperationCompleted
        End If
        ' InvokeAsync returns at once, and the completion callback runs through the
        ' synchronization context captured here, so on a Windows Forms UI thread the handler
        ' runs on that thread.
        Me.InvokeAsync("hasPermissionToUpdateWorklog", New Object() {in0, in1}, Me.hasPermissionToUpdateWorklogOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The argument is always the InvokeCompletedEventArgs built by InvokeAsync, so the CType
    ''' below cannot fail for calls started by this class.
    ''' </summary>
    Private Sub OnhasPermissionToUpdateWorklogOperationCompleted(ByVal arg As Object)
        ' This tests the event's hidden backing field, so when no handler is attached the
        ' result is dropped without building event arguments.
        If (Not (Me.hasPermissionToUpdateWorklogCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The raw results array, the error, the cancelled flag and the caller's userState
            ' pass through unchanged, so a failed call still raises the event and carries its
            ' exception in Error.
            RaiseEvent hasPermissionToUpdateWorklogCompleted(Me, New hasPermissionToUpdateWorklogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getNotificationSchemes(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getNotificationSchemesReturn")> RemoteScheme()
        Dim results() As Object = Me.Invoke("getNotificationSchemes", New Object() {in0})
        ' The array comes straight from deserialization, and nothing here replaces Nothing
        ' with an empty array, so callers must check for both.
        Return CType(results(0),RemoteScheme())
    End Function
    
    Public Overloads Sub getNotificationSchemesAsync(ByVal in0 As String)
        Me.getNotificationSchemesAsync(in0, Nothing)
    End Sub
    
    Public Overloads Sub getNotificationSchemesAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getNotificationSchemesOperationCompleted Is Nothing) Then
            Me.getNotificationSchemesOperationCompleted = AddressOf Me.OngetNotificationSchemesOperationCompleted
        End If
        ' The argument array must match the synchronous call exactly, because both serialize
        ' through the same method metadata.
        Me.InvokeAsync("getNotificationSchemes", New Object() {in0}, Me.getNotificationSchemesOperationCompleted, userState)
    End Sub
    
    Private Sub OngetNotificationSchemesOperationCompleted(ByVal arg As Object)
        If (Not (Me.getNotificationSchemesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getNotificationSchemesCompleted(Me, New getNotificationSchemesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getPermissionSchemes(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getPermissionSchemesReturn")> RemotePermissionScheme()
        Dim results() As Object = Me.Invoke("getPermissionSchemes", New Object() {in0})
        Return CType(results(0),RemotePermissionScheme())
    End Function
    
    Public Overloads Sub getPermissionSchemesAsync(ByVal in0 As String)
        Me.getPermissionSchemesAsync(in0, Nothing)
    End Sub
    
    Public Overloads Sub getPermissionSchemesAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getPermissionSchemesOperationCompleted Is Nothing) Then
            Me.getPermissionSchemesOperationCompleted = AddressOf Me.OngetPermissionSchemesOperationCompleted
        End If
        Me.InvokeAsync("getPermissionSchemes", New Object() {in0}, Me.getPermissionSchemesOperationCompleted, userState)
    End Sub
    
    Private Sub OngetPermissionSchemesOperationCompleted(ByVal arg As Object)
        If (Not (Me.getPermissionSchemesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getPermissionSchemesCompleted(Me, New getPermissionSchemesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function createPermissionScheme(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String) As <System.Xml.Serialization.SoapElementAttribute("createPermissionSchemeReturn")> RemotePermissionScheme
        Dim results() As Object = Me.Invoke("createPermissionScheme", New Object() {in0, in1, in2})
        Return CType(results(0),RemotePermissionScheme)
    End Function
    
    Public Overloads Sub createPermissionSchemeAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String)
        Me.createPermissionSchemeAsync(in0, in1, in2, Nothing)
    End Sub
    
    Public Overloads Sub createPermissionSchemeAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal userState As Object)
        If (Me.createPermissionSchemeOperationCompleted Is Nothing) Then
            Me.createPermissionSchemeOperationCompleted = AddressOf Me.OncreatePermissionSchemeOperationCompleted
        End If
        ' The three strings go in the same order as in createPermissionScheme, and each is
        ' sent as a separate string parameter.
        Me.InvokeAsync("createPermissionScheme", New Object() {in0, in1, in2}, Me.createPermissionSchemeOperationCompleted, userState)
    End Sub
    
    Private Sub OncreatePermissionSchemeOperationCompleted(ByVal arg As Object)
        If (Not (Me.createPermissionSchemeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent createPermissionSchemeCompleted(Me, New createPermissionSchemeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This operation returns nothing, so the Invoke result is ignored and only a fault can
    ''' signal failure.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub deletePermissionScheme(ByVal in0 As String, ByVal in1 As String)
        Me.Invoke("deletePermissionScheme", New Object() {in0, in1})
    End Sub
    
    Public Overloads Sub deletePermissionSchemeAsync(ByVal in0 As String, ByVal in1 As String)
        Me.deletePermissionSchemeAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub deletePermissionSchemeAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.deletePermissionSchemeOperationCompleted Is Nothing) Then
            Me.deletePermissionSchemeOperationCompleted = AddressOf Me.OndeletePermissionSchemeOperationCompleted
        End If
        ' The same two arguments go in the same order as in the synchronous
        ' deletePermissionScheme.
        Me.InvokeAsync("deletePermissionScheme", New Object() {in0, in1}, Me.deletePermissionSchemeOperationCompleted, userState)
    End Sub
    
    Private Sub OndeletePermissionSchemeOperationCompleted(ByVal arg As Object)
        If (Not (Me.deletePermissionSchemeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' With no return value there is no typed result, so plain AsyncCompletedEventArgs
            ' carry only the error, the cancel flag and the userState.
            RaiseEvent deletePermissionSchemeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The scheme, permission and entity objects are serialized whole into the request, so
    ''' every field they carry is sent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function addPermissionTo(ByVal in0 As String, ByVal in1 As RemotePermissionScheme, ByVal in2 As RemotePermission, ByVal in3 As RemoteEntity) As <System.Xml.Serialization.SoapElementAttribute("addPermissionToReturn")> RemotePermissionScheme
        Dim results() As Object = Me.Invoke("addPermissionTo", New Object() {in0, in1, in2, in3})
        ' The reply is a scheme object read from the response, and it is separate from the in1
        ' instance that was sent.
        Return CType(results(0),RemotePermissionScheme)
    End Function
    
    Public Overloads Sub addPermissionToAsync(ByVal in0 As String, ByVal in1 As RemotePermissionScheme, ByVal in2 As RemotePermission, ByVal in3 As RemoteEntity)
        Me.addPermissionToAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    Public Overloads Sub addPermissionToAsync(ByVal in0 As String, ByVal in1 As RemotePermissionScheme, ByVal in2 As RemotePermission, ByVal in3 As RemoteEntity, ByVal userState As Object)
        If (Me.addPermissionToOperationCompleted Is Nothing) Then
            Me.addPermissionToOperationCompleted = AddressOf Me.OnaddPermissionToOperationCompleted
        End If
        Me.InvokeAsync("addPermissionTo", New Object() {in0, in1, in2, in3}, Me.addPermissionToOperationCompleted, userState)
    End Sub
    
    Private Sub OnaddPermissionToOperationCompleted(ByVal arg As Object)
        If (Not (Me.addPermissionToCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent addPermissionToCompleted(Me, New addPermissionToCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function deletePermissionFrom(ByVal in0 As String, ByVal in1 As RemotePermissionScheme, ByVal in2 As RemotePermission, ByVal in3 As RemoteEntity) As <System.Xml.Serialization.SoapElementAttribute("deletePermissionFromReturn")> RemotePermissionScheme
        ' The argument order is the same as in addPermissionTo, and the reply is again the
        ' scheme as read back from the server.
        Dim results() As Object = Me.Invoke("deletePermissionFrom", New Object() {in0, in1, in2, in3})
        Return CType(results(0),RemotePermissionScheme)
    End Function
    
    Public Overloads Sub deletePermissionFromAsync(ByVal in0 As String, ByVal in1 As RemotePermissionScheme, ByVal in2 As RemotePermission, ByVal in3 As RemoteEntity)
        Me.deletePermissionFromAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    Public Overloads Sub deletePermissionFromAsync(ByVal in0 As String, ByVal in1 As RemotePermissionScheme, ByVal in2 As RemotePermission, ByVal in3 As RemoteEntity, ByVal userState As Object)
        If (Me.deletePermissionFromOperationCompleted Is Nothing) Then
            Me.deletePermissionFromOperationCompleted = AddressOf Me.OndeletePermissionFromOperationCompleted
        End If
        Me.InvokeAsync("deletePermissionFrom", New Object() {in0, in1, in2, in3}, Me.deletePermissionFromOperationCompleted, userState)
    End Sub
    
    Private Sub OndeletePermissionFromOperationCompleted(ByVal arg As Object)
        If (Not (Me.deletePermissionFromCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent deletePermissionFromCompleted(Me, New deletePermissionFromCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getAllPermissions(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getAllPermissionsReturn")> RemotePermission()
        Dim results() As Object = Me.Invoke("getAllPermissions", New Object() {in0})
        Return CType(results(0),RemotePermission())
    End Function
    
    Public Overloads Sub getAllPermissionsAsync(ByVal in0 As String)
        Me.getAllPermissionsAsync(in0, Nothing)
    End Sub
    
    Public Overloads Sub getAllPermissionsAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getAllPermissionsOperationCompleted Is Nothing) Then
            Me.getAllPermissionsOperationCompleted = AddressOf Me.OngetAllPermissionsOperationCompleted
        End If
        Me.InvokeAsync("getAllPermissions", New Object() {in0}, Me.getAllPermissionsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetAllPermissionsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getAllPermissionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getAllPermissionsCompleted(Me, New getAllPermissionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssueCountForFilter(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getIssueCountForFilterReturn")> Long
        Dim results() As Object = Me.Invoke("getIssueCountForFilter", New Object() {in0, in1})
        ' CType unboxes the value from slot 0, and with Option Strict Off a Nothing there
        ' becomes 0 instead of raising an error.
        Return CType(results(0),Long)
    End Function
    
    Public Overloads Sub getIssueCountForFilterAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getIssueCountForFilterAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub getIssueCountForFilterAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getIssueCountForFilterOperationCompleted Is Nothing) Then
            Me.getIssueCountForFilterOperationCompleted = AddressOf Me.OngetIssueCountForFilterOperationCompleted
        End If
        ' The argument order is the same as in the synchronous count call, and the Long result
        ' reaches the handler inside the results array.
        Me.InvokeAsync("getIssueCountForFilter", New Object() {in0, in1}, Me.getIssueCountForFilterOperationCompleted, userState)
    End Sub
    
    Private Sub OngetIssueCountForFilterOperationCompleted(ByVal arg As Object)
        If (Not (Me.getIssueCountForFilterCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getIssueCountForFilterCompleted(Me, New getIssueCountForFilterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssuesFromTextSearch(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getIssuesFromTextSearchReturn")> RemoteIssue()
        Dim results() As Object = Me.Invoke("getIssuesFromTextSearch", New Object() {in0, in1})
        ' The issue array is returned as deserialized, with no filtering or sorting in this
        ' method.
        Return CType(results(0),RemoteIssue())
    End Function
    
    Public Overloads Sub getIssuesFromTextSearchAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getIssuesFromTextSearchAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub getIssuesFromTextSearchAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getIssuesFromTextSearchOperationCompleted Is Nothing) Then
            Me.getIssuesFromTextSearchOperationCompleted = AddressOf Me.OngetIssuesFromTextSearchOperationCompleted
        End If
        Me.InvokeAsync("getIssuesFromTextSearch", New Object() {in0, in1}, Me.getIssuesFromTextSearchOperationCompleted, userState)
    End Sub
    
    Private Sub OngetIssuesFromTextSearchOperationCompleted(ByVal arg As Object)
        If (Not (Me.getIssuesFromTextSearchCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getIssuesFromTextSearchCompleted(Me, New getIssuesFromTextSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' in1 is a String array sent as a SOAP array, and in3 is an Integer, so the four
    ''' parameters must keep this order and these types.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssuesFromTextSearchWithProject(ByVal in0 As String, ByVal in1() As String, ByVal in2 As String, ByVal in3 As Integer) As <System.Xml.Serialization.SoapElementAttribute("getIssuesFromTextSearchWithProjectReturn")> RemoteIssue()
        ' The whole in1 array is placed in one slot of the argument array, and the serializer
        ' turns it into one array parameter.
        Dim results() As Object = Me.Invoke("getIssuesFromTextSearchWithProject", New Object() {in0, in1, in2, in3})
        Return CType(results(0),RemoteIssue())
    End Function
    
    Public Overloads Sub getIssuesFromTextSearchWithProjectAsync(ByVal in0 As String, ByVal in1() As String, ByVal in2 As String, ByVal in3 As Integer)
        Me.getIssuesFromTextSearchWithProjectAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    Public Overloads Sub getIssuesFromTextSearchWithProjectAsync(ByVal in0 As String, ByVal in1() As String, ByVal in2 As String, ByVal in3 As Integer, ByVal userState As Object)
        If (Me.getIssuesFromTextSearchWithProjectOperationCompleted Is Nothing) Then
            Me.getIssuesFromTextSearchWithProjectOperationCompleted = AddressOf Me.OngetIssuesFromTextSearchWithProjectOperationCompleted
        End If
        ' The project array is passed by reference in the argument array, so changing it
        ' before the request is serialized changes what is sent.
        Me.InvokeAsync("getIssuesFromTextSearchWithProject", New Object() {in0, in1, in2, in3}, Me.getIssuesFromTextSearchWithProjectOperationCompleted, userState)
    End Sub
    
    Private Sub OngetIssuesFromTextSearchWithProjectOperationCompleted(ByVal arg As Object)
        If (Not (Me.getIssuesFromTextSearchWithProjectCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getIssuesFromTextSearchWithProjectCompleted(Me, New getIssuesFromTextSearchWithProjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' No value is returned, so completion without an exception is the only sign the call
    ''' succeeded.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub deleteUser(ByVal in0 As String, ByVal in1 As String)
        Me.Invoke("deleteUser", New Object() {in0, in1})
    End Sub
    
    Public Overloads Sub deleteUserAsync(ByVal in0 As String, ByVal in1 As String)
        ' This overload passes Nothing as userState, the same as the other short async
        ' overloads.
        Me.deleteUserAsync(in0, in1, Nothing)
    End Sub
    
End Class
