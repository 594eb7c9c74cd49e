' Holds one category record's rule settings as mostly text values, with only CategoryId and
' RecordStatus typed as Integer. Callers convert the numeric-looking strings themselves. Most
' properties return what was stored, so an unset one yields Nothing. A subset of getters replaces
' an empty or unset value with a default. Some of those write the default back into the field, so
' reading such a property can change the object, while others only return the default and leave
' the field empty. No property depends on another, and they may be set and read in any order.
Namespace Data.Master
Public Class Category


    Private mCategoryId As Integer
    Private mCategoryFName As String
    Private mCategorySName As String
    ''' <summary>
    ''' Settings such as overtime limits, grace times and minute thresholds are kept as String even
    ''' when they hold numbers. Any field never assigned stays Nothing until its setter runs.
    ''' </summary>
    Private mOvertimeFormula As String
    Private mMinOT As String
    Private mMaxOT As String
    Private mGraceTime As String
    Private mEarlyGoingGraceTime As String
    Private mMarkWOandHAsAbsent As String
    Private mMarkWOandHAsBothDayAbsent As String
    Private mMarkHalfDayLate As String
    Private mMarkEarlyHalfDayGoing As String
    Private mChkMarkHalfDayLate As String
    Private mChkMarkEarlyGoing As String
    Private mMarkWOandHAsPreDayAbsent As String
    Private mConsiderFirstLastPunch As String
    Private mConsiderEarlyPunch As String
    Private mConsiderLatePunch As String
    Private mSundayWeeklyOff As String
    Private mSaturdayWeeklyOff As String
    Private mWhichSaturday As String
    Private mCalculateHalfDay As String
    Private mHalfDayMins As String
    Private mCalculateAbsentDay As String
    Private mAbsentDayMins As String
    Private mPCalculateHalfDay As String
    Private mPHalfDayMins As String
    Private mPCalculateAbsentDay As String
    Private mPAbsentDayMins As String
    Private mDeductBreakHours As String
    Private mForMissedPunch As String
    Private mTransferHPintoCompOff As String
    Private mTransferWOPintoCompOff As String
    Private mWeeklyOff1 As String
    Private mWeeklyOff2 As String
    Private mMarkAsAbsentForLate As String
    Private mContiousLateDay As String
    Private mAbsentDayType As String

    ''' <summary>
    ''' An Integer field starts at 0, so a new instance reports RecordStatus 0 until it is set.
    ''' </summary>
    Private mRecordStatus As Integer

    Public Property CategoryId() As Integer
        Get
            Return mCategoryId
        End Get
        Set(ByVal Value As Integer)
            mCategoryId = Value
        End Set
    End Property

    Public Property CategoryFName() As String
        Get
            Return mCategoryFName
        End Get
        Set(ByVal Value As String)
            mCategoryFName = Value
        End Set
    End Property
    Public Property WeeklyOff1() As String
        Get
            ' In VB a Nothing string compares equal to "", so both an unset and an empty value
            ' become "0" here. The default is stored in the field, so later reads return "0"
            ' without the check firing again. A value of only spaces is not trimmed and is
            ' returned as it is.
            If mWeeklyOff1 = "" Then
                mWeeklyOff1 = "0"
            End If
            Return mWeeklyOff1
        End Get
        Set(ByVal Value As String)
            mWeeklyOff1 = Value
        End Set
    End Property
    Public Property WeeklyOff2() As String
        Get
            If mWeeklyOff2 = "" Then
                ' Follows the same rule as WeeklyOff1 but defaults to "6". For example, after
                ' WeeklyOff2 = "" the first read stores and returns "6".
                mWeeklyOff2 = "6"
            End If
            Return mWeeklyOff2
        End Get
        Set(ByVal Value As String)
            mWeeklyOff2 = Value
        End Set
    End Property
   
    Public Property MarkWOandHAsPreDayAbsent() As String
        Get
            ' Trim turns Nothing into "", so Nothing, "" and "   " all become "0" and are stored.
            ' Or does not short-circuit, so both tests always run. The stored "0" means a later
            ' read no longer sees the original blank value.
            If Trim(mMarkWOandHAsPreDayAbsent) = "" Or IsDBNull(mMarkWOandHAsPreDayAbsent) Then
                mMarkWOandHAsPreDayAbsent = "0"
            End If
            Return mMarkWOandHAsPreDayAbsent
        End Get
        Set(ByVal Value As String)
            mMarkWOandHAsPreDayAbsent = Value
        End Set
    End Property

    Public Property MarkWOandHAsBothDayAbsent() As String
        Get
            If Trim(mMarkWOandHAsBothDayAbsent) = "" Or IsDBNull(mMarkWOandHAsBothDayAbsent) Then
                mMarkWOandHAsBothDayAbsent = "0"
            End If
            Return mMarkWOandHAsBothDayAbsent
        End Get
        Set(ByVal Value As String)
            mMarkWOandHAsBothDayAbsent = Value
        End Set
    End Property

    Public Property MarkWOandHAsAbsent() As String
        Get
            ' Uses the same trim-and-store rule as MarkWOandHAsPreDayAbsent but has no DBNull
            ' test. For String input the result is the same: blank or unset becomes "0".
            If Trim(mMarkWOandHAsAbsent) = "" Then
                mMarkWOandHAsAbsent = "0"
            End If
            Return mMarkWOandHAsAbsent
        End Get
        Set(ByVal Value As String)
            mMarkWOandHAsAbsent = Value
        End Set
    End Property
    Public Property CategorySName() As String
        Get
            Return mCategorySName
        End Get
        Set(ByVal Value As String)
            mCategorySName = Value
        End Set
    End Property

    Public Property OvertimeFormula() As String
        Get
            Return mOvertimeFormula
        End Get
        Set(ByVal Value As String)
            mOvertimeFormula = Value
        End Set
    End Property

    ''' <summary>
    ''' Returned exactly as stored with no default, unlike EarlyGoingGraceTime. An unset GraceTime
    ''' reads as Nothing.
    ''' </summary>
    Public Property GraceTime() As String
        Get
            Return mGraceTime
        End Get
        Set(ByVal Value As String)
            mGraceTime = Value
        End Set
    End Property
    Public Property EarlyGoingGraceTime() As String
        Get
            ' The "0" default is returned but not stored, so the field stays empty. A caller that
            ' sets "" reads "0" back, and an untrimmed "  " is returned unchanged.
            If IsDBNull(mEarlyGoingGraceTime) Or mEarlyGoingGraceTime = "" Then
                Return "0"
            End If
            Return mEarlyGoingGraceTime

        End Get
        Set(ByVal Value As String)
            mEarlyGoingGraceTime = Value
        End Set
    End Property

    ''' <summary>
    ''' Has no default, unlike MaxOT. An unset MinOT reads as Nothing, and callers doing arithmetic
    ''' must guard for that.
    ''' </summary>
    Public Property MinOT() As String
        Get
            Return mMinOT
        End Get
        Set(ByVal Value As String)
            mMinOT = Value
        End Set
    End Property

    Public Property MaxOT() As String
        Get
            ' maxot=0 means, no limit for ot
            If IsDBNull(mMaxOT) Or mMaxOT = "" Then
                ' The Integer 0 is implicitly converted to the String "0" because the property
                ' type is String. The field is not updated, so it remains empty.
                Return 0
            Else
                Return mMaxOT
            End If

        End Get
        Set(ByVal Value As String)
            mMaxOT = Value
        End Set
    End Property
    ''' <summary>
    ''' Backed by mMarkHalfDayLate. This is a different value from ChkMarkHalfDayLate, which reads
    ''' mChkMarkHalfDayLate.
    ''' </summary>
    Public Property MarkHalfDayLateMins() As String
        Get
            Return mMarkHalfDayLate
        End Get
        Set(ByVal Value As String)
            mMarkHalfDayLate = Value
        End Set
    End Property
    ''' <summary>
    ''' Backed by mMarkEarlyHalfDayGoing. It is separate from ChkMarkEarlyGoing and returns Nothing
    ''' when unset.
    ''' </summary>
    Public Property MarkHalfDayEarlyGoingMins() As String
        Get
            Return mMarkEarlyHalfDayGoing
        End Get
        Set(ByVal Value As String)
            mMarkEarlyHalfDayGoing = Value
        End Set
    End Property
    Public Property ChkMarkHalfDayLate() As String
        Get
            If IsDBNull(mChkMarkHalfDayLate) Or mChkMarkHalfDayLate = "" Then
                ' Assigning the Integer 0 to a String field stores "0", so this getter stores its
                ' default like WeeklyOff1. ChkMarkEarlyGoing below uses the identical rule.
                mChkMarkHalfDayLate = 0
                Return mChkMarkHalfDayLate
            Else
                Return mChkMarkHalfDayLate
            End If
        End Get
        Set(ByVal Value As String)
            mChkMarkHalfDayLate = Value
        End Set
    End Property
    Public Property ChkMarkEarlyGoing() As String
        Get
            If IsDBNull(mChkMarkEarlyGoing) Or mChkMarkEarlyGoing = "" Then
                mChkMarkEarlyGoing = 0
                Return mChkMarkEarlyGoing
            Else
                Return mChkMarkEarlyGoing
            End If
        End Get
        Set(ByVal Value As String)
            mChkMarkEarlyGoing = Value
        End Set
    End Property
    Public Property ConsiderFirstLastPunch() As String
        Get
            Return mConsiderFirstLastPunch
        End Get
        Set(ByVal Value As String)
            mConsiderFirstLastPunch = Value
        End Set
    End Property
    Public Property ConsiderEarlyPunch() As String
        Get
            Return mConsiderEarlyPunch
        End Get
        Set(ByVal Value As String)
            mConsiderEarlyPunch = Value
        End Set
    End Property

    ''' <summary>
    ''' SundayWeeklyOff and SaturdayWeeklyOff are stored independently of WeeklyOff1 and WeeklyOff2
    ''' and get no default here. Any link between them lies in the callers.
    ''' </summary>
    Public Property SundayWeeklyOff() As String
        Get
            Return mSundayWeeklyOff
        End Get
        Set(ByVal Value As String)
            mSundayWeeklyOff = Value
        End Set
    End Property
    Public Property ConsiderLatePunch() As String
        Get
            Return mConsiderLatePunch
        End Get
        Set(ByVal Value As String)
            mConsiderLatePunch = Value
        End Set
    End Property
    Public Property SaturdayWeeklyOff() As String
        Get
            Return mSaturdayWeeklyOff
        End Get
        Set(ByVal Value As String)
            mSaturdayWeeklyOff = Value
        End Set
    End Property
    ''' <summary>
    ''' CalculateHalfDay, HalfDayMins, CalculateAbsentDay and AbsentDayMins pass Nothing through.
    ''' Their P-prefixed counterparts further down substitute and store "0".
    ''' </summary>
    Public Property CalculateHalfDay() As String
        Get
            Return mCalculateHalfDay
        End Get
        Set(ByVal Value As String)
            mCalculateHalfDay = Value
        End Set
    End Property
    Public Property HalfDayMins() As String
        Get
            Return mHalfDayMins
        End Get
        Set(ByVal Value As String)
            mHalfDayMins = Value
        End Set
    End Property
    Public Property CalculateAbsentDay() As String
        Get
            Return mCalculateAbsentDay
        End Get
        Set(ByVal Value As String)
            mCalculateAbsentDay = Value
        End Set
    End Property
    Public Property AbsentDayMins() As String
        Get
            Return mAbsentDayMins
        End Get
        Set(ByVal Value As String)
            mAbsentDayMins = Value
        End Set
    End Property
    Public Property PCalculateHalfDay() As String
        Get
            ' This and the next three P-prefixed getters store "0" when the value is empty or
            ' unset. For example, a fresh instance reads PHalfDayMins as "0" and keeps that value
            ' afterwards.
            If IsDBNull(mPCalculateHalfDay) Or mPCalculateHalfDay = "" Then
                mPCalculateHalfDay = 0
                Return mPCalculateHalfDay
            Else
                Return mPCalculateHalfDay
            End If
        End Get
        Set(ByVal Value As String)
            mPCalculateHalfDay = Value
        End Set
    End Property
    Public Property PHalfDayMins() As String
        Get
            If IsDBNull(mPHalfDayMins) Or mPHalfDayMins = "" Then
                mPHalfDayMins = 0
                Return mPHalfDayMins
            Else
                Return mPHalfDayMins
            End If
        End Get
        Set(ByVal Value As String)
            mPHalfDayMins = Value
        End Set
    End Property
    Public Property PCalculateAbsentDay() As String
        Get
            If IsDBNull(mPCalculateAbsentDay) Or mPCalculateAbsentDay = "" Then
                mPCalculateAbsentDay = 0
                Return mPCalculateAbsentDay
            Else
                Return mPCalculateAbsentDay
            End If
        End Get
        Set(ByVal Value As String)
            mPCalculateAbsentDay = Value
        End Set
    End Property
    Public Property PAbsentDayMins() As String
        Get
            If IsDBNull(mPAbsentDayMins) Or mPAbsentDayMins = "" Then
                mPAbsentDayMins = 0
                Return mPAbsentDayMins
            Else
                Return mPAbsentDayMins
            End If
        End Get
        Set(ByVal Value As String)
            mPAbsentDayMins = Value
        End Set
    End Property
    Public Property DeductBreakHours() As String
        Get
            Return mDeductBreakHours
        End Get
        Set(ByVal Value As String)
            mDeductBreakHours = Value
        End Set
    End Property
    ''' <summary>
    ''' Returned as stored with no default. Callers must handle Nothing when no value has been
    ''' assigned.
    ''' </summary>
    Public Property WhichSaturday() As String
        Get
            Return mWhichSaturday
        End Get
        Set(ByVal Value As String)
            mWhichSaturday = Value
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
    ''' <summary>
    ''' ForMissedPunch, TransferHPintoCompOff, TransferWOPintoCompOff and MarkAsAbsentForLate all
    ''' pass their stored value through unchanged, including Nothing.
    ''' </summary>
    Public Property ForMissedPunch() As String
        Get
            Return mForMissedPunch
        End Get
        Set(ByVal Value As String)
            mForMissedPunch = Value
        End Set
    End Property
    Public Property TransferHPintoCompOff() As String
        Get
            Return mTransferHPintoCompOff
        End Get
        Set(ByVal Value As String)
            mTransferHPintoCompOff = Value
        End Set
    End Property
    Public Property TransferWOPintoCompOff() As String
        Get
            Return mTransferWOPintoCompOff
        End Get
        Set(ByVal Value As String)
            mTransferWOPintoCompOff = Value
        End Set
    End Property
    Public Property MarkAsAbsentForLate() As String
        Get
            Return mMarkAsAbsentForLate
        End Get
        Set(ByVal Value As String)
            mMarkAsAbsentForLate = Value
        End Set
    End Property
    Public Property ContiousLateDay() As String
        Get
            ' Only a DBNull test guards this getter. Unlike its neighbours, an empty or unset
            ' value is returned unchanged as "" or Nothing rather than "0", so numeric conversion
            ' by a caller needs its own check.
            If IsDBNull(mContiousLateDay) Then
                mContiousLateDay = 0
                Return mContiousLateDay
            Else
                Return mContiousLateDay
            End If
        End Get
        Set(ByVal Value As String)
            mContiousLateDay = Value
        End Set
    End Property

    Public Property AbsentDayType() As String
        Get
            ' Nothing is reported as "" and is not stored. Callers therefore cannot tell an unset
            ' AbsentDayType from one set to "".
            If IsDBNull(mAbsentDayType) Or mAbsentDayType = "" Then
                Return ""
            Else
                Return mAbsentDayType
            End If
        End Get
        Set(value As String)
            ' The setter stores any value unchanged, including Nothing. The getter above is what
            ' makes it read as "".
            mAbsentDayType = value
        End Set
    End Property
End Class
End Namespace
