' Carries database connection details, a table name, a string for each attendance item and three
' reserved-field slots. Each property reads and writes one private field with no checks, so an
' instance is only as consistent as the caller makes it. Connection values, Port included, are all
' Strings; only IsParallelDatabaseDowload and IsReservedField1 to 3 are Integers. The Serializable
' attribute lets formatters that honour it copy every private field, so an instance can be stored
' or passed on as a whole.
Imports System.Data.SqlClient
Imports eBioServerLibrary.DataBaseLayer.DataBaseSetting
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.DataBaseLayer.DataBaseAccess
Imports System.Web

Namespace Data.Master
<Serializable()> Public Class ParallelAttLogExportDetails

    ''' <summary>
    ''' An Integer rather than a Boolean, so any number can be stored, and it reads 0 until set.
    ''' Dowload is the public spelling callers must use.
    ''' </summary>
    Private mIsParallelDatabaseDowload As Integer
    ''' <summary>
    ''' DatabaseType is free text; nothing in this class switches on it or limits it to known
    ''' values.
    ''' </summary>
    Private mDatabaseType As String
    Private mService As String
    ''' <summary>
    ''' Port is a String here, unlike the Integer Port in MailDetails, so no numeric parse or range
    ''' check happens in this class.
    ''' </summary>
    Private mPort As String
    Private mServerName As String
    Private mDatabaseName As String
    Private mDatabaseUserName As String
    Private mDatabasePassword As String
    ''' <summary>
    ''' DBPath sits beside ServerName, Service and DatabaseName with no rule between them. The class
    ''' fills none of them from another, so callers choose which ones to set for a given
    ''' DatabaseType.
    ''' </summary>
    Private mDBPath As String
    ''' <summary>
    ''' TableName is a plain String returned exactly as assigned.
    ''' </summary>
    Private mTableName As String


    ''' <summary>
    ''' Each attendance item below is a String. Where a matching Format property exists
    ''' (AttendanceDate, InDate, InTime, outDate, outTime), the pair is linked only by name, and
    ''' nothing here applies the format to the value.
    ''' </summary>
    Private mAttendanceDate As String
    Private mAttendanceDateFormat As String
    Private mEmployeeCode As String
    Private mCompany As String
    Private mCategory As String
    Private mDepartment As String
    Private mDesignation As String
    Private mEmployementType As String
    ''' <summary>
    ''' The in items and out items mirror each other: InDate, InTime, InDevice and InLocation
    ''' against outDate, outTime, outDevice and outLocation. Setting one side never fills the other.
    ''' </summary>
    Private mInDate As String
    Private mInDateFormat As String
    Private mInTime As String
    Private mInTimeFormat As String
    Private mInDevice As String
    Private mInLocation As String
    Private mOutDate As String
    Private mOutDateFormat As String
    Private mOutTime As String
    Private mOutTimeFormat As String
    Private mOutDevice As String
    Private mOutLocation As String
    ''' <summary>
    ''' Status and StatusCode are separate strings; setting one does not fill the other.
    ''' </summary>
    Private mStatus As String
    Private mStatusCode As String
    ''' <summary>
    ''' Duration, LateBy, EarlyBy and OverTime are text, so no arithmetic or unit handling happens
    ''' in this class.
    ''' </summary>
    Private mDuration As String
    Private mLateBy As String
    Private mEarlyBy As String
    Private mOverTime As String
    ''' <summary>
    ''' IsOnLeave and IsOnOD are Strings, not Booleans, so their accepted values are decided by
    ''' callers.
    ''' </summary>
    Private mIsOnLeave As String
    Private mLeaveType As String
    Private mIsOnOD As String
    Private mODDuration As String
    ''' <summary>
    ''' PunchRecords is one String, however many punches it describes; the class does not split it.
    ''' </summary>
    Private mPunchRecords As String
    Private mShiftName As String


    ''' <summary>
    ''' Each reserved slot has three parts: an Integer flag IsReservedFieldN, a ReservedFieldN
    ''' string and a ReservedFieldNValue string. The class does not require the flag before the
    ''' other two are set or read.
    ''' </summary>
    Private mReservedField1 As String
    Private mReservedField1Value As String
    Private mReservedField2 As String
    Private mReservedField2Value As String
    Private mIsReservedField2 As Integer
    Private mIsReservedField1 As Integer

    ''' <summary>
    ''' The third slot follows the same three-part pattern as the first two, with its flag also
    ''' reading 0 until assigned.
    ''' </summary>
    Private mIsReservedField3 As Integer
    Private mReservedField3 As String
    Private mReservedField3Value As String

    Public Property AttendanceDate() As String
        Get
            Return mAttendanceDate
        End Get
        Set(ByVal value As String)
            mAttendanceDate = value
        End Set
    End Property
    Public Property AttendanceDateFormat() As String
        Get
            Return mAttendanceDateFormat
        End Get
        Set(ByVal value As String)
            mAttendanceDateFormat = value
        End Set
    End Property
    Public Property EmployeeCode() As String
        Get
            Return mEmployeeCode
        End Get
        Set(ByVal value As String)
            mEmployeeCode = value
        End Set
    End Property

    Public Property Company() As String
        Get
            Return mCompany
        End Get
        Set(ByVal value As String)
            mCompany = value
        End Set
    End Property
    Public Property Category() As String
        Get
            Return mCategory
        End Get
        Set(ByVal value As String)
            mCategory = value
        End Set
    End Property
    Public Property Department() As String
        Get
            Return mDepartment
        End Get
        Set(ByVal value As String)
            mDepartment = value
        End Set
    End Property
    Public Property Designation() As String
        Get
            Return mDesignation
        End Get
        Set(ByVal value As String)
            mDesignation = value
        End Set
    End Property
    Public Property EmployementType() As String
        Get
            Return mEmployementType
        End Get
        Set(ByVal value As String)
            mEmployementType = value
        End Set
    End Property
    Public Property InDate() As String
        Get
            Return mInDate
        End Get
        Set(ByVal value As String)
            mInDate = value
        End Set
    End Property
    Public Property InDateFormat() As String
        Get
            Return mInDateFormat
        End Get
        Set(ByVal value As String)
            mInDateFormat = value
        End Set
    End Property
    Public Property InTime() As String
        Get
            Return mInTime
        End Get
        Set(ByVal value As String)
            mInTime = value
        End Set
    End Property
    Public Property InTimeFormat() As String
        Get
            Return mInTimeFormat
        End Get
        Set(ByVal value As String)
            mInTimeFormat = value
        End Set
    End Property
    Public Property InLocation() As String
        Get
            Return mInLocation
        End Get
        Set(ByVal value As String)
            mInLocation = value
        End Set
    End Property
    Public Property InDevice() As String
        Get
            Return mInDevice
        End Get
        Set(ByVal value As String)
            mInDevice = value
        End Set
    End Property

    ''' <summary>
    ''' These out properties start with a lowercase o. VB callers may write them in any case, but
    ''' case-sensitive lookups by name must use outDate, outDateFormat, outTime and so on exactly.
    ''' </summary>
    Public Property outDate() As String
        Get
            Return mOutDate
        End Get
        Set(ByVal value As String)
            mOutDate = value
        End Set
    End Property
    Public Property outDateFormat() As String
        Get
            Return mOutDateFormat
        End Get
        Set(ByVal value As String)
            mOutDateFormat = value
        End Set
    End Property
    Public Property outTime() As String
        Get
            Return mOutTime
        End Get
        Set(ByVal value As String)
            mOutTime = value
        End Set
    End Property
    Public Property outTimeFormat() As String
        Get
            Return mOutTimeFormat
        End Get
        Set(ByVal value As String)
            mOutTimeFormat = value
        End Set
    End Property
    Public Property outLocation() As String
        Get
            Return mOutLocation
        End Get
        Set(ByVal value As String)
            mOutLocation = value
        End Set
    End Property
    Public Property outDevice() As String
        Get
            Return mOutDevice
        End Get
        Set(ByVal value As String)
            mOutDevice = value
        End Set
    End Property
    Public Property Status() As String
        Get
            Return mStatus
        End Get
        Set(ByVal value As String)
            mStatus = value
        End Set
    End Property
    Public Property StatusCode() As String
        Get
            Return mStatusCode
        End Get
        Set(ByVal value As String)
            mStatusCode = value
        End Set
    End Property
    Public Property Duration() As String
        Get
            Return mDuration
        End Get
        Set(ByVal value As String)
            mDuration = value
        End Set
    End Property

    Public Property LateBy() As String
        Get
            Return mLateBy
        End Get
        Set(ByVal value As String)
            mLateBy = value
        End Set
    End Property
    Public Property EarlyBy() As String
        Get
            Return mEarlyBy
        End Get
        Set(ByVal value As String)
            mEarlyBy = value
        End Set
    End Property

    Public Property OverTime() As String
        Get
            Return mOverTime
        End Get
        Set(ByVal value As String)
            mOverTime = value
        End Set
    End Property
    Public Property IsOnLeave() As String
        Get
            Return mIsOnLeave
        End Get
        Set(ByVal value As String)
            mIsOnLeave = value
        End Set
    End Property
    Public Property LeaveType() As String
        Get
            Return mLeaveType
        End Get
        Set(ByVal value As String)
            mLeaveType = value
        End Set
    End Property
    Public Property IsOnOD() As String
        Get
            Return mIsOnOD
        End Get
        Set(ByVal value As String)
            mIsOnOD = value
        End Set
    End Property
    Public Property ODDuration() As String
        Get
            Return mODDuration
        End Get
        Set(ByVal value As String)
            mODDuration = value
        End Set
    End Property
    Public Property PunchRecords() As String
        Get
            Return mPunchRecords
        End Get
        Set(ByVal value As String)
            mPunchRecords = value
        End Set
    End Property
    Public Property ShiftName() As String
        Get
            Return mShiftName
        End Get
        Set(ByVal value As String)
            mShiftName = value
        End Set
    End Property
    Public Property DatabaseType() As String
        Get
            Return mDatabaseType
        End Get
        Set(ByVal value As String)
            mDatabaseType = value
        End Set
    End Property
    Public Property Service() As String
        Get
            Return mService
        End Get
        Set(ByVal value As String)
            mService = value
        End Set
    End Property
    Public Property Port() As String
        Get
            Return mPort
        End Get
        Set(ByVal value As String)
            mPort = value
        End Set
    End Property
    Public Property ServerName() As String
        Get
            Return mServerName
        End Get
        Set(ByVal value As String)
            mServerName = value
        End Set
    End Property

    Public Property DatabaseName() As String
        Get
            Return mDatabaseName
        End Get
        Set(ByVal value As String)
            mDatabaseName = value
        End Set
    End Property
    Public Property DatabaseUserName() As String
        Get
            Return mDatabaseUserName
        End Get
        Set(ByVal value As String)
            mDatabaseUserName = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a plain String alongside the other connection values and returned as stored.
    ''' </summary>
    Public Property DatabasePassword() As String
        Get
            Return mDatabasePassword
        End Get
        Set(ByVal value As String)
            mDatabasePassword = value
        End Set
    End Property

    Public Property TableName() As String
        Get
            Return mTableName
        End Get
        Set(ByVal value As String)
            mTableName = value
        End Set
    End Property
    Public Property DBPath() As String
        Get
            Return mDBPath
        End Get
        Set(ByVal value As String)
            mDBPath = value
        End Set
    End Property


    ''' <summary>
    ''' Reading ReservedField1 while IsReservedField1 is 0 still returns whatever was assigned; the
    ''' flag does not hide it.
    ''' </summary>
    Public Property ReservedField1() As String
        Get
            Return mReservedField1
        End Get
        Set(ByVal value As String)
            mReservedField1 = value
        End Set
    End Property

    Public Property ReservedField1Value() As String
        Get
            Return mReservedField1Value
        End Get
        Set(ByVal value As String)
            mReservedField1Value = value
        End Set
    End Property

    Public Property ReservedField2() As String
        Get
            Return mReservedField2
        End Get
        Set(ByVal value As String)
            mReservedField2 = value
        End Set
    End Property

    Public Property ReservedField3Value() As String
        Get
            Return mReservedField3Value
        End Get
        Set(ByVal value As String)
            mReservedField3Value = value
        End Set
    End Property
    Public Property ReservedField3() As String
        Get
            Return mReservedField3
        End Get
        Set(ByVal value As String)
            mReservedField3 = value
        End Set
    End Property
    Public Property ReservedField2Value() As String
        Get
            Return mReservedField2Value
        End Get
        Set(ByVal value As String)
            mReservedField2Value = value
        End Set
    End Property
    ''' <summary>
    ''' These flags are Integers, so values other than 0 and 1 are accepted and returned unchanged.
    ''' </summary>
    Public Property IsReservedField2() As Integer
        Get
            Return mIsReservedField2
        End Get
        Set(ByVal value As Integer)
            mIsReservedField2 = value
        End Set
    End Property
    Public Property IsReservedField1() As Integer
        Get
            Return mIsReservedField1
        End Get
        Set(ByVal value As Integer)
            mIsReservedField1 = value
        End Set
    End Property

    Public Property IsReservedField3() As Integer
        Get
            Return mIsReservedField3
        End Get
        Set(ByVal value As Integer)
            mIsReservedField3 = value
        End Set
    End Property
    ''' <summary>
    ''' Reads 0 until set, so a freshly created instance carries this flag as 0.
    ''' </summary>
    Public Property IsParallelDatabaseDowload() As Integer
        Get
            Return mIsParallelDatabaseDowload
        End Get
        Set(ByVal value As Integer)
            mIsParallelDatabaseDowload = value
        End Set
    End Property
End Class
End Namespace
