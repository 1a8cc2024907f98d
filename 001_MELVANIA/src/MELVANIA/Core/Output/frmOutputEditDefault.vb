' Provides the dialog that edits an output's settings. The main constructor checks which optional
' interfaces the given output implements, copies their values into controls and sets a flag for
' each group it finds. InitVisiblility then shows only the flagged panels and adds up their
' heights into the client height. It keeps the proxy and image format panels in an advanced block
' that is open on start or opened by the Advanced button. Event handlers enable or disable
' dependent fields as choices change, and FormClosing trims and checks the input when the dialog
' is accepted. Callers read the results through the read-only properties.
Imports DevComponents.DotNetBar
Imports MELVANIA.Output
Imports System.ComponentModel

Namespace MELVANIA.Core.Output
''' <summary>
''' Names the license provider that LicenseManager.Validate consults in the shared constructor.
''' </summary>
<LicenseProvider(GetType(Licensing2.LicenseKeyProvider))> _
Public Class frmOutputEditDefault
    Inherits MELVANIA.Core.Output.frmOutputEditBase

#Region "Declares"

    ''' <summary>
    ''' Each flag is set in the constructor only when the output implements the matching interface.
    ''' InitVisiblility reads the flags to choose which panels to show, and FormClosing reads them
    ''' to choose which fields to check.
    ''' </summary>
    Private blnShowURL As Boolean = False
    Private blnShowAccountName As Boolean = False
    Private blnShowLoginCredentials As Boolean = False
    Private blnShowProxy As Boolean = False
    Private blnShowOpenItemInBrowser As Boolean = False
    Private blnShowCopyItemUrl As Boolean = False
    Private blnShowProxyAuthentication As Boolean = False
    Private blnShowImageFormat As Boolean = False
    Private blnShowCustomPanel As Boolean = False

    ''' <summary>
    ''' The file name settings have no control of their own. They are edited through
    ''' frmImageFileNameType, so the current choice is kept here and shown as the caption of
    ''' cmdFileNameType.
    ''' </summary>
    Private _enmFileNameType As enumFileNameType
    Private _strFileNameValue As String

#End Region

#Region " Construction "

    ''' <summary>
    ''' Runs once before the type is first used; LicenseManager.Validate throws a LicenseException
    ''' when no license can be granted, so no instance can be created without one.
    ''' </summary>
    Shared Sub New()
        LicenseManager.Validate(GetType(frmOutputEditDefault))
    End Sub

    ''' <summary>
    ''' Leaves every flag False and does not call InitVisiblility, so panel visibility and height
    ''' stay as the designer set them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Public Sub New(ByVal objOutput As IOutput, ByVal strURLExample As String, ByVal blnShowAdvancedOnStart As Boolean)
        MyBase.New(objOutput)

        InitializeComponent()

        txtName.Text = objOutput.Name

        If TypeOf objOutput Is IOutputURL Then
            With CType(objOutput, IOutputURL)

                txtURL.Text = .URL

                ' Without an example the URL panel is shrunk to 29 pixels. InitVisiblility adds
                ' the panel's current height, so the form ends up shorter by the space the example
                ' row would have taken.
                If strURLExample.Equals(String.Empty) = True Then
                    Me.lblURLExampleLabel.Visible = False
                    Me.lblURLExample.Visible = False
                    Me.pnlURL.Height = 29
                Else
                    Me.lblURLExampleLabel.Visible = True
                    Me.lblURLExample.Visible = True
                    Me.lblURLExample.Text = strURLExample
                End If

                blnShowURL = True
            End With
        End If

        If TypeOf objOutput Is IOutputAccountName Then
            With CType(objOutput, IOutputAccountName)
                txtAccountName.Text = .AccountName

                blnShowAccountName = True
            End With
        End If

        If TypeOf objOutput Is IOutputCredentials Then
            With CType(objOutput, IOutputCredentials)
                ' Only OnDemand and FixedCredentials are always offered; IntegratedAuthentication
                ' is added only when the output supports it.
                cmbLoginType.Items.Clear()

                cmbLoginType.Items.Add(New LoginTypeText(enumLoginType.OnDemand))
                cmbLoginType.Items.Add(New LoginTypeText(enumLoginType.FixedCredentials))

                If .CanIntegratedAuthentication = True Then
                    cmbLoginType.Items.Add(New LoginTypeText(enumLoginType.IntegratedAuthentication))
                End If

                ' Selecting an item raises SelectedIndexChanged, which enables or disables the
                ' credential fields. If the stored type is not in the list, the first one is selected.
                ' For example, IntegratedAuthentication is not listed when
                ' CanIntegratedAuthentication is False.
                For Each objComboItem As LoginTypeText In cmbLoginType.Items
                    If objComboItem.LoginType() = .LoginType Then
                        cmbLoginType.SelectedItem = objComboItem
                        Exit For
                    End If
                Next
                If IsNothing(cmbLoginType.SelectedItem) = True Then cmbLoginType.SelectedIndex = 0

                txtUserName.Text = .UserName
                txtPassword.Text = .Password

                blnShowLoginCredentials = True
            End With
        End If

        If TypeOf objOutput Is IOutputProxy Then
            With CType(objOutput, IOutputProxy)
                chkUseProxy.Checked = .UseProxy
                txtProxyAddress.Text = .ProxyAddress
                ' The proxy controls are filled before SetUseProxy runs, because it reads
                ' chkUseProxy.Checked to decide which fields to enable.
                numProxyPort.Value = .ProxyPort

                blnShowProxy = True
                SetUseProxy()
            End With
        End If

        If TypeOf objOutput Is IOutputProxyWithAuthentication Then
            With CType(objOutput, IOutputProxyWithAuthentication)
                chkProxyUseAuthentication.Checked = .ProxyUseAuthentication
                txtProxyUsername.Text = .ProxyUserName
                txtProxyPassword.Text = .ProxyPassword

                blnShowProxyAuthentication = True
                ' Called again here because the authentication check box is filled only after the
                ' first call. Without this call the proxy user name and password fields would keep
                ' the state they had before that value was loaded.
                SetUseProxy()
            End With
        End If

        If TypeOf objOutput Is IOutputOpenItemInBrowser Then
            With CType(objOutput, IOutputOpenItemInBrowser)
                chkOpenItemInBrowser.Checked = .OpenItemInBrowser

                blnShowOpenItemInBrowser = True
            End With
        End If

        If TypeOf objOutput Is IOutputCopyItemUrl Then
            With CType(objOutput, IOutputCopyItemUrl)
                chkCopyItemUrl.Checked = .CopyItemUrl

                blnShowCopyItemUrl = True
            End With
        End If

        If TypeOf objOutput Is IOutputImageFormat Then
            ' Only the formats the output supports are listed. If none is supported, or the stored
            ' format is not among them, nothing is selected, and the quality slider stays disabled
            ' through cmbImageFormat_SelectedIndexChanged.
            cmbImageFormat.Items.Clear()

            With CType(objOutput, IOutputImageFormat)
                If .ImageFormatSupportsPng = True Then
                    cmbImageFormat.Items.Add(New ImageFormatLabel(enumImageFormat.Png))
                End If

                If .ImageFormatSupportsJpeg = True Then
                    cmbImageFormat.Items.Add(New ImageFormatLabel(enumImageFormat.Jpeg))
                End If

                If .ImageFormatSupportsGif = True Then
                    cmbImageFormat.Items.Add(New ImageFormatLabel(enumImageFormat.Gif))
                End If

                If .ImageFormatSupportsBmp = True Then
                    cmbImageFormat.Items.Add(New ImageFormatLabel(enumImageFormat.Bmp))
                End If

                For Each objComboItem As ImageFormatLabel In cmbImageFormat.Items
                    If objComboItem.GetFormat() = .ImageFormat Then
                        ' Selecting PNG, GIF or BMP runs cmbImageFormat_SelectedIndexChanged,
                        ' which sets the slider to 100. The stored quality is assigned afterwards
                        ' at the end of this block, so the slider ends up showing the stored value
                        ' even though it is disabled.
                        cmbImageFormat.SelectedItem = objComboItem
                        Exit For
                    End If
                Next

                Me._enmFileNameType = .FileNameType
                Me._strFileNameValue = .FileNameValue

                ' When the output has no file name setting, the button is hidden and the combo box
                ' takes its place. Anchoring it only to the left and top keeps it from being
                ' stretched or moved when the form resizes.
                If .FileNameAvailable = False Then
                    cmdFileNameType.Visible = False
                    cmbImageFormat.Anchor = AnchorStyles.Left Or AnchorStyles.Top
                    cmbImageFormat.Left = cmdFileNameType.Left
                End If

                Me.sldImageQuality.Value = .ImageQuality
            End With

            ' Must run after the two file name fields above are filled, because it builds the
            ' button caption from them.
            RefreshFileNameType()

            blnShowImageFormat = True
        End If

        ' Translate runs before the example label is repositioned and before InitVisiblility, so
        ' positions and heights reflect the translated texts.
        LanguageRecources.Instance.Translate(Me)
        ' The example follows its label, whose width depends on the language and the font.
        Me.lblURLExample.Left = Me.lblURLExampleLabel.Right

        ' The tooltip is looked up through the same language resources, so it follows the chosen
        ' language like the translated controls.
        cmdURLBrowse.Tooltip = LanguageRecources.Instance.GetText("Open URL in default browser.")

        InitVisiblility(blnShowAdvancedOnStart)
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' The properties return the controls' current contents. They are meant to be read after the
    ''' dialog closes with OK, when FormClosing has already trimmed the text fields it checks.
    ''' </summary>
    Public ReadOnly Property OutputName() As String
        Get
            Return txtName.Text
        End Get
    End Property

    Public ReadOnly Property URL() As String
        Get
            Return txtURL.Text
        End Get
    End Property

    Public ReadOnly Property AccountName() As String
        Get
            Return txtAccountName.Text
        End Get
    End Property

    Public ReadOnly Property UseProxy() As Boolean
        Get
            Return chkUseProxy.Checked
        End Get
    End Property

    Public ReadOnly Property ProxyAddress() As String
        Get
            Return txtProxyAddress.Text
        End Get
    End Property

    ''' <summary>
    ''' Reads the numeric control's value as an Integer.
    ''' </summary>
    Public ReadOnly Property ProxyPort() As Integer
        Get
            Return Me.numProxyPort.Value
        End Get
    End Property

    Public ReadOnly Property ProxyUseAuthentication() As Boolean
        Get
            Return chkProxyUseAuthentication.Checked
        End Get
    End Property

    Public ReadOnly Property ProxyUserName() As String
        Get
            Return txtProxyUsername.Text
        End Get
    End Property

    Public ReadOnly Property ProxyPassword() As String
        Get
            Return txtProxyPassword.Text
        End Get
    End Property

    ''' <summary>
    ''' Reading this needs a selected item; with no selection the cast gives Nothing and the call
    ''' fails. The constructor always selects an item when the credentials group is present.
    ''' </summary>
    Public ReadOnly Property LoginType() As enumLoginType
        Get
            Return CType(cmbLoginType.SelectedItem, LoginTypeText).LoginType()
        End Get
    End Property

    Public ReadOnly Property UserName() As String
        Get
            Return txtUserName.Text
        End Get
    End Property

    Public ReadOnly Property Password() As String
        Get
            Return txtPassword.Text
        End Get
    End Property

    ''' <summary>
    ''' Returns the value last confirmed in the file name sub-dialog, or the output's own value if
    ''' that dialog was never accepted.
    ''' </summary>
    Public ReadOnly Property FileNameType() As enumFileNameType
        Get
            Return Me._enmFileNameType
        End Get
    End Property

    Public ReadOnly Property FileNameValue() As String
        Get
            Return Me._strFileNameValue
        End Get
    End Property

    ''' <summary>
    ''' Like LoginType, this needs a selected item. Unlike the login type, there is no fallback
    ''' selection for the image format list.
    ''' </summary>
    Public ReadOnly Property ImageFormat() As enumImageFormat
        Get
            Return CType(cmbImageFormat.SelectedItem, ImageFormatLabel).GetFormat()
        End Get
    End Property

    Public ReadOnly Property ImageQuality() As Integer
        Get
            Return sldImageQuality.Value
        End Get
    End Property

    Public ReadOnly Property OpenItemInBrowser() As Boolean
        Get
            Return chkOpenItemInBrowser.Checked
        End Get
    End Property

    Public ReadOnly Property CopyItemUrl() As Boolean
        Get
            Return chkCopyItemUrl.Checked
        End Get
    End Property

#End Region

    '*
    '* Protected
    '*

    Protected Overridable ReadOnly Property ShowCustom() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Total height starts with the header, name and footer panels and adds each basic panel that
    ''' is shown. Example: a proxy with authentication, no image format, and blnShowAdvanced False.
    ''' The proxy panel becomes 180 high, but the advanced block stays hidden, its height is not
    ''' added and cmdAdvanced is visible. Clicking the button runs this again with True, which adds
    ''' 180 and hides the button.
    ''' </summary>
    Protected Sub InitVisiblility(ByVal blnShowAdvanced As Boolean)
        Dim intHeight As Integer = Me.pnlHeader.Height + Me.pnlName.Height + Me.pnlFooter.Height

        If blnShowURL = True Then
            Me.pnlURL.Visible = True
            intHeight += Me.pnlURL.Height
        Else
            Me.pnlURL.Visible = False
        End If

        If blnShowAccountName = True Then
            Me.pnlAccountName.Visible = True
            intHeight += Me.pnlAccountName.Height
        Else
            Me.pnlAccountName.Visible = False
        End If

        If blnShowLoginCredentials = True Then
            Me.pnlCredentials.Visible = True
            intHeight += Me.pnlCredentials.Height
        Else
            Me.pnlCredentials.Visible = False
        End If

        If Me.ShowCustom = True Then
            Me.pnlCustom.Visible = True
            intHeight += Me.pnlCustom.Height
        Else
            Me.pnlCustom.Visible = False
        End If

        If blnShowOpenItemInBrowser = True Then
            Me.pnlOpenItemInBrowser.Visible = True
            intHeight += Me.pnlOpenItemInBrowser.Height
        Else
            Me.pnlOpenItemInBrowser.Visible = False
        End If

        If blnShowCopyItemUrl = True Then
            Me.pnlCopyItemUrl.Visible = True
            intHeight += Me.pnlCopyItemUrl.Height
        Else
            Me.pnlCopyItemUrl.Visible = False
        End If

        ' The proxy panel height must be set before it is added to intAdvancedHeight: 180 includes
        ' the authentication rows and 100 leaves them out.
        If blnShowProxyAuthentication = True Then
            Me.pnlProxyAuthentication.Visible = True
            Me.pnlProxy.Height = 180
        Else
            Me.pnlProxyAuthentication.Visible = False
            Me.pnlProxy.Height = 100
        End If

        Dim intAdvancedHeight As Integer = 0

        If blnShowProxy = True Then
            Me.pnlProxy.Visible = True
            intAdvancedHeight += Me.pnlProxy.Height
        Else
            Me.pnlProxy.Visible = False
        End If

        If blnShowImageFormat = True Then
            Me.pnlImageFormat.Visible = True
            intAdvancedHeight += Me.pnlImageFormat.Height
        Else
            Me.pnlImageFormat.Visible = False
        End If

        ' The advanced block is opened only on request and only when it has something to show.
        ' Otherwise it stays hidden and contributes no height.
        If blnShowAdvanced = True AndAlso (blnShowProxy = True OrElse blnShowImageFormat = True) Then
            Me.pnlAdvanced.Height = intAdvancedHeight
            intHeight += intAdvancedHeight
            Me.pnlAdvanced.Visible = True
        Else
            Me.pnlAdvanced.Visible = False
        End If

        ' The button is visible only while the advanced block is closed and at least one advanced
        ' group exists.
        Me.cmdAdvanced.Visible = Not ((blnShowAdvanced = True) OrElse (blnShowProxy = False AndAlso blnShowImageFormat = False))

        ' The summed height is handed to the base form's SetClientHeight.
        Me.SetClientHeight(intHeight)
    End Sub

    '*
    '* Private
    '*

    Private Sub cmdAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvanced.Click
        Try
            InitVisiblility(True)
        Catch ex As Exception
            MELVANIA.Core.LogHelper.ErrorHandler(ex)
        End Try
    End Sub

    ''' <summary>
    ''' OnDemand and IntegratedAuthentication both disable the user name and password fields; only
    ''' FixedCredentials enables them. Any other value raises InvalidValueException, which the
    ''' handler logs.
    ''' </summary>
    Private Sub cmbLoginType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLoginType.SelectedIndexChanged
        Try

            Select Case LoginType
                Case enumLoginType.OnDemand
                    txtUserName.Enabled = False
                    lblUserName.Enabled = False
                    txtPassword.Enabled = False
                    lblPassword.Enabled = False

                Case enumLoginType.FixedCredentials
                    txtUserName.Enabled = True
                    lblUserName.Enabled = True
                    txtPassword.Enabled = True
                    lblPassword.Enabled = True

                Case enumLoginType.IntegratedAuthentication
                    txtUserName.Enabled = False
                    lblUserName.Enabled = False
                    txtPassword.Enabled = False
                    lblPassword.Enabled = False

                Case Else
                    Throw New InvalidValueException(LoginType)
            End Select
        Catch ex As Exception
            MELVANIA.Core.LogHelper.ErrorHandler(ex)
        End Try
    End Sub

    Private Sub chkUseProxy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseProxy.CheckedChanged
        Try
            SetUseProxy()
        Catch ex As Exception
            MELVANIA.Core.LogHelper.ErrorHandler(ex)
        End Try
    End Sub

    Private Sub chkProxyUseAuthentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProxyUseAuthentication.CheckedChanged
        Try
            SetUseProxy()
        Catch ex As Exception
            MELVANIA.Core.LogHelper.ErrorHandler(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The address, port and authentication check box follow chkUseProxy. The proxy user name and
    ''' password fields are enabled only when both check boxes are checked. Example: proxy on and
    ''' authentication off enables the address and port but not the credentials.
    ''' </summary>
    Private Sub SetUseProxy()
        If chkUseProxy.Checked = True Then
            txtProxyAddress.Enabled = True
            lblProxyAddress.Enabled = True
            numProxyPort.Enabled = True
            lblProxyPort.Enabled = True
            chkProxyUseAuthentication.Enabled = True

            txtProxyUsername.Enabled = chkProxyUseAuthentication.Checked
            lblProxyUsername.Enabled = chkProxyUseAuthentication.Checked
            txtProxyPassword.Enabled = chkProxyUseAuthentication.Checked
            lblProxyPassword.Enabled = chkProxyUseAuthentication.Checked
        Else
            txtProxyAddress.Enabled = False
            lblProxyAddress.Enabled = False
            numProxyPort.Enabled = False
            lblProxyPort.Enabled = False
            chkProxyUseAuthentication.Enabled = False

            txtProxyUsername.Enabled = False
            lblProxyUsername.Enabled = False
            txtProxyPassword.Enabled = False
            lblProxyPassword.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Checks run only for OK and stop at the first failure, which shows a message, focuses the
    ''' field and cancels the close. The trimmed text is written back into each checked field, so
    ''' the properties return trimmed values.
    ''' </summary>
    Private Sub frmOutputEditDefault_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Me.DialogResult = Windows.Forms.DialogResult.OK Then
                txtName.Text = txtName.Text.Trim
                If txtName.Text.Length = 0 Then
                    MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("Please specify a name."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtName.Focus()
                    e.Cancel = True
                    Exit Sub
                End If

                If blnShowURL = True Then
                    txtURL.Text = txtURL.Text.Trim
                    If txtURL.Text.Length = 0 Then
                        MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("Please specify an URL."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        txtURL.Focus()
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                If blnShowAccountName = True Then
                    txtAccountName.Text = txtAccountName.Text.Trim
                    If txtAccountName.Text.Length = 0 Then
                        MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("Please specify an account name."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        txtAccountName.Focus()
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                ' Runs after the name, URL and account name checks and before the credential and
                ' proxy checks. A derived form returning False keeps the dialog open and must show
                ' its own message.
                If ValidateCustom() = False Then
                    e.Cancel = True
                    Exit Sub
                End If

                If blnShowLoginCredentials = True Then
                    txtUserName.Text = txtUserName.Text.Trim
                    ' A user name is required only for FixedCredentials; the password is never
                    ' required.
                    If Me.LoginType = enumLoginType.FixedCredentials AndAlso txtUserName.Text.Length = 0 Then
                        MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("Please specify a user name."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        txtUserName.Focus()
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                If blnShowProxy = True Then
                    ' The address is trimmed even when the proxy is off, but an empty address only
                    ' blocks closing when chkUseProxy is checked.
                    txtProxyAddress.Text = txtProxyAddress.Text.Trim
                    If chkUseProxy.Checked = True Then
                        If txtProxyAddress.Text.Length = 0 Then
                            MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("Please enter an address for your proxy server."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            txtProxyAddress.Focus()
                            e.Cancel = True
                            Exit Sub
                        ElseIf chkProxyUseAuthentication.Checked = True AndAlso txtProxyUsername.Text.Length = 0 Then
                            MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("Please enter a user name for your proxy server."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            txtProxyUsername.Focus()
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MELVANIA.Core.LogHelper.ErrorHandler(ex)
        End Try
    End Sub

    ''' <summary>
    ''' PNG, GIF and BMP disable the slider and set it to 100, while JPEG enables it. Any other
    ''' format raises InvalidValueException, which is logged.
    ''' </summary>
    Private Sub cmbImageFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbImageFormat.SelectedIndexChanged
        Try
            If IsNothing(cmbImageFormat.SelectedItem) = True Then
                sldImageQuality.Enabled = False
                lblImageQuality.Enabled = False
            Else
                With CType(cmbImageFormat.SelectedItem, ImageFormatLabel)
                    Select Case .GetFormat()
                        Case enumImageFormat.Png, enumImageFormat.Gif, enumImageFormat.Bmp
                            sldImageQuality.Enabled = False
                            lblImageQuality.Enabled = False
                            sldImageQuality.Value = 100
                        Case enumImageFormat.Jpeg
                            sldImageQuality.Enabled = True
                            lblImageQuality.Enabled = True
                        Case Else
                            Throw New InvalidValueException(.GetFormat())
                    End Select
                End With
            End If
        Catch ex As Exception
            MELVANIA.Core.LogHelper.ErrorHandler(ex)
        End Try
    End Sub

    Private Sub sldImageQuality_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sldImageQuality.ValueChanged
        Try
            ' Shows the value as a percentage in the slider's text, for example 85 becomes "85%".
            Me.sldImageQuality.Text = Me.sldImageQuality.Value & "%"
        Catch ex As Exception
            MELVANIA.Core.LogHelper.ErrorHandler(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The sub-dialog starts with the current values. Only on OK are both values copied back and
    ''' the caption refreshed; Cancel leaves them unchanged. The Using block disposes the sub-dialog
    ''' either way.
    ''' </summary>
    Private Sub cmdFileNameType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFileNameType.Click
        Try
            Using objfrmFileNameType As New frmImageFileNameType(_enmFileNameType, _strFileNameValue)
                If objfrmFileNameType.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    _enmFileNameType = objfrmFileNameType.FileNameType
                    _strFileNameValue = objfrmFileNameType.FileNameValue

                    RefreshFileNameType()
                End If
            End Using
        Catch ex As Exception
            MELVANIA.Core.LogHelper.ErrorHandler(ex)
        End Try
    End Sub

    ''' <summary>
    ''' FixedText and DateTimeFormat show the stored value itself. ImageTitle and RandomText show a
    ''' translated placeholder wrapped in "#[" and "]". Any other type leaves the caption unchanged.
    ''' </summary>
    Private Sub RefreshFileNameType()
        Select Case _enmFileNameType
            Case enumFileNameType.FixedText, enumFileNameType.DateTimeFormat
                cmdFileNameType.Text = _strFileNameValue
            Case enumFileNameType.ImageTitle
                cmdFileNameType.Text = "#[" & LanguageRecources.Instance.GetText("d.&c.Image.Title") & "]"
            Case enumFileNameType.RandomText
                cmdFileNameType.Text = "#[" & LanguageRecources.Instance.GetText("d.&c.Image.RandomText") & "]"
        End Select
    End Sub

    ''' <summary>
    ''' Derived forms override this to add their own checks to FormClosing; the base version accepts
    ''' everything.
    ''' </summary>
    Protected Overridable Function ValidateCustom() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Opens the untrimmed URL text as currently typed. On failure the helper returns False, and
    ''' the message it puts in strErrMsg is shown as a warning.
    ''' </summary>
    Private Sub cmdURLBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdURLBrowse.Click
        Try
            Dim strErrMsg As String = String.Empty

            If BrowserHelper.OpenURLInDefaultBrowser(Me.txtURL.Text, strErrMsg) = False Then
                MessageBoxEx.Show(Me, strErrMsg, LanguageRecources.Instance.GetText("Action failed"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            MELVANIA.Core.LogHelper.ErrorHandler(ex)
        End Try
    End Sub

End Class
End Namespace
