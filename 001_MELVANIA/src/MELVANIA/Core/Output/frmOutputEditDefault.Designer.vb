Namespace MELVANIA.Core.Output
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutputEditDefault
    Inherits MELVANIA.Core.Output.frmOutputEditBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOutputEditDefault))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.cmbLoginType = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.lblUserName = New DevComponents.DotNetBar.LabelX
        Me.lblPassword = New DevComponents.DotNetBar.LabelX
        Me.txtUserName = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtPassword = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.pnlProxyAuthentication = New System.Windows.Forms.Panel
        Me.lblProxyUsername = New DevComponents.DotNetBar.LabelX
        Me.lblProxyPassword = New DevComponents.DotNetBar.LabelX
        Me.txtProxyUsername = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtProxyPassword = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.chkProxyUseAuthentication = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.chkUseProxy = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.numProxyPort = New DevComponents.Editors.IntegerInput
        Me.lblProxyAddress = New DevComponents.DotNetBar.LabelX
        Me.lblProxyPort = New DevComponents.DotNetBar.LabelX
        Me.txtProxyAddress = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.lblURLExampleLabel = New DevComponents.DotNetBar.LabelX
        Me.Label2 = New DevComponents.DotNetBar.LabelX
        Me.txtURL = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label1 = New DevComponents.DotNetBar.LabelX
        Me.txtName = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.chkOpenItemInBrowser = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.lblURLExample = New DevComponents.DotNetBar.LabelX
        Me.pnlName = New System.Windows.Forms.Panel
        Me.pnlURL = New System.Windows.Forms.Panel
        Me.cmdURLBrowse = New DevComponents.DotNetBar.ButtonX
        Me.pnlProxy = New System.Windows.Forms.Panel
        Me.pnlCredentials = New System.Windows.Forms.Panel
        Me.pnlOpenItemInBrowser = New System.Windows.Forms.Panel
        Me.pnlImageFormat = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmdFileNameType = New DevComponents.DotNetBar.ButtonX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.cmbImageFormat = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.ComboItem1 = New DevComponents.Editors.ComboItem
        Me.ComboItem2 = New DevComponents.Editors.ComboItem
        Me.ComboItem3 = New DevComponents.Editors.ComboItem
        Me.ComboItem4 = New DevComponents.Editors.ComboItem
        Me.sldImageQuality = New DevComponents.DotNetBar.Controls.Slider
        Me.lblImageQuality = New DevComponents.DotNetBar.LabelX
        Me.cmdAdvanced = New DevComponents.DotNetBar.ButtonX
        Me.pnlAdvanced = New System.Windows.Forms.Panel
        Me.pnlCustom = New System.Windows.Forms.Panel
        Me.pnlAccountName = New System.Windows.Forms.Panel
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.txtAccountName = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.pnlCopyItemUrl = New System.Windows.Forms.Panel
        Me.chkCopyItemUrl = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.pnlDetail.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlProxyAuthentication.SuspendLayout()
        CType(Me.numProxyPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlName.SuspendLayout()
        Me.pnlURL.SuspendLayout()
        Me.pnlProxy.SuspendLayout()
        Me.pnlCredentials.SuspendLayout()
        Me.pnlOpenItemInBrowser.SuspendLayout()
        Me.pnlImageFormat.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.pnlAdvanced.SuspendLayout()
        Me.pnlAccountName.SuspendLayout()
        Me.pnlCopyItemUrl.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlDetail
        '
        Me.pnlDetail.Controls.Add(Me.pnlAdvanced)
        Me.pnlDetail.Controls.Add(Me.pnlCopyItemUrl)
        Me.pnlDetail.Controls.Add(Me.pnlOpenItemInBrowser)
        Me.pnlDetail.Controls.Add(Me.pnlCredentials)
        Me.pnlDetail.Controls.Add(Me.pnlCustom)
        Me.pnlDetail.Controls.Add(Me.pnlAccountName)
        Me.pnlDetail.Controls.Add(Me.pnlURL)
        Me.pnlDetail.Controls.Add(Me.pnlName)
        Me.pnlDetail.Size = New System.Drawing.Size(394, 662)
        '
        'pnlFooter
        '
        Me.pnlFooter.Controls.Add(Me.cmdAdvanced)
        Me.pnlFooter.Location = New System.Drawing.Point(0, 704)
        Me.pnlFooter.TabIndex = 8
        Me.pnlFooter.Controls.SetChildIndex(Me.cmdAdvanced, 0)
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.LabelX6)
        Me.GroupBox2.Controls.Add(Me.LabelX5)
        Me.GroupBox2.Controls.Add(Me.cmbLoginType)
        Me.GroupBox2.Controls.Add(Me.lblUserName)
        Me.GroupBox2.Controls.Add(Me.lblPassword)
        Me.GroupBox2.Controls.Add(Me.txtUserName)
        Me.GroupBox2.Controls.Add(Me.txtPassword)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(380, 102)
        Me.GroupBox2.TabIndex = 37
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = ""
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(11, -1)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(29, 17)
        Me.LabelX6.TabIndex = 41
        Me.LabelX6.Tag = "*"
        Me.LabelX6.Text = "*"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(11, 19)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(26, 17)
        Me.LabelX5.TabIndex = 40
        Me.LabelX5.Tag = "Type:"
        Me.LabelX5.Text = "Type:"
        '
        'cmbLoginType
        '
        Me.cmbLoginType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbLoginType.DisplayMember = "Text"
        Me.cmbLoginType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbLoginType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoginType.FormattingEnabled = True
        Me.cmbLoginType.ItemHeight = 16
        Me.cmbLoginType.Location = New System.Drawing.Point(104, 17)
        Me.cmbLoginType.Name = "cmbLoginType"
        Me.cmbLoginType.Size = New System.Drawing.Size(270, 22)
        Me.cmbLoginType.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cmbLoginType.TabIndex = 1
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        '
        '
        '
        Me.lblUserName.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblUserName.Location = New System.Drawing.Point(11, 45)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(24, 17)
        Me.lblUserName.TabIndex = 37
        Me.lblUserName.Tag = "User name:"
        Me.lblUserName.Text = "User name:"
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        '
        '
        '
        Me.lblPassword.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPassword.Location = New System.Drawing.Point(11, 71)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(48, 17)
        Me.lblPassword.TabIndex = 38
        Me.lblPassword.Tag = "Password:"
        Me.lblPassword.Text = "Password:"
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
        Me.txtUserName.Enabled = False
        Me.txtUserName.Location = New System.Drawing.Point(104, 44)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(270, 22)
        Me.txtUserName.TabIndex = 2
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
        Me.txtPassword.Enabled = False
        Me.txtPassword.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(104, 71)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(61548)
        Me.txtPassword.Size = New System.Drawing.Size(270, 20)
        Me.txtPassword.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.pnlProxyAuthentication)
        Me.GroupBox3.Controls.Add(Me.chkUseProxy)
        Me.GroupBox3.Controls.Add(Me.numProxyPort)
        Me.GroupBox3.Controls.Add(Me.lblProxyAddress)
        Me.GroupBox3.Controls.Add(Me.lblProxyPort)
        Me.GroupBox3.Controls.Add(Me.txtProxyAddress)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(380, 163)
        Me.GroupBox3.TabIndex = 36
        Me.GroupBox3.TabStop = False
        '
        'pnlProxyAuthentication
        '
        Me.pnlProxyAuthentication.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlProxyAuthentication.Controls.Add(Me.lblProxyUsername)
        Me.pnlProxyAuthentication.Controls.Add(Me.lblProxyPassword)
        Me.pnlProxyAuthentication.Controls.Add(Me.txtProxyUsername)
        Me.pnlProxyAuthentication.Controls.Add(Me.txtProxyPassword)
        Me.pnlProxyAuthentication.Controls.Add(Me.chkProxyUseAuthentication)
        Me.pnlProxyAuthentication.Location = New System.Drawing.Point(2, 76)
        Me.pnlProxyAuthentication.Name = "pnlProxyAuthentication"
        Me.pnlProxyAuthentication.Size = New System.Drawing.Size(375, 84)
        Me.pnlProxyAuthentication.TabIndex = 49
        '
        'lblProxyUsername
        '
        Me.lblProxyUsername.AutoSize = True
        '
        '
        '
        Me.lblProxyUsername.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblProxyUsername.Location = New System.Drawing.Point(9, 29)
        Me.lblProxyUsername.Name = "lblProxyUsername"
        Me.lblProxyUsername.Size = New System.Drawing.Size(24, 17)
        Me.lblProxyUsername.TabIndex = 47
        Me.lblProxyUsername.Tag = "User name:"
        Me.lblProxyUsername.Text = "User name:"
        '
        'lblProxyPassword
        '
        Me.lblProxyPassword.AutoSize = True
        '
        '
        '
        Me.lblProxyPassword.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblProxyPassword.Location = New System.Drawing.Point(9, 55)
        Me.lblProxyPassword.Name = "lblProxyPassword"
        Me.lblProxyPassword.Size = New System.Drawing.Size(48, 17)
        Me.lblProxyPassword.TabIndex = 48
        Me.lblProxyPassword.Tag = "Password:"
        Me.lblProxyPassword.Text = "Password:"
        '
        'txtProxyUsername
        '
        Me.txtProxyUsername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtProxyUsername.Border.Class = "TextBoxBorder"
        Me.txtProxyUsername.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtProxyUsername.Enabled = False
        Me.txtProxyUsername.Location = New System.Drawing.Point(102, 28)
        Me.txtProxyUsername.Name = "txtProxyUsername"
        Me.txtProxyUsername.Size = New System.Drawing.Size(270, 22)
        Me.txtProxyUsername.TabIndex = 5
        '
        'txtProxyPassword
        '
        Me.txtProxyPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtProxyPassword.Border.Class = "TextBoxBorder"
        Me.txtProxyPassword.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtProxyPassword.Enabled = False
        Me.txtProxyPassword.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.txtProxyPassword.Location = New System.Drawing.Point(102, 55)
        Me.txtProxyPassword.Name = "txtProxyPassword"
        Me.txtProxyPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(61548)
        Me.txtProxyPassword.Size = New System.Drawing.Size(270, 20)
        Me.txtProxyPassword.TabIndex = 6
        '
        'chkProxyUseAuthentication
        '
        Me.chkProxyUseAuthentication.AutoSize = True
        '
        '
        '
        Me.chkProxyUseAuthentication.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkProxyUseAuthentication.Location = New System.Drawing.Point(102, 7)
        Me.chkProxyUseAuthentication.Name = "chkProxyUseAuthentication"
        Me.chkProxyUseAuthentication.Size = New System.Drawing.Size(94, 17)
        Me.chkProxyUseAuthentication.TabIndex = 4
        Me.chkProxyUseAuthentication.Tag = "Use au&thentication"
        Me.chkProxyUseAuthentication.Text = "Use au&thentication"
        '
        'chkUseProxy
        '
        Me.chkUseProxy.AutoSize = True
        '
        '
        '
        Me.chkUseProxy.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkUseProxy.Location = New System.Drawing.Point(8, -1)
        Me.chkUseProxy.Name = "chkUseProxy"
        Me.chkUseProxy.Size = New System.Drawing.Size(83, 17)
        Me.chkUseProxy.TabIndex = 1
        Me.chkUseProxy.Tag = "Use &proxy"
        Me.chkUseProxy.Text = "Use &proxy"
        '
        'numProxyPort
        '
        '
        '
        '
        Me.numProxyPort.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.numProxyPort.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.numProxyPort.Enabled = False
        Me.numProxyPort.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.numProxyPort.Location = New System.Drawing.Point(104, 49)
        Me.numProxyPort.MaxValue = 65535
        Me.numProxyPort.MinValue = 1
        Me.numProxyPort.Name = "numProxyPort"
        Me.numProxyPort.ShowUpDown = True
        Me.numProxyPort.Size = New System.Drawing.Size(61, 22)
        Me.numProxyPort.TabIndex = 3
        Me.numProxyPort.Value = 8080
        '
        'lblProxyAddress
        '
        Me.lblProxyAddress.AutoSize = True
        '
        '
        '
        Me.lblProxyAddress.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblProxyAddress.Location = New System.Drawing.Point(11, 24)
        Me.lblProxyAddress.Name = "lblProxyAddress"
        Me.lblProxyAddress.Size = New System.Drawing.Size(41, 17)
        Me.lblProxyAddress.TabIndex = 42
        Me.lblProxyAddress.Tag = "Address:"
        Me.lblProxyAddress.Text = "Address:"
        '
        'lblProxyPort
        '
        Me.lblProxyPort.AutoSize = True
        '
        '
        '
        Me.lblProxyPort.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblProxyPort.Location = New System.Drawing.Point(11, 54)
        Me.lblProxyPort.Name = "lblProxyPort"
        Me.lblProxyPort.Size = New System.Drawing.Size(23, 17)
        Me.lblProxyPort.TabIndex = 43
        Me.lblProxyPort.Tag = "Port:"
        Me.lblProxyPort.Text = "Port:"
        '
        'txtProxyAddress
        '
        Me.txtProxyAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtProxyAddress.Border.Class = "TextBoxBorder"
        Me.txtProxyAddress.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtProxyAddress.Enabled = False
        Me.txtProxyAddress.Location = New System.Drawing.Point(104, 23)
        Me.txtProxyAddress.MaxLength = 60
        Me.txtProxyAddress.Name = "txtProxyAddress"
        Me.txtProxyAddress.Size = New System.Drawing.Size(270, 22)
        Me.txtProxyAddress.TabIndex = 2
        '
        'lblURLExampleLabel
        '
        Me.lblURLExampleLabel.AutoSize = True
        '
        '
        '
        Me.lblURLExampleLabel.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblURLExampleLabel.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblURLExampleLabel.Location = New System.Drawing.Point(116, 29)
        Me.lblURLExampleLabel.Name = "lblURLExampleLabel"
        Me.lblURLExampleLabel.Size = New System.Drawing.Size(40, 13)
        Me.lblURLExampleLabel.TabIndex = 40
        Me.lblURLExampleLabel.Tag = "Example:"
        Me.lblURLExampleLabel.Text = "Example:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        '
        '
        '
        Me.Label2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label2.Location = New System.Drawing.Point(12, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 17)
        Me.Label2.TabIndex = 39
        Me.Label2.Tag = "URL:"
        Me.Label2.Text = "URL:"
        '
        'txtURL
        '
        Me.txtURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtURL.Border.Class = "TextBoxBorder"
        Me.txtURL.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtURL.Location = New System.Drawing.Point(111, 3)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(237, 22)
        Me.txtURL.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        '
        '
        '
        Me.Label1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 17)
        Me.Label1.TabIndex = 38
        Me.Label1.Tag = "Name:"
        Me.Label1.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtName.Border.Class = "TextBoxBorder"
        Me.txtName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtName.Location = New System.Drawing.Point(111, 14)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(270, 22)
        Me.txtName.TabIndex = 34
        '
        'chkOpenItemInBrowser
        '
        Me.chkOpenItemInBrowser.AutoSize = True
        '
        '
        '
        Me.chkOpenItemInBrowser.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkOpenItemInBrowser.Location = New System.Drawing.Point(15, 4)
        Me.chkOpenItemInBrowser.Name = "chkOpenItemInBrowser"
        Me.chkOpenItemInBrowser.Size = New System.Drawing.Size(195, 17)
        Me.chkOpenItemInBrowser.TabIndex = 44
        Me.chkOpenItemInBrowser.Tag = "Open item in &browser"
        Me.chkOpenItemInBrowser.Text = "Open item in &browser"
        '
        'lblURLExample
        '
        Me.lblURLExample.AutoSize = True
        '
        '
        '
        Me.lblURLExample.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblURLExample.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblURLExample.Location = New System.Drawing.Point(157, 29)
        Me.lblURLExample.Name = "lblURLExample"
        Me.lblURLExample.Size = New System.Drawing.Size(75, 13)
        Me.lblURLExample.TabIndex = 45
        Me.lblURLExample.Tag = ""
        Me.lblURLExample.Text = "http://bsplayer.sf.net"
        '
        'pnlName
        '
        Me.pnlName.Controls.Add(Me.Label1)
        Me.pnlName.Controls.Add(Me.txtName)
        Me.pnlName.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlName.Location = New System.Drawing.Point(0, 0)
        Me.pnlName.Name = "pnlName"
        Me.pnlName.Size = New System.Drawing.Size(394, 37)
        Me.pnlName.TabIndex = 1
        '
        'pnlURL
        '
        Me.pnlURL.Controls.Add(Me.cmdURLBrowse)
        Me.pnlURL.Controls.Add(Me.Label2)
        Me.pnlURL.Controls.Add(Me.lblURLExample)
        Me.pnlURL.Controls.Add(Me.txtURL)
        Me.pnlURL.Controls.Add(Me.lblURLExampleLabel)
        Me.pnlURL.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlURL.Location = New System.Drawing.Point(0, 37)
        Me.pnlURL.Name = "pnlURL"
        Me.pnlURL.Size = New System.Drawing.Size(394, 50)
        Me.pnlURL.TabIndex = 2
        '
        'cmdURLBrowse
        '
        Me.cmdURLBrowse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdURLBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdURLBrowse.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.cmdURLBrowse.Image = CType(resources.GetObject("cmdURLBrowse.Image"), System.Drawing.Image)
        Me.cmdURLBrowse.Location = New System.Drawing.Point(352, 3)
        Me.cmdURLBrowse.Name = "cmdURLBrowse"
        Me.cmdURLBrowse.Size = New System.Drawing.Size(29, 22)
        Me.cmdURLBrowse.TabIndex = 1
        Me.cmdURLBrowse.Tag = ""
        '
        'pnlProxy
        '
        Me.pnlProxy.Controls.Add(Me.GroupBox3)
        Me.pnlProxy.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlProxy.Location = New System.Drawing.Point(0, 94)
        Me.pnlProxy.Name = "pnlProxy"
        Me.pnlProxy.Size = New System.Drawing.Size(394, 180)
        Me.pnlProxy.TabIndex = 9
        '
        'pnlCredentials
        '
        Me.pnlCredentials.Controls.Add(Me.GroupBox2)
        Me.pnlCredentials.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCredentials.Location = New System.Drawing.Point(0, 143)
        Me.pnlCredentials.Name = "pnlCredentials"
        Me.pnlCredentials.Size = New System.Drawing.Size(394, 115)
        Me.pnlCredentials.TabIndex = 5
        '
        'pnlOpenItemInBrowser
        '
        Me.pnlOpenItemInBrowser.Controls.Add(Me.chkOpenItemInBrowser)
        Me.pnlOpenItemInBrowser.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlOpenItemInBrowser.Location = New System.Drawing.Point(0, 258)
        Me.pnlOpenItemInBrowser.Name = "pnlOpenItemInBrowser"
        Me.pnlOpenItemInBrowser.Size = New System.Drawing.Size(394, 32)
        Me.pnlOpenItemInBrowser.TabIndex = 6
        '
        'pnlImageFormat
        '
        Me.pnlImageFormat.Controls.Add(Me.GroupBox4)
        Me.pnlImageFormat.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlImageFormat.Location = New System.Drawing.Point(0, 0)
        Me.pnlImageFormat.Name = "pnlImageFormat"
        Me.pnlImageFormat.Size = New System.Drawing.Size(394, 94)
        Me.pnlImageFormat.TabIndex = 8
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.cmdFileNameType)
        Me.GroupBox4.Controls.Add(Me.LabelX3)
        Me.GroupBox4.Controls.Add(Me.LabelX1)
        Me.GroupBox4.Controls.Add(Me.cmbImageFormat)
        Me.GroupBox4.Controls.Add(Me.sldImageQuality)
        Me.GroupBox4.Controls.Add(Me.lblImageQuality)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(380, 78)
        Me.GroupBox4.TabIndex = 43
        Me.GroupBox4.TabStop = False
        '
        'cmdFileNameType
        '
        Me.cmdFileNameType.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdFileNameType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFileNameType.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.cmdFileNameType.Location = New System.Drawing.Point(104, 19)
        Me.cmdFileNameType.Name = "cmdFileNameType"
        Me.cmdFileNameType.Size = New System.Drawing.Size(180, 20)
        Me.cmdFileNameType.TabIndex = 1
        Me.cmdFileNameType.Tag = ""
        Me.cmdFileNameType.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(11, -1)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(33, 17)
        Me.LabelX3.TabIndex = 41
        Me.LabelX3.Tag = "Format:"
        Me.LabelX3.Text = "Format:"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(11, 21)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(19, 17)
        Me.LabelX1.TabIndex = 39
        Me.LabelX1.Tag = "Type:"
        Me.LabelX1.Text = "Type:"
        '
        'cmbImageFormat
        '
        Me.cmbImageFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbImageFormat.DisplayMember = "Text"
        Me.cmbImageFormat.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbImageFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbImageFormat.FormattingEnabled = True
        Me.cmbImageFormat.ItemHeight = 16
        Me.cmbImageFormat.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3, Me.ComboItem4})
        Me.cmbImageFormat.Location = New System.Drawing.Point(290, 19)
        Me.cmbImageFormat.Name = "cmbImageFormat"
        Me.cmbImageFormat.Size = New System.Drawing.Size(84, 22)
        Me.cmbImageFormat.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cmbImageFormat.TabIndex = 2
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "PNG"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "JPEG"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "BMP"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "GIF"
        '
        'sldImageQuality
        '
        Me.sldImageQuality.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.sldImageQuality.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.sldImageQuality.LabelPosition = DevComponents.DotNetBar.eSliderLabelPosition.Right
        Me.sldImageQuality.Location = New System.Drawing.Point(104, 45)
        Me.sldImageQuality.Name = "sldImageQuality"
        Me.sldImageQuality.Size = New System.Drawing.Size(270, 23)
        Me.sldImageQuality.Step = 5
        Me.sldImageQuality.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.sldImageQuality.TabIndex = 3
        Me.sldImageQuality.Text = "Quality: %"
        Me.sldImageQuality.TrackMarker = False
        Me.sldImageQuality.Value = 100
        '
        'lblImageQuality
        '
        Me.lblImageQuality.AutoSize = True
        '
        '
        '
        Me.lblImageQuality.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblImageQuality.Location = New System.Drawing.Point(11, 47)
        Me.lblImageQuality.Name = "lblImageQuality"
        Me.lblImageQuality.Size = New System.Drawing.Size(37, 17)
        Me.lblImageQuality.TabIndex = 40
        Me.lblImageQuality.Tag = "Quality:"
        Me.lblImageQuality.Text = "Quality:"
        '
        'cmdAdvanced
        '
        Me.cmdAdvanced.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdAdvanced.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.cmdAdvanced.Image = Global.Resources.ResourceStrings.GetAdvancedBitmap()
        Me.cmdAdvanced.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.cmdAdvanced.ImageTextSpacing = 10
        Me.cmdAdvanced.Location = New System.Drawing.Point(10, 10)
        Me.cmdAdvanced.Name = "cmdAdvanced"
        Me.cmdAdvanced.Size = New System.Drawing.Size(106, 23)
        Me.cmdAdvanced.TabIndex = 100
        Me.cmdAdvanced.Tag = "Advanced"
        Me.cmdAdvanced.Text = "Advanced"
        Me.cmdAdvanced.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        '
        'pnlAdvanced
        '
        Me.pnlAdvanced.Controls.Add(Me.pnlProxy)
        Me.pnlAdvanced.Controls.Add(Me.pnlImageFormat)
        Me.pnlAdvanced.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAdvanced.Location = New System.Drawing.Point(0, 322)
        Me.pnlAdvanced.Name = "pnlAdvanced"
        Me.pnlAdvanced.Size = New System.Drawing.Size(394, 292)
        Me.pnlAdvanced.TabIndex = 7
        '
        'pnlCustom
        '
        Me.pnlCustom.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCustom.Location = New System.Drawing.Point(0, 116)
        Me.pnlCustom.Name = "pnlCustom"
        Me.pnlCustom.Size = New System.Drawing.Size(394, 27)
        Me.pnlCustom.TabIndex = 4
        '
        'pnlAccountName
        '
        Me.pnlAccountName.Controls.Add(Me.LabelX4)
        Me.pnlAccountName.Controls.Add(Me.txtAccountName)
        Me.pnlAccountName.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAccountName.Location = New System.Drawing.Point(0, 87)
        Me.pnlAccountName.Name = "pnlAccountName"
        Me.pnlAccountName.Size = New System.Drawing.Size(394, 29)
        Me.pnlAccountName.TabIndex = 3
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(12, 6)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(72, 17)
        Me.LabelX4.TabIndex = 39
        Me.LabelX4.Tag = "Account name:"
        Me.LabelX4.Text = "Account name:"
        '
        'txtAccountName
        '
        Me.txtAccountName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtAccountName.Border.Class = "TextBoxBorder"
        Me.txtAccountName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAccountName.Location = New System.Drawing.Point(111, 3)
        Me.txtAccountName.Name = "txtAccountName"
        Me.txtAccountName.Size = New System.Drawing.Size(270, 22)
        Me.txtAccountName.TabIndex = 35
        '
        'pnlCopyItemUrl
        '
        Me.pnlCopyItemUrl.Controls.Add(Me.chkCopyItemUrl)
        Me.pnlCopyItemUrl.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCopyItemUrl.Location = New System.Drawing.Point(0, 290)
        Me.pnlCopyItemUrl.Name = "pnlCopyItemUrl"
        Me.pnlCopyItemUrl.Size = New System.Drawing.Size(394, 32)
        Me.pnlCopyItemUrl.TabIndex = 7
        '
        'chkCopyItemUrl
        '
        Me.chkCopyItemUrl.AutoSize = True
        '
        '
        '
        Me.chkCopyItemUrl.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkCopyItemUrl.Location = New System.Drawing.Point(15, 4)
        Me.chkCopyItemUrl.Name = "chkCopyItemUrl"
        Me.chkCopyItemUrl.Size = New System.Drawing.Size(156, 17)
        Me.chkCopyItemUrl.TabIndex = 44
        Me.chkCopyItemUrl.Tag = "Copy item &URL to clipboard"
        Me.chkCopyItemUrl.Text = "Copy item &URL to clipboard"
        '
        'frmOutputEditDefault
        '
        Me.ClientSize = New System.Drawing.Size(394, 749)
        Me.DoubleBuffered = True
        Me.Name = "frmOutputEditDefault"
        Me.pnlDetail.ResumeLayout(False)
        Me.pnlFooter.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnlProxyAuthentication.ResumeLayout(False)
        Me.pnlProxyAuthentication.PerformLayout()
        CType(Me.numProxyPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlName.ResumeLayout(False)
        Me.pnlName.PerformLayout()
        Me.pnlURL.ResumeLayout(False)
        Me.pnlURL.PerformLayout()
        Me.pnlProxy.ResumeLayout(False)
        Me.pnlCredentials.ResumeLayout(False)
        Me.pnlOpenItemInBrowser.ResumeLayout(False)
        Me.pnlOpenItemInBrowser.PerformLayout()
        Me.pnlImageFormat.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.pnlAdvanced.ResumeLayout(False)
        Me.pnlAccountName.ResumeLayout(False)
        Me.pnlAccountName.PerformLayout()
        Me.pnlCopyItemUrl.ResumeLayout(False)
        Me.pnlCopyItemUrl.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblUserName As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblPassword As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtUserName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtPassword As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUseProxy As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents numProxyPort As DevComponents.Editors.IntegerInput
    Friend WithEvents lblProxyAddress As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblProxyPort As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtProxyAddress As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblURLExampleLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtURL As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chkOpenItemInBrowser As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents lblURLExample As DevComponents.DotNetBar.LabelX
    Friend WithEvents pnlOpenItemInBrowser As System.Windows.Forms.Panel
    Friend WithEvents pnlCredentials As System.Windows.Forms.Panel
    Friend WithEvents pnlProxy As System.Windows.Forms.Panel
    Friend WithEvents pnlURL As System.Windows.Forms.Panel
    Friend WithEvents pnlName As System.Windows.Forms.Panel
    Friend WithEvents pnlImageFormat As System.Windows.Forms.Panel
    Friend WithEvents lblImageQuality As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents sldImageQuality As DevComponents.DotNetBar.Controls.Slider
    Friend WithEvents cmbImageFormat As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdAdvanced As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnlAdvanced As System.Windows.Forms.Panel
    Protected WithEvents pnlCustom As System.Windows.Forms.Panel
    Friend WithEvents pnlAccountName As System.Windows.Forms.Panel
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtAccountName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbLoginType As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblProxyUsername As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblProxyPassword As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtProxyUsername As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtProxyPassword As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chkProxyUseAuthentication As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents pnlProxyAuthentication As System.Windows.Forms.Panel
    Friend WithEvents cmdFileNameType As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnlCopyItemUrl As System.Windows.Forms.Panel
    Friend WithEvents chkCopyItemUrl As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cmdURLBrowse As DevComponents.DotNetBar.ButtonX

End Class
End Namespace
