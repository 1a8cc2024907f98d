' Proxy calls for the remote service's component, project, version and security-level operations,
' using the same three-part pattern: a blocking Invoke call, a pair of Async overloads that start
' InvokeAsync with a per-operation callback created on first use, and a private handler that
' raises the matching Completed event. Operations that return a value cast results(0) to their
' declared type and wrap the reply in a typed event-args object. archiveVersion and releaseVersion
' return nothing, so they report completion through plain AsyncCompletedEventArgs carrying only
' the error, the cancellation flag and userState. Some operation names are read from
' Localization.StringTable by index instead of written as literals, and the blocking and async
' paths of each such operation use the same index.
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
    Public Function getComponents(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getComponentsReturn")> RemoteComponent()
        ' in0 and in1 are sent as two string parameters, in that order, under the getComponents
        ' operation; a fault is thrown from here.
        Dim results() As Object = Me.Invoke("getComponents", New Object() {in0, in1})
        ' A reply with no array yields Nothing here, not an empty RemoteComponent array.
        Return CType(results(0),RemoteComponent())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getComponentsAsync(ByVal in0 As String, ByVal in1 As String)
        ' With a Nothing userState, concurrent getComponents calls cannot be told apart in the
        ' completed event.
        Me.getComponentsAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getComponentsAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        ' The callback is cached per proxy instance; every async getComponents call reuses it.
        If (Me.getComponentsOperationCompleted Is Nothing) Then
            Me.getComponentsOperationCompleted = AddressOf Me.OngetComponentsOperationCompleted
        End If
        Me.InvokeAsync("getComponents", New Object() {in0, in1}, Me.getComponentsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The handler runs on the context captured by InvokeAsync and does nothing unless a handler is
    ''' attached to getComponentsCompleted.
    ''' </summary>
    Private Sub OngetComponentsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getComponentsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getComponentsCompleted(Me, New getComponentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function updateProject(ByVal in0 As String, ByVal in1 As RemoteProject) As <System.Xml.Serialization.SoapElementAttribute("updateProjectReturn")> RemoteProject
        ' in1 is serialized as a SOAP-encoded RemoteProject. The returned project is deserialized
        ' fresh from the reply and is a different object from in1, so changes made on the server
        ' are seen only through the return value.
        Dim results() As Object = Me.Invoke("updateProject", New Object() {in0, in1})
        ' A Nothing reply gives Nothing here, so callers should not assume an updated project
        ' always comes back.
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
        ' The same project object is serialized when the request is sent, so changes to in1 after
        ' this call may or may not be included.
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
        ' in0 and in1 go out as two strings; the RemoteProject returned is built from the reply.
        Dim results() As Object = Me.Invoke("getProjectByKey", New Object() {in0, in1})
        ' If results(0) is Nothing, this returns Nothing, which callers must check before reading
        ' the project.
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
    
    ''' <summary>
    ''' This is the only synchronous Sub shown here. NoInlining keeps it a separate frame that the
    ''' JIT will not inline, and the SOAP attributes bind it the same way as the functions above.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Sub archiveVersion(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As Boolean)
        ' The array Invoke returns is discarded because the operation has no return value. An
        ' exception from this line is the only way the caller learns the call failed.
        Me.Invoke("archiveVersion", New Object() {in0, in1, in2, in3})
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub archiveVersionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As Boolean)
        ' The short overload passes Nothing as userState, as the other short overloads do.
        Me.archiveVersionAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub archiveVersionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As Boolean, ByVal userState As Object)
        ' The delegate is built once and shared by all async archiveVersion calls on this
        ' instance.
        If (Me.archiveVersionOperationCompleted Is Nothing) Then
            Me.archiveVersionOperationCompleted = AddressOf Me.OnarchiveVersionOperationCompleted
        End If
        ' The Boolean in3 is sent as the fourth parameter; the order must match the synchronous
        ' archiveVersion.
        Me.InvokeAsync("archiveVersion", New Object() {in0, in1, in2, in3}, Me.archiveVersionOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OnarchiveVersionOperationCompleted(ByVal arg As Object)
        If (Not (Me.archiveVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' AsyncCompletedEventArgs is used here because there is no result to expose.
            ' invokeArgs.Results is ignored, and handlers see only Error, Cancelled and UserState.
            RaiseEvent archiveVersionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Function getVersions(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getVersionsReturn")> RemoteVersion()
        ' The two strings are sent under getVersions, and the reply element is read as a
        ' RemoteVersion array.
        Dim results() As Object = Me.Invoke("getVersions", New Object() {in0, in1})
        ' A reply with no array yields Nothing, not an empty array.
        Return CType(results(0),RemoteVersion())
    End Function
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getVersionsAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getVersionsAsync(in0, in1, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getVersionsAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getVersionsOperationCompleted Is Nothing) Then
            Me.getVersionsOperationCompleted = AddressOf Me.OngetVersionsOperationCompleted
        End If
        ' The arguments match the blocking getVersions; the cached delegate and userState are
        ' added.
        Me.InvokeAsync("getVersions", New Object() {in0, in1}, Me.getVersionsOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OngetVersionsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getVersionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getVersionsCompleted(Me, New getVersionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    Public Overloads Sub releaseVersionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteVersion)
        ' This forwards with a Nothing userState to the overload below, where the request is
        ' actually started.
        Me.releaseVersionAsync(in0, in1, in2, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub releaseVersionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteVersion, ByVal userState As [Object])
        ' The callback delegate is built lazily and reused, as for the other operations.
        If (Me.releaseVersionOperationCompleted Is Nothing) Then
            Me.releaseVersionOperationCompleted = AddressOf Me.OnreleaseVersionOperationCompleted
        End If
        ' [Object] is the bracket-escaped name of the Object type, so this array is the same as in
        ' the other calls; in2 is serialized as a SOAP-encoded RemoteVersion.
        Me.InvokeAsync("releaseVersion", New [Object]() {in0, in1, in2}, Me.releaseVersionOperationCompleted, userState)
    End Sub
    
    Private Sub OnreleaseVersionOperationCompleted(ByVal arg As Object)
        If (Not (Me.releaseVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Like archiveVersion, there is no return value, so only error, cancellation and
            ' userState reach the handler.
            RaiseEvent releaseVersionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getSecurityLevels(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getSecurityLevelsReturn")> RemoteSecurityLevel()
        ' The two strings are sent under getSecurityLevels, and the reply is read as a
        ' RemoteSecurityLevel array.
        Dim results() As Object = Me.Invoke("getSecurityLevels", New Object() {in0, in1})
        ' This gives Nothing when the reply has no array.
        Return CType(results(0),RemoteSecurityLevel())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getSecurityLevelsAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getSecurityLevelsAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getSecurityLevelsAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getSecurityLevelsOperationCompleted Is Nothing) Then
            Me.getSecurityLevelsOperationCompleted = AddressOf Me.OngetSecurityLevelsOperationCompleted
        End If
        Me.InvokeAsync("getSecurityLevels", New Object() {in0, in1}, Me.getSecurityLevelsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetSecurityLevelsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getSecurityLevelsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getSecurityLevelsCompleted(Me, New getSecurityLevelsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getProjectsNoSchemes(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getProjectsNoSchemesReturn")> RemoteProject()
        ' The operation name is looked up by index 6000 rather than written as a literal; Invoke
        ' needs that name to match a method of this class.
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6000), New Object() {in0})
        Return CType(results(0),RemoteProject())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getProjectsNoSchemesAsync(ByVal in0 As String)
        Me.getProjectsNoSchemesAsync(in0, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getProjectsNoSchemesAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getProjectsNoSchemesOperationCompleted Is Nothing) Then
            Me.getProjectsNoSchemesOperationCompleted = AddressOf Me.OngetProjectsNoSchemesOperationCompleted
        End If
        ' This must keep the same string-table index as the blocking getProjectsNoSchemes so both
        ' paths call one operation.
        Me.InvokeAsync(Localization.StringTable.GetString(6000), New Object() {in0}, Me.getProjectsNoSchemesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The parameter is named e but carries the same InvokeCompletedEventArgs as elsewhere.
    ''' </summary>
    Private Sub OngetProjectsNoSchemesOperationCompleted(ByVal e As Object)
        If (Not (Me.getProjectsNoSchemesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getProjectsNoSchemesCompleted(Me, New getProjectsNoSchemesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function addVersion(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteVersion) As <System.Xml.Serialization.SoapElementAttribute("addVersionReturn")> RemoteVersion
        ' The name comes from index 6044. in2 is serialized as a RemoteVersion, and a new
        ' RemoteVersion is built from the reply rather than returned as in2.
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6044), New Object() {in0, in1, in2})
        Return CType(results(0),RemoteVersion)
    End Function
    
    '''<remarks/>
    Public Overloads Sub addVersionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteVersion)
        Me.addVersionAsync(in0, in1, in2, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub addVersionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteVersion, ByVal userState As Object)
        If (Me.addVersionOperationCompleted Is Nothing) Then
            Me.addVersionOperationCompleted = AddressOf Me.OnaddVersionOperationCompleted
        End If
        ' This uses the same index and argument order as addVersion, so both paths call the same
        ' operation with the same parameter binding.
        Me.InvokeAsync(Localization.StringTable.GetString(6044), New Object() {in0, in1, in2}, Me.addVersionOperationCompleted, userState)
    End Sub
    
    Private Sub OnaddVersionOperationCompleted(ByVal e As Object)
        If (Not (Me.addVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent addVersionCompleted(Me, New addVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function createProjectFromObject(ByVal in0 As String, ByVal in1 As RemoteProject) As <System.Xml.Serialization.SoapElementAttribute("createProjectFromObjectReturn")> RemoteProject
        ' The name comes from index 6174. in1 goes out as a SOAP-encoded RemoteProject, and the
        ' project returned is a separate object deserialized from the reply.
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6174), New Object() {in0, in1})
        Return CType(results(0),RemoteProject)
    End Function
    
    '''<remarks/>
    Public Overloads Sub createProjectFromObjectAsync(ByVal in0 As String, ByVal in1 As RemoteProject)
        Me.createProjectFromObjectAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub createProjectFromObjectAsync(ByVal in0 As String, ByVal in1 As RemoteProject, ByVal userState As Object)
        If (Me.createProjectFromObjectOperationCompleted Is Nothing) Then
            Me.createProjectFromObjectOperationCompleted = AddressOf Me.OncreateProjectFromObjectOperationCompleted
        End If
        ' This must use the same index, 6174, as createProjectFromObject.
        Me.InvokeAsync(Localization.StringTable.GetString(6174), New Object() {in0, in1}, Me.createProjectFromObjectOperationCompleted, userState)
    End Sub
    
    Private Sub OncreateProjectFromObjectOperationCompleted(ByVal e As Object)
        If (Not (Me.createProjectFromObjectCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args expose invokeArgs.Results to handlers; no event is raised when no
            ' handler is attached.
            RaiseEvent createProjectFromObjectCompleted(Me, New createProjectFromObjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
