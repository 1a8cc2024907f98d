Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class JiraSoapServiceService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Only code inside this class, in any of its partial files, can raise these events.
    ''' Callers subscribe with AddHandler or with a WithEvents field and a Handles clause.
    ''' </summary>
    Public Event removeAllRoleActorsByNameAndTypeCompleted As removeAllRoleActorsByNameAndTypeCompletedEventHandler
    
    Public Event removeAllRoleActorsByProjectCompleted As removeAllRoleActorsByProjectCompletedEventHandler
    
    Public Event deleteProjectRoleCompleted As deleteProjectRoleCompletedEventHandler
    
    Public Event updateProjectRoleCompleted As updateProjectRoleCompletedEventHandler
    
    Public Event createProjectRoleCompleted As createProjectRoleCompletedEventHandler
    
    Public Event isProjectRoleNameUniqueCompleted As isProjectRoleNameUniqueCompletedEventHandler
    
    Public Event addActorsToProjectRoleCompleted As addActorsToProjectRoleCompletedEventHandler
    
    Public Event removeActorsFromProjectRoleCompleted As removeActorsFromProjectRoleCompletedEventHandler
    
    Public Event addDefaultActorsToProjectRoleCompleted As addDefaultActorsToProjectRoleCompletedEventHandler
    
    Public Event removeDefaultActorsFromProjectRoleCompleted As removeDefaultActorsFromProjectRoleCompletedEventHandler
    
    Public Event getAssociatedNotificationSchemesCompleted As getAssociatedNotificationSchemesCompletedEventHandler
    
    Public Event getAssociatedPermissionSchemesCompleted As getAssociatedPermissionSchemesCompletedEventHandler
    
    ''' <summary>
    ''' Handles clauses and AddHandler statements refer to each event by name. Renaming an event
    ''' here breaks every subscriber that names it.
    ''' </summary>
    Public Event getCustomFieldsCompleted As getCustomFieldsCompletedEventHandler
    
    Public Event getCommentsCompleted As getCommentsCompletedEventHandler
    
    Public Event getFavouriteFiltersCompleted As getFavouriteFiltersCompletedEventHandler
    
    Public Event archiveVersionCompleted As archiveVersionCompletedEventHandler
    
    Public Event getVersionsCompleted As getVersionsCompletedEventHandler
    
    Public Event createProjectCompleted As createProjectCompletedEventHandler
    
    Public Event addCommentCompleted As addCommentCompletedEventHandler
    
    Public Event getFieldsForEditCompleted As getFieldsForEditCompletedEventHandler
    
    Public Event getIssueTypesForProjectCompleted As getIssueTypesForProjectCompletedEventHandler
    
    Public Event getSubTaskIssueTypesForProjectCompleted As getSubTaskIssueTypesForProjectCompletedEventHandler
    
    Public Event addUserToGroupCompleted As addUserToGroupCompletedEventHandler
    
    Public Event removeUserFromGroupCompleted As removeUserFromGroupCompletedEventHandler
    
    Public Event logoutCompleted As logoutCompletedEventHandler
    
    Public Event getProjectByIdCompleted As getProjectByIdCompletedEventHandler
    
    Public Event getProjectWithSchemesByIdCompleted As getProjectWithSchemesByIdCompletedEventHandler
    
    Public Event deleteProjectCompleted As deleteProjectCompletedEventHandler
    
    Public Event releaseVersionCompleted As releaseVersionCompletedEventHandler
    
    Public Event getSecurityLevelsCompleted As getSecurityLevelsCompletedEventHandler
    
    Public Event deleteIssueCompleted As deleteIssueCompletedEventHandler
    
    Public Event createIssueWithSecurityLevelCompleted As createIssueWithSecurityLevelCompletedEventHandler
    
    Public Event addAttachmentsToIssueCompleted As addAttachmentsToIssueCompletedEventHandler
    
    Public Event getAttachmentsFromIssueCompleted As getAttachmentsFromIssueCompletedEventHandler
    
    Public Event hasPermissionToEditCommentCompleted As hasPermissionToEditCommentCompletedEventHandler
    
    Public Event editCommentCompleted As editCommentCompletedEventHandler
    
    Public Event getFieldsForActionCompleted As getFieldsForActionCompletedEventHandler
    
    Public Event progressWorkflowActionCompleted As progressWorkflowActionCompletedEventHandler
    
    Public Event getIssueByIdCompleted As getIssueByIdCompletedEventHandler
    
    ''' <summary>
    ''' Each worklog variant has its own event. A handler attached to one variant is not called
    ''' when a different variant completes.
    ''' </summary>
    Public Event addWorklogWithNewRemainingEstimateCompleted As addWorklogWithNewRemainingEstimateCompletedEventHandler
    
    Public Event addWorklogAndAutoAdjustRemainingEstimateCompleted As addWorklogAndAutoAdjustRemainingEstimateCompletedEventHandler
    
    Public Event addWorklogAndRetainRemainingEstimateCompleted As addWorklogAndRetainRemainingEstimateCompletedEventHandler
    
    ''' <summary>
    ''' These are separate events from the add variants above. Code that handles both adding and
    ''' deleting needs a subscription to each.
    ''' </summary>
    Public Event deleteWorklogWithNewRemainingEstimateCompleted As deleteWorklogWithNewRemainingEstimateCompletedEventHandler
    
    Public Event deleteWorklogAndAutoAdjustRemainingEstimateCompleted As deleteWorklogAndAutoAdjustRemainingEstimateCompletedEventHandler
    
    Public Event deleteWorklogAndRetainRemainingEstimateCompleted As deleteWorklogAndRetainRemainingEstimateCompletedEventHandler
    
    ''' <summary>
    ''' The update variants are separate events too. A handler on the add or delete events does
    ''' not see these completions.
    ''' </summary>
    Public Event updateWorklogWithNewRemainingEstimateCompleted As updateWorklogWithNewRemainingEstimateCompletedEventHandler
    
    Public Event updateWorklogAndAutoAdjustRemainingEstimateCompleted As updateWorklogAndAutoAdjustRemainingEstimateCompletedEventHandler
    
    Public Event updateWorklogAndRetainRemainingEstimateCompleted As updateWorklogAndRetainRemainingEstimateCompletedEventHandler
    
    Public Event getWorklogsCompleted As getWorklogsCompletedEventHandler
    
    Public Event hasPermissionToCreateWorklogCompleted As hasPermissionToCreateWorklogCompletedEventHandler
    
End Class
