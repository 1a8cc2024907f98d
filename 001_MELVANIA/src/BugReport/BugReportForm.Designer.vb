Namespace BugReport
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BugReportForm
    Inherits MELVANIA.Core.frmFormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdClose = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSendReport = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.lblVewReport = New DevComponents.DotNetBar.LabelX()
        Me.txtEmail = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtDescription = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblMostRecentVersion = New DevComponents.DotNetBar.LabelX()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(12, 286)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(67, 23)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Tag = "Close"
        Me.cmdClose.Text = "Close"
        '
        'cmdSendReport
        '
        Me.cmdSendReport.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSendReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSendReport.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdSendReport.Location = New System.Drawing.Point(388, 286)
        Me.cmdSendReport.Name = "cmdSendReport"
        Me.cmdSendReport.Size = New System.Drawing.Size(137, 23)
        Me.cmdSendReport.TabIndex = 1
        Me.cmdSendReport.Tag = "Send Report"
        Me.cmdSendReport.Text = "Send Report"
        '
        'LabelX1
        '
        Me.LabelX1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(12, 9)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(513, 25)
        Me.LabelX1.TabIndex = 1
        Me.LabelX1.Tag = "A program error has occured."
        Me.LabelX1.Text = "A program error has occured."
        Me.LabelX1.WordWrap = True
        '
        'LabelX2
        '
        Me.LabelX2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Calibri", 14.25!)
        Me.LabelX2.Location = New System.Drawing.Point(12, 98)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(513, 27)
        Me.LabelX2.TabIndex = 9
        Me.LabelX2.Tag = "How can we reproduce this exception?"
        Me.LabelX2.Text = "How can we reproduce this exception?"
        Me.LabelX2.WordWrap = True
        '
        'lblVewReport
        '
        Me.lblVewReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVewReport.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblVewReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVewReport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVewReport.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblVewReport.Location = New System.Drawing.Point(258, 133)
        Me.lblVewReport.Name = "lblVewReport"
        Me.lblVewReport.Size = New System.Drawing.Size(267, 21)
        Me.lblVewReport.TabIndex = 4
        Me.lblVewReport.Tag = "View error information"
        Me.lblVewReport.Text = "View error information"
        Me.lblVewReport.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtEmail
        '
        Me.txtEmail.Border.Class = "TextBoxBorder"
        Me.txtEmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEmail.Location = New System.Drawing.Point(12, 132)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(240, 22)
        Me.txtEmail.TabIndex = 2
        Me.txtEmail.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        Me.txtEmail.WatermarkText = "Email/Phone # (Optional)"
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Border.Class = "TextBoxBorder"
        Me.txtDescription.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDescription.Location = New System.Drawing.Point(12, 160)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(513, 113)
        Me.txtDescription.TabIndex = 3
        Me.txtDescription.Tag = ""
        Me.txtDescription.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        Me.txtDescription.WatermarkText = "(Optional) So we can  debug this error."
        '
        'lblMostRecentVersion
        '
        Me.lblMostRecentVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMostRecentVersion.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblMostRecentVersion.Location = New System.Drawing.Point(12, 41)
        Me.lblMostRecentVersion.Name = "lblMostRecentVersion"
        Me.lblMostRecentVersion.Size = New System.Drawing.Size(497, 36)
        Me.lblMostRecentVersion.TabIndex = 18
        Me.lblMostRecentVersion.Tag = "If it is not most recent version, click <a href=""http://www.vendor.example"">here</a> " &
    "to update."
        Me.lblMostRecentVersion.Text = "If it is not most recent version, click <a href=""http://www.vendor.example"">here</a>" &
    " to update."
        Me.lblMostRecentVersion.WordWrap = True
        '
        'BugReportForm
        '
        Me.AcceptButton = Me.cmdSendReport
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(537, 320)
        Me.Controls.Add(Me.lblVewReport)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblMostRecentVersion)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.cmdSendReport)
        Me.DoubleBuffered = True
        Me.Name = "BugReportForm"
        Me.Tag = "Send error report."
        Me.Text = "Send error report."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdClose As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdSendReport As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblVewReport As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtEmail As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtDescription As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblMostRecentVersion As DevComponents.DotNetBar.LabelX
End Class
End Namespace
