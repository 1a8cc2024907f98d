' Wraps the remote comment and attachment operations of a SOAP RPC service in typed methods on a
' SoapHttpClientProtocol subclass. Each operation comes in three forms. A blocking function hands
' its arguments to Invoke and casts the first result. A short async overload forwards with a
' Nothing user state, and a full async overload starts InvokeAsync with a callback delegate. When
' the call ends, that callback wraps the InvokeCompletedEventArgs in an operation-specific args
' object and raises the matching Completed event, the only way async results reach callers.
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
    Public Function getComment(ByVal in0 As String, ByVal in1 As Long) As <System.Xml.Serialization.SoapElementAttribute("getCommentReturn")> RemoteComment
        ' Invoke looks up the SOAP metadata by this name among this class's own methods and sends
        ' the array values in order as the RPC parameters, so the name must match the method and
        ' the array must follow its parameter list; in1 goes out as a Long.
        Dim results() As Object = Me.Invoke("getComment", New Object() {in0, in1})
        ' results(0) holds the decoded return element; a nil return casts to Nothing for this
        ' reference type instead of throwing.
        Return CType(results(0),RemoteComment)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCommentAsync(ByVal in0 As String, ByVal in1 As Long)
        ' With a Nothing user state, completion handlers cannot tell this call apart from other
        ' getComment calls by their state.
        Me.getCommentAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCommentAsync(ByVal in0 As String, ByVal in1 As Long, ByVal userState As Object)
        ' The callback delegate is built on the first async call and kept in the field, so later
        ' getComment calls reuse the same instance.
        If (Me.getCommentOperationCompleted Is Nothing) Then
            Me.getCommentOperationCompleted = AddressOf Me.OngetCommentOperationCompleted
        End If
        ' Returns at once; the request runs in the background and its outcome arrives only through
        ' OngetCommentOperationCompleted.
        Me.InvokeAsync("getComment", New Object() {in0, in1}, Me.getCommentOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' arg is the InvokeCompletedEventArgs that InvokeAsync passes to its callback; the cast below
    ''' would throw for any other object.
    ''' </summary>
    Private Sub OngetCommentOperationCompleted(ByVal arg As Object)
        ' getCommentCompletedEvent is the hidden backing field of the getCommentCompleted event;
        ' with no subscriber it is Nothing and the outcome is dropped without building event args.
        If (Not (Me.getCommentCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error, Cancelled and UserState are passed on unchanged, so a failed call reaches
            ' subscribers as a set Error rather than as a thrown exception.
            RaiseEvent getCommentCompleted(Me, New getCommentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' NoInlining keeps the JIT from inlining this method, so it stays a separate stack frame; its
    ''' two async overloads and its completion handler carry the same attribute.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining),  _
     System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapserv"& _ 
        "ice-v2")>  _
    Public Function getComments(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getCommentsReturn")> RemoteComment()
        ' Both arguments are strings here, unlike getComment, whose second argument is a Long.
        Dim results() As Object = Me.Invoke("getComments", New Object() {in0, in1})
        ' The cast passes the array through unchanged, so callers should handle Nothing as well as
        ' an empty array.
        Return CType(results(0),RemoteComment())
    End Function
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getCommentsAsync(ByVal in0 As String, ByVal in1 As String)
        ' Forwards with Nothing as the user state, the same as the other short overloads.
        Me.getCommentsAsync(in0, in1, Nothing)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Overloads Sub getCommentsAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        ' The getComments callback is created once and shared by every later async getComments
        ' call.
        If (Me.getCommentsOperationCompleted Is Nothing) Then
            Me.getCommentsOperationCompleted = AddressOf Me.OngetCommentsOperationCompleted
        End If
        ' The argument order must match the synchronous getComments, because both go through the
        ' same RPC method metadata.
        Me.InvokeAsync("getComments", New Object() {in0, in1}, Me.getCommentsOperationCompleted, userState)
    End Sub
    
    <System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Private Sub OngetCommentsOperationCompleted(ByVal arg As Object)
        ' Without a subscriber to getCommentsCompleted, the finished call is ignored.
        If (Not (Me.getCommentsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The results array is handed on whole; getCommentsCompletedEventArgs takes the first
            ' entry from it.
            RaiseEvent getCommentsCompleted(Me, New getCommentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function addAttachmentsToIssue(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String(), ByVal in3 As SByte()) As <System.Xml.Serialization.SoapElementAttribute("addAttachmentsToIssueReturn")> Boolean
        ' in2 is a String array and in3 an SByte array; they go out as the third and fourth RPC
        ' parameters in that order.
        Dim results() As Object = Me.Invoke("addAttachmentsToIssue", New Object() {in0, in1, in2, in3})
        ' The Boolean is unboxed from results(0); a Nothing there would convert to False instead
        ' of throwing.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub addAttachmentsToIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String(), ByVal in3 As SByte())
        ' Starts the upload with no user state, so completions of parallel uploads look alike
        ' apart from their results.
        Me.addAttachmentsToIssueAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub addAttachmentsToIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String(), ByVal in3 As SByte(), ByVal userState As Object)
        ' The upload callback is built once and reused for later async uploads.
        If (Me.addAttachmentsToIssueOperationCompleted Is Nothing) Then
            Me.addAttachmentsToIssueOperationCompleted = AddressOf Me.OnaddAttachmentsToIssueOperationCompleted
        End If
        ' The fourth value is passed as the SByte array this overload receives, the same
        ' argument type as the synchronous overload.
        Me.InvokeAsync("addAttachmentsToIssue", New Object() {in0, in1, in2, in3}, Me.addAttachmentsToIssueOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs when the async upload ends, whether it succeeded, failed or was cancelled.
    ''' </summary>
    Private Sub OnaddAttachmentsToIssueOperationCompleted(ByVal arg As Object)
        ' Nothing is raised when no handler is attached to addAttachmentsToIssueCompleted.
        If (Not (Me.addAttachmentsToIssueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A transport or SOAP fault shows up in invokeArgs.Error, and the handler passes it
            ' along instead of throwing.
            RaiseEvent addAttachmentsToIssueCompleted(Me, New addAttachmentsToIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getAttachmentsFromIssue(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getAttachmentsFromIssueReturn")> RemoteAttachment()
        ' Sends the two string arguments and gets back the attachment list of the issue.
        Dim results() As Object = Me.Invoke("getAttachmentsFromIssue", New Object() {in0, in1})
        ' The cast passes the returned array through unchanged, so Nothing and an empty array both
        ' reach the caller.
        Return CType(results(0),RemoteAttachment())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getAttachmentsFromIssueAsync(ByVal in0 As String, ByVal in1 As String)
        ' Forwards to the full overload with a Nothing user state.
        Me.getAttachmentsFromIssueAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getAttachmentsFromIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        ' The callback delegate is created on first use and then kept for every later call of this
        ' operation.
        If (Me.getAttachmentsFromIssueOperationCompleted Is Nothing) Then
            Me.getAttachmentsFromIssueOperationCompleted = AddressOf Me.OngetAttachmentsFromIssueOperationCompleted
        End If
        ' The call is queued in the background; its result arrives only through
        ' getAttachmentsFromIssueCompleted.
        Me.InvokeAsync("getAttachmentsFromIssue", New Object() {in0, in1}, Me.getAttachmentsFromIssueOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Turns the library's completion args into the typed args of this operation.
    ''' </summary>
    Private Sub OngetAttachmentsFromIssueOperationCompleted(ByVal arg As Object)
        ' Skips building the args when getAttachmentsFromIssueCompleted has no subscriber.
        If (Not (Me.getAttachmentsFromIssueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are copied in that order into the typed
            ' args.
            RaiseEvent getAttachmentsFromIssueCompleted(Me, New getAttachmentsFromIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function hasPermissionToEditComment(ByVal in0 As String, ByVal in1 As RemoteComment) As <System.Xml.Serialization.SoapElementAttribute("hasPermissionToEditCommentReturn")> Boolean
        ' The whole RemoteComment in in1 is serialized as the second RPC parameter, not only an
        ' id.
        Dim results() As Object = Me.Invoke("hasPermissionToEditComment", New Object() {in0, in1})
        ' The answer is unboxed from results(0) as a Boolean.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub hasPermissionToEditCommentAsync(ByVal in0 As String, ByVal in1 As RemoteComment)
        ' Supplies Nothing as the user state.
        Me.hasPermissionToEditCommentAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub hasPermissionToEditCommentAsync(ByVal in0 As String, ByVal in1 As RemoteComment, ByVal userState As Object)
        ' Lazily creates the permission-check callback on first use.
        If (Me.hasPermissionToEditCommentOperationCompleted Is Nothing) Then
            Me.hasPermissionToEditCommentOperationCompleted = AddressOf Me.OnhasPermissionToEditCommentOperationCompleted
        End If
        ' Sends the same two values as the blocking call, in the same order.
        Me.InvokeAsync("hasPermissionToEditComment", New Object() {in0, in1}, Me.hasPermissionToEditCommentOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the finished permission check from InvokeAsync.
    ''' </summary>
    Private Sub OnhasPermissionToEditCommentOperationCompleted(ByVal arg As Object)
        ' No event is raised when hasPermissionToEditCommentCompleted has no subscriber.
        If (Not (Me.hasPermissionToEditCommentCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args carry the Boolean result together with any Error and the cancel flag.
            RaiseEvent hasPermissionToEditCommentCompleted(Me, New hasPermissionToEditCommentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function editComment(ByVal in0 As String, ByVal in1 As RemoteComment) As <System.Xml.Serialization.SoapElementAttribute("editCommentReturn")> RemoteComment
        ' The edited comment goes out as in1, and the service's copy comes back as the result.
        Dim results() As Object = Me.Invoke("editComment", New Object() {in0, in1})
        ' The returned RemoteComment is a new object built from the response, separate from the
        ' in1 passed in.
        Return CType(results(0),RemoteComment)
    End Function
    
    '''<remarks/>
    Public Overloads Sub editCommentAsync(ByVal in0 As String, ByVal in1 As RemoteComment)
        ' Forwards with no user state.
        Me.editCommentAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub editCommentAsync(ByVal in0 As String, ByVal in1 As RemoteComment, ByVal userState As Object)
        ' The edit callback is built once and reused.
        If (Me.editCommentOperationCompleted Is Nothing) Then
            Me.editCommentOperationCompleted = AddressOf Me.OneditCommentOperationCompleted
        End If
        ' Sends the comment in the background; the edited copy arrives in editCommentCompleted.
        Me.InvokeAsync("editComment", New Object() {in0, in1}, Me.editCommentOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handles the end of an async edit.
    ''' </summary>
    Private Sub OneditCommentOperationCompleted(ByVal arg As Object)
        ' Without a subscriber, the edited comment from an async call is discarded.
        If (Not (Me.editCommentCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The results, any error, the cancel flag and the user state are all handed to
            ' subscribers.
            RaiseEvent editCommentCompleted(Me, New editCommentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function addBase64EncodedAttachmentsToIssue(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String(), ByVal in3 As String()) As <System.Xml.Serialization.SoapElementAttribute("addBase64EncodedAttachmentsToIssueReturn")> Boolean
        ' The operation name comes from Localization.StringTable at index 6102 rather than a
        ' literal; Invoke needs it to match a SOAP method of this class, and the async overload
        ' uses the same index, so both must stay in step.
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6102), New Object() {in0, in1, in2, in3})
        ' Unboxes the Boolean reply from results(0).
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub addBase64EncodedAttachmentsToIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String(), ByVal in3 As String())
        ' Passes Nothing as the user state to the full overload.
        Me.addBase64EncodedAttachmentsToIssueAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub addBase64EncodedAttachmentsToIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String(), ByVal in3 As String(), ByVal userState As Object)
        ' The callback for the encoded upload is created once and kept.
        If (Me.addBase64EncodedAttachmentsToIssueOperationCompleted Is Nothing) Then
            Me.addBase64EncodedAttachmentsToIssueOperationCompleted = AddressOf Me.OnaddBase64EncodedAttachmentsToIssueOperationCompleted
        End If
        ' Uses the same table index as the blocking call, so both name one operation.
        Me.InvokeAsync(Localization.StringTable.GetString(6102), New Object() {in0, in1, in2, in3}, Me.addBase64EncodedAttachmentsToIssueOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The parameter is named e here, unlike the arg of the other handlers, but it holds the same
    ''' InvokeCompletedEventArgs.
    ''' </summary>
    Private Sub OnaddBase64EncodedAttachmentsToIssueOperationCompleted(ByVal e As Object)
        ' Raises nothing if no handler is attached.
        If (Not (Me.addBase64EncodedAttachmentsToIssueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The Results array is passed to the typed args, which read the Boolean from it.
            RaiseEvent addBase64EncodedAttachmentsToIssueCompleted(Me, New addBase64EncodedAttachmentsToIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
