' Opens a URL by reading the default browser's executable from the Windows registry and starting
' that program directly. GetDefaultBrowserPath first looks up the per-user ProgId for http, then
' that ProgId's open command. If that yields nothing, it falls back to the htmlfile open command,
' and it strips any arguments from the result. OpenURLInDefaultBrowser starts the browser only if
' that file exists. Otherwise it returns False with a translated message.
Namespace MELVANIA.Core
Public Class BrowserHelper
    ''' <summary>
    ''' strMessage is written only on failure and is left unchanged when the method returns True.
    ''' </summary>
    Public Shared Function OpenURLInDefaultBrowser(ByVal strURL As String, ByRef strMessage As String) As Boolean
        Dim strBrowser As String = GetDefaultBrowserPath()
        If System.IO.File.Exists(strBrowser) = True Then
            ' Embedded quotes become %22 so the URL stays one quoted argument, e.g. a"b is passed
            ' as "a%22b".
            Process.Start(strBrowser, """" & Replace(strURL, """", "%22") & """")
            Return True
        Else
            strMessage = LanguageRecources.Instance.GetText("DefaultBrowserNotFound")
            Return False
        End If
    End Function

    'Diese Methode befindet sich im Moment noch in einer Experimentierphase: http://www.codeproject.com/Tips/557270/Find-Default-Browser-via-Registry
    Public Shared Function GetDefaultBrowserPath() As String
        Dim strDefaultBrowserPath As String = ""
        Dim objRegistryKey As Microsoft.Win32.RegistryKey
        objRegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\Shell\Associations\UrlAssociations\http\UserChoice")
        If IsNothing(objRegistryKey) = False Then
            Dim strDefaultBrowserName As String = objRegistryKey.GetValue("Progid", "")
            objRegistryKey.Close()
            objRegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(strDefaultBrowserName + "\shell\open\command")
            If IsNothing(objRegistryKey) = False Then
                strDefaultBrowserPath = objRegistryKey.GetValue("", "")
                objRegistryKey.Close()
            End If
        End If

        ' The fallback also runs when the ProgId's command key exists but its default value is
        ' empty.
        If strDefaultBrowserPath.Length = 0 Then
            objRegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("htmlfile\shell\open\command")
            If IsNothing(objRegistryKey) = False Then
                strDefaultBrowserPath = objRegistryKey.GetValue("", "")
                objRegistryKey.Close()
            End If
        End If

        ' Keeps only the executable from the command line. A quoted path ends at its closing
        ' quote; otherwise the path ends at the first space, or is the whole line without one.
        If strDefaultBrowserPath.Length > 0 Then
            If strDefaultBrowserPath.StartsWith("""") = True Then
                ' Example: "C:\a b\x.exe" -- "%1" has its closing quote at index 13, so
                ' Substring(1, 12) gives C:\a b\x.exe.
                strDefaultBrowserPath = strDefaultBrowserPath.Substring(1, strDefaultBrowserPath.IndexOf("""", 1) - 1)
            ElseIf strDefaultBrowserPath.IndexOf(" ", 1) > 0 Then
                strDefaultBrowserPath = strDefaultBrowserPath.Substring(0, strDefaultBrowserPath.IndexOf(" ", 1))
            End If
        End If

        ' Returns an empty string when no command was found. File.Exists then fails in
        ' OpenURLInDefaultBrowser, which reports DefaultBrowserNotFound.
        Return strDefaultBrowserPath
    End Function

End Class
End Namespace
