Namespace MELVANIA.Core.Output
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctlFileSettings
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.cmbFormat = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtFileName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmbQuality = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.SuspendLayout()
        '
        'cmbFormat
        '
        Me.cmbFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFormat.DisplayMember = "Text"
        Me.cmbFormat.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormat.FormattingEnabled = True
        Me.cmbFormat.ItemHeight = 14
        Me.cmbFormat.Location = New System.Drawing.Point(153, 0)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.Size = New System.Drawing.Size(61, 20)
        Me.cmbFormat.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbFormat.TabIndex = 2
        '
        'txtFileName
        '
        Me.txtFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtFileName.Border.Class = "TextBoxBorder"
        Me.txtFileName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFileName.Location = New System.Drawing.Point(0, 0)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(147, 20)
        Me.txtFileName.TabIndex = 1
        '
        'cmbQuality
        '
        Me.cmbQuality.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbQuality.DisplayMember = "Text"
        Me.cmbQuality.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbQuality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQuality.FormattingEnabled = True
        Me.cmbQuality.ItemHeight = 14
        Me.cmbQuality.Location = New System.Drawing.Point(220, 0)
        Me.cmbQuality.Name = "cmbQuality"
        Me.cmbQuality.Size = New System.Drawing.Size(61, 20)
        Me.cmbQuality.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbQuality.TabIndex = 3
        '
        'uctlFileSettings
        '
        Me.Controls.Add(Me.cmbQuality)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.cmbFormat)
        Me.Name = "uctlFileSettings"
        Me.Size = New System.Drawing.Size(281, 20)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbFormat As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtFileName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmbQuality As DevComponents.DotNetBar.Controls.ComboBoxEx
End Class
End Namespace
