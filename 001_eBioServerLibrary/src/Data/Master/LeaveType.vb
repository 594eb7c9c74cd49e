' Carries one leave-type definition as plain read/write properties with no logic. Several
' flag-like settings (ConsiderWeeklyOff, ConsiderHoliday, IsAllowNegativeBalance, RecordStatus)
' are Integers, not Booleans, so any number is accepted and its meaning comes from callers. The
' limits are kept as text, so this class never does arithmetic on them.
Imports System.Data.SqlClient
Imports eBioServerLibrary.DataBaseLayer.DataBaseSetting
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.DataBaseLayer.DataBaseAccess

Namespace Data.Master
Public Class LeaveType

    Private mLeaveTypeId As Integer
    ''' <summary>
    ''' LeaveTypeFName and LeaveTypeSName are independent; setting one does not fill the other.
    ''' </summary>
    Private mLeaveTypeFName As String
    Private mLeaveTypeSName As String
    ''' <summary>
    ''' Gender is free text; the class does not restrict it to a set of values.
    ''' </summary>
    Private mGender As String
    Private mMarkedAs As String
    ''' <summary>
    ''' These Integer flags read 0 until assigned, and nothing limits them to 0 and 1.
    ''' </summary>
    Private mConsiderWeeklyOff As Integer
    Private mConsiderHoliday As Integer
    Private mIsAllowNegativeBalance As Integer
    ''' <summary>
    ''' YearlyLimit and CarryforwardLimit are Strings, so a value like 12.5 or a blank stays text.
    ''' Converting to a number, and handling text that will not convert, is up to the reader.
    ''' </summary>
    Private mYearlyLimit As String
    Private mCarryforwardLimit As String
    Private mDescription As String
    ''' <summary>
    ''' RecordStatus starts at 0 like the other Integers and accepts any value.
    ''' </summary>
    Private mRecordStatus As Integer

    Public Property LeaveTypeId() As Integer
        Get
            Return mLeaveTypeId
        End Get
        Set(ByVal value As Integer)
            mLeaveTypeId = value
        End Set
    End Property
    Public Property LeaveTypeFName() As String
        Get
            Return mLeaveTypeFName
        End Get
        Set(ByVal value As String)
            mLeaveTypeFName = value
        End Set
    End Property
    Public Property MarkedAs() As String
        Get
            Return mMarkedAs
        End Get
        Set(ByVal value As String)
            mMarkedAs = value
        End Set
    End Property
    Public Property LeaveTypeSName() As String
        Get
            Return mLeaveTypeSName
        End Get
        Set(ByVal value As String)
            mLeaveTypeSName = value
        End Set
    End Property
    Public Property ConsiderWeeklyOff() As Integer
        Get
            Return mConsiderWeeklyOff
        End Get
        Set(ByVal value As Integer)
            mConsiderWeeklyOff = value
        End Set
    End Property
    Public Property IsAllowNegativeBalance() As Integer
        Get
            Return mIsAllowNegativeBalance
        End Get
        Set(ByVal value As Integer)
            mIsAllowNegativeBalance = value
        End Set
    End Property
    Public Property ConsiderHoliday() As Integer
        Get
            Return mConsiderHoliday
        End Get
        Set(ByVal value As Integer)
            mConsiderHoliday = value
        End Set
    End Property
    Public Property YearlyLimit() As String
        Get
            Return mYearlyLimit
        End Get
        Set(ByVal value As String)
            mYearlyLimit = value
        End Set
    End Property
    Public Property CarryforwardLimit() As String
        Get
            Return mCarryforwardLimit
        End Get
        Set(ByVal value As String)
            mCarryforwardLimit = value
        End Set
    End Property
    Public Property Gender() As String
        Get
            Return mGender
        End Get
        Set(ByVal value As String)
            mGender = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal value As String)
            mDescription = value
        End Set
    End Property
    Public Property RecordStatus() As Integer
        Get
            Return mRecordStatus
        End Get
        Set(ByVal value As Integer)
            mRecordStatus = value
        End Set
    End Property

End Class
End Namespace
