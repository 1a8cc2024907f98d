' Stand-in for Licensing2.LicenseKeyProvider, the licence provider that guards CryptHelper, GDIHelper, ImageHelper,
' BugReportForm and frmOutputEditDefault through <LicenseProvider>. The real provider checks a licence key; this one
' knows no key at all. It grants a licence only at design time (as in the forms designer) and refuses at run time.
Imports System.ComponentModel

Namespace Licensing2

    Public Class LicenseKeyProvider
        Inherits LicenseProvider

        Public Overrides Function GetLicense(context As LicenseContext, type As Type, instance As Object, allowExceptions As Boolean) As License
            If context IsNot Nothing AndAlso context.UsageMode = LicenseUsageMode.Designtime Then
                Return New DesignTimeLicense(type)
            End If
            If allowExceptions Then
                Throw New LicenseException(type, instance, "No valid license was found for " & type.FullName & ".")
            End If
            Return Nothing
        End Function

        Private Class DesignTimeLicense
            Inherits License

            Private m_strLicenseKey As String

            Public Sub New(objType As Type)
                m_strLicenseKey = "design-time:" & objType.FullName
            End Sub

            Public Overrides ReadOnly Property LicenseKey As String
                Get
                    Return m_strLicenseKey
                End Get
            End Property

            Public Overrides Sub Dispose()
            End Sub
        End Class

    End Class

End Namespace
