Imports MELVANIA.Core

Namespace MELVANIA.Output.Outputs.TwitPic

    ''' <summary>
    ''' Asks for the message that goes with the image (shown beside it), and whether the image's link opens in the
    ''' browser and is copied to the clipboard; the output's settings preset both.
    ''' </summary>
    Public Class TwitPicSendOptionsForm

        Public Sub New(ByVal objOutput As clsOutputTwitPic, ByVal objImageData As ImageData)
            MyBase.New(objOutput)

            Me.InitializeComponent()

            Me.picImage.Image = objImageData.Image
            Me.chkOpenItemInBrowser.Checked = objOutput.OpenItemInBrowser
            Me.chkCopyItemUrl.Checked = objOutput.CopyItemUrl

            Me.SetDetailHeight(Me.pnlSendOptions.Height)
            LanguageRecources.Instance.Translate(Me)
        End Sub

        Public ReadOnly Property Message As String
            Get
                Return Me.txtMessage.Text
            End Get
        End Property

        Public ReadOnly Property OpenItemInBrowser As Boolean
            Get
                Return Me.chkOpenItemInBrowser.Checked
            End Get
        End Property

        Public ReadOnly Property CopyItemUrl As Boolean
            Get
                Return Me.chkCopyItemUrl.Checked
            End Get
        End Property

    End Class

End Namespace
