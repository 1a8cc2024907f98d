' Stand-in for the DevComponents DotNetBar editors (see DotNetBar.vb).
Imports DevComponents.DotNetBar

Namespace DevComponents.Editors

    Public Enum eHorizontalAlignment
        Left = HorizontalAlignment.Left
        Right = HorizontalAlignment.Right
        Center = HorizontalAlignment.Center
    End Enum

    Public Class ComboItem
        Public Property Text As String = String.Empty

        Public Overrides Function ToString() As String
            Return Me.Text
        End Function
    End Class

    ''' <summary>
    ''' An integer up-down box within MinValue and MaxValue.
    ''' </summary>
    Public Class IntegerInput
        Inherits NumericUpDown

        Public ReadOnly Property BackgroundStyle As New ElementStyle

        Public Sub New()
            Me.Maximum = Integer.MaxValue
            ' Mono docks the number box first, under the up-down buttons; docking the buttons first keeps it beside them.
            Me.Controls.SetChildIndex(Me.Controls(Me.Controls.Count - 1), 0)
        End Sub

        Public Shadows Property Value As Integer
            Get
                Return CInt(MyBase.Value)
            End Get
            Set(value As Integer)
                MyBase.Value = value
            End Set
        End Property

        Public Property MinValue As Integer
            Get
                Return CInt(Me.Minimum)
            End Get
            Set(value As Integer)
                Me.Minimum = value
            End Set
        End Property

        Public Property MaxValue As Integer
            Get
                Return CInt(Me.Maximum)
            End Get
            Set(value As Integer)
                Me.Maximum = value
            End Set
        End Property

        Public Property ShowUpDown As Boolean = True

        Public Property InputHorizontalAlignment As eHorizontalAlignment
            Get
                Return CType(Me.TextAlign, eHorizontalAlignment)
            End Get
            Set(value As eHorizontalAlignment)
                Me.TextAlign = CType(value, HorizontalAlignment)
            End Set
        End Property
    End Class

End Namespace
