' Carries the file name, image format and image quality that a Lync send operation needs, packaged
' as IOutputSendOptions.
Namespace MELVANIA.Output.Outputs.Lync2010
    Public Class LyncSendOptions
        Implements IOutputSendOptions

        ''' <summary>
        ''' All three values are set only here, because the class exposes them read-only; being
        ''' Friend, the constructor can only be called from within this assembly.
        ''' </summary>
        Friend Sub New(ByVal strFileName As String, ByVal intImageFormat As MELVANIA.Core.enumImageFormat, ByVal intImageQuality As Integer)
            mstrFileName = strFileName
            menuImageFormat = intImageFormat
            mintImageQuality = intImageQuality
        End Sub

        Private mstrFileName As String
        Friend Function GetFileName() As String
            Return mstrFileName
        End Function

        Private menuImageFormat As MELVANIA.Core.enumImageFormat
        Friend ReadOnly Property ImageFormat() As MELVANIA.Core.enumImageFormat
            Get
                Return menuImageFormat
            End Get
        End Property

        Private mintImageQuality As Integer
        Friend ReadOnly Property ImageQuality() As Integer
            Get
                Return mintImageQuality
            End Get
        End Property
    End Class
End Namespace
