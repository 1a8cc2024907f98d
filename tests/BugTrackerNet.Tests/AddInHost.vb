Imports System.ComponentModel
Imports MELVANIA.Core.Output

''' <summary>
''' Stands where the host stands, behind the licence check as tests do: the add-ins deployed in AppData\Plugins\,
''' loaded through OutputLoader, a stand-in server on this machine, and a way to answer the dialogs they show.
''' </summary>
Public Module AddInHost

    Public Const USER As String = "anna"
    Public Const PASSWORD As String = "secret"

    Private ReadOnly s_objLock As New Object
    Private s_strBaseUrl As String

    ''' <summary>
    ''' Starts the stand-in server once and returns its address.
    ''' </summary>
    Public Function Enter() As String
        SyncLock s_objLock
            If s_strBaseUrl Is Nothing Then
                LicenseManager.CurrentContext = New Design.DesigntimeLicenseContext()
                ApplicationHelper.InitApplication(Nothing, New Version(1, 0), IO.Path.Combine(IO.Path.GetDirectoryName(GetType(AddInHost).Assembly.Location), "AppData") & IO.Path.DirectorySeparatorChar, String.Empty)

                Dim strData As String = IO.Path.Combine(IO.Path.GetTempPath, "melvania-server-" & Guid.NewGuid.ToString("N"))
                Dim objServer As StandInServer.StandInServer = Nothing
                s_strBaseUrl = StandIn.StartServer(strData, USER, PASSWORD, objServer) & "/"
                ApplicationHelper.SHAREDSERVICES_URL = s_strBaseUrl & "SharedServices.asmx"
            End If
            Return s_strBaseUrl
        End SyncLock
    End Function

    Public Function GetAddIn(strName As String) As MELVANIA.Output.V2.IOutputAddIn
        For Each objAddIn As MELVANIA.Output.V2.IOutputAddIn In OutputLoader.GetAddInList()
            If objAddIn.Name = strName Then Return objAddIn
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Answers the first dialog named strFormName that opens on this thread with objAnswer, and returns a flag
    ''' that tells whether it was seen.
    ''' </summary>
    Public Function Answer(strFormName As String, objAnswer As Action(Of Form)) As Func(Of Boolean)
        Dim blnSeen As Boolean = False
        Dim objTimer As New Timer With {.Interval = 100}
        AddHandler objTimer.Tick,
            Sub()
                For Each objForm As Form In Application.OpenForms
                    If objForm.Name = strFormName AndAlso objForm.Visible Then
                        objTimer.Stop()
                        blnSeen = True
                        objAnswer(objForm)
                        Exit For
                    End If
                Next
            End Sub
        objTimer.Start()
        Return Function() blnSeen
    End Function

    Public Sub Click(objForm As Form, strButton As String)
        CType(objForm.Controls.Find(strButton, True)(0), Button).PerformClick()
    End Sub

End Module
