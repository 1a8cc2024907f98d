Namespace MELVANIA.Output.Outputs.DoneDone
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptionsDoneDone
    Inherits MELVANIA.Core.Output.frmOutputEditDefault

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
        Me.lblAPIToken = New DevComponents.DotNetBar.LabelX()
        Me.txtAPIToken = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.pnlCustom.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCustom
        '
        Me.pnlCustom.Controls.Add(Me.lblAPIToken)
        Me.pnlCustom.Controls.Add(Me.txtAPIToken)
        '
        'lblAPIToken
        '
        Me.lblAPIToken.AutoSize = True
        Me.lblAPIToken.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblAPIToken.Location = New System.Drawing.Point(12, 5)
        Me.lblAPIToken.Name = "lblAPIToken"
        Me.lblAPIToken.Size = New System.Drawing.Size(60, 17)
        Me.lblAPIToken.TabIndex = 0
        Me.lblAPIToken.Tag = "API token:"
        Me.lblAPIToken.Text = "API token:"
        '
        'txtAPIToken
        '
        Me.txtAPIToken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAPIToken.Border.Class = "TextBoxBorder"
        Me.txtAPIToken.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAPIToken.Location = New System.Drawing.Point(111, 2)
        Me.txtAPIToken.Name = "txtAPIToken"
        Me.txtAPIToken.Size = New System.Drawing.Size(270, 22)
        Me.txtAPIToken.TabIndex = 1
        '
        'frmOptionsDoneDone
        '
        Me.Name = "frmOptionsDoneDone"
        Me.pnlCustom.ResumeLayout(False)
        Me.pnlCustom.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblAPIToken As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtAPIToken As DevComponents.DotNetBar.Controls.TextBoxX
End Class
End Namespace
