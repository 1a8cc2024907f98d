Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class JiraSoapServiceService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' There is one public event per web method, typed with a handler named after that method.
    ''' Subscribers are matched by these names, so renaming one breaks the code that attaches to
    ''' it.
    ''' </summary>
    Public Event getCommentCompleted As getCommentCompletedEventHandler
    
    ''' <summary>
    ''' VB gives each Public Event a private backing field named after it with Event appended, such
    ''' as createGroupCompletedEvent. The completion routines in the FieldsAndConstants partial file
    ''' test such a field to decide whether to raise, so renaming an event also renames the field
    ''' they test.
    ''' </summary>
    Public Event createGroupCompleted As createGroupCompletedEventHandler
    
    ''' <summary>
    ''' Events belong to one client instance. A handler attached on one JiraSoapServiceService
    ''' object is not called for calls started through another object, so subscribe on the instance
    ''' that starts the call.
    ''' </summary>
    Public Event getServerInfoCompleted As getServerInfoCompletedEventHandler
    
    Public Event getGroupCompleted As getGroupCompletedEventHandler
    
    ''' <summary>
    ''' Login and logout complete through different events, so a handler attached here is not called
    ''' when logoutCompleted fires.
    ''' </summary>
    Public Event loginCompleted As loginCompletedEventHandler
    
    Public Event getUserCompleted As getUserCompletedEventHandler
    
    Public Event createUserCompleted As createUserCompletedEventHandler
    
    ''' <summary>
    ''' This is separate from getIssueByIdCompleted. The event that fires follows the operation that
    ''' was started, not the issue fetched, so code using both lookups needs both subscriptions.
    ''' </summary>
    Public Event getIssueCompleted As getIssueCompletedEventHandler
    
    ''' <summary>
    ''' Issues created through createIssueWithSecurityLevel complete through their own event, so a
    ''' handler here does not see them.
    ''' </summary>
    Public Event createIssueCompleted As createIssueCompletedEventHandler
    
    Public Event getAvailableActionsCompleted As getAvailableActionsCompletedEventHandler
    
    Public Event updateIssueCompleted As updateIssueCompletedEventHandler
    
    Public Event getConfigurationCompleted As getConfigurationCompletedEventHandler
    
    Public Event getComponentsCompleted As getComponentsCompletedEventHandler
    
    ''' <summary>
    ''' This differs from getSecurityLevelsCompleted by one letter. A handler attached to the wrong
    ''' one is never called for the operation the caller meant.
    ''' </summary>
    Public Event getSecurityLevelCompleted As getSecurityLevelCompletedEventHandler
    
    Public Event updateProjectCompleted As updateProjectCompletedEventHandler
    
    ''' <summary>
    ''' Lookups by key and by id report through different events (see getProjectByIdCompleted), even
    ''' when both fetch the same project.
    ''' </summary>
    Public Event getProjectByKeyCompleted As getProjectByKeyCompletedEventHandler
    
    ''' <summary>
    ''' OngetPrioritiesOperationCompleted raises this after testing the backing field
    ''' getPrioritiesCompletedEvent. Renaming the event renames that field, and the test no longer
    ''' compiles.
    ''' </summary>
    Public Event getPrioritiesCompleted As getPrioritiesCompletedEventHandler
    
    ''' <summary>
    ''' The arguments are built from the call's InvokeCompletedEventArgs, and Results, Error,
    ''' Cancelled and UserState are passed in that order to getResolutionsCompletedEventArgs.
    ''' </summary>
    Public Event getResolutionsCompleted As getResolutionsCompletedEventHandler
    
    ''' <summary>
    ''' getIssueTypes and getSubTaskIssueTypes both return RemoteIssueType(), but each has its own
    ''' event. A handler on one is not called when the other operation completes.
    ''' </summary>
    Public Event getIssueTypesCompleted As getIssueTypesCompletedEventHandler
    
    ''' <summary>
    ''' With several handlers attached, RaiseEvent calls them one after another in the order they
    ''' were added. An exception thrown by one handler stops the later handlers from running.
    ''' </summary>
    Public Event getStatusesCompleted As getStatusesCompletedEventHandler
    
    ''' <summary>
    ''' The project-scoped variant completes through getSubTaskIssueTypesForProjectCompleted, not
    ''' through this event.
    ''' </summary>
    Public Event getSubTaskIssueTypesCompleted As getSubTaskIssueTypesCompletedEventHandler
    
    ''' <summary>
    ''' This differs from getProjectRoleCompleted by one letter, and the two are raised
    ''' independently.
    ''' </summary>
    Public Event getProjectRolesCompleted As getProjectRolesCompletedEventHandler
    
    Public Event getProjectRoleCompleted As getProjectRoleCompletedEventHandler
    
    Public Event getProjectRoleActorsCompleted As getProjectRoleActorsCompletedEventHandler
    
    ''' <summary>
    ''' Default role actors and project role actors have separate events (see
    ''' getProjectRoleActorsCompleted).
    ''' </summary>
    Public Event getDefaultRoleActorsCompleted As getDefaultRoleActorsCompletedEventHandler
    
    ''' <summary>
    ''' Only code inside this class, in any of its partial files, can raise these events.
    ''' Callers subscribe with AddHandler or with a WithEvents field and a Handles clause.
    ''' </summary>
    Public Event removeAllRoleActorsByNameAndTypeCompleted As removeAllRoleActorsByNameAndTypeCompletedEventHandler
    
    ''' <summary>
    ''' Removal by project and removal by name and type are distinct operations, each with its own
    ''' event.
    ''' </summary>
    Public Event removeAllRoleActorsByProjectCompleted As removeAllRoleActorsByProjectCompletedEventHandler
    
    Public Event deleteProjectRoleCompleted As deleteProjectRoleCompletedEventHandler
    
    Public Event updateProjectRoleCompleted As updateProjectRoleCompletedEventHandler
    
    Public Event createProjectRoleCompleted As createProjectRoleCompletedEventHandler
    
    ''' <summary>
    ''' Checking name uniqueness and then creating the role are two calls with two events. Code that
    ''' chains them must handle this event before starting createProjectRole.
    ''' </summary>
    Public Event isProjectRoleNameUniqueCompleted As isProjectRoleNameUniqueCompletedEventHandler
    
    Public Event addActorsToProjectRoleCompleted As addActorsToProjectRoleCompletedEventHandler
    
    Public Event removeActorsFromProjectRoleCompleted As removeActorsFromProjectRoleCompletedEventHandler
    
    ''' <summary>
    ''' Adding default actors is separate from addActorsToProjectRole, and a handler on that event
    ''' does not see this completion.
    ''' </summary>
    Public Event addDefaultActorsToProjectRoleCompleted As addDefaultActorsToProjectRoleCompletedEventHandler
    
    Public Event removeDefaultActorsFromProjectRoleCompleted As removeDefaultActorsFromProjectRoleCompletedEventHandler
    
    Public Event getAssociatedNotificationSchemesCompleted As getAssociatedNotificationSchemesCompletedEventHandler
    
    Public Event getAssociatedPermissionSchemesCompleted As getAssociatedPermissionSchemesCompletedEventHandler
    
    ''' <summary>
    ''' Handles clauses and AddHandler statements refer to each event by name. Renaming an event
    ''' here breaks every subscriber that names it.
    ''' </summary>
    Public Event getCustomFieldsCompleted As getCustomFieldsCompletedEventHandler
    
    ''' <summary>
    ''' This is the plural of getCommentCompleted. The names differ by one letter, so check which
    ''' operation a handler is attached to.
    ''' </summary>
    Public Event getCommentsCompleted As getCommentsCompletedEventHandler
    
    Public Event getFavouriteFiltersCompleted As getFavouriteFiltersCompletedEventHandler
    
    ''' <summary>
    ''' Archiving and releasing a version complete through different events (see
    ''' releaseVersionCompleted).
    ''' </summary>
    Public Event archiveVersionCompleted As archiveVersionCompletedEventHandler
    
    Public Event getVersionsCompleted As getVersionsCompletedEventHandler
    
    ''' <summary>
    ''' Projects created through createProjectFromObject complete through their own event, not this
    ''' one.
    ''' </summary>
    Public Event createProjectCompleted As createProjectCompletedEventHandler
    
    ''' <summary>
    ''' Adding and editing a comment report through separate events, and editCommentCompleted is the
    ''' other one.
    ''' </summary>
    Public Event addCommentCompleted As addCommentCompletedEventHandler
    
    Public Event getFieldsForEditCompleted As getFieldsForEditCompletedEventHandler
    
    ''' <summary>
    ''' This is the project-scoped counterpart of getIssueTypesCompleted. Subscribing to only one of
    ''' them misses completions of the other.
    ''' </summary>
    Public Event getIssueTypesForProjectCompleted As getIssueTypesForProjectCompletedEventHandler
    
    Public Event getSubTaskIssueTypesForProjectCompleted As getSubTaskIssueTypesForProjectCompletedEventHandler
    
    Public Event addUserToGroupCompleted As addUserToGroupCompletedEventHandler
    
    ''' <summary>
    ''' This pairs with addUserToGroupCompleted. Code that tracks group membership from both needs
    ''' two subscriptions.
    ''' </summary>
    Public Event removeUserFromGroupCompleted As removeUserFromGroupCompletedEventHandler
    
    ''' <summary>
    ''' This fires only for logout calls. A handler attached to loginCompleted is not called here.
    ''' </summary>
    Public Event logoutCompleted As logoutCompletedEventHandler
    
    Public Event getProjectByIdCompleted As getProjectByIdCompletedEventHandler
    
    ''' <summary>
    ''' This is distinct from getProjectByIdCompleted, although both look up a project by id.
    ''' </summary>
    Public Event getProjectWithSchemesByIdCompleted As getProjectWithSchemesByIdCompletedEventHandler
    
    Public Event deleteProjectCompleted As deleteProjectCompletedEventHandler
    
    Public Event releaseVersionCompleted As releaseVersionCompletedEventHandler
    
    Public Event getSecurityLevelsCompleted As getSecurityLevelsCompletedEventHandler
    
    Public Event deleteIssueCompleted As deleteIssueCompletedEventHandler
    
    Public Event createIssueWithSecurityLevelCompleted As createIssueWithSecurityLevelCompletedEventHandler
    
    ''' <summary>
    ''' Base64-encoded uploads use addBase64EncodedAttachmentsToIssueCompleted, so a handler here
    ''' does not see them.
    ''' </summary>
    Public Event addAttachmentsToIssueCompleted As addAttachmentsToIssueCompletedEventHandler
    
    Public Event getAttachmentsFromIssueCompleted As getAttachmentsFromIssueCompletedEventHandler
    
    ''' <summary>
    ''' The permission check and the edit itself complete through different events (see
    ''' editCommentCompleted).
    ''' </summary>
    Public Event hasPermissionToEditCommentCompleted As hasPermissionToEditCommentCompletedEventHandler
    
    Public Event editCommentCompleted As editCommentCompletedEventHandler
    
    Public Event getFieldsForActionCompleted As getFieldsForActionCompletedEventHandler
    
    ''' <summary>
    ''' Reading the fields for an action and progressing the workflow action are separate calls,
    ''' each with its own event.
    ''' </summary>
    Public Event progressWorkflowActionCompleted As progressWorkflowActionCompletedEventHandler
    
    ''' <summary>
    ''' This is separate from getIssueCompleted, so handlers for lookups by key and by id do not
    ''' overlap.
    ''' </summary>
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
    
    ''' <summary>
    ''' Fetching worklogs has its own event, apart from the add, delete and update variants.
    ''' </summary>
    Public Event getWorklogsCompleted As getWorklogsCompletedEventHandler
    
    ''' <summary>
    ''' Only create permission checks complete here. The delete and update permission checks raise
    ''' their own events.
    ''' </summary>
    Public Event hasPermissionToCreateWorklogCompleted As hasPermissionToCreateWorklogCompletedEventHandler
    
    '''<remarks/>
    Public Event hasPermissionToDeleteWorklogCompleted As hasPermissionToDeleteWorklogCompletedEventHandler
    
    '''<remarks/>
    Public Event hasPermissionToUpdateWorklogCompleted As hasPermissionToUpdateWorklogCompletedEventHandler
    
    '''<remarks/>
    Public Event getNotificationSchemesCompleted As getNotificationSchemesCompletedEventHandler
    
    '''<remarks/>
    Public Event getPermissionSchemesCompleted As getPermissionSchemesCompletedEventHandler
    
    '''<remarks/>
    Public Event createPermissionSchemeCompleted As createPermissionSchemeCompletedEventHandler
    
    '''<remarks/>
    Public Event deletePermissionSchemeCompleted As deletePermissionSchemeCompletedEventHandler
    
    '''<remarks/>
    Public Event addPermissionToCompleted As addPermissionToCompletedEventHandler
    
    '''<remarks/>
    Public Event deletePermissionFromCompleted As deletePermissionFromCompletedEventHandler
    
    '''<remarks/>
    Public Event getAllPermissionsCompleted As getAllPermissionsCompletedEventHandler
    
    '''<remarks/>
    Public Event getIssueCountForFilterCompleted As getIssueCountForFilterCompletedEventHandler
    
    '''<remarks/>
    Public Event getIssuesFromTextSearchCompleted As getIssuesFromTextSearchCompletedEventHandler
    
    '''<remarks/>
    Public Event getIssuesFromTextSearchWithProjectCompleted As getIssuesFromTextSearchWithProjectCompletedEventHandler
    
    '''<remarks/>
    Public Event deleteUserCompleted As deleteUserCompletedEventHandler
    
    '''<remarks/>
    Public Event updateGroupCompleted As updateGroupCompletedEventHandler
    
    '''<remarks/>
    Public Event deleteGroupCompleted As deleteGroupCompletedEventHandler
    
    '''<remarks/>
    Public Event refreshCustomFieldsCompleted As refreshCustomFieldsCompletedEventHandler
    
    '''<remarks/>
    Public Event getProjectsNoSchemesCompleted As getProjectsNoSchemesCompletedEventHandler
    
    '''<remarks/>
    Public Event addVersionCompleted As addVersionCompletedEventHandler
    
    '''<remarks/>
    Public Event getSavedFiltersCompleted As getSavedFiltersCompletedEventHandler
    
    '''<remarks/>
    Public Event addBase64EncodedAttachmentsToIssueCompleted As addBase64EncodedAttachmentsToIssueCompletedEventHandler
    
    '''<remarks/>
    Public Event createProjectFromObjectCompleted As createProjectFromObjectCompletedEventHandler
    
    '''<remarks/>
    Public Event getSecuritySchemesCompleted As getSecuritySchemesCompletedEventHandler
    
    '''<remarks/>
    Public Event getIssuesFromFilterCompleted As getIssuesFromFilterCompletedEventHandler
    
    '''<remarks/>
    Public Event getIssuesFromFilterWithLimitCompleted As getIssuesFromFilterWithLimitCompletedEventHandler
    
    ''' <summary>
    ''' This is raised once per completed, failed or cancelled background call, and only when at
    ''' least one handler is attached.
    ''' </summary>
    Public Event getIssuesFromTextSearchWithLimitCompleted As getIssuesFromTextSearchWithLimitCompletedEventHandler
    
End Class
