' Deserializes JSON text, or a whole web response body, into a data-contract type T using
' DataContractJsonSerializer.
Imports System.Runtime.Serialization.Json

Namespace MELVANIA.Output.Outputs
    Public Class JsonHelper

        Public Shared Function FromJson(Of T)(ByVal strJsonText As String) As T
            Dim objJsonDC As DataContractJsonSerializer
            objJsonDC = New DataContractJsonSerializer(GetType(T))

            ' The string is encoded as UTF-16 bytes, which the JSON reader recognises, so the text
            ' reaches the serializer without loss.
            Using objMS As New IO.MemoryStream(System.Text.Encoding.Unicode.GetBytes(strJsonText))
                ' ReadObject returns Object, and it is converted to T on return.
                Return objJsonDC.ReadObject(objMS)
            End Using
        End Function

        Public Shared Function FromJson(Of T)(ByVal objResponse As System.Net.WebResponse) As T
            Dim objJsonDC As DataContractJsonSerializer
            Dim strResponse As String

            ' Reads the whole response body into memory before parsing begins.
            Using sr As New IO.StreamReader(objResponse.GetResponseStream)
                strResponse = sr.ReadToEnd
            End Using

            Dim objSettings As New DataContractJsonSerializerSettings
            ' Lets dictionaries be read from plain JSON objects such as the Jira "errors" map,
            ' instead of arrays of key/value pairs.
            objSettings.UseSimpleDictionaryFormat = True

            objJsonDC = New DataContractJsonSerializer(GetType(T), objSettings)
            Using objMS As New IO.MemoryStream(System.Text.Encoding.Unicode.GetBytes(strResponse))
                Return objJsonDC.ReadObject(objMS)
            End Using
        End Function
    End Class
End Namespace
