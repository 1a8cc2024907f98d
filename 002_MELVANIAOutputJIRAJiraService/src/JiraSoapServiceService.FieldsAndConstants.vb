' Wraps the service's lookup operations, which each send a single string argument and mostly
' return arrays of reference items, in typed blocking and event-based async methods on a
' SoapHttpClientProtocol subclass. For each operation, the blocking form calls Invoke and casts
' the first result. The async form keeps a lazily created callback delegate in a field and starts
' InvokeAsync. When the call finishes, the callback raises the operation's Completed event with
' typed args, or does nothing if no handler is attached. The refresh operation returns nothing, so
' its completion reports only error, cancellation and user state.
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
    Public Function getPriorities(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getPrioritiesReturn")> RemotePriority()
        ' The single in0 string is the only RPC parameter; the reply is the first entry of
        ' results.
        Dim results() As Object = Me.Invoke("getPriorities", New Object() {in0})
        ' The cast passes the returned array through unchanged, so Nothing and an empty array both
        ' reach the caller.
        Return CType(results(0),RemotePriority())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getPrioritiesAsync(ByVal in0 As String)
        ' Forwards with Nothing as the user state.
        Me.getPrioritiesAsync(in0, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getPrioritiesAsync(ByVal in0 As String, ByVal userState As Object)
        ' The priorities callback is built on first use and reused for later calls.
        If (Me.getPrioritiesOperationCompleted Is Nothing) Then
            Me.getPrioritiesOperationCompleted = AddressOf Me.OngetPrioritiesOperationCompleted
        End If
        ' The request runs in the background, and the list arrives in getPrioritiesCompleted.
        Me.InvokeAsync("getPriorities", New Object() {in0}, Me.getPrioritiesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Callback InvokeAsync runs when the priorities request ends.
    ''' </summary>
    Private Sub OngetPrioritiesOperationCompleted(ByVal arg As Object)
        ' Skips the event when getPrioritiesCompleted has no subscriber.
        If (Not (Me.getPrioritiesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The whole Results array is passed on, along with Error, Cancelled and UserState.
            RaiseEvent getPrioritiesCompleted(Me, New getPrioritiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getResolutions(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getResolutionsReturn")> RemoteResolution()
        ' Sends in0 and reads the resolution list from the first result.
        Dim results() As Object = Me.Invoke("getResolutions", New Object() {in0})
        ' A nil reply casts to Nothing rather than throwing.
        Return CType(results(0),RemoteResolution())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getResolutionsAsync(ByVal in0 As String)
        ' Supplies a Nothing user state.
        Me.getResolutionsAsync(in0, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getResolutionsAsync(ByVal in0 As String, ByVal userState As Object)
        ' Creates the resolutions callback once.
        If (Me.getResolutionsOperationCompleted Is Nothing) Then
            Me.getResolutionsOperationCompleted = AddressOf Me.OngetResolutionsOperationCompleted
        End If
        ' Starts the same RPC as getResolutions without blocking.
        Me.InvokeAsync("getResolutions", New Object() {in0}, Me.getResolutionsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handles the end of an async resolutions request.
    ''' </summary>
    Private Sub OngetResolutionsOperationCompleted(ByVal arg As Object)
        ' No subscriber means no event and no args object.
        If (Not (Me.getResolutionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Any fault travels in Error instead of being thrown here.
            RaiseEvent getResolutionsCompleted(Me, New getResolutionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Returns the same RemoteIssueType array type as getSubTaskIssueTypes, but through a different
    ''' remote operation.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssueTypes(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getIssueTypesReturn")> RemoteIssueType()
        ' Invoke maps the name to this method's SOAP metadata.
        Dim results() As Object = Me.Invoke("getIssueTypes", New Object() {in0})
        ' Hands back the issue-type array as the service returned it.
        Return CType(results(0), RemoteIssueType())
    End Function
    
    ''' <summary>
    ''' Forwards with Nothing as the user state.
    ''' </summary>
    Public Overloads Sub getIssueTypesAsync(ByVal in0 As String)
        ' Delegates to the two-argument overload.
        Me.getIssueTypesAsync(in0, Nothing)
    End Sub
    
    ''' <summary>
    ''' Full async form, with a caller-chosen user state.
    ''' </summary>
    Public Overloads Sub getIssueTypesAsync(ByVal in0 As String, ByVal userState As Object)
        ' The issue-types callback is created on first use.
        If (Me.getIssueTypesOperationCompleted Is Nothing) Then
            Me.getIssueTypesOperationCompleted = AddressOf Me.OngetIssueTypesOperationCompleted
        End If
        ' Queues the request, which completes through OngetIssueTypesOperationCompleted.
        Me.InvokeAsync("getIssueTypes", New Object() {in0}, Me.getIssueTypesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the finished issue-types call.
    ''' </summary>
    Private Sub OngetIssueTypesOperationCompleted(ByVal arg As Object)
        ' Ignores the outcome when nobody listens.
        If (Not (Me.getIssueTypesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args carry the issue-type array from Results.
            RaiseEvent getIssueTypesCompleted(Me, New getIssueTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Uses the same pattern for the status list.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getStatuses(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getStatusesReturn")> RemoteStatus()
        ' Sends in0 as the only parameter.
        Dim results() As Object = Me.Invoke("getStatuses", New Object() {in0})
        ' Casts the first result to a RemoteStatus array.
        Return CType(results(0), RemoteStatus())
    End Function
    
    ''' <summary>
    ''' Forwards with Nothing as the user state.
    ''' </summary>
    Public Overloads Sub getStatusesAsync(ByVal in0 As String)
        Me.getStatusesAsync(in0, Nothing)
    End Sub
    
    ''' <summary>
    ''' The caller's userState comes back unchanged in the completion args.
    ''' </summary>
    Public Overloads Sub getStatusesAsync(ByVal in0 As String, ByVal userState As Object)
        ' The status callback is created once.
        If (Me.getStatusesOperationCompleted Is Nothing) Then
            Me.getStatusesOperationCompleted = AddressOf Me.OngetStatusesOperationCompleted
        End If
        ' The call runs in the background.
        Me.InvokeAsync("getStatuses", New Object() {in0}, Me.getStatusesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs when the status request finishes.
    ''' </summary>
    Private Sub OngetStatusesOperationCompleted(ByVal arg As Object)
        ' Does nothing without a subscriber.
        If (Not (Me.getStatusesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Passes results, error, cancel flag and state to subscribers.
            RaiseEvent getStatusesCompleted(Me, New getStatusesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same return type as getIssueTypes, so callers must rely on which method they called to know
    ''' whether they got sub-task types.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getSubTaskIssueTypes(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getSubTaskIssueTypesReturn")> RemoteIssueType()
        ' Invokes the sub-task operation by name.
        Dim results() As Object = Me.Invoke("getSubTaskIssueTypes", New Object() {in0})
        ' Casts the reply to RemoteIssueType().
        Return CType(results(0), RemoteIssueType())
    End Function
    
    Public Overloads Sub getSubTaskIssueTypesAsync(ByVal in0 As String)
        ' Forwards with Nothing as the user state.
        Me.getSubTaskIssueTypesAsync(in0, Nothing)
    End Sub
    
    Public Overloads Sub getSubTaskIssueTypesAsync(ByVal in0 As String, ByVal userState As Object)
        ' Builds the sub-task callback on first use.
        If (Me.getSubTaskIssueTypesOperationCompleted Is Nothing) Then
            Me.getSubTaskIssueTypesOperationCompleted = AddressOf Me.OngetSubTaskIssueTypesOperationCompleted
        End If
        ' Starts the sub-task request without blocking.
        Me.InvokeAsync("getSubTaskIssueTypes", New Object() {in0}, Me.getSubTaskIssueTypesOperationCompleted, userState)
    End Sub
    
    Private Sub OngetSubTaskIssueTypesOperationCompleted(ByVal arg As Object)
        ' No event is raised when there is no subscriber.
        If (Not (Me.getSubTaskIssueTypesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the completion data in typed args.
            RaiseEvent getSubTaskIssueTypesCompleted(Me, New getSubTaskIssueTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' NoInlining keeps this method and its async companions as separate JIT frames, matching
    ''' getComments.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Function getCustomFields(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getCustomFieldsReturn")> RemoteField()
        ' Sends in0 and expects the custom field list back.
        Dim results() As Object = Me.Invoke("getCustomFields", New Object() {in0})
        ' Casts the first result to a RemoteField array.
        Return CType(results(0),RemoteField())
    End Function
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getCustomFieldsAsync(ByVal in0 As String)
        ' Forwards with Nothing as the user state.
        Me.getCustomFieldsAsync(in0, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getCustomFieldsAsync(ByVal in0 As String, ByVal userState As Object)
        ' The callback is created once for the custom fields operation.
        If (Me.getCustomFieldsOperationCompleted Is Nothing) Then
            Me.getCustomFieldsOperationCompleted = AddressOf Me.OngetCustomFieldsOperationCompleted
        End If
        ' Starts the custom fields request in the background.
        Me.InvokeAsync("getCustomFields", New Object() {in0}, Me.getCustomFieldsOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OngetCustomFieldsOperationCompleted(ByVal arg As Object)
        ' Skips raising the event when getCustomFieldsCompleted has no handler.
        If (Not (Me.getCustomFieldsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Hands the field array and status data to subscribers.
            RaiseEvent getCustomFieldsCompleted(Me, New getCustomFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub refreshCustomFields(ByVal in0 As String)
        ' The operation name is read from StringTable index 5958; the Sub discards Invoke's
        ' results because this operation returns nothing, but a SOAP fault still throws.
        Me.Invoke(Localization.StringTable.GetString(5958), New Object() {in0})
    End Sub
    
    '''<remarks/>
    Public Overloads Sub refreshCustomFieldsAsync(ByVal in0 As String)
        ' Forwards with no user state.
        Me.refreshCustomFieldsAsync(in0, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub refreshCustomFieldsAsync(ByVal in0 As String, ByVal userState As Object)
        ' The refresh callback is created on first use.
        If (Me.refreshCustomFieldsOperationCompleted Is Nothing) Then
            Me.refreshCustomFieldsOperationCompleted = AddressOf Me.OnrefreshCustomFieldsOperationCompleted
        End If
        ' Uses index 5958 as the blocking call does, so both resolve to the same name.
        Me.InvokeAsync(Localization.StringTable.GetString(5958), New Object() {in0}, Me.refreshCustomFieldsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Here the parameter is e, holding the InvokeCompletedEventArgs.
    ''' </summary>
    Private Sub OnrefreshCustomFieldsOperationCompleted(ByVal e As Object)
        ' Without a subscriber, the refresh outcome is dropped.
        If (Not (Me.refreshCustomFieldsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' There is no result to carry, so plain AsyncCompletedEventArgs with only Error,
            ' Cancelled and UserState is enough.
            RaiseEvent refreshCustomFieldsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
