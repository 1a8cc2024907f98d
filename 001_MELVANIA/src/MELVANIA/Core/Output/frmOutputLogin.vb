' Shows a login input form that asks for a user name and password, an optional remember-user
' choice and, when available, Windows integrated authentication. The constructor fills the
' controls, shows or hides the message and integrated-authentication panels, and sizes the detail
' area to the visible panels. Callers read the results through the read-only properties. Closing
' with OK is blocked while the user name is empty and integrated authentication is off.
Namespace MELVANIA.Core.Output

    ''' <summary>
    ''' Dieser Output vom Type Eingabe dient um Anmeldedaten anzufordern
    ''' </summary>
    Public Class frmOutputLogin
        Inherits frmOutputSendBase

        ''' <summary>
        ''' Erstellt die Ausgabe.
        ''' </summary>
        Public Sub New(ByVal objOutput As MELVANIA.Output.IOutput, ByVal strUserName As String, ByVal strPassword As String, ByVal blnRememberUser As Boolean, ByVal blnShowMessage As Boolean, _
                       ByVal blnCanIntegratedAuthentication As Boolean, ByVal blnUseIntegratedAuthentication As Boolean)
            MyBase.New(objOutput)

            Me.InitializeComponent()

            Me.txtUserName.Text = strUserName
            Me.txtPassword.Text = strPassword
            Me.chkRememberUser.Checked = blnRememberUser

            ' The detail height starts at the user panel's height and grows by each panel made
            ' visible; with panels 80, 40 and 30 pixels high and both options on, SetDetailHeight
            ' gets 150.
            Dim intDetailHeight As Integer = Me.pnlUser.Height

            If blnShowMessage Then
                pnlMessage.Visible = True
                intDetailHeight += pnlMessage.Height
            Else
                pnlMessage.Visible = False
            End If

            If blnCanIntegratedAuthentication Then
                pnlIntegratedAuthentication.Visible = True
                ' Assigning Checked raises CheckedChanged when the value changes, which enables or
                ' disables the credential fields to match.
                chkUseIntegratedAuthentication.Checked = blnUseIntegratedAuthentication

                intDetailHeight += pnlIntegratedAuthentication.Height
            Else
                pnlIntegratedAuthentication.Visible = False
                ' Forced off so UseIntegratedAuthentication reports False when the option cannot
                ' be used.
                chkUseIntegratedAuthentication.Checked = False
            End If

            Me.SetDetailHeight(intDetailHeight)
            'Sprache anpassen:
            LanguageRecources.Instance.Translate(Me)
            ' The message label's Tag holds no text key; it tells that the last login failed.
            Me.lblMessage.Text = LanguageRecources.Instance.GetText("ERROR_NAME")

        End Sub

        Public ReadOnly Property UserName() As String
            Get
                Return Me.txtUserName.Text
            End Get
        End Property

        Public ReadOnly Property Password() As String
            Get
                Return Me.txtPassword.Text
            End Get
        End Property

        Public ReadOnly Property RememberUser() As Boolean
            Get
                Return Me.chkRememberUser.Checked
            End Get
        End Property

        Public ReadOnly Property UseIntegratedAuthentication() As Boolean
            Get
                Return Me.chkUseIntegratedAuthentication.Checked
            End Get
        End Property

        Private Sub frmOutputLogin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
            Try
                ' Checks run only when the form closes with OK; any other result closes without
                ' them.
                If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
                    ' The trimmed name is written back, so UserName returns it without surrounding
                    ' spaces, and a name made only of spaces counts as empty.
                    Me.txtUserName.Text = Me.txtUserName.Text.Trim()
                    If Not Me.UseIntegratedAuthentication AndAlso Me.txtUserName.Text = String.Empty Then
                        DevComponents.DotNetBar.MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("UsernameCannotBeEmpty"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.txtUserName.Focus()
                        ' Cancelling keeps the form open with focus on the name field; exceptions
                        ' are logged, not rethrown.
                        e.Cancel = True
                    End If
                End If
            Catch ex As Exception
                LogHelper.ErrorHandler(ex)
            End Try
        End Sub

        Private Sub chkUseIntegratedAuthentication_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseIntegratedAuthentication.CheckedChanged
            Try
                ' The name, password and remember-user controls are locked while integrated
                ' authentication is checked and unlocked otherwise.
                If Me.chkUseIntegratedAuthentication.Checked Then
                    Me.txtUserName.Enabled = False
                    Me.txtPassword.Enabled = False
                    Me.chkRememberUser.Enabled = False
                Else
                    Me.txtUserName.Enabled = True
                    Me.txtPassword.Enabled = True
                    Me.chkRememberUser.Enabled = True
                End If
            Catch ex As Exception
                LogHelper.ErrorHandler(ex)
            End Try
        End Sub
    End Class
End Namespace
