' Holds string settings grouped by section and stores them as XML: a settings root element, one
' child element per section and one grandchild element per setting. SetSetting and GetSetting work
' on the in-memory dictionary. SaveToXML and LoadFromXML convert that dictionary to and from text,
' and SaveToFile and LoadFromFile add disk access around them. LoadFromFile refreshes a .backup
' copy after each successful read. When a read fails it falls back to that copy, and then to an
' empty default file.
Imports System.IO
Imports System.Text
Imports System.Xml

Namespace MELVANIA.Core
Public Class SettingsValues

    ''' <summary>
    ''' The outer key is the section name and the inner key is the setting name; SetSetting creates
    ''' both levels on demand.
    ''' </summary>
    Private m_values As New Dictionary(Of String, Dictionary(Of String, String))

    Public Shared Function LoadFromFile(ByVal strFile As String) As SettingsValues

        Dim objSettings As SettingsValues = Nothing
        Dim strFileBackup As String = strFile & ".backup"
        Dim blnRestored As Boolean = False

        ' Each pass either loads the file and exits, or repairs the file on disk and tries again.
        ' It first copies the backup over the file once, then writes an empty settings file. A
        ' corrupt file loads on the second pass whether or not a backup exists. If the restored
        ' backup is also unreadable, defaults are written and loaded on the third pass.
        Do
            If File.Exists(strFile) Then
                Try
                    'Load settings file
                    Using objReader As New StreamReader(strFile)
                        objSettings = LoadFromXML(objReader.ReadToEnd)
                    End Using

                    'Create settings backup
                    File.Copy(strFile, strFileBackup, True)

                    'Exit do
                    Exit Do

                Catch ex As Exception
                    ' Any read or parse failure, including a missing settings element, is logged
                    ' and falls through to the recovery steps below.
                    LogHelper.WriteLog(ex)

                End Try

            End If

            'Try to restore backup and load it again
            If blnRestored = False AndAlso File.Exists(strFileBackup) Then
                File.Copy(strFileBackup, strFile, True)
                blnRestored = True

            Else
                'Backup not found. Reset settings to default.
                Dim objNewSettings As New SettingsValues
                objNewSettings.SaveToFile(strFile)

            End If
        Loop

        Return objSettings

    End Function

    Public Shared Function LoadFromXML(ByVal strXML As String) As SettingsValues

        Dim objSettings As New SettingsValues
        Dim objXML As New XmlDocument
        ' Setting the resolver to Nothing stops the parser from fetching external resources, such
        ' as DTDs the document references.
        objXML.XmlResolver = Nothing
        objXML.LoadXml(strXML)

        ' Only the first settings element is read. If it is missing, Item(0) returns Nothing and
        ' this loop throws. The __version attribute is ignored, and a setting name repeated within
        ' a section keeps its last value because SetSetting replaces earlier ones.
        For Each nodeSection As XmlNode In objXML.GetElementsByTagName("settings").Item(0).ChildNodes
            For Each nodeSetting As XmlNode In nodeSection.ChildNodes
                objSettings.SetSetting(nodeSection.Name, nodeSetting.Name, nodeSetting.InnerText)
            Next
        Next

        Return objSettings

    End Function

    Public Sub SaveToFile(ByVal strFile As String)

        'Create directory
        If Not Directory.Exists(Path.GetDirectoryName(strFile)) Then
            Directory.CreateDirectory(Path.GetDirectoryName(strFile))
        End If

        'Save to XML
        Dim strXML As String = SaveToXML()

        'Save to file
        Using stream As New StreamWriter(strFile, False, System.Text.Encoding.UTF8)
            stream.Write(strXML)
            stream.Flush()
            stream.Close()
        End Using

    End Sub

    Public Function SaveToXML() As String

        Dim strXML As String

        'Serialize
        Using mem As New MemoryStream()
            Using writer As New XmlTextWriter(mem, System.Text.Encoding.UTF8)
                'Write XML settings
                writer.Formatting = Formatting.Indented

                'Write start
                writer.WriteStartDocument()
                writer.WriteStartElement("settings")
                writer.WriteAttributeString("__version", ApplicationHelper.AppVersion.ToString)

                'Write settings
                For Each strSection As String In m_values.Keys
                    writer.WriteStartElement(strSection)
                    For Each strKey As String In m_values(strSection).Keys
                        writer.WriteElementString(strKey, m_values(strSection).Item(strKey))
                    Next
                    writer.WriteEndElement()
                Next

                'Write end
                writer.WriteEndElement()
                writer.WriteEndDocument()
                writer.Flush()
                ' The writer is flushed and the stream rewound so that the reader below sees the
                ' whole document from the start.
                mem.Position = 0

                'Return XML
                Using stream As StreamReader = New StreamReader(mem)
                    strXML = stream.ReadToEnd
                End Using

            End Using
        End Using

        Return strXML

    End Function

    Public Function GetSetting(ByVal strSection As String, ByVal strName As String, ByVal strDefaultValue As String) As String

        'Set value
        If SettingExists(strSection, strName) Then
            ' For example, if section "Output" holds Format=Jpeg, GetSetting("Output", "Format",
            ' "Png") returns "Jpeg", while an unknown name or section returns "Png".
            Return m_values(strSection).Item(strName)
        Else
            Return strDefaultValue
        End If

    End Function

    Public Sub SetSetting(ByVal strSection As String, ByVal strName As String, ByVal strValue As String)

        'Create section
        If Not m_values.ContainsKey(strSection) Then
            m_values.Add(strSection, New Dictionary(Of String, String))
        End If

        'Remove old value
        If m_values(strSection).ContainsKey(strName) Then
            ' Removing the old entry before adding replaces the value, because Dictionary.Add
            ' throws on a key that already exists.
            m_values(strSection).Remove(strName)
        End If

        'Add new value
        m_values(strSection).Add(strName, strValue)

    End Sub

    Public Function SettingExists(ByVal strSection As String, ByVal strName As String) As Boolean

        If m_values.ContainsKey(strSection) AndAlso m_values(strSection).ContainsKey(strName) Then Return True Else Return False

    End Function

End Class
End Namespace
