Imports MELVANIA.Core
Imports MELVANIA.Core.Output
Imports DevComponents.DotNetBar

Namespace MELVANIA.Output.Outputs.DoneDone

    ''' <summary>
    ''' The settings dialog of frmOutputEditDefault with the API token in its custom panel.
    ''' </summary>
    Public Class frmOptionsDoneDone

        Public Sub New(ByVal objOutput As clsOutputDoneDone)
            MyBase.New(objOutput, "https://yourcompany.mydonedone.com", False)

            ' InitializeComponent creates txtAPIToken, so it must run before the token is copied
            ' into the box on the next line.
            Me.InitializeComponent()

            Me.txtAPIToken.Text = objOutput.APIToken
            ' Translation runs last, after all controls exist and are filled.
            LanguageRecources.Instance.Translate(Me)
        End Sub

        ''' <summary>
        ''' Reads the text box live, so after a successful ValidateCustom it returns the trimmed
        ''' token.
        ''' </summary>
        Public ReadOnly Property APIToken As String
            Get
                Return Me.txtAPIToken.Text
            End Get
        End Property

        Protected Overrides ReadOnly Property ShowCustom As Boolean
            Get
                Return True
            End Get
        End Property

        ''' <summary>
        ''' The trimmed text is written back into the box before the check, so "  abc " becomes
        ''' "abc" and "   " becomes empty and fails. On failure the box gets focus and False is
        ''' returned.
        ''' </summary>
        Protected Overrides Function ValidateCustom() As Boolean
            Me.txtAPIToken.Text = Me.txtAPIToken.Text.Trim
            If Me.txtAPIToken.Text.Length = 0 Then
                MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("Please specify an API token."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.txtAPIToken.Focus()
                Return False
            End If
            Return True
        End Function

    End Class

End Namespace
