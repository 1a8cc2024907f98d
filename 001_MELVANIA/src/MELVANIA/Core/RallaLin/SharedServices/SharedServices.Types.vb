Namespace MELVANIA.Core.RallaLin.SharedServices

    ''' <summary>
    ''' Handlers with this signature get the typed arguments built from the reply; the Result getter
    ''' on those arguments throws if the call failed or was cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub ActivateLicenseCompletedEventHandler(ByVal sender As Object, ByVal e As ActivateLicenseCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub DeactivateLicenseCompletedEventHandler(ByVal sender As Object, ByVal e As DeactivateLicenseCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub RequestLicenseUnlockCompletedEventHandler(ByVal sender As Object, ByVal e As RequestLicenseUnlockCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub CheckUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As CheckUpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub CheckUpdateV2CompletedEventHandler(ByVal sender As Object, ByVal e As CheckUpdateV2CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GetReleaseNotesCompletedEventHandler(ByVal sender As Object, ByVal e As GetReleaseNotesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GetAllReleaseNotesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllReleaseNotesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GetLatestVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestVersionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub DownloadVersionCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadVersionCompletedEventArgs)

    ''' <summary>
    ''' This operation uses the plain AsyncCompletedEventArgs, so its handler gets only Error,
    ''' Cancelled and UserState and no result value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub SendErrorReportCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' Members with no explicit values are numbered from 0 in declaration order: ActivationSuccess
    ''' is 0, AlreadyActivated 1 and so on up to ActivationError at 4. XmlSerializer writes and
    ''' reads enums by member name, so renaming a member breaks matching with the reply text, while
    ''' reordering changes only the numbers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.vendor.example/SharedServices")>  _
    Public Enum enumActivationResult
        
        ''' <summary>
        ''' Being 0, this is also the value of an enumActivationResult variable that has never been
        ''' assigned.
        ''' </summary>
        ActivationSuccess
        
        AlreadyActivated
        
        LicenseNotAvailable
        
        MaxActivationCountReached
        
        ActivationError
    End Enum
    
    ''' <summary>
    ''' Numbered from 0 in order: DeactivationSuccess 0, DeactivationError 1, ActivationNotAvailable
    ''' 2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.vendor.example/SharedServices")>  _
    Public Enum enumDeactivationResult
        
        DeactivationSuccess
        
        DeactivationError
        
        ActivationNotAvailable
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.vendor.example/SharedServices")>  _
    Public Enum enumLanguage
        
        ''' <summary>
        ''' German is 0 and English is 1, so an unassigned enumLanguage reads as German.
        ''' </summary>
        German
        
        English
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.vendor.example/SharedServices")>  _
    Public Enum enumLicenseUnlockRequestResult
        
        ''' <summary>
        ''' Success is 0 and LicenseNotAvailable is 1.
        ''' </summary>
        Success
        
        LicenseNotAvailable
    End Enum
    
    ''' <summary>
    ''' NoUpdateAvailable is 0, so a CheckUpdateResult whose Result element is missing from the
    ''' reply reports NoUpdateAvailable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.vendor.example/SharedServices")>  _
    Public Enum enumCheckUpdateResult
        
        NoUpdateAvailable
        
        UpdateAvailable
    End Enum
    
End Namespace
