' Describes one selectable language by its display name, ID and resource name, plus a settable
' translation percentage. NameProgress uses that percentage to decide whether to show the name
' alone or the name with its progress.
Namespace MELVANIA.Core
Public Class Language
    Private _name As String
    Private _id As String
    Private _resourceName As String
    Private _percentTranslated As Integer

#Region "Constructor"
    Sub New(ByVal strName As String, ByVal strID As String, ByVal strResourceName As String)
        Me._name = strName
        Me._id = strID
        Me._resourceName = strResourceName
    End Sub
#End Region

#Region "special Properties"
    Public ReadOnly Property Name() As String
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property NameProgress() As String
        Get
            ' Only exactly 100 returns the bare name. The field starts at 0 until
            ' PercentTranslated is set, so an unset language, 99 and 150 all go through the
            ' string-table format, with the name as argument 0 and the percent as argument 1.
            If _percentTranslated = 100 Then Return _name
            Return String.Format(Localization.StringTable.GetString(4624), _name, _percentTranslated)
        End Get
    End Property
    Public ReadOnly Property ResourceName() As String
        Get
            Return _resourceName
        End Get
    End Property
    Public ReadOnly Property ID() As String
        Get
            Return _id
        End Get
    End Property
    Public Property PercentTranslated() As Integer
        Get
            Return _percentTranslated
        End Get
        Set(ByVal value As Integer)
            _percentTranslated = value
        End Set
    End Property
#End Region

#Region "Overrides"
    Public Overrides Function ToString() As String
        Return _name
    End Function
#End Region
End Class
End Namespace
