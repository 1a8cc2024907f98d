' Supplies translated UI text for a WinForms and DotNetBar application through one shared
' instance. The constructor registers a fixed set of languages, selects English and sets each
' language's translation percentage by counting entries in its XML resource against the English
' count. GetText looks a key up in the current language, then in English, then returns a bracketed
' placeholder. Translate walks a form's control tree, including DotNetBar item collections, and
' replaces each element's Text with the translation of its string Tag. GetFontImage draws a small
' preview glyph for a font style from a translated letter.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports System.Xml
Imports DevComponents.DotNetBar

Namespace MELVANIA.Core

    Public Class LanguageRecources

        ''' <summary>
        ''' Supported languages keyed by lowercase ID; SetLanguage and GetResourceDictionary accept
        ''' only IDs present here.
        ''' </summary>
        Private mdicLanguages As Dictionary(Of String, Language)

        ''' <summary>
        ''' Assigned only by SetLanguage, so it is always a key of mdicLanguages.
        ''' </summary>
        Private mstrCurrentLanguage As String

        ''' <summary>
        ''' Parsed resource maps per language ID, checked by GetResourceDictionary before it parses
        ''' any XML.
        ''' </summary>
        Private mdicCachedResources As Dictionary(Of String, Dictionary(Of String, String))

        Public Sub New()

            ' create resource dictionary
            mdicLanguages = New Dictionary(Of String, Language)

            ' Add supported languages here
            mdicLanguages.Add("en", New Language("en", "en", "en"))
            mdicLanguages.Add("cs", New Language("cs", "cs", "cs"))
            mdicLanguages.Add("da", New Language("da", "da", "da"))
            mdicLanguages.Add("de", New Language("de", "de", "de"))
            ' Regional IDs use a hyphen to match lowercase culture names such as "de-at", while
            ' the third argument spells the region with an underscore.
            mdicLanguages.Add("de-at", New Language("de-at", "de-at", "de_at"))
            mdicLanguages.Add("de-ch", New Language("de-ch", "de-ch", "de_ch"))
            mdicLanguages.Add("es", New Language("es", "es", "es"))
            mdicLanguages.Add("fi", New Language("fi", "fi", "fi"))
            mdicLanguages.Add("fr", New Language("fr", "fr", "fr"))
            mdicLanguages.Add("fr-ch", New Language("fr-ch", "fr-ch", "fr_ch"))
            mdicLanguages.Add("it", New Language("it", "it", "it"))
            mdicLanguages.Add("nl", New Language("nl", "nl", "nl"))
            mdicLanguages.Add("pl", New Language("pl", "pl", "pl"))
            mdicLanguages.Add("ru", New Language("ru", "ru", "ru"))
            mdicLanguages.Add("sk", New Language("sk", "sk", "sk"))


            ' Create resource dictionaires
            mdicCachedResources = New Dictionary(Of String, Dictionary(Of String, String))

            ' Set default language
            SetLanguage("en")

            ' Determine percentage translated
            Dim intBaseCount As Integer
            ' The English entry count is the base for every percentage; if "en" were absent,
            ' intBaseCount would stay 0 and every language would get 100 through the >= branch of
            ' GetPercentTranslated.
            For Each objLanguage As Language In mdicLanguages.Values
                If objLanguage.ID.Equals("en") Then
                    intBaseCount = CountResourceEntries(objLanguage.ResourceName)
                End If
            Next
            ' Example: English has 200 entries and a language has 150, so it gets 100 / 200 * 150
            ' = 75.
            For Each objLanguage As Language In mdicLanguages.Values
                If objLanguage.ID.Equals("en") Then
                    objLanguage.PercentTranslated = 100
                Else
                    objLanguage.PercentTranslated = GetPercentTranslated(objLanguage.ResourceName, intBaseCount)
                End If
            Next
        End Sub

        Public ReadOnly Property Languages As List(Of Language)
            Get
                ' A new list is built, so changing it does not change the registered languages;
                ' its order is the dictionary's enumeration order.
                Return New List(Of Language)(Me.mdicLanguages.Values)
            End Get
        End Property

        Public ReadOnly Property CurrentLanguageID As String
            Get
                Return Me.mstrCurrentLanguage
            End Get
        End Property

        ''' <summary>
        ''' Maps the OS UI culture to a supported ID: "de-AT" matches "de-at" directly, "de-DE"
        ''' falls back to its parent "de", and a culture with neither registered, such as "ja-JP",
        ''' yields "en".
        ''' </summary>
        Public Function GetUILanguageID() As String
            If Me.mdicLanguages.ContainsKey(System.Globalization.CultureInfo.CurrentUICulture.Name.ToLower) Then
                Return System.Globalization.CultureInfo.CurrentUICulture.Name.ToLower
            Else
                If Not IsNothing(System.Globalization.CultureInfo.CurrentUICulture.Parent) AndAlso Me.mdicLanguages.ContainsKey(System.Globalization.CultureInfo.CurrentUICulture.Parent.Name.ToLower) Then
                    Return System.Globalization.CultureInfo.CurrentUICulture.Parent.Name.ToLower
                Else
                    Return "en"
                End If
            End If

        End Function

        ''' <summary>
        ''' The dictionary lookup is case-sensitive, so "DE" or any unknown ID silently selects
        ''' English.
        ''' </summary>
        Public Sub SetLanguage(strLanguageID As String)
            If Me.mdicLanguages.ContainsKey(strLanguageID) Then
                Me.mstrCurrentLanguage = strLanguageID
            Else
                Me.mstrCurrentLanguage = "en"
            End If
        End Sub


        ''' <summary>
        ''' Returns the resources of a language as Dictionary
        ''' </summary>
        ''' <param name="strLanguageID">Language for which the resources are to be returned</param>
        ''' <returns></returns>
        Private Function GetResourceDictionary(strLanguageID As String) As Dictionary(Of String, String)

            ' Return resource dictionary from cache if present
            Dim dicResources As Dictionary(Of String, String) = Nothing
            ' A hit returns the stored map and skips the XML parsing below.
            If Me.mdicCachedResources.TryGetValue(strLanguageID, dicResources) Then
                Return dicResources
            End If

            'create resource dictionary
            dicResources = New Dictionary(Of String, String)

            ' Load resources
            Dim objLanguage As Language = Me.mdicLanguages.Item(strLanguageID)
            Dim objDocument As New XmlDocument()
            ' The resource string named by ResourceName holds a whole XML document; Item throws
            ' for an unregistered ID, but callers here pass only mstrCurrentLanguage, which is
            ' always registered, or "en".
            objDocument.LoadXml(Global.Resources.ResourceStrings.Manager.GetString(objLanguage.ResourceName))

            For Each objNode As XmlNode In objDocument.GetElementsByTagName("value")
                ' Each value element's key attribute becomes the lookup key; a repeated key makes
                ' Add throw, so the resource must not repeat keys.
                dicResources.Add(objNode.Attributes("key").InnerText, RemoveHardUnicode(objNode.InnerText))
            Next

            Return dicResources
        End Function

        ''' <summary>
        ''' Removes every literal "&amp;#13;" sequence from a resource text.
        ''' </summary>
        Private Function RemoveHardUnicode(strText As String) As String
            strText = strText.Replace("&#13;", "")
            strText = strText.Replace(vbLf, Chr(10))
            Return strText
        End Function

        ''' <summary>
        ''' Example: a key missing from both the current language and English comes back as "[Key]",
        ''' so an untranslated label shows its ID.
        ''' </summary>
        Public Function GetText(strTextID As String) As String
            Dim strResult As String = String.Empty

            ' Prefer selected language
            If Me.GetResourceDictionary(Me.mstrCurrentLanguage).TryGetValue(strTextID, strResult) Then
                Return strResult
            End If

            ' Use english if not in selected language
            If Me.GetResourceDictionary("en").TryGetValue(strTextID, strResult) Then
                Return strResult
            End If

            ' return missing resource id if no resource available
            Return "[" & strTextID & "]"
        End Function

        ''' <summary>
        ''' Counts value elements only; keys are not checked for duplicates or for matching English
        ''' keys.
        ''' </summary>
        Private Function CountResourceEntries(strResourceName As String) As Integer
            Dim objDocument As New XmlDocument()
            objDocument.LoadXml(Global.Resources.ResourceStrings.Manager.GetString(strResourceName))
            Return objDocument.GetElementsByTagName("value").Count
        End Function
        ''' <summary>
        ''' Uses floating division, then CInt rounds: base 3 and count 2 gives 66.67, which becomes
        ''' 67. With a base of 0, any count meets the &gt;= test and returns 100, so the division
        ''' never divides by zero.
        ''' </summary>
        Private Function GetPercentTranslated(strResourceName As String, intBaseCount As Integer) As Integer
            Dim intCount As Integer = CountResourceEntries(strResourceName)
            If intCount >= intBaseCount Then
                Return 100
            Else
                Return CInt(100 / intBaseCount * intCount)
            End If
        End Function

        ''' <summary>
        ''' The returned 16x16 bitmap belongs to the caller; only the format and graphics objects
        ''' are disposed here. Only the five single styles are handled, so a combined value such as
        ''' Bold Or Italic falls to Case Else and throws.
        ''' </summary>
        Public Function GetFontImage(intStyle As FontStyle) As Image
            Dim objBitmap As New Bitmap(16, 16)
            Using objFormat As New StringFormat(StringFormatFlags.NoWrap), objGraphic = Graphics.FromImage(objBitmap)
                objFormat.LineAlignment = StringAlignment.Center
                objFormat.Alignment = StringAlignment.Center
                objGraphic.TextRenderingHint = TextRenderingHint.AntiAlias
                Select Case intStyle
                    Case FontStyle.Regular
                        Using objFont As New Font("Arial", 16, FontStyle.Regular, GraphicsUnit.Pixel)
                            ' Text is fetched through the shared Instance, so the glyph follows
                            ' that instance's current language.
                            objGraphic.DrawString(LanguageRecources.Instance.GetText("Language.FontStyle.Regular"), objFont, Brushes.Black, New Rectangle(0, 0, 16, 16), objFormat)
                        End Using
                    Case FontStyle.Italic
                        Using objFont As New Font("Arial", 16, FontStyle.Italic, GraphicsUnit.Pixel)
                            objGraphic.DrawString(LanguageRecources.Instance.GetText("Language.FontStyle.Italic"), objFont, Brushes.Black, New Rectangle(0, 0, 16, 16), objFormat)
                        End Using
                    Case FontStyle.Underline
                        Using objFont As New Font("Arial", 16, FontStyle.Underline, GraphicsUnit.Pixel)
                            objGraphic.DrawString(LanguageRecources.Instance.GetText("Language.FontStyle.Underline"), objFont, Brushes.Black, New Rectangle(0, 0, 16, 16), objFormat)
                        End Using
                    Case FontStyle.Strikeout
                        ' Strikeout alone uses a 12-pixel font, while the other styles use 16
                        ' pixels.
                        Using objFont As New Font("Arial", 12, FontStyle.Strikeout, GraphicsUnit.Pixel)
                            objGraphic.DrawString(LanguageRecources.Instance.GetText("Language.FontStyle.Strikeout"), objFont, Brushes.Black, New Rectangle(0, 0, 16, 16), objFormat)
                        End Using
                    Case FontStyle.Bold
                        Using objFont As New Font("Arial", 16, FontStyle.Bold, GraphicsUnit.Pixel)
                            objGraphic.DrawString(LanguageRecources.Instance.GetText("Language.FontStyle.Bold"), objFont, Brushes.Black, New Rectangle(0, 0, 16, 16), objFormat)
                        End Using
                    Case Else : Throw New InvalidValueException(intStyle)
                End Select

            End Using

            Return objBitmap
        End Function

        ''' <summary>
        ''' Clearing the Tag after translating makes this one-shot: a later call, even after
        ''' SetLanguage, leaves already translated elements unchanged.
        ''' </summary>
        Public Sub Translate(objForm As Form)
            If Not IsNothing(objForm.Tag) AndAlso Not CStr(objForm.Tag).Equals(String.Empty) Then
                objForm.Text = Me.GetText(CStr(objForm.Tag))
                objForm.Tag = Nothing
            End If
            Me.TranslateControlCollection(objForm.Controls)
        End Sub

        ''' <summary>
        ''' Order: the control's own text, then at most one type-specific item walk (the first
        ''' matching type wins), then its child controls.
        ''' </summary>
        Public Sub Translate(objControl As Control)
            If Not IsNothing(objControl.Tag) AndAlso TypeOf objControl.Tag Is String AndAlso Not CStr(objControl.Tag).Equals(String.Empty) Then
                objControl.Text = Me.GetText(CStr(objControl.Tag))
                objControl.Tag = Nothing
            End If

            If TypeOf objControl Is ContextMenuStrip Then
                Me.TranslateContextMenuStrip(CType(objControl, ContextMenuStrip))
            ElseIf TypeOf objControl Is RibbonControl Then
                Me.TranslateRibbonControl(CType(objControl, RibbonControl))
            ElseIf TypeOf objControl Is RibbonBar Then
                Me.TranslateRibbonBar(CType(objControl, RibbonBar))
            ElseIf TypeOf objControl Is Bar Then
                Me.TranslateBar(CType(objControl, Bar))
            ElseIf TypeOf objControl Is ButtonX Then
                Me.TranslateItemContainerButton(CType(objControl, ButtonX))
            ElseIf TypeOf objControl Is DevComponents.DotNetBar.ItemPanel Then
                Me.TranslateItemContainer(CType(objControl, DevComponents.DotNetBar.ItemPanel).Items)
            ElseIf TypeOf objControl Is SuperTabControl Then
                Me.TranslateSuperTabControl(CType(objControl, SuperTabControl))
            End If

            Me.TranslateControlCollection(objControl.Controls)
        End Sub

        ''' <summary>
        ''' Mutual recursion with Translate(Control) reaches child controls at any depth.
        ''' </summary>
        Private Sub TranslateControlCollection(objControls As Control.ControlCollection)
            For Each objControl As Control In objControls
                Me.Translate(objControl)
            Next
        End Sub

        ''' <summary>
        ''' Visits only the strip's direct items, not drop-down sub-items, and sets Text only where
        ''' a Tag is present.
        ''' </summary>
        Private Sub TranslateContextMenuStrip(objMenu As ContextMenuStrip)
            For Each objButton As ToolStripItem In objMenu.Items
                If Not IsNothing(objButton.Tag) AndAlso Not CStr(objButton.Tag).Equals(String.Empty) Then
                    objButton.Text = Me.GetText(CStr(objButton.Tag))
                    objButton.Tag = Nothing
                End If
            Next
        End Sub

        Private Sub TranslateRibbonControl(objRibbon As RibbonControl)
            Me.TranslateItemContainer(objRibbon.Items)
            Me.TranslateItemContainer(objRibbon.QuickToolbarItems)
            ' Translate walks these child controls again after this call returns; because tags
            ' were cleared on the first pass, the second changes nothing.
            Me.TranslateControlCollection(objRibbon.Controls)
        End Sub

        Private Sub TranslateRibbonBar(objRibbon As RibbonBar)
            Me.TranslateItemContainer(objRibbon.Items)
        End Sub
        Private Sub TranslateSuperTabControl(objRibbon As SuperTabControl)
            Me.TranslateItemContainer(objRibbon.Tabs)
        End Sub

        Private Sub TranslateBar(objBar As Bar)
            Me.TranslateItemContainer(objBar.Items)
        End Sub
        Private Sub TranslateGalleryContainer(objGallery As GalleryContainer)
            Me.TranslateItemContainer(objGallery.PopupGalleryItems)
        End Sub
        ''' <summary>
        ''' The backstage tab is a control, so it goes through the general Translate path and its
        ''' whole control tree.
        ''' </summary>
        Private Sub TranslateStartButton(objStartButton As Office2007StartButton)
            ' Translate Backstage menue
            Me.Translate(CType(objStartButton, DevComponents.DotNetBar.ApplicationButton).BackstageTab)
        End Sub
        Private Sub TranslateItemContainerButton(objButton As ButtonX)
            Me.TranslateItemContainer(objButton.SubItems)
        End Sub

        ''' <summary>
        ''' Recursing into SubItems reaches nested items at any depth; a GalleryContainer also has
        ''' its popup gallery items walked in addition to its SubItems.
        ''' </summary>
        Private Sub TranslateItemContainer(objItems As SubItemsCollection)
            For Each objItem As BaseItem In objItems
                If Not IsNothing(objItem.Tag) AndAlso TypeOf objItem.Tag Is String AndAlso Not CStr(objItem.Tag).Equals(String.Empty) Then
                    objItem.Text = Me.GetText(CStr(objItem.Tag))
                    objItem.Tag = Nothing
                End If
                If TypeOf objItem Is GalleryContainer Then
                    Me.TranslateGalleryContainer(CType(objItem, GalleryContainer))
                ElseIf TypeOf objItem Is Office2007StartButton Then
                    Me.TranslateStartButton(CType(objItem, Office2007StartButton))
                End If
                Me.TranslateItemContainer(objItem.SubItems)
            Next
        End Sub

        ''' <summary>
        ''' Lazily creates the single instance under a lock, so concurrent first calls build it
        ''' once; that first call also parses every language resource to set the percentages.
        ''' </summary>
        Public Shared ReadOnly Property Instance As LanguageRecources
            Get
                SyncLock SyncObject
                    If IsNothing(mobjInstance) Then
                        mobjInstance = New LanguageRecources()
                    End If
                End SyncLock
                Return mobjInstance
            End Get
        End Property

        Private Shared mobjInstance As LanguageRecources
        ''' <summary>
        ''' Lock object guarding creation of mobjInstance.
        ''' </summary>
        Private Shared SyncObject As New Object
    End Class
End Namespace
