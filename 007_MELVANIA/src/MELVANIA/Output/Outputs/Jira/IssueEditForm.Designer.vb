Namespace MELVANIA.Output.Outputs.Jira
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IssueEditForm
    Inherits MELVANIA.Core.Output.frmOutputSendBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlIssue = New System.Windows.Forms.Panel()
        Me.lblProject = New DevComponents.DotNetBar.LabelX()
        Me.cmbProject = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.optNewIssue = New System.Windows.Forms.RadioButton()
        Me.lblIssueType = New DevComponents.DotNetBar.LabelX()
        Me.cmbIssueType = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblSummary = New DevComponents.DotNetBar.LabelX()
        Me.txtSummary = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblDescription = New DevComponents.DotNetBar.LabelX()
        Me.txtDescription = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.optExistingIssue = New System.Windows.Forms.RadioButton()
        Me.numIssueID = New DevComponents.Editors.IntegerInput()
        Me.lblComment = New DevComponents.DotNetBar.LabelX()
        Me.txtComment = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFile = New DevComponents.DotNetBar.LabelX()
        Me.ctlFileSettings = New MELVANIA.Core.Output.uctlFileSettings()
        Me.chkOpenItemInBrowser = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.pnlDetail.SuspendLayout()
        Me.pnlIssue.SuspendLayout()
        CType(Me.numIssueID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlDetail
        '
        Me.pnlDetail.Controls.Add(Me.pnlIssue)
        '
        'pnlIssue
        '
        Me.pnlIssue.Controls.Add(Me.lblProject)
        Me.pnlIssue.Controls.Add(Me.cmbProject)
        Me.pnlIssue.Controls.Add(Me.optNewIssue)
        Me.pnlIssue.Controls.Add(Me.lblIssueType)
        Me.pnlIssue.Controls.Add(Me.cmbIssueType)
        Me.pnlIssue.Controls.Add(Me.lblSummary)
        Me.pnlIssue.Controls.Add(Me.txtSummary)
        Me.pnlIssue.Controls.Add(Me.lblDescription)
        Me.pnlIssue.Controls.Add(Me.txtDescription)
        Me.pnlIssue.Controls.Add(Me.optExistingIssue)
        Me.pnlIssue.Controls.Add(Me.numIssueID)
        Me.pnlIssue.Controls.Add(Me.lblComment)
        Me.pnlIssue.Controls.Add(Me.txtComment)
        Me.pnlIssue.Controls.Add(Me.lblFile)
        Me.pnlIssue.Controls.Add(Me.ctlFileSettings)
        Me.pnlIssue.Controls.Add(Me.chkOpenItemInBrowser)
        Me.pnlIssue.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlIssue.Name = "pnlIssue"
        Me.pnlIssue.Size = New System.Drawing.Size(361, 292)
        Me.pnlIssue.TabIndex = 0
        '
        'lblProject
        '
        Me.lblProject.Location = New System.Drawing.Point(19, 8)
        Me.lblProject.Name = "lblProject"
        Me.lblProject.Size = New System.Drawing.Size(100, 20)
        Me.lblProject.TabIndex = 0
        Me.lblProject.Tag = "Project:"
        Me.lblProject.Text = "Project:"
        '
        'cmbProject
        '
        Me.cmbProject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbProject.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbProject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProject.Location = New System.Drawing.Point(125, 8)
        Me.cmbProject.Name = "cmbProject"
        Me.cmbProject.Size = New System.Drawing.Size(224, 21)
        Me.cmbProject.TabIndex = 1
        '
        'optNewIssue
        '
        Me.optNewIssue.Location = New System.Drawing.Point(19, 36)
        Me.optNewIssue.Name = "optNewIssue"
        Me.optNewIssue.Size = New System.Drawing.Size(330, 20)
        Me.optNewIssue.TabIndex = 2
        Me.optNewIssue.Tag = "New issue"
        Me.optNewIssue.Text = "New issue"
        '
        'lblIssueType
        '
        Me.lblIssueType.Location = New System.Drawing.Point(37, 60)
        Me.lblIssueType.Name = "lblIssueType"
        Me.lblIssueType.Size = New System.Drawing.Size(82, 20)
        Me.lblIssueType.TabIndex = 3
        Me.lblIssueType.Tag = "Issue type:"
        Me.lblIssueType.Text = "Issue type:"
        '
        'cmbIssueType
        '
        Me.cmbIssueType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbIssueType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbIssueType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIssueType.Location = New System.Drawing.Point(125, 60)
        Me.cmbIssueType.Name = "cmbIssueType"
        Me.cmbIssueType.Size = New System.Drawing.Size(224, 21)
        Me.cmbIssueType.TabIndex = 4
        '
        'lblSummary
        '
        Me.lblSummary.Location = New System.Drawing.Point(37, 86)
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.Size = New System.Drawing.Size(82, 20)
        Me.lblSummary.TabIndex = 5
        Me.lblSummary.Tag = "Summary:"
        Me.lblSummary.Text = "Summary:"
        '
        'txtSummary
        '
        Me.txtSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSummary.Location = New System.Drawing.Point(125, 86)
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.Size = New System.Drawing.Size(224, 20)
        Me.txtSummary.TabIndex = 6
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(37, 112)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(82, 20)
        Me.lblDescription.TabIndex = 7
        Me.lblDescription.Tag = "Description:"
        Me.lblDescription.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(125, 112)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(224, 44)
        Me.txtDescription.TabIndex = 8
        '
        'optExistingIssue
        '
        Me.optExistingIssue.Location = New System.Drawing.Point(19, 164)
        Me.optExistingIssue.Name = "optExistingIssue"
        Me.optExistingIssue.Size = New System.Drawing.Size(150, 20)
        Me.optExistingIssue.TabIndex = 9
        Me.optExistingIssue.Tag = "Existing issue #:"
        Me.optExistingIssue.Text = "Existing issue #:"
        '
        'numIssueID
        '
        Me.numIssueID.Location = New System.Drawing.Point(175, 164)
        Me.numIssueID.MaxValue = 2147483647
        Me.numIssueID.MinValue = 1
        Me.numIssueID.Name = "numIssueID"
        Me.numIssueID.Size = New System.Drawing.Size(80, 20)
        Me.numIssueID.TabIndex = 10
        Me.numIssueID.Value = 1
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(37, 190)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(82, 20)
        Me.lblComment.TabIndex = 11
        Me.lblComment.Tag = "Comment:"
        Me.lblComment.Text = "Comment:"
        '
        'txtComment
        '
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComment.Location = New System.Drawing.Point(125, 190)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Size = New System.Drawing.Size(224, 44)
        Me.txtComment.TabIndex = 12
        '
        'lblFile
        '
        Me.lblFile.Location = New System.Drawing.Point(19, 242)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(60, 20)
        Me.lblFile.TabIndex = 13
        Me.lblFile.Tag = "File:"
        Me.lblFile.Text = "File:"
        '
        'ctlFileSettings
        '
        Me.ctlFileSettings.Location = New System.Drawing.Point(68, 242)
        Me.ctlFileSettings.Name = "ctlFileSettings"
        Me.ctlFileSettings.Size = New System.Drawing.Size(281, 20)
        Me.ctlFileSettings.TabIndex = 14
        '
        'chkOpenItemInBrowser
        '
        Me.chkOpenItemInBrowser.Location = New System.Drawing.Point(19, 268)
        Me.chkOpenItemInBrowser.Name = "chkOpenItemInBrowser"
        Me.chkOpenItemInBrowser.Size = New System.Drawing.Size(330, 20)
        Me.chkOpenItemInBrowser.TabIndex = 15
        Me.chkOpenItemInBrowser.Tag = "Open item in &browser"
        Me.chkOpenItemInBrowser.Text = "Open item in &browser"
        '
        'IssueEditForm
        '
        Me.Name = "IssueEditForm"
        Me.Tag = "Jira"
        Me.Text = "Jira"
        Me.pnlDetail.ResumeLayout(False)
        Me.pnlIssue.ResumeLayout(False)
        CType(Me.numIssueID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlIssue As System.Windows.Forms.Panel
    Friend WithEvents lblProject As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbProject As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents optNewIssue As System.Windows.Forms.RadioButton
    Friend WithEvents lblIssueType As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbIssueType As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblSummary As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSummary As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblDescription As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDescription As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents optExistingIssue As System.Windows.Forms.RadioButton
    Friend WithEvents numIssueID As DevComponents.Editors.IntegerInput
    Friend WithEvents lblComment As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtComment As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblFile As DevComponents.DotNetBar.LabelX
    Friend WithEvents ctlFileSettings As MELVANIA.Core.Output.uctlFileSettings
    Friend WithEvents chkOpenItemInBrowser As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
End Namespace
