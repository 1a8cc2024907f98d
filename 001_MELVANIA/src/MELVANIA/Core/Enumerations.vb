Namespace MELVANIA.Core

    ''' <summary>
    ''' How an output gets the credentials for its service. Starts at 1, the default of a new output.
    ''' </summary>
    Public Enum enumLoginType
        OnDemand = 1
        FixedCredentials = 2
        IntegratedAuthentication = 3
    End Enum

    ''' <summary>
    ''' How the file name of a sent image is made (see OutputHelper.GetOutputFileName).
    ''' </summary>
    Public Enum enumFileNameType
        FixedText = 1
        ImageTitle = 2
        DateTimeFormat = 3
        RandomText = 4
    End Enum

    Public Enum enumImageFormat
        Png = 1
        Jpeg = 2
        Gif = 3
        Bmp = 4
    End Enum

    ''' <summary>
    ''' The Win32 MOD_ flags that RegisterHotKey takes.
    ''' </summary>
    <Flags()>
    Public Enum enumModifiers
        None = 0
        Alt = 1
        Control = 2
        Shift = 4
        Win = 8
    End Enum

End Namespace
