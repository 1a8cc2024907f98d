' A login dialog for an output that collects a user name, password, domain and a remember-user
' flag. Each property reads and writes its control directly, so values stay in the controls with
' no separate copy. The output goes to the base form's constructor. Closing with OK is refused
' while the trimmed user name is empty, so a caller that gets OK always sees a non-empty, trimmed
' UserName.
Namespace MELVANIA.Core.Output
Public Class frmOutputLoginDomain
    Inherits frmOutputSendBase

#Region "   OBJECT SET"
    Public Sub New(ByVal objOutput As MELVANIA.Output.IOutput)
        MyBase.New(objOutput)
        Me.InitializeComponent()
        ' Runs after InitializeComponent, so the controls on Me already exist when Translate
        ' receives the form.
        LanguageRecources.Instance.Translate(Me)
    End Sub
#End Region

#Region "   PROPERTIES"
    Public Property UserName() As String
        Get
            Return Me.txtUserName.Text
        End Get
        Set(ByVal value As String)
            Me.txtUserName.Text = value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return Me.txtPassword.Text
        End Get
        Set(ByVal value As String)
            Me.txtPassword.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Domain is never checked on close, so an empty domain passes.
    ''' </summary>
    Public Property Domain() As String
        Get
            Return Me.txtDomain.Text
        End Get
        Set(ByVal value As String)
            Me.txtDomain.Text = value
        End Set
    End Property

    Public Property ShowMessage() As Boolean
        Get
            Return Me.lblMessage.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.lblMessage.Visible = value
            ' Showing the message makes the form 24 pixels taller (265 against 241).
            If value Then
                Me.Height = 265
            Else
                Me.Height = 241
            End If
        End Set
    End Property

    Public Property RememberUser() As Boolean
        Get
            Return Me.chkRememberUser.Checked
        End Get
        Set(ByVal value As Boolean)
            Me.chkRememberUser.Checked = value
        End Set
    End Property
#End Region

#Region "   EVENT SET"
    Private Sub frmOutputLoginDomain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only OK closes are checked; Cancel or any other result closes without validation.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            ' Trimming before the empty test means a user name of only spaces counts as empty. The
            ' password is kept as typed.
            Me.txtUserName.Text = Me.txtUserName.Text.Trim

            If Me.txtUserName.Text = String.Empty Then
                DevComponents.DotNetBar.MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("ERROR_USERNAME_NULL"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.txtUserName.Focus()
                ' Cancelling the close keeps the dialog open with focus on the user name, so the
                ' caller never receives OK with an empty name.
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

#End Region

End Class
End Namespace
