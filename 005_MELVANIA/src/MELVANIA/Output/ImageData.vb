Option Explicit On
Option Strict On

Imports System.Drawing

Namespace MELVANIA.Output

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
