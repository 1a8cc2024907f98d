Imports MELVANIA.Core
Imports MELVANIA.Core.Output
Imports DevComponents.DotNetBar

Namespace MELVANIA.Output.Outputs.YouTrack

    ''' <summary>
    ''' Asks where the screenshot goes: a new issue (project, summary, description) or an existing one (its id), the
    ''' file settings and whether the issue opens in the browser. The last project and issue are preset.
    ''' </summary>
    Public Class IssueSendForm

        ''' <summary>
        ''' The projects are added one by one so that the project whose ID equals the output's
        ''' LastProjectID is selected as soon as it is in the list; the combo box shows each project
        ''' as "Name (ID)" through YouTrackProject.ToString.
        ''' </summary>
        Public Sub New(ByVal objOutput As clsOutputYouTrack, ByVal objImageData As ImageData, ByVal objProjects As List(Of YouTrackProject))
            MyBase.New(objOutput)

            Me.InitializeComponent()

            For Each objProject As YouTrackProject In objProjects
                Me.cmbProject.Items.Add(objProject)
                If objProject.ID = objOutput.LastProjectID Then Me.cmbProject.SelectedItem = objProject
            Next
            ' If no project matched LastProjectID, the first one is taken; with an empty list
            ' SelectedIndex stays -1, so Project returns Nothing.
            If Me.cmbProject.SelectedIndex < 0 AndAlso Me.cmbProject.Items.Count > 0 Then Me.cmbProject.SelectedIndex = 0
            Me.txtIssueID.Text = objOutput.LastIssueID
            ' A new issue needs a project; an existing one is the choice when there is none.
            Me.optNewIssue.Enabled = Me.cmbProject.Items.Count > 0
            ' Existing issue is preset when there is no project or when a last issue id is stored.
            ' For example, 3 projects with LastIssueID "SP-12" give existing, 3 projects with an
            ' empty LastIssueID give new, and 0 projects always give existing.
            Me.optExistingIssue.Checked = Not Me.optNewIssue.Enabled OrElse Not String.IsNullOrEmpty(objOutput.LastIssueID)
            ' New issue is set to the opposite value, so exactly one option is checked before the
            ' inputs are enabled.
            Me.optNewIssue.Checked = Not Me.optExistingIssue.Checked
            ' Called directly because CheckedChanged is raised only when a value changes, and the
            ' designer default may already match the values set here.
            Me.SetNewIssue()

            Me.txtSummary.Text = objImageData.Title
            Me.txtDescription.Text = objImageData.Note
            ' The file settings control gets the image title; its FileName is what the closing
            ' check tests.
            Me.ctlFileSettings.Init(objOutput, objImageData.Title)
            Me.chkOpenItemInBrowser.Checked = objOutput.OpenItemInBrowser

            Me.SetDetailHeight(Me.pnlSendOptions.Height)
            LanguageRecources.Instance.Translate(Me)
        End Sub

        ''' <summary>
        ''' True only for a new issue, when the project, summary and description come from this
        ''' form.
        ''' </summary>
        Public ReadOnly Property UseGUIValues As Boolean
            Get
                Return Me.optNewIssue.Checked
            End Get
        End Property

        ''' <summary>
        ''' The project of a new issue; Nothing when an existing issue is chosen.
        ''' </summary>
        Public ReadOnly Property Project As YouTrackProject
            Get
                ' SelectedItem is Nothing when the list is empty, so a new issue without a project
                ' also gives Nothing.
                If Me.optNewIssue.Checked Then Return CType(Me.cmbProject.SelectedItem, YouTrackProject)
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property Summary As String
            Get
                Return Me.txtSummary.Text
            End Get
        End Property

        Public ReadOnly Property Description As String
            Get
                Return Me.txtDescription.Text
            End Get
        End Property

        Public ReadOnly Property IssueID As String
            Get
                ' Only the issue id is trimmed; summary and description are returned as typed.
                Return Me.txtIssueID.Text.Trim
            End Get
        End Property

        Public ReadOnly Property FileName As String
            Get
                Return Me.ctlFileSettings.FileName
            End Get
        End Property

        Public ReadOnly Property ImageFormat As enumImageFormat?
            Get
                Return Me.ctlFileSettings.Format
            End Get
        End Property

        Public ReadOnly Property ImageQuality As Integer?
            Get
                Return Me.ctlFileSettings.Quality
            End Get
        End Property

        Public ReadOnly Property OpenItemInBrowser As Boolean
            Get
                Return Me.chkOpenItemInBrowser.Checked
            End Get
        End Property

        ''' <summary>
        ''' Enables only the inputs of the checked option; the other inputs stay disabled but keep
        ''' their text, so switching back restores it.
        ''' </summary>
        Private Sub SetNewIssue()
            Me.cmbProject.Enabled = Me.optNewIssue.Checked
            Me.txtSummary.Enabled = Me.optNewIssue.Checked
            Me.txtDescription.Enabled = Me.optNewIssue.Checked
            Me.txtIssueID.Enabled = Me.optExistingIssue.Checked
        End Sub

        ''' <summary>
        ''' Handles both options, since checking one and unchecking the other may each raise the
        ''' event; SetNewIssue reads both states, so either order ends with the right inputs
        ''' enabled.
        ''' </summary>
        Private Sub optNewIssue_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optNewIssue.CheckedChanged, optExistingIssue.CheckedChanged
            Me.SetNewIssue()
        End Sub

        Private Sub IssueSendForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
            ' Only an OK close is checked; Cancel and the close box pass. A name made only of
            ' spaces counts as empty, and e.Cancel keeps the form open with the focus in the file
            ' name box.
            If Me.DialogResult = DialogResult.OK AndAlso Me.ctlFileSettings.FileName.Trim.Length = 0 Then
                MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("Please specify a file name."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.ctlFileSettings.FocusFileName()
                e.Cancel = True
            End If
        End Sub

    End Class

End Namespace
