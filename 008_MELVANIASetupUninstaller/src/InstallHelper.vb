Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports Microsoft.Win32
Imports System.Security.Principal
Imports System.Threading
Imports System.IO.Packaging

Friend Class InstallHelper

    <DllImport("shfolder.dll", CharSet:=CharSet.Unicode)>
    Private Shared Function SHGetFolderPath(ByVal owner As IntPtr, ByVal folder As Integer, ByVal token As IntPtr, ByVal flags As Integer, ByVal path As StringBuilder) As Integer
    End Function

    ''' <summary>
    ''' Returns the all-users Start Menu programs folder. If the shell call fails, it falls back
    ''' to the current user's Start Menu, which is a different folder.
    ''' </summary>
    Friend Shared Function GetAllUsersMenuProgramsFolder() As String
        ' 260 characters is the classic Windows MAX_PATH limit the shell call writes into.
        Dim strFolder As New StringBuilder(260)

        Dim nResult As Integer = SHGetFolderPath(IntPtr.Zero, Environment.SpecialFolder.CommonPrograms, IntPtr.Zero, 0, strFolder)
        ' SHGetFolderPath returns an HRESULT, so zero means success; any other result uses the
        ' fallback.
        If nResult = 0 Then
            Return strFolder.ToString()
        Else
            Return Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)
        End If
    End Function

    Friend Shared Sub CreateDir(ByVal strDirectory As String)
        If Not Directory.Exists(strDirectory) Then
            Directory.CreateDirectory(strDirectory)
        End If
        ' Blocks, polling every 100 ms, until the folder is visible. There is no timeout, so
        ' this only returns once the folder exists.
        Do Until Directory.Exists(strDirectory)
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' Deletes subfolders depth-first through DeleteDir, then the files, but keeps the folder
    ''' itself. A missing folder is a no-op.
    ''' </summary>
    Friend Shared Sub EmptyDir(ByVal strDirectory As String)
        If Directory.Exists(strDirectory) Then
            Dim strDir As String, strFile As String
            For Each strDir In Directory.GetDirectories(strDirectory)
                DeleteDir(strDir)
            Next
            For Each strFile In Directory.GetFiles(strDirectory)
                DeleteFile(strFile)
            Next
        End If
    End Sub

    Friend Shared Sub DeleteDir(ByVal strDirectory As String)
        If Directory.Exists(strDirectory) Then
            ' Emptying first routes every file through DeleteFile, which clears the read-only
            ' flag. Directory.Delete refuses to remove read-only files even when recursive.
            EmptyDir(strDirectory)
            Directory.Delete(strDirectory, True)
        End If
        ' A delete can still be pending while another handle is open, so the folder may stay
        ' listed for a while. This waits until it is really gone, with no timeout.
        Do Until Not Directory.Exists(strDirectory)
            Thread.Sleep(100)
        Loop
    End Sub

    Friend Shared Sub DeleteFile(ByVal strFile As String)
        If File.Exists(strFile) Then
            ' File.Delete throws on read-only files, so attributes are reset to Normal first.
            File.SetAttributes(strFile, FileAttributes.Normal)
            File.Delete(strFile)
        End If
        ' Same pending-delete wait as in DeleteDir; callers can rely on the file being gone on
        ' return.
        Do Until Not File.Exists(strFile)
            Thread.Sleep(100)
        Loop
    End Sub

    Friend Shared Function GetSetupTempDir() As String
        ' GetTempPath already ends in a separator, so the result holds a doubled backslash,
        ' which Windows path handling accepts.
        Return Path.GetTempPath & "\RallaLinSetup"
    End Function

    ' Byte Array -> Datei
    Friend Shared Sub CreateFile(ByVal objFileBytes As Byte(), ByVal strDestFile As String)
        ' FileMode.Create overwrites an existing file and truncates it to the array length.
        Using fsFileStream As FileStream = New FileStream(strDestFile, FileMode.Create, FileAccess.Write)
            fsFileStream.Write(objFileBytes, 0, objFileBytes.Length)
            fsFileStream.Flush()
        End Using
    End Sub

    ' Stream -> Datei
    Friend Shared Sub CreateFile(ByVal objStream As Stream, ByVal strDestFile As String)
        ' Copies from the stream's current position to its end. The stream is not closed here.
        Using fsFileStream As FileStream = New FileStream(strDestFile, FileMode.Create, FileAccess.Write)
            Dim intCount As Integer = 1000
            ' A VB array bound is the last index, so this buffer holds 1001 bytes; only 1000
            ' are read per call.
            Dim abytBuffer(intCount) As Byte
            Dim bytesRead As Integer = objStream.Read(abytBuffer, 0, intCount)
            ' Read returns 0 only at end of stream. A short read is not the end, so the loop
            ' continues until 0.
            While bytesRead > 0
                fsFileStream.Write(abytBuffer, 0, bytesRead)
                bytesRead = objStream.Read(abytBuffer, 0, intCount)
            End While
            fsFileStream.Flush()
        End Using
    End Sub

    ' String -> Datei
    Friend Shared Sub CreateFile(ByVal strFileString As String, ByVal strDestFile As String)
        ' This StreamWriter constructor overwrites the file and writes UTF-8 without a byte
        ' order mark.
        Using srFileStream As New StreamWriter(strDestFile)
            srFileStream.Write(strFileString)
            srFileStream.Flush()
        End Using
    End Sub


    ''' <summary>
    ''' Each part of the package is copied into a temporary folder, then decompressed by the
    ''' bundled lzma.exe into strDestDir under the same part name.
    ''' </summary>
    Friend Shared Sub ExtractPackage(ByVal objFileBytes As Byte(), ByVal strDestDir As String)

        ' Temp Dateien
        Dim strFile As String = System.IO.Path.GetTempFileName
        Dim strExtractDir As String = GetSetupTempDir() & "\Extract"
        ' GetTempFileName has already created an empty file; this overwrites it with the
        ' package bytes so Package.Open can read it from disk.
        CreateFile(objFileBytes, strFile)

        If Not Directory.Exists(strExtractDir) Then
            Directory.CreateDirectory(strExtractDir)
        End If
        ' lzma.exe must be in the extract folder before the loop, because every part is
        ' decompressed with it.
        CreateFile(My.Resources.lzma, strExtractDir & "\lzma.exe")

        Using datFile = Package.Open(strFile, IO.FileMode.Open)
            For Each datPart In datFile.GetParts
                Dim strFileName As String = datPart.Uri.ToString
                CreateFile(datPart.GetStream(), strExtractDir & "\" & strFileName)
                Dim objProcessStartInfo As New ProcessStartInfo(strExtractDir & "\" & "lzma.exe", "d """ & strExtractDir & "\" & strFileName & """ """ & strDestDir & "\" & strFileName & """")
                objProcessStartInfo.WindowStyle = ProcessWindowStyle.Hidden
                Dim objProcess As Process = Process.Start(objProcessStartInfo)
                ' Waiting makes the parts decompress one after another. It also means no
                ' lzma.exe is still running when the extract folder is deleted below.
                objProcess.WaitForExit()
            Next
        End Using

        ' Temp-Dateien löschen
        DeleteFile(strFile)
        ' Runs only after the Using block has closed the package, so the temporary package
        ' file is no longer locked when it is deleted.
        DeleteDir(strExtractDir)

    End Sub

    Friend Shared Function CheckNetfx35Installed() As Boolean
        Using regKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\NET Framework Setup\NDP\v3.5")
            If IsNothing(regKey) Then
                Return False
            End If
            ' A missing SP value reads as 0. Only a service pack level of exactly 1 returns
            ' True; any other level returns False.
            If CInt(regKey.GetValue("SP", "0")) = 1 Then
                Return True
            End If
            Return False
        End Using
    End Function

    Friend Shared Sub AbortInstaller()
        Dim objProcess As Process = Process.GetCurrentProcess
        ' Kill ends the process at once: no Finally or Using cleanup runs, and temporary files
        ' stay behind.
        objProcess.Kill()
    End Sub


    Friend Shared Sub KillRallaLin()
        For Each objProcess As Process In Process.GetProcesses
            ' ProcessName has no ".exe" suffix, and Equals here is case-sensitive.
            If objProcess.ProcessName.Equals("RallaLin2") Then
                objProcess.Kill()
                ' Waiting for exit lets the program's files be deleted afterwards without
                ' being locked.
                objProcess.WaitForExit()
            End If
        Next
    End Sub

    Friend Shared Sub KillProcess(ByVal intProcessID As Integer)
        For Each objProcess As Process In Process.GetProcesses
            If objProcess.Id.Equals(intProcessID) Then
                objProcess.Kill()
                objProcess.WaitForExit()
                ' Process IDs are unique among running processes, so the first match is the
                ' only one.
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads a switch of the form /NAME=value, matching the name case-insensitively. The first
    ''' matching argument wins. A missing switch or a failed conversion returns objDefaultValue.
    ''' </summary>
    Friend Shared Function GetCommandLineValue(Of T)(ByVal strArgumentName As String, ByVal objDefaultValue As T) As T
        Dim objValue As Object
        For Each strArgument As String In Environment.GetCommandLineArgs
            If strArgument.ToUpper.StartsWith("/" & strArgumentName.ToUpper & "=") Then
                Try
                    ' Only the text between the first and second "=" is used, so "/PATH=a=b"
                    ' yields "a".
                    objValue = strArgument.Split(New String() {"="}, StringSplitOptions.None)(1)
                    Return CType(objValue, T)
                Catch ex As Exception
                    Return objDefaultValue
                End Try
            End If
        Next
        Return objDefaultValue
    End Function

    Friend Shared Function CommandLineArgumentExists(ByVal strArgumentName As String) As Boolean
        For Each strArgument As String In Environment.GetCommandLineArgs
            ' This is a prefix test without a terminator, so asking for "S" also matches
            ' "/SILENT" and "/S=1".
            If strArgument.ToUpper.StartsWith("/" & strArgumentName.ToUpper) Then
                Return True
            End If
        Next
        Return False
    End Function

    Friend Shared Function IsValidInstallationPath(ByVal strPath As String) As Boolean
        ' IsPathRooted also accepts "\Folder" and "C:Folder", which are not fully qualified: their
        ' root is not the root of the full path they stand for, so they are refused.
        If System.IO.Path.IsPathRooted(strPath) AndAlso System.IO.Path.GetPathRoot(strPath) = System.IO.Path.GetPathRoot(System.IO.Path.GetFullPath(strPath)) Then
            Return True
        End If
        Return False
    End Function


    Friend Shared Function RunProcessSilent(ByVal strCommand As String, ByVal strArgumens As String, ByVal blnWaitForExit As Boolean) As Process
        Try
            Dim psi As New ProcessStartInfo(strCommand, strArgumens)
            psi.WindowStyle = ProcessWindowStyle.Hidden
            Dim p As Process = Process.Start(psi)
            If blnWaitForExit Then
                ' Waits at most 60 s; the process is returned even if it is still running.
                p.WaitForExit(60000)
            End If
            Return p
        Catch ex As Exception

        End Try
        ' Reached when starting the process throws. Any exception is swallowed, so callers
        ' must check for Nothing.
        Return Nothing
    End Function

    Public Shared Function IsAdmin() As Boolean
        Dim user As WindowsIdentity = WindowsIdentity.GetCurrent()
        Dim prp As New WindowsPrincipal(user)
        ' With UAC on, a non-elevated administrator token returns False.
        Return prp.IsInRole(WindowsBuiltInRole.Administrator)
    End Function


    Friend Shared Sub CreateFileShortcut(ByVal strShortcutFile As String, ByVal strLinkedFile As String)
        Dim sc As New Shortcut(Shortcut.LinkType.File)
        sc.SetPath(strLinkedFile)
        sc.Save(strShortcutFile)
        sc.Release()
    End Sub

    Friend Shared Sub CreateInternetShortcut(ByVal strShortcutFile As String, ByVal strLinkedUrl As String)
        Using f As System.IO.StreamWriter = New System.IO.StreamWriter(strShortcutFile)
            f.WriteLine("[InternetShortcut]")
            ' Writes the INI-style layout of a .url file: a [InternetShortcut] section and a
            ' URL key.
            f.WriteLine("URL=" & strLinkedUrl)
            f.Flush()
        End Using
    End Sub


    Private Class Shortcut
        Private Const CLSID_ShellLink As String = "00021401-0000-0000-C000-000000000046"
        Private Const CLSID_FolderShortcut As String = "0AFACED1-E828-11D1-9187-B532F1E9575D"
        ''' <summary>
        ''' One buffer is shared by all getters, so each returned string is a copy taken right
        ''' after its call. Values longer than 260 characters are cut to the capacity.
        ''' </summary>
        Private dataBuffer As New System.Text.StringBuilder(260)

        Public Enum LinkType
            File = 0
            Folder = 1
        End Enum

        Public Enum WindowStyle
            ''' <summary>
            ''' These values equal the Windows SW_SHOWNORMAL, SW_SHOWMAXIMIZED and
            ''' SW_SHOWMINNOACTIVE show commands passed to SetShowCmd.
            ''' </summary>
            Normal = 1
            Maximized = 3
            ShowMinNoActive = 7
        End Enum

        Public Class ShortcutIconInfo
            Private _iconLocation As String = String.Empty
            Private _iconIndex As Integer = 0

            Protected Friend Sub New(ByVal iconLocation As String, ByVal iconIndex As Integer)
                _iconLocation = iconLocation
                _iconIndex = iconIndex
            End Sub

            Public ReadOnly Property Location() As String
                Get
                    Return _iconLocation
                End Get
            End Property

            Public ReadOnly Property Index() As Integer
                Get
                    Return _iconIndex
                End Get
            End Property
        End Class

        Private psl As IShellLinkW = Nothing
        Private ppf As System.Runtime.InteropServices.ComTypes.IPersistFile = Nothing

        Public Sub New(ByVal shortcutlinkType As LinkType)
            Select Case shortcutlinkType
                Case LinkType.File
                    ' The second argument allows non-public constructors. The COM object is
                    ' released only through Release.
                    psl = CType(Activator.CreateInstance(System.Type.GetTypeFromCLSID(New System.Guid(CLSID_ShellLink)), True), IShellLinkW)
                Case LinkType.Folder
                    psl = CType(Activator.CreateInstance(System.Type.GetTypeFromCLSID(New System.Guid(CLSID_FolderShortcut)), True), IShellLinkW)
            End Select
        End Sub


        Public Sub Save(ByVal pszFileName As String)
            ' The shell link object also implements IPersistFile. The cast queries for that
            ' interface, and Save writes the .lnk file.
            ppf = CType(psl, System.Runtime.InteropServices.ComTypes.IPersistFile)
            ppf.Save(pszFileName, True)
        End Sub

        Public Sub Load(ByVal pszFileName As String)
            ppf = CType(psl, System.Runtime.InteropServices.ComTypes.IPersistFile)
            ppf.Load(pszFileName, 0)
            psl.Resolve(IntPtr.Zero, 0)
        End Sub

        'By calling the following properties you will specify the shortcut properties.
        'It is recomended to call save method to save the specified shortcut at path 
        'specified by the filename parameter to this method.
        'If the method is successful, it returns 0; otherwise, it returns an error code.

        Public Function SetPath(ByVal pszFile As String) As Integer
            ' These setters return the HRESULT unchanged; nothing here throws on failure.
            Return psl.SetPath(pszFile)
        End Function

        Public Function SetDescription(ByVal pszName As String) As Integer
            Return psl.SetDescription(pszName)
        End Function

        Public Function SetWorkingDirectory(ByVal pszDir As String) As Integer
            Return psl.SetWorkingDirectory(pszDir)
        End Function

        Public Function SetIconLocation(ByVal pszIconPath As String, ByVal iconIndex As Integer) As Integer
            Return psl.SetIconLocation(pszIconPath, iconIndex)
        End Function

        Public Function SetArguments(ByVal pszArgs As String) As Integer
            Return psl.SetArguments(pszArgs)
        End Function

        Public Function SetShowCmd(ByVal showCmd As WindowStyle) As Integer
            Return psl.SetShowCmd(CType(showCmd, Integer))
        End Function

        Public Function SetHotKey(ByVal wHotKey As Short) As Integer
            Return psl.SetHotkey(wHotKey)
        End Function

        'Properties of the link files can be get using following methods.

        Public Function GetPath() As String
            psl.GetPath(dataBuffer, dataBuffer.Capacity, IntPtr.Zero, 0)
            Return dataBuffer.ToString()
        End Function

        Public Function GetArguments() As String
            psl.GetArguments(dataBuffer, dataBuffer.Capacity)
            Return dataBuffer.ToString()
        End Function

        Public Function GetDescription() As String
            psl.GetDescription(dataBuffer, dataBuffer.Capacity)
            Return dataBuffer.ToString()
        End Function

        Public Function GetIconLocation() As ShortcutIconInfo
            Dim iconIndex As Integer
            psl.GetIconLocation(dataBuffer, dataBuffer.Capacity, iconIndex)
            Return New ShortcutIconInfo(dataBuffer.ToString(), iconIndex)
        End Function

        Public Function GetWorkingDirectory() As String
            psl.GetWorkingDirectory(dataBuffer, dataBuffer.Capacity)
            Return dataBuffer.ToString()
        End Function

        Public Function GetShowCommand() As Integer
            Dim showCommand As Integer
            psl.GetShowCmd(showCommand)
            Return showCommand
        End Function

        Public Function GetHotkey() As Short
            Dim hotkey As Short
            psl.GetHotkey(hotkey)
            Return hotkey
        End Function

        Public Sub Release()
            If (ppf IsNot Nothing) Then
                Marshal.FinalReleaseComObject(ppf)
                ppf = Nothing
            End If

            If (psl IsNot Nothing) Then
                Marshal.FinalReleaseComObject(psl)
                psl = Nothing
            End If
        End Sub

    End Class


    ''' <summary>
    ''' A COM interface is called by slot position, so the methods must stay in exactly this
    ''' order. Unused methods keep their slots, and PreserveSig returns HRESULTs instead of
    ''' throwing.
    ''' </summary>
    <ComImport(),
      Guid("000214F9-0000-0000-C000-000000000046"),
      InterfaceType(ComInterfaceType.InterfaceIsIUnknown)>
    Private Interface IShellLinkW

        ' Return type: HRESULT 
        <PreserveSig()>
        Function GetPath(
           <MarshalAs(UnmanagedType.LPWStr)> pszFile As System.Text.StringBuilder, ' Pointer to a null - terminated string of length MAX_PATH which will be filled by the call with the target path. This parameter cannot be NULL. 
           ByVal cchMaxPath As Integer, ' Maximum length of the string buffer pointed to by IpszFile, including the terminating null character.  
           ByVal pfd As IntPtr,
           ByVal fFlags As Integer
        ) As Integer


        ' Return type: HRESULT 
        <PreserveSig()>
        Function GetIDList(
           ByRef ppidl As IntPtr
        ) As Integer

        ' Return type: HRESULT 
        <PreserveSig()>
        Function SetIDList(
           ByVal pidl As IntPtr
        ) As Integer

        ' Return type: HRESULT 
        <PreserveSig()>
        Function GetDescription(
           <MarshalAs(UnmanagedType.LPWStr)> pszName As System.Text.StringBuilder, ' Pointer to a null-terminated string in which the description will be returned. This parameter cannot be NULL. 
           ByVal cchMaxName As Integer  ' Maximum length of the string, IpszName, including the terminating null character.  
        ) As Integer


        ' Return type: HRESULT 
        <PreserveSig()>
        Function SetDescription(
           <MarshalAs(UnmanagedType.LPWStr)> pszName As String  ' Pointer to a null-terminated string that contains the new description. A null value removes the current description from the link file. 
        ) As Integer


        ' Return type: HRESULT 
        <PreserveSig()>
        Function GetWorkingDirectory(
           <MarshalAs(UnmanagedType.LPWStr)> pszDir As System.Text.StringBuilder, ' Pointer to a null-terminated string in which the working directory is returned. This member cannot be NULL. 
           ByVal cchMaxPath As Integer   ' Maximum length of the string, pszPath, including the terminating null character.  
        ) As Integer


        ' Return type: HRESULT 
        <PreserveSig()>
        Function SetWorkingDirectory(
           <MarshalAs(UnmanagedType.LPWStr)> pszDir As String  ' Pointer to a null-terminated string that contains the new working directory. If this value is a null string, the link has no working directory value. 
        ) As Integer


        ' Return type: HRESULT 
        <PreserveSig()>
        Function GetArguments(
           <MarshalAs(UnmanagedType.LPWStr)> pszArgs As System.Text.StringBuilder, ' Pointer to a null-terminated string in which the command line arguments are returned. This member cannot be NULL. 
           ByVal cchMaxPath As Integer   ' Maximum length of the string, IpszArgs, including the terminating null character.  
        ) As Integer


        ' Return type: HRESULT 
        <PreserveSig()>
        Function SetArguments(
           <MarshalAs(UnmanagedType.LPWStr)> pszArgs As String  ' Pointer to a null-terminated string that contains the new command line arguments. A null value removes the current arguments. 
        ) As Integer


        ' Return type: HRESULT 
        <PreserveSig()>
        Function GetHotkey(
           ByRef pwHotkey As Short ' Pointer to the address of a 16-bit variable that receives the hot key information or a zero value if no hot key has been yet assigned. 
        ) As Integer


        ' Return type: HRESULT 
        <PreserveSig()>
        Function SetHotkey(
           ByVal wHotkey As Short  ' 16-bit value whose low byte is the virtual key code and whose high byte is the modifier flags. Valid modifier flags are HOTKEYF_ALT, HOTKEYF_CONTROL, and HOTKEYF_SHIFT. If this parameter is zero, no hot key is associated with the link. 
        ) As Integer

        ' Return type: HRESULT 
        <PreserveSig()>
        Function GetShowCmd(
           ByRef piShowCmd As Integer ' Pointer to the address of an integer that receives the window state value. 
        ) As Integer

        ' Return type: HRESULT 
        <PreserveSig()>
        Function SetShowCmd(
           ByVal iShowCmd As Integer  ' Initial window state of the application launched by the link. One of the values that can be assigned to the IpCmdShow member of the STARTUPINFO structure, typically SW_SHOWNORMAL. 
        ) As Integer

        ' Return type: HRESULT 
        <PreserveSig()>
        Function GetIconLocation(
           <MarshalAs(UnmanagedType.LPWStr)> pszIconPath As System.Text.StringBuilder, ' Pointer to a null-terminated string in which the path of the icon is returned. 
           ByVal cchIconPath As Integer, ' Maximum length of the string, IpszIconPath, including the terminating null character.  
           ByRef piIcon As Integer   ' Pointer to the resource index of the icon. 
        ) As Integer


        ' Return type: HRESULT 
        <PreserveSig()>
        Function SetIconLocation(
           <MarshalAs(UnmanagedType.LPWStr)> pszIconPath As String, ' Pointer to a null-terminated string that contains the new location of the icon. 
           ByVal iIcon As Integer ' Resource identifier of the icon. 
        ) As Integer


        ' Return type: HRESULT 
        <PreserveSig()>
        Function SetRelativePath(
           <MarshalAs(UnmanagedType.LPWStr)> pszPathRel As String,
           ByVal dwReserved As Integer
        ) As Integer

        ' Return type: HRESULT 
        <PreserveSig()>
        Function Resolve(
           ByVal hWnd As IntPtr,
           ByVal fFlags As Integer
        ) As Integer

        ' Return type: HRESULT 
        <PreserveSig()>
        Function SetPath(
           <MarshalAs(UnmanagedType.LPWStr)> pszFile As String  ' Pointer to a null-terminated string that contains the path of the link target. 
        ) As Integer

    End Interface

End Class
