Option Strict On
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class JiraSoapServiceService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function createUser(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As String, ByVal in4 As String) As <System.Xml.Serialization.SoapElementAttribute("createUserReturn")> RemoteUser
        ' The attribute above sets RPC style with an empty SOAPAction. The reply is read
        ' against its ResponseNamespace, which differs from the request namespace, so both
        ' values must match what the server sends or the return value cannot be read.
        ' Arguments go by position, not by name: the array order must match the operation's
        ' parameter order, in0 first, or the server receives values in the wrong slots.
        Dim results() As Object = Me.Invoke("createUser", New Object() {in0, in1, in2, in3, in4})
        ' A SOAP fault from the server is thrown by Invoke, so this line runs only on success.
        ' The operation has one return value, so it is always at index 0. CType yields Nothing
        ' when the reply holds no user, and throws InvalidCastException if the reply
        ' deserializes to another type.
        Return CType(results(0),RemoteUser)
    End Function
    
    '''<remarks/>
    Public Overloads Sub createUserAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As String, ByVal in4 As String)
        ' With Nothing as userState, handlers cannot tell this call apart from other
        ' createUser calls by the UserState in the event arguments.
        Me.createUserAsync(in0, in1, in2, in3, in4, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub createUserAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As String, ByVal in4 As String, ByVal userState As Object)
        ' This check keeps the delegate single. Without it, each call would replace the cached
        ' field with a fresh delegate.
        If (Me.createUserOperationCompleted Is Nothing) Then
            Me.createUserOperationCompleted = AddressOf Me.OncreateUserOperationCompleted
        End If
        ' This returns at once, and the reply is handled on another thread. The base class
        ' passes the result to the callback through the synchronization context current at
        ' this call, so under Windows Forms a call started on the UI thread raises
        ' createUserCompleted on that thread. An error or cancellation is not thrown here; it
        ' arrives in the event arguments instead.
        Me.InvokeAsync("createUser", New Object() {in0, in1, in2, in3, in4}, Me.createUserOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' This runs once per finished asynchronous createUser call. arg holds the
    ''' InvokeCompletedEventArgs that the base class built for it.
    ''' </summary>
    Private Sub OncreateUserOperationCompleted(ByVal arg As Object)
        ' createUserCompletedEvent is the hidden field behind the createUserCompleted event.
        ' It is Nothing while no handler is attached, and the result is then dropped without
        ' building event arguments. Handlers must be attached before createUserAsync is
        ' called, since a reply that completes before that is not delivered.
        If (Not (Me.createUserCompletedEvent) Is Nothing) Then
            ' The cast holds because InvokeAsync completes with this argument type. Any other
            ' caller passing a different object would get an InvalidCastException.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed through unchanged. Handlers
            ' should check Error and Cancelled before reading the returned user.
            RaiseEvent createUserCompleted(Me, New createUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssue(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getIssueReturn")> RemoteIssue
        ' Both strings are sent by position as in0 and in1. The returned issue is Nothing when
        ' the reply holds none.
        Dim results() As Object = Me.Invoke("getIssue", New Object() {in0, in1})
        Return CType(results(0),RemoteIssue)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getIssueAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getIssueAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getIssueOperationCompleted Is Nothing) Then
            Me.getIssueOperationCompleted = AddressOf Me.OngetIssueOperationCompleted
        End If
        Me.InvokeAsync("getIssue", New Object() {in0, in1}, Me.getIssueOperationCompleted, userState)
    End Sub
    
    Private Sub OngetIssueOperationCompleted(ByVal arg As Object)
        ' This follows the same rule as OncreateUserOperationCompleted: with no handler
        ' attached, the finished result is dropped.
        If (Not (Me.getIssueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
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
        Return CType(results(0),RemoteIssue)
    End Function
    
    '''<remarks/>
    Public Overloads Sub createIssueAsync(ByVal in0 As String, ByVal in1 As RemoteIssue)
        Me.createIssueAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub createIssueAsync(ByVal in0 As String, ByVal in1 As RemoteIssue, ByVal userState As Object)
        If (Me.createIssueOperationCompleted Is Nothing) Then
            Me.createIssueOperationCompleted = AddressOf Me.OncreateIssueOperationCompleted
        End If
        Me.InvokeAsync("createIssue", New Object() {in0, in1}, Me.createIssueOperationCompleted, userState)
    End Sub
    
    Private Sub OncreateIssueOperationCompleted(ByVal arg As Object)
        If (Not (Me.createIssueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent createIssueCompleted(Me, New createIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getAvailableActions(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getAvailableActionsReturn")> RemoteNamedObject()
        Dim results() As Object = Me.Invoke("getAvailableActions", New Object() {in0, in1})
        ' For array results, CType gives Nothing when the reply holds no array. Callers should
        ' handle Nothing as well as an empty array.
        Return CType(results(0),RemoteNamedObject())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getAvailableActionsAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getAvailableActionsAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getAvailableActionsAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getAvailableActionsOperationCompleted Is Nothing) Then
            Me.getAvailableActionsOperationCompleted = AddressOf Me.OngetAvailableActionsOperationCompleted
        End If
        Me.InvokeAsync("getAvailableActions", New Object() {in0, in1}, Me.getAvailableActionsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetAvailableActionsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getAvailableActionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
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
        Return CType(results(0),RemoteIssue)
    End Function
    
    '''<remarks/>
    Public Overloads Sub updateIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteFieldValue())
        Me.updateIssueAsync(in0, in1, in2, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub updateIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteFieldValue(), ByVal userState As Object)
        If (Me.updateIssueOperationCompleted Is Nothing) Then
            Me.updateIssueOperationCompleted = AddressOf Me.OnupdateIssueOperationCompleted
        End If
        ' The same argument order as the synchronous updateIssue applies, with in2 last.
        Me.InvokeAsync("updateIssue", New Object() {in0, in1, in2}, Me.updateIssueOperationCompleted, userState)
    End Sub
    
    Private Sub OnupdateIssueOperationCompleted(ByVal arg As Object)
        If (Not (Me.updateIssueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent updateIssueCompleted(Me, New updateIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getConfiguration(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getConfigurationReturn")> RemoteConfiguration
        ' This operation takes a single argument, so the array holds in0 alone.
        Dim results() As Object = Me.Invoke("getConfiguration", New Object() {in0})
        Return CType(results(0),RemoteConfiguration)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getConfigurationAsync(ByVal in0 As String)
        Me.getConfigurationAsync(in0, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getConfigurationAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getConfigurationOperationCompleted Is Nothing) Then
            Me.getConfigurationOperationCompleted = AddressOf Me.OngetConfigurationOperationCompleted
        End If
        Me.InvokeAsync("getConfiguration", New Object() {in0}, Me.getConfigurationOperationCompleted, userState)
    End Sub
    
    Private Sub OngetConfigurationOperationCompleted(ByVal arg As Object)
        If (Not (Me.getConfigurationCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getConfigurationCompleted(Me, New getConfigurationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getComponents(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getComponentsReturn")> RemoteComponent()
        Dim results() As Object = Me.Invoke("getComponents", New Object() {in0, in1})
        ' Components come back as an array, and a reply without one gives Nothing rather than
        ' an empty array.
        Return CType(results(0),RemoteComponent())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getComponentsAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getComponentsAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getComponentsAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getComponentsOperationCompleted Is Nothing) Then
            Me.getComponentsOperationCompleted = AddressOf Me.OngetComponentsOperationCompleted
        End If
        Me.InvokeAsync("getComponents", New Object() {in0, in1}, Me.getComponentsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetComponentsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getComponentsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getComponentsCompleted(Me, New getComponentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getSecurityLevel(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getSecurityLevelReturn")> RemoteSecurityLevel
        Dim results() As Object = Me.Invoke("getSecurityLevel", New Object() {in0, in1})
        ' One security level is returned at index 0, or Nothing when the reply holds none.
        Return CType(results(0),RemoteSecurityLevel)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getSecurityLevelAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getSecurityLevelAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getSecurityLevelAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getSecurityLevelOperationCompleted Is Nothing) Then
            Me.getSecurityLevelOperationCompleted = AddressOf Me.OngetSecurityLevelOperationCompleted
        End If
        Me.InvokeAsync("getSecurityLevel", New Object() {in0, in1}, Me.getSecurityLevelOperationCompleted, userState)
    End Sub
    
    Private Sub OngetSecurityLevelOperationCompleted(ByVal arg As Object)
        If (Not (Me.getSecurityLevelCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getSecurityLevelCompleted(Me, New getSecurityLevelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function updateProject(ByVal in0 As String, ByVal in1 As RemoteProject) As <System.Xml.Serialization.SoapElementAttribute("updateProjectReturn")> RemoteProject
        ' in1 is serialized as the project to send. The returned project is a separate
        ' instance read from the reply, so later changes to one do not reach the other.
        Dim results() As Object = Me.Invoke("updateProject", New Object() {in0, in1})
        Return CType(results(0),RemoteProject)
    End Function
    
    '''<remarks/>
    Public Overloads Sub updateProjectAsync(ByVal in0 As String, ByVal in1 As RemoteProject)
        Me.updateProjectAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub updateProjectAsync(ByVal in0 As String, ByVal in1 As RemoteProject, ByVal userState As Object)
        If (Me.updateProjectOperationCompleted Is Nothing) Then
            Me.updateProjectOperationCompleted = AddressOf Me.OnupdateProjectOperationCompleted
        End If
        Me.InvokeAsync("updateProject", New Object() {in0, in1}, Me.updateProjectOperationCompleted, userState)
    End Sub
    
    Private Sub OnupdateProjectOperationCompleted(ByVal arg As Object)
        If (Not (Me.updateProjectCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent updateProjectCompleted(Me, New updateProjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getProjectByKey(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getProjectByKeyReturn")> RemoteProject
        Dim results() As Object = Me.Invoke("getProjectByKey", New Object() {in0, in1})
        ' The project is returned at index 0, or Nothing when the reply holds none. A fault
        ' from the server is thrown by Invoke before this line.
        Return CType(results(0),RemoteProject)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getProjectByKeyAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getProjectByKeyAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getProjectByKeyAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getProjectByKeyOperationCompleted Is Nothing) Then
            Me.getProjectByKeyOperationCompleted = AddressOf Me.OngetProjectByKeyOperationCompleted
        End If
        Me.InvokeAsync("getProjectByKey", New Object() {in0, in1}, Me.getProjectByKeyOperationCompleted, userState)
    End Sub
    
    Private Sub OngetProjectByKeyOperationCompleted(ByVal arg As Object)
        If (Not (Me.getProjectByKeyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getProjectByKeyCompleted(Me, New getProjectByKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getPriorities(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getPrioritiesReturn")> RemotePriority()
        Dim results() As Object = Me.Invoke("getPriorities", New Object() {in0})
        ' Priorities come back as an array, and a reply without one gives Nothing.
        Return CType(results(0),RemotePriority())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getPrioritiesAsync(ByVal in0 As String)
        Me.getPrioritiesAsync(in0, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getPrioritiesAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getPrioritiesOperationCompleted Is Nothing) Then
            Me.getPrioritiesOperationCompleted = AddressOf Me.OngetPrioritiesOperationCompleted
        End If
        Me.InvokeAsync("getPriorities", New Object() {in0}, Me.getPrioritiesOperationCompleted, userState)
    End Sub
    
    Private Sub OngetPrioritiesOperationCompleted(ByVal arg As Object)
        If (Not (Me.getPrioritiesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getPrioritiesCompleted(Me, New getPrioritiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getResolutions(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getResolutionsReturn")> RemoteResolution()
        Dim results() As Object = Me.Invoke("getResolutions", New Object() {in0})
        ' Resolutions come back as an array, and a reply without one gives Nothing.
        Return CType(results(0),RemoteResolution())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getResolutionsAsync(ByVal in0 As String)
        Me.getResolutionsAsync(in0, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getResolutionsAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getResolutionsOperationCompleted Is Nothing) Then
            Me.getResolutionsOperationCompleted = AddressOf Me.OngetResolutionsOperationCompleted
        End If
        ' As with every asynchronous call here, getResolutionsCompleted is raised only if a
        ' handler is attached when the reply arrives.
        Me.InvokeAsync("getResolutions", New Object() {in0}, Me.getResolutionsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetResolutionsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getResolutionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getResolutionsCompleted(Me, New getResolutionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
