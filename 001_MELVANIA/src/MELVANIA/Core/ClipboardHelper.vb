Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms

Namespace MELVANIA.Core
Public Class ClipboardHelper
    Private Delegate Sub ImageToClipboardDelegate(ByVal objImage As Image)
    Private Delegate Sub TextToClipboardDelegate(ByVal strText As String)

    ''' <summary>
    ''' Clipboard calls go through MainThreadHelper.InvokeOnMainThread instead of running on the
    ''' caller's thread.
    ''' </summary>
    Public Shared Sub ImageToClipboard(ByVal objImage As Image)
        MainThreadHelper.InvokeOnMainThread(New ImageToClipboardDelegate(AddressOf ImageToClipboard_Invoke), New Object() {objImage})
    End Sub

    Public Shared Sub ImageToClipboard_Invoke(ByVal objImage As Image)
        Try
            Dim objDataObject As New DataObject
            'https://code.google.com/p/greenshot/source/browse/trunk/Greenshot/Helpers/ClipboardHelper.cs
            'http://stackoverflow.com/questions/5852827/vb-net-copy-image-with-transparency-to-clipboard/18579647#18579647
            'http://www.pluralsight.com/courses/visualstudio-2010-tips-part-2
            ' The bitmap and the PNG stream stay open: the clipboard may read them when they are
            ' pasted (Mono does), after this method has returned.
            Dim bmp As New Bitmap(objImage.Width, objImage.Height, Imaging.PixelFormat.Format32bppPArgb)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.DrawImage(objImage, 0, 0)
            End Using
            objDataObject.SetData(bmp)
            Dim clipboardMemoryStream As New MemoryStream()
            objImage.Save(clipboardMemoryStream, System.Drawing.Imaging.ImageFormat.Png)
            objDataObject.SetData("PNG", False, clipboardMemoryStream)
            ' With copy set to True the data stays after the application exits, and the call
            ' retries up to 10 times, 100 ms apart.
            Clipboard.SetDataObject(objDataObject, True, 10, 100)
        Catch ex As Exception
            ' Logged, then rethrown to the caller.
            LogHelper.WriteLog(ex)
            Throw
        End Try
    End Sub


    Public Shared Sub TextToClipboard(ByVal strText As String)
        MainThreadHelper.InvokeOnMainThread(New TextToClipboardDelegate(AddressOf TextToClipboard_Invoke), New Object() {strText})
    End Sub

    Private Shared Sub TextToClipboard_Invoke(ByVal strText As String)
        Try
            Clipboard.SetText(strText)
        Catch ex As Exception
            LogHelper.WriteLog(ex)
            Throw
        End Try
    End Sub
End Class
End Namespace
