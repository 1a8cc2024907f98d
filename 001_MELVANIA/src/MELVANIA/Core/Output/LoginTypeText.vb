' Wraps a login type value so that its display text comes from the language resources: ToString
' maps each of the three handled enum members to a text key, and LoginType returns the wrapped
' value unchanged.
Namespace MELVANIA.Core.Output

    Friend Class LoginTypeText
        Private mobjValue As MELVANIA.Core.enumLoginType
        Friend Sub New(ByVal objValue As MELVANIA.Core.enumLoginType)
            Me.mobjValue = objValue
        End Sub
        Friend Function LoginType() As MELVANIA.Core.enumLoginType
            Return mobjValue
        End Function
        Public Overrides Function ToString() As String
            Select Case mobjValue
                Case MELVANIA.Core.enumLoginType.OnDemand
                    Return MELVANIA.Core.LanguageRecources.Instance.GetText("LoginForUser")
                Case MELVANIA.Core.enumLoginType.FixedCredentials
                    Return MELVANIA.Core.LanguageRecources.Instance.GetText("UseAlwaysTheseCredentials")
                Case MELVANIA.Core.enumLoginType.IntegratedAuthentication
                    Return MELVANIA.Core.LanguageRecources.Instance.GetText("WindowsAccount")
                ' Any other value, such as an integer cast to the enum that matches no handled
                ' member, raises InvalidValueException instead of returning a text.
                Case Else
                    Throw New MELVANIA.Core.InvalidValueException(mobjValue)
            End Select
        End Function
    End Class

End Namespace
