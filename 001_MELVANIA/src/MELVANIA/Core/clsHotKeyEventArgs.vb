' Read-only event data for a fired hotkey: its registered name, key, modifier flags and whether it
' was registered system-wide or matched from the application's own key messages.
Namespace MELVANIA.Core
 Public Class clsHotKeyEventArgs
    Inherits EventArgs

    Private m_Key As System.Windows.Forms.Keys
    Private m_Modifiers As enumModifiers
    Private m_strName As String
    Private m_blnGlobal As Boolean

    Public Sub New(strName As String, intKey As System.Windows.Forms.Keys, intModifiers As enumModifiers, blnGlobal As Boolean)
        m_strName = strName
        m_Key = intKey
        m_Modifiers = intModifiers
        m_blnGlobal = blnGlobal
    End Sub

    Public ReadOnly Property Key() As System.Windows.Forms.Keys
        Get
            Return m_Key
        End Get
    End Property

    Public ReadOnly Property Modifiers() As enumModifiers
        Get
            Return m_Modifiers
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return m_strName
        End Get
    End Property

    ''' <summary>
    ''' Brackets are needed because Global is a reserved word in Visual Basic.
    ''' </summary>
    Public ReadOnly Property [Global]() As Boolean
        Get
            Return m_blnGlobal
        End Get
    End Property

End Class
End Namespace
