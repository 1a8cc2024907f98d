Imports System.IO
Imports System.Net
Imports System.Threading
Imports MELVANIA.Core.Output
Imports MELVANIA.Output

''' <summary>
''' The core library's own calls, as the program that uses the library calls them.
''' </summary>
Public Class CoreCallsTests

    Private ReadOnly m_strAppDataPath As String

    Public Sub New()
        ' BehindLicense.Enter sets the design-time licence context and creates one temporary app
        ' data folder on its first call only, so all tests here share that folder.
        m_strAppDataPath = BehindLicense.Enter()
    End Sub

    <Fact>
    Public Sub Licence_StandInRefuses_DeactivationDeletesFile_GermanUnlockRequest()
        Dim strData As String = Path.Combine(m_strAppDataPath, "server-" & Guid.NewGuid.ToString("N"))
        Dim objServer As StandInServer.StandInServer = Nothing
        Dim strBaseUrl As String = StandIn.StartServer(strData, "user", "password", objServer)
        ' The language setting outlives this test, so the current one is kept and set again in
        ' Finally after the switch to German.
        Dim strLanguage As String = LanguageRecources.Instance.CurrentLanguageID
        Try
            ApplicationHelper.SHAREDSERVICES_URL = strBaseUrl & "/SharedServices.asmx"

            ' The activation message must carry the installation ID with the third argument, p1,
            ' appended directly.
            Assert.Contains("<InstallationID>" & MessageFactory.MessageBuilder.GetInstallationID(False, True, False, False) & "p1</InstallationID>",
                            LicenseHelper.GetLicenseActivationMessage("Anna", "S-1", "p1"))
            Assert.Equal(LicenseHelper.enumActivationResult.LicenseNotAvailable, LicenseHelper.ActivateLicense("Anna", "S-1", "", False, "", 0, False, "", ""))
            Assert.False(File.Exists(LicenseHelper.LicenseFilePath))

            File.WriteAllText(LicenseHelper.LicenseFilePath, "<?xml version=""1.0""?><LicenseInfo><RegName>Anna</RegName><SerialID>S-1</SerialID><ActivationKey>K-9</ActivationKey></LicenseInfo>")
            Dim objInfo As LicenseHelper.LicenseInfo = Nothing
            Assert.True(LicenseHelper.GetLicenseInfo(LicenseHelper.LicenseFilePath, objInfo))
            Assert.Equal({"Anna", "S-1", "K-9"}, {objInfo.RegName, objInfo.SerialID, objInfo.ActivationKey})
            Assert.Equal(LicenseHelper.enumDeactivationResult.InvalidLicense, LicenseHelper.DeactivateLicense(LicenseHelper.LicenseFilePath, ""))
            Assert.False(File.Exists(LicenseHelper.LicenseFilePath))

            LanguageRecources.Instance.SetLanguage("de")
            Assert.False(LicenseHelper.RequestLicenseUnlock("Anna", "S-2", "anna@example.org", False, "", 0, False, "", ""))
            Assert.Contains(">German<", File.ReadAllText(Path.Combine(strData, "LicenseUnlockRequests", "S-2.xml")))
        Finally
            ' Finally runs even when an assertion fails, so the language is restored and the
            ' server is stopped before later tests.
            LanguageRecources.Instance.SetLanguage(strLanguage)
            objServer.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Licence_NoServer_NoConnection_FileStillDeleted()
        ' No server is started on this port, so every call to the shared services fails to
        ' connect.
        ApplicationHelper.SHAREDSERVICES_URL = "http://127.0.0.1:" & GetFreePort() & "/SharedServices.asmx"
        Dim strFile As String = Path.Combine(m_strAppDataPath, "other.lic")
        File.WriteAllText(strFile, "<?xml version=""1.0""?><LicenseInfo><RegName>Anna</RegName></LicenseInfo>")

        ' Without a connection, activation gives NoConnection and deactivation NoConnectioon (the
        ' enum's own spelling), yet the licence file is deleted all the same, and an unlock
        ' request returns False.
        Assert.Equal(LicenseHelper.enumActivationResult.NoConnection, LicenseHelper.ActivateLicense("Anna", "S-1", "", False, "", 0, False, "", ""))
        Assert.Equal(LicenseHelper.enumDeactivationResult.NoConnectioon, LicenseHelper.DeactivateLicense(strFile, ""))
        Assert.False(File.Exists(strFile))
        Assert.False(LicenseHelper.RequestLicenseUnlock("Anna", "S-1", "anna@example.org", False, "", 0, False, "", ""))
    End Sub

    <Fact>
    Public Sub MessageEngine_TwoEnginesOnThisMachineExchangeAMessage()
        Dim intPortA As Integer = GetFreePort()
        Dim intPortB As Integer = GetFreePort()
        Dim objReceived As MessageReceive = Nothing
        ' The handler stores the message and sets this event; the test waits up to five seconds
        ' for it and reads objReceived only after both engines are disposed.
        Dim objDone As New ManualResetEvent(False)

        Using objEngineA As New MessageEngine(intPortA), objEngineB As New MessageEngine(intPortB)
            AddHandler objEngineB.MessageReceived, Sub(sender, e)
                                                       objReceived = e.Message
                                                       objDone.Set()
                                                   End Sub
            Dim objMessage As New MessageSend(MessageEngine.MESSAGE_LICENSE_ACTIVATION_REQUEST)
            ' The ampersand and angle brackets must be escaped in transit and come back unchanged.
            objMessage.AddValue("RegName", "Anna & <Co>")
            objMessage.AddValue("SerialID", "S-1")
            objEngineA.SendMessage("127.0.0.1", intPortB, objMessage)

            Assert.True(objDone.WaitOne(5000))
        End Using
        Assert.Equal(MessageEngine.MESSAGE_LICENSE_ACTIVATION_REQUEST, objReceived.MessageID)
        ' The received sender port equals A's own port, so A sends from the port it listens on.
        Assert.Equal(intPortA, objReceived.FromEndPoint.Port)
        Assert.Equal("Anna & <Co>", objReceived.GetValue("RegName", ""))
        Assert.Equal("S-1", objReceived.GetValue("SerialID", ""))
        ' A value that was never sent gives the default passed to GetValue.
        Assert.Equal("none", objReceived.GetValue("Email", "none"))
    End Sub

    <Fact>
    Public Sub SettingsValues_SaveLoad_BrokenFileRestoredFromBackup_DefaultsWhenBothBroken()
        Dim strFile As String = Path.Combine(m_strAppDataPath, "Settings-" & Guid.NewGuid.ToString("N"), "settings.xml")
        ' The settings folder does not exist yet; loading a missing file gives empty settings, so
        ' the default en comes back.
        Dim objSettings As SettingsValues = SettingsValues.LoadFromFile(strFile)
        Assert.Equal("en", objSettings.GetSetting("General", "Language", "en"))

        objSettings.SetSetting("General", "Language", "de")
        objSettings.SetSetting("Output", "Url", "http://127.0.0.1/?a=1&b=<2>")
        ' Saving and loading again must keep a value with & and <, both special in XML, unchanged.
        objSettings.SaveToFile(strFile)
        objSettings = SettingsValues.LoadFromFile(strFile)
        Assert.Equal("http://127.0.0.1/?a=1&b=<2>", objSettings.GetSetting("Output", "Url", ""))

        ' The truncated XML can't be parsed, so loading falls back to the backup (the file name
        ' plus .backup) from the earlier save and still finds de; a second load must do the same,
        ' so the first fallback spoiled nothing it reads.
        File.WriteAllText(strFile, "<settings><General>")
        Assert.Equal("de", SettingsValues.LoadFromFile(strFile).GetSetting("General", "Language", "en"))
        Assert.Equal("de", SettingsValues.LoadFromFile(strFile).GetSetting("General", "Language", "en"))

        File.WriteAllText(strFile, "<settings><General>")
        ' When both the file and its backup are broken, loading gives empty settings and the
        ' default en.
        File.WriteAllText(strFile & ".backup", "broken")
        Assert.Equal("en", SettingsValues.LoadFromFile(strFile).GetSetting("General", "Language", "en"))
    End Sub

    <Fact>
    Public Sub TempFileHelper_CleanTempPath_DeletesOnlyFilesOlderThanAnHour()
        Dim strOld As String = Path.Combine(TempFileHelper.GetTempPath(), Guid.NewGuid.ToString("N") & ".png")
        Dim strNew As String = Path.Combine(TempFileHelper.GetTempPath(), Guid.NewGuid.ToString("N") & ".png")
        File.WriteAllText(strOld, "old")
        File.WriteAllText(strNew, "new")
        ' Mono reports the earlier of the change and the write time as the creation time.
        File.SetCreationTimeUtc(strOld, Date.UtcNow.AddHours(-2))
        ' Setting the write time as well as the creation time makes the file two hours old
        ' whichever time is read; CleanTempPath must delete it and keep the brand new one.
        File.SetLastWriteTimeUtc(strOld, Date.UtcNow.AddHours(-2))

        TempFileHelper.CleanTempPath()

        Assert.False(File.Exists(strOld))
        Assert.True(File.Exists(strNew))
    End Sub

    <Fact>
    Public Sub ImageHelper_SaveLoad_Base64_AreaFit_GrayscaleAndBlurWithinArea()
        Using objImage As New Bitmap(40, 20)
            Using objGraphics As Graphics = Graphics.FromImage(objImage)
                objGraphics.Clear(Color.Red)
                objGraphics.FillRectangle(Brushes.Blue, 0, 0, 10, 20)
            End Using
            Dim strFile As String = Path.Combine(TempFileHelper.GetTempPath(), Guid.NewGuid.ToString("N") & ".jpg")
            ' A 40x20 image, red with a blue band in columns 0 to 9, serves every check below;
            ' JPEG at quality 90 is lossy, so the red area is only checked for R above 240, while
            ' the size must match exactly.
            ImageHelper.SaveImageToFile(objImage, strFile, enumImageFormat.Jpeg, 90)
            Dim objLoaded As Bitmap = ImageHelper.LoadImageFromFile(strFile)
            Assert.Equal(objImage.Size, objLoaded.Size)
            Assert.True(objLoaded.GetPixel(30, 10).R > 240)

            ' PNG through Base64 is lossless, so the blue pixel must come back exact; GetImageArea
            ' cuts out 10 by 10 from x 30.
            Dim objBack As Bitmap = ImageHelper.Base64ToImage(ImageHelper.ImageToBase64(objImage, Imaging.ImageFormat.Png))
            Assert.Equal(Color.Blue.ToArgb, objBack.GetPixel(5, 10).ToArgb)
            Assert.Equal(New Size(10, 10), ImageHelper.GetImageArea(objImage, New Rectangle(30, 0, 10, 10)).Size)

            ' Fitting 40x20 into 20x20 keeps the aspect ratio: the picture becomes 20x10 with
            ' transparent rows above it, so (10,2) is transparent and (15,10), taken from x 30 of
            ' the original, is red.
            Dim objFitted As Bitmap = ImageHelper.FitImage(objImage, New Size(20, 20))
            Assert.Equal(0, objFitted.GetPixel(10, 2).A)
            Assert.Equal(Color.Red.ToArgb, objFitted.GetPixel(15, 10).ToArgb)

            ' Grayscale changes only x 20 to 39: pure red becomes 76, which fits a luminance
            ' weight of 0.299 for red (255 × 0.299 ≈ 76), while x 15 outside stays red.
            Dim objGray As Bitmap = ImageHelper.Grayscale(objImage, New Rectangle(20, 0, 20, 20))
            Assert.Equal(Color.FromArgb(76, 76, 76).ToArgb, objGray.GetPixel(30, 10).ToArgb)
            Assert.Equal(Color.Red.ToArgb, objGray.GetPixel(15, 10).ToArgb)
            ' Blurring the left half with 2 mixes the colours across the border at x 10, so that
            ' pixel has both red and blue; x 30 lies outside the area and stays red.
            Dim objBlurred As Bitmap = ImageHelper.Blur(objImage, New Rectangle(0, 0, 20, 20), 2)
            Assert.True(objBlurred.GetPixel(10, 10).R > 0 AndAlso objBlurred.GetPixel(10, 10).B > 0)
            Assert.Equal(Color.Red.ToArgb, objBlurred.GetPixel(30, 10).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub ImageHelper_FlipHorizontalyAndVerticaly_MirrorTheAreaOnly()
        Using objImage As New Bitmap(60, 40)
            Using objGraphics As Graphics = Graphics.FromImage(objImage)
                objGraphics.Clear(Color.White)
                objGraphics.FillRectangle(Brushes.Blue, 0, 0, 10, 40)
                objGraphics.FillRectangle(Brushes.Red, 20, 10, 8, 8)
            End Using
            ' The area x 20 to 39, y 10 to 29 is centred in the 60x40 image, so mirroring inside
            ' it maps x to 59 - x and y to 39 - y; the loop's formula holds only for a centred
            ' area.
            Dim objArea As New Rectangle(20, 10, 20, 20)
            Dim objFlippedX As Bitmap = ImageHelper.FlipHorizontaly(objImage, objArea)
            Dim objFlippedY As Bitmap = ImageHelper.FlipVerticaly(objImage, objArea)
            ' Every pixel is compared: inside the area it must come from the mirrored position,
            ' outside it must be unchanged.
            For intX As Integer = 0 To 59
                For intY As Integer = 0 To 39
                    Dim blnInside As Boolean = objArea.Contains(intX, intY)
                    Assert.Equal(objImage.GetPixel(If(blnInside, 59 - intX, intX), intY).ToArgb, objFlippedX.GetPixel(intX, intY).ToArgb)
                    Assert.Equal(objImage.GetPixel(intX, If(blnInside, 39 - intY, intY)).ToArgb, objFlippedY.GetPixel(intX, intY).ToArgb)
                Next
            Next
            ' The red square's columns 20 to 27 land at 32 to 39 after the horizontal flip, so
            ' (36,13) is red.
            Assert.Equal(Color.Red.ToArgb, objFlippedX.GetPixel(36, 13).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub GDIHelper_ListHelper_SizesColoursAndNumbering()
        ' FitSize keeps the aspect ratio: 200x100 into 50x50 gives 50x25, and the upright case
        ' 25x50.
        Assert.Equal(New Size(50, 25), GDIHelper.FitSize(New Size(200, 100), New Size(50, 50)))
        Assert.Equal(New Size(25, 50), GDIHelper.FitSize(New Size(100, 200), New Size(50, 50)))
        ' A rectangle with negative width and height is turned round: from 10,10 back by 5 gives
        ' 5,5 with size 5x5.
        Assert.Equal(New Rectangle(5, 5, 5, 5), GDIHelper.GetAbsRect(New Rectangle(10, 10, -5, -5)))
        ' The alphas fit a transparency in percent clamped to 0 to 255: 50 gives 127.5, rounded to
        ' 128; 150 would fall below 0 and gives 0; -1 would exceed 255 and gives 255.
        Assert.Equal({128, 0, 255}, {GDIHelper.GetColor(Color.Red, 50).A, GDIHelper.GetColor(Color.Red, 150).A, GDIHelper.GetColor(Color.Red, -1).A})
        ' All screens together have the primary screen's size only on a machine with one screen,
        ' which this check expects.
        Assert.Equal(Screen.PrimaryScreen.Bounds.Size, GDIHelper.GetAllScreensBounds().Size)

        ' Letters count on as spreadsheet columns do: 26 is Z, 27 AA, 52 AZ, and 703 (26 + 676 +
        ' 1) the first three-letter value AAA.
        Assert.Equal({"A", "Z", "AA", "AZ", "AAA"}, {ListHelper.GetCharValue(1), ListHelper.GetCharValue(26), ListHelper.GetCharValue(27), ListHelper.GetCharValue(52), ListHelper.GetCharValue(703)})
        ' Roman numerals use the subtractive pairs, 1994 as M CM XC IV and 4 as IV; 0 has no
        ' numeral and gives an empty string.
        Assert.Equal({"MCMXCIV", "IV", ""}, {ListHelper.GetRomanValue(1994), ListHelper.GetRomanValue(4), ListHelper.GetRomanValue(0)})
    End Sub

    <Fact>
    Public Sub LogHelper_WriteLog_AppendsToTodaysFileUnderAppDataPath()
        Dim strText As String = "log entry " & Guid.NewGuid.ToString("N")
        LogHelper.WriteLog(strText)
        LogHelper.WriteLog(New InvalidOperationException(strText & " failed"))

        ' The log is one text file per day, named yyyyMMdd.txt, under LogFiles in the app data
        ' path from BehindLicense; the GUID keeps these entries from matching earlier text.
        Dim strLog As String = File.ReadAllText(Path.Combine(m_strAppDataPath, "LogFiles", Format(Now, "yyyyMMdd") & ".txt"))
        ' A text entry is followed by the version line, 1.0 as given to InitApplication; an
        ' exception entry starts with its type name followed by its message.
        Assert.Contains(strText & Environment.NewLine & "Version: 1.0", strLog)
        Assert.Contains("System.InvalidOperationException" & Environment.NewLine & strText & " failed", strLog)
    End Sub

    ''' <summary>
    ''' Runs objWork on a worker thread while a main form runs its message loop, as in the program.
    ''' </summary>
    Private Shared Sub RunBesideMainForm(objWork As Action(Of Form))
        ' An exception from the worker is kept here and raised wrapped on the test thread at the
        ' end, so a failing assertion inside objWork fails the test.
        Dim objError As Exception = Nothing
        Dim objUIThread As New Thread(
            Sub()
                Using frmMain As New Form
                    AddHandler frmMain.Shown,
                        Sub()
                            ' The main form's context is registered before the worker starts, so
                            ' objWork always runs with it in place.
                            MainThreadHelper.SetUISyncronisationContext(frmMain, SynchronizationContext.Current)
                            Dim objWorker As New Thread(
                                Sub()
                                    Try
                                        objWork(frmMain)
                                    Catch ex As Exception
                                        objError = ex
                                    End Try
                                    ' Whether objWork failed or not, the worker closes the form
                                    ' through BeginInvoke, which ends Application.Run and so the
                                    ' UI thread.
                                    frmMain.BeginInvoke(New Action(AddressOf frmMain.Close))
                                End Sub)
                            objWorker.Start()
                        End Sub
                    Application.Run(frmMain)
                End Using
            End Sub)
        ' The clipboard and Windows Forms need a single-threaded apartment.
        objUIThread.SetApartmentState(ApartmentState.STA)
        objUIThread.Start()
        ' Mono's X windows belong to the thread that made them first; this thread keeps its own messages going.
        Dim datEnd As Date = Date.Now.AddSeconds(30)
        ' Waits at most 30 seconds; a UI thread still alive after that fails the assert instead of
        ' hanging the test.
        While Not objUIThread.Join(10) AndAlso Date.Now < datEnd
            Application.DoEvents()
        End While
        Assert.False(objUIThread.IsAlive)
        If objError IsNot Nothing Then Throw New Exception("Worker failed", objError)
    End Sub

    <Fact>
    Public Sub ClipboardHelper_TextAndImageFromWorkerThread()
        RunBesideMainForm(
            Sub(frmMain)
                ' The helpers are called from the worker thread, and the clipboard is read back
                ' through frmMain.Invoke, on the STA UI thread.
                ClipboardHelper.TextToClipboard("http://127.0.0.1/item/7")
                Assert.Equal("http://127.0.0.1/item/7", frmMain.Invoke(New Func(Of String)(AddressOf Clipboard.GetText)))

                Using objImage As New Bitmap(30, 20)
                    Using objGraphics As Graphics = Graphics.FromImage(objImage)
                        objGraphics.Clear(Color.Lime)
                    End Using
                    ClipboardHelper.ImageToClipboard(objImage)
                End Using
                ' The image must be on the clipboard both as a PNG stream and as a Bitmap, each
                ' showing the lime fill.
                Dim objPng As MemoryStream = frmMain.Invoke(New Func(Of Object)(Function() Clipboard.GetData("PNG")))
                objPng.Position = 0
                Assert.Equal(Color.Lime.ToArgb, New Bitmap(objPng).GetPixel(3, 3).ToArgb)
                Dim objBitmap As Bitmap = frmMain.Invoke(New Func(Of Object)(Function() Clipboard.GetDataObject().GetData(GetType(Bitmap))))
                Assert.Equal(Color.Lime.ToArgb, objBitmap.GetPixel(3, 3).ToArgb)
            End Sub)
    End Sub

    <Fact>
    Public Sub clsHotkey_LocalHotKeysFireThroughTheMessageFilter_DuplicatesRefused()
        Dim lstPressed As New List(Of String)
        RunBesideMainForm(
            Sub(frmMain)
                ' The hot-key object is created on the UI thread with the form's handle.
                Dim objHotkey As clsHotkey = frmMain.Invoke(New Func(Of clsHotkey)(Function() New clsHotkey(frmMain.Handle)))
                AddHandler objHotkey.HotKeyPressed, Sub(e) lstPressed.Add(e.Name & " " & e.Modifiers.ToString)
                ' A key may be reused with other modifiers, but a key and modifier pair already
                ' taken is refused under another name, and a used name is refused for another key.
                Assert.True(objHotkey.AddHotKey("Capture", Keys.F9, enumModifiers.None, False))
                Assert.True(objHotkey.AddHotKey("Region", Keys.F9, enumModifiers.Control Or enumModifiers.Shift, False))
                Assert.False(objHotkey.AddHotKey("Other", Keys.F9, enumModifiers.None, False))
                Assert.False(objHotkey.AddHotKey("Capture", Keys.F8, enumModifiers.None, False))

                Dim objCentre As Point = frmMain.Invoke(New Func(Of Point)(Function() frmMain.PointToScreen(New Point(frmMain.ClientSize.Width \ 2, frmMain.ClientSize.Height \ 2))))
                ' One press at a time: the stand-in reads the modifiers as they are when the message is handled.
                For Each strKeys As String In {"mousemove " & objCentre.X & " " & objCentre.Y & " key F8 key F9", "keydown ctrl keydown shift key F9"}
                    Dim intCount As Integer = lstPressed.Count
                    Process.Start("xdotool", strKeys).WaitForExit()
                    For intTry As Integer = 1 To 50
                        If lstPressed.Count > intCount Then Exit For
                        Thread.Sleep(100)
                    Next
                Next
                ' Releases the modifiers the second round left held down.
                Process.Start("xdotool", "keyup shift keyup ctrl").WaitForExit()

                ' A hot-key message with an id that is not in the table passes by.
                Dim objForeign As Message = Message.Create(IntPtr.Zero, &H312, New IntPtr(4711), IntPtr.Zero)
                ' &H312 is the Windows WM_HOTKEY message; False means the filter lets it pass on.
                Assert.False(objHotkey.PreFilterMessage(objForeign))
            End Sub)
        Assert.Equal({"Capture None", "Region Control, Shift"}, lstPressed)
    End Sub

    <Fact>
    Public Sub BrowserHelper_OpensTheRegisteredBrowser_MissingBrowserGivesMessage()
        ' Points the user's http choice at a new ProgId whose open command runs a shell script in
        ' place of a browser; the script writes its argument to opened.txt.
        Const strChoiceKey As String = "Software\Microsoft\Windows\Shell\Associations\UrlAssociations\http\UserChoice"
        Dim strProgId As String = "MelvaniaTest" & Guid.NewGuid.ToString("N")
        Dim strBrowser As String = Path.Combine(m_strAppDataPath, "test browser.sh")
        Dim objHtmlFile As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("htmlfile\shell\open\command")
        ' The old htmlfile command is kept so Finally can restore or remove it.
        Dim objOldHtmlFile As Object = objHtmlFile.GetValue("")
        Dim strOpened As String = Path.Combine(m_strAppDataPath, "opened.txt")
        File.WriteAllText(strBrowser, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & strOpened & """" & vbLf)
        Process.Start("chmod", "+x """ & strBrowser & """").WaitForExit()
        Try
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strChoiceKey).SetValue("Progid", strProgId)
            Dim objCommand As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(strProgId & "\shell\open\command")
            objCommand.SetValue("", """" & strBrowser & """ -url ""%1""")
            Dim strMessage As String = Nothing

            ' Quotes in the URL must reach the browser encoded as %22; the script runs as a
            ' separate process, so the test polls up to five seconds for the file.
            Assert.True(BrowserHelper.OpenURLInDefaultBrowser("http://127.0.0.1/item?id=7&x=""q""", strMessage))
            For intTry As Integer = 1 To 50
                If File.Exists(strOpened) AndAlso New FileInfo(strOpened).Length > 0 Then Exit For
                Thread.Sleep(100)
            Next
            Assert.Equal("http://127.0.0.1/item?id=7&x=%22q%22", File.ReadAllText(strOpened).Trim)

            ' A chosen browser without an open command: the htmlfile command opens the page.
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strChoiceKey).SetValue("Progid", strProgId & "NoCommand")
            objHtmlFile.SetValue("", """" & strBrowser & """ %1")
            Assert.True(BrowserHelper.OpenURLInDefaultBrowser("http://127.0.0.1/other", strMessage))
            For intTry As Integer = 1 To 50
                If File.ReadAllText(strOpened).Contains("other") Then Exit For
                Thread.Sleep(100)
            Next
            Assert.Equal("http://127.0.0.1/other", File.ReadAllText(strOpened).Trim)
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strChoiceKey).SetValue("Progid", strProgId)

            ' With the command pointing at a file that does not exist, opening fails with False
            ' and the localised DefaultBrowserNotFound text.
            objCommand.SetValue("", """" & strBrowser & ".missing"" ""%1""")
            Assert.False(BrowserHelper.OpenURLInDefaultBrowser("http://127.0.0.1/", strMessage))
            Assert.Equal(LanguageRecources.Instance.GetText("DefaultBrowserNotFound"), strMessage)
        Finally
            ' Removes the choice key and the ProgId and restores the old htmlfile command, pass or
            ' fail.
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(strChoiceKey, False)
            Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree(strProgId, False)
            If objOldHtmlFile Is Nothing Then objHtmlFile.DeleteValue("", False) Else objHtmlFile.SetValue("", objOldHtmlFile)
        End Try
    End Sub

    ''' <summary>
    ''' An add-in written against the obsolete V1 interface. The test deploys this assembly as a plug-in.
    ''' </summary>
    Public Class V1AddIn
        Inherits OutputAddIn(Of V1Output, V1SendOptions)

        ''' <summary>
        ''' A fixed ID, so the test can find this add-in in the loaded list after deploying the
        ''' assembly.
        ''' </summary>
        Public Shared ReadOnly AddInID As New Guid("6a7f0c1e-8a3c-4a55-9a2b-5f0d7f3c1a11")

        Protected Overrides ReadOnly Property ID As Guid = AddInID
        Protected Overrides ReadOnly Property Name As String = "Old output"
        Protected Overrides ReadOnly Property Category As OutputCategory = OutputCategory.Misc
        Protected Overrides ReadOnly Property Image64x32 As Image = New Bitmap(64, 32)
        Protected Overrides ReadOnly Property Editable As Boolean = True
        Protected Overrides ReadOnly Property MultiInstancePossible As Boolean = False

        ''' <summary>
        ''' Without an owner window the user can't be asked, so creating is cancelled.
        ''' </summary>
        Protected Overrides Function CreateOutput(objFormOwner As IWin32Window, ByRef blnCancel As Boolean) As V1Output
            blnCancel = objFormOwner Is Nothing
            Return New V1Output(0)
        End Function
        Protected Overrides Function EditOutput(objFormOwner As IWin32Window, ByRef blnCancel As Boolean, objOutput As V1Output) As V1Output
            Return objOutput
        End Function
        Protected Overrides Function GetSendOptions(objFormOwner As IWin32Window, ByRef blnCancel As Boolean, objOutput As V1Output) As V1SendOptions
            Return New V1SendOptions
        End Function
        ''' <summary>
        ''' Reports the image size as the message and returns a new output with the send count one
        ''' higher, checked below as 30x20 and 1.
        ''' </summary>
        Protected Overrides Sub SendImageAsync(objOutput As V1Output, objImage As Image, objSendOptions As V1SendOptions, objSendResult As SendResult)
            objSendResult.Result = enumSendResult.Success
            objSendResult.ResultMessage = objImage.Width & "x" & objImage.Height
            objSendResult.UpdateOutput = New V1Output(objOutput.SendCount + 1)
        End Sub
        Protected Overrides Function SerializeOutput(objOutput As V1Output) As OutputValueCollection
            Dim objValues As New OutputValueCollection
            objValues.Add(New OutputValue("SendCount", CStr(objOutput.SendCount)))
            Return objValues
        End Function
        ''' <summary>
        ''' A missing SendCount reads as 0.
        ''' </summary>
        Protected Overrides Function DeserializeOutput(objOutputValues As OutputValueCollection) As V1Output
            Return New V1Output(CInt(objOutputValues("SendCount", "0").Value))
        End Function
    End Class

    Public Class V1Output
        Implements IOutput
        Public ReadOnly Property SendCount As Integer
        Public Sub New(intSendCount As Integer)
            SendCount = intSendCount
        End Sub
        Public ReadOnly Property Name As String = "Old output" Implements IOutput.Name
        Public ReadOnly Property Information As String = "" Implements IOutput.Information
    End Class

    Public Class V1SendOptions
        Implements IOutputSendOptions
    End Class

    <Fact>
    Public Sub CompatibilityOutputAddIn_V1PlugInLoadedAndUsedThroughV2()
        ' The test assembly itself is copied into Plugins\OldOutput below the app data path, where
        ' OutputLoader finds V1AddIn; overwriting lets the copy repeat.
        Dim strPlugIn As String = Path.Combine(m_strAppDataPath, "Plugins", "OldOutput")
        Directory.CreateDirectory(strPlugIn)
        Dim strAssembly As String = GetType(CoreCallsTests).Assembly.Location
        File.Copy(strAssembly, Path.Combine(strPlugIn, Path.GetFileName(strAssembly)), True)

        Dim objAddIn As V2.IOutputAddIn = OutputLoader.GetAddInList()(V1AddIn.AddInID)

        ' The loader wraps the V1 add-in in CompatibilityOutputAddIn, whose description fills
        ' OUTPUT_TYPE_WRAPPED with the V1 name.
        Assert.IsType(Of CompatibilityOutputAddIn)(objAddIn)
        Assert.Equal(String.Format(LanguageRecources.Instance.GetText("OUTPUT_TYPE_WRAPPED"), "Old output"), objAddIn.Description)
        ' Without an owner, V1AddIn cancels creating, which the wrapper turns into Nothing.
        Assert.Null(objAddIn.CreateOutput(Nothing))
        Using frmOwner As New Form
            Dim objOutput As IOutput = objAddIn.CreateOutput(frmOwner)
            Dim objImageData As New ImageData(New Bitmap(30, 20), "shot", "", Date.Now, Date.Now)
            Dim blnCancel As Boolean = False
            Dim objSendOptions As IOutputSendOptions = objAddIn.GetSendOptions(frmOwner, objOutput, objImageData, blnCancel)
            Dim objResult As New SendResult
            ' With an owner the V1 add-in works through V2: the 30x20 image gives the message
            ' 30x20, and send count 0 becomes 1 in the updated output.
            objAddIn.SendAsync(objOutput, objImageData, objSendOptions, objResult)

            Assert.False(blnCancel)
            Assert.Equal(enumSendResult.Success, objResult.Result)
            Assert.Equal("30x20", objResult.ResultMessage)
            Assert.Equal("1", objAddIn.SerializeOutput(objResult.UpdateOutput)("SendCount", "").Value)
        End Using
    End Sub

End Class
