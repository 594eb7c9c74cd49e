' Plain row of an integer Id, an integer ParentId and two strings, Name and Valuename, with no
' logic.
Namespace Data.Common
Public Class RecordList

    Private mId As Integer
    Public Property Id() As Integer
        Get
            Return mId
        End Get
        Set(ByVal Value As Integer)
            mId = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0 and is never checked against any Id, so a row whose parent was never set reads
    ''' as parent 0.
    ''' </summary>
    Private mParentId As Integer
    Public Property ParentId() As Integer
        Get
            Return mParentId
        End Get
        Set(ByVal Value As Integer)
            mParentId = Value
        End Set
    End Property

    Private mName As String
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    Private mValuename As String
    Public Property Valuename() As String
        Get
            Return mValuename
        End Get
        Set(ByVal Value As String)
            mValuename = Value
        End Set
    End Property

End Class
End Namespace
