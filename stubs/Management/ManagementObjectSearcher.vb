' Stand-in for System.Management.ManagementObjectSearcher (WMI is not implemented in Mono: Get throws
' NotImplementedException). Compiled into the service as source, so it takes the place of the framework's class.
' Only the query the service makes, answered from the running process:
'   SELECT * FROM Win32_Service WHERE Name = '<name>'
' The services this process knows are the one it runs. Its name is the one the host was told to start, that is
' mono-service's -n:<name> option (as on Windows, where the name is the one the service is registered under);
' its PathName is the full path of the process's executable in quotes, as Windows gives it. A host started
' without -n: names no service, so the query finds none.
Imports System.Reflection
Imports System.Text.RegularExpressions

Namespace Global.System.Management

    Public Class ManagementObjectSearcher

        Private mQuery As WqlObjectQuery

        Public Sub New(ByVal Query As WqlObjectQuery)
            mQuery = Query
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim objMatch As Match = Regex.Match(mQuery.QueryString, "^\s*SELECT\s+\*\s+FROM\s+(\w+)\s+WHERE\s+Name\s*=\s*'([^']*)'\s*$", RegexOptions.IgnoreCase)
            If Not objMatch.Success OrElse Not objMatch.Groups(1).Value.Equals("Win32_Service", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("Only SELECT * FROM Win32_Service WHERE Name = '<name>' is answered: " & mQuery.QueryString)
            End If

            Dim objServices As New List(Of ManagementObject)
            Dim strName As String = RunningServiceName()
            If strName <> "" AndAlso objMatch.Groups(2).Value.Equals(strName, StringComparison.OrdinalIgnoreCase) Then
                Dim objProperties As New Dictionary(Of String, Object)
                objProperties("Name") = strName
                objProperties("PathName") = """" & Assembly.GetEntryAssembly().Location & """"
                objServices.Add(New ManagementObject(objProperties))
            End If
            Return New ManagementObjectCollection(objServices)
        End Function

        ''' <summary>
        ''' The service name given to the host on its command line (-n:name), or "" when none is given.
        ''' </summary>
        Private Shared Function RunningServiceName() As String
            For Each strArg As String In Environment.GetCommandLineArgs()
                If strArg.StartsWith("-n:") Then Return strArg.Substring(3)
            Next
            Return ""
        End Function

    End Class

End Namespace
