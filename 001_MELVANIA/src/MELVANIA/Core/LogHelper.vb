' Records application errors. WriteLog appends a timestamped entry to a daily text file in the
' application data folder, ErrorHandler also shows a bug report dialog, and SubmitBugSilent sends
' a report through the shared services with no UI. Log entries and bug reports share the version
' and OS lines and the exception text from GetExceptionText. Failures while writing a log or
' showing the dialog appear in a message box instead of being thrown.
Imports System.IO
Imports DevComponents.DotNetBar

Namespace MELVANIA.Core
Public Class LogHelper
    ''' <summary>
    ''' Logs first, so the exception is on record even if the dialog cannot be shown.
    ''' </summary>
    Public Shared Sub ErrorHandler(ByVal objException As Exception)
        Try
            WriteLog(objException)
            Using objBugReportForm As New BugReport.BugReportForm(objException)
                objBugReportForm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show("Error during error handling:" & Environment.NewLine & ex.Message & Environment.NewLine & ex.StackTrace, "Critical Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each entry begins with a blank line and ends with a dashed separator. The file is named
    ''' after the current date as yyyyMMdd, so entries are appended to one file per day.
    ''' </summary>
    Public Shared Sub WriteLog(ByVal strMessage As String)
        Try
            Dim datCurrent As DateTime = Date.Now
            Dim strText As String = String.Empty

            strText &= Environment.NewLine
            strText &= datCurrent.ToShortDateString & " " & Now.ToLongTimeString & Environment.NewLine
            strText &= strMessage & Environment.NewLine
            strText &= "Version: " & ApplicationHelper.AppVersion.ToString() & Environment.NewLine

            Try
                ' A failed OS lookup is ignored so that the entry is still written.
                strText &= "OS: " & My.Computer.Info.OSFullName & Environment.NewLine
            Catch ex As Exception
            End Try

            strText &= "----------------------------------------------------------------------------------------------------" & Environment.NewLine & Environment.NewLine

            Dim strLogFileDirectory As String = ApplicationHelper.AppDataPath & "\LogFiles"
            ' Creates LogFiles if it is missing and does nothing if it already exists.
            Directory.CreateDirectory(strLogFileDirectory)

            Using sw As New StreamWriter(strLogFileDirectory & "\" & Format(Now, "yyyyMMdd") & ".txt", True)
                sw.Write(strText)
                sw.Close()
            End Using
        Catch ex As Exception
            MessageBoxEx.Show("Error while writing to logfile:" & Environment.NewLine & ex.Message & Environment.NewLine & ex.StackTrace, "Critical Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Shared Sub WriteLog(ByVal objException As Exception)
        WriteLog(GetExceptionText(objException))
    End Sub

    Public Shared Function GetBugInfo(ByVal objException As Exception) As String
        Dim strBugInfo As String = String.Empty

        strBugInfo &= "Version: " & ApplicationHelper.AppVersion.ToString() & Environment.NewLine

        Try
            strBugInfo &= "OS: " & My.Computer.Info.OSFullName & Environment.NewLine
        Catch ex As Exception

        End Try

        If Not IsNothing(objException) Then
            strBugInfo &= Environment.NewLine & Environment.NewLine & GetExceptionText(objException)
        End If

        Return strBugInfo
    End Function

    ''' <summary>
    ''' Gives the type name, message and stack trace on separate lines; objException must not be
    ''' Nothing.
    ''' </summary>
    Public Shared Function GetExceptionText(ByVal objException As Exception) As String
        Return objException.GetType.ToString() & Environment.NewLine & objException.Message & Environment.NewLine & objException.StackTrace
    End Function

    ''' <summary>
    ''' Puts the sender's e-mail and description in front of the bug info and sends the exception
    ''' message as the first argument. Any failure is only logged, so callers never see an error.
    ''' </summary>
    Public Shared Sub SubmitBugSilent(ByVal objException As Exception, ByVal strEmail As String, ByVal strDescription As String)
        Try
            Dim strBugInfo As String = LogHelper.GetBugInfo(objException)
            strBugInfo = "From: " & strEmail & Environment.NewLine & "Message: " & strDescription & Environment.NewLine & Environment.NewLine & strBugInfo

            Dim objSharedServices = ApplicationHelper.GetSharedServices()
            objSharedServices.SendErrorReport(objException.Message, strBugInfo)
        Catch ex As Exception
            LogHelper.WriteLog(ex)
        End Try
    End Sub
End Class
End Namespace
