''' <summary>
''' Test helper: runs the repository's own scripts (site.sh, service.sh …) as the README runs them.
''' </summary>
Friend Module Repository

    Friend ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))

    ''' <summary>Runs a script with bash; the stand-in's data folder and the given NAME=value pairs in its environment.</summary>
    Friend Function Run(ByVal Script As String, ByVal Argument As String, ParamArray Environment As String()) As Integer
        Dim objStart As New ProcessStartInfo("bash", """" & Path.Combine(Root, Script) & """ " & Argument) With {.UseShellExecute = False}
        objStart.EnvironmentVariables("EBIO_SQL_DATA") = System.Environment.GetEnvironmentVariable("EBIO_SQL_DATA")
        For Each strPair As String In Environment
            objStart.EnvironmentVariables(strPair.Split("="c)(0)) = strPair.Substring(strPair.IndexOf("="c) + 1)
        Next
        Using objProcess As Process = Process.Start(objStart)
            objProcess.WaitForExit()
            Return objProcess.ExitCode
        End Using
    End Function

End Module
