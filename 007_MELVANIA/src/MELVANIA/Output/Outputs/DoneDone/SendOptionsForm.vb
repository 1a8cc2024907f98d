Imports MELVANIA.Core
Imports MELVANIA.Core.Output
Imports DevComponents.DotNetBar

Namespace MELVANIA.Output.Outputs.DoneDone

    ''' <summary>
    ''' Asks where the screenshot goes: the project, then either a new issue (priority, resolver, tester, title,
    ''' description) or a comment on an existing issue, the file settings and whether the issue opens in the browser.
    ''' The people of the chosen project are loaded from the server. The last choices are preset.
    ''' </summary>
    Public Class SendOptionsForm

        ''' <summary>
        ''' Kept for the people request on each project change: it supplies the URL, the API token
        ''' and the last resolver and tester IDs.
        ''' </summary>
        Private m_objOutput As clsOutputDoneDone
        ''' <summary>
        ''' The proxy and credentials come from the caller and are reused for every people request
        ''' this form makes.
        ''' </summary>
        Private m_objProxy As Net.WebProxy
        Private m_strUserName As String
        Private m_strPassword As String

        ''' <summary>
        ''' Projects and priorities arrive already loaded; only the people of a project are fetched
        ''' here. Both lists must be non-null, because ToArray is called on them.
        ''' </summary>
        Public Sub New(ByVal objOutput As clsOutputDoneDone, ByVal objImageData As ImageData, ByVal objProxy As Net.WebProxy, ByVal strUserName As String, ByVal strPassword As String,
                       ByVal objProjects As List(Of ProjectInfo), ByVal objPriorities As List(Of PriorityInfo))
            MyBase.New(objOutput)

            Me.InitializeComponent()

            ' These assignments must come before the project is selected below, because that
            ' selection runs the people request, which reads these fields.
            m_objOutput = objOutput
            m_objProxy = objProxy
            m_strUserName = strUserName
            m_strPassword = strPassword

            ' The priority list is filled first. Because it is a separate list, its selection
            ' triggers no request.
            Me.cmbPriority.Items.AddRange(objPriorities.ToArray)
            SelectByID(Me.cmbPriority, objOutput.LastPriorityID)
            ' Selecting the project loads its people.
            Me.cmbProject.Items.AddRange(objProjects.ToArray)
            ' Selecting the project raises SelectedIndexChanged, so the server is called inside
            ' the constructor; with no projects there is no selection, no people are loaded and
            ' ProjectID is 0.
            SelectByID(Me.cmbProject, objOutput.LastProjectID)

            ' A LastIssueID of 0 or below shows as 1.
            Me.numIssueID.Value = Math.Max(1, objOutput.LastIssueID)
            Me.optNewIssue.Checked = True
            Me.ctlFileSettings.Init(objOutput, objImageData.Title)
            Me.chkOpenIssueInBrowser.Checked = objOutput.OpenItemInBrowser

            Me.SetDetailHeight(Me.pnlSendOptions.Height)
            LanguageRecources.Instance.Translate(Me)
        End Sub

        Public ReadOnly Property CreateNewIssue As Boolean
            Get
                Return Me.optNewIssue.Checked
            End Get
        End Property

        Public ReadOnly Property ProjectID As Integer
            Get
                Return GetID(Me.cmbProject)
            End Get
        End Property

        Public ReadOnly Property PriorityID As Integer
            Get
                Return GetID(Me.cmbPriority)
            End Get
        End Property

        Public ReadOnly Property ResolverID As Integer
            Get
                Return GetID(Me.cmbResolver)
            End Get
        End Property

        Public ReadOnly Property TesterID As Integer
            Get
                Return GetID(Me.cmbTester)
            End Get
        End Property

        Public ReadOnly Property Title As String
            Get
                Return Me.txtTitle.Text
            End Get
        End Property

        Public ReadOnly Property Description As String
            Get
                Return Me.txtDescription.Text
            End Get
        End Property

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

        ''' <summary>
        ''' The control's format and quality are returned as nullable values.
        ''' </summary>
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

        Public ReadOnly Property OpenIssueInBrowser As Boolean
            Get
                Return Me.chkOpenIssueInBrowser.Checked
            End Get
        End Property

        ''' <summary>
        ''' Reads the same checkbox as OpenIssueInBrowser, so the two properties always agree.
        ''' </summary>
        Public ReadOnly Property OpenItemInBrowser As Boolean
            Get
                Return Me.chkOpenIssueInBrowser.Checked
            End Get
        End Property

        ''' <summary>
        ''' Selects the item with the given ID, or the first item when none has it.
        ''' </summary>
        Private Shared Sub SelectByID(ByVal cmbList As ComboBox, ByVal intID As Integer)
            ' objItem.ID is late bound; it works for ProjectInfo, PriorityInfo and PersonInfo,
            ' which all have ID, while an item without that member would throw
            ' MissingMemberException at run time.
            For Each objItem As Object In cmbList.Items
                If objItem.ID = intID Then
                    cmbList.SelectedItem = objItem
                    Exit Sub
                End If
            Next
            ' When no item has the ID, for example 0 or a person no longer in the project, the
            ' first item is chosen; an empty list keeps no selection.
            If cmbList.Items.Count > 0 Then cmbList.SelectedIndex = 0
        End Sub

        ''' <summary>
        ''' Returns 0 when nothing is selected, for example when the server returned no people. The
        ''' ID is read late bound, as in SelectByID.
        ''' </summary>
        Private Shared Function GetID(ByVal cmbList As ComboBox) As Integer
            If cmbList.SelectedItem Is Nothing Then Return 0
            Return cmbList.SelectedItem.ID
        End Function

        ''' <summary>
        ''' Runs on each project change, including the preset in the constructor. Resolver and
        ''' tester are reloaded from the server, and any exception is logged rather than shown as a
        ''' server message.
        ''' </summary>
        Private Sub cmbProject_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbProject.SelectedIndexChanged
            Try
                Dim enuResult As ApiClient.ApiResult
                Dim strResultMessage As String = String.Empty
                ' Me.ProjectID already gives the newly selected project when this event fires.
                Dim objPeople As List(Of PersonInfo) = ApiClient.NetGetPeopleInProject(m_objOutput.URL, m_objProxy, m_strUserName, m_strPassword, m_objOutput.APIToken, Me.ProjectID, enuResult, strResultMessage)

                ' Both lists are cleared before the result is checked. A refused request therefore
                ' leaves them empty, while an exception from the request leaves them as they were.
                Me.cmbResolver.Items.Clear()
                Me.cmbTester.Items.Clear()
                If enuResult = ApiClient.ApiResult.Success Then
                    ' The same people go into both lists, so one person can be chosen as both
                    ' resolver and tester.
                    Me.cmbResolver.Items.AddRange(objPeople.ToArray)
                    Me.cmbTester.Items.AddRange(objPeople.ToArray)
                    ' The last resolver and tester are preset where present; otherwise SelectByID
                    ' takes the first person.
                    SelectByID(Me.cmbResolver, m_objOutput.LastResolverID)
                    SelectByID(Me.cmbTester, m_objOutput.LastTesterID)
                Else
                    MessageBoxEx.Show(Me, strResultMessage, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Catch ex As Exception
                MELVANIA.Core.LogHelper.ErrorHandler(ex)
            End Try
        End Sub

        Private Sub optNewIssue_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optNewIssue.CheckedChanged
            For Each objControl As Control In New Control() {Me.cmbPriority, Me.cmbResolver, Me.cmbTester, Me.txtTitle, Me.txtDescription}
                objControl.Enabled = Me.optNewIssue.Checked
            Next
            ' Existing-issue controls are enabled by negating optNewIssue, so exactly one set of
            ' inputs is ever enabled.
            Me.numIssueID.Enabled = Not Me.optNewIssue.Checked
            Me.txtComment.Enabled = Not Me.optNewIssue.Checked
        End Sub

        Private Sub SendOptionsForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
            ' Cancel and other results close without any checks.
            If Me.DialogResult <> DialogResult.OK Then Exit Sub

            ' The title is required only for a new issue and is checked before the file name, so
            ' when both are empty only the title message appears. Whitespace-only text counts as
            ' empty.
            If Me.optNewIssue.Checked AndAlso Me.txtTitle.Text.Trim.Length = 0 Then
                MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("Please specify a title."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.txtTitle.Focus()
                e.Cancel = True
            ElseIf Me.ctlFileSettings.FileName.Trim.Length = 0 Then
                MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("Please specify a file name."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Focus moves to the file name so the user can fix it while the dialog stays open.
                Me.ctlFileSettings.FocusFileName()
                e.Cancel = True
            End If
        End Sub

    End Class

End Namespace
