Namespace MELVANIA.Output

    ''' <summary>
    ''' Marker for the options an add-in collects before a send; each add-in defines its own members.
    ''' </summary>
    Public Interface IOutputSendOptions
    End Interface
End Namespace
