' Collects a message ID and named string values, then GetMesageXml turns them into XML text. The
' text has a Message root holding an Id element and a Params element, with one Param child per
' value keyed by an Id attribute. These are the same element and attribute names that
' MessageReceive.GetMesageFromXml reads back, and MessageEngine.SendMessage sends the text as one
' UDP datagram.
Imports Xml = System.Xml

Namespace MELVANIA.Core
Public Class MessageSend
#Region "Features / Members"
    Private _mMessageID As String

    'Params array
    Dim m_ObjectParams As Dictionary(Of String, String)
#End Region

#Region "Constructor - Destructor"
    Sub New(ByVal strMessageID As String)
        'Assign values
        Me._mMessageID = strMessageID

        'Create params array
        Me.m_ObjectParams = New Dictionary(Of String, String)()
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Gets Message ID
    ''' </summary>
    Public ReadOnly Property MessageID() As String
        Get
            Return Me._mMessageID
        End Get
    End Property
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Adds new value to object.
    ''' </summary>
    ''' <param name="strValueID">Value name</param>
    ''' <param name="strValue">Value</param>
    ''' <remarks>Values are added as string!</remarks>
    Public Sub AddValue(ByVal strValueID As String, ByVal strValue As String)
        ' Dictionary.Add throws ArgumentException on a duplicate name and ArgumentNullException on
        ' a Nothing name, so each value name can be added only once per message.
        Me.m_ObjectParams.Add(strValueID, strValue)
    End Sub
    ''' <summary>
    ''' Gets value.
    ''' </summary>
    ''' <param name="strName">Value ID</param>
    ''' <param name="strDefaultValue">Value to be returned if no value</param>
    ''' <returns>Requested value</returns>
    Public Function GetValue(ByVal strName As String, ByVal strDefaultValue As String) As String
        Dim objValue As String = String.Empty

        ' The default comes back only when the name was never added; a stored value, even an empty
        ' one, is returned as it is.
        If Me.m_ObjectParams.TryGetValue(strName, objValue) = True Then
            Return objValue
        Else
            Return strDefaultValue
        End If
    End Function

    Public Shared Function GetMesageXml(ByVal objMessage As MessageSend) As String
        'Create Xml
        Dim objXmlDocument As New Xml.XmlDocument
        objXmlDocument.AppendChild(objXmlDocument.CreateXmlDeclaration("1.0", "UTF-8", String.Empty))
        Dim objXmlRoot As Xml.XmlNode = objXmlDocument.AppendChild(objXmlDocument.CreateElement("Message"))

        Dim objXmlMessageID As Xml.XmlNode = objXmlRoot.AppendChild(objXmlDocument.CreateElement("Id"))
        objXmlMessageID.InnerText = objMessage.MessageID

        Dim objXmlParams As Xml.XmlNode = objXmlRoot.AppendChild(objXmlDocument.CreateElement("Params"))

        ' Params follow the dictionary's key enumeration order. Setting InnerText escapes markup,
        ' so a value such as "a<b" is stored as text rather than parsed as XML.
        For Each strKey As String In objMessage.m_ObjectParams.Keys
            Dim objXmlPram As Xml.XmlNode = objXmlParams.AppendChild(objXmlDocument.CreateElement("Param"))

            Dim xItemID As Xml.XmlAttribute = objXmlDocument.CreateAttribute("Id")
            xItemID.Value = strKey

            objXmlPram.Attributes.Append(xItemID)
            objXmlPram.InnerText = objMessage.m_ObjectParams(strKey)
        Next

        'Return values
        Return objXmlDocument.InnerXml
    End Function
#End Region
End Class
End Namespace
