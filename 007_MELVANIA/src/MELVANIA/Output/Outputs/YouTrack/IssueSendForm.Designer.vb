Namespace MELVANIA.Output.Outputs.YouTrack
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IssueSendForm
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
        Me.optNewIssue = New System.Windows.Forms.RadioButton()
        Me.lblProject = New DevComponents.DotNetBar.LabelX()
        Me.cmbProject = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblSummary = New DevComponents.DotNetBar.LabelX()
        Me.txtSummary = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblDescription = New DevComponents.DotNetBar.LabelX()
        Me.txtDescription = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.optExistingIssue = New System.Windows.Forms.RadioButton()
        Me.txtIssueID = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFile = New DevComponents.DotNetBar.LabelX()
        Me.ctlFileSettings = New MELVANIA.Core.Output.uctlFileSettings()
        Me.chkOpenItemInBrowser = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.pnlDetail.SuspendLayout()
        Me.pnlSendOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlDetail
        '
        Me.pnlDetail.Controls.Add(Me.pnlSendOptions)
        '
        'pnlSendOptions
        '
        Me.pnlSendOptions.Controls.Add(Me.optNewIssue)
        Me.pnlSendOptions.Controls.Add(Me.lblProject)
        Me.pnlSendOptions.Controls.Add(Me.cmbProject)
        Me.pnlSendOptions.Controls.Add(Me.lblSummary)
        Me.pnlSendOptions.Controls.Add(Me.txtSummary)
        Me.pnlSendOptions.Controls.Add(Me.lblDescription)
        Me.pnlSendOptions.Controls.Add(Me.txtDescription)
        Me.pnlSendOptions.Controls.Add(Me.optExistingIssue)
        Me.pnlSendOptions.Controls.Add(Me.txtIssueID)
        Me.pnlSendOptions.Controls.Add(Me.lblFile)
        Me.pnlSendOptions.Controls.Add(Me.ctlFileSettings)
        Me.pnlSendOptions.Controls.Add(Me.chkOpenItemInBrowser)
        Me.pnlSendOptions.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSendOptions.Name = "pnlSendOptions"
        Me.pnlSendOptions.Size = New System.Drawing.Size(361, 208)
        Me.pnlSendOptions.TabIndex = 0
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
        Me.lblProject.Location = New System.Drawing.Point(35, 32)
        Me.lblProject.Name = "lblProject"
        Me.lblProject.Size = New System.Drawing.Size(80, 20)
        Me.lblProject.TabIndex = 1
        Me.lblProject.Tag = "Project:"
        Me.lblProject.Text = "Project:"
        '
        'cmbProject
        '
        Me.cmbProject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbProject.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbProject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProject.Location = New System.Drawing.Point(120, 32)
        Me.cmbProject.Name = "cmbProject"
        Me.cmbProject.Size = New System.Drawing.Size(229, 20)
        Me.cmbProject.TabIndex = 2
        '
        'lblSummary
        '
        Me.lblSummary.Location = New System.Drawing.Point(35, 56)
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.Size = New System.Drawing.Size(80, 20)
        Me.lblSummary.TabIndex = 3
        Me.lblSummary.Tag = "Summary:"
        Me.lblSummary.Text = "Summary:"
        '
        'txtSummary
        '
        Me.txtSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSummary.Location = New System.Drawing.Point(120, 56)
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.Size = New System.Drawing.Size(229, 20)
        Me.txtSummary.TabIndex = 4
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(35, 80)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(80, 20)
        Me.lblDescription.TabIndex = 5
        Me.lblDescription.Tag = "Description:"
        Me.lblDescription.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(120, 80)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(229, 44)
        Me.txtDescription.TabIndex = 6
        '
        'optExistingIssue
        '
        Me.optExistingIssue.Location = New System.Drawing.Point(19, 132)
        Me.optExistingIssue.Name = "optExistingIssue"
        Me.optExistingIssue.Size = New System.Drawing.Size(150, 20)
        Me.optExistingIssue.TabIndex = 7
        Me.optExistingIssue.Tag = "Existing issue:"
        Me.optExistingIssue.Text = "Existing issue:"
        '
        'txtIssueID
        '
        Me.txtIssueID.Location = New System.Drawing.Point(175, 132)
        Me.txtIssueID.Name = "txtIssueID"
        Me.txtIssueID.Size = New System.Drawing.Size(100, 20)
        Me.txtIssueID.TabIndex = 8
        '
        'lblFile
        '
        Me.lblFile.Location = New System.Drawing.Point(19, 160)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(60, 20)
        Me.lblFile.TabIndex = 9
        Me.lblFile.Tag = "File:"
        Me.lblFile.Text = "File:"
        '
        'ctlFileSettings
        '
        Me.ctlFileSettings.Location = New System.Drawing.Point(68, 160)
        Me.ctlFileSettings.Name = "ctlFileSettings"
        Me.ctlFileSettings.Size = New System.Drawing.Size(281, 20)
        Me.ctlFileSettings.TabIndex = 10
        '
        'chkOpenItemInBrowser
        '
        Me.chkOpenItemInBrowser.Location = New System.Drawing.Point(19, 184)
        Me.chkOpenItemInBrowser.Name = "chkOpenItemInBrowser"
        Me.chkOpenItemInBrowser.Size = New System.Drawing.Size(330, 20)
        Me.chkOpenItemInBrowser.TabIndex = 11
        Me.chkOpenItemInBrowser.Tag = "Open item in &browser"
        Me.chkOpenItemInBrowser.Text = "Open item in &browser"
        '
        'IssueSendForm
        '
        Me.Name = "IssueSendForm"
        Me.Tag = "YouTrack"
        Me.Text = "YouTrack"
        Me.pnlDetail.ResumeLayout(False)
        Me.pnlSendOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlSendOptions As System.Windows.Forms.Panel
    Friend WithEvents optNewIssue As System.Windows.Forms.RadioButton
    Friend WithEvents lblProject As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbProject As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblSummary As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSummary As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblDescription As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDescription As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents optExistingIssue As System.Windows.Forms.RadioButton
    Friend WithEvents txtIssueID As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblFile As DevComponents.DotNetBar.LabelX
    Friend WithEvents ctlFileSettings As MELVANIA.Core.Output.uctlFileSettings
    Friend WithEvents chkOpenItemInBrowser As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
End Namespace
