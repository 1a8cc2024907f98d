' Defines plain data classes that XmlSerializer maps to and from SOAP-encoded messages of a remote
' service. Each class is a set of private backing fields behind get/set properties with no logic,
' so values pass through exactly as the serializer or a caller sets them. Most types derive from
' AbstractNamedRemoteEntity, and AbstractRemoteConstant adds a description and icon shared by four
' subtypes, which it registers for polymorphic serialization. RemoteServerInfo is the only type
' here that holds another of these types, a nested RemoteTimeInfo. Nullable elements and
' Nullable(Of T) members let an absent value travel as nil instead of a default.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Every class below carries this same attribute set: SoapType places the type in the service's XML
''' namespace for SOAP encoding, Serializable allows runtime serialization, DebuggerStepThrough
''' makes the debugger skip these accessors, and DesignerCategory("code") keeps the file out of the
''' visual designer. No element names are given explicitly, so each property name is the element
''' name; renaming one, even only its case, stops it matching the message data.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteVersion
    Inherits AbstractNamedRemoteEntity
    
    ''' <summary>
    ''' A plain Boolean, not nullable: when the element is absent from a received message the field
    ''' stays False, so "not archived" and "not sent" look the same.
    ''' </summary>
    Private archivedField As Boolean
    
    ''' <summary>
    ''' Nullable(Of Date) lets a version without a release date hold Nothing instead of
    ''' Date.MinValue; test HasValue before reading Value, which throws InvalidOperationException
    ''' when empty.
    ''' </summary>
    Private releaseDateField As System.Nullable(Of Date)
    
    Private releasedField As Boolean
    
    ''' <summary>
    ''' Nothing here means no position was given, which is a different state from a real position of
    ''' 0.
    ''' </summary>
    Private sequenceField As System.Nullable(Of Long)
    
    Public Property archived() As Boolean
        Get
            Return Me.archivedField
        End Get
        Set
            Me.archivedField = value
        End Set
    End Property
    
    ''' <summary>
    ''' IsNullable:=true makes the serializer write an explicit nil element when the value is
    ''' Nothing rather than leaving the element out, and read nil back as Nothing.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property releaseDate() As System.Nullable(Of Date)
        Get
            Return Me.releaseDateField
        End Get
        Set
            Me.releaseDateField = value
        End Set
    End Property
    
    Public Property released() As Boolean
        Get
            Return Me.releasedField
        End Get
        Set
            Me.releasedField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property sequence() As System.Nullable(Of Long)
        Get
            Return Me.sequenceField
        End Get
        Set
            Me.sequenceField = value
        End Set
    End Property
End Class

''' <summary>
''' Adds no members: its fields and serialized shape come entirely from AbstractNamedRemoteEntity,
''' and the distinct type only tells which kind of named item the message carries.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteComponent
    Inherits AbstractNamedRemoteEntity
End Class

''' <summary>
''' Stands alone rather than inheriting the named base, pairing a custom field identifier and a key
''' with a list of string values.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteCustomFieldValue
    
    Private customfieldIdField As String
    
    Private keyField As String
    
    ''' <summary>
    ''' A Nothing array and a zero-length array are different states: with IsNullable on the
    ''' property, Nothing travels as nil while an empty array travels as an empty list.
    ''' </summary>
    Private valuesField() As String
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property customfieldId() As String
        Get
            Return Me.customfieldIdField
        End Get
        Set
            Me.customfieldIdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property key() As String
        Get
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property values() As String()
        Get
            ' Returns the stored array itself, not a copy, so a caller that edits its elements
            ' changes this object's data as well.
            Return Me.valuesField
        End Get
        Set
            Me.valuesField = value
        End Set
    End Property
End Class

''' <summary>
''' Adds four text members to the named base; none are parsed, trimmed or checked here, so Nothing
''' and empty strings pass through unchanged.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteFilter
    Inherits AbstractNamedRemoteEntity
    
    Private authorField As String
    
    Private descriptionField As String
    
    Private projectField As String
    
    Private xmlField As String
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property author() As String
        Get
            Return Me.authorField
        End Get
        Set
            Me.authorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property project() As String
        Get
            Return Me.projectField
        End Get
        Set
            Me.projectField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Holds markup as one plain string; the serializer escapes characters such as &lt; and &amp;
    ''' on output, so the content is carried as text and not as nested elements.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property xml() As String
        Get
            Return Me.xmlField
        End Get
        Set
            Me.xmlField = value
        End Set
    End Property
End Class

''' <summary>
''' Adds no members of its own; like RemoteComponent, only the type itself tells this item apart
''' from other named entities.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteField
    Inherits AbstractNamedRemoteEntity
End Class

''' <summary>
''' SoapInclude registers the four subclasses so that wherever a member or result is declared as
''' AbstractRemoteConstant the serializer can read and write the concrete type. A new subclass needs
''' its own SoapInclude line here or it cannot be serialized through the base type, and MustInherit
''' means only those subclasses are ever instantiated.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteStatus)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteResolution)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteIssueType)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemotePriority)),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public MustInherit Class AbstractRemoteConstant
    Inherits AbstractNamedRemoteEntity
    
    Private descriptionField As String
    
    Private iconField As String
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property icon() As String
        Get
            Return Me.iconField
        End Get
        Set
            Me.iconField = value
        End Set
    End Property
End Class

''' <summary>
''' Adds nothing to AbstractRemoteConstant, and RemoteResolution is identical in members, so the
''' type alone distinguishes a status from a resolution in messages.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteStatus
    Inherits AbstractRemoteConstant
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteIssueType
    Inherits AbstractRemoteConstant
    
    ''' <summary>
    ''' Not nullable, so an issue type read from a message without this element reports False, the
    ''' same as a normal issue type.
    ''' </summary>
    Private subTaskField As Boolean
    
    Public Property subTask() As Boolean
        Get
            Return Me.subTaskField
        End Get
        Set
            Me.subTaskField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteResolution
    Inherits AbstractRemoteConstant
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemotePriority
    Inherits AbstractRemoteConstant
    
    ''' <summary>
    ''' Stored as received text; no format is enforced, so any string or Nothing is accepted and
    ''' handed back unchanged.
    ''' </summary>
    Private colorField As String
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property color() As String
        Get
            Return Me.colorField
        End Get
        Set
            Me.colorField = value
        End Set
    End Property
End Class

''' <summary>
''' Derives from the named base directly rather than from AbstractRemoteConstant, so it has a
''' description but no icon and is not one of the types covered by that class's SoapInclude list.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteSecurityLevel
    Inherits AbstractNamedRemoteEntity
    
    Private descriptionField As String
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
End Class

''' <summary>
''' Adds no members; it is the general-purpose named item whose data comes wholly from
''' AbstractNamedRemoteEntity.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteNamedObject
    Inherits AbstractNamedRemoteEntity
End Class

''' <summary>
''' Holds only non-nullable value types, so it never carries nil: every member missing from a
''' received message reads as False or 0 instead.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteConfiguration
    
    Private allowAttachmentsField As Boolean
    
    ''' <summary>
    ''' The property name allowExternalUserManagment must stay spelled exactly as it is, because it
    ''' is the element name the serializer matches against.
    ''' </summary>
    Private allowExternalUserManagmentField As Boolean
    
    Private allowIssueLinkingField As Boolean
    
    Private allowSubTasksField As Boolean
    
    Private allowTimeTrackingField As Boolean
    
    Private allowUnassignedIssuesField As Boolean
    
    Private allowVotingField As Boolean
    
    Private allowWatchingField As Boolean
    
    ''' <summary>
    ''' Stored as received with no range check, so 0 or negative values pass through. The two counts
    ''' are kept separate and nothing is computed from them; a product such as 5 days × 8 hours = 40
    ''' hours per week is left to the caller.
    ''' </summary>
    Private timeTrackingDaysPerWeekField As Integer
    
    Private timeTrackingHoursPerDayField As Integer
    
    Public Property allowAttachments() As Boolean
        Get
            Return Me.allowAttachmentsField
        End Get
        Set
            Me.allowAttachmentsField = value
        End Set
    End Property
    
    Public Property allowExternalUserManagment() As Boolean
        Get
            Return Me.allowExternalUserManagmentField
        End Get
        Set
            Me.allowExternalUserManagmentField = value
        End Set
    End Property
    
    Public Property allowIssueLinking() As Boolean
        Get
            Return Me.allowIssueLinkingField
        End Get
        Set
            Me.allowIssueLinkingField = value
        End Set
    End Property
    
    Public Property allowSubTasks() As Boolean
        Get
            Return Me.allowSubTasksField
        End Get
        Set
            Me.allowSubTasksField = value
        End Set
    End Property
    
    Public Property allowTimeTracking() As Boolean
        Get
            Return Me.allowTimeTrackingField
        End Get
        Set
            Me.allowTimeTrackingField = value
        End Set
    End Property
    
    Public Property allowUnassignedIssues() As Boolean
        Get
            Return Me.allowUnassignedIssuesField
        End Get
        Set
            Me.allowUnassignedIssuesField = value
        End Set
    End Property
    
    Public Property allowVoting() As Boolean
        Get
            Return Me.allowVotingField
        End Get
        Set
            Me.allowVotingField = value
        End Set
    End Property
    
    Public Property allowWatching() As Boolean
        Get
            Return Me.allowWatchingField
        End Get
        Set
            Me.allowWatchingField = value
        End Set
    End Property
    
    Public Property timeTrackingDaysPerWeek() As Integer
        Get
            Return Me.timeTrackingDaysPerWeekField
        End Get
        Set
            Me.timeTrackingDaysPerWeekField = value
        End Set
    End Property
    
    Public Property timeTrackingHoursPerDay() As Integer
        Get
            Return Me.timeTrackingHoursPerDayField
        End Get
        Set
            Me.timeTrackingHoursPerDayField = value
        End Set
    End Property
End Class

''' <summary>
''' Same shape as RemoteCustomFieldValue minus the key, and the same rules apply: the values getter
''' hands out the stored array, and Nothing differs from an empty array.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteFieldValue
    
    Private idField As String
    
    Private valuesField() As String
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property values() As String()
        Get
            Return Me.valuesField
        End Get
        Set
            Me.valuesField = value
        End Set
    End Property
End Class

''' <summary>
''' Keeps both the time and the zone identifier as strings; nothing here parses or validates them,
''' so a caller wanting a Date must parse serverTime itself and interpret it with timeZoneId.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteTimeInfo
    
    Private serverTimeField As String
    
    Private timeZoneIdField As String
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property serverTime() As String
        Get
            Return Me.serverTimeField
        End Get
        Set
            Me.serverTimeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property timeZoneId() As String
        Get
            Return Me.timeZoneIdField
        End Get
        Set
            Me.timeZoneIdField = value
        End Set
    End Property
End Class

''' <summary>
''' Combines text members, a nullable build date and one nested RemoteTimeInfo; like the other
''' classes it only stores what the serializer or a caller assigns.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RemoteServerInfo
    
    Private baseUrlField As String
    
    ''' <summary>
    ''' Nothing means no build date was sent; check HasValue before reading Value to avoid
    ''' InvalidOperationException.
    ''' </summary>
    Private buildDateField As System.Nullable(Of Date)
    
    Private buildNumberField As String
    
    Private editionField As String
    
    Private serverTimeField As RemoteTimeInfo
    
    Private versionField As String
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property baseUrl() As String
        Get
            Return Me.baseUrlField
        End Get
        Set
            Me.baseUrlField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property buildDate() As System.Nullable(Of Date)
        Get
            Return Me.buildDateField
        End Get
        Set
            Me.buildDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property buildNumber() As String
        Get
            Return Me.buildNumberField
        End Get
        Set
            Me.buildNumberField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property edition() As String
        Get
            Return Me.editionField
        End Get
        Set
            Me.editionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A nested object reference: Nothing means no time information and serializes as nil. The name
    ''' serverTime occurs here and inside RemoteTimeInfo, so info.serverTime.serverTime is the path
    ''' to the time string, and the outer reference must be checked for Nothing first.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property serverTime() As RemoteTimeInfo
        Get
            Return Me.serverTimeField
        End Get
        Set
            Me.serverTimeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Kept as a string, so any comparison is textual unless the caller parses it: under ordinal
    ''' comparison "10.0" sorts before "9.0" because "1" precedes "9".
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property version() As String
        Get
            Return Me.versionField
        End Get
        Set
            Me.versionField = value
        End Set
    End Property
End Class
