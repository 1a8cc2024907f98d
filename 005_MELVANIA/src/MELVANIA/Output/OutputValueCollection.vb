Option Explicit On
Option Strict On

Namespace MELVANIA.Output

''' <summary>
''' Immutable name/value pair: both fields are set only by the constructor and have no setters.
''' </summary>
Public NotInheritable Class OutputValue

   Private mstrName As String
   Private mstrValue As String

   Public ReadOnly Property Name As String
      Get
         Return mstrName
      End Get
   End Property

   Public ReadOnly Property Value As String
      Get
         Return mstrValue
      End Get
   End Property

   Public Sub New(strName As String, strValue As String)
      Me.mstrName = strName
      Me.mstrValue = strValue
   End Sub

End Class

''' <summary>
''' Contains the list of output values to serialize a output
''' </summary>
Public NotInheritable Class OutputValueCollection
   Implements System.Collections.IEnumerable

   ''' <summary>
   ''' Keyed by OutputValue.Name with the default case-sensitive comparer, so "Url" and "url" are
   ''' separate entries.
   ''' </summary>
   Private mobjList As New Dictionary(Of String, OutputValue)

   ''' <summary>
   ''' Return the given Attribute based on the Name. If the name did not exists, a new attribute with given name and default value is returned.
   ''' </summary>
   Default Public ReadOnly Property Item(strName As String, strDefaultValue As String) As OutputValue
      Get
         ' A missing name yields a new OutputValue that is not added to the collection, so reading
         ' a default never changes Count. A Nothing name throws ArgumentNullException.
         If Me.mobjList.ContainsKey(strName) Then
            Return mobjList.Item(strName)
         Else
            Return New OutputValue(strName, strDefaultValue)
         End If
      End Get
   End Property

   ''' <summary>
   ''' Returns the number of output values which are currently stored.
   ''' </summary>
   Public ReadOnly Property Count() As Integer
      Get
         Return mobjList.Count
      End Get
   End Property

   Public Sub New()
   End Sub

   Public Sub Add(objAttribute As OutputValue)
      ' The key is taken from the value's name; adding a second value with the same name throws
      ' ArgumentException rather than replacing the first.
      mobjList.Add(objAttribute.Name, objAttribute)
   End Sub

   Public Sub Remove(strName As String)
      ' Removing a name that is not present does nothing.
      mobjList.Remove(strName)
   End Sub

   ''' <summary>
   ''' Return a enumerator over all containing output values
   ''' </summary>
   Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
      ' Enumerates the OutputValue objects, not key pairs, in no guaranteed order; calling Add or
      ' Remove during enumeration makes the enumerator throw.
      Return mobjList.Values.GetEnumerator()
   End Function

End Class

End Namespace

