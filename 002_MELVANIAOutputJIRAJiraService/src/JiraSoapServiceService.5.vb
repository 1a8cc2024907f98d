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
    ''' With RPC encoding the parameter names become element names in the request, so renaming
    ''' in0 changes the message on the wire. The empty string sends an empty SOAPAction header.
    ''' Replies are read in ResponseNamespace, which differs from RequestNamespace, and both
    ''' must stay as the server uses them.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssueTypes(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getIssueTypesReturn")> RemoteIssueType()
        ' Invoke finds the operation by this name among the class's own methods, so the string
        ' must stay equal to the method name. The array is sent positionally, so its order
        ' must match the declared parameters. A server fault or a transport failure surfaces
        ' here as an exception on the calling thread, which stays blocked until the reply
        ' arrives.
        Dim results() As Object = Me.Invoke("getIssueTypes", New Object() {in0})
        ' Invoke returns the reply values with the return value at index 0. CType passes
        ' Nothing through unchanged, so a null reply reaches the caller as Nothing rather than
        ' as an empty array.
        Return CType(results(0), RemoteIssueType())
    End Function
    
    ''' <summary>
    ''' Passing no state object means handlers cannot tell two overlapping calls to this
    ''' operation apart. Only one such call can be pending at a time.
    ''' </summary>
    Public Overloads Sub getIssueTypesAsync(ByVal in0 As String)
        Me.getIssueTypesAsync(in0, Nothing)
    End Sub
    
    Public Overloads Sub getIssueTypesAsync(ByVal in0 As String, ByVal userState As Object)
        ' The delegate is built once, on the first asynchronous call to this operation, and
        ' every later call reuses it.
        If (Me.getIssueTypesOperationCompleted Is Nothing) Then
            Me.getIssueTypesOperationCompleted = AddressOf Me.OngetIssueTypesOperationCompleted
        End If
        ' Overlapping calls each need their own userState value, because the base class
        ' rejects a state object that a pending call still holds. CancelAsync also finds a
        ' call by this value. The completion is posted through the synchronization context
        ' captured here, so under Windows Forms the event is raised on the thread that started
        ' the call, usually the UI thread.
        Me.InvokeAsync("getIssueTypes", New Object() {in0}, Me.getIssueTypesOperationCompleted, userState)
    End Sub
    
    Private Sub OngetIssueTypesOperationCompleted(ByVal arg As Object)
        ' With no handler attached, the result and any error are dropped without notice.
        ' Attach the handler before starting the call.
        If (Not (Me.getIssueTypesCompletedEvent) Is Nothing) Then
            ' InvokeAsync hands this callback an InvokeCompletedEventArgs, so the cast matches
            ' what the base class passes.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed arguments receive the whole Results array, with the return value at
            ' index 0. They are raised even when Error is set or the call was cancelled, so
            ' handlers must check those flags first.
            RaiseEvent getIssueTypesCompleted(Me, New getIssueTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getStatuses(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getStatusesReturn")> RemoteStatus()
        Dim results() As Object = Me.Invoke("getStatuses", New Object() {in0})
        Return CType(results(0), RemoteStatus())
    End Function
    
    Public Overloads Sub getStatusesAsync(ByVal in0 As String)
        Me.getStatusesAsync(in0, Nothing)
    End Sub
    
    Public Overloads Sub getStatusesAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getStatusesOperationCompleted Is Nothing) Then
            Me.getStatusesOperationCompleted = AddressOf Me.OngetStatusesOperationCompleted
        End If
        Me.InvokeAsync("getStatuses", New Object() {in0}, Me.getStatusesOperationCompleted, userState)
    End Sub
    
    Private Sub OngetStatusesOperationCompleted(ByVal arg As Object)
        If (Not (Me.getStatusesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getStatusesCompleted(Me, New getStatusesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getSubTaskIssueTypes(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getSubTaskIssueTypesReturn")> RemoteIssueType()
        ' This operation returns the same element type as getIssueTypes, so both lists can go
        ' through the same handling code.
        Dim results() As Object = Me.Invoke("getSubTaskIssueTypes", New Object() {in0})
        Return CType(results(0), RemoteIssueType())
    End Function
    
    Public Overloads Sub getSubTaskIssueTypesAsync(ByVal in0 As String)
        Me.getSubTaskIssueTypesAsync(in0, Nothing)
    End Sub
    
    Public Overloads Sub getSubTaskIssueTypesAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getSubTaskIssueTypesOperationCompleted Is Nothing) Then
            Me.getSubTaskIssueTypesOperationCompleted = AddressOf Me.OngetSubTaskIssueTypesOperationCompleted
        End If
        Me.InvokeAsync("getSubTaskIssueTypes", New Object() {in0}, Me.getSubTaskIssueTypesOperationCompleted, userState)
    End Sub
    
    Private Sub OngetSubTaskIssueTypesOperationCompleted(ByVal arg As Object)
        If (Not (Me.getSubTaskIssueTypesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getSubTaskIssueTypesCompleted(Me, New getSubTaskIssueTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getProjectRoles(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getProjectRolesReturn")> RemoteProjectRole()
        Dim results() As Object = Me.Invoke("getProjectRoles", New Object() {in0})
        Return CType(results(0), RemoteProjectRole())
    End Function
    
    Public Overloads Sub getProjectRolesAsync(ByVal in0 As String)
        Me.getProjectRolesAsync(in0, Nothing)
    End Sub
    
    Public Overloads Sub getProjectRolesAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getProjectRolesOperationCompleted Is Nothing) Then
            Me.getProjectRolesOperationCompleted = AddressOf Me.OngetProjectRolesOperationCompleted
        End If
        Me.InvokeAsync("getProjectRoles", New Object() {in0}, Me.getProjectRolesOperationCompleted, userState)
    End Sub
    
    Private Sub OngetProjectRolesOperationCompleted(ByVal arg As Object)
        If (Not (Me.getProjectRolesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getProjectRolesCompleted(Me, New getProjectRolesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getProjectRole(ByVal in0 As String, ByVal in1 As Long) As <System.Xml.Serialization.SoapElementAttribute("getProjectRoleReturn")> RemoteProjectRole
        ' in1 is sent as a 64-bit integer, and the reply is a single role rather than an
        ' array.
        Dim results() As Object = Me.Invoke("getProjectRole", New Object() {in0, in1})
        Return CType(results(0), RemoteProjectRole)
    End Function
    
    Public Overloads Sub getProjectRoleAsync(ByVal in0 As String, ByVal in1 As Long)
        Me.getProjectRoleAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub getProjectRoleAsync(ByVal in0 As String, ByVal in1 As Long, ByVal userState As Object)
        If (Me.getProjectRoleOperationCompleted Is Nothing) Then
            Me.getProjectRoleOperationCompleted = AddressOf Me.OngetProjectRoleOperationCompleted
        End If
        Me.InvokeAsync("getProjectRole", New Object() {in0, in1}, Me.getProjectRoleOperationCompleted, userState)
    End Sub
    
    Private Sub OngetProjectRoleOperationCompleted(ByVal arg As Object)
        If (Not (Me.getProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getProjectRoleCompleted(Me, New getProjectRoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getProjectRoleActors(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal in2 As RemoteProject) As <System.Xml.Serialization.SoapElementAttribute("getProjectRoleActorsReturn")> RemoteProjectRoleActors
        Dim results() As Object = Me.Invoke("getProjectRoleActors", New Object() {in0, in1, in2})
        Return CType(results(0), RemoteProjectRoleActors)
    End Function
    
    Public Overloads Sub getProjectRoleActorsAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal in2 As RemoteProject)
        Me.getProjectRoleActorsAsync(in0, in1, in2, Nothing)
    End Sub
    
    Public Overloads Sub getProjectRoleActorsAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal in2 As RemoteProject, ByVal userState As Object)
        If (Me.getProjectRoleActorsOperationCompleted Is Nothing) Then
            Me.getProjectRoleActorsOperationCompleted = AddressOf Me.OngetProjectRoleActorsOperationCompleted
        End If
        Me.InvokeAsync("getProjectRoleActors", New Object() {in0, in1, in2}, Me.getProjectRoleActorsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetProjectRoleActorsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getProjectRoleActorsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getProjectRoleActorsCompleted(Me, New getProjectRoleActorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getDefaultRoleActors(ByVal in0 As String, ByVal in1 As RemoteProjectRole) As <System.Xml.Serialization.SoapElementAttribute("getDefaultRoleActorsReturn")> RemoteRoleActors
        Dim results() As Object = Me.Invoke("getDefaultRoleActors", New Object() {in0, in1})
        Return CType(results(0), RemoteRoleActors)
    End Function
    
    Public Overloads Sub getDefaultRoleActorsAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole)
        Me.getDefaultRoleActorsAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub getDefaultRoleActorsAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal userState As Object)
        If (Me.getDefaultRoleActorsOperationCompleted Is Nothing) Then
            Me.getDefaultRoleActorsOperationCompleted = AddressOf Me.OngetDefaultRoleActorsOperationCompleted
        End If
        Me.InvokeAsync("getDefaultRoleActors", New Object() {in0, in1}, Me.getDefaultRoleActorsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetDefaultRoleActorsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getDefaultRoleActorsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getDefaultRoleActorsCompleted(Me, New getDefaultRoleActorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub removeAllRoleActorsByNameAndType(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String)
        ' The three strings are sent in the order in0, in1, in2. Swapping two arguments still
        ' compiles, because all three are String. The reply carries no value, so the only sign
        ' of failure is an exception.
        Me.Invoke("removeAllRoleActorsByNameAndType", New Object() {in0, in1, in2})
    End Sub
    
    Public Overloads Sub removeAllRoleActorsByNameAndTypeAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String)
        Me.removeAllRoleActorsByNameAndTypeAsync(in0, in1, in2, Nothing)
    End Sub
    
    Public Overloads Sub removeAllRoleActorsByNameAndTypeAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal userState As Object)
        If (Me.removeAllRoleActorsByNameAndTypeOperationCompleted Is Nothing) Then
            Me.removeAllRoleActorsByNameAndTypeOperationCompleted = AddressOf Me.OnremoveAllRoleActorsByNameAndTypeOperationCompleted
        End If
        Me.InvokeAsync("removeAllRoleActorsByNameAndType", New Object() {in0, in1, in2}, Me.removeAllRoleActorsByNameAndTypeOperationCompleted, userState)
    End Sub
    
    Private Sub OnremoveAllRoleActorsByNameAndTypeOperationCompleted(ByVal arg As Object)
        If (Not (Me.removeAllRoleActorsByNameAndTypeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A Sub operation has no return value, so plain AsyncCompletedEventArgs carry only
            ' the error, the cancel flag and the state.
            RaiseEvent removeAllRoleActorsByNameAndTypeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub removeAllRoleActorsByProject(ByVal in0 As String, ByVal in1 As RemoteProject)
        Me.Invoke("removeAllRoleActorsByProject", New Object() {in0, in1})
    End Sub
    
    Public Overloads Sub removeAllRoleActorsByProjectAsync(ByVal in0 As String, ByVal in1 As RemoteProject)
        Me.removeAllRoleActorsByProjectAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub removeAllRoleActorsByProjectAsync(ByVal in0 As String, ByVal in1 As RemoteProject, ByVal userState As Object)
        If (Me.removeAllRoleActorsByProjectOperationCompleted Is Nothing) Then
            Me.removeAllRoleActorsByProjectOperationCompleted = AddressOf Me.OnremoveAllRoleActorsByProjectOperationCompleted
        End If
        Me.InvokeAsync("removeAllRoleActorsByProject", New Object() {in0, in1}, Me.removeAllRoleActorsByProjectOperationCompleted, userState)
    End Sub
    
    Private Sub OnremoveAllRoleActorsByProjectOperationCompleted(ByVal arg As Object)
        If (Not (Me.removeAllRoleActorsByProjectCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent removeAllRoleActorsByProjectCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub deleteProjectRole(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal in2 As Boolean)
        Me.Invoke("deleteProjectRole", New Object() {in0, in1, in2})
    End Sub
    
    Public Overloads Sub deleteProjectRoleAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal in2 As Boolean)
        Me.deleteProjectRoleAsync(in0, in1, in2, Nothing)
    End Sub
    
    Public Overloads Sub deleteProjectRoleAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal in2 As Boolean, ByVal userState As Object)
        If (Me.deleteProjectRoleOperationCompleted Is Nothing) Then
            Me.deleteProjectRoleOperationCompleted = AddressOf Me.OndeleteProjectRoleOperationCompleted
        End If
        Me.InvokeAsync("deleteProjectRole", New Object() {in0, in1, in2}, Me.deleteProjectRoleOperationCompleted, userState)
    End Sub
    
    Private Sub OndeleteProjectRoleOperationCompleted(ByVal arg As Object)
        If (Not (Me.deleteProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent deleteProjectRoleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub updateProjectRole(ByVal in0 As String, ByVal in1 As RemoteProjectRole)
        Me.Invoke("updateProjectRole", New Object() {in0, in1})
    End Sub
    
    Public Overloads Sub updateProjectRoleAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole)
        Me.updateProjectRoleAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub updateProjectRoleAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal userState As Object)
        If (Me.updateProjectRoleOperationCompleted Is Nothing) Then
            Me.updateProjectRoleOperationCompleted = AddressOf Me.OnupdateProjectRoleOperationCompleted
        End If
        Me.InvokeAsync("updateProjectRole", New Object() {in0, in1}, Me.updateProjectRoleOperationCompleted, userState)
    End Sub
    
    Private Sub OnupdateProjectRoleOperationCompleted(ByVal arg As Object)
        If (Not (Me.updateProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent updateProjectRoleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function createProjectRole(ByVal in0 As String, ByVal in1 As RemoteProjectRole) As <System.Xml.Serialization.SoapElementAttribute("createProjectRoleReturn")> RemoteProjectRole
        ' The returned role is a new instance built from the reply. Nothing the server assigns
        ' is written back into in1, so callers must use the returned object.
        Dim results() As Object = Me.Invoke("createProjectRole", New Object() {in0, in1})
        Return CType(results(0), RemoteProjectRole)
    End Function
    
    Public Overloads Sub createProjectRoleAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole)
        Me.createProjectRoleAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub createProjectRoleAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal userState As Object)
        If (Me.createProjectRoleOperationCompleted Is Nothing) Then
            Me.createProjectRoleOperationCompleted = AddressOf Me.OncreateProjectRoleOperationCompleted
        End If
        Me.InvokeAsync("createProjectRole", New Object() {in0, in1}, Me.createProjectRoleOperationCompleted, userState)
    End Sub
    
    Private Sub OncreateProjectRoleOperationCompleted(ByVal arg As Object)
        If (Not (Me.createProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent createProjectRoleCompleted(Me, New createProjectRoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
