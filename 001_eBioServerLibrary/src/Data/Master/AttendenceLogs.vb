' Carries attendance values for an employee on a date: the raw punches, in and out times,
' durations, leave and special-off details, and several status strings. Most values are properties
' over private fields. A block of public fields holds extra flags, counts and dates with no
' property wrapper. Nothing here computes or checks any value; the class only stores what other
' code sets. Dates default to Date.MinValue and strings to Nothing, so an unset time can be told
' from a real one only by that value.
Namespace Data.Master
Public Class AttendenceLogs


#Region "AttendenceLogs Class Constructor"
    Public Sub New()
    End Sub
#End Region

#Region "AttendenceLogs Class Properties"
    Private mAttendanceLogId As Integer
    Public Property AttendanceLogId() As Integer
        Get
            Return mAttendanceLogId
        End Get
        Set(ByVal Value As Integer)
            mAttendanceLogId = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts as a new empty ArrayList for each instance, so punches can be added at once. It is
    ''' untyped, so it holds whatever objects callers add.
    ''' </summary>
    Private mLogRecords As New ArrayList
    Public Property LogRecords() As ArrayList
        Get
            Return mLogRecords
        End Get
        Set(ByVal Value As ArrayList)
            mLogRecords = Value
        End Set
    End Property

    Private mEmployeeId As Integer
    Public Property EmployeeId() As Integer
        Get
            Return mEmployeeId
        End Get
        Set(ByVal Value As Integer)
            mEmployeeId = Value
        End Set
    End Property

    ''' <summary>
    ''' The device ids are strings while EmployeeId is an Integer. Nothing links them to one another
    ''' or checks them.
    ''' </summary>
    Private mInDeviceId As String
    Public Property InDeviceId() As String
        Get
            Return mInDeviceId
        End Get
        Set(ByVal Value As String)
            mInDeviceId = Value
        End Set
    End Property

    Private mOutDeviceId As String
    Public Property OutDeviceId() As String
        Get
            Return mOutDeviceId
        End Get
        Set(ByVal Value As String)
            mOutDeviceId = Value
        End Set
    End Property

    Private mLeaveTypeId As Integer
    Public Property LeaveTypeId() As Integer
        Get
            Return mLeaveTypeId
        End Get
        Set(ByVal Value As Integer)
            mLeaveTypeId = Value
        End Set
    End Property

    ''' <summary>
    ''' Duration, LateBy and EarlyBy are Integers with no unit fixed here. A value of 0 means both
    ''' unset and a real zero.
    ''' </summary>
    Private mDuration As Integer
    Public Property Duration() As Integer
        Get
            Return mDuration
        End Get
        Set(ByVal Value As Integer)
            mDuration = Value
        End Set
    End Property

    Private mLateBy As Integer
    Public Property LateBy() As Integer
        Get
            Return mLateBy
        End Get
        Set(ByVal Value As Integer)
            mLateBy = Value
        End Set
    End Property

    Private mEarlyBy As Integer
    Public Property EarlyBy() As Integer
        Get
            Return mEarlyBy
        End Get
        Set(ByVal Value As Integer)
            mEarlyBy = Value
        End Set
    End Property

    ''' <summary>
    ''' A String rather than a Boolean, so callers compare it as text. Unset reads as Nothing, not
    ''' False.
    ''' </summary>
    Private mIsOnLeave As String
    Public Property IsOnLeave() As String
        Get
            Return mIsOnLeave
        End Get
        Set(ByVal Value As String)
            mIsOnLeave = Value
        End Set
    End Property

    ''' <summary>
    ''' A Double, unlike the Integer durations, so a fraction such as 0.5 for a half day can be
    ''' stored.
    ''' </summary>
    Private mLeaveDuration As Double
    Public Property LeaveDuration() As Double
        Get
            Return mLeaveDuration
        End Get
        Set(ByVal Value As Double)
            mLeaveDuration = Value
        End Set
    End Property


    Private mShiftId As Integer
    Public Property ShiftId() As Integer
        Get
            Return mShiftId
        End Get
        Set(ByVal Value As Integer)
            mShiftId = Value
        End Set
    End Property

    ''' <summary>
    ''' OverTime and OverTimeE are separate Integers. Setting one does not change or limit the
    ''' other.
    ''' </summary>
    Private mOverTime As Integer
    Public Property OverTime() As Integer
        Get
            Return mOverTime
        End Get
        Set(ByVal Value As Integer)
            mOverTime = Value
        End Set
    End Property

    Private mOverTimeE As Integer
    Public Property OverTimeE() As Integer
        Get
            Return mOverTimeE
        End Get
        Set(ByVal Value As Integer)
            mOverTimeE = Value
        End Set
    End Property

    Private mAttendanceDate As Date
    Public Property AttendanceDate() As Date
        Get
            Return mAttendanceDate
        End Get
        Set(ByVal Value As Date)
            mAttendanceDate = Value
        End Set
    End Property

    ''' <summary>
    ''' InTime and OutTime read as Date.MinValue until set. Nothing checks that OutTime is later
    ''' than InTime or falls on AttendanceDate.
    ''' </summary>
    Private mInTime As Date
    Public Property InTime() As Date
        Get
            Return mInTime
        End Get
        Set(ByVal Value As Date)
            mInTime = Value
        End Set
    End Property

    Private mOutTime As Date
    Public Property OutTime() As Date
        Get
            Return mOutTime
        End Get
        Set(ByVal Value As Date)
            mOutTime = Value
        End Set
    End Property

    Private mLeaveType As String
    Public Property LeaveType() As String
        Get
            Return mLeaveType
        End Get
        Set(ByVal Value As String)
            mLeaveType = Value
        End Set
    End Property

    Private mLeaveRemarks As String
    Public Property LeaveRemarks() As String
        Get
            Return mLeaveRemarks
        End Get
        Set(ByVal Value As String)
            mLeaveRemarks = Value
        End Set
    End Property

    ''' <summary>
    ''' A single string kept beside the LogRecords list. The two are not synced, so updating one
    ''' leaves the other as it was.
    ''' </summary>
    Private mPunchRecords As String
    Public Property PunchRecords() As String
        Get
            Return mPunchRecords
        End Get
        Set(ByVal Value As String)
            mPunchRecords = Value
        End Set
    End Property

    ''' <summary>
    ''' A public Integer, independent of Duration; no relation between the two is enforced.
    ''' </summary>
    Public ShiftDuration As Integer

    ''' <summary>
    ''' Absent and Present are Doubles, so split days such as 0.5 and 0.5 can be stored. Nothing
    ''' forces them to add up to any total.
    ''' </summary>
    Public Absent As Double

    Public Present As Double

    ''' <summary>
    ''' FirstPunch and lastPunch are public Date fields, separate from the InTime and OutTime
    ''' properties. Each pair holds only what it was given.
    ''' </summary>
    Public FirstPunch As Date
    Public lastPunch As Date

    Public IsMissedOutPunch As Boolean

    ''' <summary>
    ''' Boolean switches and a day count as public fields; each is False or 0 until set.
    ''' </summary>
    Public MarkWOandHAsAbsent As Boolean
    Public MarkAsAbsentForContiousdays As Boolean
    Public ContiousLateDays As Integer
    ''' <summary>
    ''' A free-text string with no allowed values defined here.
    ''' </summary>
    Public AbsentDayType As String
    ''' <summary>
    ''' Holiday and WeeklyOff are Integers, not Booleans, so callers compare them numerically; both
    ''' start at 0.
    ''' </summary>
    Public Holiday As Integer
    Public WeeklyOff As Integer

    ''' <summary>
    ''' DOJ and DOR are Date fields that read as Date.MinValue until set.
    ''' </summary>
    Public DOJ As Date
    Public DOR As Date
    Public EmployeeStatus As String

    ''' <summary>
    ''' PrevdayIsAbsent and IsPreDayMarkAsAbsent are two separate flags, and setting one does not
    ''' change the other.
    ''' </summary>
    Public PrevdayIsAbsent As Boolean

    Public IsPreDayMarkAsAbsent As Boolean
    Public IsMarkAsAbsentIfBothPreAndSuffixDayAbsent As Boolean

    ''' <summary>
    ''' LastLogRecord and LastLogRecordDevice are set independently. Nothing keeps the device string
    ''' matched to the date stored beside it.
    ''' </summary>
    Public LastLogRecord As Date
    Public LastLogRecordDevice As String


    ''' <summary>
    ''' Status and StatusCode are separate strings; one is not derived from the other.
    ''' </summary>
    Private mStatus As String
    Public Property Status() As String
        Get
            Return mStatus
        End Get
        Set(ByVal Value As String)
            mStatus = Value
        End Set
    End Property

    Private mStatusCode As String
    Public Property StatusCode() As String
        Get
            Return mStatusCode
        End Get
        Set(ByVal Value As String)
            mStatusCode = Value
        End Set
    End Property

    ''' <summary>
    ''' P1Status, P2Status and P3Status are three independent strings with no allowed values defined
    ''' here.
    ''' </summary>
    Private mP1Status As String
    Public Property P1Status() As String
        Get
            Return mP1Status
        End Get
        Set(ByVal Value As String)
            mP1Status = Value
        End Set
    End Property

    Private mP2Status As String
    Public Property P2Status() As String
        Get
            Return mP2Status
        End Get
        Set(ByVal Value As String)
            mP2Status = Value
        End Set
    End Property

    Private mP3Status As String
    Public Property P3Status() As String
        Get
            Return mP3Status
        End Get
        Set(ByVal Value As String)
            mP3Status = Value
        End Set
    End Property

    ''' <summary>
    ''' A String rather than a Boolean, like IsOnLeave, so any test on it is a text comparison.
    ''' </summary>
    Private mIsonSpecialOff As String
    Public Property IsonSpecialOff() As String
        Get
            Return mIsonSpecialOff
        End Get
        Set(ByVal Value As String)
            mIsonSpecialOff = Value
        End Set
    End Property

    Private mSpecialOffType As String
    Public Property SpecialOffType() As String
        Get
            Return mSpecialOffType
        End Get
        Set(ByVal Value As String)
            mSpecialOffType = Value
        End Set
    End Property

    Private mSpecialOffRemark As String
    Public Property SpecialOffRemark() As String
        Get
            Return mSpecialOffRemark
        End Get
        Set(ByVal Value As String)
            mSpecialOffRemark = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer, unlike the Double LeaveDuration, so a fractional value cannot be stored here.
    ''' </summary>
    Private mSpecialOffDuration As Integer
    Public Property SpecialOffDuration() As Integer
        Get
            Return mSpecialOffDuration
        End Get
        Set(ByVal Value As Integer)
            mSpecialOffDuration = Value
        End Set
    End Property

    ''' <summary>
    ''' DurationBeforeShiftBegintime and DurationAfterShiftEndtime are independent Integers with no
    ''' sign or range check.
    ''' </summary>
    Private mDurationBeforeShiftBegintime As Integer
    Public Property DurationBeforeShiftBegintime() As Integer
        Get
            Return mDurationBeforeShiftBegintime
        End Get
        Set(ByVal Value As Integer)
            mDurationBeforeShiftBegintime = Value
        End Set
    End Property

    Private mDurationafterShiftEndTime As Integer
    Public Property DurationAfterShiftEndtime() As Integer
        Get
            Return mDurationafterShiftEndTime
        End Get
        Set(ByVal Value As Integer)
            mDurationafterShiftEndTime = Value
        End Set
    End Property

    ''' <summary>
    ''' A string kept beside the integer EmployeeId. Nothing checks that the two refer to the same
    ''' employee.
    ''' </summary>
    Private mEmployeeCode As String
    Public Property EmployeeCode() As String
        Get
            Return mEmployeeCode
        End Get
        Set(ByVal Value As String)
            mEmployeeCode = Value
        End Set
    End Property
#End Region
End Class
End Namespace
