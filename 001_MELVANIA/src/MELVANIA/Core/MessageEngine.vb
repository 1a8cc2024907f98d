Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Namespace MELVANIA.Core
''' <summary>
''' Messaging engine based on UDP
''' </summary>
Public Class MessageEngine
    Implements IDisposable

#Region "Constants"
    Public Const MESSAGE_ECHO As String = "echo"
    Public Const MESSAGE_CLIENT As String = "client"
    Public Const MESSAGE_LICENSE_ACTIVATION_REQUEST As String = "license_activation_request"
    Public Const MESSAGE_LICENSE_ACTIVATION_RESPONSE As String = "license_activation_response"
    Public Const MESSAGE_LICENSE_ACTIVATE As String = "license_activate"
    Public Const MESSAGE_LICENSE_DEACTIVATE As String = "license_deactivate"
#End Region

#Region "Members"
    Dim m_UdpClient As UdpClient
    Dim m_ReceiveThread As Thread
    Dim m_ThreadEvent As AutoResetEvent
    Dim m_WaitHandle As WaitHandle()
#End Region

#Region "Constructor"
    Sub New(ByVal intCommunicationPort As Integer)
        ' One-element array, so WaitAny in Receive polls the stop event alone.
        ReDim m_WaitHandle(0)

        Try
            'Try creating UDP client
            m_UdpClient = New UdpClient
            ' ReuseAddress must be set before Bind. It lets several processes on this machine bind
            ' the same port.
            m_UdpClient.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
            m_UdpClient.Client.Bind(New IPEndPoint(Net.IPAddress.Any, intCommunicationPort))
        Catch ex As Exception
            'Creating UDP client has failed
            If IsNothing(m_UdpClient) = False Then m_UdpClient.Close()
            m_UdpClient = Nothing
            ' On failure no thread starts, so SendMessage does nothing and MessageReceived never
            ' fires.
            Exit Sub
        End Try

        'Create new event
        m_ThreadEvent = New AutoResetEvent(False)
        m_WaitHandle(0) = m_ThreadEvent

        'Create new thread
        m_ReceiveThread = New Thread(New ThreadStart(AddressOf Receive))
        m_ReceiveThread.IsBackground = True
        m_ReceiveThread.Name = "MessageEngine"
        m_ReceiveThread.Start()
    End Sub
#End Region

#Region "Message Methods"
    ''' <summary>
    ''' Waits for incomming messages on a background thread
    ''' </summary>
    ''' <remarks>Raises MessageReceived event</remarks>
    Private Sub Receive()
        Dim blnExit As Boolean = False
        While Not blnExit
            Try
                'Get next message from queue

                Dim bteBuffer As Byte()
                Dim objFromPoint As IPEndPoint = Nothing
                Dim objMessage As MessageReceive

                ' Any failure drops that datagram and the loop keeps running. This covers socket
                ' errors, malformed XML and exceptions thrown by handlers.
                Try
                    ' Blocks until a datagram arrives. Dispose ends the block by closing the
                    ' client, which makes this call throw.
                    bteBuffer = m_UdpClient.Receive(objFromPoint)

                    Using objStream As New MemoryStream(bteBuffer)
                        Using objReader As New StreamReader(objStream)
                            ' Decoded as UTF-8 unless a byte order mark says otherwise. Handlers
                            ' run on this background thread, not the UI thread.
                            objMessage = MessageReceive.GetMesageFromXml(objReader.ReadToEnd, objFromPoint)
                            RaiseEvent MessageReceived(Me, New MessegaReceivedEventArgs(objMessage))
                        End Using
                    End Using

                Catch ex As Exception
                End Try
            Finally
                'Check if thread should exit
                Dim intIndex As Integer = WaitHandle.WaitAny(m_WaitHandle, 0, False)
                ' Timeout 0 only polls. WaitAny returns 0 once Dispose has set the event,
                ' otherwise WaitTimeout, so the loop continues.
                If intIndex = 0 Then blnExit = True
            End Try
        End While
    End Sub
    ''' <summary>
    ''' Sends message as datagram into net.
    ''' </summary>
    Public Sub SendMessage(ByVal strAddress As String, ByVal intPort As Integer, ByVal objMessage As MessageSend)
        If IsNothing(m_UdpClient) = False Then
            'Obtain xml message
            Dim bteBuffer As Byte()

            Using objStream As New MemoryStream
                Using objWriter As New StreamWriter(objStream)
                    ' StreamWriter defaults to UTF-8 without a byte order mark, matching the
                    ' declaration written by GetMesageXml.
                    objWriter.Write(MessageSend.GetMesageXml(objMessage))
                End Using
                ' Read after the writer is disposed so its buffer has been flushed. ToArray still
                ' works on a closed MemoryStream.
                bteBuffer = objStream.ToArray
            End Using

            'Send message to network
            Try
                ' Send failures are ignored, and UDP gives no delivery confirmation either.
                m_UdpClient.Send(bteBuffer, bteBuffer.Length, strAddress, intPort)
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Disposes object
    ''' </summary>
    ''' <remarks>Must be invoked !!!</remarks>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        'Close UDP client
        If IsNothing(m_UdpClient) = False Then
            ' Closing first unblocks Receive. Setting the event alone would leave the thread
            ' blocked in Receive and Join would not return.
            m_UdpClient.Close()
        End If

        'Signal run thread stop and wait until stops 
        If IsNothing(m_ThreadEvent) = False Then m_ThreadEvent.Set()
        If IsNothing(m_ReceiveThread) = False Then m_ReceiveThread.Join()
        If IsNothing(m_ThreadEvent) = False Then m_ThreadEvent.Close()
    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' Occures when new message is received
    ''' </summary>
    Public Event MessageReceived(ByVal sender As Object, ByVal e As MessegaReceivedEventArgs)
#End Region
End Class
End Namespace
