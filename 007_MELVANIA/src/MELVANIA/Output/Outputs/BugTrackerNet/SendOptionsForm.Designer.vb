Namespace MELVANIA.Output.Outputs.BugTrackerNet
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
        Me.optNewBug = New System.Windows.Forms.RadioButton()
        Me.optExistingBug = New System.Windows.Forms.RadioButton()
        Me.numBugID = New DevComponents.Editors.IntegerInput()
        Me.lblComment = New DevComponents.DotNetBar.LabelX()
        Me.txtComment = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblFile = New DevComponents.DotNetBar.LabelX()
        Me.ctlFileSettings = New MELVANIA.Core.Output.uctlFileSettings()
        Me.chkOpenBugInBrowser = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.pnlDetail.SuspendLayout()
        Me.pnlSendOptions.SuspendLayout()
        CType(Me.numBugID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlDetail
        '
        Me.pnlDetail.Controls.Add(Me.pnlSendOptions)
        '
        'pnlSendOptions
        '
        Me.pnlSendOptions.Controls.Add(Me.optNewBug)
        Me.pnlSendOptions.Controls.Add(Me.optExistingBug)
        Me.pnlSendOptions.Controls.Add(Me.numBugID)
        Me.pnlSendOptions.Controls.Add(Me.lblComment)
        Me.pnlSendOptions.Controls.Add(Me.txtComment)
        Me.pnlSendOptions.Controls.Add(Me.lblFile)
        Me.pnlSendOptions.Controls.Add(Me.ctlFileSettings)
        Me.pnlSendOptions.Controls.Add(Me.chkOpenBugInBrowser)
        Me.pnlSendOptions.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSendOptions.Name = "pnlSendOptions"
        Me.pnlSendOptions.Size = New System.Drawing.Size(361, 180)
        Me.pnlSendOptions.TabIndex = 0
        '
        'optNewBug
        '
        Me.optNewBug.Location = New System.Drawing.Point(19, 8)
        Me.optNewBug.Name = "optNewBug"
        Me.optNewBug.Size = New System.Drawing.Size(330, 20)
        Me.optNewBug.TabIndex = 0
        Me.optNewBug.Tag = "New bug"
        Me.optNewBug.Text = "New bug"
        '
        'optExistingBug
        '
        Me.optExistingBug.Location = New System.Drawing.Point(19, 32)
        Me.optExistingBug.Name = "optExistingBug"
        Me.optExistingBug.Size = New System.Drawing.Size(150, 20)
        Me.optExistingBug.TabIndex = 1
        Me.optExistingBug.Tag = "Existing bug #:"
        Me.optExistingBug.Text = "Existing bug #:"
        '
        'numBugID
        '
        Me.numBugID.Location = New System.Drawing.Point(175, 32)
        Me.numBugID.MaxValue = 2147483647
        Me.numBugID.MinValue = 1
        Me.numBugID.Name = "numBugID"
        Me.numBugID.Size = New System.Drawing.Size(80, 20)
        Me.numBugID.TabIndex = 2
        Me.numBugID.Value = 1
        '
        'lblComment
        '
        Me.lblComment.Location = New System.Drawing.Point(19, 60)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(100, 20)
        Me.lblComment.TabIndex = 3
        Me.lblComment.Tag = "Comment:"
        Me.lblComment.Text = "Comment:"
        '
        'txtComment
        '
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComment.Location = New System.Drawing.Point(19, 82)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Size = New System.Drawing.Size(330, 44)
        Me.txtComment.TabIndex = 4
        '
        'lblFile
        '
        Me.lblFile.Location = New System.Drawing.Point(19, 132)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(60, 20)
        Me.lblFile.TabIndex = 5
        Me.lblFile.Tag = "File:"
        Me.lblFile.Text = "File:"
        '
        'ctlFileSettings
        '
        Me.ctlFileSettings.Location = New System.Drawing.Point(68, 132)
        Me.ctlFileSettings.Name = "ctlFileSettings"
        Me.ctlFileSettings.Size = New System.Drawing.Size(281, 20)
        Me.ctlFileSettings.TabIndex = 6
        '
        'chkOpenBugInBrowser
        '
        Me.chkOpenBugInBrowser.Location = New System.Drawing.Point(19, 156)
        Me.chkOpenBugInBrowser.Name = "chkOpenBugInBrowser"
        Me.chkOpenBugInBrowser.Size = New System.Drawing.Size(330, 20)
        Me.chkOpenBugInBrowser.TabIndex = 7
        Me.chkOpenBugInBrowser.Tag = "Open item in &browser"
        Me.chkOpenBugInBrowser.Text = "Open item in &browser"
        '
        'SendOptionsForm
        '
        Me.Name = "SendOptionsForm"
        Me.Tag = "BugTracker.NET"
        Me.Text = "BugTracker.NET"
        Me.pnlDetail.ResumeLayout(False)
        Me.pnlSendOptions.ResumeLayout(False)
        CType(Me.numBugID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlSendOptions As System.Windows.Forms.Panel
    Friend WithEvents optNewBug As System.Windows.Forms.RadioButton
    Friend WithEvents optExistingBug As System.Windows.Forms.RadioButton
    Friend WithEvents numBugID As DevComponents.Editors.IntegerInput
    Friend WithEvents lblComment As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtComment As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblFile As DevComponents.DotNetBar.LabelX
    Friend WithEvents ctlFileSettings As MELVANIA.Core.Output.uctlFileSettings
    Friend WithEvents chkOpenBugInBrowser As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
End Namespace
