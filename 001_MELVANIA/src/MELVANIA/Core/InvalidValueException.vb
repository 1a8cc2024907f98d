' Exception whose localized message names the offending value's runtime type and its ToString
' text; objValue must not be Nothing.
Namespace MELVANIA.Core
 Public Class InvalidValueException
    Inherits Exception

    Private m_strMessage As String

    Public Sub New(objValue As Object)
        m_strMessage = String.Format(Localization.StringTable.GetString(3562), objValue.GetType.Name, objValue.ToString)
    End Sub

    Public Overrides ReadOnly Property Message() As String
        Get
            Return m_strMessage
        End Get
    End Property

End Class
End Namespace
