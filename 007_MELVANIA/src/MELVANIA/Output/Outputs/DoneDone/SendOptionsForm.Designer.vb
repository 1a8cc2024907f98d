Namespace MELVANIA.Output.Outputs.DoneDone
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SendOptionsForm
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
        Me.pnlSendOptions = New System.Windows.Forms.Panel()
        Me.lblProject = New DevComponents.DotNetBar.LabelX()
        Me.cmbProject = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.optNewIssue = New System.Windows.Forms.RadioButton()
        Me.lblPriority = New DevComponents.DotNetBar.LabelX()
        Me.cmbPriority = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblResolver = New DevComponents.DotNetBar.LabelX()
        Me.cmbResolver = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblTester = New DevComponents.DotNetBar.LabelX()
        Me.cmbTester = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblTitle = New DevComponents.DotNetBar.LabelX()
        Me.txtTitle = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblDescription = New DevComponents.DotNetBar.LabelX()
        Me.txtDescription = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.optExistingIssue = New System.Windows.Forms.RadioButton()
        Me.numIssueID = New DevComponents.Editors.IntegerInput()
        Me.lblComment = New DevComponents.DotNetBar.LabelX()
        Me.txtComment = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFile = New DevComponents.DotNetBar.LabelX()
        Me.ctlFileSettings = New MELVANIA.Core.Output.uctlFileSettings()
        Me.chkOpenIssueInBrowser = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.pnlDetail.SuspendLayout()
        Me.pnlSendOptions.SuspendLayout()
        CType(Me.numIssueID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlDetail
        '
        Me.pnlDetail.Controls.Add(Me.pnlSendOptions)
        '
        'pnlSendOptions
        Me.pnlSendOptions.Controls.Add(Me.lblProject)
        Me.pnlSendOptions.Controls.Add(Me.cmbProject)
        Me.pnlSendOptions.Controls.Add(Me.optNewIssue)
        Me.pnlSendOptions.Controls.Add(Me.lblPriority)
        Me.pnlSendOptions.Controls.Add(Me.cmbPriority)
        Me.pnlSendOptions.Controls.Add(Me.lblResolver)
        Me.pnlSendOptions.Controls.Add(Me.cmbResolver)
        Me.pnlSendOptions.Controls.Add(Me.lblTester)
        Me.pnlSendOptions.Controls.Add(Me.cmbTester)
        Me.pnlSendOptions.Controls.Add(Me.lblTitle)
        Me.pnlSendOptions.Controls.Add(Me.txtTitle)
        Me.pnlSendOptions.Controls.Add(Me.lblDescription)
        Me.pnlSendOptions.Controls.Add(Me.txtDescription)
        Me.pnlSendOptions.Controls.Add(Me.optExistingIssue)
        Me.pnlSendOptions.Controls.Add(Me.numIssueID)
        Me.pnlSendOptions.Controls.Add(Me.lblComment)
        Me.pnlSendOptions.Controls.Add(Me.txtComment)
        Me.pnlSendOptions.Controls.Add(Me.lblFile)
        Me.pnlSendOptions.Controls.Add(Me.ctlFileSettings)
        Me.pnlSendOptions.Controls.Add(Me.chkOpenIssueInBrowser)
        Me.pnlSendOptions.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSendOptions.Name = "pnlSendOptions"
        Me.pnlSendOptions.Size = New System.Drawing.Size(361, 340)
        Me.pnlSendOptions.TabIndex = 0
        '
        'lblProject
        '
        Me.lblProject.Location = New System.Drawing.Point(19, 8)
        Me.lblProject.Name = "lblProject"
        Me.lblProject.Size = New System.Drawing.Size(90, 20)
        Me.lblProject.TabIndex = 0
        Me.lblProject.Tag = "Project:"
        Me.lblProject.Text = "Project:"
        '
        'cmbProject
        '
        Me.cmbProject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbProject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProject.Location = New System.Drawing.Point(130, 6)
        Me.cmbProject.Name = "cmbProject"
        Me.cmbProject.Size = New System.Drawing.Size(219, 21)
        Me.cmbProject.TabIndex = 1
        '
        'optNewIssue
        '
        Me.optNewIssue.Location = New System.Drawing.Point(19, 34)
        Me.optNewIssue.Name = "optNewIssue"
        Me.optNewIssue.Size = New System.Drawing.Size(330, 20)
        Me.optNewIssue.TabIndex = 2
        Me.optNewIssue.Tag = "New issue"
        Me.optNewIssue.Text = "New issue"
        '
        'lblPriority
        '
        Me.lblPriority.Location = New System.Drawing.Point(37, 58)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(90, 20)
        Me.lblPriority.TabIndex = 3
        Me.lblPriority.Tag = "Priority:"
        Me.lblPriority.Text = "Priority:"
        '
        'cmbPriority
        '
        Me.cmbPriority.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority.Location = New System.Drawing.Point(130, 56)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.Size = New System.Drawing.Size(219, 21)
        Me.cmbPriority.TabIndex = 4
        '
        'lblResolver
        '
        Me.lblResolver.Location = New System.Drawing.Point(37, 84)
        Me.lblResolver.Name = "lblResolver"
        Me.lblResolver.Size = New System.Drawing.Size(90, 20)
        Me.lblResolver.TabIndex = 5
        Me.lblResolver.Tag = "Resolver:"
        Me.lblResolver.Text = "Resolver:"
        '
        'cmbResolver
        '
        Me.cmbResolver.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResolver.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResolver.Location = New System.Drawing.Point(130, 82)
        Me.cmbResolver.Name = "cmbResolver"
        Me.cmbResolver.Size = New System.Drawing.Size(219, 21)
        Me.cmbResolver.TabIndex = 6
        '
        'lblTester
        '
        Me.lblTester.Location = New System.Drawing.Point(37, 110)
        Me.lblTester.Name = "lblTester"
        Me.lblTester.Size = New System.Drawing.Size(90, 20)
        Me.lblTester.TabIndex = 7
        Me.lblTester.Tag = "Tester:"
        Me.lblTester.Text = "Tester:"
        '
        'cmbTester
        '
        Me.cmbTester.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTester.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTester.Location = New System.Drawing.Point(130, 108)
        Me.cmbTester.Name = "cmbTester"
        Me.cmbTester.Size = New System.Drawing.Size(219, 21)
        Me.cmbTester.TabIndex = 8
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(37, 136)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(90, 20)
        Me.lblTitle.TabIndex = 9
        Me.lblTitle.Tag = "Title:"
        Me.lblTitle.Text = "Title:"
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(130, 134)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(219, 20)
        Me.txtTitle.TabIndex = 10
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(37, 160)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(90, 20)
        Me.lblDescription.TabIndex = 11
        Me.lblDescription.Tag = "Description:"
        Me.lblDescription.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(130, 160)
        Me.txtDescription.Multiline = True
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(219, 44)
        Me.txtDescription.TabIndex = 12
        '
        'optExistingIssue
        '
        Me.optExistingIssue.Location = New System.Drawing.Point(19, 212)
        Me.optExistingIssue.Name = "optExistingIssue"
        Me.optExistingIssue.Size = New System.Drawing.Size(150, 20)
        Me.optExistingIssue.TabIndex = 13
        Me.optExistingIssue.Tag = "Existing issue #:"
        Me.optExistingIssue.Text = "Existing issue #:"
        '
        'numIssueID
        '
        Me.numIssueID.Location = New System.Drawing.Point(175, 212)
        Me.numIssueID.MaxValue = 2147483647
        Me.numIssueID.MinValue = 1
        Me.numIssueID.Name = "numIssueID"
        Me.numIssueID.Size = New System.Drawing.Size(80, 20)
        Me.numIssueID.TabIndex = 14
        Me.numIssueID.Value = 1
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(37, 238)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(90, 20)
        Me.lblComment.TabIndex = 15
        Me.lblComment.Tag = "Comment:"
        Me.lblComment.Text = "Comment:"
        '
        'txtComment
        '
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComment.Location = New System.Drawing.Point(130, 238)
        Me.txtComment.Multiline = True
        Me.txtComment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(219, 44)
        Me.txtComment.TabIndex = 16
        '
        'lblFile
        '
        Me.lblFile.Location = New System.Drawing.Point(19, 290)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(60, 20)
        Me.lblFile.TabIndex = 17
        Me.lblFile.Tag = "File:"
        Me.lblFile.Text = "File:"
        '
        'ctlFileSettings
        '
        Me.ctlFileSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctlFileSettings.Location = New System.Drawing.Point(68, 290)
        Me.ctlFileSettings.Name = "ctlFileSettings"
        Me.ctlFileSettings.Size = New System.Drawing.Size(281, 20)
        Me.ctlFileSettings.TabIndex = 18
        '
        'chkOpenIssueInBrowser
        '
        Me.chkOpenIssueInBrowser.Location = New System.Drawing.Point(19, 314)
        Me.chkOpenIssueInBrowser.Name = "chkOpenIssueInBrowser"
        Me.chkOpenIssueInBrowser.Size = New System.Drawing.Size(330, 20)
        Me.chkOpenIssueInBrowser.TabIndex = 19
        Me.chkOpenIssueInBrowser.Tag = "Open item in &browser"
        Me.chkOpenIssueInBrowser.Text = "Open item in &browser"
        '
        'SendOptionsForm
        '
        Me.Name = "SendOptionsForm"
        Me.Tag = "DoneDone"
        Me.Text = "DoneDone"
        Me.pnlDetail.ResumeLayout(False)
        Me.pnlSendOptions.ResumeLayout(False)
        CType(Me.numIssueID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlSendOptions As System.Windows.Forms.Panel
    Friend WithEvents lblProject As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbProject As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents optNewIssue As System.Windows.Forms.RadioButton
    Friend WithEvents lblPriority As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbPriority As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblResolver As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbResolver As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblTester As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbTester As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblTitle As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtTitle As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblDescription As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDescription As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents optExistingIssue As System.Windows.Forms.RadioButton
    Friend WithEvents numIssueID As DevComponents.Editors.IntegerInput
    Friend WithEvents lblComment As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtComment As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblFile As DevComponents.DotNetBar.LabelX
    Friend WithEvents ctlFileSettings As MELVANIA.Core.Output.uctlFileSettings
    Friend WithEvents chkOpenIssueInBrowser As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
End Namespace
