' Stand-in for System.Management.ManagementObjectCollection (WMI is not implemented in Mono). Compiled into
' the service as source, so it takes the place of the framework's class. Only what the service uses: the
' objects a query found, enumerated with For Each.
Namespace Global.System.Management

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private mObjects As New List(Of ManagementObject)

        Friend Sub New(ByVal Objects As List(Of ManagementObject))
            mObjects.AddRange(Objects)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mObjects.GetEnumerator()
        End Function

    End Class

End Namespace
