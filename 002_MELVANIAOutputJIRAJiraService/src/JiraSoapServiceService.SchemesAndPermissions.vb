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
    ''' NoInlining keeps the JIT from inlining this method. The SoapRpc attribute sends an empty
    ''' SOAPAction and names separate request and response namespaces. The SoapElement attribute on
    ''' the return type names the reply element that fills the RemoteScheme array.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Function getAssociatedNotificationSchemes(ByVal in0 As String, ByVal in1 As RemoteProjectRole) As <System.Xml.Serialization.SoapElementAttribute("getAssociatedNotificationSchemesReturn")> RemoteScheme()
        ' CType passes Nothing through unchanged. If the reply carries no array, this returns
        ' Nothing rather than an empty array, so callers that loop over the result need to
        ' allow for that.
        Dim results() As Object = Me.Invoke("getAssociatedNotificationSchemes", New Object() {in0, in1})
        ' Invoke finds this method's SOAP metadata by the name it is given, so the string passed
        ' above must stay equal to this method's own name. The operation has one return part and
        ' no out parameters, so the array sits at index 0.
        Return CType(results(0),RemoteScheme())
    End Function
    
    ''' <summary>
    ''' This overload only supplies Nothing as userState and hands the call to the three-argument
    ''' overload, which does the work.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getAssociatedNotificationSchemesAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole)
        Me.getAssociatedNotificationSchemesAsync(in0, in1, Nothing)
    End Sub
    
    ''' <summary>
    ''' The call returns at once. The outcome is reported only through the
    ''' getAssociatedNotificationSchemesCompleted event, never as a return value or thrown exception
    ''' here.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getAssociatedNotificationSchemesAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal userState As Object)
        ' The completion delegate is created on first use and then reused for every later call, so
        ' many pending requests share one callback and are told apart only by their userState.
        If (Me.getAssociatedNotificationSchemesOperationCompleted Is Nothing) Then
            Me.getAssociatedNotificationSchemesOperationCompleted = AddressOf Me.OngetAssociatedNotificationSchemesOperationCompleted
        End If
        ' The base class tracks pending calls by userState, so a userState other than Nothing
        ' should differ from that of every other call still pending on this instance. CancelAsync
        ' picks a call out by that same value.
        Me.InvokeAsync("getAssociatedNotificationSchemes", New Object() {in0, in1}, Me.getAssociatedNotificationSchemesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' This is the callback handed to InvokeAsync. arg is the InvokeCompletedEventArgs the base
    ''' class built for one finished request.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OngetAssociatedNotificationSchemesOperationCompleted(ByVal arg As Object)
        ' getAssociatedNotificationSchemesCompletedEvent is the backing field of the event, so
        ' this test skips building event arguments while no handler is attached.
        If (Not (Me.getAssociatedNotificationSchemesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results is forwarded so the typed arguments can expose the RemoteScheme array.
            ' After an error or cancellation that array is not valid.
            RaiseEvent getAssociatedNotificationSchemesCompleted(Me, New getAssociatedNotificationSchemesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This carries the same attributes as getAssociatedNotificationSchemes. The two differ only in
    ''' operation name and reply element name, so a change to namespaces should be made to both.
    ''' </summary>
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
    
    ''' <summary>
    ''' As with the notification variant, the cached delegate and the userState rules apply per
    ''' operation. A pending permission-scheme call and a pending notification-scheme call may share
    ''' one userState only if CancelAsync never needs to tell them apart.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getAssociatedPermissionSchemesAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal userState As Object)
        If (Me.getAssociatedPermissionSchemesOperationCompleted Is Nothing) Then
            Me.getAssociatedPermissionSchemesOperationCompleted = AddressOf Me.OngetAssociatedPermissionSchemesOperationCompleted
        End If
        ' The argument array must keep in0 before in1, matching getAssociatedPermissionSchemes,
        ' because RPC parameters are sent by position.
        Me.InvokeAsync("getAssociatedPermissionSchemes", New Object() {in0, in1}, Me.getAssociatedPermissionSchemesOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OngetAssociatedPermissionSchemesOperationCompleted(ByVal arg As Object)
        If (Not (Me.getAssociatedPermissionSchemesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled pass through unchanged, so a handler sees the failure that the
            ' synchronous getAssociatedPermissionSchemes would have thrown from Invoke.
            RaiseEvent getAssociatedPermissionSchemesCompleted(Me, New getAssociatedPermissionSchemesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Unlike the two methods above, this one has no NoInlining attribute. It takes only the string
    ''' in0 and no project role.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getNotificationSchemes(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getNotificationSchemesReturn")> RemoteScheme()
        ' Invoke blocks the calling thread until the HTTP reply arrives or the Timeout set on the
        ' base class elapses. A timeout surfaces as an exception from Invoke, not as a Nothing
        ' result.
        Dim results() As Object = Me.Invoke("getNotificationSchemes", New Object() {in0})
        ' The array comes straight from deserialization, and nothing here replaces Nothing
        ' with an empty array, so callers must check for both.
        Return CType(results(0),RemoteScheme())
    End Function
    
    Public Overloads Sub getNotificationSchemesAsync(ByVal in0 As String)
        Me.getNotificationSchemesAsync(in0, Nothing)
    End Sub
    
    ''' <summary>
    ''' This is the only overload that starts the request; the one-argument form above forwards here
    ''' with Nothing as userState.
    ''' </summary>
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
            ' getNotificationSchemesCompletedEventArgs receives Results unread and takes the
            ' RemoteScheme array from it when a handler asks.
            RaiseEvent getNotificationSchemesCompleted(Me, New getNotificationSchemesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Unlike getNotificationSchemes, the reply is typed as RemotePermissionScheme elements rather
    ''' than RemoteScheme, and the element name comes from getPermissionSchemesReturn.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getPermissionSchemes(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getPermissionSchemesReturn")> RemotePermissionScheme()
        Dim results() As Object = Me.Invoke("getPermissionSchemes", New Object() {in0})
        ' The cast is straight to RemotePermissionScheme(), so the reply must deserialize to that
        ' exact array type for the cast to succeed.
        Return CType(results(0),RemotePermissionScheme())
    End Function
    
    Public Overloads Sub getPermissionSchemesAsync(ByVal in0 As String)
        Me.getPermissionSchemesAsync(in0, Nothing)
    End Sub
    
    Public Overloads Sub getPermissionSchemesAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getPermissionSchemesOperationCompleted Is Nothing) Then
            Me.getPermissionSchemesOperationCompleted = AddressOf Me.OngetPermissionSchemesOperationCompleted
        End If
        ' The asynchronous path sends the same one-element argument array as getPermissionSchemes,
        ' so the two stay interchangeable apart from how the result is delivered.
        Me.InvokeAsync("getPermissionSchemes", New Object() {in0}, Me.getPermissionSchemesOperationCompleted, userState)
    End Sub
    
    Private Sub OngetPermissionSchemesOperationCompleted(ByVal arg As Object)
        If (Not (Me.getPermissionSchemesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getPermissionSchemesCompleted(Me, New getPermissionSchemesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The three strings are sent by position as in0, in1 and in2. The reply is a single
    ''' RemotePermissionScheme, not an array.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function createPermissionScheme(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String) As <System.Xml.Serialization.SoapElementAttribute("createPermissionSchemeReturn")> RemotePermissionScheme
        Dim results() As Object = Me.Invoke("createPermissionScheme", New Object() {in0, in1, in2})
        ' The returned scheme is the one read back from the reply, so any values the server filled
        ' in appear only on this object.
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
            ' createPermissionSchemeCompletedEventArgs exposes the single created scheme from
            ' Results, unlike the array-returning operations above.
            RaiseEvent createPermissionSchemeCompleted(Me, New createPermissionSchemeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This operation returns nothing, so the Invoke result is ignored and only a fault can
    ''' signal failure.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub deletePermissionScheme(ByVal in0 As String, ByVal in1 As String)
        ' The object array from Invoke is discarded, because the operation has no return part to
        ' read.
        Me.Invoke("deletePermissionScheme", New Object() {in0, in1})
    End Sub
    
    Public Overloads Sub deletePermissionSchemeAsync(ByVal in0 As String, ByVal in1 As String)
        Me.deletePermissionSchemeAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub deletePermissionSchemeAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        ' The same lazy caching is used here as for the value-returning operations, even though
        ' the completion carries no result.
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
        ' Arguments are sent by position in the order in0, in1, in2, in3. Swapping the permission
        ' and entity objects would change what the server receives.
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
        ' in1, in2 and in3 are serialized when the request is built. Changes made to those objects
        ' after this call returns may not appear in the request.
        Me.InvokeAsync("addPermissionTo", New Object() {in0, in1, in2, in3}, Me.addPermissionToOperationCompleted, userState)
    End Sub
    
    Private Sub OnaddPermissionToOperationCompleted(ByVal arg As Object)
        If (Not (Me.addPermissionToCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' addPermissionToCompletedEventArgs takes the updated RemotePermissionScheme from
            ' Results, the asynchronous counterpart of the value returned by addPermissionTo.
            RaiseEvent addPermissionToCompleted(Me, New addPermissionToCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This has the same four-parameter signature and attributes as addPermissionTo. Only the
    ''' operation name and the reply element name deletePermissionFromReturn differ.
    ''' </summary>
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
        ' The operation name here must match the one in deletePermissionFrom. A mismatch would
        ' make the two paths call different server operations.
        Me.InvokeAsync("deletePermissionFrom", New Object() {in0, in1, in2, in3}, Me.deletePermissionFromOperationCompleted, userState)
    End Sub
    
    Private Sub OndeletePermissionFromOperationCompleted(ByVal arg As Object)
        If (Not (Me.deletePermissionFromCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The handler receives the scheme as read back after the removal, through
            ' deletePermissionFromCompletedEventArgs.
            RaiseEvent deletePermissionFromCompleted(Me, New deletePermissionFromCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' RemotePermission() here is the same element type that addPermissionTo and
    ''' deletePermissionFrom take as in2. Entries from this list can be passed to those two methods.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getAllPermissions(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getAllPermissionsReturn")> RemotePermission()
        Dim results() As Object = Me.Invoke("getAllPermissions", New Object() {in0})
        ' The whole list arrives in one reply. There is no paging here, so the array holds every
        ' permission the server sent.
        Return CType(results(0),RemotePermission())
    End Function
    
    Public Overloads Sub getAllPermissionsAsync(ByVal in0 As String)
        Me.getAllPermissionsAsync(in0, Nothing)
    End Sub
    
    Public Overloads Sub getAllPermissionsAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getAllPermissionsOperationCompleted Is Nothing) Then
            Me.getAllPermissionsOperationCompleted = AddressOf Me.OngetAllPermissionsOperationCompleted
        End If
        ' in0 is the only value sent, matching the single-argument array built by
        ' getAllPermissions.
        Me.InvokeAsync("getAllPermissions", New Object() {in0}, Me.getAllPermissionsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetAllPermissionsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getAllPermissionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getAllPermissionsCompleted(Me, New getAllPermissionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getSecuritySchemes(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getSecuritySchemesReturn")> RemoteScheme()
        ' The operation name comes from Localization.StringTable rather than a literal. Whatever
        ' GetString(6224) returns must equal this method's name for Invoke to find its SOAP
        ' metadata, and getSecuritySchemesAsync looks up the same key.
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6224), New Object() {in0})
        ' An empty or missing list of schemes comes back as a zero-length array or as Nothing,
        ' and callers must handle both.
        Return CType(results(0),RemoteScheme())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getSecuritySchemesAsync(ByVal in0 As String)
        ' Nothing as userState means this request cannot be singled out later by CancelAsync.
        Me.getSecuritySchemesAsync(in0, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getSecuritySchemesAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getSecuritySchemesOperationCompleted Is Nothing) Then
            Me.getSecuritySchemesOperationCompleted = AddressOf Me.OngetSecuritySchemesOperationCompleted
        End If
        ' This uses the same key 6224 as getSecuritySchemes. Changing one key without the other
        ' would send the two paths to different operations or make the metadata lookup fail.
        Me.InvokeAsync(Localization.StringTable.GetString(6224), New Object() {in0}, Me.getSecuritySchemesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The parameter is named e here instead of arg, but it receives the same
    ''' InvokeCompletedEventArgs from the base class as the other callbacks.
    ''' </summary>
    Private Sub OngetSecuritySchemesOperationCompleted(ByVal e As Object)
        If (Not (Me.getSecuritySchemesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' getSecuritySchemesCompletedEventArgs gets Results unread. The RemoteScheme array
            ' inside may be empty or Nothing, as with the synchronous call.
            RaiseEvent getSecuritySchemesCompleted(Me, New getSecuritySchemesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
