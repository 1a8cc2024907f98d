' Client-side proxy calls for the remote service's filter and issue-search operations, each
' offered three ways. The blocking function passes its arguments in order to
' SoapHttpClientProtocol.Invoke, which sends an RPC-style SOAP request under the operation name
' and returns the deserialized reply as an object array; element 0 is then cast to the declared
' return type. The short Async overload forwards to the long one with a Nothing userState. The
' long overload creates a per-operation completion delegate on first use, starts InvokeAsync and
' returns at once. When the reply arrives, the private On...OperationCompleted callback wraps the
' InvokeCompletedEventArgs in a typed event-args object and raises the matching Completed event,
' but only if a handler is attached.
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
    ''' NoInlining stops the JIT from inlining this method into its callers. SoapRpcMethodAttribute,
    ''' with an empty action string, sets the namespaces of the request and response wrapper
    ''' elements. The SoapElementAttribute on the return type names the reply element that Invoke
    ''' reads the result from.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Function getFavouriteFilters(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getFavouriteFiltersReturn")> RemoteFilter()
        ' Invoke blocks until the reply is read. A SOAP fault or a transport failure reaches the
        ' caller as an exception from this line, not as a result.
        Dim results() As Object = Me.Invoke("getFavouriteFilters", New Object() {in0})
        ' results(0) is the value read from the getFavouriteFiltersReturn element. If that value
        ' is Nothing, the cast also yields Nothing rather than an empty array, so callers must
        ' check before iterating.
        Return CType(results(0),RemoteFilter())
    End Function
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getFavouriteFiltersAsync(ByVal in0 As String)
        ' With Nothing as userState, a handler of the completed event cannot tell this call apart
        ' from other pending calls of the same operation.
        Me.getFavouriteFiltersAsync(in0, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getFavouriteFiltersAsync(ByVal in0 As String, ByVal userState As Object)
        ' The callback delegate is built once per proxy instance and reused by every later async
        ' call of this operation, so all of them complete through the same private handler.
        If (Me.getFavouriteFiltersOperationCompleted Is Nothing) Then
            Me.getFavouriteFiltersOperationCompleted = AddressOf Me.OngetFavouriteFiltersOperationCompleted
        End If
        ' InvokeAsync returns immediately. The callback runs later on the synchronization context
        ' captured when the call started, for example the UI thread of a forms application, and
        ' userState comes back unchanged.
        Me.InvokeAsync("getFavouriteFilters", New Object() {in0}, Me.getFavouriteFiltersOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OngetFavouriteFiltersOperationCompleted(ByVal arg As Object)
        ' getFavouriteFiltersCompletedEvent is the hidden backing field VB generates for the
        ' event. It is Nothing when no handler is attached, and then the reply, including any
        ' error, is silently dropped.
        If (Not (Me.getFavouriteFiltersCompletedEvent) Is Nothing) Then
            ' The cast relies on the framework passing an InvokeCompletedEventArgs. Its Results
            ' holds the deserialized reply, Error holds any exception, and Cancelled shows whether
            ' CancelAsync stopped the call.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getFavouriteFiltersCompleted(Me, New getFavouriteFiltersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssueCountForFilter(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getIssueCountForFilterReturn")> Long
        ' The two strings go into the request in this order, so swapping in0 and in1 here changes
        ' which value the server reads for each parameter.
        Dim results() As Object = Me.Invoke("getIssueCountForFilter", New Object() {in0, in1})
        ' CType unboxes the deserialized count. If results(0) were Nothing, VB would convert it to
        ' 0, so a missing value looks the same as a real count of zero.
        Return CType(results(0),Long)
    End Function
    
    Public Overloads Sub getIssueCountForFilterAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getIssueCountForFilterAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub getIssueCountForFilterAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        ' As with the other operations, the delegate is cached so repeated async counts do not
        ' allocate a new callback each time.
        If (Me.getIssueCountForFilterOperationCompleted Is Nothing) Then
            Me.getIssueCountForFilterOperationCompleted = AddressOf Me.OngetIssueCountForFilterOperationCompleted
        End If
        ' The argument array must match the synchronous version element for element; a different
        ' length or order would bind the values to the wrong SOAP parameters.
        Me.InvokeAsync("getIssueCountForFilter", New Object() {in0, in1}, Me.getIssueCountForFilterOperationCompleted, userState)
    End Sub
    
    Private Sub OngetIssueCountForFilterOperationCompleted(ByVal arg As Object)
        ' If no handler is attached, the count and any fault from this call are discarded.
        If (Not (Me.getIssueCountForFilterCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getIssueCountForFilterCompleted(Me, New getIssueCountForFilterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssuesFromTextSearch(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getIssuesFromTextSearchReturn")> RemoteIssue()
        ' Same binding as the count query, but the reply element is read as an array of
        ' RemoteIssue rather than a single number.
        Dim results() As Object = Me.Invoke("getIssuesFromTextSearch", New Object() {in0, in1})
        ' A reply with no issues may come back as Nothing or as an empty array, depending on the
        ' server's encoding; callers should handle both.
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
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssuesFromTextSearchWithProject(ByVal in0 As String, ByVal in1() As String, ByVal in2 As String, ByVal in3 As Integer) As <System.Xml.Serialization.SoapElementAttribute("getIssuesFromTextSearchWithProjectReturn")> RemoteIssue()
        ' in1 is a string array and is sent as a SOAP-encoded array. in3 is an Integer and goes
        ' last; the element order must follow the parameter order.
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
        ' Same four values in the same order as the blocking call, followed by the shared callback
        ' and the caller's userState.
        Me.InvokeAsync("getIssuesFromTextSearchWithProject", New Object() {in0, in1, in2, in3}, Me.getIssuesFromTextSearchWithProjectOperationCompleted, userState)
    End Sub
    
    Private Sub OngetIssuesFromTextSearchWithProjectOperationCompleted(ByVal arg As Object)
        If (Not (Me.getIssuesFromTextSearchWithProjectCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getIssuesFromTextSearchWithProjectCompleted(Me, New getIssuesFromTextSearchWithProjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getSavedFilters(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getSavedFiltersReturn")> RemoteFilter()
        ' The operation name comes from Localization.StringTable.GetString(6068) at run time, not
        ' from a literal. Invoke uses that name to find the proxy method whose SOAP attributes
        ' control serialization, so the lookup must return the name of a method on this class.
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6068), New Object() {in0})
        Return CType(results(0),RemoteFilter())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getSavedFiltersAsync(ByVal in0 As String)
        Me.getSavedFiltersAsync(in0, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getSavedFiltersAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getSavedFiltersOperationCompleted Is Nothing) Then
            Me.getSavedFiltersOperationCompleted = AddressOf Me.OngetSavedFiltersOperationCompleted
        End If
        ' This uses the same string-table index as the blocking getSavedFilters, so both paths
        ' call one operation; changing only one of them would split them.
        Me.InvokeAsync(Localization.StringTable.GetString(6068), New Object() {in0}, Me.getSavedFiltersOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The parameter is named e here instead of arg, but it receives the same
    ''' InvokeCompletedEventArgs object as the other handlers.
    ''' </summary>
    Private Sub OngetSavedFiltersOperationCompleted(ByVal e As Object)
        If (Not (Me.getSavedFiltersCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getSavedFiltersCompleted(Me, New getSavedFiltersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssuesFromFilter(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getIssuesFromFilterReturn")> RemoteIssue()
        ' The name is again looked up by index (6264), and the async overload uses the same
        ' lookup; the two string arguments follow in parameter order.
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6264), New Object() {in0, in1})
        Return CType(results(0),RemoteIssue())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getIssuesFromFilterAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getIssuesFromFilterAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getIssuesFromFilterAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getIssuesFromFilterOperationCompleted Is Nothing) Then
            Me.getIssuesFromFilterOperationCompleted = AddressOf Me.OngetIssuesFromFilterOperationCompleted
        End If
        ' This must stay the same index as the blocking call above.
        Me.InvokeAsync(Localization.StringTable.GetString(6264), New Object() {in0, in1}, Me.getIssuesFromFilterOperationCompleted, userState)
    End Sub
    
    Private Sub OngetIssuesFromFilterOperationCompleted(ByVal e As Object)
        If (Not (Me.getIssuesFromFilterCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getIssuesFromFilterCompleted(Me, New getIssuesFromFilterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssuesFromFilterWithLimit(ByVal in0 As String, ByVal in1 As String, ByVal in2 As Integer, ByVal in3 As Integer) As <System.Xml.Serialization.SoapElementAttribute("getIssuesFromFilterWithLimitReturn")> RemoteIssue()
        ' Two Integer arguments follow the two strings. For example, in2 = 0 and in3 = 50 are sent
        ' as the third and fourth parameters in that order; the array order must not change.
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6306), New Object() {in0, in1, in2, in3})
        Return CType(results(0),RemoteIssue())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getIssuesFromFilterWithLimitAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As Integer, ByVal in3 As Integer)
        Me.getIssuesFromFilterWithLimitAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getIssuesFromFilterWithLimitAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As Integer, ByVal in3 As Integer, ByVal userState As Object)
        If (Me.getIssuesFromFilterWithLimitOperationCompleted Is Nothing) Then
            Me.getIssuesFromFilterWithLimitOperationCompleted = AddressOf Me.OngetIssuesFromFilterWithLimitOperationCompleted
        End If
        ' This uses the same index, 6306, and the same argument order as
        ' getIssuesFromFilterWithLimit.
        Me.InvokeAsync(Localization.StringTable.GetString(6306), New Object() {in0, in1, in2, in3}, Me.getIssuesFromFilterWithLimitOperationCompleted, userState)
    End Sub
    
    Private Sub OngetIssuesFromFilterWithLimitOperationCompleted(ByVal e As Object)
        If (Not (Me.getIssuesFromFilterWithLimitCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getIssuesFromFilterWithLimitCompleted(Me, New getIssuesFromFilterWithLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssuesFromTextSearchWithLimit(ByVal in0 As String, ByVal in1 As String, ByVal in2 As Integer, ByVal in3 As Integer) As <System.Xml.Serialization.SoapElementAttribute("getIssuesFromTextSearchWithLimitReturn")> RemoteIssue()
        ' The layout matches the filter-with-limit call, but the operation name here is a literal
        ' string.
        Dim results() As Object = Me.Invoke("getIssuesFromTextSearchWithLimit", New Object() {in0, in1, in2, in3})
        Return CType(results(0),RemoteIssue())
    End Function
    
    Public Overloads Sub getIssuesFromTextSearchWithLimitAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As Integer, ByVal in3 As Integer)
        Me.getIssuesFromTextSearchWithLimitAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    Public Overloads Sub getIssuesFromTextSearchWithLimitAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As Integer, ByVal in3 As Integer, ByVal userState As Object)
        If (Me.getIssuesFromTextSearchWithLimitOperationCompleted Is Nothing) Then
            Me.getIssuesFromTextSearchWithLimitOperationCompleted = AddressOf Me.OngetIssuesFromTextSearchWithLimitOperationCompleted
        End If
        ' The four values are passed exactly as to the blocking call; only userState is extra.
        Me.InvokeAsync("getIssuesFromTextSearchWithLimit", New Object() {in0, in1, in2, in3}, Me.getIssuesFromTextSearchWithLimitOperationCompleted, userState)
    End Sub
    
    Private Sub OngetIssuesFromTextSearchWithLimitOperationCompleted(ByVal arg As Object)
        If (Not (Me.getIssuesFromTextSearchWithLimitCompletedEvent) Is Nothing) Then
            ' This cast has the same framework guarantee as the other handlers; it runs only when
            ' a handler is attached.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getIssuesFromTextSearchWithLimitCompleted(Me, New getIssuesFromTextSearchWithLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
