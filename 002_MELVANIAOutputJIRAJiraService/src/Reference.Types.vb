Option Strict Off
Option Explicit On

''' <summary>
''' The base of every Remote* type that the server identifies by an id. As with
''' AbstractRemoteConstant, SoapInclude names the subclasses that may stand where this type is
''' expected.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(AbstractNamedRemoteEntity)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteIssue)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteAttachment)),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public MustInherit Class AbstractRemoteEntity
    
    ''' <summary>
    ''' Backing field for id; it stays Nothing until the property setter or the serializer assigns
    ''' it.
    ''' </summary>
    Private idField As String
    
    ''' <summary>
    ''' With IsNullable set to true, the SOAP serializer writes a Nothing id as an element marked
    ''' null instead of leaving the element out. DebuggerStepThrough on the class makes the debugger
    ''' step over this getter and setter.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
End Class

''' <summary>
''' An entity with an id and a name, the members its subclasses share.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteVersion)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteComponent)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteFilter)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteField)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(AbstractRemoteConstant)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteSecurityLevel)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteNamedObject)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteProject)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteScheme)),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public MustInherit Class AbstractNamedRemoteEntity
    Inherits AbstractRemoteEntity
    
    ''' <summary>
    ''' Backing field for name; like idField, it stays Nothing until the property setter or the
    ''' serializer assigns it.
    ''' </summary>
    Private nameField As String
    
    ''' <summary>
    ''' Same null handling as id: a Nothing name is written as a null-marked element instead of
    ''' being left out.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
End Class

''' <summary>
''' RemoteIssue adds no members, so its only data is the id inherited from AbstractRemoteEntity,
''' with no name. The base's SoapInclude list lets it be written or read where an
''' AbstractRemoteEntity is declared.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteIssue
    Inherits AbstractRemoteEntity
End Class

''' <summary>
''' Like RemoteIssue, RemoteAttachment derives directly from AbstractRemoteEntity, so it carries
''' only an id and no name.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteAttachment
    Inherits AbstractRemoteEntity
End Class

''' <summary>
''' RemoteProject inherits both id and name through AbstractNamedRemoteEntity, whose SoapInclude
''' list names it. It adds no members of its own.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteProject
    Inherits AbstractNamedRemoteEntity
End Class

''' <summary>
''' RemoteScheme is not MustInherit, so it can be created and serialized as itself. Its own
''' SoapInclude names RemotePermissionScheme, which can then stand where a RemoteScheme is expected.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemotePermissionScheme)),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteScheme
    Inherits AbstractNamedRemoteEntity
End Class

''' <summary>
''' RemotePermissionScheme sits at the end of the chain AbstractRemoteEntity,
''' AbstractNamedRemoteEntity, RemoteScheme. It serializes only the inherited id and name under its
''' own SOAP type name.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemotePermissionScheme
    Inherits RemoteScheme
End Class

''' <summary>
''' RemotePermission inherits from none of the Remote base classes, so it has no id or name. No
''' SoapInclude list here names it.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemotePermission
End Class

''' <summary>
''' RemotePermissionMapping, like RemotePermission, stands outside the AbstractRemoteEntity
''' hierarchy and declares no members.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemotePermissionMapping
End Class
