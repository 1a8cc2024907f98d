' Dialog shown for an unhandled exception that keeps the exception, shows the generated bug
' report, and submits it with optional contact and description text. Report and submission go
' through LogHelper, and errors in either handler are logged instead of raised.
Option Explicit On

Imports System.ComponentModel
Imports Dialogs

Namespace BugReport
<LicenseProvider(GetType(Licensing2.LicenseKeyProvider))>
Partial Class BugReportForm
#Region " Fields Declarations... "

    Private unhandledException As Exception

#End Region

#Region " Public Methods... "

    ''' <summary>
    ''' Runs once before the first instance is created; Validate throws if the license check fails,
    ''' so no form gets built.
    ''' </summary>
    Shared Sub New()
        LicenseManager.Validate(GetType(BugReportForm))
    End Sub

    Public Sub New(ByVal e As Exception)

        ' Controls must exist before Translate walks the form and before watermarks are set.
        Me.InitializeComponent()

        'Store the exception.
        Me.unhandledException = e

        'Translate UI to the selected language...
        MELVANIA.Core.LanguageRecources.Instance.Translate(Me)
        Me.txtEmail.WatermarkText = MELVANIA.Core.LanguageRecources.Instance.GetText("Email/Phone # (Optional)")
        Me.txtDescription.WatermarkText = MELVANIA.Core.LanguageRecources.Instance.GetText("(Optional) So we can  debug this error.")
    End Sub

#End Region

#Region " Private Methods... "

    Private Sub lblMostRecentVersion_MarkupLinkClick(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.MarkupLinkClickEventArgs) Handles lblMostRecentVersion.MarkupLinkClick
        Try
            System.Diagnostics.Process.Start(e.HRef)
        Catch
        End Try
    End Sub

    Private Sub lblVewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblVewReport.Click
        Try

            'Get report.
            Dim bugInfo As String = MELVANIA.Core.LogHelper.GetBugInfo(Me.unhandledException)

            'Show report.
            Using frm As New Dialogs.TextViewForm(bugInfo)
                ' Modal with this form as owner; Using disposes the viewer once it closes.
                frm.ShowDialog(Me)
            End Using
        Catch exp As System.Exception
            MELVANIA.Core.LogHelper.WriteLog(exp)
        End Try
    End Sub

    Private Sub cmdSendReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendReport.Click
        Try

            MELVANIA.Core.LogHelper.SubmitBugSilent(Me.unhandledException, txtEmail.Text, txtDescription.Text)

            ' Reached only when submission did not throw; otherwise the form stays open for a
            ' retry.
            Me.Close()
        Catch exp As System.Exception
            MELVANIA.Core.LogHelper.WriteLog(exp)
        End Try
    End Sub

#End Region

End Class
End Namespace
