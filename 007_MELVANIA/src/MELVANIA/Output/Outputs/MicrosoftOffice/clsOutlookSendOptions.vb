' Carries the file name, image format and image quality that an Outlook send operation needs,
' passed around as IOutputSendOptions.
Imports MELVANIA.Core

Namespace MELVANIA.Output.Outputs.MicrosoftOffice
    Public Class clsOutlookSendOptions
        Implements IOutputSendOptions

        ''' <summary>
        ''' Values are fixed at construction, since no member changes them afterwards; the Friend
        ''' constructor keeps creation within this assembly.
        ''' </summary>
        Friend Sub New(ByVal strFileName As String,
                       ByVal intImageFormat As enumImageFormat,
                       ByVal intImageQuality As Integer)

            mstrFileName = strFileName
            menuImageFormat = intImageFormat
            mintImageQuality = intImageQuality

        End Sub


        Private mstrFileName As String
        Friend Function GetFileName() As String
            Return mstrFileName
        End Function

        Private menuImageFormat As MELVANIA.Core.enumImageFormat
        Friend ReadOnly Property ImageFormat() As enumImageFormat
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
