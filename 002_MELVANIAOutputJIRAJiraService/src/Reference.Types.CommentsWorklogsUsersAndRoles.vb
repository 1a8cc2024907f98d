' Defines plain data holders that the SOAP serializer maps to and from encoded types in the remote
' service's bean namespace: comments, worklogs, users, groups, project roles and role actors. No
' class has any logic. Each public property just reads or writes one private backing field, and
' the serializer fills instances through these setters when reading a response and reads them back
' through the getters when building a request. The types nest into one another: role actors hold a
' project role and arrays of users, and users and groups share the empty RemoteEntity base, so a
' value typed as the base can carry either subtype on the wire. Option Strict Off lets this file
' use implicit narrowing conversions and late binding.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The SoapType attribute gives this class a SOAP-encoded type name in the bean namespace. No type
''' name is set, so the class name is used, and renaming the class changes what the service sees on
''' the wire.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Serializable()>  _
Public Class RemoteComment
    
    Private authorField As String
    
    Private bodyField As String
    
    ''' <summary>
    ''' Nullable lets a comment with no creation time travel as nil instead of being forced to a
    ''' default date.
    ''' </summary>
    Private createdField As System.Nullable(Of Date)
    
    Private groupLevelField As String
    
    Private idField As String
    
    Private roleLevelField As String
    
    Private updateAuthorField As String
    
    Private updatedField As System.Nullable(Of Date)
    ''' <summary>
    ''' The XML serializer needs a public parameterless constructor to build instances while reading
    ''' a response, so keep it even though it does nothing.
    ''' </summary>
    Public Sub New()
    End Sub
    
    ''' <summary>
    ''' IsNullable true makes a property left as Nothing go out as an element marked xsi:nil. The
    ''' element name is taken from the property name, so renaming author changes the wire name too.
    ''' </summary>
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
    Public Property body() As String
        Get
            Return Me.bodyField
        End Get
        Set
            Me.bodyField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property created() As System.Nullable(Of Date)
        Get
            Return Me.createdField
        End Get
        Set
            Me.createdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property groupLevel() As String
        Get
            Return Me.groupLevelField
        End Get
        Set
            Me.groupLevelField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The comment id is a string here, while RemoteProjectRole keys its id as a nullable Long, so
    ''' ids from the two types can't be compared without a conversion.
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
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property roleLevel() As String
        Get
            Return Me.roleLevelField
        End Get
        Set
            Me.roleLevelField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property updateAuthor() As String
        Get
            Return Me.updateAuthorField
        End Get
        Set
            Me.updateAuthorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property updated() As System.Nullable(Of Date)
        Get
            Return Me.updatedField
        End Get
        Set
            Me.updatedField = value
        End Set
    End Property
End Class

''' <summary>
''' Describes one worklog entry. It follows the same pattern as RemoteComment, with extra fields for
''' the start date and the time spent.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.Serializable()>  _
Public Class RemoteWorklog
    
    Private authorField As String
    
    Private commentField As String
    
    Private createdField As System.Nullable(Of Date)
    
    Private groupLevelField As String
    
    Private idField As String
    
    Private roleLevelIdField As String
    
    Private startDateField As System.Nullable(Of Date)
    
    ''' <summary>
    ''' The text form of the time spent is kept apart from timeSpentInSeconds, and nothing in this
    ''' class keeps the two in step; a caller that sets one must set the other itself.
    ''' </summary>
    Private timeSpentField As String
    
    ''' <summary>
    ''' A plain Long defaults to 0, so a worklog whose seconds were never set can't be told apart
    ''' from one that logged zero seconds.
    ''' </summary>
    Private timeSpentInSecondsField As Long
    
    Private updateAuthorField As String
    
    Private updatedField As System.Nullable(Of Date)
    Public Sub New()
    End Sub
    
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
    Public Property comment() As String
        Get
            Return Me.commentField
        End Get
        Set
            Me.commentField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property created() As System.Nullable(Of Date)
        Get
            Return Me.createdField
        End Get
        Set
            Me.createdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property groupLevel() As String
        Get
            Return Me.groupLevelField
        End Get
        Set
            Me.groupLevelField = value
        End Set
    End Property
    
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
    Public Property roleLevelId() As String
        Get
            Return Me.roleLevelIdField
        End Get
        Set
            Me.roleLevelIdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property startDate() As System.Nullable(Of Date)
        Get
            Return Me.startDateField
        End Get
        Set
            Me.startDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property timeSpent() As String
        Get
            Return Me.timeSpentField
        End Get
        Set
            Me.timeSpentField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This is the only property in the file with no SoapElement attribute and a non-nullable type,
    ''' so it is always written. For example, a value of 5400 goes out as 5400, and an unset value
    ''' goes out as 0, never as nil.
    ''' </summary>
    Public Property timeSpentInSeconds() As Long
        Get
            Return Me.timeSpentInSecondsField
        End Get
        Set
            Me.timeSpentInSecondsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property updateAuthor() As String
        Get
            Return Me.updateAuthorField
        End Get
        Set
            Me.updateAuthorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property updated() As System.Nullable(Of Date)
        Get
            Return Me.updatedField
        End Get
        Set
            Me.updatedField = value
        End Set
    End Property
End Class

''' <summary>
''' Links one actor entry to a project role and to the users it stands for.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.Serializable()>  _
Public Class RemoteRoleActor
    
    Private descriptorField As String
    
    Private parameterField As String
    
    Private projectRoleField As RemoteProjectRole
    
    Private typeField As String
    
    ''' <summary>
    ''' Holds the users this actor stands for. It may be Nothing (sent as nil) or a zero-length
    ''' array (sent as an empty array), and the two arrive at the service differently.
    ''' </summary>
    Private usersField() As RemoteUser
    Public Sub New()
    End Sub
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property descriptor() As String
        Get
            Return Me.descriptorField
        End Get
        Set
            Me.descriptorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property parameter() As String
        Get
            Return Me.parameterField
        End Get
        Set
            Me.parameterField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property projectRole() As RemoteProjectRole
        Get
            Return Me.projectRoleField
        End Get
        Set
            Me.projectRoleField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The brackets escape the reserved word Type so it can serve as a property name. The wire
    ''' element is still named type.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property [type]() As String
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The getter hands back the stored array itself, so changing its elements through the returned
    ''' reference changes this object's data.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property users() As RemoteUser()
        Get
            Return Me.usersField
        End Get
        Set
            Me.usersField = value
        End Set
    End Property
End Class

''' <summary>
''' Describes a project role by name, description and numeric id. RemoteRoleActor and
''' RemoteRoleActors both point to it through their projectRole property.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.Serializable()>  _
Public Class RemoteProjectRole
    
    Private descriptionField As String
    
    ''' <summary>
    ''' A nullable Long lets a role with no id yet be sent as nil rather than as 0.
    ''' </summary>
    Private idField As System.Nullable(Of Long)
    
    Private nameField As String
    Public Sub New()
    End Sub
    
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
    Public Property id() As System.Nullable(Of Long)
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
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
''' Inherits RemoteEntity, so a user may appear wherever the base type is expected and is then told
''' apart on the wire by its xsi:type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.Serializable()>  _
Public Class RemoteUser
    Inherits RemoteEntity
    
    Private emailField As String
    
    Private fullnameField As String
    
    Private nameField As String
    Public Sub New()
    End Sub
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property email() As String
        Get
            Return Me.emailField
        End Get
        Set
            Me.emailField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property fullname() As String
        Get
            Return Me.fullnameField
        End Get
        Set
            Me.fullnameField = value
        End Set
    End Property
    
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
''' Has no members of its own. The two SoapInclude attributes let the serializer recognise
''' RemoteGroup and RemoteUser when a member typed as RemoteEntity holds one of them. A new subtype
''' would need its own SoapInclude here or serializing it through the base type fails.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteGroup)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteUser)),  _
 System.Serializable()>  _
Public Class RemoteEntity
    ''' <summary>
    ''' Needed by the serializer like every other constructor in this file, even though the class
    ''' carries no data.
    ''' </summary>
    Public Sub New()
    End Sub
End Class

''' <summary>
''' A group carries its name and its member users. The users array follows the same
''' Nothing-versus-empty rule as in RemoteRoleActor.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.Serializable()>  _
Public Class RemoteGroup
    Inherits RemoteEntity
    
    Private nameField As String
    
    Private usersField() As RemoteUser
    Public Sub New()
    End Sub
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property users() As RemoteUser()
        Get
            Return Me.usersField
        End Get
        Set
            Me.usersField = value
        End Set
    End Property
End Class

''' <summary>
''' Groups the actors of one project role, together with the users they cover. The SoapInclude
''' attribute lets a value typed as RemoteRoleActors actually carry a RemoteProjectRoleActors, which
''' adds the project.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(RemoteProjectRoleActors)),  _
 System.Serializable()>  _
Public Class RemoteRoleActors
    
    Private projectRoleField As RemoteProjectRole
    
    ''' <summary>
    ''' Each element is a RemoteRoleActor, which has its own projectRole. Nothing in this class
    ''' checks that those match the projectRole set here.
    ''' </summary>
    Private roleActorsField() As RemoteRoleActor
    
    Private usersField() As RemoteUser
    Public Sub New()
    End Sub
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property projectRole() As RemoteProjectRole
        Get
            Return Me.projectRoleField
        End Get
        Set
            Me.projectRoleField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property roleActors() As RemoteRoleActor()
        Get
            Return Me.roleActorsField
        End Get
        Set
            Me.roleActorsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property users() As RemoteUser()
        Get
            Return Me.usersField
        End Get
        Set
            Me.usersField = value
        End Set
    End Property
End Class

''' <summary>
''' Adds the owning project to the role actors it inherits. Its projectRole, roleActors and users
''' come from the base class and are serialized along with project.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://beans.soap.rpc.jira.atlassian.com"),  _
 System.Serializable()>  _
Public Class RemoteProjectRoleActors
    Inherits RemoteRoleActors
    
    Private projectField As RemoteProject
    Public Sub New()
        ' Runs the base class constructor explicitly. That constructor is empty, so this adds no
        ' setup beyond object creation.
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The project reference is stored as given and returned as the same object. Like the other
    ''' nullable members here, it is sent as nil when left as Nothing.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(IsNullable:=true)>  _
    Public Property project() As RemoteProject
        Get
            Return Me.projectField
        End Get
        Set
            Me.projectField = value
        End Set
    End Property
End Class
