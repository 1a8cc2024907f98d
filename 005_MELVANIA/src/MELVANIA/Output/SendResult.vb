Option Explicit On
Option Strict On

Namespace MELVANIA.Output

''' <summary>
''' Represents the output result
''' </summary>
<System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
Public NotInheritable Class SendResult

   ''' <summary>
   ''' Returns or sets the result
   ''' </summary>
   Private mintResult As enumSendResult = enumSendResult.Failed
   ''' <summary>
   ''' Starts as Failed, so a send that never sets it reports failure.
   ''' </summary>
   Public Property Result() As enumSendResult
      Get
         Return mintResult
      End Get
      Set(value As enumSendResult)
         mintResult = value
      End Set
   End Property

   ''' <summary>
   ''' Returns or sets the result message
   ''' </summary>
   Private mstrResultMessage As String
   Public Property ResultMessage() As String
      Get
         Return mstrResultMessage
      End Get
      Set(value As String)
         mstrResultMessage = value
      End Set
   End Property

   ''' <summary>
   ''' Gets or sets a updated output
   ''' </summary>
   Private mobjUpdateOutput As IOutput
   Public Property UpdateOutput() As IOutput
      Get
         Return Me.mobjUpdateOutput
      End Get
      Set(value As IOutput)
         Me.mobjUpdateOutput = value
      End Set
   End Property

End Class

End Namespace
