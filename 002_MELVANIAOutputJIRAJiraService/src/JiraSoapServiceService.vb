' A SOAP client proxy: it derives from SoapHttpClientProtocol, keeps one completion callback per
' remote operation, and takes its endpoint URL from application settings when constructed. Its own
' logic decides whether requests carry the process's default Windows credentials. The constructor,
' the shadowed Url and UseDefaultCredentials properties and IsLocalFileSystemWebService share the
' useDefaultCredentialsSetExplicitly flag. Default credentials are switched on automatically only
' for an endpoint that IsLocalFileSystemWebService accepts. They are switched off again when the
' URL later moves away from such an endpoint, unless the caller has chosen a credential setting.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="jirasoapservice-v2SoapBinding", [Namespace]:="http://192.168.109.130:8080/rpc/soap/jirasoapservice-v2"),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteFieldValue)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemotePermissionMapping)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteRoleActor)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(AbstractRemoteEntity)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteCustomFieldValue))>  _
Partial Public Class JiraSoapServiceService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Holds one SendOrPostCallback per web method, named after that method. Each is paired
    ''' with the Completed event of the same name in JiraSoapServiceService.Events.vb. Adding or
    ''' renaming a method means keeping field, event and handler type names in step.
    ''' </summary>
    Private getCommentOperationCompleted As System.Threading.SendOrPostCallback
    
    Private createGroupOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getServerInfoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getGroupOperationCompleted As System.Threading.SendOrPostCallback
    
    Private loginOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getUserOperationCompleted As System.Threading.SendOrPostCallback
    
    Private createUserOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getIssueOperationCompleted As System.Threading.SendOrPostCallback
    
    Private createIssueOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getAvailableActionsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private updateIssueOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getConfigurationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getComponentsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getSecurityLevelOperationCompleted As System.Threading.SendOrPostCallback
    
    Private updateProjectOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getProjectByKeyOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getPrioritiesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getResolutionsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getIssueTypesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getStatusesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getSubTaskIssueTypesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getProjectRolesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getProjectRoleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getProjectRoleActorsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getDefaultRoleActorsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private removeAllRoleActorsByNameAndTypeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private removeAllRoleActorsByProjectOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deleteProjectRoleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private updateProjectRoleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private createProjectRoleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private isProjectRoleNameUniqueOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addActorsToProjectRoleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private removeActorsFromProjectRoleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addDefaultActorsToProjectRoleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private removeDefaultActorsFromProjectRoleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getAssociatedNotificationSchemesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getAssociatedPermissionSchemesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCustomFieldsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCommentsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getFavouriteFiltersOperationCompleted As System.Threading.SendOrPostCallback
    
    Private archiveVersionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getVersionsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private createProjectOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addCommentOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getFieldsForEditOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getIssueTypesForProjectOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getSubTaskIssueTypesForProjectOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addUserToGroupOperationCompleted As System.Threading.SendOrPostCallback
    
    Private removeUserFromGroupOperationCompleted As System.Threading.SendOrPostCallback
    
    Private logoutOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getProjectByIdOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getProjectWithSchemesByIdOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deleteProjectOperationCompleted As System.Threading.SendOrPostCallback
    
    Private releaseVersionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getSecurityLevelsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deleteIssueOperationCompleted As System.Threading.SendOrPostCallback
    
    Private createIssueWithSecurityLevelOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addAttachmentsToIssueOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getAttachmentsFromIssueOperationCompleted As System.Threading.SendOrPostCallback
    
    Private hasPermissionToEditCommentOperationCompleted As System.Threading.SendOrPostCallback
    
    Private editCommentOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getFieldsForActionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private progressWorkflowActionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getIssueByIdOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addWorklogWithNewRemainingEstimateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addWorklogAndAutoAdjustRemainingEstimateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addWorklogAndRetainRemainingEstimateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deleteWorklogWithNewRemainingEstimateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deleteWorklogAndAutoAdjustRemainingEstimateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deleteWorklogAndRetainRemainingEstimateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private updateWorklogWithNewRemainingEstimateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private updateWorklogAndAutoAdjustRemainingEstimateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private updateWorklogAndRetainRemainingEstimateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getWorklogsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private hasPermissionToCreateWorklogOperationCompleted As System.Threading.SendOrPostCallback
    
    Private hasPermissionToDeleteWorklogOperationCompleted As System.Threading.SendOrPostCallback
    
    Private hasPermissionToUpdateWorklogOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getNotificationSchemesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getPermissionSchemesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private createPermissionSchemeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deletePermissionSchemeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addPermissionToOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deletePermissionFromOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getAllPermissionsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getIssueCountForFilterOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getIssuesFromTextSearchOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getIssuesFromTextSearchWithProjectOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deleteUserOperationCompleted As System.Threading.SendOrPostCallback
    
    Private updateGroupOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deleteGroupOperationCompleted As System.Threading.SendOrPostCallback
    
    Private refreshCustomFieldsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getProjectsNoSchemesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addVersionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getSavedFiltersOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addBase64EncodedAttachmentsToIssueOperationCompleted As System.Threading.SendOrPostCallback
    
    Private createProjectFromObjectOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getSecuritySchemesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getIssuesFromFilterOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getIssuesFromFilterWithLimitOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getIssuesFromTextSearchWithLimitOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once a credential choice counts as the caller's own: after any UseDefaultCredentials
    ''' assignment, or after construction with a non-local URL. While it is False, the Url setter
    ''' may turn default credentials off by itself.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Assigns the configured endpoint and then sets up credentials. The order matters, because the
    ''' local check reads the URL that has just been assigned.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
    Public Sub New()
        MyBase.New
        ' Me.Url resolves to the shadowing property below, so this assignment runs that setter's
        ' credential check. The flag is still False at this point, so the outcome depends only on
        ' the previous and new URLs.
        Me.Url = My.MySettings.Default.BS_Output_JIRA_JiraService_JiraSoapServiceService
        ' A local endpoint gets default credentials automatically. Any other endpoint keeps the
        ' base class default.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            ' The UseDefaultCredentials setter just set the flag to True. Resetting it marks this
            ' choice as automatic, so a later switch to a non-local URL can still undo it.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' With a non-local start, no credentials were turned on automatically. Treating the
            ' setting as explicit stops the Url setter from ever switching it off on its own.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base Url so that a change of endpoint can also withdraw credentials that were
    ''' enabled automatically. Code holding the object through a base-class reference reaches
    ''' MyBase.Url directly and skips this check.
    ''' </summary>
    Public Shadows Property Url() As String
        <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Get
            Return MyBase.Url
        End Get
        <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Set
            ' All three conditions must hold: the current URL is local, the credentials were
            ' enabled automatically, and the new URL is not local. For example, a proxy built with
            ' a local URL and then given a non-local one loses default credentials. If the caller
            ' had assigned UseDefaultCredentials first, the flag is True and nothing changes.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes MyBase directly so that the shadowed setter does not mark the change as
                ' explicit.
                MyBase.UseDefaultCredentials = false
            End If
            ' The new URL is stored only after the check, because the check must compare the old
            ' base URL with the incoming value.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property so that every assignment through this class records that the
    ''' caller made the choice. Reads pass straight through.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>  _
        Set
            MyBase.UseDefaultCredentials = value
            ' Once this is True, the Url setter no longer overrides the caller's credential
            ' setting, whatever URLs follow.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Passes the token to the base class, which cancels the pending asynchronous call started with
    ''' the same userState object. The asynchronous methods pair with the callback fields above.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Returns True only for an absolute URL whose port is 1024 or above and whose host equals the
    ''' fixed name below, ignoring case. Both the constructor and the Url setter use this result to
    ''' decide on automatic credentials.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Nothing and String.Empty count as not local, so an unset base URL never counts as local
        ' when the Url setter checks it.
        If ((url Is Nothing)  _
                    OrElse (url Is [String].Empty)) Then
            Return false
        End If
        ' A string that is not an absolute URI makes the Uri constructor throw UriFormatException.
        ' That exception reaches the constructor or the Url setter that called this method.
        Dim wsUri As System.Uri = New System.Uri(url)
        ' Worked cases with a host that matches: port 8080 gives True, and port 80 gives False
        ' because it is below 1024. A URL with no explicit port uses the scheme's default, for
        ' example 80 for http, so it is rejected too. Any other host gives False whatever the
        ' port.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "HOST_PLACEHOLDER", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        Else
            Return false
        End If
    End Function
    
End Class
