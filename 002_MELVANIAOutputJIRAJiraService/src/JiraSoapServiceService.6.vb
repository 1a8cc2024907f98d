Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class JiraSoapServiceService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' This is an RPC-style call. RequestNamespace qualifies the outgoing message element, and
    ''' ResponseNamespace is the one the serializer expects on the reply. Either must match what
    ''' the service actually reads and writes, or the call fails.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Function isProjectRoleNameUnique(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("isProjectRoleNameUniqueReturn")> Boolean
        ' The Object array is sent positionally as in0, in1, so its order must match the
        ' parameter list exactly. A SOAP fault from the server is thrown here as an exception
        ' rather than returned as a value.
        Dim results() As Object = Me.Invoke("isProjectRoleNameUnique", New Object() {in0, in1})
        ' The single return value sits at index 0 of the results array.
        Return CType(results(0),Boolean)
    End Function
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub isProjectRoleNameUniqueAsync(ByVal in0 As String, ByVal in1 As String)
        ' Passing Nothing as userState means this call cannot be singled out later by
        ' CancelAsync.
        Me.isProjectRoleNameUniqueAsync(in0, in1, Nothing)
    End Sub
    
    ''' <summary>
    ''' The base class tracks and cancels pending calls by a non-null userState. Such a value
    ''' must therefore differ from the userState of any other call on this proxy that is still
    ''' running.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub isProjectRoleNameUniqueAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        ' Only the first asynchronous call builds the callback; later calls reuse the cached
        ' delegate.
        If (Me.isProjectRoleNameUniqueOperationCompleted Is Nothing) Then
            Me.isProjectRoleNameUniqueOperationCompleted = AddressOf Me.OnisProjectRoleNameUniqueOperationCompleted
        End If
        ' This returns at once. The outcome, including any error, arrives only through
        ' isProjectRoleNameUniqueCompleted, never as an exception thrown from this call.
        Me.InvokeAsync("isProjectRoleNameUnique", New Object() {in0, in1}, Me.isProjectRoleNameUniqueOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs when InvokeAsync finishes, whether the call ended with a result, an error or a
    ''' cancellation.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OnisProjectRoleNameUniqueOperationCompleted(ByVal arg As Object)
        ' isProjectRoleNameUniqueCompletedEvent is the backing field Visual Basic declares for
        ' the event. When it is Nothing, nobody has subscribed, so the outcome is dropped
        ' without building event arguments.
        If (Not (Me.isProjectRoleNameUniqueCompletedEvent) Is Nothing) Then
            ' InvokeAsync hands this callback an InvokeCompletedEventArgs, so the cast holds
            ' for calls started by the overload above.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results is passed through so the typed arguments can expose the Boolean. A
            ' handler should check Error and Cancelled before relying on that value, because
            ' Results carries no valid answer after a failure.
            RaiseEvent isProjectRoleNameUniqueCompleted(Me, New isProjectRoleNameUniqueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Sub addActorsToProjectRole(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As RemoteProject, ByVal in4 As String)
        ' The operation returns nothing and the results array is ignored. Success is known
        ' only by the absence of an exception.
        Me.Invoke("addActorsToProjectRole", New Object() {in0, in1, in2, in3, in4})
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub addActorsToProjectRoleAsync(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As RemoteProject, ByVal in4 As String)
        Me.addActorsToProjectRoleAsync(in0, in1, in2, in3, in4, Nothing)
    End Sub
    
    ''' <summary>
    ''' Asynchronous form of addActorsToProjectRole. The userState rules of the other async
    ''' overloads apply here too.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub addActorsToProjectRoleAsync(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As RemoteProject, ByVal in4 As String, ByVal userState As Object)
        If (Me.addActorsToProjectRoleOperationCompleted Is Nothing) Then
            Me.addActorsToProjectRoleOperationCompleted = AddressOf Me.OnaddActorsToProjectRoleOperationCompleted
        End If
        ' All five arguments go in signature order, with in1 sent as a string array.
        ' Reordering them would send values under the wrong parameter names.
        Me.InvokeAsync("addActorsToProjectRole", New Object() {in0, in1, in2, in3, in4}, Me.addActorsToProjectRoleOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OnaddActorsToProjectRoleOperationCompleted(ByVal arg As Object)
        If (Not (Me.addActorsToProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Operations without a return value have no result to carry. They raise plain
            ' AsyncCompletedEventArgs, and the Results array is dropped.
            RaiseEvent addActorsToProjectRoleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Sub removeActorsFromProjectRole(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As RemoteProject, ByVal in4 As String)
        ' This has the same five-argument shape as addActorsToProjectRole; only the operation
        ' name differs. A mistyped name here would apply the opposite change on the server
        ' without any compile-time error.
        Me.Invoke("removeActorsFromProjectRole", New Object() {in0, in1, in2, in3, in4})
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub removeActorsFromProjectRoleAsync(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As RemoteProject, ByVal in4 As String)
        Me.removeActorsFromProjectRoleAsync(in0, in1, in2, in3, in4, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub removeActorsFromProjectRoleAsync(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As RemoteProject, ByVal in4 As String, ByVal userState As Object)
        If (Me.removeActorsFromProjectRoleOperationCompleted Is Nothing) Then
            Me.removeActorsFromProjectRoleOperationCompleted = AddressOf Me.OnremoveActorsFromProjectRoleOperationCompleted
        End If
        Me.InvokeAsync("removeActorsFromProjectRole", New Object() {in0, in1, in2, in3, in4}, Me.removeActorsFromProjectRoleOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OnremoveActorsFromProjectRoleOperationCompleted(ByVal arg As Object)
        If (Not (Me.removeActorsFromProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Only Error, Cancelled and UserState reach the handler, so Error is the sole way
            ' to learn that the removal failed.
            RaiseEvent removeActorsFromProjectRoleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Sub addDefaultActorsToProjectRole(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As String)
        ' The default-actor operations take no RemoteProject and send four arguments. They
        ' cannot share the argument layout of the per-project calls.
        Me.Invoke("addDefaultActorsToProjectRole", New Object() {in0, in1, in2, in3})
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub addDefaultActorsToProjectRoleAsync(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As String)
        Me.addDefaultActorsToProjectRoleAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub addDefaultActorsToProjectRoleAsync(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As String, ByVal userState As Object)
        If (Me.addDefaultActorsToProjectRoleOperationCompleted Is Nothing) Then
            Me.addDefaultActorsToProjectRoleOperationCompleted = AddressOf Me.OnaddDefaultActorsToProjectRoleOperationCompleted
        End If
        Me.InvokeAsync("addDefaultActorsToProjectRole", New Object() {in0, in1, in2, in3}, Me.addDefaultActorsToProjectRoleOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OnaddDefaultActorsToProjectRoleOperationCompleted(ByVal arg As Object)
        If (Not (Me.addDefaultActorsToProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent addDefaultActorsToProjectRoleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Sub removeDefaultActorsFromProjectRole(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As String)
        ' Mirrors addDefaultActorsToProjectRole with the same four arguments in the same
        ' order.
        Me.Invoke("removeDefaultActorsFromProjectRole", New Object() {in0, in1, in2, in3})
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub removeDefaultActorsFromProjectRoleAsync(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As String)
        Me.removeDefaultActorsFromProjectRoleAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub removeDefaultActorsFromProjectRoleAsync(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As String, ByVal userState As Object)
        If (Me.removeDefaultActorsFromProjectRoleOperationCompleted Is Nothing) Then
            Me.removeDefaultActorsFromProjectRoleOperationCompleted = AddressOf Me.OnremoveDefaultActorsFromProjectRoleOperationCompleted
        End If
        Me.InvokeAsync("removeDefaultActorsFromProjectRole", New Object() {in0, in1, in2, in3}, Me.removeDefaultActorsFromProjectRoleOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OnremoveDefaultActorsFromProjectRoleOperationCompleted(ByVal arg As Object)
        If (Not (Me.removeDefaultActorsFromProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent removeDefaultActorsFromProjectRoleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Function getAssociatedNotificationSchemes(ByVal in0 As String, ByVal in1 As RemoteProjectRole) As <System.Xml.Serialization.SoapElementAttribute("getAssociatedNotificationSchemesReturn")> RemoteScheme()
        ' CType passes Nothing through unchanged. If the reply carries no array, this returns
        ' Nothing rather than an empty array, so callers that loop over the result need to
        ' allow for that.
        Dim results() As Object = Me.Invoke("getAssociatedNotificationSchemes", New Object() {in0, in1})
        Return CType(results(0),RemoteScheme())
    End Function
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getAssociatedNotificationSchemesAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole)
        Me.getAssociatedNotificationSchemesAsync(in0, in1, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getAssociatedNotificationSchemesAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal userState As Object)
        If (Me.getAssociatedNotificationSchemesOperationCompleted Is Nothing) Then
            Me.getAssociatedNotificationSchemesOperationCompleted = AddressOf Me.OngetAssociatedNotificationSchemesOperationCompleted
        End If
        Me.InvokeAsync("getAssociatedNotificationSchemes", New Object() {in0, in1}, Me.getAssociatedNotificationSchemesOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OngetAssociatedNotificationSchemesOperationCompleted(ByVal arg As Object)
        If (Not (Me.getAssociatedNotificationSchemesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results is forwarded so the typed arguments can expose the RemoteScheme array.
            ' After an error or cancellation that array is not valid.
            RaiseEvent getAssociatedNotificationSchemesCompleted(Me, New getAssociatedNotificationSchemesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Function getAssociatedPermissionSchemes(ByVal in0 As String, ByVal in1 As RemoteProjectRole) As <System.Xml.Serialization.SoapElementAttribute("getAssociatedPermissionSchemesReturn")> RemoteScheme()
        ' Same request shape as getAssociatedNotificationSchemes. The two differ only in
        ' operation name and in which schemes the service returns.
        Dim results() As Object = Me.Invoke("getAssociatedPermissionSchemes", New Object() {in0, in1})
        ' As with the notification schemes, a reply without an array comes back as Nothing
        ' here.
        Return CType(results(0),RemoteScheme())
    End Function
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getAssociatedPermissionSchemesAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole)
        Me.getAssociatedPermissionSchemesAsync(in0, in1, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getAssociatedPermissionSchemesAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal userState As Object)
        If (Me.getAssociatedPermissionSchemesOperationCompleted Is Nothing) Then
            Me.getAssociatedPermissionSchemesOperationCompleted = AddressOf Me.OngetAssociatedPermissionSchemesOperationCompleted
        End If
        Me.InvokeAsync("getAssociatedPermissionSchemes", New Object() {in0, in1}, Me.getAssociatedPermissionSchemesOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OngetAssociatedPermissionSchemesOperationCompleted(ByVal arg As Object)
        If (Not (Me.getAssociatedPermissionSchemesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getAssociatedPermissionSchemesCompleted(Me, New getAssociatedPermissionSchemesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Function getCustomFields(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getCustomFieldsReturn")> RemoteField()
        ' getCustomFields sends only in0, so its argument array has a single element.
        Dim results() As Object = Me.Invoke("getCustomFields", New Object() {in0})
        ' The result is cast to RemoteField(); a missing array yields Nothing, not an empty
        ' array.
        Return CType(results(0),RemoteField())
    End Function
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getCustomFieldsAsync(ByVal in0 As String)
        Me.getCustomFieldsAsync(in0, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getCustomFieldsAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getCustomFieldsOperationCompleted Is Nothing) Then
            Me.getCustomFieldsOperationCompleted = AddressOf Me.OngetCustomFieldsOperationCompleted
        End If
        Me.InvokeAsync("getCustomFields", New Object() {in0}, Me.getCustomFieldsOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OngetCustomFieldsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getCustomFieldsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCustomFieldsCompleted(Me, New getCustomFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Function getComments(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getCommentsReturn")> RemoteComment()
        ' Two string arguments are sent in order; swapping in0 and in1 sends each value under
        ' the other parameter name.
        Dim results() As Object = Me.Invoke("getComments", New Object() {in0, in1})
        ' A reply without an array gives Nothing here, so callers should check before
        ' iterating over the comments.
        Return CType(results(0),RemoteComment())
    End Function
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getCommentsAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getCommentsAsync(in0, in1, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getCommentsAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getCommentsOperationCompleted Is Nothing) Then
            Me.getCommentsOperationCompleted = AddressOf Me.OngetCommentsOperationCompleted
        End If
        Me.InvokeAsync("getComments", New Object() {in0, in1}, Me.getCommentsOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OngetCommentsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getCommentsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCommentsCompleted(Me, New getCommentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Function getFavouriteFilters(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getFavouriteFiltersReturn")> RemoteFilter()
        ' Only in0 is sent; the service decides whose favourite filters are returned.
        Dim results() As Object = Me.Invoke("getFavouriteFilters", New Object() {in0})
        ' As with the other list calls, a missing array yields Nothing.
        Return CType(results(0),RemoteFilter())
    End Function
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getFavouriteFiltersAsync(ByVal in0 As String)
        Me.getFavouriteFiltersAsync(in0, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getFavouriteFiltersAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getFavouriteFiltersOperationCompleted Is Nothing) Then
            Me.getFavouriteFiltersOperationCompleted = AddressOf Me.OngetFavouriteFiltersOperationCompleted
        End If
        Me.InvokeAsync("getFavouriteFilters", New Object() {in0}, Me.getFavouriteFiltersOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OngetFavouriteFiltersOperationCompleted(ByVal arg As Object)
        If (Not (Me.getFavouriteFiltersCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getFavouriteFiltersCompleted(Me, New getFavouriteFiltersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Sub archiveVersion(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As Boolean)
        ' The Boolean in3 is serialized as a SOAP boolean alongside the three strings. The
        ' call returns nothing, so only an exception signals failure.
        Me.Invoke("archiveVersion", New Object() {in0, in1, in2, in3})
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub archiveVersionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As Boolean)
        Me.archiveVersionAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub archiveVersionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As Boolean, ByVal userState As Object)
        If (Me.archiveVersionOperationCompleted Is Nothing) Then
            Me.archiveVersionOperationCompleted = AddressOf Me.OnarchiveVersionOperationCompleted
        End If
        ' The outcome arrives only through archiveVersionCompleted. Without a subscriber, a
        ' failed archive goes unreported.
        Me.InvokeAsync("archiveVersion", New Object() {in0, in1, in2, in3}, Me.archiveVersionOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OnarchiveVersionOperationCompleted(ByVal arg As Object)
        If (Not (Me.archiveVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Like the other calls without a return value, this carries just Error, Cancelled
            ' and UserState.
            RaiseEvent archiveVersionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Function getVersions(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getVersionsReturn")> RemoteVersion()
        ' Two string arguments are sent in order. The reply is expected as an array of
        ' RemoteVersion.
        Dim results() As Object = Me.Invoke("getVersions", New Object() {in0, in1})
        ' A reply without an array gives Nothing here rather than an empty array.
        Return CType(results(0),RemoteVersion())
    End Function
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getVersionsAsync(ByVal in0 As String, ByVal in1 As String)
        ' Passes Nothing as userState, so this call cannot be cancelled individually through
        ' CancelAsync.
        Me.getVersionsAsync(in0, in1, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getVersionsAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getVersionsOperationCompleted Is Nothing) Then
            Me.getVersionsOperationCompleted = AddressOf Me.OngetVersionsOperationCompleted
        End If
        Me.InvokeAsync("getVersions", New Object() {in0, in1}, Me.getVersionsOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OngetVersionsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getVersionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getVersionsCompleted(Me, New getVersionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
