Imports MELVANIA.Core
Imports CounterSoft.Gemini.Commons.Entity
Imports DevComponents.DotNetBar

''' <summary>
''' Asks where the screenshot goes: a new issue (project, item type, title, description) or a comment on an
''' existing issue, the file settings and whether the issue opens in the browser. The projects and item types are
''' read from the service; the output's last project, item type and issue are preset.
''' </summary>
Public Class SendIssueForm

    Public Sub New(ByVal objOutput As clsOutputGemini, ByVal objImageData As ImageData, ByVal objGeminiServices As CounterSoft.Gemini.WebServices.ServiceManager)
        MyBase.New(objOutput)

        Me.InitializeComponent()

        ' The proxy is assigned before either call, so both GetProjects and GetIssueTypes go
        ' through the output's proxy; if either call throws, the exception leaves the constructor
        ' and no form is built.
        objGeminiServices.ProjectsService.Proxy = OutputHelper.GetOutputProxy(objOutput)
        For Each objProject As ProjectEN In objGeminiServices.ProjectsService.GetProjects
            Me.cmbProject.Items.Add(objProject)
            ' A project whose ID equals LastProjectID becomes the selection; if several share that
            ' ID the last one listed wins, and if none does the selection stays empty until the
            ' fallback below.
            If objProject.ProjectID = objOutput.LastProjectID Then Me.cmbProject.SelectedItem = objProject
        Next
        For Each objIssueType As IssueTypeEN In objGeminiServices.ProjectsService.GetIssueTypes
            Me.cmbItemType.Items.Add(objIssueType)
            If objIssueType.IssueTypeID = objOutput.LastItemTypeID Then Me.cmbItemType.SelectedItem = objIssueType
        Next
        ' Falls back to the first entry when the last ID is absent, for example a LastProjectID of
        ' 0 or of a removed project; an empty list keeps SelectedIndex at -1, so ProjectID and
        ' ItemTypeID then return 0.
        If Me.cmbProject.SelectedIndex < 0 AndAlso Me.cmbProject.Items.Count > 0 Then Me.cmbProject.SelectedIndex = 0
        If Me.cmbItemType.SelectedIndex < 0 AndAlso Me.cmbItemType.Items.Count > 0 Then Me.cmbItemType.SelectedIndex = 0

        ' A LastIssueID of 0 or below shows as 1, for example 0 becomes 1 and 57 stays 57.
        Me.numIssueID.Value = Math.Max(1, objOutput.LastIssueID)
        ' If this changes the state, CheckedChanged runs the handler below, which enables the
        ' new-issue controls and disables the issue number and comment.
        Me.optNewIssue.Checked = True
        ' FileName, ImageFormat and ImageQuality below are all read back from this control, which
        ' starts from the output's settings and the image title.
        Me.ctlFileSettings.Init(objOutput, objImageData.Title)
        Me.chkOpenItemInBrowser.Checked = objOutput.OpenItemInBrowser

        Me.SetDetailHeight(Me.pnlIssue.Height)
        LanguageRecources.Instance.Translate(Me)
    End Sub

    Public ReadOnly Property NewIssue As Boolean
        Get
            Return Me.optNewIssue.Checked
        End Get
    End Property

    Public ReadOnly Property ProjectID As Integer
        Get
            If Me.cmbProject.SelectedItem Is Nothing Then Return 0
            ' The cast holds because only ProjectEN objects are added to this list in the
            ' constructor.
            Return CType(Me.cmbProject.SelectedItem, ProjectEN).ProjectID
        End Get
    End Property

    Public ReadOnly Property ItemTypeID As Integer
        Get
            If Me.cmbItemType.SelectedItem Is Nothing Then Return 0
            Return CType(Me.cmbItemType.SelectedItem, IssueTypeEN).IssueTypeID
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
            ' Value is a Decimal; returning it as Integer converts it implicitly.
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

    Public ReadOnly Property ImageFormat As enumImageFormat
        Get
            Return Me.ctlFileSettings.Format
        End Get
    End Property

    Public ReadOnly Property ImageQuality As Integer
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
    ''' Handles both radio buttons, so it runs for each switch. The controls of the mode that is not
    ''' chosen are disabled.
    ''' </summary>
    Private Sub optNewIssue_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optNewIssue.CheckedChanged, optExistingIssue.CheckedChanged
        For Each objControl As Control In New Control() {Me.cmbProject, Me.cmbItemType, Me.txtTitle, Me.txtDescription}
            objControl.Enabled = Me.optNewIssue.Checked
        Next
        ' This reads optExistingIssue rather than negating optNewIssue, so if neither button is
        ' checked, every input here is disabled.
        Me.numIssueID.Enabled = Me.optExistingIssue.Checked
        Me.txtComment.Enabled = Me.optExistingIssue.Checked
    End Sub

    Private Sub SendIssueForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only an OK close is checked, and a name of spaces counts as empty. Setting e.Cancel
        ' keeps the dialog open with focus on the file name. Title and comment are not checked.
        If Me.DialogResult = DialogResult.OK AndAlso Me.ctlFileSettings.FileName.Trim.Length = 0 Then
            MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("Please specify a file name."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ctlFileSettings.FocusFileName()
            e.Cancel = True
        End If
    End Sub

End Class
