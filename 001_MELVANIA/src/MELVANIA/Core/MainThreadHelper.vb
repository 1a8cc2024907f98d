' Runs delegates on the UI thread and holds the application's main owner form.
' SetUISyncronisationContext must be called before InvokeOnMainThread, because both values live in
' shared fields that every caller reads. InvokeOnMainThread wraps the delegate and its arguments
' in an InvokeRequest and passes it to the context's Send. OnCallBack then unpacks it on the UI
' thread, invokes it dynamically and stores the return value back in the request.
Imports System.Threading

Namespace MELVANIA.Core
 Public Class MainThreadHelper

    Private Shared m_objMainOwnerForm As System.Windows.Forms.Form
    Private Shared m_objUISyncronisationContext As System.Threading.SynchronizationContext

    Public Shared Sub SetUISyncronisationContext(objMainOwnerForm As System.Windows.Forms.Form, objUISyncronisationContext As System.Threading.SynchronizationContext)
        m_objMainOwnerForm = objMainOwnerForm
        m_objUISyncronisationContext = objUISyncronisationContext
    End Sub

    ''' <summary>
    ''' Carries one call across the thread switch: the UI thread writes the result and the calling
    ''' thread reads it afterwards.
    ''' </summary>
    Private Class InvokeRequest
        Private m_objMethod As [Delegate]
        Private m_objArgs As Object()
        Private m_objResult As Object

        Public Sub New(objMethod As [Delegate], objArgs As Object())
            m_objMethod = objMethod
            m_objArgs = objArgs
        End Sub

        Public Function GetDelegate() As [Delegate]
            Return m_objMethod
        End Function

        Public Function GetArguments() As Object()
            Return m_objArgs
        End Function

        Public Function GetResult() As Object
            Return m_objResult
        End Function

        Public Sub SetResult(objResult As Object)
            m_objResult = objResult
        End Sub
    End Class

    Public Shared Function InvokeOnMainThread(objMethod As [Delegate], ByRef objArgs As Object()) As Object
        Dim objInvokeHelper As New InvokeRequest(objMethod, objArgs)
        ' Send blocks until OnCallBack finishes, so the result is already stored when the next
        ' line reads it.
        m_objUISyncronisationContext.Send(AddressOf OnCallBack, objInvokeHelper)
        Return objInvokeHelper.GetResult()
    End Function

    Public Shared Function GetMainOwnerForm() As System.Windows.Forms.Form
        Return m_objMainOwnerForm
    End Function

    Private Shared Sub OnCallBack(objInvokeHelper As Object)
        Dim objHandlerHelper As InvokeRequest = CType(objInvokeHelper, InvokeRequest)
        objHandlerHelper.SetResult(objHandlerHelper.GetDelegate().DynamicInvoke(objHandlerHelper.GetArguments()))
    End Sub

End Class
End Namespace
