' Holds a fixed table of eight interface languages and supplies translated text for them, parsing
' each language's strings from an XML resource when they are looked up. Callers reach the one
' shared object through Instance, choose a language with SetLanguage (for example with the ID from
' GetUILanguageID), then fetch text by ID with GetText or let Translate fill a whole control tree
' from each control's Tag. Text missing in the chosen language falls back to English, then to a
' marked placeholder.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Windows.Forms
Imports System.Xml

Friend Class LanguageRecources
    Private mobjLanguages As Dictionary(Of String, Language)
    Private mstrCurrentLanguageID As String
    Private mstrFallbackLanguageID As String
    Private mobjLanguageStrings As Dictionary(Of String, Dictionary(Of String, String))

    Private Shared mobjLanguageRecources As LanguageRecources
    Private Shared mobjLanguageRecourcesLock As New Object

    ''' <summary>
    ''' The fallback ID must be set before SetLanguage runs, because SetLanguage assigns it for any
    ''' unknown ID. The percentages only change the label that NameProgress builds.
    ''' </summary>
    Protected Sub New()
        mobjLanguages = New Dictionary(Of String, Language)
        mobjLanguages.Add("en", New Language("English", "en", 100))
        mobjLanguages.Add("de", New Language("Deutsch", "de", 100))
        mobjLanguages.Add("zh-CN", New Language("简体中文", "zh-CN", 100))
        mobjLanguages.Add("cs", New Language("Čeština", "cs", 100))
        mobjLanguages.Add("nl", New Language("Nederlands", "nl", 100))
        mobjLanguages.Add("ru", New Language("Русский", "ru", 100))
        mobjLanguages.Add("ja", New Language("日本語", "ja", 48))
        mobjLanguages.Add("pt-PT", New Language("Português", "pt-PT", 24))
        mobjLanguageStrings = New Dictionary(Of String, Dictionary(Of String, String))
        mstrFallbackLanguageID = "en"
        SetLanguage("en")
    End Sub

    Public ReadOnly Property Languages() As List(Of Language)
        Get
            ' A new list is built on each call, so callers can change it without touching the
            ' language table.
            Return New List(Of Language)(mobjLanguages.Values)
        End Get
    End Property

    Public ReadOnly Property CurrentLanguageID() As String
        Get
            Return mstrCurrentLanguageID
        End Get
    End Property

    ''' <summary>
    ''' Tries the exact UI culture name, then its parent. Example: "de-AT" is not a key but its
    ''' parent "de" is, so "de" is returned; "pt-BR" has parent "pt", which is not a key ("pt-PT"
    ''' is), so "en" is returned.
    ''' </summary>
    Public Function GetUILanguageID() As String
        If mobjLanguages.ContainsKey(CultureInfo.CurrentUICulture.Name) Then
            Return CultureInfo.CurrentUICulture.Name
        ElseIf Not IsNothing(CultureInfo.CurrentUICulture.Parent) AndAlso mobjLanguages.ContainsKey(CultureInfo.CurrentUICulture.Parent.Name) Then
            Return CultureInfo.CurrentUICulture.Parent.Name
        Else
            Return mstrFallbackLanguageID
        End If
    End Function

    ''' <summary>
    ''' An unknown ID silently selects the fallback, so the current ID is always one of the table's
    ''' keys.
    ''' </summary>
    Public Sub SetLanguage(ByVal strLanguageID As String)
        If mobjLanguages.ContainsKey(strLanguageID) Then
            mstrCurrentLanguageID = strLanguageID
        Else
            mstrCurrentLanguageID = mstrFallbackLanguageID
        End If
    End Sub

    ''' <summary>
    ''' Builds a name-to-text map from the "string" elements of the language's resource. A repeated
    ''' name attribute makes Dictionary.Add throw. An ID outside the Select Case list raises
    ''' ArgumentException, which SetLanguage's check keeps from happening for the current language.
    ''' </summary>
    Private Function GetLanguageStrings(ByVal strLanguageID As String) As Dictionary(Of String, String)
        Dim objLanguageStrings As Dictionary(Of String, String) = Nothing
        If mobjLanguageStrings.TryGetValue(strLanguageID, objLanguageStrings) Then
            Return objLanguageStrings
        Else
            objLanguageStrings = New Dictionary(Of String, String)
            Dim objXmlDoc As New XmlDocument
            Select Case strLanguageID
                Case "en"
                    objXmlDoc.LoadXml(My.Resources.Strings_en)
                Case "de"
                    objXmlDoc.LoadXml(My.Resources.Strings_de)
                Case "zh-CN"
                    objXmlDoc.LoadXml(My.Resources.Strings_zh_CN)
                Case "cs"
                    objXmlDoc.LoadXml(My.Resources.Strings_cs)
                Case "nl"
                    objXmlDoc.LoadXml(My.Resources.Strings_nl)
                Case "ru"
                    objXmlDoc.LoadXml(My.Resources.Strings_ru)
                Case "ja"
                    objXmlDoc.LoadXml(My.Resources.Strings_ja)
                Case "pt-PT"
                    objXmlDoc.LoadXml(My.Resources.Strings_pt_PT)
                Case Else
                    Throw New System.ArgumentException("Unknown language '" & strLanguageID & "'")
            End Select
            Dim objXmlNode As XmlNode
            ' GetElementsByTagName matches "string" elements at any depth in the document, not
            ' only direct children of the root.
            For Each objXmlNode In objXmlDoc.GetElementsByTagName("string")
                objLanguageStrings.Add(objXmlNode.Attributes("name").InnerText, objXmlNode.InnerText)
            Next
            Return objLanguageStrings
        End If
    End Function


    ''' <summary>
    ''' Lookup order is current language, then fallback, then a placeholder. Example: an ID "Next"
    ''' that is missing in both "ja" and "en" yields "? Next ? ". When the current language is "en",
    ''' both lookups search the same strings.
    ''' </summary>
    Public Function GetText(ByVal strTextID As String) As String
        Dim strText As String = String.Empty
        If GetLanguageStrings(mstrCurrentLanguageID).TryGetValue(strTextID, strText) Then
            Return strText
        ElseIf GetLanguageStrings(mstrFallbackLanguageID).TryGetValue(strTextID, strText) Then
            Return strText
        Else
            Return "? " & strTextID & " ?"
        End If
    End Function

    Public Sub Translate(ByVal objControl As Control)
        ' Only a non-empty string Tag replaces the control's Text. Other controls keep their text,
        ' but their children are still visited.
        If Not IsNothing(objControl.Tag) AndAlso TypeOf objControl.Tag Is String AndAlso Not CType(objControl.Tag, String).Equals(String.Empty) Then
            objControl.Text = GetText(CType(objControl.Tag, String))
        End If
        Dim objChildControl As Control
        For Each objChildControl In objControl.Controls
            Translate(objChildControl)
        Next
    End Sub

    Public Sub OpenTranslationCenter()
        Process.Start("http://www.rallalin.example/Home/StartTranslate")
    End Sub


    ''' <summary>
    ''' The check and the creation both sit inside the lock, so concurrent first calls still create
    ''' only one instance.
    ''' </summary>
    Public Shared ReadOnly Property Instance() As LanguageRecources
        Get
            SyncLock mobjLanguageRecourcesLock
                If IsNothing(mobjLanguageRecources) Then
                    mobjLanguageRecources = New LanguageRecources
                End If
            End SyncLock
            Return mobjLanguageRecources
        End Get
    End Property

End Class

Friend Class Language
    Private mstrName As String
    Private mstrID As String
    Private mintPercentTranslated As Integer

    Public Sub New(ByVal strName As String, ByVal strID As String, ByVal intPercentTranslated As Integer)
        mstrName = strName
        mstrID = strID
        mintPercentTranslated = intPercentTranslated
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return mstrName
        End Get
    End Property

    ''' <summary>
    ''' Example: Japanese at 48 percent gives "日本語 (48%)". A fully translated language shows its
    ''' bare name.
    ''' </summary>
    Public ReadOnly Property NameProgress() As String
        Get
            If mintPercentTranslated = 100 Then
                Return mstrName
            Else
                Return String.Format("{0} ({1}%)", mstrName, mintPercentTranslated)
            End If
        End Get
    End Property

    Public ReadOnly Property ID() As String
        Get
            Return mstrID
        End Get
    End Property

    ''' <summary>
    ''' Returns the bare name without the percentage, so list controls that show Language items
    ''' display only the name.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return mstrName
    End Function
End Class
