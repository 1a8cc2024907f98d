Imports MELVANIA.Core
Imports MELVANIA.Core.Output
Imports DevComponents.DotNetBar

Namespace MELVANIA.Output.Outputs.Jira

    ''' <summary>
    ''' Asks where the screenshot goes: the project, then a new issue (issue type of that project, summary,
    ''' description) or an existing issue (number, comment), the file settings and whether the issue opens in
    ''' the browser. The output's last project, issue type and issue number are preset.
    ''' </summary>
    Friend Class IssueEditForm

        ''' <summary>
        ''' Kept so the issue-type list can be rebuilt each time the project changes; when it or its
        ''' Projects list is Nothing, the issue-type list simply stays empty.
        ''' </summary>
        Private mobjProjectsResponse As JiraProjectsResponse
        ''' <summary>
        ''' Used only while no issue type is selected; once one is, the current selection takes
        ''' precedence in cmbProject_SelectedIndexChanged.
        ''' </summary>
        Private mintLastIssueTypeID As Integer

        Public Sub New(ByVal objOutput As OutputJira, ByVal objImageData As ImageData, ByVal objProjects As List(Of JiraRestProject), ByVal objProjectsResponse As JiraProjectsResponse)
            MyBase.New(objOutput)

            Me.InitializeComponent()

            mobjProjectsResponse = objProjectsResponse
            mintLastIssueTypeID = objOutput.LastIssueTypeID

            Me.cmbProject.DisplayMember = "Name"
            Me.cmbIssueType.DisplayMember = "Name"
            ' Projects are added in list order. Setting SelectedItem raises SelectedIndexChanged,
            ' which fills the issue types. If several projects share the last key, the later match
            ' wins.
            If Not IsNothing(objProjects) Then
                For Each objProject As JiraRestProject In objProjects
                    Me.cmbProject.Items.Add(objProject)
                    If objProject.Key = objOutput.LastProjectKey Then Me.cmbProject.SelectedItem = objProject
                Next
            End If
            ' Falls back to the first project when the last key matched nothing; with no projects
            ' at all, nothing is selected and GetProjectKey returns an empty string.
            If IsNothing(Me.cmbProject.SelectedItem) AndAlso Me.cmbProject.Items.Count > 0 Then Me.cmbProject.SelectedIndex = 0

            ' Floors the preset at 1, so a LastIssueID of 0 or -5 shows 1.
            Me.numIssueID.Value = Math.Max(1, objOutput.LastIssueID)
            ' Without a last project nothing was sent yet, so a new issue is offered first.
            If String.IsNullOrEmpty(objOutput.LastProjectKey) Then
                ' Checking a radio button raises CheckedChanged, which optNewIssue_CheckedChanged
                ' uses to enable the fields of the chosen mode.
                Me.optNewIssue.Checked = True
            Else
                Me.optExistingIssue.Checked = True
            End If
            Me.ctlFileSettings.Init(objOutput, objImageData.Title)
            Me.chkOpenItemInBrowser.Checked = objOutput.OpenItemInBrowser

            Me.SetDetailHeight(Me.pnlIssue.Height)
            LanguageRecources.Instance.Translate(Me)
        End Sub

        ''' <summary>
        ''' The empty string for "no project" is also what the issue-type filter compares against,
        ''' so no issue types match it.
        ''' </summary>
        Public Function GetProjectKey() As String
            If IsNothing(Me.cmbProject.SelectedItem) Then Return String.Empty
            Return CType(Me.cmbProject.SelectedItem, JiraRestProject).Key
        End Function

        Public Function GetNewIssue() As Boolean
            Return Me.optNewIssue.Checked
        End Function

        ''' <summary>
        ''' Returns 0 when the chosen project offered no non-sub-task type, or when no project is
        ''' selected.
        ''' </summary>
        Public Function GetIssueTypeID() As Integer
            If IsNothing(Me.cmbIssueType.SelectedItem) Then Return 0
            Return CType(Me.cmbIssueType.SelectedItem, JiraRestIssueType).ID
        End Function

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

        ''' <summary>
        ''' numIssueID.Value is a Decimal that is narrowed implicitly to Integer here.
        ''' </summary>
        Public ReadOnly Property IssueID As Integer
            Get
                Return Me.numIssueID.Value
            End Get
        End Property

        Public ReadOnly Property Comment As String
            Get
                Return Me.txtComment.Text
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
        ''' Lists the issue types the create metadata gives for the chosen project; sub-task types need a parent
        ''' issue and are left out. The last issue type is kept selected when the project offers it.
        ''' </summary>
        Private Sub cmbProject_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbProject.SelectedIndexChanged
            ' The user's current pick wins over the remembered ID. For example, if type 3 is
            ' chosen in project A and the user switches to project B, type 3 stays selected if B
            ' offers it; otherwise the first type of B is selected.
            Dim intIssueTypeID As Integer = mintLastIssueTypeID
            If Not IsNothing(Me.cmbIssueType.SelectedItem) Then intIssueTypeID = GetIssueTypeID()
            ' The list is cleared before the early return, so types from the previous project
            ' never remain when the metadata is missing.
            Me.cmbIssueType.Items.Clear()
            If IsNothing(mobjProjectsResponse) OrElse IsNothing(mobjProjectsResponse.Projects) Then Return
            For Each objProject As JiraProjectIssueTypes In mobjProjectsResponse.Projects
                ' Entries are matched by project key against the current selection; an entry whose
                ' IssueTypes is Nothing is skipped.
                If objProject.Key <> GetProjectKey() OrElse IsNothing(objProject.IssueTypes) Then Continue For
                For Each objIssueType As JiraRestIssueType In objProject.IssueTypes
                    If objIssueType.SubTask Then Continue For
                    Me.cmbIssueType.Items.Add(objIssueType)
                    If objIssueType.ID = intIssueTypeID Then Me.cmbIssueType.SelectedItem = objIssueType
                Next
            Next
            ' Falls back to the first listed type when the remembered or previous ID is not
            ' offered.
            If IsNothing(Me.cmbIssueType.SelectedItem) AndAlso Me.cmbIssueType.Items.Count > 0 Then Me.cmbIssueType.SelectedIndex = 0
        End Sub

        ''' <summary>
        ''' Both radio buttons share this handler, and it reads their current state each time, so
        ''' any change of either one leaves the new-issue fields and the existing-issue fields in
        ''' matching states.
        ''' </summary>
        Private Sub optNewIssue_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optNewIssue.CheckedChanged, optExistingIssue.CheckedChanged
            Me.cmbIssueType.Enabled = Me.optNewIssue.Checked
            Me.txtSummary.Enabled = Me.optNewIssue.Checked
            Me.txtDescription.Enabled = Me.optNewIssue.Checked
            Me.numIssueID.Enabled = Me.optExistingIssue.Checked
            Me.txtComment.Enabled = Me.optExistingIssue.Checked
        End Sub

        ''' <summary>
        ''' Only an OK close is checked; Cancel or the close box is never blocked. Trimming means a
        ''' name of only spaces counts as missing, and e.Cancel keeps the dialog open with focus on
        ''' the file name.
        ''' </summary>
        Private Sub IssueEditForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
            If Me.DialogResult = DialogResult.OK AndAlso Me.ctlFileSettings.FileName.Trim.Length = 0 Then
                MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("Please specify a file name."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.ctlFileSettings.FocusFileName()
                e.Cancel = True
            End If
        End Sub

    End Class

End Namespace
