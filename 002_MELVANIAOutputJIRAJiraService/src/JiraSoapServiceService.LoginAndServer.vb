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
    Public Function getServerInfo(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getServerInfoReturn")> RemoteServerInfo
        ' This operation takes a single argument, so the array has one element.
        Dim results() As Object = Me.Invoke("getServerInfo", New Object() {in0})
        ' Invoke has already deserialized the reply element named getServerInfoReturn, so this
        ' cast only unwraps it. A nil value gives Nothing, and a reply of any other type would
        ' raise InvalidCastException here.
        Return CType(results(0),RemoteServerInfo)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getServerInfoAsync(ByVal in0 As String)
        ' Starts the call with a Nothing userState, so getServerInfoCompleted handlers receive
        ' Nothing as UserState and cannot tell this call apart from other pending ones.
        Me.getServerInfoAsync(in0, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getServerInfoAsync(ByVal in0 As String, ByVal userState As Object)
        ' The completion delegate is created on the first asynchronous call and kept in this
        ' field, so every later getServerInfo call hands the same instance to InvokeAsync.
        If (Me.getServerInfoOperationCompleted Is Nothing) Then
            Me.getServerInfoOperationCompleted = AddressOf Me.OngetServerInfoOperationCompleted
        End If
        ' Returns at once. When the reply, fault or cancellation arrives, the base class calls
        ' OngetServerInfoOperationCompleted through the synchronization context that was current
        ' when this call started.
        Me.InvokeAsync("getServerInfo", New Object() {in0}, Me.getServerInfoOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Turns the untyped base-class callback into the public getServerInfoCompleted event, passing
    ''' Results on so the typed event arguments can expose the server info.
    ''' </summary>
    Private Sub OngetServerInfoOperationCompleted(ByVal arg As Object)
        If (Not (Me.getServerInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A fault from an asynchronous call shows up in invokeArgs.Error and is never thrown
            ' on this path.
            RaiseEvent getServerInfoCompleted(Me, New getServerInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8"& _ 
        "080/rpc/soap/jirasoapservice-v2")>  _
    Public Function login(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("loginReturn")> String
        ' in0 and in1 are sent by position in this order. Both are String, so swapping them at a
        ' call site compiles and sends each value in the other's place.
        Dim results() As Object = Me.Invoke("login", New Object() {in0, in1})
        ' A Nothing reply comes back as Nothing instead of an empty string, so callers should test
        ' for Nothing before using the result.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub loginAsync(ByVal in0 As String, ByVal in1 As String)
        Me.loginAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub loginAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.loginOperationCompleted Is Nothing) Then
            Me.loginOperationCompleted = AddressOf Me.OnloginOperationCompleted
        End If
        ' Login follows the same event pattern, so code that waits for loginCompleted must
        ' subscribe before this call returns a result.
        Me.InvokeAsync("login", New Object() {in0, in1}, Me.loginOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs once per finished login call. If nothing is subscribed to loginCompleted, the outcome,
    ''' including any error, is discarded.
    ''' </summary>
    Private Sub OnloginOperationCompleted(ByVal arg As Object)
        If (Not (Me.loginCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The returned string stays inside invokeArgs.Results until loginCompletedEventArgs
            ' exposes it. Error and Cancelled travel alongside it, so a handler can tell a failed
            ' login from a real reply.
            RaiseEvent loginCompleted(Me, New loginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168"& _ 
        ".109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getConfiguration(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getConfigurationReturn")> RemoteConfiguration
        ' This operation takes a single argument, so the array holds in0 alone.
        Dim results() As Object = Me.Invoke("getConfiguration", New Object() {in0})
        ' The RemoteConfiguration built from getConfigurationReturn is returned unchanged. A nil
        ' reply value yields Nothing instead of an exception.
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
        ' The userState given here comes back unchanged in getConfigurationCompletedEventArgs,
        ' which lets one handler match overlapping getConfiguration calls to their callers.
        Me.InvokeAsync("getConfiguration", New Object() {in0}, Me.getConfigurationOperationCompleted, userState)
    End Sub
    
    Private Sub OngetConfigurationOperationCompleted(ByVal arg As Object)
        If (Not (Me.getConfigurationCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getConfigurationCompleted(Me, New getConfigurationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
