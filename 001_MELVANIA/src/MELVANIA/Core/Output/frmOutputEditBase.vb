Imports MELVANIA.Output

Namespace MELVANIA.Core.Output
Public Class frmOutputEditBase
    Inherits frmFormBase

    Private mobjOutput As IOutput

    ''' <summary>
    ''' Calls Me.New first so the designer controls exist before the header picture and name are
    ''' filled.
    ''' </summary>
    Sub New(ByVal objOutput As IOutput)
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        Me.New()

        mobjOutput = objOutput

        Dim objAddIn As MELVANIA.Output.V2.IOutputAddIn = OutputLoader.GetAddInList.Item(mobjOutput)

        picPicture.Image = objAddIn.Image64x32

        lblOutputName.Text = objAddIn.Name




        LanguageRecources.Instance.Translate(Me)

    End Sub


    Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Nothing when the dialog was built with the parameterless constructor.
    ''' </summary>
    Protected ReadOnly Property Output() As IOutput
        Get
            Return mobjOutput
        End Get
    End Property
End Class
End Namespace
