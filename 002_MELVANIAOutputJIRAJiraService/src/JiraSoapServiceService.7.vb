Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class JiraSoapServiceService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    Public Overloads Sub releaseVersionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteVersion)
        ' Passes Nothing as userState. Such a call cannot be picked out later with
        ' CancelAsync, and its completion handler cannot tell it apart from other calls of the
        ' same operation.
        Me.releaseVersionAsync(in0, in1, in2, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub releaseVersionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteVersion, ByVal userState As [Object])
        ' Creating the callback lazily is harmless if two threads race here, because both
        ' would assign an equivalent delegate to the same method.
        If (Me.releaseVersionOperationCompleted Is Nothing) Then
            Me.releaseVersionOperationCompleted = AddressOf Me.OnreleaseVersionOperationCompleted
        End If
        ' InvokeAsync returns at once. The completion callback runs through the
        ' synchronization context captured at this call, so a call made from a Windows Forms
        ' UI thread raises its Completed event on that thread. A non-null userState must be
        ' unique among calls still pending on this instance, or the framework rejects the
        ' call.
        Me.InvokeAsync("releaseVersion", New [Object]() {in0, in1, in2}, Me.releaseVersionOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Turns the framework's completion object into the public event. This operation returns
    ''' nothing, so only the error, the cancel flag and userState are passed on.
    ''' </summary>
    Private Sub OnreleaseVersionOperationCompleted(ByVal arg As Object)
        ' The hidden event backing field is Nothing while no handler is attached. In that case
        ' the completion is dropped, and any Error it carries is never seen.
        If (Not (Me.releaseVersionCompletedEvent) Is Nothing) Then
            ' InvokeAsync always hands its callback an InvokeCompletedEventArgs, so this cast
            ' holds for calls started by this class.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A failed call is reported through Error rather than thrown, so handlers must
            ' check Error before trusting the outcome.
            RaiseEvent releaseVersionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getSecurityLevels(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getSecurityLevelsReturn")> RemoteSecurityLevel()
        ' The first argument must match the name of the method carrying the SoapRpcMethod
        ' attribute, because Invoke finds the message description by that name. The array
        ' order must follow the declared parameters, since RPC style serializes them by
        ' position. A server fault surfaces here as a SoapException on the calling thread.
        Dim results() As Object = Me.Invoke("getSecurityLevels", New Object() {in0, in1})
        ' In RPC style the return value is the first element of the results. A response of a
        ' different type makes this cast throw InvalidCastException. An absent array comes
        ' back as Nothing, not as an empty array.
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
        ' The argument array is built here and handed to the framework. Callers must not
        ' change in0 or in1 objects until the completion event, because the message may be
        ' sent later.
        Me.InvokeAsync("getSecurityLevels", New Object() {in0, in1}, Me.getSecurityLevelsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetSecurityLevelsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getSecurityLevelsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results is copied into the typed event arguments even when Error is set. A
            ' handler should read the result only after checking Error and Cancelled.
            RaiseEvent getSecurityLevelsCompleted(Me, New getSecurityLevelsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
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
        Me.deleteIssueAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub deleteIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.deleteIssueOperationCompleted Is Nothing) Then
            Me.deleteIssueOperationCompleted = AddressOf Me.OndeleteIssueOperationCompleted
        End If
        Me.InvokeAsync("deleteIssue", New Object() {in0, in1}, Me.deleteIssueOperationCompleted, userState)
    End Sub
    
    Private Sub OndeleteIssueOperationCompleted(ByVal arg As Object)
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
        Me.createIssueWithSecurityLevelAsync(in0, in1, in2, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub createIssueWithSecurityLevelAsync(ByVal in0 As String, ByVal in1 As RemoteIssue, ByVal in2 As Long, ByVal userState As Object)
        If (Me.createIssueWithSecurityLevelOperationCompleted Is Nothing) Then
            Me.createIssueWithSecurityLevelOperationCompleted = AddressOf Me.OncreateIssueWithSecurityLevelOperationCompleted
        End If
        Me.InvokeAsync("createIssueWithSecurityLevel", New Object() {in0, in1, in2}, Me.createIssueWithSecurityLevelOperationCompleted, userState)
    End Sub
    
    Private Sub OncreateIssueWithSecurityLevelOperationCompleted(ByVal arg As Object)
        If (Not (Me.createIssueWithSecurityLevelCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent createIssueWithSecurityLevelCompleted(Me, New createIssueWithSecurityLevelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function addAttachmentsToIssue(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String(), ByVal in3 As SByte()) As <System.Xml.Serialization.SoapElementAttribute("addAttachmentsToIssueReturn")> Boolean
        Dim results() As Object = Me.Invoke("addAttachmentsToIssue", New Object() {in0, in1, in2, in3})
        ' If the response carries no value, converting Nothing to Boolean gives False rather
        ' than throwing. A False here cannot be told apart from an explicit False from the
        ' server.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub addAttachmentsToIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String(), ByVal in3 As SByte())
        Me.addAttachmentsToIssueAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub addAttachmentsToIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String(), ByVal in3 As SByte(), ByVal userState As Object)
        If (Me.addAttachmentsToIssueOperationCompleted Is Nothing) Then
            Me.addAttachmentsToIssueOperationCompleted = AddressOf Me.OnaddAttachmentsToIssueOperationCompleted
        End If
        ' The fourth value is passed as the SByte array this overload receives, the same
        ' argument type as the synchronous overload.
        Me.InvokeAsync("addAttachmentsToIssue", New Object() {in0, in1, in2, in3}, Me.addAttachmentsToIssueOperationCompleted, userState)
    End Sub
    
    Private Sub OnaddAttachmentsToIssueOperationCompleted(ByVal arg As Object)
        If (Not (Me.addAttachmentsToIssueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent addAttachmentsToIssueCompleted(Me, New addAttachmentsToIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getAttachmentsFromIssue(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getAttachmentsFromIssueReturn")> RemoteAttachment()
        ' An issue without attachments may come back as Nothing, so callers should check for
        ' Nothing before looping.
        Dim results() As Object = Me.Invoke("getAttachmentsFromIssue", New Object() {in0, in1})
        Return CType(results(0),RemoteAttachment())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getAttachmentsFromIssueAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getAttachmentsFromIssueAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getAttachmentsFromIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getAttachmentsFromIssueOperationCompleted Is Nothing) Then
            Me.getAttachmentsFromIssueOperationCompleted = AddressOf Me.OngetAttachmentsFromIssueOperationCompleted
        End If
        Me.InvokeAsync("getAttachmentsFromIssue", New Object() {in0, in1}, Me.getAttachmentsFromIssueOperationCompleted, userState)
    End Sub
    
    Private Sub OngetAttachmentsFromIssueOperationCompleted(ByVal arg As Object)
        If (Not (Me.getAttachmentsFromIssueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getAttachmentsFromIssueCompleted(Me, New getAttachmentsFromIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function hasPermissionToEditComment(ByVal in0 As String, ByVal in1 As RemoteComment) As <System.Xml.Serialization.SoapElementAttribute("hasPermissionToEditCommentReturn")> Boolean
        ' The comment object is serialized as it stands. Only its fields travel, and changes
        ' made on the server are not reflected back into in1.
        Dim results() As Object = Me.Invoke("hasPermissionToEditComment", New Object() {in0, in1})
        ' A missing value converts to False here, so a False result may also stand for a
        ' response without a value.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub hasPermissionToEditCommentAsync(ByVal in0 As String, ByVal in1 As RemoteComment)
        Me.hasPermissionToEditCommentAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub hasPermissionToEditCommentAsync(ByVal in0 As String, ByVal in1 As RemoteComment, ByVal userState As Object)
        If (Me.hasPermissionToEditCommentOperationCompleted Is Nothing) Then
            Me.hasPermissionToEditCommentOperationCompleted = AddressOf Me.OnhasPermissionToEditCommentOperationCompleted
        End If
        Me.InvokeAsync("hasPermissionToEditComment", New Object() {in0, in1}, Me.hasPermissionToEditCommentOperationCompleted, userState)
    End Sub
    
    Private Sub OnhasPermissionToEditCommentOperationCompleted(ByVal arg As Object)
        If (Not (Me.hasPermissionToEditCommentCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent hasPermissionToEditCommentCompleted(Me, New hasPermissionToEditCommentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function editComment(ByVal in0 As String, ByVal in1 As RemoteComment) As <System.Xml.Serialization.SoapElementAttribute("editCommentReturn")> RemoteComment
        ' The edited comment is returned as a new object. Callers should use the result rather
        ' than in1 to see what the server stored.
        Dim results() As Object = Me.Invoke("editComment", New Object() {in0, in1})
        Return CType(results(0),RemoteComment)
    End Function
    
    '''<remarks/>
    Public Overloads Sub editCommentAsync(ByVal in0 As String, ByVal in1 As RemoteComment)
        Me.editCommentAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub editCommentAsync(ByVal in0 As String, ByVal in1 As RemoteComment, ByVal userState As Object)
        If (Me.editCommentOperationCompleted Is Nothing) Then
            Me.editCommentOperationCompleted = AddressOf Me.OneditCommentOperationCompleted
        End If
        Me.InvokeAsync("editComment", New Object() {in0, in1}, Me.editCommentOperationCompleted, userState)
    End Sub
    
    Private Sub OneditCommentOperationCompleted(ByVal arg As Object)
        If (Not (Me.editCommentCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent editCommentCompleted(Me, New editCommentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getFieldsForAction(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String) As <System.Xml.Serialization.SoapElementAttribute("getFieldsForActionReturn")> RemoteField()
        ' The three strings go out in this order. Swapping two of them still compiles but
        ' sends a different request.
        Dim results() As Object = Me.Invoke("getFieldsForAction", New Object() {in0, in1, in2})
        Return CType(results(0),RemoteField())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getFieldsForActionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String)
        Me.getFieldsForActionAsync(in0, in1, in2, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getFieldsForActionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal userState As Object)
        If (Me.getFieldsForActionOperationCompleted Is Nothing) Then
            Me.getFieldsForActionOperationCompleted = AddressOf Me.OngetFieldsForActionOperationCompleted
        End If
        Me.InvokeAsync("getFieldsForAction", New Object() {in0, in1, in2}, Me.getFieldsForActionOperationCompleted, userState)
    End Sub
    
    Private Sub OngetFieldsForActionOperationCompleted(ByVal arg As Object)
        If (Not (Me.getFieldsForActionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getFieldsForActionCompleted(Me, New getFieldsForActionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function progressWorkflowAction(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As RemoteFieldValue()) As <System.Xml.Serialization.SoapElementAttribute("progressWorkflowActionReturn")> RemoteIssue
        ' in3 may hold zero or more field values; the array is sent as it is. The returned
        ' issue shows the state after the workflow step.
        Dim results() As Object = Me.Invoke("progressWorkflowAction", New Object() {in0, in1, in2, in3})
        Return CType(results(0),RemoteIssue)
    End Function
    
    '''<remarks/>
    Public Overloads Sub progressWorkflowActionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As RemoteFieldValue())
        Me.progressWorkflowActionAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub progressWorkflowActionAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal in3 As RemoteFieldValue(), ByVal userState As Object)
        If (Me.progressWorkflowActionOperationCompleted Is Nothing) Then
            Me.progressWorkflowActionOperationCompleted = AddressOf Me.OnprogressWorkflowActionOperationCompleted
        End If
        Me.InvokeAsync("progressWorkflowAction", New Object() {in0, in1, in2, in3}, Me.progressWorkflowActionOperationCompleted, userState)
    End Sub
    
    Private Sub OnprogressWorkflowActionOperationCompleted(ByVal arg As Object)
        If (Not (Me.progressWorkflowActionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent progressWorkflowActionCompleted(Me, New progressWorkflowActionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssueById(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getIssueByIdReturn")> RemoteIssue
        ' If the server finds no issue, it may send a fault or an empty value. A Nothing
        ' result is passed straight through to the caller.
        Dim results() As Object = Me.Invoke("getIssueById", New Object() {in0, in1})
        Return CType(results(0),RemoteIssue)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getIssueByIdAsync(ByVal in0 As String, ByVal in1 As String)
        Me.getIssueByIdAsync(in0, in1, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getIssueByIdAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.getIssueByIdOperationCompleted Is Nothing) Then
            Me.getIssueByIdOperationCompleted = AddressOf Me.OngetIssueByIdOperationCompleted
        End If
        Me.InvokeAsync("getIssueById", New Object() {in0, in1}, Me.getIssueByIdOperationCompleted, userState)
    End Sub
    
    Private Sub OngetIssueByIdOperationCompleted(ByVal arg As Object)
        If (Not (Me.getIssueByIdCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getIssueByIdCompleted(Me, New getIssueByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function addWorklogWithNewRemainingEstimate(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteWorklog, ByVal in3 As String) As <System.Xml.Serialization.SoapElementAttribute("addWorklogWithNewRemainingEstimateReturn")> RemoteWorklog
        ' in3 travels as a plain string next to the worklog. Its format is checked only by the
        ' server, so a value the server rejects comes back as a SoapException.
        Dim results() As Object = Me.Invoke("addWorklogWithNewRemainingEstimate", New Object() {in0, in1, in2, in3})
        Return CType(results(0),RemoteWorklog)
    End Function
    
    '''<remarks/>
    Public Overloads Sub addWorklogWithNewRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteWorklog, ByVal in3 As String)
        Me.addWorklogWithNewRemainingEstimateAsync(in0, in1, in2, in3, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub addWorklogWithNewRemainingEstimateAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteWorklog, ByVal in3 As String, ByVal userState As Object)
        If (Me.addWorklogWithNewRemainingEstimateOperationCompleted Is Nothing) Then
            Me.addWorklogWithNewRemainingEstimateOperationCompleted = AddressOf Me.OnaddWorklogWithNewRemainingEstimateOperationCompleted
        End If
        ' This starts the call in the same way as the other asynchronous methods, so the
        ' unique-userState rule and the captured synchronization context apply here too.
        Me.InvokeAsync("addWorklogWithNewRemainingEstimate", New Object() {in0, in1, in2, in3}, Me.addWorklogWithNewRemainingEstimateOperationCompleted, userState)
    End Sub
    
End Class
