Imports System.Drawing
Imports System.Windows.Forms

Namespace MELVANIA.Output

''' <summary>
''' Represents a add-in for output
''' </summary>
<Obsolete("Please use 'OutputAddIn' from namespace 'BS.Output.V2'")>
Public MustInherit Class OutputAddIn(Of TypeOutput As IOutput, TypeOutputSendOptions As IOutputSendOptions)
   Implements IOutputAddIn

   ''' <summary>
   ''' Gets the unique ID
   ''' </summary>
   Protected MustOverride ReadOnly Property ID As Guid

   ''' <summary>
   ''' Returns the name of add-In
   ''' </summary>
   Protected MustOverride ReadOnly Property Name() As String

   ''' <summary>
   ''' Returns the Category of add-In
   ''' </summary>
   Protected MustOverride ReadOnly Property Category() As OutputCategory

   ''' <summary>
   ''' Return a 64x32 image to show the output in a listview
   ''' </summary>
   Protected MustOverride ReadOnly Property Image64x32() As Image

   ''' <summary>
   ''' Returns true when output can be edit
   ''' </summary>
   Protected MustOverride ReadOnly Property Editable As Boolean

   ''' <summary>
   ''' Returns true when multiple instances of output are possible
   ''' </summary>
   Protected MustOverride ReadOnly Property MultiInstancePossible As Boolean

   ''' <summary>
   ''' Creates a new instance of output
   ''' </summary>
   Protected MustOverride Function CreateOutput(ByVal objFormOwner As Windows.Forms.IWin32Window,
                                                ByRef blnCancel As Boolean) As TypeOutput

   ''' <summary>
   ''' Edits a existing output
   ''' </summary>
   Protected MustOverride Function EditOutput(ByVal objFormOwner As Windows.Forms.IWin32Window, ByRef blnCancel As Boolean,
                                              ByVal objOutput As TypeOutput) As TypeOutput

   ''' <summary>
   ''' Returns the handle for output control
   ''' </summary>
   Protected MustOverride Function GetSendOptions(ByVal objFormOwner As Windows.Forms.IWin32Window, ByRef blnCancel As Boolean,
                                                  objOutput As TypeOutput) As TypeOutputSendOptions

   ''' <summary>
   ''' Send a image asynchronous to output
   ''' </summary>
   Protected MustOverride Sub SendImageAsync(ByVal objOutput As TypeOutput, ByVal objImage As Image,
                                             ByVal objSendOptions As TypeOutputSendOptions, ByVal objSendResult As SendResult)

   ''' <summary>
   ''' Serialize a output. All property values should be store in the returned collection, so the output can be 
   ''' deserialize correctly with the DeserializeOutput-method.
   ''' </summary>
   Protected MustOverride Function SerializeOutput(ByVal objOutput As TypeOutput) As OutputValueCollection

   ''' <summary>
   ''' Deserialize a output with the given values.
   ''' </summary>
   Protected MustOverride Function DeserializeOutput(ByVal objOutputValues As OutputValueCollection) As TypeOutput

#Region "Interface IOutputAddIn"

   ''' <summary>
   ''' Returns a unique ID for add-in
   ''' </summary>
   Private ReadOnly Property IOutputAddIn_ID() As Guid Implements IOutputAddIn.ID
      Get
         ' These private implementations forward the host's IOutputAddIn calls to the protected
         ' typed members, so derived add-ins only deal with their own output and send-option
         ' types.
         Return Me.ID
      End Get
   End Property

   ''' <summary>
   ''' Returns the type of output
   ''' </summary>
   Private ReadOnly Property IOutputAddIn_OutputType() As Type Implements IOutputAddIn.OutputType
      Get
         ' Reports the generic argument, not the runtime type of any instance, so the host sees
         ' the declared output type.
         Return GetType(TypeOutput)
      End Get
   End Property

   ''' <summary>
   ''' Returns the name of add-In
   ''' </summary>
   Private ReadOnly Property IOutputAddIn_Name() As String Implements IOutputAddIn.Name
      Get
         Return Me.Name
      End Get
   End Property

   ''' <summary>
   ''' Returns the Category of add-In
   ''' </summary>
   Private ReadOnly Property IOutputAddIn_Category() As OutputCategory Implements IOutputAddIn.Category
      Get
         Return Me.Category
      End Get
   End Property

   ''' <summary>
   ''' Return a 64x32 image to show the output in a listview
   ''' </summary>
   Private ReadOnly Property IOutputAddIn_Image64x32() As Image Implements IOutputAddIn.Image64x32
      Get
         Return Me.Image64x32
      End Get
   End Property

   ''' <summary>
   ''' Return a 16x16 image to show the output in a listview
   ''' </summary>
   Protected Overridable ReadOnly Property Image16x16() As Image
      Get
         ' Builds a new thumbnail on every read. The 64x32 source is squeezed to 16x16, halving
         ' its width-to-height ratio: width shrinks by 4, height only by 2. Override to supply a
         ' proper square icon.
         Return Me.Image64x32.GetThumbnailImage(16, 16, Nothing, Nothing)
      End Get
   End Property
   Private ReadOnly Property IOutputAddIn_Image16x16() As Image Implements IOutputAddIn.Image16x16
      Get
         Return Me.Image16x16
      End Get
   End Property

   ''' <summary>
   ''' Returns true when output can be edit
   ''' </summary>
   Private ReadOnly Property IOutputAddIn_Editable As Boolean Implements IOutputAddIn.Editable
      Get
         Return Me.Editable
      End Get
   End Property

   ''' <summary>
   ''' Returns true when multiple instances of output are possible
   ''' </summary>
   Private ReadOnly Property IOutputAddIn_MultiInstancePossible As Boolean Implements IOutputAddIn.MultiInstancePossible
      Get
         Return Me.MultiInstancePossible
      End Get
   End Property

   ''' <summary>
   ''' Creates a new instance of output
   ''' </summary>
   Private Function IOutputAddIn_CreateOutput(objFormOwner As IWin32Window, ByRef blnCancel As Boolean) As IOutput Implements IOutputAddIn.CreateOutput
      ' blnCancel is ByRef, so a cancel set by the derived add-in reaches the host.
      Return CreateOutput(objFormOwner, blnCancel)
   End Function

   ''' <summary>
   ''' Edits a existing output
   ''' </summary>
   Private Function IOutputAddIn_EditOutput(objFormOwner As IWin32Window, ByRef blnCancel As Boolean, objOutput As IOutput) As IOutput _
      Implements IOutputAddIn.EditOutput
      ' The host must pass an output of this add-in's type; any other IOutput type throws
      ' InvalidCastException here.
      Return EditOutput(objFormOwner, blnCancel, CType(objOutput, TypeOutput))
   End Function

   ''' <summary>
   ''' Returns the handle for output control
   ''' </summary>
   Private Function IOutputAddIn_SendOptions(objFormOwner As IWin32Window, ByRef blnCancel As Boolean, objOutput As IOutput) _
      As IOutputSendOptions Implements IOutputAddIn.GetSendOptions
      ' Same cast as EditOutput: an output of another type throws InvalidCastException.
      Return GetSendOptions(objFormOwner, blnCancel, CType(objOutput, TypeOutput))
   End Function

   ''' <summary>
   ''' Send output asynchron
   ''' </summary>
   Private Sub IOutputAddIn_SendOutputAsync(ByVal objOutput As IOutput, ByVal objImage As Image,
                                            ByVal objSendOptions As IOutputSendOptions, objSendResult As SendResult) _
      Implements IOutputAddIn.SendImageAsync
      ' Both the output and the send options must be this add-in's own types, or the cast throws
      ' before SendImageAsync runs. The SendResult is handed through unchanged, so results are
      ' reported by setting its members.
      SendImageAsync(CType(objOutput, TypeOutput), objImage, CType(objSendOptions, TypeOutputSendOptions),
                     objSendResult)
   End Sub

   ''' <summary>
   ''' Serialize a output
   ''' </summary>
   Private Function IOutputAddIn_SerializeOutput(objOutput As IOutput) As OutputValueCollection Implements IOutputAddIn.SerializeOutput
      ' The returned collection must hold every value DeserializeOutput needs, since it is the
      ' only input there.
      Return SerializeOutput(CType(objOutput, TypeOutput))
   End Function

   ''' <summary>
   ''' Deserialize a output
   ''' </summary>
   Private Function IOutputAddIn_DeserializeOutput(objOutputValues As OutputValueCollection) As IOutput Implements IOutputAddIn.DeserializeOutput
      ' No cast is needed here; the typed result widens to IOutput.
      Return DeserializeOutput(objOutputValues)
   End Function

#End Region

End Class

End Namespace
