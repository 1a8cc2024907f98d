Namespace MELVANIA.Output.Outputs.TwitPic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TwitPicSendOptionsForm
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
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.lblMessage = New DevComponents.DotNetBar.LabelX()
        Me.txtMessage = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chkOpenItemInBrowser = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkCopyItemUrl = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.pnlDetail.SuspendLayout()
        Me.pnlSendOptions.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlDetail
        '
        Me.pnlDetail.Controls.Add(Me.pnlSendOptions)
        '
        'pnlSendOptions
        '
        Me.pnlSendOptions.Controls.Add(Me.picImage)
        Me.pnlSendOptions.Controls.Add(Me.lblMessage)
        Me.pnlSendOptions.Controls.Add(Me.txtMessage)
        Me.pnlSendOptions.Controls.Add(Me.chkOpenItemInBrowser)
        Me.pnlSendOptions.Controls.Add(Me.chkCopyItemUrl)
        Me.pnlSendOptions.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSendOptions.Name = "pnlSendOptions"
        Me.pnlSendOptions.Size = New System.Drawing.Size(361, 148)
        Me.pnlSendOptions.TabIndex = 0
        '
        'picImage
        '
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage.Location = New System.Drawing.Point(19, 8)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(100, 84)
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picImage.TabIndex = 0
        Me.picImage.TabStop = False
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(127, 8)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(222, 20)
        Me.lblMessage.TabIndex = 1
        Me.lblMessage.Tag = "Message:"
        Me.lblMessage.Text = "Message:"
        '
        'txtMessage
        '
        Me.txtMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessage.Location = New System.Drawing.Point(127, 30)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(222, 62)
        Me.txtMessage.TabIndex = 2
        '
        'chkOpenItemInBrowser
        '
        Me.chkOpenItemInBrowser.Location = New System.Drawing.Point(19, 100)
        Me.chkOpenItemInBrowser.Name = "chkOpenItemInBrowser"
        Me.chkOpenItemInBrowser.Size = New System.Drawing.Size(330, 20)
        Me.chkOpenItemInBrowser.TabIndex = 3
        Me.chkOpenItemInBrowser.Tag = "Open item in &browser"
        Me.chkOpenItemInBrowser.Text = "Open item in &browser"
        '
        'chkCopyItemUrl
        '
        Me.chkCopyItemUrl.Location = New System.Drawing.Point(19, 124)
        Me.chkCopyItemUrl.Name = "chkCopyItemUrl"
        Me.chkCopyItemUrl.Size = New System.Drawing.Size(330, 20)
        Me.chkCopyItemUrl.TabIndex = 4
        Me.chkCopyItemUrl.Tag = "Copy item &URL to clipboard"
        Me.chkCopyItemUrl.Text = "Copy item &URL to clipboard"
        '
        'TwitPicSendOptionsForm
        '
        Me.Name = "TwitPicSendOptionsForm"
        Me.Tag = "TwitPic"
        Me.Text = "TwitPic"
        Me.pnlDetail.ResumeLayout(False)
        Me.pnlSendOptions.ResumeLayout(False)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlSendOptions As System.Windows.Forms.Panel
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents lblMessage As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtMessage As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chkOpenItemInBrowser As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkCopyItemUrl As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
End Namespace
