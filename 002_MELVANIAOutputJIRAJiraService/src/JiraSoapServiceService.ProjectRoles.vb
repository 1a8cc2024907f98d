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
    ''' Fetches the project roles in one RPC call with in0 as the only argument. The empty first
    ''' attribute value makes the request carry an empty SOAPAction header.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getProjectRoles(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getProjectRolesReturn")> RemoteProjectRole()
        ' Invoke blocks until the reply arrives. A SOAP fault from the server is thrown as a
        ' SoapException, and transport failures surface as their own exceptions, such as
        ' WebException.
        Dim results() As Object = Me.Invoke("getProjectRoles", New Object() {in0})
        ' The reply is cast straight to a RemoteProjectRole array. A nil value yields Nothing
        ' rather than an empty array, so callers that loop over the result should test for Nothing
        ' first.
        Return CType(results(0), RemoteProjectRole())
    End Function
    
    Public Overloads Sub getProjectRolesAsync(ByVal in0 As String)
        ' Forwards with a Nothing userState, so the completion event carries Nothing as UserState.
        Me.getProjectRolesAsync(in0, Nothing)
    End Sub
    
    Public Overloads Sub getProjectRolesAsync(ByVal in0 As String, ByVal userState As Object)
        ' Lazily builds the callback once per proxy instance. The field is then shared by every
        ' asynchronous getProjectRoles call made on this object.
        If (Me.getProjectRolesOperationCompleted Is Nothing) Then
            Me.getProjectRolesOperationCompleted = AddressOf Me.OngetProjectRolesOperationCompleted
        End If
        ' The argument array must keep the same shape as in the synchronous call, because both are
        ' encoded against the same getProjectRoles operation.
        Me.InvokeAsync("getProjectRoles", New Object() {in0}, Me.getProjectRolesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The base class calls this with an InvokeCompletedEventArgs for each getProjectRoles request
    ''' that finishes, fails or is cancelled.
    ''' </summary>
    Private Sub OngetProjectRolesOperationCompleted(ByVal arg As Object)
        ' With no subscriber to getProjectRolesCompleted the reply is simply dropped. Because this
        ' path never throws, any error is dropped with it.
        If (Not (Me.getProjectRolesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results goes into the typed arguments so handlers can read the role array. Error and
            ' Cancelled should be checked before that array is touched.
            RaiseEvent getProjectRolesCompleted(Me, New getProjectRolesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Fetches a single role chosen by the Long in1. The call uses the same RPC attribute values as
    ''' every other operation in this class.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getProjectRole(ByVal in0 As String, ByVal in1 As Long) As <System.Xml.Serialization.SoapElementAttribute("getProjectRoleReturn")> RemoteProjectRole
        ' in1 is sent as a 64-bit integer, and the reply is a single role rather than an
        ' array.
        Dim results() As Object = Me.Invoke("getProjectRole", New Object() {in0, in1})
        ' Returns Nothing when the reply value is nil. Any fault has already been thrown by Invoke
        ' above, so reaching this line means the server reported no error.
        Return CType(results(0), RemoteProjectRole)
    End Function
    
    Public Overloads Sub getProjectRoleAsync(ByVal in0 As String, ByVal in1 As Long)
        Me.getProjectRoleAsync(in0, in1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Follows the same lazy-delegate and userState rules as the other asynchronous overloads. Only
    ''' the Long argument differs.
    ''' </summary>
    Public Overloads Sub getProjectRoleAsync(ByVal in0 As String, ByVal in1 As Long, ByVal userState As Object)
        If (Me.getProjectRoleOperationCompleted Is Nothing) Then
            Me.getProjectRoleOperationCompleted = AddressOf Me.OngetProjectRoleOperationCompleted
        End If
        ' in1 is boxed into the Object array as a Long, so the asynchronous path sends the same
        ' 64-bit value as the synchronous one.
        Me.InvokeAsync("getProjectRole", New Object() {in0, in1}, Me.getProjectRoleOperationCompleted, userState)
    End Sub
    
    Private Sub OngetProjectRoleOperationCompleted(ByVal arg As Object)
        If (Not (Me.getProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Hands the single RemoteProjectRole from Results to getProjectRoleCompletedEventArgs,
            ' together with the state object given to the asynchronous call.
            RaiseEvent getProjectRoleCompleted(Me, New getProjectRoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Asks for the actors of one role within one project. Both in1 and in2 are serialized in full
    ''' as SOAP-encoded objects, not reduced to a single key.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getProjectRoleActors(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal in2 As RemoteProject) As <System.Xml.Serialization.SoapElementAttribute("getProjectRoleActorsReturn")> RemoteProjectRoleActors
        ' The array order in0, in1, in2 fixes the parameter positions in the RPC body, so the role
        ' must come before the project.
        Dim results() As Object = Me.Invoke("getProjectRoleActors", New Object() {in0, in1, in2})
        ' The reply is deserialized into a RemoteProjectRoleActors instance, or Nothing when the
        ' value is nil.
        Return CType(results(0), RemoteProjectRoleActors)
    End Function
    
    Public Overloads Sub getProjectRoleActorsAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal in2 As RemoteProject)
        ' Forwards with no userState, so a later CancelAsync cannot single this call out.
        Me.getProjectRoleActorsAsync(in0, in1, in2, Nothing)
    End Sub
    
    Public Overloads Sub getProjectRoleActorsAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal in2 As RemoteProject, ByVal userState As Object)
        If (Me.getProjectRoleActorsOperationCompleted Is Nothing) Then
            Me.getProjectRoleActorsOperationCompleted = AddressOf Me.OngetProjectRoleActorsOperationCompleted
        End If
        ' If a non-null userState still belongs to a pending call on this proxy, InvokeAsync
        ' throws ArgumentException instead of starting the request. For example, starting two
        ' calls with state "a" and "b" works, but a third call with "a" while the first is still
        ' running is rejected.
        Me.InvokeAsync("getProjectRoleActors", New Object() {in0, in1, in2}, Me.getProjectRoleActorsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetProjectRoleActorsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getProjectRoleActorsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The RemoteProjectRoleActors reply reaches handlers through
            ' getProjectRoleActorsCompletedEventArgs, which is built from Results.
            RaiseEvent getProjectRoleActorsCompleted(Me, New getProjectRoleActorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the same role argument as getProjectRoleActors but no project. The reply type also
    ''' differs: RemoteRoleActors rather than RemoteProjectRoleActors.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getDefaultRoleActors(ByVal in0 As String, ByVal in1 As RemoteProjectRole) As <System.Xml.Serialization.SoapElementAttribute("getDefaultRoleActorsReturn")> RemoteRoleActors
        Dim results() As Object = Me.Invoke("getDefaultRoleActors", New Object() {in0, in1})
        ' A nil value becomes Nothing. A reply of an unexpected type raises InvalidCastException
        ' at this cast.
        Return CType(results(0), RemoteRoleActors)
    End Function
    
    Public Overloads Sub getDefaultRoleActorsAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole)
        ' Forwarding overload, so UserState will be Nothing in the completion event.
        Me.getDefaultRoleActorsAsync(in0, in1, Nothing)
    End Sub
    
    Public Overloads Sub getDefaultRoleActorsAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal userState As Object)
        If (Me.getDefaultRoleActorsOperationCompleted Is Nothing) Then
            Me.getDefaultRoleActorsOperationCompleted = AddressOf Me.OngetDefaultRoleActorsOperationCompleted
        End If
        ' Starts the request and returns. Completion flows to
        ' OngetDefaultRoleActorsOperationCompleted on the captured synchronization context.
        Me.InvokeAsync("getDefaultRoleActors", New Object() {in0, in1}, Me.getDefaultRoleActorsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetDefaultRoleActorsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getDefaultRoleActorsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results carries the RemoteRoleActors reply into the typed event arguments.
            RaiseEvent getDefaultRoleActorsCompleted(Me, New getDefaultRoleActorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' This is a Sub operation. The attribute still makes Invoke read and parse a reply in the
    ''' response namespace, but nothing from that reply is returned.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub removeAllRoleActorsByNameAndType(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String)
        ' The three strings are sent in the order in0, in1, in2. Swapping two arguments still
        ' compiles, because all three are String. The reply carries no value, so the only sign
        ' of failure is an exception.
        Me.Invoke("removeAllRoleActorsByNameAndType", New Object() {in0, in1, in2})
    End Sub
    
    Public Overloads Sub removeAllRoleActorsByNameAndTypeAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String)
        ' Forwards with a Nothing userState.
        Me.removeAllRoleActorsByNameAndTypeAsync(in0, in1, in2, Nothing)
    End Sub
    
    ''' <summary>
    ''' The asynchronous removal reports success only by raising its event with Error set to
    ''' Nothing.
    ''' </summary>
    Public Overloads Sub removeAllRoleActorsByNameAndTypeAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal userState As Object)
        If (Me.removeAllRoleActorsByNameAndTypeOperationCompleted Is Nothing) Then
            Me.removeAllRoleActorsByNameAndTypeOperationCompleted = AddressOf Me.OnremoveAllRoleActorsByNameAndTypeOperationCompleted
        End If
        ' The three strings keep the same order as in the synchronous call. If the two paths
        ' differed, the same call site would send values to different parameters depending on
        ' which path it used.
        Me.InvokeAsync("removeAllRoleActorsByNameAndType", New Object() {in0, in1, in2}, Me.removeAllRoleActorsByNameAndTypeOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Reports completion of the removal by name and type. With no subscriber, a failure here goes
    ''' unnoticed, because nothing is thrown.
    ''' </summary>
    Private Sub OnremoveAllRoleActorsByNameAndTypeOperationCompleted(ByVal arg As Object)
        If (Not (Me.removeAllRoleActorsByNameAndTypeCompletedEvent) Is Nothing) Then
            ' The cast assumes arg came from InvokeAsync on this proxy. Any other object would
            ' raise InvalidCastException inside the callback.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A Sub operation has no return value, so plain AsyncCompletedEventArgs carry only
            ' the error, the cancel flag and the state.
            RaiseEvent removeAllRoleActorsByNameAndTypeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Clears role actors tied to the given project. The whole RemoteProject in1 is serialized into
    ''' the request.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub removeAllRoleActorsByProject(ByVal in0 As String, ByVal in1 As RemoteProject)
        ' The Object array returned by Invoke is discarded, because the server's reply carries no
        ' value.
        Me.Invoke("removeAllRoleActorsByProject", New Object() {in0, in1})
    End Sub
    
    Public Overloads Sub removeAllRoleActorsByProjectAsync(ByVal in0 As String, ByVal in1 As RemoteProject)
        ' Forwarding overload with no userState.
        Me.removeAllRoleActorsByProjectAsync(in0, in1, Nothing)
    End Sub
    
    ''' <summary>
    ''' A distinct non-null userState lets this removal be cancelled or matched on its own.
    ''' </summary>
    Public Overloads Sub removeAllRoleActorsByProjectAsync(ByVal in0 As String, ByVal in1 As RemoteProject, ByVal userState As Object)
        If (Me.removeAllRoleActorsByProjectOperationCompleted Is Nothing) Then
            Me.removeAllRoleActorsByProjectOperationCompleted = AddressOf Me.OnremoveAllRoleActorsByProjectOperationCompleted
        End If
        ' Two arguments with the project second, matching the synchronous overload exactly.
        Me.InvokeAsync("removeAllRoleActorsByProject", New Object() {in0, in1}, Me.removeAllRoleActorsByProjectOperationCompleted, userState)
    End Sub
    
    Private Sub OnremoveAllRoleActorsByProjectOperationCompleted(ByVal arg As Object)
        ' Without a subscriber to removeAllRoleActorsByProjectCompleted, this callback does
        ' nothing at all.
        If (Not (Me.removeAllRoleActorsByProjectCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' No Results are passed, because the operation returns nothing. Only Error tells a
            ' handler that the removal failed.
            RaiseEvent removeAllRoleActorsByProjectCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Deletes a role. in2 is a Boolean sent as the third RPC parameter, and only the server
    ''' interprets it.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub deleteProjectRole(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal in2 As Boolean)
        ' A fault thrown by Invoke reaches the caller unchanged, and there is no return value to
        ' inspect.
        Me.Invoke("deleteProjectRole", New Object() {in0, in1, in2})
    End Sub
    
    Public Overloads Sub deleteProjectRoleAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal in2 As Boolean)
        ' Forwards with a Nothing userState.
        Me.deleteProjectRoleAsync(in0, in1, in2, Nothing)
    End Sub
    
    ''' <summary>
    ''' Uses the same lazy callback setup as every asynchronous overload in this class.
    ''' </summary>
    Public Overloads Sub deleteProjectRoleAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal in2 As Boolean, ByVal userState As Object)
        If (Me.deleteProjectRoleOperationCompleted Is Nothing) Then
            Me.deleteProjectRoleOperationCompleted = AddressOf Me.OndeleteProjectRoleOperationCompleted
        End If
        ' in2 is boxed as a Boolean in the Object array, so False is sent explicitly rather than
        ' left out.
        Me.InvokeAsync("deleteProjectRole", New Object() {in0, in1, in2}, Me.deleteProjectRoleOperationCompleted, userState)
    End Sub
    
    Private Sub OndeleteProjectRoleOperationCompleted(ByVal arg As Object)
        If (Not (Me.deleteProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Completion carries only Error, Cancelled and UserState, as with every operation here
            ' that returns nothing.
            RaiseEvent deleteProjectRoleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends the full role object in1 to be stored. Nothing comes back, so seeing the stored state
    ''' requires another query.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub updateProjectRole(ByVal in0 As String, ByVal in1 As RemoteProjectRole)
        ' A fault from the update arrives as an exception from Invoke. A normal return means the
        ' server reported no error.
        Me.Invoke("updateProjectRole", New Object() {in0, in1})
    End Sub
    
    Public Overloads Sub updateProjectRoleAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole)
        ' Forwards with a Nothing userState.
        Me.updateProjectRoleAsync(in0, in1, Nothing)
    End Sub
    
    ''' <summary>
    ''' The update is queued and this method returns before the server has answered.
    ''' </summary>
    Public Overloads Sub updateProjectRoleAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal userState As Object)
        If (Me.updateProjectRoleOperationCompleted Is Nothing) Then
            Me.updateProjectRoleOperationCompleted = AddressOf Me.OnupdateProjectRoleOperationCompleted
        End If
        ' Sends the two arguments in the same order as updateProjectRole. The cached delegate
        ' routes completion to OnupdateProjectRoleOperationCompleted.
        Me.InvokeAsync("updateProjectRole", New Object() {in0, in1}, Me.updateProjectRoleOperationCompleted, userState)
    End Sub
    
    Private Sub OnupdateProjectRoleOperationCompleted(ByVal arg As Object)
        If (Not (Me.updateProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Handlers learn of a failed update only through Error on these plain event arguments.
            RaiseEvent updateProjectRoleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends in0 and the role in1, and returns the role that the server sends back.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function createProjectRole(ByVal in0 As String, ByVal in1 As RemoteProjectRole) As <System.Xml.Serialization.SoapElementAttribute("createProjectRoleReturn")> RemoteProjectRole
        ' The returned role is a new instance built from the reply. Nothing the server assigns
        ' is written back into in1, so callers must use the returned object.
        Dim results() As Object = Me.Invoke("createProjectRole", New Object() {in0, in1})
        ' A nil reply yields Nothing, never in1 itself.
        Return CType(results(0), RemoteProjectRole)
    End Function
    
    Public Overloads Sub createProjectRoleAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole)
        ' Forwards with a Nothing userState.
        Me.createProjectRoleAsync(in0, in1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Callers that start several creates at once need a distinct userState for each one to tell
    ''' the results apart.
    ''' </summary>
    Public Overloads Sub createProjectRoleAsync(ByVal in0 As String, ByVal in1 As RemoteProjectRole, ByVal userState As Object)
        If (Me.createProjectRoleOperationCompleted Is Nothing) Then
            Me.createProjectRoleOperationCompleted = AddressOf Me.OncreateProjectRoleOperationCompleted
        End If
        ' Starts the create asynchronously. The role the server returns arrives later through
        ' createProjectRoleCompleted.
        Me.InvokeAsync("createProjectRole", New Object() {in0, in1}, Me.createProjectRoleOperationCompleted, userState)
    End Sub
    
    Private Sub OncreateProjectRoleOperationCompleted(ByVal arg As Object)
        If (Not (Me.createProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Unlike the Sub operations, this passes Results, so handlers can reach the created
            ' role through createProjectRoleCompletedEventArgs.
            RaiseEvent createProjectRoleCompleted(Me, New createProjectRoleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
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
    
    ''' <summary>
    ''' NoInlining keeps this method as its own frame, so the JIT never folds it into a caller and
    ''' it shows up in stack traces.
    ''' </summary>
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
            ' AddressOf binds the callback to this proxy instance, so completions are raised on
            ' the same object that started the call.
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
    
    ''' <summary>
    ''' Sends in1 as a String array together with the role, the project and in4 in one
    ''' five-parameter RPC call. Both ends must agree on this order.
    ''' </summary>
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
        ' Forwarding overload, so completion handlers will see Nothing as UserState.
        Me.addActorsToProjectRoleAsync(in0, in1, in2, in3, in4, Nothing)
    End Sub
    
    ''' <summary>
    ''' Asynchronous form of addActorsToProjectRole. The userState rules of the other async
    ''' overloads apply here too.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub addActorsToProjectRoleAsync(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As RemoteProject, ByVal in4 As String, ByVal userState As Object)
        If (Me.addActorsToProjectRoleOperationCompleted Is Nothing) Then
            ' The delegate is cached on first use, as for every operation here.
            Me.addActorsToProjectRoleOperationCompleted = AddressOf Me.OnaddActorsToProjectRoleOperationCompleted
        End If
        ' All five arguments go in signature order, with in1 sent as a string array.
        ' Reordering them would send values under the wrong parameter names.
        Me.InvokeAsync("addActorsToProjectRole", New Object() {in0, in1, in2, in3, in4}, Me.addActorsToProjectRoleOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OnaddActorsToProjectRoleOperationCompleted(ByVal arg As Object)
        ' If no handler is attached to addActorsToProjectRoleCompleted, a failed add is dropped
        ' here without any exception.
        If (Not (Me.addActorsToProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Operations without a return value have no result to carry. They raise plain
            ' AsyncCompletedEventArgs, and the Results array is dropped.
            RaiseEvent addActorsToProjectRoleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the same five parameters as addActorsToProjectRole and sends them as one RPC call
    ''' named removeActorsFromProjectRole.
    ''' </summary>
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
        ' Forwards with a Nothing userState.
        Me.removeActorsFromProjectRoleAsync(in0, in1, in2, in3, in4, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub removeActorsFromProjectRoleAsync(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As RemoteProject, ByVal in4 As String, ByVal userState As Object)
        If (Me.removeActorsFromProjectRoleOperationCompleted Is Nothing) Then
            Me.removeActorsFromProjectRoleOperationCompleted = AddressOf Me.OnremoveActorsFromProjectRoleOperationCompleted
        End If
        ' The argument order matches the synchronous removeActorsFromProjectRole. Completion goes
        ' to OnremoveActorsFromProjectRoleOperationCompleted.
        Me.InvokeAsync("removeActorsFromProjectRole", New Object() {in0, in1, in2, in3, in4}, Me.removeActorsFromProjectRoleOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OnremoveActorsFromProjectRoleOperationCompleted(ByVal arg As Object)
        ' With no subscriber, the result of the removal, including any error, is discarded.
        If (Not (Me.removeActorsFromProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Only Error, Cancelled and UserState reach the handler, so Error is the sole way
            ' to learn that the removal failed.
            RaiseEvent removeActorsFromProjectRoleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' in3 is a plain String in the fourth position, where the per-project calls put the
    ''' RemoteProject and then a String.
    ''' </summary>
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
        ' Forwards with a Nothing userState.
        Me.addDefaultActorsToProjectRoleAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    ''' <summary>
    ''' Follows the same userState uniqueness rule as the other asynchronous overloads on this
    ''' proxy.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub addDefaultActorsToProjectRoleAsync(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As String, ByVal userState As Object)
        If (Me.addDefaultActorsToProjectRoleOperationCompleted Is Nothing) Then
            Me.addDefaultActorsToProjectRoleOperationCompleted = AddressOf Me.OnaddDefaultActorsToProjectRoleOperationCompleted
        End If
        ' The four-element array must keep in1, the String array, in second place so that it is
        ' encoded as the array parameter.
        Me.InvokeAsync("addDefaultActorsToProjectRole", New Object() {in0, in1, in2, in3}, Me.addDefaultActorsToProjectRoleOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OnaddDefaultActorsToProjectRoleOperationCompleted(ByVal arg As Object)
        ' Nothing happens when addDefaultActorsToProjectRoleCompleted has no subscriber.
        If (Not (Me.addDefaultActorsToProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Only Error tells a handler that adding default actors failed, because there is no
            ' result to read.
            RaiseEvent addDefaultActorsToProjectRoleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The operation name string is the only thing that separates this call from adding default
    ''' actors, so it must stay exactly as written.
    ''' </summary>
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
        ' Forwarding overload with no userState.
        Me.removeDefaultActorsFromProjectRoleAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    ''' <summary>
    ''' A distinct non-null userState is needed here when several removals run at once.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub removeDefaultActorsFromProjectRoleAsync(ByVal in0 As String, ByVal in1() As String, ByVal in2 As RemoteProjectRole, ByVal in3 As String, ByVal userState As Object)
        If (Me.removeDefaultActorsFromProjectRoleOperationCompleted Is Nothing) Then
            Me.removeDefaultActorsFromProjectRoleOperationCompleted = AddressOf Me.OnremoveDefaultActorsFromProjectRoleOperationCompleted
        End If
        ' Completion for this call is routed through its own cached delegate and is not shared
        ' with the add operation.
        Me.InvokeAsync("removeDefaultActorsFromProjectRole", New Object() {in0, in1, in2, in3}, Me.removeDefaultActorsFromProjectRoleOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OnremoveDefaultActorsFromProjectRoleOperationCompleted(ByVal arg As Object)
        ' With no subscriber, the outcome is dropped.
        If (Not (Me.removeDefaultActorsFromProjectRoleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' These are plain AsyncCompletedEventArgs again, so Error, Cancelled and the caller's
            ' userState are all that a handler receives.
            RaiseEvent removeDefaultActorsFromProjectRoleCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
