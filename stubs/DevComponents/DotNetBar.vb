' Stand-in for the DevComponents DotNetBar control library, which can't be had here. Each control is a small
' subclass of the nearest WinForms control with only the members this code uses, and those members working.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Namespace DevComponents.DotNetBar

#Region "Enumerations"
    Public Enum eCornerType
        [Default]
        Square
        Rounded
    End Enum

    Public Enum eDotNetBarStyle
        StyleManagerControlled
        Office2007
        Metro
    End Enum

    Public Enum eButtonColor
        [Default]
        BlueWithBackground
        BlueOrb
        OrangeWithBackground
        Magenta
    End Enum

    Public Enum eButtonTextAlignment
        Center
        Left
        Right
    End Enum

    Public Enum eImagePosition
        Left
        Right
        Top
        Bottom
    End Enum

    Public Enum eSliderLabelPosition
        Left
        Right
        Top
        Bottom
    End Enum

    Public Enum eWatermarkBehavior
        HideOnFocus
        HideNonFocused
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
        Far
    End Enum
#End Region

    ''' <summary>
    ''' Background and border style of a control: kept as set, drawn as the plain WinForms look.
    ''' </summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class ElementStyle
        Public Property CornerType As eCornerType
        Public Property [Class] As String = String.Empty
        Public Property TextAlignment As eStyleTextAlignment
    End Class

    Public Class MarkupLinkClickEventArgs
        Inherits EventArgs

        Public ReadOnly Property Name As String
        Public ReadOnly Property HRef As String

        Public Sub New(strName As String, strHRef As String)
            Name = strName
            HRef = strHRef
        End Sub
    End Class

    Public Delegate Sub MarkupLinkClickEventHandler(sender As Object, e As MarkupLinkClickEventArgs)

#Region "Items"
    Public Class BaseItem
        Inherits Component

        Public Property Text As String = String.Empty
        Public Property Tag As Object
        Public ReadOnly Property SubItems As New SubItemsCollection
    End Class

    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)
    End Class

    Public Class GalleryContainer
        Inherits BaseItem

        Public ReadOnly Property PopupGalleryItems As New SubItemsCollection
    End Class

    Public Class ApplicationButton
        Inherits BaseItem

        Public Property BackstageTab As Control = New Panel
    End Class

    Public Class Office2007StartButton
        Inherits ApplicationButton
    End Class
#End Region

#Region "Item containers"
    Public Class RibbonControl
        Inherits Panel

        Public ReadOnly Property Items As New SubItemsCollection
        Public ReadOnly Property QuickToolbarItems As New SubItemsCollection
    End Class

    Public Class RibbonBar
        Inherits Panel

        Public ReadOnly Property Items As New SubItemsCollection
    End Class

    Public Class Bar
        Inherits Panel

        Public ReadOnly Property Items As New SubItemsCollection
    End Class

    Public Class ItemPanel
        Inherits Panel

        Public ReadOnly Property Items As New SubItemsCollection
    End Class

    Public Class SuperTabControl
        Inherits Panel

        Public ReadOnly Property Tabs As New SubItemsCollection
    End Class
#End Region

    Public Class Office2007Form
        Inherits Form
    End Class

    Public Class ButtonX
        Inherits Button

        Private m_objToolTip As ToolTip
        Private m_strTooltip As String = String.Empty
        Private m_intTextAlignment As eButtonTextAlignment = eButtonTextAlignment.Center
        Private m_intImagePosition As eImagePosition = eImagePosition.Left

        Public Property ColorTable As eButtonColor
        Public Property ImageTextSpacing As Integer
        Public ReadOnly Property SubItems As New SubItemsCollection

        Public Sub New()
            ' The image stands left of the text (ImagePosition Left); laid out so, the text also shows on low buttons.
            Me.TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub

        Public Property TextAlignment As eButtonTextAlignment
            Get
                Return m_intTextAlignment
            End Get
            Set(value As eButtonTextAlignment)
                m_intTextAlignment = value
                Select Case value
                    Case eButtonTextAlignment.Left : Me.TextAlign = ContentAlignment.MiddleLeft
                    Case eButtonTextAlignment.Right : Me.TextAlign = ContentAlignment.MiddleRight
                    Case Else : Me.TextAlign = ContentAlignment.MiddleCenter
                End Select
                Me.ImageAlign = Me.TextAlign
            End Set
        End Property

        Public Property ImagePosition As eImagePosition
            Get
                Return m_intImagePosition
            End Get
            Set(value As eImagePosition)
                m_intImagePosition = value
                Select Case value
                    Case eImagePosition.Right : Me.TextImageRelation = TextImageRelation.TextBeforeImage
                    Case eImagePosition.Top : Me.TextImageRelation = TextImageRelation.ImageAboveText
                    Case eImagePosition.Bottom : Me.TextImageRelation = TextImageRelation.TextAboveImage
                    Case Else : Me.TextImageRelation = TextImageRelation.ImageBeforeText
                End Select
            End Set
        End Property

        Public Property Tooltip As String
            Get
                Return m_strTooltip
            End Get
            Set(value As String)
                m_strTooltip = value
                If m_objToolTip Is Nothing Then m_objToolTip = New ToolTip
                m_objToolTip.SetToolTip(Me, value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A label that shows its text with the given alignment and wrapping, and raises MarkupLinkClick for a click
    ''' on an &lt;a href="..."&gt; link in its text.
    ''' </summary>
    Public Class LabelX
        Inherits Label

        Private Shared ReadOnly s_objLinkPattern As New Regex("<a\s+href\s*=\s*""([^""]*)""\s*>(.*?)</a>", RegexOptions.IgnoreCase)
        Private Shared ReadOnly s_objTagPattern As New Regex("<[^>]+>")

        Public Event MarkupLinkClick As MarkupLinkClickEventHandler

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property TextAlignment As StringAlignment = StringAlignment.Near
        Public Property WordWrap As Boolean

        Public Sub New()
            Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Private Function GetFormat() As StringFormat
            Dim objFormat As New StringFormat
            objFormat.Alignment = Me.TextAlignment
            objFormat.LineAlignment = If(Me.WordWrap, StringAlignment.Near, StringAlignment.Center)
            If Not Me.WordWrap Then objFormat.FormatFlags = StringFormatFlags.NoWrap
            Return objFormat
        End Function

        ''' <summary>
        ''' The text without markup, and the character ranges and targets of its links.
        ''' </summary>
        Private Function GetPlainText(lstLinks As List(Of KeyValuePair(Of CharacterRange, String))) As String
            Dim strText As String = If(Me.Text, String.Empty).Replace("<br/>", vbLf).Replace("<br>", vbLf)
            Dim objResult As New System.Text.StringBuilder
            Dim intPosition As Integer = 0
            For Each objMatch As Match In s_objLinkPattern.Matches(strText)
                objResult.Append(s_objTagPattern.Replace(strText.Substring(intPosition, objMatch.Index - intPosition), ""))
                Dim strLinkText As String = s_objTagPattern.Replace(objMatch.Groups(2).Value, "")
                lstLinks.Add(New KeyValuePair(Of CharacterRange, String)(New CharacterRange(objResult.Length, strLinkText.Length), objMatch.Groups(1).Value))
                objResult.Append(strLinkText)
                intPosition = objMatch.Index + objMatch.Length
            Next
            objResult.Append(s_objTagPattern.Replace(strText.Substring(intPosition), ""))
            Return objResult.ToString
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim lstLinks As New List(Of KeyValuePair(Of CharacterRange, String))
            Dim strText As String = GetPlainText(lstLinks)
            Using objFormat As StringFormat = GetFormat(), objBrush As New SolidBrush(If(Me.Enabled, Me.ForeColor, SystemColors.GrayText))
                e.Graphics.DrawString(strText, Me.Font, objBrush, Me.ClientRectangle, objFormat)
                For Each objRegion As Region In GetLinkRegions(e.Graphics, strText, lstLinks, objFormat)
                    Dim objBounds As RectangleF = objRegion.GetBounds(e.Graphics)
                    e.Graphics.DrawLine(Pens.Blue, objBounds.Left, objBounds.Bottom - 1, objBounds.Right, objBounds.Bottom - 1)
                Next
            End Using
        End Sub

        Private Function GetLinkRegions(objGraphics As Graphics, strText As String, lstLinks As List(Of KeyValuePair(Of CharacterRange, String)), objFormat As StringFormat) As Region()
            If lstLinks.Count = 0 Then Return New Region() {}
            objFormat.SetMeasurableCharacterRanges(lstLinks.Select(Function(objLink) objLink.Key).ToArray)
            Return objGraphics.MeasureCharacterRanges(strText, Me.Font, Me.ClientRectangle, objFormat)
        End Function

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim lstLinks As New List(Of KeyValuePair(Of CharacterRange, String))
            Dim strText As String = GetPlainText(lstLinks)
            Using objGraphics As Graphics = Me.CreateGraphics, objFormat As StringFormat = GetFormat()
                Dim objRegions As Region() = GetLinkRegions(objGraphics, strText, lstLinks, objFormat)
                For intIndex As Integer = 0 To objRegions.Length - 1
                    If objRegions(intIndex).IsVisible(e.Location) Then
                        RaiseEvent MarkupLinkClick(Me, New MarkupLinkClickEventArgs(strText.Substring(lstLinks(intIndex).Key.First, lstLinks(intIndex).Key.Length), lstLinks(intIndex).Value))
                        Exit For
                    End If
                Next
            End Using
        End Sub
    End Class

    Public NotInheritable Class MessageBoxEx
        Public Shared Function Show(objOwner As IWin32Window, strText As String, strCaption As String, intButtons As MessageBoxButtons, intIcon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(objOwner, strText, strCaption, intButtons, intIcon)
        End Function

        Public Shared Function Show(strText As String, strCaption As String, intButtons As MessageBoxButtons, intIcon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(strText, strCaption, intButtons, intIcon)
        End Function
    End Class

End Namespace
