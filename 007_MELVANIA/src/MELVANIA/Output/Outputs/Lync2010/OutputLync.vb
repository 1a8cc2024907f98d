Namespace MELVANIA.Output.Outputs.Lync2010

    Partial Public Class OutputLync
        Implements IOutput, IOutputImageFormat

        ''' <summary>
        ''' Creates a new instance of the OutputLync
        ''' </summary>
        ''' <param name="strName">Name of the Output</param>
        ''' <param name="intFileNameType">FileName Type</param>
        ''' <param name="strFileNameValue">FileName Value</param>
        ''' <param name="intImageFormat">Bildformat</param>
        ''' <param name="intImageQuality">Bildqualität</param>
        ''' <remarks></remarks>
        Friend Sub New(strName As String, intFileNameType As enumFileNameType, strFileNameValue As String, intImageFormat As enumImageFormat, intImageQuality As Integer)
            ' Values are stored as given, without checks.
            m_Name = strName
            m_FileNameType = intFileNameType
            m_FileNameValue = strFileNameValue
            m_ImageFormat = intImageFormat
            m_ImageQuality = intImageQuality
        End Sub

        Friend ReadOnly Property Name As String Implements IOutput.Name
            Get
                Return m_Name
            End Get
        End Property

        Friend ReadOnly Property Information As String Implements IOutput.Information
            Get
                ' This output shows no extra information.
                Return String.Empty
            End Get
        End Property

        ''' <summary>
        ''' Gets a value indicate whereas the file name value can bei used
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property FileNameAvailable As Boolean Implements IOutputFileName.FileNameAvailable
            Get
                ' A file name can always be set for this output.
                Return True
            End Get
        End Property

        ''' <summary>
        ''' gets the filetype
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property FileNameType As enumFileNameType Implements IOutputFileName.FileNameType
            Get
                Return m_FileNameType
            End Get
        End Property

        ''' <summary>
        ''' Gets the file name value
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property FileNameValue As String Implements IOutputFileName.FileNameValue
            Get
                Return m_FileNameValue
            End Get
        End Property

        ''' <summary>
        ''' Gets the Image format
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ImageFormat As enumImageFormat Implements IOutputImageFormat.ImageFormat
            Get
                Return m_ImageFormat
            End Get
        End Property

        ''' <summary>
        ''' gets the image quality
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ImageQuality As Integer Implements IOutputImageFormat.ImageQuality
            Get
                Return m_ImageQuality
            End Get
        End Property

        ''' <summary>
        ''' gets a value indicate whereas the image format png is available
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ImageFormatSupportsPng As Boolean Implements IOutputImageFormat.ImageFormatSupportsPng
            Get
                ' Every image format is offered for this output.
                Return True
            End Get
        End Property

        ''' <summary>
        ''' gets a value indicate wheteras the image format jpeg is available
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ImageFormatSupportsJpeg As Boolean Implements IOutputImageFormat.ImageFormatSupportsJpeg
            Get
                Return True
            End Get
        End Property

        ''' <summary>
        ''' gets a value indicate wheteras the image format gif is available
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ImageFormatSupportsGif As Boolean Implements IOutputImageFormat.ImageFormatSupportsGif
            Get
                Return True
            End Get
        End Property

        ''' <summary>
        ''' gets a value indicate wheteras the image format bmp is available
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ImageFormatSupportsBmp As Boolean Implements IOutputImageFormat.ImageFormatSupportsBmp
            Get
                Return True
            End Get
        End Property

    End Class

End Namespace
