Imports MELVANIA.Core
Imports MELVANIA.Core.Output
Imports DevComponents.DotNetBar

Namespace MELVANIA.Output.Outputs.BugTrackerNet

    ''' <summary>
    ''' Asks where the screenshot goes: a new bug or an existing one (the last bug preset), the comment, the file
    ''' settings and whether the bug opens in the browser.
    ''' </summary>
    Public Class SendOptionsForm

        Public Sub New(ByVal objOutput As clsOutputBugTrackerNET, ByVal objImageData As ImageData)
            MyBase.New(objOutput)

            Me.InitializeComponent()

            ' The last bug is preset but never below 1, for example a LastBugID of 0 shows as 1.
            Me.numBugID.Value = Math.Max(1, objOutput.LastBugID)
            ' Unlike the other send dialogs, this one starts in existing-bug mode.
            Me.optExistingBug.Checked = True
            Me.ctlFileSettings.Init(objOutput, objImageData.Title)
            Me.chkOpenBugInBrowser.Checked = objOutput.OpenItemInBrowser

            Me.SetDetailHeight(Me.pnlSendOptions.Height)
            LanguageRecources.Instance.Translate(Me)
        End Sub

        ''' <summary>
        ''' Each read builds a new options object from the current controls. optNewBug.Checked
        ''' becomes UseEnvisionAIProjectDescription, and the bug number is passed even when a new
        ''' bug is chosen.
        ''' </summary>
        Public ReadOnly Property CurrentSendOptions As clsBugTrackerNETSendOptions
            Get
                Return New clsBugTrackerNETSendOptions(Me.numBugID.Value, Me.ctlFileSettings.FileName, Me.ctlFileSettings.Format, Me.ctlFileSettings.Quality,
                                                       Me.optNewBug.Checked, Me.txtComment.Text, Me.chkOpenBugInBrowser.Checked)
            End Get
        End Property

        ''' <summary>
        ''' Only the bug number follows the mode; the comment box stays enabled for both new and
        ''' existing bugs.
        ''' </summary>
        Private Sub optExistingBug_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optExistingBug.CheckedChanged
            Me.numBugID.Enabled = Me.optExistingBug.Checked
        End Sub

        Private Sub SendOptionsForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
            ' On OK, an empty or whitespace-only file name cancels the close and focuses the
            ' field.
            If Me.DialogResult = DialogResult.OK AndAlso Me.ctlFileSettings.FileName.Trim.Length = 0 Then
                MessageBoxEx.Show(Me, LanguageRecources.Instance.GetText("Please specify a file name."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.ctlFileSettings.FocusFileName()
                e.Cancel = True
            End If
        End Sub

    End Class

End Namespace
