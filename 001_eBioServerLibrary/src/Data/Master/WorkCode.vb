Namespace Data.Master
''' <summary>
''' One row of WorkCodes: the code a punch carries (a number 0 to 254, kept as text), its name
''' and a description.
''' </summary>
Public Class WorkCode

    Private mWorkCode As String
    Private mWorkCodeName As String
    Private mDescription As String

    Public Property WorkCode() As String
        Get
            Return mWorkCode
        End Get
        Set(ByVal Value As String)
            mWorkCode = Value
        End Set
    End Property
    Public Property WorkCodeName() As String
        Get
            Return mWorkCodeName
        End Get
        Set(ByVal Value As String)
            mWorkCodeName = Value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

End Class
End Namespace
