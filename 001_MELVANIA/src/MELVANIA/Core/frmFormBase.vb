Namespace MELVANIA.Core
Public Class frmFormBase
    Private m_blnFormStarted As Boolean = False
    Private m_intTargetClientHeight As Integer
    Private m_intClientHeightStep As Integer

    Sub New()

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Runs on Load. AppIcon is Nothing if InitApplication has not run yet.
    ''' </summary>
    Private Sub frmFormBase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.Icon = ApplicationHelper.AppIcon
            Me.tmrFormLoading.Start()
        Catch ex As Exception
            LogHelper.ErrorHandler(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This is a one-shot timer: it stops itself, so m_blnFormStarted is set only once, 500 ms
    ''' after load.
    ''' </summary>
    Private Sub tmrFormLoading_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrFormLoading.Tick
        Try
            Me.tmrFormLoading.Stop()
            Me.m_blnFormStarted = True
        Catch ex As Exception
            LogHelper.ErrorHandler(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Every 50 ms moves the height one step toward m_intTargetClientHeight, snapping to it and
    ''' stopping once the next step would reach or pass it.
    ''' </summary>
    Private Sub tmrClientHeight_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrClientHeight.Tick
        Try
            Dim intNewClientHeight As Integer = Me.ClientSize.Height


            If intNewClientHeight < Me.m_intTargetClientHeight Then
                If intNewClientHeight + Me.m_intClientHeightStep >= Me.m_intTargetClientHeight Then
                    intNewClientHeight = Me.m_intTargetClientHeight
                    Me.tmrClientHeight.Stop()
                Else
                    intNewClientHeight += Me.m_intClientHeightStep
                End If
            Else
                If intNewClientHeight - Me.m_intClientHeightStep <= Me.m_intTargetClientHeight Then
                    intNewClientHeight = Me.m_intTargetClientHeight
                    Me.tmrClientHeight.Stop()
                Else
                    intNewClientHeight -= Me.m_intClientHeightStep
                End If
            End If

            Me.ApplyClientHeight(intNewClientHeight)

        Catch ex As Exception
            LogHelper.ErrorHandler(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Set the heigth of the Form
    ''' </summary>
    ''' <param name="intClientHeight">the new heigth</param>
    ''' <remarks>the heigth will be set slowly (animated)</remarks>
    Protected Sub SetClientHeight(ByVal intClientHeight As Integer)
        Me.m_intTargetClientHeight = intClientHeight
        ' The step is a fifth of the distance, at least 1 pixel. For example, going from 300 to
        ' 400 gives 20 per tick, so about five ticks (250 ms).
        Me.m_intClientHeightStep = Math.Abs(Me.m_intTargetClientHeight - Me.ClientSize.Height) \ 5
        If Me.m_intClientHeightStep < 1 Then Me.m_intClientHeightStep = 1

        ' Until 500 ms after load, the height is applied at once without animation.
        If Me.m_blnFormStarted = True Then
            Me.tmrClientHeight.Start()
        Else
            Me.ApplyClientHeight(intClientHeight)
        End If


    End Sub

    Private Sub ApplyClientHeight(ByVal intClientHeight As Integer)
        Me.ClientSize = New System.Drawing.Size(Me.ClientSize.Width, intClientHeight)
    End Sub
End Class
End Namespace
