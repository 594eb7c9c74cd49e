' Holds a department's id, full and short names, description and integer record status as plain
' properties. No value is defaulted, trimmed or validated, so Strings stay Nothing and Integers
' stay 0 until set.
Namespace Data.Master
Public Class Department


    Private mDepartmentId As Integer
    Private mDepartmentFullName As String
    Private mDepartmentShortName As String
    Private mDescription As String
    ''' <summary>
    ''' Integer status returned as stored; this class gives it no meaning.
    ''' </summary>
    Private mRecordStatus As Integer

    Public Property DepartmentId() As Integer
        Get
            Return mDepartmentId
        End Get
        Set(ByVal Value As Integer)
            mDepartmentId = Value
        End Set
    End Property
    Public Property DepartmentFullName() As String
        Get
            Return mDepartmentFullName
        End Get
        Set(ByVal Value As String)
            mDepartmentFullName = Value
        End Set
    End Property
    Public Property DepartmentShortName() As String
        Get
            Return mDepartmentShortName
        End Get
        Set(ByVal Value As String)
            mDepartmentShortName = Value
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
    Public Property RecordStatus() As Integer
        Get
            Return mRecordStatus
        End Get
        Set(ByVal Value As Integer)
            mRecordStatus = Value
        End Set
    End Property
End Class
End Namespace
