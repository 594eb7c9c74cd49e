' Holds one record of application-wide settings as plain data: each value is either a private
' field behind a get/set property or a public field. No member validates, converts or stores
' anything anywhere else. The four photo and fingerprint folder properties are the only ones with
' logic: when the stored value is blank, their getters fill in a folder under the application
' directory and keep it. Times, durations, attendance-year parts and license dates are kept as
' strings, so any parsing is up to the code that reads them.
Namespace Data.Admin
Public Class MasterSettings


#Region "MasterSettings Class Constructor"
    ''' <summary>
    ''' Leaves every field at its type default: Integer 0, Boolean False, String Nothing, and
    ''' LastBackUpDate at Date.MinValue. An instance that has not been filled reads as zero, False
    ''' or Nothing.
    ''' </summary>
    Public Sub New()
    End Sub
#End Region

#Region "MasterSettings Class Properties"
    Private mMasterSettingId As Integer
    Public Property MasterSettingId() As Integer
        Get
            Return mMasterSettingId
        End Get
        Set(ByVal Value As Integer)
            mMasterSettingId = Value
        End Set
    End Property

    Private mIsAlphaNumericEmployeeCode As Boolean
    Public Property IsAlphaNumericEmployeeCode() As Boolean
        Get
            Return mIsAlphaNumericEmployeeCode
        End Get
        Set(ByVal Value As Boolean)
            mIsAlphaNumericEmployeeCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other backing fields, this one is Public. Code can change it directly or through
    ''' IsAutoClearLogs, and both paths read and write the same storage.
    ''' </summary>
    Public mIsAutoClearLogs As Boolean
    Public Property IsAutoClearLogs() As Boolean
        Get
            Return mIsAutoClearLogs
        End Get
        Set(ByVal Value As Boolean)
            mIsAutoClearLogs = Value
        End Set
    End Property

    Private mIsEmpCodeAndEmpCodeInDeviceIsSame As Boolean
    Public Property IsEmpCodeAndEmpCodeInDeviceIsSame() As Boolean
        Get
            Return mIsEmpCodeAndEmpCodeInDeviceIsSame
        End Get
        Set(ByVal Value As Boolean)
            mIsEmpCodeAndEmpCodeInDeviceIsSame = Value
        End Set
    End Property

    Private mIsFixedShift As Boolean
    Public Property IsFixedShift() As Boolean
        Get
            Return mIsFixedShift
        End Get
        Set(ByVal Value As Boolean)
            mIsFixedShift = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as text rather than as a number or TimeSpan. This class never parses it, so whatever
    ''' format a caller writes is returned unchanged; the same holds for shiftBeginTime and
    ''' shiftEndTime below.
    ''' </summary>
    Private mPunchBeginDuration As String
    Public Property PunchBeginDuration() As String
        Get
            Return mPunchBeginDuration
        End Get
        Set(ByVal Value As String)
            mPunchBeginDuration = Value
        End Set
    End Property

    Private mshiftBeginTime As String
    Public Property shiftBeginTime() As String
        Get
            Return mshiftBeginTime
        End Get
        Set(ByVal Value As String)
            mshiftBeginTime = Value
        End Set
    End Property

    Private mshiftEndTime As String
    Public Property shiftEndTime() As String
        Get
            Return mshiftEndTime
        End Get
        Set(ByVal Value As String)
            mshiftEndTime = Value
        End Set
    End Property

    ''' <summary>
    ''' The month and the date of the attendance year are two separate strings. Nothing here checks
    ''' that they form a valid date together, or that either one is numeric.
    ''' </summary>
    Private mAttendanceYearStartMonth As String
    Public Property AttendanceYearStartMonth() As String
        Get
            Return mAttendanceYearStartMonth
        End Get
        Set(ByVal Value As String)
            mAttendanceYearStartMonth = Value
        End Set
    End Property

    Private mAttendanceYearStartDate As String
    Public Property AttendanceYearStartDate() As String
        Get
            Return mAttendanceYearStartDate
        End Get
        Set(ByVal Value As String)
            mAttendanceYearStartDate = Value
        End Set
    End Property


    ''' <summary>
    ''' Kept as a plain string with no parsing or range check, like the other time-related values in
    ''' this class.
    ''' </summary>
    Private mExtraHourShiftExpires As String
    Public Property ExtraHourShiftExpires() As String
        Get
            Return mExtraHourShiftExpires
        End Get
        Set(ByVal Value As String)
            mExtraHourShiftExpires = Value
        End Set
    End Property

    ''' <summary>
    ''' A plain string: the class neither checks, encodes nor changes what is stored here.
    ''' </summary>
    Private mLiecenecKey As String
    Public Property LiecenecKey() As String
        Get
            Return mLiecenecKey
        End Get
        Set(ByVal Value As String)
            mLiecenecKey = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer with no range check, so zero or negative values are kept as given. A caller that
    ''' needs a minimum gap has to enforce it.
    ''' </summary>
    Private mMinDiffBetweenTwoPunch As Integer
    Public Property MinDiffBetweenTwoPunch() As Integer
        Get
            Return mMinDiffBetweenTwoPunch
        End Get
        Set(ByVal Value As Integer)
            mMinDiffBetweenTwoPunch = Value
        End Set
    End Property

    Private mVersion As String
    Public Property Version() As String
        Get
            Return mVersion
        End Get
        Set(ByVal Value As String)
            mVersion = Value
        End Set
    End Property

    ''' <summary>
    ''' IsAutoBackUp, AutoBackuppath and BackUpdays are independent. Turning the flag on does not
    ''' require a path or a day count, and unlike the photo folders below, AutoBackuppath gets no
    ''' default when it is blank.
    ''' </summary>
    Private mIsAutoBackUp As Boolean
    Public Property IsAutoBackUp() As Boolean
        Get
            Return mIsAutoBackUp
        End Get
        Set(ByVal Value As Boolean)
            mIsAutoBackUp = Value
        End Set
    End Property

    Private mAutoBackuppath As String
    Public Property AutoBackuppath() As String
        Get
            Return mAutoBackuppath
        End Get
        Set(ByVal Value As String)
            mAutoBackuppath = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer with no lower bound, so 0 or a negative number is stored as given.
    ''' </summary>
    Private mBackUpdays As Integer
    Public Property BackUpdays() As Integer
        Get
            Return mBackUpdays
        End Get
        Set(ByVal Value As Integer)
            mBackUpdays = Value
        End Set
    End Property

    ''' <summary>
    ''' Date is a value type, so until it is set this reads as Date.MinValue rather than Nothing. A
    ''' caller cannot tell an unset backup date from one set to that value.
    ''' </summary>
    Private mLastBackUpDate As Date
    Public Property LastBackUpDate() As Date
        Get
            Return mLastBackUpDate
        End Get
        Set(ByVal Value As Date)
            mLastBackUpDate = Value
        End Set
    End Property

    Private mC1 As String
    Public Property C1() As String
        Get
            Return mC1
        End Get
        Set(ByVal Value As String)
            mC1 = Value
        End Set
    End Property


    Private mC2 As String
    Public Property C2() As String
        Get
            Return mC2
        End Get
        Set(ByVal Value As String)
            mC2 = Value
        End Set
    End Property


    Private mC3 As String
    Public Property C3() As String
        Get
            Return mC3
        End Get
        Set(ByVal Value As String)
            mC3 = Value
        End Set
    End Property

    Private mC4 As String
    Public Property C4() As String
        Get
            Return mC4
        End Get
        Set(ByVal Value As String)
            mC4 = Value
        End Set
    End Property

    ''' <summary>
    ''' DatabaseType and the public DBType field below are separate stores. Setting one leaves the
    ''' other unchanged.
    ''' </summary>
    Private mDatabaseType As String
    Public Property DatabaseType() As String
        Get
            Return mDatabaseType
        End Get
        Set(ByVal Value As String)
            mDatabaseType = Value
        End Set
    End Property

    ''' <summary>
    ''' The license and activation values are public fields with no property wrapper, so they carry
    ''' no logic and can be written from any code holding the instance. ExpiryDate, LastWebCheckDate
    ''' and WebCheckDays are strings, so date arithmetic on them needs a parse first. IsValidLicense
    ''' starts False, and LEmployees and LDevices start at 0.
    ''' </summary>
    Public ActivationCode As String
    Public License As String
    Public ServerName As String
    Public DBType As String
    Public LastWebCheckDate As String
    Public WebURL As String
    Public ExpiryDate As String
    Public WebCheckDays As String
    Public LicenseStatus As String
    Public IsValidLicense As Boolean
    Public LEmployees As Integer
    Public LDevices As Integer

    ''' <summary>
    ''' The memo subject and text pairs for the absent, late/early, half-day and missed-punch cases
    ''' are independent strings. Nothing here fills placeholders or joins a subject to its text, and
    ''' each one is Nothing until set.
    ''' </summary>
    Private mMemoAbsentSubject As String
    Public Property MemoAbsentSubject() As String
        Get
            Return mMemoAbsentSubject
        End Get
        Set(ByVal Value As String)
            mMemoAbsentSubject = Value
        End Set
    End Property


    Private mMemoLateEarlySubject As String
    Public Property MemoLateEarlySubject() As String
        Get
            Return mMemoLateEarlySubject
        End Get
        Set(ByVal Value As String)
            mMemoLateEarlySubject = Value
        End Set
    End Property

    Private mMemoHalfDayForLateEarlySubject As String
    Public Property MemoHalfDayForLateEarlySubject() As String
        Get
            Return mMemoHalfDayForLateEarlySubject
        End Get
        Set(ByVal Value As String)
            mMemoHalfDayForLateEarlySubject = Value
        End Set
    End Property


    Private mMemoMissedPunchSubject As String
    Public Property MemoMissedPunchSubject() As String
        Get
            Return mMemoMissedPunchSubject
        End Get
        Set(ByVal Value As String)
            mMemoMissedPunchSubject = Value
        End Set
    End Property

    Private mMemoAbsentText As String
    Public Property MemoAbsentText() As String
        Get
            Return mMemoAbsentText
        End Get
        Set(ByVal Value As String)
            mMemoAbsentText = Value
        End Set
    End Property


    Private mMemoLateEarlyText As String
    Public Property MemoLateEarlyText() As String
        Get
            Return mMemoLateEarlyText
        End Get
        Set(ByVal Value As String)
            mMemoLateEarlyText = Value
        End Set
    End Property


    Private mMemoHalfDayForLateEarlyText As String
    Public Property MemoHalfDayForLateEarlyText() As String
        Get
            Return mMemoHalfDayForLateEarlyText
        End Get
        Set(ByVal Value As String)
            mMemoHalfDayForLateEarlyText = Value
        End Set
    End Property

    Private mMemoMissedPunchText As String
    Public Property MemoMissedPunchText() As String
        Get
            Return mMemoMissedPunchText
        End Get
        Set(ByVal Value As String)
            mMemoMissedPunchText = Value
        End Set
    End Property

    Private mMemoSignature As String
    Public Property MemoSignature() As String
        Get
            Return mMemoSignature
        End Get
        Set(ByVal Value As String)
            mMemoSignature = Value
        End Set
    End Property

    ''' <summary>
    ''' Backing field for a property whose getter supplies a default when the stored value is blank.
    ''' </summary>
    Private mEmployeePhotoPath As String
    Public Property EmployeePhotoPath() As String
        Get
            ' VB's Trim returns an empty string for Nothing. So an unset field, an empty one and
            ' one made only of spaces all fall through to the default.
            If (Trim(mEmployeePhotoPath) = "") Then
                ' The default is written back into the field, so later reads return the same path
                ' without rebuilding it. For example, with DirectoryPath C:\App the getter returns
                ' and keeps C:\App\Photos. Setting the property to "" afterwards makes the next
                ' read restore the default.
                mEmployeePhotoPath = My.Application.Info.DirectoryPath & "\Photos"
            End If
            Return mEmployeePhotoPath
        End Get
        Set(ByVal Value As String)
            mEmployeePhotoPath = Value
        End Set
    End Property

    ''' <summary>
    ''' Same lazy, stored default as EmployeePhotoPath, using the VisitorPhotos subfolder of the
    ''' application directory.
    ''' </summary>
    Private mVisitorPhotoPath As String
    Public Property VisitorPhotoPath() As String
        Get
            If (Trim(mVisitorPhotoPath) = "") Then
                mVisitorPhotoPath = My.Application.Info.DirectoryPath & "\VisitorPhotos"
            End If
            Return mVisitorPhotoPath
        End Get
        Set(ByVal Value As String)
            mVisitorPhotoPath = Value
        End Set
    End Property

    ''' <summary>
    ''' Same lazy default pattern, using the VisitorFingerPrints subfolder; a blank or Nothing value
    ''' is replaced on the first read.
    ''' </summary>
    Private mVisitorFingerPrintPath As String
    Public Property VisitorFingerPrintPath() As String
        Get
            If (Trim(mVisitorFingerPrintPath) = "") Then
                mVisitorFingerPrintPath = My.Application.Info.DirectoryPath & "\VisitorFingerPrints"
            End If
            Return mVisitorFingerPrintPath
        End Get
        Set(ByVal Value As String)
            mVisitorFingerPrintPath = Value
        End Set
    End Property

    ''' <summary>
    ''' Same lazy default pattern, using the VehiclePhotos subfolder; any non-blank value set by a
    ''' caller is returned unchanged.
    ''' </summary>
    Private mVehiclePhotoPath As String
    Public Property VehiclePhotoPath() As String
        Get
            If (Trim(mVehiclePhotoPath) = "") Then
                mVehiclePhotoPath = My.Application.Info.DirectoryPath & "\VehiclePhotos"
            End If
            Return mVehiclePhotoPath
        End Get
        Set(ByVal Value As String)
            mVehiclePhotoPath = Value
        End Set
    End Property

    ''' <summary>
    ''' A public Boolean, False until set, and separate from IsFixedShift. Nothing in this class
    ''' stops both flags from being True at once.
    ''' </summary>
    Public IsAutoShift As Boolean

#End Region
End Class
End Namespace
