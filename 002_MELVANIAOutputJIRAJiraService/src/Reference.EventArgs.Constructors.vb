Option Strict Off
Option Explicit On

' The constructors of the argument classes in Reference.EventArgs.Results.vb. The proxy builds each
' one when its call completes, from the call's results, error, cancel flag and user state.

Partial Public Class getWorklogsCompletedEventArgs
    
    ''' <summary>
    ''' Only code in this assembly can call this constructor, and it checks nothing: a results array
    ''' that is Nothing or empty is accepted here and only matters once Result reads index 0.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base class keeps the error and the cancel flag, and Result checks them before it
        ' touches the array. A failed or cancelled call can therefore pass results as Nothing
        ' without Result hitting a NullReferenceException.
        MyBase.New(exception, cancelled, userState)
        ' The array reference is stored as given, so a later change to its elements by the caller
        ' shows through Result. For a completed call the array needs at least one element, or
        ' Result throws IndexOutOfRangeException.
        Me.results = results
    End Sub
End Class

Partial Public Class hasPermissionToCreateWorklogCompletedEventArgs
    
    ''' <summary>
    ''' Worked case: results = {True}, exception Nothing and cancelled False make Result return
    ''' True. The same array with cancelled True makes Result throw, so the True is never seen.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The userState passed here comes back unchanged as UserState, which lets a handler tell
        ' apart completions of calls made with different state objects.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class hasPermissionToDeleteWorklogCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class hasPermissionToUpdateWorklogCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class getNotificationSchemesCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' A non-Nothing exception makes Result throw a TargetInvocationException wrapping it,
        ' whatever results holds.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class getPermissionSchemesCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class createPermissionSchemeCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Result casts slot 0 to a single RemotePermissionScheme. A slot holding a
        ' RemotePermissionScheme array, as the getPermissionSchemes arguments expect, would throw
        ' InvalidCastException there.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class addPermissionToCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class deletePermissionFromCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class getAllPermissionsCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Element 0 must be a RemotePermission array or Nothing. Result ignores any elements after
        ' index 0.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class getIssueCountForFilterCompletedEventArgs
    
    ''' <summary>
    ''' Worked case: results = {CLng(17)} gives Result 17, and results = {5} holding a boxed Integer
    ''' also gives 17's counterpart 5 as a Long. If exception is set, Result throws before either
    ''' conversion.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class getIssuesFromTextSearchCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class getIssuesFromTextSearchWithProjectCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class updateGroupCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Only results(0) is read later, so the group returned by the service must sit in the
        ' first slot.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class getProjectsNoSchemesCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class addVersionCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class getSavedFiltersCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class addBase64EncodedAttachmentsToIssueCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' A completed call with results = {False} and one with results = {Nothing} both give
        ' Result False. Only the exception and cancelled arguments here let a handler see that the
        ' call did not complete.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class createProjectFromObjectCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class getSecuritySchemesCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class getIssuesFromFilterCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Like the other RemoteIssue searches, this keeps the array without looking at its
        ' contents. Result hands back the same RemoteIssue array instance held in slot 0.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class getIssuesFromFilterWithLimitCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Worked case: results holding a RemoteIssue array of three issues makes Result return
        ' those three in their stored order. Nothing in this constructor or in Result trims the
        ' array to a limit.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class

Partial Public Class getIssuesFromTextSearchWithLimitCompletedEventArgs
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' As with the limited filter search, a completed call whose results is {Nothing} makes
        ' Result return Nothing rather than an empty issue array.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
End Class
