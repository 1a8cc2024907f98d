' Declares the output category and send-result enumerations, along with the older add-in contract
' for outputs, now marked obsolete. An add-in creates or edits an output through dialogs parented
' to a given window. It saves the output as an OutputValueCollection and restores it from one. For
' each send, it first gathers options for that output, then passes the output, image and options
' to the asynchronous send.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel

Namespace MELVANIA.Output

#Region " Enumerations "
''' <summary>
''' Values are explicit, so reordering members keeps their numbers stable; Misc stands apart at 99.
''' </summary>
Public Enum OutputCategory
	BugTracker = 1
	InstantMessaging = 2
	MediaSharing = 3
	Applications = 4
	Misc = 99
End Enum

'''-----------------------------------------------------------------------------
''' Project	 : BS.Output
''' Enum	 : enumSendResult
'''
''' -----------------------------------------------------------------------------
''' <summary>
''' Returns possible results from output sending operations.
''' </summary>
''' -----------------------------------------------------------------------------
<EditorBrowsable(EditorBrowsableState.Never)>
Public Enum enumSendResult
	''' <summary>
	''' Numbering starts at 1, so an unset value of 0 matches no member.
	''' </summary>
	Success = 1				' The operation was successful
	Failed = 2				' The operation failed
	Canceled = 3			' The operation was canceled
End Enum
#End Region

    ''' <summary>
    ''' Any use of this interface draws a compiler warning naming the V2 replacement.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)>
    <Obsolete("Please use 'IOutputAddIn' from namespace 'BS.Output.V2'")>
    Public Interface IOutputAddIn

        ReadOnly Property ID() As Guid
        ReadOnly Property Name() As String
        ReadOnly Property Category() As OutputCategory
        ReadOnly Property Image64x32() As Image
        ReadOnly Property Image16x16() As Image
        ReadOnly Property Editable() As Boolean
        ReadOnly Property MultiInstancePossible() As Boolean
        ReadOnly Property OutputType() As Type

        ''' <summary>
        ''' The ByRef flag lets an implementation tell the caller the step was canceled, apart from
        ''' the returned object.
        ''' </summary>
        Function CreateOutput(ByVal objFormOwner As IWin32Window, ByRef blnCancel As Boolean) As IOutput
        Function EditOutput(ByVal objFormOwner As IWin32Window, ByRef blnCancel As Boolean, ByVal objOutput As IOutput) As IOutput
        Function GetSendOptions(ByVal objFormOwner As IWin32Window, ByRef blnCancel As Boolean, ByVal objOutput As IOutput) As IOutputSendOptions
        Sub SendImageAsync(ByVal objOutput As IOutput, ByVal objImage As Image, ByVal objSendOptions As IOutputSendOptions, ByVal objSendResult As SendResult)
        Function SerializeOutput(ByVal objOutput As IOutput) As OutputValueCollection
        Function DeserializeOutput(ByVal objOutputValues As OutputValueCollection) As IOutput

    End Interface
End Namespace
