' Client proxy for a remote SOAP service's worklog operations: adding, deleting and updating
' work-log entries under three remaining-estimate variants, listing worklogs, and asking whether
' the caller may create, delete or update one. Each operation has a blocking method that calls the
' base class Invoke and casts slot 0 of the reply, plus two Async overloads that go through
' InvokeAsync. The Async path keeps one lazily created callback field per operation; the base
' class calls it when the reply arrives, and the matching private handler turns the
' InvokeCompletedEventArgs into that operation's Completed event. The string passed to Invoke or
' InvokeAsync must equal the name of the attributed synchronous method, because the base class
' looks up the SOAP metadata by that name.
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
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function addWorklogWithNewRemainingEstimate(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteWorklog, ByVal in3 As String) As <System.Xml.Serialization.SoapElementAttribute("addWorklogWithNewRemainingEstimateReturn")> RemoteWorklog
        ' Invoke serializes the four arguments in array order as RPC parts named after the
        ' parameters, blocks until the reply arrives, and throws a SoapException if the server
        ' answers with a fault; the array order must stay in step with this method's parameter
        ' list.
        Dim results() As Object = Me.Invoke("addWorklogWithNewRemainingEstimate", New Object() {in0, in1, in2, in3})
        ' Slot 0 of the reply array holds the element named by the SoapElementAttribute on the
        ' return type; if it is Nothing, CType returns Nothing rather than failing.
        Return CType(results(0),RemoteWorklog)
    End Function
    
    '''<remarks/>
    Public Overloads Sub addWorklogWithNewRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteWorklog, ByVal in3 As String)
        ' Passing Nothing as userState leaves the Completed event's UserState empty, so a caller
        ' that starts several of these calls at once cannot tell the replies apart through this
        ' overload.
        Me.addWorklogWithNewRemainingEstimateAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub addWorklogWithNewRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteWorklog, ByVal in3 As String, ByVal userState As Object)
        ' The callback delegate is created on first use and then kept in the field, so later calls
        ' of this operation reuse the same instance instead of allocating a new one.
        If (Me.addWorklogWithNewRemainingEstimateOperationCompleted Is Nothing) Then
            Me.addWorklogWithNewRemainingEstimateOperationCompleted = AddressOf Me.OnaddWorklogWithNewRemainingEstimateOperationCompleted
        End If
        ' InvokeAsync returns at once; when the reply or an error arrives, the base class calls
        ' the stored callback with an InvokeCompletedEventArgs, posted through the synchronization
        ' context captured at this call, so a UI caller receives the event on its own thread.
        Me.InvokeAsync("addWorklogWithNewRemainingEstimate", New Object() {in0, in1, in2, in3}, Me.addWorklogWithNewRemainingEstimateOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The base class hands the finished call in as Object; it is an InvokeCompletedEventArgs,
    ''' which the cast below relies on.
    ''' </summary>
    Private Sub OnaddWorklogWithNewRemainingEstimateOperationCompleted(ByVal arg As Object)
        ' Tests the hidden backing field of the Completed event, so no event arguments are built
        ' when nobody has subscribed.
        If (Not (Me.addWorklogWithNewRemainingEstimateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are copied into the operation-specific
            ' arguments; Error carries any fault or transport exception, so subscribers must check
            ' it before reading the result.
            RaiseEvent addWorklogWithNewRemainingEstimateCompleted(Me, New addWorklogWithNewRemainingEstimateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The empty action string sends an empty SOAPAction header, and the two namespaces decide how
    ''' the RPC request is written and the response read, so they must match what the service
    ''' expects.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function addWorklogAndAutoAdjustRemainingEstimate(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteWorklog) As <System.Xml.Serialization.SoapElementAttribute("addWorklogAndAutoAdjustRemainingEstimateReturn")> RemoteWorklog
        ' Same pattern as the previous operation but with three arguments; the literal name must
        ' match this method's name exactly, or Invoke cannot find its SOAP metadata.
        Dim results() As Object = Me.Invoke("addWorklogAndAutoAdjustRemainingEstimate", New Object() {in0, in1, in2})
        ' The returned worklog is a new object deserialized from the response, not the one passed
        ' in as in2.
        Return CType(results(0),RemoteWorklog)
    End Function
    
    Public Overloads Sub addWorklogAndAutoAdjustRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteWorklog)
        ' Delegates to the four-argument overload with no userState.
        Me.addWorklogAndAutoAdjustRemainingEstimateAsync(in0, in1, in2, Nothing)
    End Sub
    
    Public Overloads Sub addWorklogAndAutoAdjustRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteWorklog, ByVal userState As Object)
        If (Me.addWorklogAndAutoAdjustRemainingEstimateOperationCompleted Is Nothing) Then
            ' Lazily binds this operation's own completion handler; each operation has its own
            ' field, so callbacks never cross between operations.
            Me.addWorklogAndAutoAdjustRemainingEstimateOperationCompleted = AddressOf Me.OnaddWorklogAndAutoAdjustRemainingEstimateOperationCompleted
        End If
        ' The argument array mirrors the synchronous call's, because InvokeAsync serializes it
        ' against the same method metadata.
        Me.InvokeAsync("addWorklogAndAutoAdjustRemainingEstimate", New Object() {in0, in1, in2}, Me.addWorklogAndAutoAdjustRemainingEstimateOperationCompleted, userState)
    End Sub
    
    Private Sub OnaddWorklogAndAutoAdjustRemainingEstimateOperationCompleted(ByVal arg As Object)
        ' Without a subscriber the completed call is dropped silently, including any error it
        ' carried.
        If (Not (Me.addWorklogAndAutoAdjustRemainingEstimateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the raw Results array so subscribers get a typed worklog through the event
            ' arguments.
            RaiseEvent addWorklogAndAutoAdjustRemainingEstimateCompleted(Me, New addWorklogAndAutoAdjustRemainingEstimateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function addWorklogAndRetainRemainingEstimate(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteWorklog) As <System.Xml.Serialization.SoapElementAttribute("addWorklogAndRetainRemainingEstimateReturn")> RemoteWorklog
        ' Three arguments in the same order as the parameters; a fault raised by the server is
        ' rethrown here as a SoapException.
        Dim results() As Object = Me.Invoke("addWorklogAndRetainRemainingEstimate", New Object() {in0, in1, in2})
        ' Slot 0 is the element named addWorklogAndRetainRemainingEstimateReturn, cast to
        ' RemoteWorklog.
        Return CType(results(0),RemoteWorklog)
    End Function
    
    Public Overloads Sub addWorklogAndRetainRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteWorklog)
        ' Forwards with Nothing as userState.
        Me.addWorklogAndRetainRemainingEstimateAsync(in0, in1, in2, Nothing)
    End Sub
    
    Public Overloads Sub addWorklogAndRetainRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteWorklog, ByVal userState As Object)
        If (Me.addWorklogAndRetainRemainingEstimateOperationCompleted Is Nothing) Then
            ' Stores the handler once; later calls reuse it.
            Me.addWorklogAndRetainRemainingEstimateOperationCompleted = AddressOf Me.OnaddWorklogAndRetainRemainingEstimateOperationCompleted
        End If
        ' Starts the call and returns before the server replies.
        Me.InvokeAsync("addWorklogAndRetainRemainingEstimate", New Object() {in0, in1, in2}, Me.addWorklogAndRetainRemainingEstimateOperationCompleted, userState)
    End Sub
    
    Private Sub OnaddWorklogAndRetainRemainingEstimateOperationCompleted(ByVal arg As Object)
        ' Raises nothing if the event has no handlers.
        If (Not (Me.addWorklogAndRetainRemainingEstimateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled come straight from the base class, unchanged.
            RaiseEvent addWorklogAndRetainRemainingEstimateCompleted(Me, New addWorklogAndRetainRemainingEstimateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This and the next operations return nothing, so their attributes carry no return element
    ''' name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub deleteWorklogWithNewRemainingEstimate(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String)
        ' The reply array is discarded because the operation has no return value, but a server
        ' fault still surfaces as an exception from Invoke.
        Me.Invoke("deleteWorklogWithNewRemainingEstimate", New Object() {in0, in1, in2})
    End Sub
    
    Public Overloads Sub deleteWorklogWithNewRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String)
        ' Forwards with Nothing as userState.
        Me.deleteWorklogWithNewRemainingEstimateAsync(in0, in1, in2, Nothing)
    End Sub
    
    Public Overloads Sub deleteWorklogWithNewRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal userState As Object)
        If (Me.deleteWorklogWithNewRemainingEstimateOperationCompleted Is Nothing) Then
            ' Created once, then shared by every later asynchronous delete of this kind.
            Me.deleteWorklogWithNewRemainingEstimateOperationCompleted = AddressOf Me.OndeleteWorklogWithNewRemainingEstimateOperationCompleted
        End If
        ' Three string arguments, sent in the same order as in the synchronous form.
        Me.InvokeAsync("deleteWorklogWithNewRemainingEstimate", New Object() {in0, in1, in2}, Me.deleteWorklogWithNewRemainingEstimateOperationCompleted, userState)
    End Sub
    
    Private Sub OndeleteWorklogWithNewRemainingEstimateOperationCompleted(ByVal arg As Object)
        ' Skips building arguments when no one listens.
        If (Not (Me.deleteWorklogWithNewRemainingEstimateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' AsyncCompletedEventArgs is used because a void operation has no result; only Error,
            ' Cancelled and UserState reach subscribers.
            RaiseEvent deleteWorklogWithNewRemainingEstimateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub deleteWorklogAndAutoAdjustRemainingEstimate(ByVal in0 As String, ByVal in1 As String)
        ' Two arguments only; the array length must match the parameter count of the attributed
        ' method.
        Me.Invoke("deleteWorklogAndAutoAdjustRemainingEstimate", New Object() {in0, in1})
    End Sub
    
    Public Overloads Sub deleteWorklogAndAutoAdjustRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As String)
        ' Forwards with Nothing as userState.
        Me.deleteWorklogAndAutoAdjustRemainingEstimateAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub deleteWorklogAndAutoAdjustRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.deleteWorklogAndAutoAdjustRemainingEstimateOperationCompleted Is Nothing) Then
            ' Lazily binds the completion handler for this delete variant.
            Me.deleteWorklogAndAutoAdjustRemainingEstimateOperationCompleted = AddressOf Me.OndeleteWorklogAndAutoAdjustRemainingEstimateOperationCompleted
        End If
        ' Returns immediately; completion arrives through the stored callback.
        Me.InvokeAsync("deleteWorklogAndAutoAdjustRemainingEstimate", New Object() {in0, in1}, Me.deleteWorklogAndAutoAdjustRemainingEstimateOperationCompleted, userState)
    End Sub
    
    Private Sub OndeleteWorklogAndAutoAdjustRemainingEstimateOperationCompleted(ByVal arg As Object)
        ' No subscriber means the completion, and any error in it, goes unobserved.
        If (Not (Me.deleteWorklogAndAutoAdjustRemainingEstimateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Result-less completion arguments, as for the other delete operations.
            RaiseEvent deleteWorklogAndAutoAdjustRemainingEstimateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub deleteWorklogAndRetainRemainingEstimate(ByVal in0 As String, ByVal in1 As String)
        ' A fault from the server becomes an exception here; success returns nothing.
        Me.Invoke("deleteWorklogAndRetainRemainingEstimate", New Object() {in0, in1})
    End Sub
    
    Public Overloads Sub deleteWorklogAndRetainRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As String)
        ' Forwards with Nothing as userState.
        Me.deleteWorklogAndRetainRemainingEstimateAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub deleteWorklogAndRetainRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.deleteWorklogAndRetainRemainingEstimateOperationCompleted Is Nothing) Then
            ' The field is filled on first use and kept afterwards.
            Me.deleteWorklogAndRetainRemainingEstimateOperationCompleted = AddressOf Me.OndeleteWorklogAndRetainRemainingEstimateOperationCompleted
        End If
        ' Same two arguments as the synchronous call, in the same order.
        Me.InvokeAsync("deleteWorklogAndRetainRemainingEstimate", New Object() {in0, in1}, Me.deleteWorklogAndRetainRemainingEstimateOperationCompleted, userState)
    End Sub
    
    Private Sub OndeleteWorklogAndRetainRemainingEstimateOperationCompleted(ByVal arg As Object)
        ' Checks for subscribers before doing any work.
        If (Not (Me.deleteWorklogAndRetainRemainingEstimateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Only error, cancellation and user state are reported.
            RaiseEvent deleteWorklogAndRetainRemainingEstimateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub updateWorklogWithNewRemainingEstimate(ByVal in0 As String, ByVal in1 As RemoteWorklog, ByVal in2 As String)
        ' The worklog in in1 is serialized as it stands and sent with the two strings; nothing is
        ' read back.
        Me.Invoke("updateWorklogWithNewRemainingEstimate", New Object() {in0, in1, in2})
    End Sub
    
    Public Overloads Sub updateWorklogWithNewRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As RemoteWorklog, ByVal in2 As String)
        ' Forwards with Nothing as userState.
        Me.updateWorklogWithNewRemainingEstimateAsync(in0, in1, in2, Nothing)
    End Sub
    
    Public Overloads Sub updateWorklogWithNewRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As RemoteWorklog, ByVal in2 As String, ByVal userState As Object)
        If (Me.updateWorklogWithNewRemainingEstimateOperationCompleted Is Nothing) Then
            ' Binds this update variant's own handler once.
            Me.updateWorklogWithNewRemainingEstimateOperationCompleted = AddressOf Me.OnupdateWorklogWithNewRemainingEstimateOperationCompleted
        End If
        ' Argument order here must match the synchronous method, since both share its metadata.
        Me.InvokeAsync("updateWorklogWithNewRemainingEstimate", New Object() {in0, in1, in2}, Me.updateWorklogWithNewRemainingEstimateOperationCompleted, userState)
    End Sub
    
    Private Sub OnupdateWorklogWithNewRemainingEstimateOperationCompleted(ByVal arg As Object)
        ' No handlers, no event.
        If (Not (Me.updateWorklogWithNewRemainingEstimateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' An update returns nothing, so subscribers only learn whether it failed or was
            ' cancelled.
            RaiseEvent updateWorklogWithNewRemainingEstimateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub updateWorklogAndAutoAdjustRemainingEstimate(ByVal in0 As String, ByVal in1 As RemoteWorklog)
        ' Sends the token string and the worklog; the reply carries no value.
        Me.Invoke("updateWorklogAndAutoAdjustRemainingEstimate", New Object() {in0, in1})
    End Sub
    
    Public Overloads Sub updateWorklogAndAutoAdjustRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As RemoteWorklog)
        ' Forwards with Nothing as userState.
        Me.updateWorklogAndAutoAdjustRemainingEstimateAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub updateWorklogAndAutoAdjustRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As RemoteWorklog, ByVal userState As Object)
        If (Me.updateWorklogAndAutoAdjustRemainingEstimateOperationCompleted Is Nothing) Then
            ' Created on first use, then reused.
            Me.updateWorklogAndAutoAdjustRemainingEstimateOperationCompleted = AddressOf Me.OnupdateWorklogAndAutoAdjustRemainingEstimateOperationCompleted
        End If
        ' Two arguments, matching the synchronous form.
        Me.InvokeAsync("updateWorklogAndAutoAdjustRemainingEstimate", New Object() {in0, in1}, Me.updateWorklogAndAutoAdjustRemainingEstimateOperationCompleted, userState)
    End Sub
    
    Private Sub OnupdateWorklogAndAutoAdjustRemainingEstimateOperationCompleted(ByVal arg As Object)
        ' Nothing is raised when the event has no handlers.
        If (Not (Me.updateWorklogAndAutoAdjustRemainingEstimateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Reports completion without a result value.
            RaiseEvent updateWorklogAndAutoAdjustRemainingEstimateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub updateWorklogAndRetainRemainingEstimate(ByVal in0 As String, ByVal in1 As RemoteWorklog)
        ' A server fault is rethrown here; otherwise the call returns nothing.
        Me.Invoke("updateWorklogAndRetainRemainingEstimate", New Object() {in0, in1})
    End Sub
    
    Public Overloads Sub updateWorklogAndRetainRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As RemoteWorklog)
        ' Forwards with Nothing as userState.
        Me.updateWorklogAndRetainRemainingEstimateAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub updateWorklogAndRetainRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As RemoteWorklog, ByVal userState As Object)
        If (Me.updateWorklogAndRetainRemainingEstimateOperationCompleted Is Nothing) Then
            ' Lazily binds the handler for this update variant.
            Me.updateWorklogAndRetainRemainingEstimateOperationCompleted = AddressOf Me.OnupdateWorklogAndRetainRemainingEstimateOperationCompleted
        End If
        ' Starts the request without waiting for the reply.
        Me.InvokeAsync("updateWorklogAndRetainRemainingEstimate", New Object() {in0, in1}, Me.updateWorklogAndRetainRemainingEstimateOperationCompleted, userState)
    End Sub
    
    Private Sub OnupdateWorklogAndRetainRemainingEstimateOperationCompleted(ByVal arg As Object)
        ' Skips the work if no one has subscribed.
        If (Not (Me.updateWorklogAndRetainRemainingEstimateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Result-less completion, as for the other update operations.
            RaiseEvent updateWorklogAndRetainRemainingEstimateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getWorklogs(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getWorklogsReturn")> RemoteWorklog()
        ' Blocks until the server returns the list; the reply's slot 0 holds the element named
        ' getWorklogsReturn.
        Dim results() As Object = Me.Invoke("getWorklogs", New Object() {in0, in1})
        ' The serializer builds the array with RemoteWorklog elements, so the cast succeeds; a
        ' Nothing in slot 0 passes through as Nothing, so callers must handle a missing array as
        ' well as an empty one.
        Return CType(results(0),RemoteWorklog())
    End Function
    
    Public Overloads Sub getWorklogsAsync(ByVal in0 As String, ByVal in1 As String)
        ' Forwards with Nothing as userState.
        Me.getWorklogsAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub getWorklogsAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getWorklogsOperationCompleted Is Nothing) Then
            ' Binds the list handler once and keeps it.
            Me.getWorklogsOperationCompleted = AddressOf Me.OngetWorklogsOperationCompleted
        End If
        ' Returns at once; the array arrives later in the Completed event.
        Me.InvokeAsync("getWorklogs", New Object() {in0, in1}, Me.getWorklogsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetWorklogsOperationCompleted(ByVal arg As Object)
        ' With no subscribers, the fetched list is dropped.
        If (Not (Me.getWorklogsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The raw Results array goes into typed arguments that expose the worklog array to
            ' subscribers.
            RaiseEvent getWorklogsCompleted(Me, New getWorklogsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function hasPermissionToCreateWorklog(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("hasPermissionToCreateWorklogReturn")> Boolean
        ' Asks the server for a yes or no answer; the request carries the two strings in order.
        Dim results() As Object = Me.Invoke("hasPermissionToCreateWorklog", New Object() {in0, in1})
        ' With Option Strict Off, CType from Object to Boolean also converts other convertible
        ' values, and a Nothing in slot 0 becomes False instead of raising an error.
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub hasPermissionToCreateWorklogAsync(ByVal in0 As String, ByVal in1 As String)
        ' Forwards with Nothing as userState.
        Me.hasPermissionToCreateWorklogAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub hasPermissionToCreateWorklogAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.hasPermissionToCreateWorklogOperationCompleted Is Nothing) Then
            ' Created on first use, then reused by later permission checks.
            Me.hasPermissionToCreateWorklogOperationCompleted = AddressOf Me.OnhasPermissionToCreateWorklogOperationCompleted
        End If
        ' The answer comes back through the Completed event, not as a return value.
        Me.InvokeAsync("hasPermissionToCreateWorklog", New Object() {in0, in1}, Me.hasPermissionToCreateWorklogOperationCompleted, userState)
    End Sub
    
    Private Sub OnhasPermissionToCreateWorklogOperationCompleted(ByVal arg As Object)
        ' Skips raising when no one listens.
        If (Not (Me.hasPermissionToCreateWorklogCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the Results array so subscribers read a Boolean through the typed arguments.
            RaiseEvent hasPermissionToCreateWorklogCompleted(Me, New hasPermissionToCreateWorklogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function hasPermissionToDeleteWorklog(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("hasPermissionToDeleteWorklogReturn")> Boolean
        ' Same shape as the create check, for the delete permission.
        Dim results() As Object = Me.Invoke("hasPermissionToDeleteWorklog", New Object() {in0, in1})
        ' A Nothing in slot 0 turns into False under this conversion.
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub hasPermissionToDeleteWorklogAsync(ByVal in0 As String, ByVal in1 As String)
        ' Forwards with Nothing as userState.
        Me.hasPermissionToDeleteWorklogAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub hasPermissionToDeleteWorklogAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.hasPermissionToDeleteWorklogOperationCompleted Is Nothing) Then
            ' Binds the handler once.
            Me.hasPermissionToDeleteWorklogOperationCompleted = AddressOf Me.OnhasPermissionToDeleteWorklogOperationCompleted
        End If
        ' Starts the check and returns at once.
        Me.InvokeAsync("hasPermissionToDeleteWorklog", New Object() {in0, in1}, Me.hasPermissionToDeleteWorklogOperationCompleted, userState)
    End Sub
    
    Private Sub OnhasPermissionToDeleteWorklogOperationCompleted(ByVal arg As Object)
        ' No subscribers means no event.
        If (Not (Me.hasPermissionToDeleteWorklogCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Typed arguments carry the Boolean answer along with error and cancellation.
            RaiseEvent hasPermissionToDeleteWorklogCompleted(Me, New hasPermissionToDeleteWorklogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function hasPermissionToUpdateWorklog(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("hasPermissionToUpdateWorklogReturn")> Boolean
        ' Blocks for the update-permission answer; a fault becomes an exception.
        Dim results() As Object = Me.Invoke("hasPermissionToUpdateWorklog", New Object() {in0, in1})
        ' As in the other checks, Nothing converts to False.
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub hasPermissionToUpdateWorklogAsync(ByVal in0 As String, ByVal in1 As String)
        ' Forwards with Nothing as userState.
        Me.hasPermissionToUpdateWorklogAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub hasPermissionToUpdateWorklogAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.hasPermissionToUpdateWorklogOperationCompleted Is Nothing) Then
            ' Created on first use and kept.
            Me.hasPermissionToUpdateWorklogOperationCompleted = AddressOf Me.OnhasPermissionToUpdateWorklogOperationCompleted
        End If
        ' Same two arguments as the synchronous check.
        Me.InvokeAsync("hasPermissionToUpdateWorklog", New Object() {in0, in1}, Me.hasPermissionToUpdateWorklogOperationCompleted, userState)
    End Sub
    
    Private Sub OnhasPermissionToUpdateWorklogOperationCompleted(ByVal arg As Object)
        ' Nothing is raised without subscribers.
        If (Not (Me.hasPermissionToUpdateWorklogCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Delivers the Boolean answer, or the error, to subscribers.
            RaiseEvent hasPermissionToUpdateWorklogCompleted(Me, New hasPermissionToUpdateWorklogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
