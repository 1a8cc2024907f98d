''' <summary>
''' Wraps the outcome of a finished asynchronous call in a typed event-args object, with one class
''' per call and the same shape in each. Code in the same assembly builds an instance from the raw
''' results array, any exception, the cancellation flag and the caller's user state; the last three
''' go to the AsyncCompletedEventArgs base. A handler then reads Result, which first lets the base
''' class throw if the call failed or was cancelled, and only then casts slot 0 of the array to the
''' class's own result type. The instances share no state; each holds only its own reference to the
''' array it was given.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getCommentCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the reply values by reference, since the constructor assigns the caller's array and
    ''' does not copy it. A later change to that array therefore shows up in Result. Only slot 0 is
    ''' ever read.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so only code in the same assembly can construct one. exception, cancelled and
    ''' userState go unchanged to the base, which exposes them as Error, Cancelled and UserState.
    ''' results may be Nothing when exception is set or cancelled is True, because Result throws
    ''' before it indexes the array in those cases.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As RemoteComment
        Get
            ' When exception was not Nothing, this throws a TargetInvocationException that wraps
            ' it; otherwise, when cancelled was True, it throws InvalidOperationException. The
            ' getter reads the array only when neither holds, and every read of Result repeats
            ' this check.
            Me.RaiseExceptionIfNecessary
            ' Casts slot 0 to RemoteComment. A Nothing slot yields Nothing and a slot holding
            ' another type throws InvalidCastException. A Nothing results array throws
            ' NullReferenceException, and an empty one throws IndexOutOfRangeException.
            Return CType(Me.results(0),RemoteComment)
        End Get
    End Property
End Class

''' <summary>
''' Behaves like getCommentCompletedEventArgs, except that Result is typed RemoteGroup.
''' getGroupCompletedEventArgs below has the same result type, so one handler routine that takes a
''' RemoteGroup can serve both.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class createGroupCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Example: results = {g} with exception Nothing and cancelled False returns g. With cancelled
    ''' True, the array is never read and the getter throws InvalidOperationException instead.
    ''' </summary>
    Public ReadOnly Property Result() As RemoteGroup
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteGroup)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteServerInfo. As in every class here, UserState hands back the userState
''' object given to the constructor, untouched by the conversion in Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getServerInfoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' A VB constructor must call MyBase.New first, so the base has recorded the error,
        ' cancellation flag and user state before the array reference is stored.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As RemoteServerInfo
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteServerInfo)
        End Get
    End Property
End Class

''' <summary>
''' Matches createGroupCompletedEventArgs member for member, RemoteGroup result included. Only the
''' class name differs, so a variable typed as one cannot hold the other.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getGroupCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As RemoteGroup
        Get
            ' The check sits inside this getter, so a handler can read Error or Cancelled first to
            ' avoid the exception. Result is the only member here that throws.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteGroup)
        End Get
    End Property
End Class

''' <summary>
''' Result is a String here, so the getter converts the slot with VB string conversion rather than a
''' plain reference cast.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class loginCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing slot gives Nothing, not an empty string. A boxed primitive converts by the
            ' VB rules, so an Integer 5 in slot 0 would come back as "5".
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteUser; createUserCompletedEventArgs below returns the same type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getUserCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Declared as Object() in every class, so each can take the same untyped array. The type is
    ''' applied only when Result is read.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteUser
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteUser)
        End Get
    End Property
End Class

''' <summary>
''' Same RemoteUser result as getUserCompletedEventArgs, with the same order of checks: error first,
''' then cancellation, then the cast.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class createUserCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' Result has no setter, so after construction only a change to the referenced array itself can
    ''' alter what it returns.
    ''' </summary>
    Public ReadOnly Property Result() As RemoteUser
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteUser)
        End Get
    End Property
End Class

''' <summary>
''' RemoteIssue is the result type of six classes here: this one and the createIssue, updateIssue,
''' createIssueWithSecurityLevel, progressWorkflowAction and getIssueById variants.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getIssueCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteIssue
        Get
            Me.RaiseExceptionIfNecessary
            ' Example: with no error and results = {Nothing}, this returns Nothing rather than
            ' throwing. A handler must null-check the RemoteIssue itself, since a successful
            ' status alone does not guarantee a value.
            Return CType(Me.results(0),RemoteIssue)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteIssue. A cancelled completion never reaches the cast, whatever the array
''' holds.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class createIssueCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' Reads Me.results, the field, not the constructor parameter. The value comes from whatever
    ''' the stored array holds at the moment of the read.
    ''' </summary>
    Public ReadOnly Property Result() As RemoteIssue
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteIssue)
        End Get
    End Property
End Class

''' <summary>
''' The first class in the file whose Result is an array, here RemoteNamedObject(). The array is
''' returned as is, so a handler that edits its elements edits the instance stored in slot 0.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getAvailableActionsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteNamedObject()
        Get
            Me.RaiseExceptionIfNecessary
            ' An array cast checks the runtime array type. A RemoteNamedObject() passes, as does
            ' an array of a type derived from RemoteNamedObject through array covariance, but an
            ' Object() whose elements happen to be RemoteNamedObject throws InvalidCastException.
            Return CType(Me.results(0),RemoteNamedObject())
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteIssue, the same as getIssueCompletedEventArgs. Construction and checks are
''' unchanged.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class updateIssueCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteIssue
        Get
            ' Rethrowing here means a handler that only reads Result sees the failure as a
            ' TargetInvocationException. The original exception is in its InnerException and also
            ' in Error.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteIssue)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteConfiguration. This is a single object, not an array, so the cast behaves
''' like a plain reference cast.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getConfigurationCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteConfiguration
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteConfiguration)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteComponent(), an array read from slot 0.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getComponentsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteComponent()
        Get
            Me.RaiseExceptionIfNecessary
            ' An empty RemoteComponent() in slot 0 comes back as a zero-length array, which is
            ' distinct from Nothing. A For Each over the result then needs a guard only for
            ' Nothing.
            Return CType(Me.results(0),RemoteComponent())
        End Get
    End Property
End Class

''' <summary>
''' Result is a single RemoteSecurityLevel. getSecurityLevelsCompletedEventArgs further down returns
''' an array of the same type, so the two are not interchangeable.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getSecurityLevelCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteSecurityLevel
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteSecurityLevel)
        End Get
    End Property
End Class

''' <summary>
''' RemoteProject is the result type of five classes: this one and the getProjectByKey,
''' createProject, getProjectById and getProjectWithSchemesById variants.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class updateProjectCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteProject
        Get
            Me.RaiseExceptionIfNecessary
            ' Example: if exception is an error e and cancelled is also True, the error check runs
            ' first. The getter therefore throws TargetInvocationException wrapping e, not
            ' InvalidOperationException.
            Return CType(Me.results(0),RemoteProject)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteProject, like updateProjectCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getProjectByKeyCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteProject
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteProject)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemotePriority(). Element order is whatever order the array in slot 0 already
''' has, because the getter does not sort or filter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getPrioritiesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemotePriority()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemotePriority())
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteResolution(), returned straight from slot 0.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getResolutionsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteResolution()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteResolution())
        End Get
    End Property
End Class

''' <summary>
''' RemoteIssueType() is the result type of four classes: this one and the getSubTaskIssueTypes,
''' getIssueTypesForProject and getSubTaskIssueTypesForProject variants.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getIssueTypesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteIssueType()
        Get
            Me.RaiseExceptionIfNecessary
            ' Only slot 0 is read. Extra entries in the array, such as a two-element {types,
            ' other}, are ignored.
            Return CType(Me.results(0),RemoteIssueType())
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteStatus().
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getStatusesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteStatus()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteStatus())
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteIssueType(), the same as getIssueTypesCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getSubTaskIssueTypesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteIssueType()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteIssueType())
        End Get
    End Property
End Class

''' <summary>
''' Result is the array form RemoteProjectRole(). getProjectRoleCompletedEventArgs and
''' createProjectRoleCompletedEventArgs return a single RemoteProjectRole.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getProjectRolesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteProjectRole()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteProjectRole())
        End Get
    End Property
End Class

''' <summary>
''' Result is a single RemoteProjectRole. A slot holding a RemoteProjectRole() would throw
''' InvalidCastException here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getProjectRoleCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteProjectRole
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteProjectRole)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteProjectRoleActors. The next class uses a different type, RemoteRoleActors,
''' so the two cannot be swapped.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getProjectRoleActorsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteProjectRoleActors
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteProjectRoleActors)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteRoleActors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getDefaultRoleActorsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteRoleActors
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteRoleActors)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteProjectRole, the same as getProjectRoleCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class createProjectRoleCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteProjectRole
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteProjectRole)
        End Get
    End Property
End Class

''' <summary>
''' Result is a Boolean here. The same holds for logout, addAttachmentsToIssue and
''' hasPermissionToEditComment, four classes in all.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class isProjectRoleNameUniqueCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Converting Object to Boolean unboxes a boxed Boolean, but a Nothing slot gives
            ' False. A missing value therefore reads the same as a real False, and a string such
            ' as "True" is parsed by the VB conversion rules.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteScheme(). getAssociatedPermissionSchemesCompletedEventArgs returns the
''' same type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getAssociatedNotificationSchemesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteScheme()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteScheme())
        End Get
    End Property
End Class

''' <summary>
''' Same RemoteScheme() result as the class above; only the class name tells the two completions
''' apart.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getAssociatedPermissionSchemesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteScheme()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteScheme())
        End Get
    End Property
End Class

''' <summary>
''' RemoteField() is the result type of three classes: this one and the getFieldsForEdit and
''' getFieldsForAction variants.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getCustomFieldsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteField()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteField())
        End Get
    End Property
End Class

''' <summary>
''' Result is the array RemoteComment(). getCommentCompletedEventArgs and
''' editCommentCompletedEventArgs return a single RemoteComment.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getCommentsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteComment()
        Get
            Me.RaiseExceptionIfNecessary
            ' Example: slot 0 holding a RemoteComment() of length 3 returns that same
            ' three-element array, without copying it.
            Return CType(Me.results(0),RemoteComment())
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteFilter().
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getFavouriteFiltersCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteFilter()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteFilter())
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteVersion().
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getVersionsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteVersion()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteVersion())
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteProject. Like every class here, it keeps no state beyond the array
''' reference and what the base stores.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class createProjectCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteProject
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteProject)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteField(), the same as getCustomFieldsCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getFieldsForEditCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteField()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteField())
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteIssueType().
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getIssueTypesForProjectCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteIssueType()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteIssueType())
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteIssueType(), matching the three other issue-type classes above.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getSubTaskIssueTypesForProjectCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteIssueType()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteIssueType())
        End Get
    End Property
End Class

''' <summary>
''' Result is a Boolean, converted with the same rules as isProjectRoleNameUniqueCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class logoutCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Because Nothing converts to False, a False result cannot tell a Nothing slot from a
            ' real False. Check Error and Cancelled for failure instead, since the getter throws
            ' for those.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteProject.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getProjectByIdCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteProject
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteProject)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteProject, identical in shape to getProjectByIdCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getProjectWithSchemesByIdCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteProject
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteProject)
        End Get
    End Property
End Class

''' <summary>
''' Result is the array RemoteSecurityLevel(). Compare getSecurityLevelCompletedEventArgs, which
''' returns a single instance.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getSecurityLevelsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteSecurityLevel()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteSecurityLevel())
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteIssue.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class createIssueWithSecurityLevelCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteIssue
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteIssue)
        End Get
    End Property
End Class

''' <summary>
''' Result is a Boolean, with a Nothing slot read as False.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class addAttachmentsToIssueCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteAttachment(), returned by reference from slot 0.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getAttachmentsFromIssueCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteAttachment()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteAttachment())
        End Get
    End Property
End Class

''' <summary>
''' Result is a Boolean. Reading it on a failed completion throws before any conversion, so a False
''' result never stands for an error.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class hasPermissionToEditCommentCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Result is a single RemoteComment, the same as getCommentCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class editCommentCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteComment
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteComment)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteField().
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getFieldsForActionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteField()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteField())
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteIssue.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class progressWorkflowActionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteIssue
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteIssue)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteIssue, the last of the six classes with that result type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getIssueByIdCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteIssue
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteIssue)
        End Get
    End Property
End Class

''' <summary>
''' RemoteWorklog is the result type of this class and the next two, three classes in all.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class addWorklogWithNewRemainingEstimateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteWorklog
        Get
            Me.RaiseExceptionIfNecessary
            ' Example: results = {w} gives w. results = {} on a successful completion throws
            ' IndexOutOfRangeException, because nothing checks the length before reading slot 0.
            Return CType(Me.results(0),RemoteWorklog)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteWorklog, the same as the class above.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class addWorklogAndAutoAdjustRemainingEstimateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteWorklog
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteWorklog)
        End Get
    End Property
End Class

''' <summary>
''' Result is typed RemoteWorklog. Like every class in the file, it reads slot 0 only after the
''' error and cancellation checks pass.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class addWorklogAndRetainRemainingEstimateCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As RemoteWorklog
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RemoteWorklog)
        End Get
    End Property
End Class
