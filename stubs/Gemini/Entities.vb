' Stand-in for the entity classes of the Gemini client library (CounterSoft.Gemini.Commons.Entity), which no
' registry serves: only the fields the Gemini add-in (006) and its send dialog set and read. They travel to the
' service as XML (see ServiceManager.vb).

Namespace CounterSoft.Gemini.Commons.Entity

    Public Class UserEN
        Public Property UserID As Integer
    End Class

    Public Class ProjectEN
        Public Property ProjectID As Integer
        Public Property ProjectName As String

        Public Overrides Function ToString() As String
            Return ProjectName
        End Function
    End Class

    Public Class IssueTypeEN
        Public Property IssueTypeID As Integer
        Public Property Description As String

        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class IssueEN
        Public Property IssueID As Integer
        Public Property ProjectID As Integer
        Public Property IssueType As Integer
        Public Property IssueSummary As String
        Public Property IssueLongDesc As String
        Public Property ReportedBy As Integer
    End Class

    Public Class FileEN
        Public Property IssueID As Integer
        Public Property ProjectID As Integer
        Public Property FileName As String
        Public Property ContentType As String
        Public Property ContentLength As Integer
        Public Property FileData As Byte()
    End Class

    Public Class IssueCommentEN
        Public Property IssueID As Integer
        Public Property ProjectID As Integer
        Public Property UserID As Integer
        Public Property Comment As String
        Public Property Attachment As FileEN
    End Class

End Namespace
