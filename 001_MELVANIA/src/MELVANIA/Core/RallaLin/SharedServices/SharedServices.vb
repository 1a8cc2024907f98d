' Exposes a remote SOAP service for license activation, deactivation and unlock requests, update
' checks, release notes, version downloads and error reports, with each operation offered as a
' blocking call and as an event-based asynchronous pair. Each blocking method passes its operation
' name and an argument array to the inherited Invoke and casts entries of the returned array. Its
' Async overloads send the same arguments through InvokeAsync with a cached callback, and that
' callback repackages the completion into the matching public event. The Url and
' UseDefaultCredentials properties share one flag, so a client aimed at a localhost endpoint on
' port 1024 or higher uses default credentials until it is pointed elsewhere, unless credentials
' were set explicitly first.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace MELVANIA.Core.RallaLin.SharedServices
    
    ''' <summary>
    ''' The binding name links every SoapDocumentMethodAttribute below to the SharedServicesSoap
    ''' binding. DebuggerStepThrough makes the debugger step over these members. The base class
    ''' supplies Invoke, InvokeAsync, CancelAsync and the HTTP and SOAP plumbing they use.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SharedServicesSoap", [Namespace]:="http://www.vendor.example/SharedServices")>  _
    Public Class SharedServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these callback fields starts as Nothing and is filled on the first asynchronous
        ''' call of its operation. Later calls reuse the same delegate instead of allocating a new
        ''' one.
        ''' </summary>
        Private ActivateLicenseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeactivateLicenseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RequestLicenseUnlockOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckUpdateV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReleaseNotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllReleaseNotesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLatestVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DownloadVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendErrorReportOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once credentials have been chosen deliberately, either by the UseDefaultCredentials
        ''' setter or by the constructor for a non-local endpoint. While it is False, the Url setter
        ''' may switch default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from the application settings and is copied as a string here, so
        ''' changing that setting later does not move an existing instance.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below, while the
            ' explicit-credentials flag still has its default value of False.
            Me.Url = Global.My.MySettings.Default.BS_Core_RallaLin_SharedServices_SharedServices
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is set to True, so later Url changes never
                ' alter the credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property so that a change of endpoint can also adjust credentials.
        ''' Callers that reach the object through a base-class reference skip this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are turned off only when all three conditions hold: the old
                ' endpoint is local, credentials were never set explicitly, and the new endpoint
                ' is not local. A move from local to local, or from non-local to anything, leaves
                ' them unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The old Url is checked before this assignment, which is why the base property is
                ' read above rather than Me.Url after the change.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any write through this property, even one that writes the current value, marks
        ''' credentials as chosen explicitly. From then on the Url setter leaves them unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event is raised only by its matching On...OperationCompleted handler after an
        ''' asynchronous call finishes. If no handler is attached when the call completes, its
        ''' result is dropped.
        ''' </summary>
        Public Event ActivateLicenseCompleted As ActivateLicenseCompletedEventHandler
        
        Public Event DeactivateLicenseCompleted As DeactivateLicenseCompletedEventHandler
        
        Public Event RequestLicenseUnlockCompleted As RequestLicenseUnlockCompletedEventHandler
        
        Public Event CheckUpdateCompleted As CheckUpdateCompletedEventHandler
        
        Public Event CheckUpdateV2Completed As CheckUpdateV2CompletedEventHandler
        
        Public Event GetReleaseNotesCompleted As GetReleaseNotesCompletedEventHandler
        
        Public Event GetAllReleaseNotesCompleted As GetAllReleaseNotesCompletedEventHandler
        
        Public Event GetLatestVersionCompleted As GetLatestVersionCompletedEventHandler
        
        Public Event DownloadVersionCompleted As DownloadVersionCompletedEventHandler
        
        Public Event SendErrorReportCompleted As SendErrorReportCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal wrapped style: the parameters travel as child elements of one wrapper
        ''' element named after the operation, and the first argument becomes the SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/SharedServices/ActivateLicense", RequestNamespace:="http://www.vendor.example/SharedServices", ResponseNamespace:="http://www.vendor.example/SharedServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateLicense(ByVal strActivationMessage As String, ByRef strLicenseMessage As String) As enumActivationResult
            ' Invoke looks up serialization metadata by the method name string, so it must match a
            ' method of this class that carries this attribute. The argument array must follow the
            ' parameter order of that method.
            Dim results() As Object = Me.Invoke("ActivateLicense", New Object() {strActivationMessage, strLicenseMessage})
            ' Invoke returns the return value at index 0, followed by the ByRef parameters in
            ' order. This puts the server's license message back into the caller's variable.
            strLicenseMessage = CType(results(1),String)
            Return CType(results(0),enumActivationResult)
        End Function
        
        Public Overloads Sub ActivateLicenseAsync(ByVal strActivationMessage As String, ByVal strLicenseMessage As String)
            Me.ActivateLicenseAsync(strActivationMessage, strLicenseMessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Here strLicenseMessage is passed ByVal. The message the server sends back reaches
        ''' subscribers only through the Results array handed to the event arguments.
        ''' </summary>
        Public Overloads Sub ActivateLicenseAsync(ByVal strActivationMessage As String, ByVal strLicenseMessage As String, ByVal userState As Object)
            ' The delegate is created lazily and then kept. The async calls reuse the metadata of
            ' the blocking method with the same operation name, so that method must stay even if
            ' only the async form is used.
            If (Me.ActivateLicenseOperationCompleted Is Nothing) Then
                Me.ActivateLicenseOperationCompleted = AddressOf Me.OnActivateLicenseOperationCompleted
            End If
            Me.InvokeAsync("ActivateLicense", New Object() {strActivationMessage, strLicenseMessage}, Me.ActivateLicenseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called through the stored SendOrPostCallback when InvokeAsync finishes, whether it
        ''' succeeded, faulted or was cancelled. The argument is the base class's
        ''' InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnActivateLicenseOperationCompleted(ByVal arg As Object)
            ' ActivateLicenseCompletedEvent is the hidden backing field Visual Basic creates for
            ' the event. Checking it skips building event arguments when nobody is listening.
            If (Not (Me.ActivateLicenseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error, cancellation flag and caller's state pass through unchanged, so a
                ' subscriber must check Error and Cancelled before trusting anything in Results.
                RaiseEvent ActivateLicenseCompleted(Me, New ActivateLicenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/SharedServices/DeactivateLicense", RequestNamespace:="http://www.vendor.example/SharedServices", ResponseNamespace:="http://www.vendor.example/SharedServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeactivateLicense(ByVal strDeactivationMessage As String) As enumDeactivationResult
            ' Takes one argument and returns the enumeration at index 0. No ByRef value comes
            ' back.
            Dim results() As Object = Me.Invoke("DeactivateLicense", New Object() {strDeactivationMessage})
            Return CType(results(0),enumDeactivationResult)
        End Function
        
        Public Overloads Sub DeactivateLicenseAsync(ByVal strDeactivationMessage As String)
            Me.DeactivateLicenseAsync(strDeactivationMessage, Nothing)
        End Sub
        
        Public Overloads Sub DeactivateLicenseAsync(ByVal strDeactivationMessage As String, ByVal userState As Object)
            If (Me.DeactivateLicenseOperationCompleted Is Nothing) Then
                Me.DeactivateLicenseOperationCompleted = AddressOf Me.OnDeactivateLicenseOperationCompleted
            End If
            ' Same pattern as ActivateLicenseAsync, with its own cached callback and event, so
            ' completions of different operations never mix.
            Me.InvokeAsync("DeactivateLicense", New Object() {strDeactivationMessage}, Me.DeactivateLicenseOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeactivateLicenseOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeactivateLicenseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeactivateLicenseCompleted(Me, New DeactivateLicenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/SharedServices/RequestLicenseUnlock", RequestNamespace:="http://www.vendor.example/SharedServices", ResponseNamespace:="http://www.vendor.example/SharedServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestLicenseUnlock(ByVal strRegName As String, ByVal strSerialID As String, ByVal strEmail As String, ByVal intLanguage As enumLanguage) As enumLicenseUnlockRequestResult
            ' intLanguage goes into the Object array as an enumeration value. The XML serializer
            ' writes it by member name, so renaming its members changes what is sent.
            Dim results() As Object = Me.Invoke("RequestLicenseUnlock", New Object() {strRegName, strSerialID, strEmail, intLanguage})
            Return CType(results(0),enumLicenseUnlockRequestResult)
        End Function
        
        Public Overloads Sub RequestLicenseUnlockAsync(ByVal strRegName As String, ByVal strSerialID As String, ByVal strEmail As String, ByVal intLanguage As enumLanguage)
            Me.RequestLicenseUnlockAsync(strRegName, strSerialID, strEmail, intLanguage, Nothing)
        End Sub
        
        Public Overloads Sub RequestLicenseUnlockAsync(ByVal strRegName As String, ByVal strSerialID As String, ByVal strEmail As String, ByVal intLanguage As enumLanguage, ByVal userState As Object)
            If (Me.RequestLicenseUnlockOperationCompleted Is Nothing) Then
                Me.RequestLicenseUnlockOperationCompleted = AddressOf Me.OnRequestLicenseUnlockOperationCompleted
            End If
            ' The four arguments must keep the order of the blocking RequestLicenseUnlock
            ' signature, because both forms share the metadata found by the operation name.
            Me.InvokeAsync("RequestLicenseUnlock", New Object() {strRegName, strSerialID, strEmail, intLanguage}, Me.RequestLicenseUnlockOperationCompleted, userState)
        End Sub
        
        Private Sub OnRequestLicenseUnlockOperationCompleted(ByVal arg As Object)
            If (Not (Me.RequestLicenseUnlockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RequestLicenseUnlockCompleted(Me, New RequestLicenseUnlockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/SharedServices/CheckUpdate", RequestNamespace:="http://www.vendor.example/SharedServices", ResponseNamespace:="http://www.vendor.example/SharedServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckUpdate(ByVal strVersion As String) As CheckUpdateResult
            ' Returns a CheckUpdateResult object deserialized from the response element at index
            ' 0.
            Dim results() As Object = Me.Invoke("CheckUpdate", New Object() {strVersion})
            Return CType(results(0),CheckUpdateResult)
        End Function
        
        Public Overloads Sub CheckUpdateAsync(ByVal strVersion As String)
            Me.CheckUpdateAsync(strVersion, Nothing)
        End Sub
        
        Public Overloads Sub CheckUpdateAsync(ByVal strVersion As String, ByVal userState As Object)
            If (Me.CheckUpdateOperationCompleted Is Nothing) Then
                Me.CheckUpdateOperationCompleted = AddressOf Me.OnCheckUpdateOperationCompleted
            End If
            Me.InvokeAsync("CheckUpdate", New Object() {strVersion}, Me.CheckUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckUpdateCompleted(Me, New CheckUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/SharedServices/CheckUpdateV2", RequestNamespace:="http://www.vendor.example/SharedServices", ResponseNamespace:="http://www.vendor.example/SharedServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckUpdateV2(ByVal strMessage As String, ByVal strVersion As String) As CheckUpdateResult
            ' The V2 form returns the same result type but sends strMessage before strVersion.
            ' Swapping these array entries would serialize each value under the other element's
            ' name.
            Dim results() As Object = Me.Invoke("CheckUpdateV2", New Object() {strMessage, strVersion})
            Return CType(results(0),CheckUpdateResult)
        End Function
        
        Public Overloads Sub CheckUpdateV2Async(ByVal strMessage As String, ByVal strVersion As String)
            Me.CheckUpdateV2Async(strMessage, strVersion, Nothing)
        End Sub
        
        Public Overloads Sub CheckUpdateV2Async(ByVal strMessage As String, ByVal strVersion As String, ByVal userState As Object)
            If (Me.CheckUpdateV2OperationCompleted Is Nothing) Then
                Me.CheckUpdateV2OperationCompleted = AddressOf Me.OnCheckUpdateV2OperationCompleted
            End If
            Me.InvokeAsync("CheckUpdateV2", New Object() {strMessage, strVersion}, Me.CheckUpdateV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckUpdateV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckUpdateV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckUpdateV2Completed(Me, New CheckUpdateV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/SharedServices/GetReleaseNotes", RequestNamespace:="http://www.vendor.example/SharedServices", ResponseNamespace:="http://www.vendor.example/SharedServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReleaseNotes(ByVal strVersion As String) As String
            ' The release notes for one version come back as a single string at index 0.
            Dim results() As Object = Me.Invoke("GetReleaseNotes", New Object() {strVersion})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetReleaseNotesAsync(ByVal strVersion As String)
            Me.GetReleaseNotesAsync(strVersion, Nothing)
        End Sub
        
        Public Overloads Sub GetReleaseNotesAsync(ByVal strVersion As String, ByVal userState As Object)
            If (Me.GetReleaseNotesOperationCompleted Is Nothing) Then
                Me.GetReleaseNotesOperationCompleted = AddressOf Me.OnGetReleaseNotesOperationCompleted
            End If
            Me.InvokeAsync("GetReleaseNotes", New Object() {strVersion}, Me.GetReleaseNotesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReleaseNotesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReleaseNotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReleaseNotesCompleted(Me, New GetReleaseNotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/SharedServices/GetAllReleaseNotes", RequestNamespace:="http://www.vendor.example/SharedServices", ResponseNamespace:="http://www.vendor.example/SharedServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllReleaseNotes() As ReleaseNote()
            ' New Object(-1) {} is a zero-length array, because -1 is its upper bound. The
            ' operation takes no parameters, yet Invoke still needs an array.
            Dim results() As Object = Me.Invoke("GetAllReleaseNotes", New Object(-1) {})
            ' The whole collection of notes arrives as one array deserialized from the response.
            Return CType(results(0),ReleaseNote())
        End Function
        
        Public Overloads Sub GetAllReleaseNotesAsync()
            Me.GetAllReleaseNotesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAllReleaseNotesAsync(ByVal userState As Object)
            If (Me.GetAllReleaseNotesOperationCompleted Is Nothing) Then
                Me.GetAllReleaseNotesOperationCompleted = AddressOf Me.OnGetAllReleaseNotesOperationCompleted
            End If
            ' The empty argument array is created again for each call. The userState still
            ' identifies this call for CancelAsync and comes back in the event arguments.
            Me.InvokeAsync("GetAllReleaseNotes", New Object(-1) {}, Me.GetAllReleaseNotesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllReleaseNotesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllReleaseNotesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllReleaseNotesCompleted(Me, New GetAllReleaseNotesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/SharedServices/GetLatestVersion", RequestNamespace:="http://www.vendor.example/SharedServices", ResponseNamespace:="http://www.vendor.example/SharedServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestVersion() As LatestVersionResult
            ' Takes no arguments. The result object is read from index 0 like the other
            ' operations.
            Dim results() As Object = Me.Invoke("GetLatestVersion", New Object(-1) {})
            Return CType(results(0),LatestVersionResult)
        End Function
        
        Public Overloads Sub GetLatestVersionAsync()
            Me.GetLatestVersionAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetLatestVersionAsync(ByVal userState As Object)
            If (Me.GetLatestVersionOperationCompleted Is Nothing) Then
                Me.GetLatestVersionOperationCompleted = AddressOf Me.OnGetLatestVersionOperationCompleted
            End If
            Me.InvokeAsync("GetLatestVersion", New Object(-1) {}, Me.GetLatestVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLatestVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLatestVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLatestVersionCompleted(Me, New GetLatestVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/SharedServices/DownloadVersion", RequestNamespace:="http://www.vendor.example/SharedServices", ResponseNamespace:="http://www.vendor.example/SharedServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadVersion(ByVal strVersion As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("DownloadVersion", New Object() {strVersion})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub DownloadVersionAsync(ByVal strVersion As String)
            Me.DownloadVersionAsync(strVersion, Nothing)
        End Sub
        
        Public Overloads Sub DownloadVersionAsync(ByVal strVersion As String, ByVal userState As Object)
            If (Me.DownloadVersionOperationCompleted Is Nothing) Then
                Me.DownloadVersionOperationCompleted = AddressOf Me.OnDownloadVersionOperationCompleted
            End If
            ' The downloaded bytes reach subscribers only through the Results array inside
            ' DownloadVersionCompletedEventArgs.
            Me.InvokeAsync("DownloadVersion", New Object() {strVersion}, Me.DownloadVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadVersionCompleted(Me, New DownloadVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor.example/SharedServices/SendErrorReport", RequestNamespace:="http://www.vendor.example/SharedServices", ResponseNamespace:="http://www.vendor.example/SharedServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendErrorReport(ByVal strTitle As String, ByVal strMessage As String)
            ' The operation returns nothing, so the Invoke result is ignored. A SOAP fault from
            ' the server still surfaces as an exception from Invoke.
            Me.Invoke("SendErrorReport", New Object() {strTitle, strMessage})
        End Sub
        
        Public Overloads Sub SendErrorReportAsync(ByVal strTitle As String, ByVal strMessage As String)
            Me.SendErrorReportAsync(strTitle, strMessage, Nothing)
        End Sub
        
        Public Overloads Sub SendErrorReportAsync(ByVal strTitle As String, ByVal strMessage As String, ByVal userState As Object)
            If (Me.SendErrorReportOperationCompleted Is Nothing) Then
                Me.SendErrorReportOperationCompleted = AddressOf Me.OnSendErrorReportOperationCompleted
            End If
            ' The title and message go in the same order as in the blocking SendErrorReport
            ' signature.
            Me.InvokeAsync("SendErrorReport", New Object() {strTitle, strMessage}, Me.SendErrorReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendErrorReportOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendErrorReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The plain AsyncCompletedEventArgs is used because there are no results to carry.
                ' Subscribers see only Error, Cancelled and UserState.
                RaiseEvent SendErrorReportCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call that was started with this same userState object.
        ''' Calls started with Nothing as their state share that value.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local for the credential rules above. A Nothing
        ''' URL, or the String.Empty instance itself, returns False before any parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws UriFormatException for relative or malformed strings. A bad URL
            ' therefore fails here, inside the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
