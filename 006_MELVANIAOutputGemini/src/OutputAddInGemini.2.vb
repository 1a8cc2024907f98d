Partial Public Class OutputAddInGemini

    ''' <summary>
    ''' The program loads this plug-in from its own folder (Plugins\Gemini) with Assembly.LoadFile, where the
    ''' runtime does not look for the libraries it references; the Gemini client library lies in the same folder.
    ''' </summary>
    Shared Sub New()
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf ResolveFromPluginFolder
    End Sub

    Private Shared Function ResolveFromPluginFolder(ByVal sender As Object, ByVal e As ResolveEventArgs) As System.Reflection.Assembly
        Dim strFile As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(OutputAddInGemini).Assembly.Location), New System.Reflection.AssemblyName(e.Name).Name & ".dll")
        If IO.File.Exists(strFile) Then Return System.Reflection.Assembly.LoadFile(strFile)
        Return Nothing
    End Function

End Class
