Imports MELVANIA.Core.Output

Public Class CoreLibraryTests

    Public Sub New()
        BehindLicense.Enter()
    End Sub

    <Fact>
    Public Sub CryptHelper_RoundTrip_AndForeignTextGivesEmpty()
        Dim strEncrypted As String = CryptHelper.Encrypt("s3cret pässword")

        Assert.NotEqual("s3cret pässword", strEncrypted)
        Assert.Equal("s3cret pässword", CryptHelper.Decrypt(strEncrypted))
        Assert.Equal("", CryptHelper.Decrypt("not encrypted"))
    End Sub

    <Fact>
    Public Sub OutputHelper_FileNameForEachType()
        Assert.Equal("shot", OutputHelper.GetOutputFileName(enumFileNameType.FixedText, "shot", "title"))
        Assert.Equal("My title", OutputHelper.GetOutputFileName(enumFileNameType.ImageTitle, "shot", "My/ title#"))
        Assert.Equal(Date.Now.ToString("yyyy"), OutputHelper.GetOutputFileName(enumFileNameType.DateTimeFormat, "yyyy", "title"))
        Assert.Matches("^[0-9a-f]{32}$", OutputHelper.GetOutputFileName(enumFileNameType.RandomText, "shot", "title"))
        Assert.Equal("(" & LanguageRecources.Instance.GetText("FILE_NAME_EMPTY") & ")", OutputHelper.GetValidFileName("/" & ChrW(0) & "#"))
    End Sub

    <Fact>
    Public Sub LanguageRecources_CurrentLanguage_EnglishFallback_MissingKey()
        Dim objLanguage As New LanguageRecources()
        objLanguage.SetLanguage("de")

        Assert.Equal("de", objLanguage.CurrentLanguageID)
        Assert.Equal("Fixed text", objLanguage.GetText("Фиксиран текст"))
        Assert.Equal("[no such key]", objLanguage.GetText("no such key"))
        objLanguage.SetLanguage("xx")
        Assert.Equal("en", objLanguage.CurrentLanguageID)
    End Sub

    <Theory>
    <InlineData(enumImageFormat.Png, "image/png", ".png", &H89)>
    <InlineData(enumImageFormat.Jpeg, "image/jpeg", ".jpg", &HFF)>
    <InlineData(enumImageFormat.Gif, "image/gif", ".gif", &H47)>
    <InlineData(enumImageFormat.Bmp, "image/bmp", ".bmp", &H42)>
    Public Sub OutputImageFormat_BytesMimeTypeExtension(intFormat As enumImageFormat, strMimeType As String, strExtension As String, intFirstByte As Integer)
        Using objImage As New Bitmap(20, 10)
            Dim objFormat As New OutputImageFormat(objImage, "shot", intFormat, 80)

            Assert.Equal(strMimeType, objFormat.MimeType)
            Assert.Equal("shot" & strExtension, objFormat.FullFileName)
            Assert.Equal(intFirstByte, CInt(objFormat.ImageBytes(0)))
        End Using
    End Sub

    <Fact>
    Public Sub LoginHelper_FixedCredentials_IntegratedAuthentication_LoginFailedClearsPassword()
        Dim objFixed As New LoginHelper(Nothing, New LoginCredentials(enumLoginType.FixedCredentials, "anna", "pw"))
        Assert.True(objFixed.Login())
        Assert.Equal("anna", objFixed.UserName)
        Assert.Equal("pw", objFixed.Password)
        Assert.False(objFixed.UseIntegratedAuthentication)

        objFixed.LoginFailed()
        Assert.Equal("anna", objFixed.UserName)
        Assert.Equal("", objFixed.Password)

        Dim objIntegrated As New LoginHelper(Nothing, New LoginCredentials(enumLoginType.IntegratedAuthentication, "", ""))
        Assert.True(objIntegrated.Login())
        Assert.True(objIntegrated.UseIntegratedAuthentication)
    End Sub

    <Fact>
    Public Sub GuardedClass_RefusedAtRunTimeWithoutLicense()
        Dim objSetup As AppDomainSetup = AppDomain.CurrentDomain.SetupInformation
        objSetup.ApplicationBase = IO.Path.GetDirectoryName(GetType(CoreLibraryTests).Assembly.Location)
        Dim objDomain As AppDomain = AppDomain.CreateDomain("runtime", Nothing, objSetup)
        Try
            Dim objError As Exception = Assert.ThrowsAny(Of Exception)(Sub() objDomain.DoCallBack(AddressOf UseCryptHelper))
            Assert.IsType(Of ComponentModel.LicenseException)(objError.InnerException)
        Finally
            AppDomain.Unload(objDomain)
        End Try
    End Sub

    Private Shared Sub UseCryptHelper()
        CryptHelper.Encrypt("text")
    End Sub

End Class
