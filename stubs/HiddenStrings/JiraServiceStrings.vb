' Stand-in for the hidden-string table of the Jira SOAP client library (002):
' c3XiaWhsO99xaq5naY.TwkoxJ3IGi8iUJ0PYq.eiuFsnbOHB(n). The real table is not decoded; this one
' gives the number itself as text, so each lookup stays distinct. The web methods that name
' themselves through it therefore stop short: the proxy knows no web method by that number.
' Compiled into 002 as a linked file (see its .vbproj).
Namespace c3XiaWhsO99xaq5naY

    Friend NotInheritable Class TwkoxJ3IGi8iUJ0PYq

        Friend Shared Function eiuFsnbOHB(ByVal intId As Integer) As String
            Return CStr(intId)
        End Function
    End Class
End Namespace
