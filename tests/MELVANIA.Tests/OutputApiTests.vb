Imports System.Drawing

''' <summary>
''' The output API (005) as a host uses it.
''' </summary>
Public Class OutputApiTests

    <Fact>
    Public Sub OutputValueCollection_MissingNameGivesDefault_SecondAddThrows()
        Dim objValues As New OutputValueCollection
        objValues.Add(New OutputValue("Url", "http://a"))

        ' The two-argument indexer returns a value holding the given default when the name is
        ' absent. The lookup does not add that name, so Count stays 1.
        Assert.Equal("x", objValues("Missing", "x").Value)
        Assert.Equal("http://a", objValues("Url", "x").Value)
        Assert.Equal(1, objValues.Count)
        ' Names are unique within the collection: adding a second value under an existing name
        ' throws instead of replacing the first one.
        Assert.Throws(Of ArgumentException)(Sub() objValues.Add(New OutputValue("Url", "http://b")))
    End Sub

    ''' <summary>
    ''' This is the smallest IOutput possible. It serves as the base of OtherOutput and as the
    ''' wrong-typed output at the end of the test below.
    ''' </summary>
    Private Class TestOutput
        Implements IOutput
        Public ReadOnly Property Name As String Implements IOutput.Name
            Get
                Return "Test"
            End Get
        End Property
        Public ReadOnly Property Information As String Implements IOutput.Information
            Get
                Return ""
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OtherOutput derives from TestOutput so that a plain TestOutput is a valid IOutput but not
    ''' the add-in's own output type.
    ''' </summary>
    Private Class OtherOutput
        Inherits TestOutput
    End Class

    Private Class TestSendOptions
        Implements IOutputSendOptions
    End Class

    ''' <summary>
    ''' The add-in is typed on OtherOutput, but the test calls it only through V2.IOutputAddIn. The
    ''' base class must therefore pass IOutput values to and from these typed overrides.
    ''' </summary>
    Private Class TestAddIn
        Inherits V2.OutputAddIn(Of OtherOutput, TestSendOptions)

        Protected Overrides ReadOnly Property ID As Guid = Guid.NewGuid
        Protected Overrides ReadOnly Property Name As String = "Test"
        Protected Overrides ReadOnly Property GroupName As String = "Test"
        Protected Overrides ReadOnly Property Description As String = "Test"
        Protected Overrides ReadOnly Property Category As OutputCategory = OutputCategory.Misc
        Protected Overrides ReadOnly Property Image64x32 As Image = New Bitmap(64, 32)
        Protected Overrides ReadOnly Property Editable As Boolean = True
        Protected Overrides ReadOnly Property MultiInstancePossible As Boolean = True

        Protected Overrides Function CreateOutput(Owner As IWin32Window) As OtherOutput
            Return New OtherOutput
        End Function
        Protected Overrides Function EditOutput(Owner As IWin32Window, Output As OtherOutput) As OtherOutput
            Return Output
        End Function
        ''' <summary>
        ''' This sets Cancel through ByRef and returns Nothing. The test checks that both reach a
        ''' caller who goes through the untyped interface.
        ''' </summary>
        Protected Overrides Function GetSendOptions(Owner As IWin32Window, Output As OtherOutput, ImageData As ImageData, ByRef Cancel As Boolean) As TestSendOptions
            Cancel = True
            Return Nothing
        End Function
        Protected Overrides Sub SendAsync(Output As OtherOutput, ImageData As ImageData, SendOptions As TestSendOptions, SendResult As SendResult)
        End Sub
        Protected Overrides Function SerializeOutput(objOutput As OtherOutput) As OutputValueCollection
            Return New OutputValueCollection
        End Function
        Protected Overrides Function DeserializeOutput(objOutputValues As OutputValueCollection) As OtherOutput
            Return New OtherOutput
        End Function
    End Class

    <Fact>
    Public Sub V2AddIn_CancelReachesCaller_OutputOfOtherTypeThrows()
        Dim objAddIn As V2.IOutputAddIn = New TestAddIn
        Dim blnCancel As Boolean = False

        ' OutputType reports the generic output argument of the add-in, OtherOutput, not the
        ' IOutput the interface works with.
        Assert.Equal(GetType(OtherOutput), objAddIn.OutputType)
        Assert.Null(objAddIn.GetSendOptions(Nothing, objAddIn.CreateOutput(Nothing), Nothing, blnCancel))
        Assert.True(blnCancel)
        ' A TestOutput is not an OtherOutput. Editing it through the interface must fail with
        ' InvalidCastException rather than reach EditOutput.
        Assert.Throws(Of InvalidCastException)(Function() objAddIn.EditOutput(Nothing, New TestOutput))
    End Sub

End Class
