<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SendIssueForm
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
        Me.optNewIssue = New System.Windows.Forms.RadioButton()
        Me.lblProject = New DevComponents.DotNetBar.LabelX()
        Me.cmbProject = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblItemType = New DevComponents.DotNetBar.LabelX()
        Me.cmbItemType = New DevComponents.DotNetBar.Controls.ComboBoxEx()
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
        Me.pnlIssue.Controls.Add(Me.optNewIssue)
        Me.pnlIssue.Controls.Add(Me.lblProject)
        Me.pnlIssue.Controls.Add(Me.cmbProject)
        Me.pnlIssue.Controls.Add(Me.lblItemType)
        Me.pnlIssue.Controls.Add(Me.cmbItemType)
        Me.pnlIssue.Controls.Add(Me.lblTitle)
        Me.pnlIssue.Controls.Add(Me.txtTitle)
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
        Me.pnlIssue.Size = New System.Drawing.Size(361, 290)
        Me.pnlIssue.TabIndex = 0
        '
        'optNewIssue
        '
        Me.optNewIssue.Location = New System.Drawing.Point(19, 8)
        Me.optNewIssue.Name = "optNewIssue"
        Me.optNewIssue.Size = New System.Drawing.Size(330, 20)
        Me.optNewIssue.TabIndex = 0
        Me.optNewIssue.Tag = "New issue"
        Me.optNewIssue.Text = "New issue"
        '
        'lblProject
        '
        Me.lblProject.Location = New System.Drawing.Point(37, 32)
        Me.lblProject.Name = "lblProject"
        Me.lblProject.Size = New System.Drawing.Size(90, 20)
        Me.lblProject.TabIndex = 1
        Me.lblProject.Tag = "Project:"
        Me.lblProject.Text = "Project:"
        '
        'cmbProject
        '
        Me.cmbProject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProject.Location = New System.Drawing.Point(130, 32)
        Me.cmbProject.Name = "cmbProject"
        Me.cmbProject.Size = New System.Drawing.Size(219, 21)
        Me.cmbProject.TabIndex = 2
        '
        'lblItemType
        '
        Me.lblItemType.Location = New System.Drawing.Point(37, 58)
        Me.lblItemType.Name = "lblItemType"
        Me.lblItemType.Size = New System.Drawing.Size(90, 20)
        Me.lblItemType.TabIndex = 3
        Me.lblItemType.Tag = "Item type:"
        Me.lblItemType.Text = "Item type:"
        '
        'cmbItemType
        '
        Me.cmbItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItemType.Location = New System.Drawing.Point(130, 58)
        Me.cmbItemType.Name = "cmbItemType"
        Me.cmbItemType.Size = New System.Drawing.Size(219, 21)
        Me.cmbItemType.TabIndex = 4
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(37, 84)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(90, 20)
        Me.lblTitle.TabIndex = 5
        Me.lblTitle.Tag = "Title:"
        Me.lblTitle.Text = "Title:"
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(130, 84)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(219, 20)
        Me.txtTitle.TabIndex = 6
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(37, 110)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(90, 20)
        Me.lblDescription.TabIndex = 7
        Me.lblDescription.Tag = "Description:"
        Me.lblDescription.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(130, 110)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(219, 44)
        Me.txtDescription.TabIndex = 8
        '
        'optExistingIssue
        '
        Me.optExistingIssue.Location = New System.Drawing.Point(19, 162)
        Me.optExistingIssue.Name = "optExistingIssue"
        Me.optExistingIssue.Size = New System.Drawing.Size(150, 20)
        Me.optExistingIssue.TabIndex = 9
        Me.optExistingIssue.Tag = "Existing issue #:"
        Me.optExistingIssue.Text = "Existing issue #:"
        '
        'numIssueID
        '
        Me.numIssueID.Location = New System.Drawing.Point(175, 162)
        Me.numIssueID.MaxValue = 2147483647
        Me.numIssueID.MinValue = 1
        Me.numIssueID.Name = "numIssueID"
        Me.numIssueID.Size = New System.Drawing.Size(80, 20)
        Me.numIssueID.TabIndex = 10
        Me.numIssueID.Value = 1
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(37, 188)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(90, 20)
        Me.lblComment.TabIndex = 11
        Me.lblComment.Tag = "Comment:"
        Me.lblComment.Text = "Comment:"
        '
        'txtComment
        '
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComment.Location = New System.Drawing.Point(130, 188)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Size = New System.Drawing.Size(219, 44)
        Me.txtComment.TabIndex = 12
        '
        'lblFile
        '
        Me.lblFile.Location = New System.Drawing.Point(19, 240)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(60, 20)
        Me.lblFile.TabIndex = 13
        Me.lblFile.Tag = "File:"
        Me.lblFile.Text = "File:"
        '
        'ctlFileSettings
        '
        Me.ctlFileSettings.Location = New System.Drawing.Point(68, 240)
        Me.ctlFileSettings.Name = "ctlFileSettings"
        Me.ctlFileSettings.Size = New System.Drawing.Size(281, 20)
        Me.ctlFileSettings.TabIndex = 14
        '
        'chkOpenItemInBrowser
        '
        Me.chkOpenItemInBrowser.Location = New System.Drawing.Point(19, 264)
        Me.chkOpenItemInBrowser.Name = "chkOpenItemInBrowser"
        Me.chkOpenItemInBrowser.Size = New System.Drawing.Size(330, 20)
        Me.chkOpenItemInBrowser.TabIndex = 15
        Me.chkOpenItemInBrowser.Tag = "Open item in &browser"
        Me.chkOpenItemInBrowser.Text = "Open item in &browser"
        '
        'SendIssueForm
        '
        Me.Name = "SendIssueForm"
        Me.Tag = "Gemini"
        Me.Text = "Gemini"
        Me.pnlDetail.ResumeLayout(False)
        Me.pnlIssue.ResumeLayout(False)
        CType(Me.numIssueID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlIssue As System.Windows.Forms.Panel
    Friend WithEvents optNewIssue As System.Windows.Forms.RadioButton
    Friend WithEvents lblProject As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbProject As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblItemType As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbItemType As DevComponents.DotNetBar.Controls.ComboBoxEx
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
    Friend WithEvents chkOpenItemInBrowser As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
