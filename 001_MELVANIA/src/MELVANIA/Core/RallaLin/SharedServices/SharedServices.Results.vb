Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MELVANIA.Core.RallaLin.SharedServices

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ActivateLicenseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Keeps the array it is given, not a copy. Index 0 holds the service's return value. The
        ''' class is generated and Partial, so edits here are lost when the service reference is
        ''' regenerated; add members in a separate Partial declaration.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores the error, the cancel flag and the user state, which
            ' back the Error, Cancelled and UserState properties and are what
            ' RaiseExceptionIfNecessary checks.
            MyBase.New(exception, cancelled, userState)
            ' The array is only stored here and not read; on a failed or cancelled call the
            ' getters throw before they index it, so a Nothing array from such a call is never
            ' touched.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' If slot 0 holds Nothing, CType gives the enum value 0, which is ActivationSuccess, the
        ''' first member of enumActivationResult.
        ''' </summary>
        Public ReadOnly Property Result() As enumActivationResult
            Get
                ' RaiseExceptionIfNecessary throws when the call failed or was cancelled. A
                ' failure gives TargetInvocationException wrapping Error, and a cancellation gives
                ' InvalidOperationException. Check Error and Cancelled before reading any property
                ' here.
                Me.RaiseExceptionIfNecessary
                ' CType does not validate enum values, so a number the service sends outside the
                ' defined members passes through unchanged.
                Return CType(Me.results(0),enumActivationResult)
            End Get
        End Property
        
        ''' <summary>
        ''' The reply array needs at least two entries for this getter; with only one, reading index
        ''' 1 throws IndexOutOfRangeException.
        ''' </summary>
        Public ReadOnly Property strLicenseMessage() As String
            Get
                ' This is the same check as in Result, so on a failed or cancelled call reading
                ' the message throws just as reading Result does.
                Me.RaiseExceptionIfNecessary
                ' Reads the second slot of results. This index must match the order in which the
                ' proxy fills the array: the return value at 0, then further reply values.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DeactivateLicenseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array exactly as the constructor received it; slot 0 is the only entry
        ''' read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A Nothing in slot 0 converts to 0, which is DeactivationSuccess, the first member of
        ''' enumDeactivationResult.
        ''' </summary>
        Public ReadOnly Property Result() As enumDeactivationResult
            Get
                ' Throws on an error or a cancellation before the array is read, so a handler
                ' should test e.Error and e.Cancelled first.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),enumDeactivationResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RequestLicenseUnlockCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array passed in by the constructor; slot 0 carries the unlock request
        ''' outcome.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The outcome comes back as enumLicenseUnlockRequestResult; a Nothing in slot 0 converts
        ''' to 0, which is Success.
        ''' </summary>
        Public ReadOnly Property Result() As enumLicenseUnlockRequestResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),enumLicenseUnlockRequestResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CheckUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array; its first entry is a CheckUpdateResult object or Nothing.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' CheckUpdateResult is a class, so CType passes a Nothing reply through as Nothing and
        ''' callers must test for it before reading Result or Version.
        ''' </summary>
        Public ReadOnly Property Result() As CheckUpdateResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CheckUpdateResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CheckUpdateV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array just as the other completed-event argument classes do, with the
        ''' result in slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Uses the same CheckUpdateResult type as CheckUpdate, so both replies can be handled by
        ''' one code path.
        ''' </summary>
        Public ReadOnly Property Result() As CheckUpdateResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CheckUpdateResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetReleaseNotesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array; slot 0 is expected to hold a String.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A String result can be Nothing, which CType passes through unchanged, so the release
        ''' notes text may be absent as well as empty.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetAllReleaseNotesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array; slot 0 is expected to hold an array of ReleaseNote.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' An absent list may deserialize as Nothing rather than a zero-length array, so handle
        ''' both.
        ''' </summary>
        Public ReadOnly Property Result() As ReleaseNote()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ReleaseNote())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLatestVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array; slot 0 is expected to hold a LatestVersionResult.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Like CheckUpdateResult, this is a class, so the getter can return Nothing when the reply
        ''' holds no object.
        ''' </summary>
        Public ReadOnly Property Result() As LatestVersionResult
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),LatestVersionResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DownloadVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array; slot 0 is expected to hold the downloaded bytes.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The whole download arrives as one Byte array, so the full file sits in memory at once.
        ''' </summary>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://services.example/SharedServices")>  _
    Partial Public Class CheckUpdateResult
        
        ''' <summary>
        ''' XmlSerializer matches elements to these public property names within the XmlType
        ''' namespace. Renaming a property or changing the namespace stops that element from being
        ''' read, and the field silently keeps its default.
        ''' </summary>
        Private resultField As enumCheckUpdateResult
        
        ''' <summary>
        ''' Holds the version text just as the service sends it; no parsing into a version number
        ''' happens here, so any comparison is up to the caller.
        ''' </summary>
        Private versionField As String
        
        ''' <summary>
        ''' When the reply has no Result element, this returns the enum default 0, which is
        ''' NoUpdateAvailable.
        ''' </summary>
        Public Property Result() As enumCheckUpdateResult
            Get
                Return Me.resultField
            End Get
            Set
                ' The setter stores the value without checks; XmlSerializer fills the object
                ' through these public setters when it reads a reply.
                Me.resultField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns Nothing when the reply carries no Version element.
        ''' </summary>
        Public Property Version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://services.example/SharedServices")>  _
    Partial Public Class LatestVersionResult
        
        ''' <summary>
        ''' A field whose element is missing from the reply keeps its default: Nothing for strings,
        ''' 0 for FileSize and Date.MinValue for ReleaseDateTime.
        ''' </summary>
        Private versionField As String
        
        Private releaseDateTimeField As Date
        
        Private fileNameField As String
        
        Private fileSizeField As Integer
        
        ''' <summary>
        ''' Holds the hash text exactly as sent; this class neither computes nor compares a hash, so
        ''' checking downloaded bytes against it is left to the caller.
        ''' </summary>
        Private mD5HashField As String
        
        ''' <summary>
        ''' Version stays as text, so two versions compared as strings may order differently from a
        ''' numeric comparison.
        ''' </summary>
        Public Property Version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads back whatever XmlSerializer parsed from the reply, or Date.MinValue if there was
        ''' no element.
        ''' </summary>
        Public Property ReleaseDateTime() As Date
            Get
                Return Me.releaseDateTimeField
            End Get
            Set
                Me.releaseDateTimeField = value
            End Set
        End Property
        
        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As an Integer this can describe at most 2,147,483,647 bytes.
        ''' </summary>
        Public Property FileSize() As Integer
            Get
                Return Me.fileSizeField
            End Get
            Set
                Me.fileSizeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The XML element name is taken from this property name, so renaming MD5Hash changes which
        ''' element is matched.
        ''' </summary>
        Public Property MD5Hash() As String
            Get
                Return Me.mD5HashField
            End Get
            Set
                Me.mD5HashField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://services.example/SharedServices")>  _
    Partial Public Class ReleaseNote
        
        ''' <summary>
        ''' Also bound by XmlSerializer to element names, so the same renaming rule applies here.
        ''' </summary>
        Private versionField As String
        
        ''' <summary>
        ''' Stays Date.MinValue for a note whose reply has no date element.
        ''' </summary>
        Private releaseDateTimeField As Date
        
        Private descriptionField As String
        
        ''' <summary>
        ''' One element of the array that GetAllReleaseNotes returns; each note carries its own
        ''' version text.
        ''' </summary>
        Public Property Version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property
        
        Public Property ReleaseDateTime() As Date
            Get
                Return Me.releaseDateTimeField
            End Get
            Set
                Me.releaseDateTimeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds the note text as sent; it may be Nothing when the element is missing.
        ''' </summary>
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
    End Class
End Namespace
