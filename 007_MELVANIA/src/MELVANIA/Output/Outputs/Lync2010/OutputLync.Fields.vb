Namespace MELVANIA.Output.Outputs.Lync2010

    ''' <summary>
    ''' The fields of the Lync output; its constructor and properties are in OutputLync.vb.
    ''' </summary>
    Partial Public Class OutputLync

        Private m_Name As String
        Private m_FileNameType As enumFileNameType
        Private m_FileNameValue As String
        Private m_ImageFormat As enumImageFormat
        Private m_ImageQuality As Integer

    End Class

End Namespace
