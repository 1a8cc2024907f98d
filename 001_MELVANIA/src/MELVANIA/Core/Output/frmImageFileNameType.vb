' Dialog that sets how output image file names are built: a combo box picks the naming type and a
' text box holds its value. Changing the type enables or disables the value field and loads that
' type's default, and any change to type or value rebuilds a sample name. Callers read the result
' through FileNameType and FileNameValue.
Option Strict Off
Option Explicit On

Imports DevComponents.DotNetBar

Namespace MELVANIA.Core.Output
Public Class frmImageFileNameType

    Sub New(ByVal intFileNameType As enumFileNameType, strFileNameValue As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The options are bound as the combo's data source before the preselection below, so the
        ' requested type can be matched among the bound items.
        Dim lst As New List(Of clsFileNameTypeItem)

        lst.Add(New clsFileNameTypeItem(enumFileNameType.ImageTitle, LanguageRecources.Instance.GetText("Фиксиран текст от изображенията")))
        lst.Add(New clsFileNameTypeItem(enumFileNameType.FixedText, LanguageRecources.Instance.GetText("Фиксиран текст")))
        lst.Add(New clsFileNameTypeItem(enumFileNameType.DateTimeFormat, LanguageRecources.Instance.GetText("Формат за дата и час")))
        lst.Add(New clsFileNameTypeItem(enumFileNameType.RandomText, LanguageRecources.Instance.GetText("Генериране на уникален номер")))
        cmbType.DataSource = lst
        ' Selecting the type can raise SelectedValueChanged, which overwrites the text box with
        ' that type's default. The caller's value is assigned after this so it is not lost.
        cmbType.SelectedValue = intFileNameType

        ' Add any initialization after the InitializeComponent() call.
        txtValue.Text = strFileNameValue

        LanguageRecources.Instance.Translate(Me)

    End Sub

    Public ReadOnly Property FileNameType() As enumFileNameType
        Get
            Return CType(cmbType.SelectedValue, enumFileNameType)
        End Get
    End Property

    Public ReadOnly Property FileNameValue() As String
        Get
            Return txtValue.Text
        End Get
    End Property

    Private Sub cmbType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbType.SelectedValueChanged

        Try
            ' SelectedValue can be Nothing while the list is still being bound, so the
            ' type-specific setup is skipped then.
            If Not IsNothing(cmbType.SelectedValue) Then
                Select Case FileNameType

                    Case enumFileNameType.ImageTitle
                        ' Image-title and unique-number names take no user value, so the field is
                        ' disabled and emptied.
                        txtValue.Enabled = False
                        lblValue.Enabled = False
                        txtValue.Text = String.Empty

                    Case enumFileNameType.FixedText
                        txtValue.Enabled = True
                        lblValue.Enabled = True
                        ' Switching type discards any typed text and loads the default for the new
                        ' type.
                        txtValue.Text = OutputHelper.GetDefaultFileNameText()

                    Case enumFileNameType.DateTimeFormat
                        txtValue.Enabled = True
                        lblValue.Enabled = True
                        txtValue.Text = OutputHelper.GetDefaultFileNameDateTimeFormat()

                    Case enumFileNameType.RandomText
                        txtValue.Enabled = False
                        lblValue.Enabled = False
                        txtValue.Text = String.Empty

                End Select

            End If

            SetExapleName()

        Catch ex As Exception
            LogHelper.ErrorHandler(ex)
        End Try

    End Sub

    Private Sub txtValue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.TextChanged

        Try

            SetExapleName()

        Catch ex As Exception
            LogHelper.ErrorHandler(ex)
        End Try

    End Sub

    Private Sub SetExapleName()

        If Not IsNothing(cmbType.SelectedValue) Then
            ' The sample is built from the current type and value with an empty third argument,
            ' and it is cleared when no type is selected.
            txtFileNameExample.Text = OutputHelper.GetOutputFileName(FileNameType, FileNameValue, String.Empty)
        Else
            txtFileNameExample.Text = String.Empty
        End If

    End Sub

End Class
End Namespace
