Namespace MELVANIA.Core.Output
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutputSendBase
    Inherits frmFormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSend = New DevComponents.DotNetBar.ButtonX()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lblOutputDetails = New DevComponents.DotNetBar.LabelX()
        Me.lblOutputName = New DevComponents.DotNetBar.LabelX()
        Me.picPicture = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.pnlDetail = New System.Windows.Forms.Panel()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.grpDetail = New System.Windows.Forms.GroupBox()
        Me.pnlHeader.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(275, 10)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Tag = "Ck_011_mnuCancel"
        Me.cmdCancel.Text = "Ck_011_mnuCancel"
        '
        'cmdSend
        '
        Me.cmdSend.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSend.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.cmdSend.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdSend.Location = New System.Drawing.Point(194, 10)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(75, 23)
        Me.cmdSend.TabIndex = 1
        Me.cmdSend.Tag = "Ck_011_mnuErsenden"
        Me.cmdSend.Text = "Ck_011_mnuErsenden"
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblOutputDetails)
        Me.pnlHeader.Controls.Add(Me.lblOutputName)
        Me.pnlHeader.Controls.Add(Me.picPicture)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(361, 55)
        Me.pnlHeader.TabIndex = 29
        '
        'lblOutputDetails
        '
        Me.lblOutputDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.lblOutputDetails.BackgroundStyle.Class = ""
        Me.lblOutputDetails.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblOutputDetails.Location = New System.Drawing.Point(75, 32)
        Me.lblOutputDetails.Name = "lblOutputDetails"
        Me.lblOutputDetails.Size = New System.Drawing.Size(282, 16)
        Me.lblOutputDetails.TabIndex = 0
        '
        'lblOutputName
        '
        Me.lblOutputName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.lblOutputName.BackgroundStyle.Class = ""
        Me.lblOutputName.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblOutputName.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblOutputName.Location = New System.Drawing.Point(75, 6)
        Me.lblOutputName.Name = "lblOutputName"
        Me.lblOutputName.Size = New System.Drawing.Size(282, 23)
        Me.lblOutputName.TabIndex = 0
        '
        'picPicture
        '
        '
        '
        '
        Me.picPicture.BackgroundStyle.Class = ""
        Me.picPicture.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.picPicture.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.picPicture.Location = New System.Drawing.Point(5, 4)
        Me.picPicture.Name = "picPicture"
        Me.picPicture.Size = New System.Drawing.Size(64, 48)
        Me.picPicture.TabIndex = 0
        '
        'pnlDetail
        '
        Me.pnlDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDetail.Location = New System.Drawing.Point(0, 57)
        Me.pnlDetail.Name = "pnlDetail"
        Me.pnlDetail.Size = New System.Drawing.Size(361, 221)
        Me.pnlDetail.TabIndex = 1
        '
        'pnlFooter
        '
        Me.pnlFooter.Controls.Add(Me.cmdCancel)
        Me.pnlFooter.Controls.Add(Me.cmdSend)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 278)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(361, 45)
        Me.pnlFooter.TabIndex = 3
        '
        'grpDetail
        '
        Me.grpDetail.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpDetail.Location = New System.Drawing.Point(0, 55)
        Me.grpDetail.Name = "grpDetail"
        Me.grpDetail.Size = New System.Drawing.Size(361, 2)
        Me.grpDetail.TabIndex = 32
        Me.grpDetail.TabStop = False
        '
        'frmOutputSendBase
        '
        Me.AcceptButton = Me.cmdSend
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(361, 323)
        Me.Controls.Add(Me.pnlDetail)
        Me.Controls.Add(Me.grpDetail)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlHeader)
        Me.DoubleBuffered = True
        Me.Name = "frmOutputSendBase"
        Me.Tag = "-10"
        Me.Text = "frmOutputBase"
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdSend As DevComponents.DotNetBar.ButtonX
    Friend WithEvents grpDetail As System.Windows.Forms.GroupBox
    Private WithEvents pnlHeader As System.Windows.Forms.Panel
    Private WithEvents pnlFooter As System.Windows.Forms.Panel
    Protected Friend WithEvents pnlDetail As System.Windows.Forms.Panel
    Friend WithEvents lblOutputDetails As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblOutputName As DevComponents.DotNetBar.LabelX
    Friend WithEvents picPicture As DevComponents.DotNetBar.Controls.ReflectionImage
End Class
End Namespace
