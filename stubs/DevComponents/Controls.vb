' Stand-in for the DevComponents DotNetBar controls (see DotNetBar.vb).
Imports DevComponents.DotNetBar

Namespace DevComponents.DotNetBar.Controls

    ''' <summary>
    ''' A text box that shows its WatermarkText in grey while it is empty.
    ''' </summary>
    Public Class TextBoxX
        Inherits TextBox

        Private ReadOnly m_lblWatermark As New Label

        ''' <summary>
        ''' Border is never read in this stub, so styles set on it change nothing, unlike DotNetBar,
        ''' where the text box draws its border from it.
        ''' </summary>
        Public ReadOnly Property Border As New ElementStyle
        Public Property WatermarkBehavior As eWatermarkBehavior

        Public Sub New()
            m_lblWatermark.ForeColor = SystemColors.GrayText
            m_lblWatermark.BackColor = SystemColors.Window
            m_lblWatermark.AutoSize = False
            m_lblWatermark.Dock = DockStyle.Fill
            AddHandler m_lblWatermark.Click, Sub() Me.Focus()
            Me.Controls.Add(m_lblWatermark)
        End Sub

        Public Property WatermarkText As String
            Get
                Return m_lblWatermark.Text
            End Get
            Set(value As String)
                m_lblWatermark.Text = value
                UpdateWatermark()
            End Set
        End Property

        ''' <summary>
        ''' The designers set the bullet of the Wingdings symbol font (U+F06C), which other fonts lack; it is shown as "●".
        ''' </summary>
        Public Shadows Property PasswordChar As Char
            Get
                Return MyBase.PasswordChar
            End Get
            Set(value As Char)
                MyBase.PasswordChar = If(value = ChrW(61548), ChrW(9679), value)
            End Set
        End Property

        Private Sub UpdateWatermark()
            m_lblWatermark.Font = Me.Font
            m_lblWatermark.Visible = Me.TextLength = 0 AndAlso m_lblWatermark.Text.Length > 0 AndAlso
                Not (Me.Focused AndAlso Me.WatermarkBehavior = eWatermarkBehavior.HideOnFocus)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            UpdateWatermark()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            UpdateWatermark()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            UpdateWatermark()
        End Sub
    End Class

    Public Class CheckBoxX
        Inherits CheckBox

        Public ReadOnly Property BackgroundStyle As New ElementStyle
    End Class

    ''' <summary>
    ''' A combo box that draws its own items as text, as the designers set DrawMode OwnerDrawFixed without a handler.
    ''' </summary>
    Public Class ComboBoxEx
        Inherits ComboBox

        Public Property Style As eDotNetBarStyle

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Me.Items.Count Then
                TextRenderer.DrawText(e.Graphics, Me.GetItemText(Me.Items(e.Index)), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    ''' <summary>
    ''' A track bar from 0 to 100 with its Text shown beside it.
    ''' </summary>
    Public Class Slider
        Inherits TrackBar

        Private ReadOnly m_lblText As New Label

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        ''' <summary>
        ''' LabelPosition, TrackMarker and Style are stored but never used in this stub, which
        ''' always docks the label on the right, unlike DotNetBar, whose slider places its label by
        ''' LabelPosition.
        ''' </summary>
        Public Property LabelPosition As eSliderLabelPosition = eSliderLabelPosition.Left
        Public Property TrackMarker As Boolean = True
        Public Property Style As eDotNetBarStyle

        Public Sub New()
            Me.Maximum = 100
            Me.TickStyle = TickStyle.None
            Me.AutoSize = False
            m_lblText.AutoSize = True
            m_lblText.Dock = DockStyle.Right
            Me.Controls.Add(m_lblText)
        End Sub

        Public Property [Step] As Integer
            Get
                Return Me.SmallChange
            End Get
            Set(value As Integer)
                Me.SmallChange = value
                Me.LargeChange = value
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return m_lblText.Text
            End Get
            Set(value As String)
                m_lblText.Text = value
            End Set
        End Property
    End Class

    Public Class ReflectionImage
        Inherits PictureBox

        Public ReadOnly Property BackgroundStyle As New ElementStyle

        Public Sub New()
            Me.SizeMode = PictureBoxSizeMode.Zoom
        End Sub
    End Class

End Namespace
