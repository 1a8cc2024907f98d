Namespace MELVANIA.Core.Output
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImageFileNameType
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
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.cmdCancel = New DevComponents.DotNetBar.ButtonX
        Me.cmdSend = New DevComponents.DotNetBar.ButtonX
        Me.cmbType = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.lblValue = New DevComponents.DotNetBar.LabelX
        Me.txtValue = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.txtFileNameExample = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFooter
        '
        Me.pnlFooter.Controls.Add(Me.cmdCancel)
        Me.pnlFooter.Controls.Add(Me.cmdSend)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 97)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(321, 45)
        Me.pnlFooter.TabIndex = 4
        '
        'cmdCancel
        '
        Me.cmdCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(235, 10)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Tag = "Отказ"
        Me.cmdCancel.Text = "Отказ"
        '
        'cmdSend
        '
        Me.cmdSend.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSend.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdSend.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdSend.Location = New System.Drawing.Point(154, 10)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(75, 23)
        Me.cmdSend.TabIndex = 1
        Me.cmdSend.Tag = "ОК"
        Me.cmdSend.Text = "ОК"
        '
        'cmbType
        '
        Me.cmbType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbType.DisplayMember = "Name"
        Me.cmbType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.ItemHeight = 16
        Me.cmbType.Location = New System.Drawing.Point(80, 12)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(230, 22)
        Me.cmbType.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbType.TabIndex = 1
        Me.cmbType.ValueMember = "FileNameType"
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(12, 12)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(62, 15)
        Me.LabelX5.TabIndex = 41
        Me.LabelX5.Tag = "Вид:"
        Me.LabelX5.Text = "Вид:"
        '
        'lblValue
        '
        Me.lblValue.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblValue.Location = New System.Drawing.Point(12, 39)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(62, 15)
        Me.lblValue.TabIndex = 43
        Me.lblValue.Tag = "Стойност:"
        Me.lblValue.Text = "Стойност:"
        '
        'txtValue
        '
        Me.txtValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtValue.Border.Class = "TextBoxBorder"
        Me.txtValue.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtValue.Enabled = False
        Me.txtValue.Location = New System.Drawing.Point(80, 38)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(230, 22)
        Me.txtValue.TabIndex = 2
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(12, 61)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(62, 23)
        Me.LabelX1.TabIndex = 63
        Me.LabelX1.Tag = "Пример за текст:"
        Me.LabelX1.Text = "Пример:"
        '
        'txtFileNameExample
        '
        Me.txtFileNameExample.AcceptsReturn = True
        Me.txtFileNameExample.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtFileNameExample.Border.Class = "TextBoxBorder"
        Me.txtFileNameExample.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFileNameExample.Location = New System.Drawing.Point(80, 64)
        Me.txtFileNameExample.Name = "txtFileNameExample"
        Me.txtFileNameExample.ReadOnly = True
        Me.txtFileNameExample.Size = New System.Drawing.Size(230, 22)
        Me.txtFileNameExample.TabIndex = 3
        '
        'frmImageFileNameType
        '
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(321, 142)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.txtFileNameExample)
        Me.Controls.Add(Me.lblValue)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.pnlFooter)
        Me.DoubleBuffered = True
        Me.Name = "frmImageFileNameType"
        Me.Tag = "Вид и стойност за името на файл"
        Me.Text = "Вид и стойност за името на файл"
        Me.pnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdSend As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmbType As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblValue As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtValue As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtFileNameExample As DevComponents.DotNetBar.Controls.TextBoxX
End Class
End Namespace
