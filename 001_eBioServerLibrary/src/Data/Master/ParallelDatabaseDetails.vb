' Holds the settings for copying punches into a second database: connection details, the target
' table, its column names, and the values or formats to write. The class only stores these
' settings, and each property passes its backing field through unchanged. It is marked
' Serializable and all its fields are String, Integer or Boolean, so the whole object,
' DatabasePassword included, can be serialized as it stands.
Namespace Data.Master
''' <summary>
''' One row of ParallelDatabaseDetails: where and how each imported punch is copied into another
''' database. EmployeeCode, LogDate, LogTime, LogDateTime, Direction, WorkCode, SerialNumb and the
''' reserved fields hold column names of the target table; the Format properties are .NET date formats.
''' </summary>
<Serializable()> Public Class ParallelDatabaseDetails

    ''' <summary>
    ''' In an unset instance this flag is False, both IsReservedField values are 0 and every String
    ''' is Nothing, so code that reads an instance must allow for Nothing.
    ''' </summary>
    Private mIsParallelDatabaseDowload As Boolean
    Private mDatabaseType As String
    ''' <summary>
    ''' Port is a String, so nothing here checks that it is numeric.
    ''' </summary>
    Private mService As String
    Private mPort As String
    Private mServerName As String
    ''' <summary>
    ''' ServerName, DatabaseName, DatabaseUserName and DatabasePassword are kept as given; the
    ''' password is stored as plain text like the other fields.
    ''' </summary>
    Private mDatabaseName As String
    Private mDatabaseUserName As String
    Private mDatabasePassword As String
    Private mTableName As String
    Private mEmployeeCode As String
    ''' <summary>
    ''' LogDate, LogTime and LogDateTime each pair with the Format field after them. The column name
    ''' and the format are separate values, and nothing here ties them together or checks that a
    ''' format is valid.
    ''' </summary>
    Private mLogDate As String
    Private mLogDateFormat As String
    Private mLogTime As String
    Private mLogTimeFormat As String
    Private mLogDateTime As String
    Private mLogDateTimeFormat As String
    Private mDirection As String
    ''' <summary>
    ''' InValue and OutValue sit beside Direction as free text; their type does not follow the
    ''' target column's type.
    ''' </summary>
    Private mInValue As String
    Private mOutValue As String
    Private mWorkCode As String
    Private mSerialNumb As String
    ''' <summary>
    ''' IsReservedField1 and IsReservedField2 are Integers, not Booleans, so they can hold any
    ''' number; each is 0 when unset.
    ''' </summary>
    Private mIsReservedField1 As Integer
    Private mIsReservedField2 As Integer
    ''' <summary>
    ''' Each ReservedField pairs with the ReservedFieldValue that follows it and with the
    ''' IsReservedField of the same number.
    ''' </summary>
    Private mReservedField1 As String
    Private mReservedField1Value As String
    Private mReservedField2 As String
    Private mReservedField2Value As String

    ''' <summary>
    ''' The class has no constructor with arguments, so an instance is filled one property at a
    ''' time.
    ''' </summary>
    Public Property IsParallelDatabaseDowload() As Boolean
        Get
            Return mIsParallelDatabaseDowload
        End Get
        Set(ByVal Value As Boolean)
            mIsParallelDatabaseDowload = Value
        End Set
    End Property
    Public Property DatabaseType() As String
        Get
            Return mDatabaseType
        End Get
        Set(ByVal Value As String)
            mDatabaseType = Value
        End Set
    End Property
    Public Property Service() As String
        Get
            Return mService
        End Get
        Set(ByVal Value As String)
            mService = Value
        End Set
    End Property
    Public Property Port() As String
        Get
            Return mPort
        End Get
        Set(ByVal Value As String)
            mPort = Value
        End Set
    End Property
    Public Property ServerName() As String
        Get
            Return mServerName
        End Get
        Set(ByVal Value As String)
            mServerName = Value
        End Set
    End Property
    Public Property DatabaseName() As String
        Get
            Return mDatabaseName
        End Get
        Set(ByVal Value As String)
            mDatabaseName = Value
        End Set
    End Property
    Public Property DatabaseUserName() As String
        Get
            Return mDatabaseUserName
        End Get
        Set(ByVal Value As String)
            mDatabaseUserName = Value
        End Set
    End Property
    Public Property DatabasePassword() As String
        Get
            Return mDatabasePassword
        End Get
        Set(ByVal Value As String)
            mDatabasePassword = Value
        End Set
    End Property
    Public Property TableName() As String
        Get
            Return mTableName
        End Get
        Set(ByVal Value As String)
            mTableName = Value
        End Set
    End Property
    Public Property EmployeeCode() As String
        Get
            Return mEmployeeCode
        End Get
        Set(ByVal Value As String)
            mEmployeeCode = Value
        End Set
    End Property
    Public Property LogDate() As String
        Get
            Return mLogDate
        End Get
        Set(ByVal Value As String)
            mLogDate = Value
        End Set
    End Property
    Public Property LogDateFormat() As String
        Get
            Return mLogDateFormat
        End Get
        Set(ByVal Value As String)
            mLogDateFormat = Value
        End Set
    End Property
    Public Property LogTime() As String
        Get
            Return mLogTime
        End Get
        Set(ByVal Value As String)
            mLogTime = Value
        End Set
    End Property
    Public Property LogTimeFormat() As String
        Get
            Return mLogTimeFormat
        End Get
        Set(ByVal Value As String)
            mLogTimeFormat = Value
        End Set
    End Property
    Public Property LogDateTime() As String
        Get
            Return mLogDateTime
        End Get
        Set(ByVal Value As String)
            mLogDateTime = Value
        End Set
    End Property
    Public Property LogDateTimeFormat() As String
        Get
            Return mLogDateTimeFormat
        End Get
        Set(ByVal Value As String)
            mLogDateTimeFormat = Value
        End Set
    End Property
    Public Property Direction() As String
        Get
            Return mDirection
        End Get
        Set(ByVal Value As String)
            mDirection = Value
        End Set
    End Property
    Public Property InValue() As String
        Get
            Return mInValue
        End Get
        Set(ByVal Value As String)
            mInValue = Value
        End Set
    End Property
    Public Property OutValue() As String
        Get
            Return mOutValue
        End Get
        Set(ByVal Value As String)
            mOutValue = Value
        End Set
    End Property
    Public Property WorkCode() As String
        Get
            Return mWorkCode
        End Get
        Set(ByVal Value As String)
            mWorkCode = Value
        End Set
    End Property
    Public Property SerialNumb() As String
        Get
            Return mSerialNumb
        End Get
        Set(ByVal Value As String)
            mSerialNumb = Value
        End Set
    End Property
    Public Property IsReservedField1() As Integer
        Get
            Return mIsReservedField1
        End Get
        Set(ByVal Value As Integer)
            mIsReservedField1 = Value
        End Set
    End Property
    Public Property IsReservedField2() As Integer
        Get
            Return mIsReservedField2
        End Get
        Set(ByVal Value As Integer)
            mIsReservedField2 = Value
        End Set
    End Property
    Public Property ReservedField1() As String
        Get
            Return mReservedField1
        End Get
        Set(ByVal Value As String)
            mReservedField1 = Value
        End Set
    End Property
    Public Property ReservedField1Value() As String
        Get
            Return mReservedField1Value
        End Get
        Set(ByVal Value As String)
            mReservedField1Value = Value
        End Set
    End Property
    Public Property ReservedField2() As String
        Get
            Return mReservedField2
        End Get
        Set(ByVal Value As String)
            mReservedField2 = Value
        End Set
    End Property
    Public Property ReservedField2Value() As String
        Get
            Return mReservedField2Value
        End Get
        Set(ByVal Value As String)
            mReservedField2Value = Value
        End Set
    End Property

End Class
End Namespace
