' Stand-in for System.Management.WqlObjectQuery (WMI is not implemented in Mono: its constructor throws
' NotImplementedException). Compiled into the service as source, so it takes the place of the framework's class.
' Only what the service uses: a query built from its WQL text.
Namespace Global.System.Management

    Public Class WqlObjectQuery

        Private mQueryString As String = ""

        Public Sub New(ByVal QueryString As String)
            mQueryString = If(QueryString, "")
        End Sub

        Public ReadOnly Property QueryString() As String
            Get
                Return mQueryString
            End Get
        End Property

    End Class

End Namespace
