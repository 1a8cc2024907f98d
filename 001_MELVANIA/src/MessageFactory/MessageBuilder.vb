Imports System.Security.Cryptography
Imports System.Text

Namespace MessageFactory

    ''' <summary>
    ''' Builds the messages the licence service receives about this installation.
    ''' </summary>
    Public NotInheritable Class MessageBuilder

        ''' <summary>
        ''' Returns this installation's id: a hash of the machine facts the flags select, so the same facts give the
        ''' same id on every call and every run.
        ''' </summary>
        Public Shared Function GetInstallationID(ByVal blnProcessor As Boolean, ByVal blnMachineName As Boolean, ByVal blnUserName As Boolean, ByVal blnOperatingSystem As Boolean) As String
            Dim objFacts As New StringBuilder
            If blnProcessor Then objFacts.Append(Environment.ProcessorCount).Append("|").Append(Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER")).Append("|")
            If blnMachineName Then objFacts.Append(Environment.MachineName).Append("|")
            If blnUserName Then objFacts.Append(Environment.UserDomainName).Append("\").Append(Environment.UserName).Append("|")
            If blnOperatingSystem Then objFacts.Append(Environment.OSVersion.VersionString).Append("|")

            Using objSHA As SHA1 = SHA1.Create()
                Dim bytHash As Byte() = objSHA.ComputeHash(Encoding.UTF8.GetBytes(objFacts.ToString))
                Return BitConverter.ToString(bytHash, 0, 10).Replace("-", "")
            End Using
        End Function

    End Class

End Namespace
