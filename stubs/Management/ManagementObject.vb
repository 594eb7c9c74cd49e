' Stand-in for System.Management.ManagementObject (WMI is not implemented in Mono). Compiled into the service
' as source, so it takes the place of the framework's class. Only what the service uses: one WMI object's
' properties, read by name.
Namespace Global.System.Management

    Public Class ManagementObject

        Private mProperties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ByVal Properties As Dictionary(Of String, Object))
            For Each objPair As KeyValuePair(Of String, Object) In Properties
                mProperties(objPair.Key) = objPair.Value
            Next
        End Sub

        Public Function GetPropertyValue(ByVal PropertyName As String) As Object
            If Not mProperties.ContainsKey(PropertyName) Then Throw New ArgumentException("Not found", "PropertyName")
            Return mProperties(PropertyName)
        End Function

    End Class

End Namespace
