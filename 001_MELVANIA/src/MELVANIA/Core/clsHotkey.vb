' Manages named keyboard shortcuts for one owner window and reports each one as a HotKeyPressed
' event. Global entries are registered with Windows under a global atom id and arrive as
' WM_HOTKEY. Local entries have id 0 and are matched when a key-down message passes the
' application message filter, by comparing the key code with the live modifier state. Both kinds
' sit in the private HotKeyRegistry, keyed by name, and every add, remove and lookup goes through
' it. Dispose unregisters global keys, releases their atoms and detaches the filter.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Namespace MELVANIA.Core
Public Class clsHotkey
    Implements System.Windows.Forms.IMessageFilter
    Implements IDisposable

    Private m_ownerHandle As IntPtr
    Private m_Hotkeys As HotKeyRegistry

    ''' <summary>
    ''' Raised synchronously from PreFilterMessage, so handlers run on the thread that pumps the
    ''' message loop.
    ''' </summary>
    Public Event HotKeyPressed(ByVal e As clsHotKeyEventArgs)

    Public Sub New(objOwnerHandle As IntPtr)
        MyBase.New()
        ' From here until Dispose, every message on this thread's loop passes through
        ' PreFilterMessage.
        Application.AddMessageFilter(Me)
        m_ownerHandle = objOwnerHandle
        m_Hotkeys = New HotKeyRegistry
    End Sub

    Public ReadOnly Property OwnerHandle() As System.IntPtr
        Get
            Return m_ownerHandle
        End Get
    End Property

    Public Function AddHotKey(ByVal strName As String, ByVal intKey As Keys, ByVal intModifiers As enumModifiers, ByVal blnGlobal As Boolean) As Boolean
        ' A combination with neither a key nor a modifier can never be matched, so it is refused.
        If (intKey = Keys.None AndAlso intModifiers = enumModifiers.None) Then
            Return False
        End If

        ' Names and combinations are both unique: a second Ctrl+S under another name, or a
        ' repeated name, returns False and changes nothing.
        If (m_Hotkeys.ContainsName(strName) OrElse m_Hotkeys.ContainsCombination(intKey, intModifiers)) Then
            Return False
        End If

        ' Local hotkeys keep id 0 and are never registered with Windows.
        Dim intId As Integer = 0
        If (blnGlobal) Then
            ' The atom serves as the hotkey id, which WM_HOTKEY returns in WParam. When Windows
            ' refuses the combination, the atom is released and nothing is stored. intModifiers and
            ' intKey are passed as raw Win32 modifier flags and virtual-key code.
            intId = GlobalAddAtom(strName)
            If RegisterHotKey(m_ownerHandle, intId, CType(intModifiers, Integer), CType(intKey, Integer)) = 0 Then
                GlobalDeleteAtom(intId)
                Return False
            End If
        End If

        m_Hotkeys.AddHotKey(strName, intKey, intModifiers, intId, blnGlobal)
        Return True
    End Function

    Public Function RemoveHotKey(ByVal strName As String) As Boolean
        If (Not m_Hotkeys.ContainsName(strName)) Then
            Return False
        End If

        ' The global registration and its atom are released before the entry is dropped, because
        ' the entry is what supplies the id.
        If (m_Hotkeys.GetByName(strName).IsGlobal()) Then
            UnregisterHotKey(m_ownerHandle, m_Hotkeys.GetByName(strName).GetId())
            GlobalDeleteAtom(m_Hotkeys.GetByName(strName).GetId())
        End If

        m_Hotkeys.Remove(strName)
        Return True
    End Function

    Public Sub RemoveHotKeys()
        ' The Windows-side cleanup runs during enumeration and the table is cleared only
        ' afterwards, since removing entries while enumerating a Hashtable's values would
        ' invalidate the enumerator.
        For Each objHotKey As HotKeyEntry In m_Hotkeys
            If (objHotKey.IsGlobal()) Then
                UnregisterHotKey(m_ownerHandle, objHotKey.GetId())
                GlobalDeleteAtom(objHotKey.GetId())
            End If
        Next objHotKey

        m_Hotkeys.ClearAll()
    End Sub

    Public Function Contains(ByVal strName As String) As Boolean
        Return m_Hotkeys.ContainsName(strName)
    End Function

    Public Function Contains(ByVal intKey As Keys, ByVal intModifiers As enumModifiers) As Boolean
        Return m_Hotkeys.ContainsCombination(intKey, intModifiers)
    End Function

    ''' <summary>
    ''' Linear search by key and modifiers; the precondition is that the combination is registered,
    ''' because the result's Name is read directly.
    ''' </summary>
    Public Sub GetName(ByVal intKey As Keys, ByVal intModifiers As enumModifiers, ByRef strName As String)
        strName = (m_Hotkeys.FindByCombination(intKey, intModifiers).Name)
    End Sub

    ''' <summary>
    ''' Precondition: strName must be registered. Each getter repeats the name lookup.
    ''' </summary>
    Public Sub GetKeyAndModifiers(ByVal strName As String, ByRef intKey As Keys, ByRef intModifiers As enumModifiers)
        intKey = m_Hotkeys.GetByName(strName).GetKey()
        intModifiers = m_Hotkeys.GetByName(strName).GetModifiers()
    End Sub

    Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements IMessageFilter.PreFilterMessage
        Select Case (m.Msg)
            Case &H312 ' WM_HOTKEY
                ' WParam carries the id given to RegisterHotKey; an unknown id raises nothing.
                Dim objHotKey As HotKeyEntry = m_Hotkeys.FindById(m.WParam.ToInt32())
                If IsNothing(objHotKey) = False Then
                    RaiseEvent HotKeyPressed(New clsHotKeyEventArgs(objHotKey.Name, objHotKey.GetKey(), objHotKey.GetModifiers(), objHotKey.IsGlobal()))
                End If

            Case &H100, &H104 ' WM_KEYDOWN, WM_SYSKEYDOWN
                ' For key-down messages WParam holds only the virtual-key code, so the modifiers
                ' are read from the current keyboard state. For example, Ctrl+S arrives as Keys.S,
                ' GetModifier returns Control, and an entry stored as (Keys.S, Control) fires.
                Dim Key As Keys = CType(m.WParam.ToInt32(), Keys)
                Dim Modifier As enumModifiers = GetModifier()
                If (m_Hotkeys.ContainsCombination(Key, Modifier)) Then
                    Dim objHotKey As HotKeyEntry = m_Hotkeys.FindByCombination(Key, Modifier)
                    RaiseEvent HotKeyPressed(New clsHotKeyEventArgs(objHotKey.Name, objHotKey.GetKey(), objHotKey.GetModifiers(), objHotKey.IsGlobal()))
                End If
        End Select
        ' Returning False lets every message, including matched ones, continue to its window, so
        ' the key press is still handled normally.
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' System registrations and atoms are released first; the filter is then detached so no
        ' further messages are examined.
        RemoveHotKeys()
        Application.RemoveMessageFilter(Me)
    End Sub

    ''' <summary>
    ''' Builds the modifier flags from the live key state, where GetKeyState returns a negative
    ''' value while a key is down. For example, holding Ctrl and Shift yields Shift Or Control.
    ''' </summary>
    Private Function GetModifier() As enumModifiers
        Dim Modifiers As enumModifiers = enumModifiers.None

        If (GetKeyState(Keys.ShiftKey) < 0) Then
            Modifiers = Modifiers Or enumModifiers.Shift
        End If
        If (GetKeyState(Keys.ControlKey) < 0) Then
            Modifiers = Modifiers Or enumModifiers.Control
        End If
        If (GetKeyState(Keys.Menu) < 0) Then
            Modifiers = Modifiers Or enumModifiers.Alt
        End If
        If (GetKeyState(Keys.LWin) < 0) Then
            Modifiers = Modifiers Or enumModifiers.Win
        End If

        Return Modifiers
    End Function

    <Reflection.DefaultMember("HotKey")> _
    Private Class HotKeyRegistry
        Implements IEnumerable

        ''' <summary>
        ''' Keyed by hotkey name, so name lookups are direct while combination and id lookups scan
        ''' every value.
        ''' </summary>
        Private m_Items As Hashtable

        Public Sub New()
            m_Items = New Hashtable()
        End Sub

        Public Sub AddHotKey(ByVal strName As String, ByVal intKey As Keys, ByVal intModifiers As enumModifiers, ByVal intId As Integer, ByVal blnGlobal As Boolean)
            ' Hashtable.Add throws on a duplicate name, which is why AddHotKey checks ContainsName
            ' first.
            m_Items.Add(strName, New HotKeyEntry(strName, intKey, intModifiers, intId, blnGlobal))
        End Sub

        Public Sub Remove(ByVal strName As String)
            m_Items.Remove(strName)
        End Sub

        Public Function ContainsCombination(ByVal intKey As Keys, ByVal intModifiers As enumModifiers) As Boolean
            For Each objHotKey As HotKeyEntry In m_Items.Values
                If (objHotKey.GetKey() = intKey AndAlso objHotKey.GetModifiers() = intModifiers) Then
                    Return True
                End If
            Next objHotKey
            Return False
        End Function

        Public Function ContainsName(ByVal strName As String) As Boolean
            Return m_Items.Contains(strName)
        End Function

        ''' <summary>
        ''' Returns the first entry with the id, or Nothing if none has it; local entries all carry
        ''' id 0.
        ''' </summary>
        Public Function FindById(ByVal intId As Integer) As HotKeyEntry
            For Each objHotKey As HotKeyEntry In m_Items.Values
                If (objHotKey.GetId() = intId) Then
                    Return objHotKey
                End If
            Next objHotKey

            Return Nothing
        End Function

        Public Function FindByCombination(ByVal intKey As Keys, ByVal intModifiers As enumModifiers) As HotKeyEntry
            For Each objHotKey As HotKeyEntry In m_Items.Values
                If (objHotKey.GetKey() = intKey AndAlso objHotKey.GetModifiers() = intModifiers) Then
                    Return objHotKey
                End If
            Next objHotKey

            Return Nothing
        End Function

        Public Function GetByName(ByVal strName As String) As HotKeyEntry
            ' Returns Nothing for an unknown name, as the Hashtable indexer does.
            Return CType(m_Items(strName), HotKeyEntry)
        End Function

        Public Sub ClearAll()
            m_Items.Clear()
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return m_Items.Values.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' Holds one registration; m_GlobalId is the atom value for global entries and 0 for local
    ''' ones.
    ''' </summary>
    Private Class HotKeyEntry
        Private m_Name As String
        Private m_Key As Keys
        Private m_Modifiers As enumModifiers
        Private m_GlobalId As Integer
        Private m_IsGlobal As Boolean

        Public Sub New(ByVal strName As String, ByVal intKey As Keys, ByVal intModifiers As enumModifiers, ByVal intId As Integer, ByVal blnGlobal As Boolean)
            m_Name = strName
            m_Key = intKey
            m_Modifiers = intModifiers
            m_GlobalId = intId
            m_IsGlobal = blnGlobal
        End Sub

        Public Function GetKey() As Keys
            Return m_Key
        End Function

        Public Function GetModifiers() As enumModifiers
            Return m_Modifiers
        End Function

        Public Function GetId() As Integer
            Return m_GlobalId
        End Function

        Public ReadOnly Property Name() As String
            Get
                Return m_Name
            End Get
        End Property

        Public Function IsGlobal() As Boolean
            Return m_IsGlobal
        End Function
    End Class

#Region " P/Invoke "
    '''''''''''''''''''''''''''''
    ' HOTKEY-Support
    <DllImport("user32.dll", EntryPoint:="GetKeyState")>
    Private Shared Function GetKeyState(ByVal nVirtKey As Integer) As Short
    End Function

    ''' <summary>
    ''' A nonzero result means success; AddHotKey treats 0 as a refusal.
    ''' </summary>
    Private Declare Function RegisterHotKey Lib "user32" Alias "RegisterHotKey" (ByVal hWnd As IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As UInt32
    Private Declare Function UnregisterHotKey Lib "user32" Alias "UnregisterHotKey" (ByVal hWnd As IntPtr, ByVal id As Integer) As Boolean
    ''' <summary>
    ''' The GlobalDeleteAtom calls in AddHotKey, RemoveHotKey and RemoveHotKeys balance this call
    ''' for each global hotkey.
    ''' </summary>
    Private Declare Auto Function GlobalAddAtom Lib "kernel32" Alias "GlobalAddAtom" (ByVal lpString As String) As Integer
    Private Declare Auto Function GlobalDeleteAtom Lib "kernel32" Alias "GlobalDeleteAtom" (ByVal nAtom As Integer) As Boolean
#End Region

End Class
End Namespace
