Option Explicit On
Option Strict On

Imports System.Drawing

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

''' <summary>
''' Represents the output result
''' </summary>
<System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
Public NotInheritable Class SendResult

   ''' <summary>
   ''' Returns or sets the result
   ''' </summary>
   Private mintResult As enumSendResult = enumSendResult.Failed
   ''' <summary>
   ''' Starts as Failed, so a send that never sets it reports failure.
   ''' </summary>
   Public Property Result() As enumSendResult
      Get
         Return mintResult
      End Get
      Set(value As enumSendResult)
         mintResult = value
      End Set
   End Property

   ''' <summary>
   ''' Returns or sets the result message
   ''' </summary>
   Private mstrResultMessage As String
   Public Property ResultMessage() As String
      Get
         Return mstrResultMessage
      End Get
      Set(value As String)
         mstrResultMessage = value
      End Set
   End Property

   ''' <summary>
   ''' Gets or sets a updated output
   ''' </summary>
   Private mobjUpdateOutput As IOutput
   Public Property UpdateOutput() As IOutput
      Get
         Return Me.mobjUpdateOutput
      End Get
      Set(value As IOutput)
         Me.mobjUpdateOutput = value
      End Set
   End Property

End Class

''' <summary>
''' Represents a image
''' </summary>
Public Class ImageData

   ''' <summary>
   ''' Gets the image
   ''' </summary>
   Private mobjImage As Image
   Public ReadOnly Property Image As Image
      Get
         Return mobjImage
      End Get
   End Property

   ''' <summary>
   ''' Gets the title
   ''' </summary>
   Private mstrTitle As String
   Public ReadOnly Property Title() As String
      Get
         Return mstrTitle
      End Get
   End Property

   ''' <summary>
   ''' Gets the note
   ''' </summary>
   Private mstrNote As String
   Public ReadOnly Property Note() As String
      Get
         Return mstrNote
      End Get
   End Property

   ''' <summary>
   ''' Gets the date when the image file was created
   ''' </summary>
   Private mdtmCreateDate As Date
   Public ReadOnly Property CreateDate() As Date
      Get
         Return mdtmCreateDate
      End Get
   End Property

   ''' <summary>
   ''' Gets the date when the image file was last changed
   ''' </summary>
   Private mdtmChangeDate As Date
   Public ReadOnly Property ChangeDate() As Date
      Get
         Return mdtmChangeDate
      End Get
   End Property

   Public Sub New(objImage As Image, strTitle As String, strNote As String, dtmCreateDate As Date,
                  dtmChangeDate As Date)
      mobjImage = objImage
      mstrTitle = strTitle
      mstrNote = strNote
      mdtmCreateDate = dtmCreateDate
      mdtmChangeDate = dtmChangeDate
   End Sub

End Class

End Namespace
