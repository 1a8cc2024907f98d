Imports System.ComponentModel

Namespace InformUp.WorkItem

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")> _
    Partial Public Class UploadFileCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the array reference passed to the constructor as it is, without copying its
        ''' elements.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can create one. AsyncCompletedEventArgs keeps the
        ''' error, the cancel flag and the caller's state object.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")> _
    Partial Public Class AddWorkItemCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        ''' <summary>
        ''' Result array for the add-work-item call, stored the same way as
        ''' UploadFileCompletedEventArgs stores its results.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class
End Namespace
