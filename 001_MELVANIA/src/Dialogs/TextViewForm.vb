Imports MELVANIA.Core

Namespace Dialogs
Friend Class TextViewForm

    ''' <summary>
    ''' Shows strInfoText in a read-only multiline box; Close returns Cancel.
    ''' </summary>
    Public Sub New(ByVal strInfoText As String)

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.txtInfo.Text = strInfoText

        LanguageRecources.Instance.Translate(Me)
    End Sub

End Class
End Namespace
