Imports System.ComponentModel
Imports System.IO
Imports System.Security.Cryptography

Namespace MELVANIA.Core

''' <summary>
''' Предоставляет методы для шифрования и расшифровки строк
''' </summary>
<LicenseProvider(GetType(Licensing2.LicenseKeyProvider))>
Public Class CryptHelper

	''' <summary>
	''' Runs once before the class is first used; if license validation throws, neither Encrypt nor
	''' Decrypt can run.
	''' </summary>
	Shared Sub New()
		LicenseManager.Validate(GetType(CryptHelper))
	End Sub


	''' <summary>
	''' Расшифровывает строку
	''' </summary>
	''' <param name="strText">Зашифрованная строка в формате Base64</param>
	Public Shared Function Decrypt(ByVal strText As String) As String

		' Any failure, such as input that is not valid Base64 or will not decrypt with this key,
		' is logged and gives an empty string, so callers cannot tell it from empty plaintext.
		Try
			Dim objRijndael As New RijndaelManaged
			objRijndael.BlockSize = 128
			objRijndael.KeySize = 128

			Dim objMemoryStream As New MemoryStream(Convert.FromBase64String(strText))

			Dim bytKey As Byte() = Nothing
			Dim bytIV As Byte() = Nothing
			' Uses the same key and IV as Encrypt, so only text produced by Encrypt round-trips.
			GetKeyAndIV(bytKey, bytIV)

			Dim objDecryptor As ICryptoTransform = objRijndael.CreateDecryptor(bytKey, bytIV)
			objMemoryStream.Position = 0

			Dim objCryptoStream As New CryptoStream(objMemoryStream, objDecryptor, CryptoStreamMode.Read)
			Dim objReader As New StreamReader(objCryptoStream)

			' StreamReader falls back to UTF-8 when there is no byte order mark, which matches the
			' StreamWriter default used in Encrypt.
			Return objReader.ReadToEnd()

		Catch ex As Exception
			LogHelper.WriteLog(ex)
			Return ""
		End Try

	End Function


	''' <summary>
	''' Шифрует строку
	''' </summary>
	''' <param name="strText">Строка для шифрования</param>
	''' <returns>Зашифрованная строка в формате Base64</returns>
	Public Shared Function Encrypt(ByVal strText As String) As String

		Try
			Dim objRijndael As New RijndaelManaged
			objRijndael.BlockSize = 128
			objRijndael.KeySize = 128

			Dim objMemoryStream As New MemoryStream

			Dim bytKey As Byte() = Nothing
			Dim bytIV As Byte() = Nothing
			GetKeyAndIV(bytKey, bytIV)

			Dim objEncryptor As ICryptoTransform = objRijndael.CreateEncryptor(bytKey, bytIV)
			Dim objCryptoStream As New CryptoStream(objMemoryStream, objEncryptor, CryptoStreamMode.Write)

			Dim objWriter As New StreamWriter(objCryptoStream)
			objWriter.Write(strText)
			objWriter.Flush()
			' The writer flush pushes buffered characters into the crypto stream, and
			' FlushFinalBlock pads and writes the last block, so 5 ASCII characters become 16
			' bytes, or 24 Base64 characters.
			objCryptoStream.FlushFinalBlock()

			' VB array bounds are upper indexes, hence Length - 1; writing left the position at
			' the end, so it is rewound before reading.
			Dim bytResult(CInt(objMemoryStream.Length) - 1) As Byte
			objMemoryStream.Position = 0
			objMemoryStream.Read(bytResult, 0, bytResult.Length)

			Return Convert.ToBase64String(bytResult)

		Catch ex As Exception
			LogHelper.ErrorHandler(ex)
			Return ""
		End Try

	End Function


	''' <summary>
	''' Возвращает ключ и вектор инициализации
	''' </summary>
	Private Shared Sub GetKeyAndIV(ByRef bytKey As Byte(), ByRef bytIV As Byte())

		' Guid.ToByteArray yields 16 bytes, matching the 128-bit KeySize and BlockSize.
		Dim objKeyGuid As New Guid("11111111-1111-1111-1111-111111111111")
		Dim objIVGuid As New Guid("22222222-2222-2222-2222-222222222222")

		bytKey = objKeyGuid.ToByteArray()
		bytIV = objIVGuid.ToByteArray()

	End Sub

End Class

End Namespace
