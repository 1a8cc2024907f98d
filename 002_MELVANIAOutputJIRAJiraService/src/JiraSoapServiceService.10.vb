Imports System.Xml.Serialization

Partial Public Class JiraSoapServiceService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function updateGroup(ByVal in0 As String, ByVal in1 As RemoteGroup) As <System.Xml.Serialization.SoapElementAttribute("updateGroupReturn")> RemoteGroup
        ' The operation key passed to GetString must match the one in updateGroupAsync. If
        ' the two drift apart, the synchronous and asynchronous paths would name different
        ' server operations.
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(5906), New Object() {in0, in1})
        ' Invoke returns the deserialized reply parts in order, and this operation has one
        ' return part, at index 0. Invoke throws a SOAP fault as a SoapException before this
        ' line runs.
        Return CType(results(0),RemoteGroup)
    End Function

    '''<remarks/>
    Public Overloads Sub deleteUserAsync(ByVal in0 As String, ByVal in1 As String, ByVal userState As Object)
        If (Me.deleteUserOperationCompleted Is Nothing) Then
            Me.deleteUserOperationCompleted = AddressOf Me.OndeleteUserOperationCompleted
        End If
        ' InvokeAsync returns at once. The base class runs the callback through the
        ' synchronization context captured at this call. In a Windows Forms app, a call
        ' started on the UI thread raises the Completed event on that thread.
        Me.InvokeAsync(Localization.StringTable.GetString(5882), New Object() {in0, in1}, Me.deleteUserOperationCompleted, userState)
    End Sub

    Private Sub OndeleteUserOperationCompleted(ByVal e As Object)
        ' If nothing is subscribed when the call finishes, the result and any error are
        ' dropped here without an exception. Handlers must therefore be attached before the
        ' Async method is called.
        If (Not (Me.deleteUserCompletedEvent) Is Nothing) Then
            ' This cast holds because InvokeAsync always passes InvokeCompletedEventArgs to
            ' its callback.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A delete has no return value, so plain AsyncCompletedEventArgs carries only the
            ' error, the cancel flag and userState. Check Error before treating the user as
            ' deleted.
            RaiseEvent deleteUserCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    Public Overloads Sub updateGroupAsync(ByVal in0 As String, ByVal in1 As RemoteGroup)
        ' With Nothing as userState, this call cannot be singled out later by CancelAsync,
        ' which matches pending calls by userState.
        Me.updateGroupAsync(in0, in1, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub updateGroupAsync(ByVal in0 As String, ByVal in1 As RemoteGroup, ByVal userState As Object)
        If (Me.updateGroupOperationCompleted Is Nothing) Then
            Me.updateGroupOperationCompleted = AddressOf Me.OnupdateGroupOperationCompleted
        End If
        Me.InvokeAsync(Localization.StringTable.GetString(5906), New Object() {in0, in1}, Me.updateGroupOperationCompleted, userState)
    End Sub

    Private Sub OnupdateGroupOperationCompleted(ByVal e As Object)
        If (Not (Me.updateGroupCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results is handed over unread, and updateGroupCompletedEventArgs takes the
            ' returned group from it.
            RaiseEvent updateGroupCompleted(Me, New updateGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub deleteGroup(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String)
        ' Nothing is returned, so success is signalled only by Invoke returning without an
        ' exception.
        Me.Invoke(Localization.StringTable.GetString(5932), New Object() {in0, in1, in2})
    End Sub

    '''<remarks/>
    Public Overloads Sub deleteGroupAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String)
        Me.deleteGroupAsync(in0, in1, in2, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub deleteGroupAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String, ByVal userState As Object)
        If (Me.deleteGroupOperationCompleted Is Nothing) Then
            Me.deleteGroupOperationCompleted = AddressOf Me.OndeleteGroupOperationCompleted
        End If
        ' This uses the same key and the same three-string argument array as deleteGroup.
        ' Change both together.
        Me.InvokeAsync(Localization.StringTable.GetString(5932), New Object() {in0, in1, in2}, Me.deleteGroupOperationCompleted, userState)
    End Sub

    Private Sub OndeleteGroupOperationCompleted(ByVal e As Object)
        If (Not (Me.deleteGroupCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Like the delete-user callback, only the error, the cancel flag and userState
            ' reach the handler.
            RaiseEvent deleteGroupCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Sub refreshCustomFields(ByVal in0 As String)
        ' This follows the deleteGroup pattern: no value comes back, and a failure shows up
        ' only as an exception.
        Me.Invoke(Localization.StringTable.GetString(5958), New Object() {in0})
    End Sub

    '''<remarks/>
    Public Overloads Sub refreshCustomFieldsAsync(ByVal in0 As String)
        Me.refreshCustomFieldsAsync(in0, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub refreshCustomFieldsAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.refreshCustomFieldsOperationCompleted Is Nothing) Then
            Me.refreshCustomFieldsOperationCompleted = AddressOf Me.OnrefreshCustomFieldsOperationCompleted
        End If
        Me.InvokeAsync(Localization.StringTable.GetString(5958), New Object() {in0}, Me.refreshCustomFieldsOperationCompleted, userState)
    End Sub

    Private Sub OnrefreshCustomFieldsOperationCompleted(ByVal e As Object)
        If (Not (Me.refreshCustomFieldsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A failed refresh reaches the handler only through Error, because there is no
            ' result to inspect.
            RaiseEvent refreshCustomFieldsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getProjectsNoSchemes(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getProjectsNoSchemesReturn")> RemoteProject()
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6000), New Object() {in0})
        ' If results(0) is Nothing, the cast yields Nothing instead of throwing. Callers
        ' should handle both Nothing and an empty array.
        Return CType(results(0),RemoteProject())
    End Function

    '''<remarks/>
    Public Overloads Sub getProjectsNoSchemesAsync(ByVal in0 As String)
        Me.getProjectsNoSchemesAsync(in0, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub getProjectsNoSchemesAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getProjectsNoSchemesOperationCompleted Is Nothing) Then
            ' This lazy creation has no lock. Two first calls that race both assign a delegate
            ' to the same handler method, so either assignment gives the same behaviour.
            Me.getProjectsNoSchemesOperationCompleted = AddressOf Me.OngetProjectsNoSchemesOperationCompleted
        End If
        Me.InvokeAsync(Localization.StringTable.GetString(6000), New Object() {in0}, Me.getProjectsNoSchemesOperationCompleted, userState)
    End Sub

    Private Sub OngetProjectsNoSchemesOperationCompleted(ByVal e As Object)
        If (Not (Me.getProjectsNoSchemesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getProjectsNoSchemesCompleted(Me, New getProjectsNoSchemesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function addVersion(ByVal in0 As String, ByVal in1 As String, ByVal in2 As RemoteVersion) As <System.Xml.Serialization.SoapElementAttribute("addVersionReturn")> RemoteVersion
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6044), New Object() {in0, in1, in2})
        ' If the reply carries no version, the cast yields Nothing instead of throwing.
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
        ' The key and argument order match addVersion, so a change to one must be made to
        ' both.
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
    Public Function getSavedFilters(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getSavedFiltersReturn")> RemoteFilter()
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6068), New Object() {in0})
        ' A reply with no filters may come back as Nothing or as an empty array. Check for
        ' both.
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
        Me.InvokeAsync(Localization.StringTable.GetString(6068), New Object() {in0}, Me.getSavedFiltersOperationCompleted, userState)
    End Sub

    Private Sub OngetSavedFiltersOperationCompleted(ByVal e As Object)
        If (Not (Me.getSavedFiltersCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getSavedFiltersCompleted(Me, New getSavedFiltersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function addBase64EncodedAttachmentsToIssue(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String(), ByVal in3 As String()) As <System.Xml.Serialization.SoapElementAttribute("addBase64EncodedAttachmentsToIssueReturn")> Boolean
        ' Both string arrays are sent unchanged. Their lengths are not compared on this side.
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6102), New Object() {in0, in1, in2, in3})
        ' CType turns Nothing into False for a Boolean. A reply with no value therefore reads
        ' the same as a server answer of False.
        Return CType(results(0),Boolean)
    End Function

    '''<remarks/>
    Public Overloads Sub addBase64EncodedAttachmentsToIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String(), ByVal in3 As String())
        Me.addBase64EncodedAttachmentsToIssueAsync(in0, in1, in2, in3, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub addBase64EncodedAttachmentsToIssueAsync(ByVal in0 As String, ByVal in1 As String, ByVal in2 As String(), ByVal in3 As String(), ByVal userState As Object)
        If (Me.addBase64EncodedAttachmentsToIssueOperationCompleted Is Nothing) Then
            Me.addBase64EncodedAttachmentsToIssueOperationCompleted = AddressOf Me.OnaddBase64EncodedAttachmentsToIssueOperationCompleted
        End If
        ' The four arguments must stay in the same order as in the synchronous method.
        ' InvokeAsync maps the array by position onto the parameters of the method named by
        ' the key.
        Me.InvokeAsync(Localization.StringTable.GetString(6102), New Object() {in0, in1, in2, in3}, Me.addBase64EncodedAttachmentsToIssueOperationCompleted, userState)
    End Sub

    Private Sub OnaddBase64EncodedAttachmentsToIssueOperationCompleted(ByVal e As Object)
        If (Not (Me.addBase64EncodedAttachmentsToIssueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The Boolean outcome travels inside Results, and the completed-event args class
            ' reads it from there.
            RaiseEvent addBase64EncodedAttachmentsToIssueCompleted(Me, New addBase64EncodedAttachmentsToIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function createProjectFromObject(ByVal in0 As String, ByVal in1 As RemoteProject) As <System.Xml.Serialization.SoapElementAttribute("createProjectFromObjectReturn")> RemoteProject
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6174), New Object() {in0, in1})
        ' If results(0) is Nothing, the cast yields Nothing instead of throwing.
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
        ' This uses the same key as createProjectFromObject. Keep the two calls in step.
        Me.InvokeAsync(Localization.StringTable.GetString(6174), New Object() {in0, in1}, Me.createProjectFromObjectOperationCompleted, userState)
    End Sub

    Private Sub OncreateProjectFromObjectOperationCompleted(ByVal e As Object)
        If (Not (Me.createProjectFromObjectCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent createProjectFromObjectCompleted(Me, New createProjectFromObjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getSecuritySchemes(ByVal in0 As String) As <System.Xml.Serialization.SoapElementAttribute("getSecuritySchemesReturn")> RemoteScheme()
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6224), New Object() {in0})
        ' An empty or missing list of schemes comes back as a zero-length array or as Nothing,
        ' and callers must handle both.
        Return CType(results(0),RemoteScheme())
    End Function

    '''<remarks/>
    Public Overloads Sub getSecuritySchemesAsync(ByVal in0 As String)
        Me.getSecuritySchemesAsync(in0, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub getSecuritySchemesAsync(ByVal in0 As String, ByVal userState As Object)
        If (Me.getSecuritySchemesOperationCompleted Is Nothing) Then
            Me.getSecuritySchemesOperationCompleted = AddressOf Me.OngetSecuritySchemesOperationCompleted
        End If
        Me.InvokeAsync(Localization.StringTable.GetString(6224), New Object() {in0}, Me.getSecuritySchemesOperationCompleted, userState)
    End Sub

    Private Sub OngetSecuritySchemesOperationCompleted(ByVal e As Object)
        If (Not (Me.getSecuritySchemesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getSecuritySchemesCompleted(Me, New getSecuritySchemesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace:="http://soap.rpc.jira.atlassian.com", ResponseNamespace:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2")>  _
    Public Function getIssuesFromFilter(ByVal in0 As String, ByVal in1 As String) As <System.Xml.Serialization.SoapElementAttribute("getIssuesFromFilterReturn")> RemoteIssue()
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6264), New Object() {in0, in1})
        ' A missing reply casts to Nothing, and an empty filter result casts to a zero-length
        ' array.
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
        ' This uses the same key and argument order as getIssuesFromFilter.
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
        ' in2 and in3 go to the server as given. No range check is done here, so zero or
        ' negative values reach the server unchanged.
        Dim results() As Object = Me.Invoke(Localization.StringTable.GetString(6306), New Object() {in0, in1, in2, in3})
        ' If results(0) is Nothing, the cast yields Nothing instead of throwing.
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
        ' This uses the same key as getIssuesFromFilterWithLimit, and the four arguments keep
        ' the synchronous order.
        Me.InvokeAsync(Localization.StringTable.GetString(6306), New Object() {in0, in1, in2, in3}, Me.getIssuesFromFilterWithLimitOperationCompleted, userState)
    End Sub

    Private Sub OngetIssuesFromFilterWithLimitOperationCompleted(ByVal e As Object)
        If (Not (Me.getIssuesFromFilterWithLimitCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The issue array travels inside Results, and the completed-event args class
            ' extracts it.
            RaiseEvent getIssuesFromFilterWithLimitCompleted(Me, New getIssuesFromFilterWithLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

End Class
