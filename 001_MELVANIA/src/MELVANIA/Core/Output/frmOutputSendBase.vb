' Base dialog for sending to an output: it fills a header with the output's add-in picture, name
' and information, then translates the form. Derived forms reach the output through Output and
' size the window with SetDetailHeight.
Imports MELVANIA.Output

Namespace MELVANIA.Core.Output
Public Class frmOutputSendBase

#Region "Member"
  Private m_objOutput As IOutput
#End Region

#Region "Constructor"
  Public Sub New(ByVal objOutput As IOutput)
    ' InitializeComponent must run first so the controls exist before they are filled below.
    MyClass.New()

    m_objOutput = objOutput

    Me.picPicture.Image = OutputLoader.GetAddInList()(m_objOutput).Image64x32

    Me.lblOutputName.Text = objOutput.Name
    Me.lblOutputDetails.Text = objOutput.Information

    LanguageRecources.Instance.Translate(Me)

  End Sub
  Public Sub New()
    MyBase.New()

    'Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()

  End Sub
#End Region

#Region "Properties"
  Protected ReadOnly Property Output() As IOutput
    Get
      Return Me.m_objOutput
    End Get
  End Property
#End Region

#Region "Methods"
  ''' <summary>
  ''' Example: a header of 60, a detail group of 100, a footer of 40 and intHeight 50 request a
  ''' client height of 250.
  ''' </summary>
  Protected Sub SetDetailHeight(ByVal intHeight As Integer)
    SetClientHeight(pnlHeader.Height + grpDetail.Height + intHeight + pnlFooter.Height)
  End Sub
#End Region

End Class
End Namespace
