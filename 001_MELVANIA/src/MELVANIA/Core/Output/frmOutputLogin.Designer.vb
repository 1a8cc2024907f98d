Namespace MELVANIA.Core.Output
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutputLogin
    Inherits frmOutputSendBase

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMessage = New DevComponents.DotNetBar.LabelX()
        Me.Label2 = New DevComponents.DotNetBar.LabelX()
        Me.Label1 = New DevComponents.DotNetBar.LabelX()
        Me.txtUserName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtPassword = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.chkRememberUser = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.pnlUser = New System.Windows.Forms.Panel()
        Me.pnlMessage = New System.Windows.Forms.Panel()
        Me.pnlIntegratedAuthentication = New System.Windows.Forms.Panel()
        Me.chkUseIntegratedAuthentication = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.pnlDetail.SuspendLayout()
        Me.pnlUser.SuspendLayout()
        Me.pnlMessage.SuspendLayout()
        Me.pnlIntegratedAuthentication.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlDetail
        '
        Me.pnlDetail.Controls.Add(Me.pnlUser)
        Me.pnlDetail.Controls.Add(Me.pnlIntegratedAuthentication)
        Me.pnlDetail.Controls.Add(Me.pnlMessage)
        Me.pnlDetail.Size = New System.Drawing.Size(361, 157)
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        '
        '
        '
        Me.lblMessage.BackgroundStyle.Class = ""
        Me.lblMessage.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(19, 9)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(132, 15)
        Me.lblMessage.TabIndex = 38
        Me.lblMessage.Tag = "8.25B#Red"
        Me.lblMessage.Text = "Dev Info - Details"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        '
        '
        '
        Me.Label2.BackgroundStyle.Class = ""
        Me.Label2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label2.Location = New System.Drawing.Point(19, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 15)
        Me.Label2.TabIndex = 37
        Me.Label2.Tag = "Password"
        Me.Label2.Text = "Password"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        '
        '
        '
        Me.Label1.BackgroundStyle.Class = ""
        Me.Label1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label1.Location = New System.Drawing.Point(20, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 15)
        Me.Label1.TabIndex = 39
        Me.Label1.Tag = "Username"
        Me.Label1.Text = "Username"
        '
        'txtUserName
        '
        Me.txtUserName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtUserName.Border.Class = "TextBoxBorder"
        Me.txtUserName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUserName.Location = New System.Drawing.Point(123, 8)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(229, 20)
        Me.txtUserName.TabIndex = 1
        '
        'txtPassword
        '
        Me.txtPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtPassword.Border.Class = "TextBoxBorder"
        Me.txtPassword.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPassword.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.txtPassword.Location = New System.Drawing.Point(123, 35)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(61548)
        Me.txtPassword.Size = New System.Drawing.Size(229, 20)
        Me.txtPassword.TabIndex = 2
        '
        'chkRememberUser
        '
        Me.chkRememberUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.chkRememberUser.BackgroundStyle.Class = ""
        Me.chkRememberUser.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkRememberUser.Location = New System.Drawing.Point(123, 59)
        Me.chkRememberUser.Name = "chkRememberUser"
        Me.chkRememberUser.Size = New System.Drawing.Size(226, 23)
        Me.chkRememberUser.TabIndex = 3
        Me.chkRememberUser.Tag = "RememberMe"
        Me.chkRememberUser.Text = "Remember me"
        '
        'pnlUser
        '
        Me.pnlUser.Controls.Add(Me.chkRememberUser)
        Me.pnlUser.Controls.Add(Me.txtPassword)
        Me.pnlUser.Controls.Add(Me.txtUserName)
        Me.pnlUser.Controls.Add(Me.Label1)
        Me.pnlUser.Controls.Add(Me.Label2)
        Me.pnlUser.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUser.Location = New System.Drawing.Point(0, 63)
        Me.pnlUser.Name = "pnlUser"
        Me.pnlUser.Size = New System.Drawing.Size(361, 84)
        Me.pnlUser.TabIndex = 3
        '
        'pnlMessage
        '
        Me.pnlMessage.Controls.Add(Me.lblMessage)
        Me.pnlMessage.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMessage.Location = New System.Drawing.Point(0, 0)
        Me.pnlMessage.Name = "pnlMessage"
        Me.pnlMessage.Size = New System.Drawing.Size(361, 36)
        Me.pnlMessage.TabIndex = 1
        '
        'pnlIntegratedAuthentication
        '
        Me.pnlIntegratedAuthentication.Controls.Add(Me.chkUseIntegratedAuthentication)
        Me.pnlIntegratedAuthentication.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlIntegratedAuthentication.Location = New System.Drawing.Point(0, 36)
        Me.pnlIntegratedAuthentication.Name = "pnlIntegratedAuthentication"
        Me.pnlIntegratedAuthentication.Size = New System.Drawing.Size(361, 27)
        Me.pnlIntegratedAuthentication.TabIndex = 2
        '
        'chkUseIntegratedAuthentication
        '
        Me.chkUseIntegratedAuthentication.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.chkUseIntegratedAuthentication.BackgroundStyle.Class = ""
        Me.chkUseIntegratedAuthentication.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkUseIntegratedAuthentication.Location = New System.Drawing.Point(19, 1)
        Me.chkUseIntegratedAuthentication.Name = "chkUseIntegratedAuthentication"
        Me.chkUseIntegratedAuthentication.Size = New System.Drawing.Size(333, 23)
        Me.chkUseIntegratedAuthentication.TabIndex = 1
        Me.chkUseIntegratedAuthentication.Tag = "IntegratedAuthentication"
        Me.chkUseIntegratedAuthentication.Text = "Integrated Authentication"
        '
        'frmOutputLogin
        '
        Me.ClientSize = New System.Drawing.Size(361, 259)
        Me.Name = "frmOutputLogin"
        Me.Tag = "LoginForUser"
        Me.Text = "LoginForUser"
        Me.pnlDetail.ResumeLayout(False)
        Me.pnlUser.ResumeLayout(False)
        Me.pnlUser.PerformLayout()
        Me.pnlMessage.ResumeLayout(False)
        Me.pnlMessage.PerformLayout()
        Me.pnlIntegratedAuthentication.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblMessage As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtPassword As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtUserName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chkRememberUser As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents pnlUser As System.Windows.Forms.Panel
    Friend WithEvents pnlIntegratedAuthentication As System.Windows.Forms.Panel
    Friend WithEvents chkUseIntegratedAuthentication As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents pnlMessage As System.Windows.Forms.Panel

End Class
End Namespace
