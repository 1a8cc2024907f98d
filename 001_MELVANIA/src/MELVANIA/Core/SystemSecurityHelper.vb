' Reports whether the current Windows identity is in the built-in Administrators role, and puts a
' security image on a DotNetBar button.
Imports System.Security.Principal
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports DevComponents.DotNetBar

Namespace MELVANIA.Core
 Public Class SystemSecurityHelper

    Private Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, _
                  ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public Shared Function IsAdmin() As Boolean
        Dim identity = WindowsIdentity.GetCurrent()
        Dim principal = New WindowsPrincipal(identity)
        Return principal.IsInRole(WindowsBuiltInRole.Administrator)
    End Function

    Public Shared Sub AddShieldToButton(objButton As ButtonX)
        ' Only the button's image changes; its behaviour and the process's rights stay as they
        ' are.
        objButton.Image = Resources.ResourceStrings.security_high_16
    End Sub

End Class
End Namespace
