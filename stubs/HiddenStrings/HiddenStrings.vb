' Stand-in for the hidden-string tables the code looks its texts up in: Localization.StringTable (001 and 002)
' and StringTable.ResourceStrings (007). The tables themselves are not part of the code and are not decoded here:
' each lookup returns its own number as text, so every lookup stays distinct.

Namespace Localization

    Public NotInheritable Class StringTable
        Public Shared Function GetString(intID As Integer) As String
            Return CStr(intID)
        End Function
    End Class

End Namespace

Namespace StringTable

    Public NotInheritable Class ResourceStrings
        Public Shared Function GetString(intID As Integer) As String
            Return CStr(intID)
        End Function
    End Class

End Namespace
