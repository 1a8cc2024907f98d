Namespace MELVANIA.Output

    '''-----------------------------------------------------------------------------
    ''' Project	 : BS.Output
    ''' Class	 : IOutput
    '''
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Defines functionality and presentation of an output.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Interface IOutput

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Returns the Name for this Output instance.
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        ReadOnly Property Name() As String

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Gets information to display to the user.
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        ReadOnly Property Information() As String
    End Interface
End Namespace
