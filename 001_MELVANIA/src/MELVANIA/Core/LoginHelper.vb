' Decides which user name, password and authentication mode an output connects with, and which of
' them should be stored afterwards. LoginHelper starts from a configured IOutputCredentials. Login
' answers without asking when fixed or integrated credentials are configured, and otherwise
' prompts through frmOutputLogin. After a rejected attempt the caller calls LoginFailed, which
' forces the next Login to show the dialog whatever the configured type. LoginCredentials is a
' plain holder of the three configured values and never offers integrated authentication.
Namespace MELVANIA.Core
Public Class LoginHelper

#Region "Member"
  Private m_objOutput As MELVANIA.Output.IOutput
  Private m_objOutputCredentials As IOutputCredentials

  Private m_strUserName As String
  Private m_strPassword As String

  Private m_blnUseNTLM As Boolean
  Private m_blnRememberUser As Boolean
  Private m_blnLoginFailed As Boolean

  Private m_blnFailedIntegratedAuthentication As Boolean
#End Region

#Region "Constructor"
  Public Sub New(ByVal objOutput As MELVANIA.Output.IOutput, ByVal objOutputCredentials As IOutputCredentials)
    m_objOutput = objOutput
    m_objOutputCredentials = objOutputCredentials

    ' Starts as the configured mode, but Login replaces it with the dialog's choice, so the
    ' Remember properties follow what the user last picked.
    m_blnUseNTLM = (m_objOutputCredentials.LoginType = enumLoginType.IntegratedAuthentication)

    ' Only fixed credentials prefill the fields; for any other type the dialog opens empty.
    If m_objOutputCredentials.LoginType = enumLoginType.FixedCredentials Then
      m_strUserName = m_objOutputCredentials.UserName
      m_strPassword = m_objOutputCredentials.Password
    Else
      m_strUserName = String.Empty
      m_strPassword = String.Empty
    End If
  End Sub
#End Region

#Region "Properties"
  Public ReadOnly Property UserName() As String
    Get
      Return m_strUserName
    End Get
  End Property

  Public ReadOnly Property Password() As String
    Get
      Return m_strPassword
    End Get
  End Property

  Public ReadOnly Property UseIntegratedAuthentication() As Boolean
    Get
      Return m_blnUseNTLM
    End Get
  End Property

  ''' <summary>
  ''' With integrated authentication, or when the user did not tick remember, the configured value
  ''' is kept unchanged; only a remembered non-integrated login yields the entered name.
  ''' </summary>
  Public ReadOnly Property RememberUserName() As String
    Get
      If m_blnUseNTLM Then
        Return m_objOutputCredentials.UserName
      Else
        If m_blnRememberUser Then
          Return m_strUserName
        Else
          Return m_objOutputCredentials.UserName
        End If
      End If
    End Get
  End Property

  Public ReadOnly Property RememberPassword() As String
    Get
      If m_blnUseNTLM Then
        Return m_objOutputCredentials.Password
      Else
        If m_blnRememberUser Then
          Return m_strPassword
        Else
          Return m_objOutputCredentials.Password
        End If
      End If
    End Get
  End Property

  ''' <summary>
  ''' Example: the output is configured as integrated, login fails, and the user switches off
  ''' integrated and ticks remember; this then returns FixedCredentials, and the other two
  ''' properties return the entered name and password.
  ''' </summary>
  Public ReadOnly Property RememberLoginType() As enumLoginType
    Get
      If m_blnUseNTLM Then
        Return m_objOutputCredentials.LoginType
      Else
        If m_blnRememberUser Then
          Return enumLoginType.FixedCredentials
        Else
          Return m_objOutputCredentials.LoginType
        End If
      End If
    End Get
  End Property
#End Region

#Region "Methods"
  Public Function Login() As Boolean

    ' LoginFailed sets this flag, which skips the shortcut for every login type, not just
    ' integrated, so a retry always reaches the dialog.
    If Not m_blnFailedIntegratedAuthentication Then
      Select Case Me.m_objOutputCredentials.LoginType
        Case enumLoginType.FixedCredentials
          m_strUserName = Me.m_objOutputCredentials.UserName
          m_strPassword = Me.m_objOutputCredentials.Password
          Return True
        Case enumLoginType.IntegratedAuthentication
          Return True
      End Select
    End If

    ' The dialog is prefilled with the current values and the failed flag, so a retry shows the
    ' earlier name but an empty password.
    Using frmLogin As New Output.frmOutputLogin(Me.m_objOutput, m_strUserName, m_strPassword, m_blnRememberUser, m_blnLoginFailed, m_objOutputCredentials.CanIntegratedAuthentication, m_blnUseNTLM)

      ' Cancelling returns False and keeps all previous values.
      If frmLogin.ShowDialog <> Windows.Forms.DialogResult.OK Then Return False

      m_strUserName = frmLogin.UserName
      m_strPassword = frmLogin.Password
      m_blnUseNTLM = frmLogin.UseIntegratedAuthentication

      m_blnRememberUser = frmLogin.RememberUser

    End Using

    Return True
  End Function

  Public Sub LoginFailed()
    ' Clearing the password makes the user retype it at the next prompt.
    m_blnLoginFailed = True

    m_strPassword = String.Empty

    m_blnFailedIntegratedAuthentication = True
  End Sub
#End Region

End Class

Public Class LoginCredentials
  Implements IOutputCredentials

#Region "Member"
  Private m_intLoginType As enumLoginType
  Private m_strUserName As String
  Private m_strPassword As String

#End Region

#Region "Ctor"
  Public Sub New(ByVal intLoginType As enumLoginType, ByVal strUserName As String, ByVal strPassword As String)
    m_intLoginType = intLoginType
    m_strUserName = strUserName
    m_strPassword = strPassword
  End Sub
#End Region

#Region "Properties"
  ''' <summary>
  ''' Always False, so a dialog fed from these credentials never offers integrated authentication.
  ''' </summary>
  Public ReadOnly Property CanIntegratedAuthentication() As Boolean Implements IOutputCredentials.CanIntegratedAuthentication
    Get
      Return False
    End Get
  End Property

  Public ReadOnly Property LoginType() As enumLoginType Implements IOutputCredentials.LoginType
    Get
      Return m_intLoginType
    End Get
  End Property

  Public ReadOnly Property Password() As String Implements IOutputCredentials.Password
    Get
      Return m_strPassword
    End Get
  End Property

  Public ReadOnly Property UserName() As String Implements IOutputCredentials.UserName
    Get
      Return m_strUserName
    End Get
  End Property
#End Region

End Class
End Namespace
