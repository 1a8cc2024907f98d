' Pairs a file-name type with its display name so a list of these can be bound to a combo box.
' Both values are set once in the constructor and are read-only.
Namespace MELVANIA.Core.Output
Friend Class clsFileNameTypeItem

    Private mintFileNameType As enumFileNameType
    Private mstrName As String

    Sub New(ByVal intFileNameType As enumFileNameType, strName As String)

        mintFileNameType = intFileNameType
        mstrName = strName

    End Sub

    Public ReadOnly Property FileNameType As enumFileNameType
        Get
            Return mintFileNameType
        End Get
    End Property
    Public ReadOnly Property Name As String
        Get
            Return mstrName
        End Get
    End Property

End Class
End Namespace
