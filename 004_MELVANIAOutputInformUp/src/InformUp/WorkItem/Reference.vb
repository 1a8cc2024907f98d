' Declares the handler signatures that code must match to be called when the UploadFile and
' AddWorkItem operations complete.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace InformUp.WorkItem
    
    ''' <summary>
    ''' A handler receives the raising object and a typed UploadFileCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")> _
    Public Delegate Sub UploadFileCompletedEventHandler(ByVal sender As Object, ByVal e As UploadFileCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")> _
    Public Delegate Sub AddWorkItemCompletedEventHandler(ByVal sender As Object, ByVal e As AddWorkItemCompletedEventArgs)
    
End Namespace
