Imports System.IO
Imports System.Net
Imports System.Xml
Imports MELVANIA.Core.Output

Namespace MELVANIA.Output.TwitPic.TwitPicApi

    ''' <summary>
    ''' Client for TwitPic's upload API with a Twitter user name and password: one multipart/form-data POST of
    ''' media (the image), username, password and message to uploadAndPost. The XML answer (rsp) holds the image's
    ''' URL (mediaurl), or an error (err code, msg); code 1001 is a wrong user name or password.
    ''' </summary>
    Public Class TwitPicClient

        Public Enum LoginResult
            Success
            InvalidLogin
            FatalError
        End Enum

        ''' <summary>
        ''' The API's address. The app setting "TwitPicApiUrl" of the host's configuration points it at another
        ''' server (such as the stand-in on this machine); a host or test may also set it.
        ''' </summary>
        Public Shared API_URL As String = If(System.Configuration.ConfigurationManager.AppSettings("TwitPicApiUrl"), "http://twitpic.com/api/")

        Private Const ERROR_INVALID_LOGIN As String = "1001"

        Public Shared Function UploadImage(ByVal objProxy As WebProxy, ByVal strUserName As String, ByVal strPassword As String, ByVal strMessage As String, ByVal objOutputImageFormat As OutputImageFormat, ByRef strItemUrl As String, ByRef strErrorMessage As String) As LoginResult
            Dim strBoundary As String = "----------" & DateTime.Now.Ticks.ToString("x")
            Dim objHttpWebRequest As HttpWebRequest = CType(WebRequest.Create(API_URL & "uploadAndPost"), HttpWebRequest)
            objHttpWebRequest.Method = "POST"
            objHttpWebRequest.ContentType = "multipart/form-data; boundary=" & strBoundary
            objHttpWebRequest.Proxy = objProxy

            Dim objAnswer As New XmlDocument
            Try
                Using objBody As New MemoryStream
                    WritePart(objBody, strBoundary, "media", "; filename=""" & objOutputImageFormat.FullFileName & """" & vbCrLf & "Content-Type: " & objOutputImageFormat.MimeType, objOutputImageFormat.ImageBytes)
                    WritePart(objBody, strBoundary, "username", String.Empty, Text.Encoding.UTF8.GetBytes(strUserName))
                    WritePart(objBody, strBoundary, "password", String.Empty, Text.Encoding.UTF8.GetBytes(strPassword))
                    WritePart(objBody, strBoundary, "message", String.Empty, Text.Encoding.UTF8.GetBytes(strMessage))
                    Dim bytEnd As Byte() = Text.Encoding.ASCII.GetBytes("--" & strBoundary & "--" & vbCrLf)
                    objBody.Write(bytEnd, 0, bytEnd.Length)

                    objHttpWebRequest.ContentLength = objBody.Length
                    Using objStream As Stream = objHttpWebRequest.GetRequestStream
                        objBody.WriteTo(objStream)
                    End Using
                End Using

                Using objResponse As WebResponse = objHttpWebRequest.GetResponse
                    Using objStream As Stream = objResponse.GetResponseStream
                        objAnswer.Load(objStream)
                    End Using
                End Using
            Catch ex As WebException
                strErrorMessage = ex.Message
                Return LoginResult.FatalError
            End Try

            If objAnswer.DocumentElement("mediaurl") IsNot Nothing Then
                strItemUrl = objAnswer.DocumentElement("mediaurl").InnerText
                Return LoginResult.Success
            End If

            Dim objError As XmlElement = objAnswer.DocumentElement("err")
            strErrorMessage = objError.GetAttribute("msg")
            If objError.GetAttribute("code") = ERROR_INVALID_LOGIN Then Return LoginResult.InvalidLogin
            Return LoginResult.FatalError
        End Function

        ''' <summary>
        ''' Writes one form-data part; strHeader follows the field name (the file name and content type of a file).
        ''' </summary>
        Private Shared Sub WritePart(ByVal objBody As Stream, ByVal strBoundary As String, ByVal strName As String, ByVal strHeader As String, ByVal bytValue As Byte())
            Dim bytHeader As Byte() = Text.Encoding.UTF8.GetBytes("--" & strBoundary & vbCrLf & "Content-Disposition: form-data; name=""" & strName & """" & strHeader & vbCrLf & vbCrLf)
            objBody.Write(bytHeader, 0, bytHeader.Length)
            objBody.Write(bytValue, 0, bytValue.Length)
            objBody.Write(New Byte() {13, 10}, 0, 2)
        End Sub

    End Class

End Namespace
