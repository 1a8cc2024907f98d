' Defines the current add-in contract for outputs. Compared with the older one, it adds
' Description and GroupName, drops the cancel flag from creating and editing, and passes ImageData
' instead of an Image when choosing send options and sending.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel

Namespace MELVANIA.Output.V2
    <EditorBrowsable(EditorBrowsableState.Never)>
    Public Interface IOutputAddIn

        ReadOnly Property ID() As Guid
        ReadOnly Property Name() As String
        ReadOnly Property Description() As String
        ReadOnly Property Category() As OutputCategory
        ReadOnly Property GroupName() As String
        ReadOnly Property Image64x32() As Image
        ReadOnly Property Image16x16() As Image
        ReadOnly Property Editable() As Boolean
        ReadOnly Property MultiInstancePossible() As Boolean
        ReadOnly Property OutputType() As Type

        Function CreateOutput(ByVal Owner As IWin32Window) As IOutput
        Function EditOutput(ByVal Owner As IWin32Window, ByVal Output As IOutput) As IOutput
        Function SerializeOutput(ByVal Output As IOutput) As OutputValueCollection
        Function DeserializeOutput(ByVal OutputValues As OutputValueCollection) As IOutput
        ''' <summary>
        ''' Only this step still reports cancellation through a ByRef flag, now the last parameter.
        ''' </summary>
        Function GetSendOptions(ByVal Owner As IWin32Window, ByVal Output As IOutput, ByVal ImageData As ImageData, ByRef Cancel As Boolean) As IOutputSendOptions
        ''' <summary>
        ''' As a Sub it returns nothing to the caller, which only hands in a SendResult object
        ''' alongside the data.
        ''' </summary>
        Sub SendAsync(ByVal Output As IOutput, ByVal ImageData As ImageData, ByVal SendOptions As IOutputSendOptions, ByVal SendResult As SendResult)

    End Interface
End Namespace
