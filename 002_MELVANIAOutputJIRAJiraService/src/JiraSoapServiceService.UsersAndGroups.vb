' Exposes the user and group operations of a SOAP RPC service as client calls, each in a blocking
' form and an event-based asynchronous form. A blocking method packs its arguments, in declared
' order, into an object array for the inherited Invoke and casts element 0 of the reply to its
' return type. An asynchronous overload without userState forwards Nothing to the full overload.
' The full overload creates a per-operation completion callback once, caches it in a field and
' passes it to InvokeAsync. That callback turns the InvokeCompletedEventArgs into event arguments
' and raises the operation's Completed event.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class JiraSoapServiceService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function createGroup(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteUser) As <System.Xml.Serialization.SoapElementAttribute("createGroupReturn")> RemoteGroup
        ' Invoke serializes the array as the request's parameters by position, so the order in0,
        ' in1, in2 must match the service signature. A SOAP fault comes back as an exception
        ' thrown here, not as a return value.
        Dim results() As Object = Me.Invoke("createGroup", New Object() {in0, in1, in2})
        ' Element 0 holds the createGroupReturn value. A Nothing reply stays Nothing, and a reply
        ' of another type makes CType throw.
        Return CType(results(0),RemoteGroup)
    End Function
    
    '''<remarks/>
    Public Overloads Sub createGroupAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteUser)
        ' Callers of this overload get Nothing as UserState in the Completed event, so they cannot
        ' tell apart several pending createGroup calls.
        Me.createGroupAsync(in0, in1, in2, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub createGroupAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteUser, ByVal userState As Object)
        ' The callback delegate is built on the first asynchronous call and reused afterwards, so
        ' every later createGroupAsync shares the same handler.
        If (Me.createGroupOperationCompleted Is Nothing) Then
            Me.createGroupOperationCompleted = AddressOf Me.OncreateGroupOperationCompleted
        End If
        ' Returns at once. The reply arrives later through the cached callback, together with the
        ' userState given here.
        Me.InvokeAsync("createGroup", New Object() {in0, in1, in2}, Me.createGroupOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The argument is typed Object to fit the callback signature. The cast below depends on
    ''' InvokeAsync always supplying InvokeCompletedEventArgs.
    ''' </summary>
    Private Sub OncreateGroupOperationCompleted(ByVal arg As Object)
        ' With no subscriber the outcome, including any error, is dropped without notice.
        If (Not (Me.createGroupCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error, Cancelled and UserState pass through unchanged, so a handler can match the
            ' reply to its call. The raw Results array goes along for the typed args to read.
            RaiseEvent createGroupCompleted(Me, New createGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getGroup(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getGroupReturn")> RemoteGroup
        ' Same positional packing as createGroup, with two arguments.
        Dim results() As Object = Me.Invoke("getGroup", New Object() {in0, in1})
        ' A getGroup reply that is not a RemoteGroup makes this cast throw.
        Return CType(results(0),RemoteGroup)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getGroupAsync(ByVal in0 As String, ByVal in1 As String)
        ' Forwards Nothing as userState, as in the other short overloads.
        Me.getGroupAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getGroupAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        ' Lazy, one-time creation of the getGroup completion callback.
        If (Me.getGroupOperationCompleted Is Nothing) Then
            Me.getGroupOperationCompleted = AddressOf Me.OngetGroupOperationCompleted
        End If
        ' The operation name given here must be the one used by getGroup, so that both paths reach
        ' the same server operation.
        Me.InvokeAsync("getGroup", New Object() {in0, in1}, Me.getGroupOperationCompleted, userState)
    End Sub
    
    Private Sub OngetGroupOperationCompleted(ByVal arg As Object)
        ' Skips raising when no handler is attached.
        If (Not (Me.getGroupCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' getGroupCompletedEventArgs receives the whole Results array, not only element 0.
            RaiseEvent getGroupCompleted(Me, New getGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getUser(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getUserReturn")> RemoteUser
        ' getUser sends two strings and, like getGroup, reads only the first result element.
        Dim results() As Object = Me.Invoke("getUser", New Object() {in0, in1})
        ' Cast to RemoteUser; a Nothing reply becomes Nothing.
        Return CType(results(0),RemoteUser)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getUserAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getUserAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getUserAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getUserOperationCompleted Is Nothing) Then
            ' Caches the getUser callback the first time an asynchronous call is made.
            Me.getUserOperationCompleted = AddressOf Me.OngetUserOperationCompleted
        End If
        ' The argument order must stay the same as in getUser.
        Me.InvokeAsync("getUser", New Object() {in0, in1}, Me.getUserOperationCompleted, userState)
    End Sub
    
    Private Sub OngetUserOperationCompleted(ByVal arg As Object)
        If (Not (Me.getUserCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises getUserCompleted with the results and the caller's userState.
            RaiseEvent getUserCompleted(Me, New getUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function createUser(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As String, ByVal in4 As String) As <System.Xml.Serialization.SoapElementAttribute("createUserReturn")> RemoteUser
        ' createUser packs five strings in declared order. Swapping two parameters would still
        ' compile but send values to the wrong slots.
        Dim results() As Object = Me.Invoke("createUser", New Object() {in0, in1, in2, in3, in4})
        ' The reply's first element is read as the created RemoteUser.
        Return CType(results(0),RemoteUser)
    End Function
    
    '''<remarks/>
    Public Overloads Sub createUserAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As String, ByVal in4 As String)
        ' The short overload keeps the five-argument order and adds Nothing.
        Me.createUserAsync(in0, in1, in2, in3, in4, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub createUserAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As String, ByVal in4 As String, ByVal userState As Object)
        If (Me.createUserOperationCompleted Is Nothing) Then
            Me.createUserOperationCompleted = AddressOf Me.OncreateUserOperationCompleted
        End If
        ' The five-element array must mirror the one in createUser.
        Me.InvokeAsync("createUser", New Object() {in0, in1, in2, in3, in4}, Me.createUserOperationCompleted, userState)
    End Sub
    
    Private Sub OncreateUserOperationCompleted(ByVal arg As Object)
        If (Not (Me.createUserCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled are passed through so handlers can check them before reading a
            ' result.
            RaiseEvent createUserCompleted(Me, New createUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' No return type: the reply array from Invoke is discarded.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub deleteUser(ByVal in0 As String, ByVal in1 As String)
        ' Faults still surface as exceptions even though no result is read.
        Me.Invoke("deleteUser", New Object() {in0, in1})
    End Sub
    
    Public Overloads Sub deleteUserAsync(ByVal in0 As String, ByVal in1 As String)
        ' Same forwarding of Nothing as userState as the other short overloads.
        Me.deleteUserAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub deleteUserAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.deleteUserOperationCompleted Is Nothing) Then
            Me.deleteUserOperationCompleted = AddressOf Me.OndeleteUserOperationCompleted
        End If
        ' The operation name is looked up by key at each call. deleteUser itself passes a literal
        ' name, so the table entry decides whether both paths reach the same operation.
        Me.InvokeAsync(Localization.StringTable.GetString(5882), New Object() {in0, in1}, Me.deleteUserOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The parameter is named e here, but it is handled exactly as arg is in the earlier callbacks.
    ''' </summary>
    Private Sub OndeleteUserOperationCompleted(ByVal e As Object)
        If (Not (Me.deleteUserCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' No result to carry, so the base AsyncCompletedEventArgs is raised, matching
            ' deleteUserCompletedEventHandler.
            RaiseEvent deleteUserCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function updateGroup(ByVal in0 As String, ByVal in1 As RemoteGroup) As <System.Xml.Serialization.SoapElementAttribute("updateGroupReturn")> RemoteGroup
        ' The operation key passed to GetString must match the one in updateGroupAsync. If
        ' the two drift apart, the synchronous and asynchronous paths would name different
        ' server operations.
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(5906), New Object() {in0, in1})
        ' The first result element is read as the updated RemoteGroup.
        Return CType(results(0),RemoteGroup)
    End Function
    
    '''<remarks/>
    Public Overloads Sub updateGroupAsync(ByVal in0 As String, ByVal in1 As RemoteGroup)
        ' Forwards Nothing as userState.
        Me.updateGroupAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub updateGroupAsync(ByVal in0 As String, ByVal in1 As RemoteGroup, ByVal userState As Object)
        If (Me.updateGroupOperationCompleted Is Nothing) Then
            ' Caches the updateGroup callback on first use.
            Me.updateGroupOperationCompleted = AddressOf Me.OnupdateGroupOperationCompleted
        End If
        ' Resolves the same key as updateGroup, so both paths name one operation.
        Me.InvokeAsync(Localization.StringTable.GetString(5906), New Object() {in0, in1}, Me.updateGroupOperationCompleted, userState)
    End Sub
    
    Private Sub OnupdateGroupOperationCompleted(ByVal e As Object)
        If (Not (Me.updateGroupCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Typed args carry the Results array so handlers can read the returned group.
            RaiseEvent updateGroupCompleted(Me, New updateGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub deleteGroup(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String)
        ' deleteGroup sends three strings. The reply is ignored, and the name key is shared with
        ' deleteGroupAsync.
        Me.Invoke(Localization.StringTable.GetString(5932), New Object() {in0, in1, in2})
    End Sub
    
    '''<remarks/>
    Public Overloads Sub deleteGroupAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String)
        ' Forwards the three arguments with Nothing as userState.
        Me.deleteGroupAsync(in0, in1, in2, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub deleteGroupAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal userState As Object)
        If (Me.deleteGroupOperationCompleted Is Nothing) Then
            ' Lazy, one-time creation of the deleteGroup callback.
            Me.deleteGroupOperationCompleted = AddressOf Me.OndeleteGroupOperationCompleted
        End If
        ' The array order must match the one in deleteGroup.
        Me.InvokeAsync(Localization.StringTable.GetString(5932), New Object() {in0, in1, in2}, Me.deleteGroupOperationCompleted, userState)
    End Sub
    
    Private Sub OndeleteGroupOperationCompleted(ByVal e As Object)
        If (Not (Me.deleteGroupCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Like deleteUser, raises plain AsyncCompletedEventArgs because there is no result.
            RaiseEvent deleteGroupCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
