' Adapts an add-in written against one concrete output type and one send-options type to the
' untyped IOutputAddIn interface. Each interface member is implemented by a private member that
' forwards to a protected member a subclass must supply, so outside callers see only the interface
' while subclasses work with their own types. Before forwarding, untyped IOutput and
' IOutputSendOptions arguments are cast to the generic type arguments, and results are widened
' back to the interface types on return. Only the 16x16 image has a default, which is derived from
' the 64x32 image.
Option Compare Binary
Option Explicit On
Option Strict On

Imports MELVANIA.Output.V2

Namespace MELVANIA.Output.V2

    ''' <summary>
    ''' Casts in the forwarding members throw InvalidCastException if the host passes an output or
    ''' options object created by a different add-in, because the constraints only guarantee the
    ''' interfaces, not the concrete types.
    ''' </summary>
    Public MustInherit Class OutputAddIn(Of TypeOutput As {IOutput}, TypeOutputSendOptions As {IOutputSendOptions})
        Implements IOutputAddIn

#Region "Declarations/Deklarationen"

#Region "OutputAddIn properties"

        Protected MustOverride ReadOnly Property ID As Guid
        ''' <summary>
        ''' Implementing the interface member privately under a suffixed name keeps the protected
        ''' name free for subclasses, and leaves the interface as the only public route to the
        ''' value.
        ''' </summary>
        Private ReadOnly Property ID_I As Guid Implements IOutputAddIn.ID
            Get
                Return Me.ID
            End Get
        End Property

        ''' <summary>
        ''' Reports the TypeOutput type argument itself, which is exactly the type every output
        ''' argument is cast to in the members below.
        ''' </summary>
        Private ReadOnly Property OutputType As Type Implements IOutputAddIn.OutputType
            Get
                Return GetType(TypeOutput)
            End Get
        End Property

        Protected MustOverride ReadOnly Property Name As String
        Private ReadOnly Property Name_I As String Implements IOutputAddIn.Name
            Get
                Return Me.Name
            End Get
        End Property


        Protected MustOverride ReadOnly Property GroupName As String
        Private ReadOnly Property GroupName_I As String Implements IOutputAddIn.GroupName
            Get
                Return Me.GroupName
            End Get
        End Property

        Protected MustOverride ReadOnly Property Description As String
        Private ReadOnly Property Description_I As String Implements IOutputAddIn.Description
            Get
                Return Me.Description
            End Get
        End Property

        Protected MustOverride ReadOnly Property Category As OutputCategory
        Private ReadOnly Property Category_I As OutputCategory Implements IOutputAddIn.Category
            Get
                Return Me.Category
            End Get
        End Property


        Protected MustOverride ReadOnly Property Image64x32 As Drawing.Image
        Private ReadOnly Property Image64x32_I() As Drawing.Image Implements IOutputAddIn.Image64x32
            Get
                Return Me.Image64x32
            End Get
        End Property

        ''' <summary>
        ''' The default shrinks the 64x32 image to 16x16, halving the width and quartering the
        ''' height, so the icon is squashed from 2:1 to 1:1. Each read creates a new Image. Override
        ''' this to supply a proper square icon.
        ''' </summary>
        Protected Overridable ReadOnly Property Image16x16 As Drawing.Image
            Get
                Return Me.Image64x32.GetThumbnailImage(16, 16, Nothing, Nothing)
            End Get
        End Property
        Private ReadOnly Property Image16x16_I() As Drawing.Image Implements IOutputAddIn.Image16x16
            Get
                Return Me.Image16x16
            End Get
        End Property

        Protected MustOverride ReadOnly Property Editable As Boolean
        Private ReadOnly Property Editable_I As Boolean Implements IOutputAddIn.Editable
            Get
                Return Me.Editable
            End Get
        End Property

        Protected MustOverride ReadOnly Property MultiInstancePossible As Boolean
        Private ReadOnly Property MultiInstancePossible_I As Boolean Implements IOutputAddIn.MultiInstancePossible
            Get
                Return Me.MultiInstancePossible
            End Get
        End Property

#End Region

#Region "OutputAddIn functions"

        Protected MustOverride Function CreateOutput(Owner As IWin32Window) As TypeOutput
        Private Function CreateOutput_I(Owner As IWin32Window) As IOutput Implements IOutputAddIn.CreateOutput
            Return Me.CreateOutput(Owner)
        End Function

        Protected MustOverride Function EditOutput(Owner As IWin32Window, Output As TypeOutput) As TypeOutput
        ''' <summary>
        ''' Public so code holding the concrete class can edit without going through the interface.
        ''' A Nothing argument passes the cast unchanged and reaches the subclass as Nothing.
        ''' </summary>
        Public Function Generic_EditOutput(Owner As IWin32Window, Output As IOutput) As IOutput
            Return Me.EditOutput(Owner, DirectCast(Output, TypeOutput))
        End Function
        Private Function EditOutput_I(Owner As IWin32Window, Output As IOutput) As IOutput Implements IOutputAddIn.EditOutput
            Return Generic_EditOutput(Owner, Output)
        End Function


        Protected MustOverride Function GetSendOptions(Owner As IWin32Window, Output As TypeOutput, ImageData As ImageData, ByRef Cancel As Boolean) As TypeOutputSendOptions
        ''' <summary>
        ''' Cancel is passed by reference end to end, so whatever the subclass assigns to it is what
        ''' the interface caller sees after the call returns.
        ''' </summary>
        Public Function Generic_GetSendOptions(Owner As IWin32Window, Output As IOutput, ImageData As ImageData, ByRef Cancel As Boolean) As IOutputSendOptions
            Return Me.GetSendOptions(Owner, DirectCast(Output, TypeOutput), ImageData, Cancel)
        End Function
        Private Function GetSendOptions_I(Owner As IWin32Window, Output As IOutput, ImageData As ImageData, ByRef Cancel As Boolean) As IOutputSendOptions Implements IOutputAddIn.GetSendOptions
            Return Generic_GetSendOptions(Owner, Output, ImageData, Cancel)
        End Function


        Protected MustOverride Sub SendAsync(Output As TypeOutput, ImageData As ImageData, SendOptions As TypeOutputSendOptions, SendResult As SendResult)
        ''' <summary>
        ''' Both the output and the options are cast before the subclass is called. SendResult is
        ''' handed over unchanged, and this method returns as soon as the subclass's SendAsync
        ''' returns.
        ''' </summary>
        Public Sub Generic_SendAsync(Output As IOutput, ImageData As ImageData, SendOptions As IOutputSendOptions, SendResult As SendResult)
            Me.SendAsync(DirectCast(Output, TypeOutput), ImageData, DirectCast(SendOptions, TypeOutputSendOptions), SendResult)
        End Sub
        Private Sub SendAsync_I(Output As IOutput, ImageData As ImageData, SendOptions As IOutputSendOptions, SendResult As SendResult) Implements IOutputAddIn.SendAsync
            Generic_SendAsync(Output, ImageData, SendOptions, SendResult)
        End Sub

        Protected MustOverride Function SerializeOutput(objOutput As TypeOutput) As OutputValueCollection
        ''' <summary>
        ''' Unlike edit and send, serialization has no public Generic_ wrapper, so the interface is
        ''' its only outside entry point.
        ''' </summary>
        Private Function SerializeOutput_I(objOutput As IOutput) As OutputValueCollection Implements IOutputAddIn.SerializeOutput
            Return Me.SerializeOutput(CType(objOutput, TypeOutput))
        End Function

        Protected MustOverride Function DeserializeOutput(objOutputValues As OutputValueCollection) As TypeOutput
        ''' <summary>
        ''' No cast is needed here because TypeOutput converts implicitly to IOutput through its
        ''' constraint.
        ''' </summary>
        Private Function DeserializeOutput_I(objOutputValues As OutputValueCollection) As IOutput Implements IOutputAddIn.DeserializeOutput
            Return Me.DeserializeOutput(objOutputValues)
        End Function

#End Region

#End Region 'Declarations

    End Class

End Namespace
