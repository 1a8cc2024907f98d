' Each class hands the outcome of one asynchronous web service call to the handler of its
' Completed event, putting a typed Result over an untyped results array. Reading Result first
' calls the inherited RaiseExceptionIfNecessary, so a call that failed or was cancelled throws
' instead of giving a value. Only after that check is element 0 of results cast to the operation's
' return type. The classes share no state: each instance holds its own results array next to the
' Error, Cancelled and UserState values kept by AsyncCompletedEventArgs.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' The argument classes of the operations from getWorklogs on, with their results and Result; their
' constructors are in Reference.EventArgs.Constructors.vb.

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class getWorklogsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    ''' <summary>
    ''' Holds the values of the finished getWorklogs call as plain Objects; Result reads only index
    ''' 0, so any later elements are ignored.
    ''' </summary>
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemoteWorklog()
        Get
            ' Throws before the array is touched: a TargetInvocationException wrapping Error when
            ' the call failed, or an InvalidOperationException when it was cancelled, so a handler
            ' should check Error and Cancelled first or catch these.
            Me.RaiseExceptionIfNecessary
            ' CType on an Object that holds a RemoteWorklog array returns that same array
            ' reference; an Object of another type raises InvalidCastException, and Nothing passes
            ' through as Nothing.
            Return CType(Me.results(0),RemoteWorklog())
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class hasPermissionToCreateWorklogCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    ''' <summary>
    ''' Element 0 is read as the boxed Boolean answer to the permission check.
    ''' </summary>
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Unboxes the answer; if element 0 is Nothing, CType yields False, so an empty reply
            ' reads the same as a refusal.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class hasPermissionToDeleteWorklogCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            ' Result is a property with no cached value, so every read repeats this check and
            ' throws again for the same failed call.
            Me.RaiseExceptionIfNecessary
            ' Because of the Nothing to False rule, a handler cannot tell an empty reply from a
            ' denied permission by this value alone.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class hasPermissionToUpdateWorklogCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' CType converts rather than only unboxing, so a boxed Integer also passes: 0 gives
            ' False and 1 gives True.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class getNotificationSchemesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemoteScheme()
        Get
            Me.RaiseExceptionIfNecessary
            ' Array covariance applies: if element 0 holds an array of a type derived from
            ' RemoteScheme, the cast still succeeds and returns it unchanged.
            Return CType(Me.results(0),RemoteScheme())
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class getPermissionSchemesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemotePermissionScheme()
        Get
            Me.RaiseExceptionIfNecessary
            ' The array handed back is the same object stored in results, so changes a handler
            ' makes to its elements are seen by every later read of Result.
            Return CType(Me.results(0),RemotePermissionScheme())
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class createPermissionSchemeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    ''' <summary>
    ''' Only element 0 is used; it should hold the single scheme object the service sent back, not
    ''' an array.
    ''' </summary>
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemotePermissionScheme
        Get
            Me.RaiseExceptionIfNecessary
            ' A single object, not an array; Nothing comes back as Nothing, so callers need a null
            ' check before using the new scheme.
            Return CType(Me.results(0),RemotePermissionScheme)
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class addPermissionToCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemotePermissionScheme
        Get
            Me.RaiseExceptionIfNecessary
            ' The scheme comes back as one object after the change, and reading it has the same
            ' failure rules as every other Result here.
            Return CType(Me.results(0),RemotePermissionScheme)
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class deletePermissionFromCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemotePermissionScheme
        Get
            Me.RaiseExceptionIfNecessary
            ' Casting to a RemotePermissionScheme fails with InvalidCastException if element 0
            ' holds an array or another type.
            Return CType(Me.results(0),RemotePermissionScheme)
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class getAllPermissionsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemotePermission()
        Get
            Me.RaiseExceptionIfNecessary
            ' The permission list is returned as the stored array reference; Nothing stays Nothing
            ' rather than becoming an empty array.
            Return CType(Me.results(0),RemotePermission())
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class getIssueCountForFilterCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    ''' <summary>
    ''' Element 0 should hold the count as a boxed numeric value.
    ''' </summary>
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As Long
        Get
            Me.RaiseExceptionIfNecessary
            ' Converts to Long: Nothing gives 0, and a boxed Integer 42 widens to 42L, so a zero
            ' count and a missing count look alike.
            Return CType(Me.results(0),Long)
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class getIssuesFromTextSearchCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemoteIssue()
        Get
            Me.RaiseExceptionIfNecessary
            ' The issues from the text search come back as stored; this property does no
            ' filtering, sorting or copying.
            Return CType(Me.results(0),RemoteIssue())
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class getIssuesFromTextSearchWithProjectCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemoteIssue()
        Get
            Me.RaiseExceptionIfNecessary
            ' Same cast as the plain text search; the project restriction changes only which
            ' issues the service put in element 0.
            Return CType(Me.results(0),RemoteIssue())
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class updateGroupCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemoteGroup
        Get
            Me.RaiseExceptionIfNecessary
            ' The updated group is returned as one object; a cancelled call throws at
            ' RaiseExceptionIfNecessary before this line runs.
            Return CType(Me.results(0),RemoteGroup)
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class getProjectsNoSchemesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemoteProject()
        Get
            Me.RaiseExceptionIfNecessary
            ' The projects come back as a RemoteProject array whose reference is shared with the
            ' results field.
            Return CType(Me.results(0),RemoteProject())
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class addVersionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemoteVersion
        Get
            Me.RaiseExceptionIfNecessary
            ' The version object is returned as stored, or Nothing if element 0 is empty.
            Return CType(Me.results(0),RemoteVersion)
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class getSavedFiltersCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemoteFilter()
        Get
            Me.RaiseExceptionIfNecessary
            ' The saved filters come back as a RemoteFilter array, cast from the Object in element
            ' 0.
            Return CType(Me.results(0),RemoteFilter())
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class addBase64EncodedAttachmentsToIssueCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing in element 0 reads as False here, the same as an explicit negative answer
            ' about the attachments.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class createProjectFromObjectCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemoteProject
        Get
            Me.RaiseExceptionIfNecessary
            ' The single project object is returned as stored; an array in element 0 would raise
            ' InvalidCastException.
            Return CType(Me.results(0),RemoteProject)
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class getSecuritySchemesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemoteScheme()
        Get
            Me.RaiseExceptionIfNecessary
            ' Uses the same RemoteScheme array type as the notification schemes result, so code
            ' that handles one list can take either.
            Return CType(Me.results(0),RemoteScheme())
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class getIssuesFromFilterCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemoteIssue()
        Get
            Me.RaiseExceptionIfNecessary
            ' The issues for the filter come back as the stored array reference, with no limit
            ' applied in this property.
            Return CType(Me.results(0),RemoteIssue())
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class getIssuesFromFilterWithLimitCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemoteIssue()
        Get
            Me.RaiseExceptionIfNecessary
            ' Any cap on the number of issues comes from the service; this line returns whatever
            ' array element 0 holds.
            Return CType(Me.results(0),RemoteIssue())
        End Get
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
Partial Public Class getIssuesFromTextSearchWithLimitCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    Private results() As Object
    
    '''<remarks/>
    Public ReadOnly Property Result() As RemoteIssue()
        Get
            Me.RaiseExceptionIfNecessary
            ' Last of the issue-list results; like the others, it throws before the cast when
            ' Error is set or Cancelled is True.
            Return CType(Me.results(0),RemoteIssue())
        End Get
    End Property
End Class
