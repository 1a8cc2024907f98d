' Event argument carrying one parsed MessageReceive to MessageReceived handlers, raised on
' MessageEngine's background receive thread once per successfully parsed datagram.
Namespace MELVANIA.Core
Public Class MessegaReceivedEventArgs
    Inherits EventArgs

#Region "Members"
    Private mMessage As MessageReceive
#End Region

#Region "Constructor"
    Sub New(ByVal objMessage As MessageReceive)
        Me.mMessage = objMessage
    End Sub
#End Region

#Region "Properties"
    Public ReadOnly Property Message() As MessageReceive
        Get
            Return Me.mMessage
        End Get
    End Property
#End Region
End Class
End Namespace
