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
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssue(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getIssueReturn")> RemoteIssue
        ' Both strings are sent by position as in0 and in1. The returned issue is Nothing when
        ' the reply holds none.
        Dim results() As Object = Me.Invoke("getIssue", New Object() {in0, in1})
        ' Invoke blocks until the reply is read, and a SOAP fault surfaces there as an exception,
        ' so this cast runs only on a real reply. A value of any type other than RemoteIssue
        ' raises InvalidCastException at this point.
        Return CType(results(0),RemoteIssue)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getIssueAsync(ByVal in0 As String, ByVal in1 As String)
        ' Forwarding Nothing as userState means handlers of getIssueCompleted see UserState as
        ' Nothing and cannot tell this call apart from other getIssue calls started the same way.
        Me.getIssueAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        ' The callback delegate is created the first time either overload starts an asynchronous
        ' getIssue, then kept in the field and reused by every later call from this instance.
        If (Me.getIssueOperationCompleted Is Nothing) Then
            ' AddressOf binds the handler to this instance, so every completion comes back to this
            ' client object, which then raises its own event.
            Me.getIssueOperationCompleted = AddressOf Me.OngetIssueOperationCompleted
        End If
        ' The name must equal the synchronous method's name, because the base class builds the
        ' request from that method's SoapRpcMethod settings. The array keeps the order in0, in1.
        ' InvokeAsync returns at once, and the outcome later reaches OngetIssueOperationCompleted
        ' through the synchronization context current at this call.
        Me.InvokeAsync("getIssue", New Object() {in0, in1}, Me.getIssueOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The base class calls this when the asynchronous getIssue ends, whether it succeeded, failed
    ''' or was cancelled, and passes the completion data as a plain Object.
    ''' </summary>
    Private Sub OngetIssueOperationCompleted(ByVal arg As Object)
        ' This follows the same rule as OncreateUserOperationCompleted: with no handler
        ' attached, the finished result is dropped.
        If (Not (Me.getIssueCompletedEvent) Is Nothing) Then
            ' The callback parameter is typed Object. The base class supplies
            ' InvokeCompletedEventArgs, and this cast gives access to its Results, Error,
            ' Cancelled and UserState.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' All four values are handed on unchanged. The userState given to getIssueAsync comes
            ' back here, so a handler can match each completion to the request that started it.
            RaiseEvent getIssueCompleted(Me, New getIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function createIssue(ByVal in0 As String, ByVal in1 As RemoteIssue) As <System.Xml.Serialization.SoapElementAttribute("createIssueReturn")> RemoteIssue
        ' in1 is serialized in full as the issue to create. The returned RemoteIssue is a new
        ' instance read from the reply, not in1, so values the server fills in appear only on
        ' the returned object.
        Dim results() As Object = Me.Invoke("createIssue", New Object() {in0, in1})
        ' Only results(0) is read. A fault from the server has already turned into an exception
        ' inside Invoke, so no partial issue is returned.
        Return CType(results(0),RemoteIssue)
    End Function
    
    '''<remarks/>
    Public Overloads Sub createIssueAsync(ByVal in0 As String, ByVal in1 As RemoteIssue)
        ' Delegates to the three-argument overload, so both entry points share one callback
        ' delegate and raise the same createIssueCompleted event.
        Me.createIssueAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub createIssueAsync(ByVal in0 As String, ByVal in1 As RemoteIssue, ByVal userState As Object)
        ' The delegate field starts out as Nothing. This check fills it on the first asynchronous
        ' create, and later calls skip the allocation.
        If (Me.createIssueOperationCompleted Is Nothing) Then
            Me.createIssueOperationCompleted = AddressOf Me.OncreateIssueOperationCompleted
        End If
        ' The arguments keep the createIssue order, in0 first and the issue second. The created
        ' issue reaches handlers through createIssueCompleted and not as a return value.
        Me.InvokeAsync("createIssue", New Object() {in0, in1}, Me.createIssueOperationCompleted, userState)
    End Sub
    
    Private Sub OncreateIssueOperationCompleted(ByVal arg As Object)
        ' Reading the VB backing field for createIssueCompleted first means no event-args object
        ' is built when nobody has subscribed.
        If (Not (Me.createIssueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The sender given to handlers is this client instance, so one handler attached to
            ' several clients can tell which one finished.
            RaiseEvent createIssueCompleted(Me, New createIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getAvailableActions(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getAvailableActionsReturn")> RemoteNamedObject()
        ' The call blocks the calling thread until the server answers. The single return part
        ' arrives as results(0) and is expected to be a RemoteNamedObject array.
        Dim results() As Object = Me.Invoke("getAvailableActions", New Object() {in0, in1})
        ' For array results, CType gives Nothing when the reply holds no array. Callers should
        ' handle Nothing as well as an empty array.
        Return CType(results(0),RemoteNamedObject())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getAvailableActionsAsync(ByVal in0 As String, ByVal in1 As String)
        ' Forwards Nothing as the state, so completions from this overload carry no way to tell
        ' concurrent getAvailableActions calls apart.
        Me.getAvailableActionsAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getAvailableActionsAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        ' The callback is created once and then reused for every later getAvailableActions call
        ' from this instance.
        If (Me.getAvailableActionsOperationCompleted Is Nothing) Then
            Me.getAvailableActionsOperationCompleted = AddressOf Me.OngetAvailableActionsOperationCompleted
        End If
        ' The completion is routed to OngetAvailableActionsOperationCompleted, which raises
        ' getAvailableActionsCompleted only when a handler is attached.
        Me.InvokeAsync("getAvailableActions", New Object() {in0, in1}, Me.getAvailableActionsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetAvailableActionsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getAvailableActionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The results array, any error, the cancel flag and the caller's state are wrapped
            ' together, so a handler sees the whole outcome in one object.
            RaiseEvent getAvailableActionsCompleted(Me, New getAvailableActionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function updateIssue(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteFieldValue()) As <System.Xml.Serialization.SoapElementAttribute("updateIssueReturn")> RemoteIssue
        ' in2 is serialized as an array, and every element is sent in order. The returned
        ' issue is a new instance read from the reply, separate from any issue object the
        ' caller holds.
        Dim results() As Object = Me.Invoke("updateIssue", New Object() {in0, in1, in2})
        ' The reply is cast to one RemoteIssue. A Nothing in results(0) passes through as Nothing,
        ' and any other type raises InvalidCastException here.
        Return CType(results(0),RemoteIssue)
    End Function
    
    '''<remarks/>
    Public Overloads Sub updateIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteFieldValue())
        ' Delegates with Nothing as the state, so this overload and the one below share one
        ' callback and one updateIssueCompleted event.
        Me.updateIssueAsync(in0, in1, in2, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub updateIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteFieldValue(), ByVal userState As Object)
        ' The delegate is created only on the first asynchronous update and kept for every later
        ' call from this instance.
        If (Me.updateIssueOperationCompleted Is Nothing) Then
            Me.updateIssueOperationCompleted = AddressOf Me.OnupdateIssueOperationCompleted
        End If
        ' The same argument order as the synchronous updateIssue applies, with in2 last.
        Me.InvokeAsync("updateIssue", New Object() {in0, in1, in2}, Me.updateIssueOperationCompleted, userState)
    End Sub
    
    Private Sub OnupdateIssueOperationCompleted(ByVal arg As Object)
        If (Not (Me.updateIssueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Handlers receive the updated issue through the typed args object. Error and
            ' Cancelled are passed along with it, so a failed update is reported to them instead
            ' of being raised on the calling thread.
            RaiseEvent updateIssueCompleted(Me, New updateIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getSecurityLevel(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getSecurityLevelReturn")> RemoteSecurityLevel
        ' As with the other single-object calls here, a SOAP fault is raised out of Invoke as an
        ' exception and is not returned in results.
        Dim results() As Object = Me.Invoke("getSecurityLevel", New Object() {in0, in1})
        ' One security level is returned at index 0, or Nothing when the reply holds none.
        Return CType(results(0),RemoteSecurityLevel)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getSecurityLevelAsync(ByVal in0 As String, ByVal in1 As String)
        ' Starting the call this way leaves UserState as Nothing in the completion that handlers
        ' receive.
        Me.getSecurityLevelAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getSecurityLevelAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        ' The same lazy creation of the callback delegate is used for every asynchronous operation
        ' in this class.
        If (Me.getSecurityLevelOperationCompleted Is Nothing) Then
            Me.getSecurityLevelOperationCompleted = AddressOf Me.OngetSecurityLevelOperationCompleted
        End If
        ' The name and the argument order must match getSecurityLevel, because the base class
        ' builds the asynchronous request from that method's attributes.
        Me.InvokeAsync("getSecurityLevel", New Object() {in0, in1}, Me.getSecurityLevelOperationCompleted, userState)
    End Sub
    
    Private Sub OngetSecurityLevelOperationCompleted(ByVal arg As Object)
        If (Not (Me.getSecurityLevelCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The completion is raised through getSecurityLevelCompleted, with the same four
            ' values that the base class produced.
            RaiseEvent getSecurityLevelCompleted(Me, New getSecurityLevelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub deleteIssue(ByVal in0 As String, ByVal in1 As String)
        ' This operation has no return value, so the results of Invoke are ignored. Success is
        ' shown only by the absence of an exception.
        Me.Invoke("deleteIssue", New Object() {in0, in1})
    End Sub
    
    '''<remarks/>
    Public Overloads Sub deleteIssueAsync(ByVal in0 As String, ByVal in1 As String)
        ' Without a userState, deleteIssueCompleted handlers cannot tell two deletions apart. The
        ' other overload lets the caller supply a distinct state for each.
        Me.deleteIssueAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub deleteIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        ' The delegate is made once per instance. Later deletions reuse it.
        If (Me.deleteIssueOperationCompleted Is Nothing) Then
            Me.deleteIssueOperationCompleted = AddressOf Me.OndeleteIssueOperationCompleted
        End If
        ' No result is expected, but the call still runs through InvokeAsync so that faults reach
        ' the handler in the completion's Error.
        Me.InvokeAsync("deleteIssue", New Object() {in0, in1}, Me.deleteIssueOperationCompleted, userState)
    End Sub
    
    Private Sub OndeleteIssueOperationCompleted(ByVal arg As Object)
        ' As in the other completion handlers, nothing is raised when deleteIssueCompleted has no
        ' subscriber.
        If (Not (Me.deleteIssueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Like releaseVersion, this completion has no result, so the plain
            ' AsyncCompletedEventArgs is enough.
            RaiseEvent deleteIssueCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function createIssueWithSecurityLevel(ByVal in0 As String, ByVal in1 As RemoteIssue, ByVal in2 As Long) As <System.Xml.Serialization.SoapElementAttribute("createIssueWithSecurityLevelReturn")> RemoteIssue
        ' in2 is sent as a Long, so the server receives a 64-bit value for the security level.
        Dim results() As Object = Me.Invoke("createIssueWithSecurityLevel", New Object() {in0, in1, in2})
        ' The returned issue is the server's copy of the new issue, not in1 itself. Any values
        ' filled in by the server are found only on this result.
        Return CType(results(0),RemoteIssue)
    End Function
    
    '''<remarks/>
    Public Overloads Sub createIssueWithSecurityLevelAsync(ByVal in0 As String, ByVal in1 As RemoteIssue, ByVal in2 As Long)
        ' in2 is passed by value. It is boxed into the argument array when the overload below
        ' builds the request.
        Me.createIssueWithSecurityLevelAsync(in0, in1, in2, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub createIssueWithSecurityLevelAsync(ByVal in0 As String, ByVal in1 As RemoteIssue, ByVal in2 As Long, ByVal userState As Object)
        ' The callback delegate is created on first use and then shared by all later asynchronous
        ' calls of this operation.
        If (Me.createIssueWithSecurityLevelOperationCompleted Is Nothing) Then
            Me.createIssueWithSecurityLevelOperationCompleted = AddressOf Me.OncreateIssueWithSecurityLevelOperationCompleted
        End If
        ' The order is in0, the issue, then the Long security level. It must stay the same as in
        ' createIssueWithSecurityLevel, whose attributes shape the request.
        Me.InvokeAsync("createIssueWithSecurityLevel", New Object() {in0, in1, in2}, Me.createIssueWithSecurityLevelOperationCompleted, userState)
    End Sub
    
    Private Sub OncreateIssueWithSecurityLevelOperationCompleted(ByVal arg As Object)
        If (Not (Me.createIssueWithSecurityLevelCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The created issue, as read from the reply, travels to handlers inside Results
            ' together with any Error.
            RaiseEvent createIssueWithSecurityLevelCompleted(Me, New createIssueWithSecurityLevelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getFieldsForAction(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String) As <System.Xml.Serialization.SoapElementAttribute("getFieldsForActionReturn")> RemoteField()
        ' The three strings go out in this order. Swapping two of them still compiles but
        ' sends a different request.
        Dim results() As Object = Me.Invoke("getFieldsForAction", New Object() {in0, in1, in2})
        ' The cast yields Nothing when the reply holds no array and raises InvalidCastException if
        ' results(0) holds another type.
        Return CType(results(0),RemoteField())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getFieldsForActionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String)
        ' Forwards Nothing as the state. Handlers then get UserState as Nothing for calls started
        ' through this overload.
        Me.getFieldsForActionAsync(in0, in1, in2, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getFieldsForActionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal userState As Object)
        If (Me.getFieldsForActionOperationCompleted Is Nothing) Then
            Me.getFieldsForActionOperationCompleted = AddressOf Me.OngetFieldsForActionOperationCompleted
        End If
        ' The completion goes to OngetFieldsForActionOperationCompleted, which passes the field
        ' array on to getFieldsForActionCompleted handlers.
        Me.InvokeAsync("getFieldsForAction", New Object() {in0, in1, in2}, Me.getFieldsForActionOperationCompleted, userState)
    End Sub
    
    Private Sub OngetFieldsForActionOperationCompleted(ByVal arg As Object)
        If (Not (Me.getFieldsForActionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The sender is this client, and the args object carries the field array along with
            ' the error, the cancel flag and the caller's state.
            RaiseEvent getFieldsForActionCompleted(Me, New getFieldsForActionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function progressWorkflowAction(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As RemoteFieldValue()) As <System.Xml.Serialization.SoapElementAttribute("progressWorkflowActionReturn")> RemoteIssue
        ' in3 may hold zero or more field values; the array is sent as it is. The returned
        ' issue shows the state after the workflow step.
        Dim results() As Object = Me.Invoke("progressWorkflowAction", New Object() {in0, in1, in2, in3})
        ' Only the returned issue shows the result of the workflow step. RemoteIssue objects the
        ' caller already holds are not touched by this call.
        Return CType(results(0),RemoteIssue)
    End Function
    
    '''<remarks/>
    Public Overloads Sub progressWorkflowActionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As RemoteFieldValue())
        ' Delegates with Nothing as the state, so both overloads share the
        ' progressWorkflowActionCompleted event.
        Me.progressWorkflowActionAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub progressWorkflowActionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As RemoteFieldValue(), ByVal userState As Object)
        If (Me.progressWorkflowActionOperationCompleted Is Nothing) Then
            Me.progressWorkflowActionOperationCompleted = AddressOf Me.OnprogressWorkflowActionOperationCompleted
        End If
        ' in3 fills one slot of the argument array, so the whole field-value array is sent as a
        ' single SOAP array parameter in fourth position.
        Me.InvokeAsync("progressWorkflowAction", New Object() {in0, in1, in2, in3}, Me.progressWorkflowActionOperationCompleted, userState)
    End Sub
    
    Private Sub OnprogressWorkflowActionOperationCompleted(ByVal arg As Object)
        If (Not (Me.progressWorkflowActionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The workflow result reaches handlers in this args object. When Error is set, the
            ' call did not complete normally.
            RaiseEvent progressWorkflowActionCompleted(Me, New progressWorkflowActionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssueById(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getIssueByIdReturn")> RemoteIssue
        ' If the server finds no issue, it may send a fault or an empty value. A Nothing
        ' result is passed straight through to the caller.
        Dim results() As Object = Me.Invoke("getIssueById", New Object() {in0, in1})
        ' Invoke blocks until the server answers or the client's timeout runs out. On timeout it
        ' throws, and this cast is never reached.
        Return CType(results(0),RemoteIssue)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getIssueByIdAsync(ByVal in0 As String, ByVal in1 As String)
        ' Starting the lookup this way gives handlers no state to match the completion to its
        ' request.
        Me.getIssueByIdAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getIssueByIdAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getIssueByIdOperationCompleted Is Nothing) Then
            Me.getIssueByIdOperationCompleted = AddressOf Me.OngetIssueByIdOperationCompleted
        End If
        ' The name and the argument order match getIssueById, so the asynchronous request is built
        ' from the same SOAP settings as the synchronous one.
        Me.InvokeAsync("getIssueById", New Object() {in0, in1}, Me.getIssueByIdOperationCompleted, userState)
    End Sub
    
    Private Sub OngetIssueByIdOperationCompleted(ByVal arg As Object)
        If (Not (Me.getIssueByIdCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' This is the last step of the asynchronous lookup. The issue, or Nothing, reaches
            ' getIssueByIdCompleted handlers together with the error, the cancel flag and the
            ' caller's state.
            RaiseEvent getIssueByIdCompleted(Me, New getIssueByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
