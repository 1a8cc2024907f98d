Imports System.Net
Imports Xml = System.Xml

Namespace MELVANIA.Core
''' <summary>
''' Parsed incoming datagram holding the message Id, the sender endpoint and string parameters keyed
''' by Id.
''' </summary>
Public Class MessageReceive
#Region "Members"
    Private mMessageID As String
    Private mFromEndPoint As IPEndPoint

    'Params array
    Dim m_ObjectParams As System.Collections.Generic.Dictionary(Of String, String)
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Instantiates class
    ''' </summary>
    Sub New(ByVal strMessageID As String, ByVal objFromEndPoint As IPEndPoint)
        'Assign values
        Me.mMessageID = strMessageID
        Me.mFromEndPoint = objFromEndPoint

        'Create params array
        Me.m_ObjectParams = New Dictionary(Of String, String)
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Gets Message ID
    ''' </summary>
    Public ReadOnly Property MessageID() As String
        Get
            Return mMessageID
        End Get
    End Property

    ''' <summary>
    ''' Gets sender endPoint
    ''' </summary>
    Public ReadOnly Property FromEndPoint() As IPEndPoint
        Get
            Return Me.mFromEndPoint
        End Get
    End Property
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Gets value.
    ''' </summary>
    ''' <param name="strName">Value ID</param>
    ''' <param name="strDefaultValue">Value to be returned if no value</param>
    ''' <returns>Requested value</returns>
    Public Function GetValue(ByVal strName As String, ByVal strDefaultValue As String) As String
        Dim objValue As String = String.Empty

        If Me.m_ObjectParams.TryGetValue(strName, objValue) = True Then
            Return objValue
        Else
            Return strDefaultValue
        End If
    End Function

    Public Function GetValues() As Dictionary(Of String, String)
        ' Returns a copy, so callers cannot change this message's parameters.
        Return New Dictionary(Of String, String)(Me.m_ObjectParams)
    End Function

    ''' <summary>
    ''' Creates object from xml
    ''' </summary>
    Public Shared Function GetMesageFromXml(ByVal strXml As String, ByVal objFromEndPoint As IPEndPoint) As MessageReceive
        'Create XmlDocument
        Dim xDoc As New Xml.XmlDocument
        ' Without a resolver the parser fetches no external DTDs or entities named in a datagram.
        xDoc.XmlResolver = Nothing
        ' Expects the shape GetMesageXml writes. A missing Id or Params element makes the lookups
        ' below throw, and Receive then drops the datagram. GetElementsByTagName takes the first
        ' match anywhere in the document.
        xDoc.LoadXml(strXml)

        'Create message
        Dim objMessage As New MessageReceive(xDoc.GetElementsByTagName("Id")(0).InnerText, objFromEndPoint)

        'Add params
        Dim xParams As Xml.XmlNode = xDoc.GetElementsByTagName("Params")(0)
        For Each xParam As Xml.XmlNode In xParams.ChildNodes
            ' Every child of Params needs an Id attribute. A repeated Id makes Add throw, which
            ' loses the whole message.
            objMessage.m_ObjectParams.Add(xParam.Attributes("Id").Value, xParam.InnerText)
        Next

        'Return message
        Return objMessage
    End Function
#End Region
End Class
End Namespace
