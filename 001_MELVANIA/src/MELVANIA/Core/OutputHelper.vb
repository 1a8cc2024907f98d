' GetOutputProxy turns the optional proxy interfaces an output may implement into a WebProxy.
' GetOutputFileName builds a name from the chosen naming mode, and its DateTimeFormat and
' ImageTitle modes pass through GetValidFileName to drop characters that file names may not
' contain.
Imports System.IO

Namespace MELVANIA.Core

	Public Class OutputHelper

		Public Shared Function GetOutputProxy(ByVal objOutput As MELVANIA.Output.IOutput) As System.Net.WebProxy

			' Nothing means no proxy: either the output lacks the proxy interface or its proxy is
			' switched off.
			If Not TypeOf objOutput Is IOutputProxy Then
				Return Nothing
			End If

			Dim objOutputWithProxy As IOutputProxy = CType(objOutput, IOutputProxy)

			If Not objOutputWithProxy.UseProxy Then
				Return Nothing
			End If

			Dim objProxy As New System.Net.WebProxy(objOutputWithProxy.ProxyAddress, objOutputWithProxy.ProxyPort)

			If TypeOf objOutput Is IOutputProxyWithAuthentication Then

				Dim objOutputProxyWithAuthentication As IOutputProxyWithAuthentication = CType(objOutput, IOutputProxyWithAuthentication)

				' Credentials are set only when the output implements the authentication interface
				' and enables it; otherwise the proxy carries no credentials.
				If objOutputProxyWithAuthentication.ProxyUseAuthentication Then
					objProxy.Credentials = New System.Net.NetworkCredential(objOutputProxyWithAuthentication.ProxyUserName, objOutputProxyWithAuthentication.ProxyPassword)
				End If

			End If

			Return objProxy

		End Function

		Public Shared Function GetOutputFileName(ByVal intFileNameType As enumFileNameType, ByVal strFileNameValue As String, ByVal strImageTitle As String) As String

			Select Case intFileNameType
				Case enumFileNameType.FixedText
					Return strFileNameValue
				Case enumFileNameType.DateTimeFormat
					Return GetFormattedValidFileName(Date.Now, strFileNameValue)
                Case enumFileNameType.RandomText
                    ' A Guid without its hyphens gives 32 hexadecimal characters.
                    Return Guid.NewGuid.ToString.Replace("-", "")
                Case enumFileNameType.ImageTitle
                    Return GetValidFileName(strImageTitle)
                Case Else
                    Return String.Empty
            End Select

		End Function


		Public Shared Function GetFormattedValidFileName(ByVal objExpression As Object, ByVal strFormat As String) As String

			Dim strFormattedValue As String = String.Empty

			Try
				' If the VB Format call throws, the value's own ToString is used instead. A
				' Nothing value leaves the empty string, which GetValidFileName replaces with the
				' placeholder.
				strFormattedValue = Format(objExpression, strFormat)
			Catch ex As Exception
				If Not IsNothing(objExpression) Then
					strFormattedValue = objExpression.ToString
				End If
			End Try

			Return GetValidFileName(strFormattedValue)

		End Function

		Public Shared Function GetValidFileName(ByVal strFileName As String) As String

			Dim objChar As Char
			' Removes each character the platform forbids in file names, such as '/' and ':' from
			' a date pattern. strFileName must not be Nothing, because Replace is called on it.
			For Each objChar In System.IO.Path.GetInvalidFileNameChars
				strFileName = strFileName.Replace(objChar, "")
			Next

            strFileName = strFileName.Replace("#", "")

            ' An empty result becomes a localized placeholder in parentheses, so the returned name
            ' is never empty.
            If String.IsNullOrEmpty(strFileName) Then
                Return "(" & LanguageRecources.Instance.GetText("FILE_NAME_EMPTY") & ")"
            Else
                Return strFileName
            End If

        End Function

		Public Shared Function GetDefaultFileNameText() As String
			Return "Bildschirmfoto"
		End Function

		Public Shared Function GetDefaultFileNameDateTimeFormat() As String
			' When this is used as the format for GetFormattedValidFileName, separators such as
			' ':' from the time pattern are stripped afterwards.
			Return Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern & "_" & Globalization.CultureInfo.CurrentCulture.DateTimeFormat.LongTimePattern
		End Function

	End Class

End Namespace
