' Holds a Jira error reply: a list of general messages and a dictionary of field-level messages
' keyed by field name.
Namespace MELVANIA.Output.Outputs.Jira
    <System.Runtime.Serialization.DataContract()> _
    Friend Class ErrorResponse
        <System.Runtime.Serialization.DataMember(Name:="errorMessages")> _
        Public Property ErrorMessages() As List(Of String)
        <System.Runtime.Serialization.DataMember(Name:="errors")> _
        Public Property Errors() As Dictionary(Of String, String)

        ''' <summary>
        ''' Joins the general messages, then the dictionary values, with a separator taken from the
        ''' string table; both collections must be populated, since AddRange reads each one.
        ''' </summary>
        Public Function GetAllMessages() As String
            Dim lstErrors As New List(Of String)
            lstErrors.AddRange(ErrorMessages)
            lstErrors.AddRange(Errors.Values)

            Return String.Join(StringTable.ResourceStrings.GetString(354), lstErrors)
        End Function
    End Class
End Namespace
