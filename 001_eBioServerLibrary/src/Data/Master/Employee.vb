' Carries one employee record to and from EmployeeManagement, which validates it, fills some of
' its fields and writes part of them to Employees. Before a save that code may set DeviceCode from
' EmployeeCode and pass EmployeeCode, StringCode and NumericCode to
' CommonFunctions.BreakStringIntoStringandNumber. After an insert it sets EmployeeId. Only the
' fields named in its insert and update reach the table; the others are not written by those
' methods. The properties themselves store whatever they are given.
Namespace Data.Master
''' <summary>
''' One row of Employees. DeviceCode is the code the employee has in the devices (EmployeeCodeInDevice).
''' </summary>
Public Class Employee

    ''' <summary>
    ''' 0 marks an employee not yet saved. ImportEmployee adds the record when the code lookup
    ''' leaves it at 0 and updates it otherwise. ValidateEmployee's duplicate check excludes this
    ''' id, so 0 is compared against every active employee. AddEmployee afterwards sets it to
    ''' max(EmployeeId) of the table.
    ''' </summary>
    Private mEmployeeId As Integer
    ''' <summary>
    ''' Trimmed before saving and checked by DeviceManagement.ValidateEmpCode. No other active
    ''' employee may hold it as code or device code. A deleted employee's stored code gains a
    ''' prefix, e.g. "E01" becomes "del_E01", so the plain code can be used again.
    ''' </summary>
    Private mEmployeeCode As String
    ''' <summary>
    ''' Must be non-blank after trimming, or the save returns "Please Enter Employee Name."; it is
    ''' stored trimmed.
    ''' </summary>
    Private mEmployeeName As String
    ''' <summary>
    ''' Saved to EmployeeCodeInDevice. When it is blank, ValidateEmployee sets it to the trimmed
    ''' EmployeeCode, e.g. code " E01 " with no device code saves "E01" for both. Greeting deletes
    ''' and device-code lookups match employees on this value.
    ''' </summary>
    Private mDeviceCode As String
    ''' <summary>
    ''' Passed with EmployeeCode to CommonFunctions.BreakStringIntoStringandNumber before each add
    ''' or update. The employee lists sort by StringCode and then NumericCode. A Nothing StringCode
    ''' is saved as "" and a Nothing NumericCode as "0".
    ''' </summary>
    Private mStringCode As String
    Private mNumericCode As String
    ''' <summary>
    ''' The insert and update write CompanyId, DepartmentId and CategoryId but none of the SName
    ''' fields. The employee lists can be narrowed by CompanyId.
    ''' </summary>
    Private mCompanyId As Integer
    Private mCompanySName As String
    Private mDepartmentId As Integer
    Private mDepartmentSName As String
    Private mCategoryId As Integer
    Private mCategorySName As String
    Private mDesignation As String
    Private mEmployementType As String
    Private mGender As String
    ''' <summary>
    ''' Saved as given, with Nothing saved as "". The device upload list takes only employees whose
    ''' Status is "Working".
    ''' </summary>
    Private mStatus As String
    Private mLocation As String
    Private mGrade As String
    Private mTeam As String
    ''' <summary>
    ''' HolidayGroup, ShiftGroupId and ShiftRosterId are saved as they are; an unset value is 0.
    ''' </summary>
    Private mHolidayGroup As Integer
    Private mShiftGroupId As Integer
    Private mShiftRosterId As Integer
    ''' <summary>
    ''' DOJ, DOR and DOC are saved as "yyyy-MM-dd" text. An unset Date is Date.MinValue and is saved
    ''' as "0001-01-01". DOB is not written by the save methods.
    ''' </summary>
    Private mDOJ As Date
    Private mDOC As Date
    Private mDOR As Date
    Private mDOB As Date
    ''' <summary>
    ''' Stored trimmed, with Nothing stored as "". On an existing employee, ImportEmployee
    ''' overwrites it along with the name and device code.
    ''' </summary>
    Private mEmployeeRFIDNumber As String
    Private mBloodGroup As String
    ''' <summary>
    ''' FatherName through LoginPassword, including the addresses and nominees, are not part of the
    ''' insert or update, so setting them here leaves Employees unchanged.
    ''' </summary>
    Private mFatherName As String
    Private mMotherName As String
    Private mContactNo As String
    Private mEmail As String
    Private mPlaceOfBirth As String
    Private mNomenee1 As String
    Private mNomenee2 As String
    Private mResidentialAddress As String
    Private mPermanentAddress As String
    Private mRemarks As String
    Private mLoginName As String
    Private mLoginPassword As String
    ''' <summary>
    ''' ImportEmployee fills it with the importing user's LoginName from Users, and a Nothing value
    ''' is saved as "". A delete writes the given login into the same column.
    ''' </summary>
    Private mLastModifiedBy As String

    Public Property EmployeeId() As Integer
        Get
            Return mEmployeeId
        End Get
        Set(ByVal Value As Integer)
            mEmployeeId = Value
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
    Public Property EmployeeName() As String
        Get
            Return mEmployeeName
        End Get
        Set(ByVal Value As String)
            mEmployeeName = Value
        End Set
    End Property
    Public Property DeviceCode() As String
        Get
            Return mDeviceCode
        End Get
        Set(ByVal Value As String)
            mDeviceCode = Value
        End Set
    End Property
    Public Property StringCode() As String
        Get
            Return mStringCode
        End Get
        Set(ByVal Value As String)
            mStringCode = Value
        End Set
    End Property
    Public Property NumericCode() As String
        Get
            Return mNumericCode
        End Get
        Set(ByVal Value As String)
            mNumericCode = Value
        End Set
    End Property
    Public Property CompanyId() As Integer
        Get
            Return mCompanyId
        End Get
        Set(ByVal Value As Integer)
            mCompanyId = Value
        End Set
    End Property
    Public Property CompanySName() As String
        Get
            Return mCompanySName
        End Get
        Set(ByVal Value As String)
            mCompanySName = Value
        End Set
    End Property
    Public Property DepartmentId() As Integer
        Get
            Return mDepartmentId
        End Get
        Set(ByVal Value As Integer)
            mDepartmentId = Value
        End Set
    End Property
    Public Property DepartmentSName() As String
        Get
            Return mDepartmentSName
        End Get
        Set(ByVal Value As String)
            mDepartmentSName = Value
        End Set
    End Property
    Public Property CategoryId() As Integer
        Get
            Return mCategoryId
        End Get
        Set(ByVal Value As Integer)
            mCategoryId = Value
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
    Public Property Designation() As String
        Get
            Return mDesignation
        End Get
        Set(ByVal Value As String)
            mDesignation = Value
        End Set
    End Property
    Public Property EmployementType() As String
        Get
            Return mEmployementType
        End Get
        Set(ByVal Value As String)
            mEmployementType = Value
        End Set
    End Property
    Public Property Gender() As String
        Get
            Return mGender
        End Get
        Set(ByVal Value As String)
            mGender = Value
        End Set
    End Property
    Public Property Status() As String
        Get
            Return mStatus
        End Get
        Set(ByVal Value As String)
            mStatus = Value
        End Set
    End Property
    Public Property Location() As String
        Get
            Return mLocation
        End Get
        Set(ByVal Value As String)
            mLocation = Value
        End Set
    End Property
    Public Property Grade() As String
        Get
            Return mGrade
        End Get
        Set(ByVal Value As String)
            mGrade = Value
        End Set
    End Property
    Public Property Team() As String
        Get
            Return mTeam
        End Get
        Set(ByVal Value As String)
            mTeam = Value
        End Set
    End Property
    Public Property HolidayGroup() As Integer
        Get
            Return mHolidayGroup
        End Get
        Set(ByVal Value As Integer)
            mHolidayGroup = Value
        End Set
    End Property
    Public Property ShiftGroupId() As Integer
        Get
            Return mShiftGroupId
        End Get
        Set(ByVal Value As Integer)
            mShiftGroupId = Value
        End Set
    End Property
    Public Property ShiftRosterId() As Integer
        Get
            Return mShiftRosterId
        End Get
        Set(ByVal Value As Integer)
            mShiftRosterId = Value
        End Set
    End Property
    Public Property DOJ() As Date
        Get
            Return mDOJ
        End Get
        Set(ByVal Value As Date)
            mDOJ = Value
        End Set
    End Property
    Public Property DOC() As Date
        Get
            Return mDOC
        End Get
        Set(ByVal Value As Date)
            mDOC = Value
        End Set
    End Property
    Public Property DOR() As Date
        Get
            Return mDOR
        End Get
        Set(ByVal Value As Date)
            mDOR = Value
        End Set
    End Property
    Public Property DOB() As Date
        Get
            Return mDOB
        End Get
        Set(ByVal Value As Date)
            mDOB = Value
        End Set
    End Property
    Public Property EmployeeRFIDNumber() As String
        Get
            Return mEmployeeRFIDNumber
        End Get
        Set(ByVal Value As String)
            mEmployeeRFIDNumber = Value
        End Set
    End Property
    Public Property BloodGroup() As String
        Get
            Return mBloodGroup
        End Get
        Set(ByVal Value As String)
            mBloodGroup = Value
        End Set
    End Property
    Public Property FatherName() As String
        Get
            Return mFatherName
        End Get
        Set(ByVal Value As String)
            mFatherName = Value
        End Set
    End Property
    Public Property MotherName() As String
        Get
            Return mMotherName
        End Get
        Set(ByVal Value As String)
            mMotherName = Value
        End Set
    End Property
    Public Property ContactNo() As String
        Get
            Return mContactNo
        End Get
        Set(ByVal Value As String)
            mContactNo = Value
        End Set
    End Property
    Public Property Email() As String
        Get
            Return mEmail
        End Get
        Set(ByVal Value As String)
            mEmail = Value
        End Set
    End Property
    Public Property PlaceOfBirth() As String
        Get
            Return mPlaceOfBirth
        End Get
        Set(ByVal Value As String)
            mPlaceOfBirth = Value
        End Set
    End Property
    Public Property Nomenee1() As String
        Get
            Return mNomenee1
        End Get
        Set(ByVal Value As String)
            mNomenee1 = Value
        End Set
    End Property
    Public Property Nomenee2() As String
        Get
            Return mNomenee2
        End Get
        Set(ByVal Value As String)
            mNomenee2 = Value
        End Set
    End Property
    Public Property ResidentialAddress() As String
        Get
            Return mResidentialAddress
        End Get
        Set(ByVal Value As String)
            mResidentialAddress = Value
        End Set
    End Property
    Public Property PermanentAddress() As String
        Get
            Return mPermanentAddress
        End Get
        Set(ByVal Value As String)
            mPermanentAddress = Value
        End Set
    End Property
    Public Property Remarks() As String
        Get
            Return mRemarks
        End Get
        Set(ByVal Value As String)
            mRemarks = Value
        End Set
    End Property
    Public Property LoginName() As String
        Get
            Return mLoginName
        End Get
        Set(ByVal Value As String)
            mLoginName = Value
        End Set
    End Property
    Public Property LoginPassword() As String
        Get
            Return mLoginPassword
        End Get
        Set(ByVal Value As String)
            mLoginPassword = Value
        End Set
    End Property
    Public Property LastModifiedBy() As String
        Get
            Return mLastModifiedBy
        End Get
        Set(ByVal Value As String)
            mLastModifiedBy = Value
        End Set
    End Property

End Class
End Namespace
