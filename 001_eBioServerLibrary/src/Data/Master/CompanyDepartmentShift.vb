' Links a company and a department to a shift over a FromDate-to-ToDate span. It stores the ids,
' the shift type and a modification date as plain properties with no validation.
Namespace Data.Master
Public Class CompanyDepartmentShift

    Private mCompanyDepartmentShiftId As Integer
    Private mDepartmentId As Integer
    Private mCompanyId As Integer

    ''' <summary>
    ''' ShiftId and ShiftType are kept independently; setting one does not update the other.
    ''' </summary>
    Private mShiftId As Integer
    Private mShiftType As String

    ''' <summary>
    ''' Date fields start at Date.MinValue until set. Nothing here checks that FromDate is not after
    ''' ToDate.
    ''' </summary>
    Private mFromDate As Date
    Private mToDate As Date
    ''' <summary>
    ''' Set by the caller; the class does not stamp it when other properties change.
    ''' </summary>
    Private mModifiedDate As Date

    Public Property CompanyDepartmentShiftId() As Integer
        Get
            Return mCompanyDepartmentShiftId
        End Get
        Set(ByVal Value As Integer)
            mCompanyDepartmentShiftId = Value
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

    Public Property DepartmentId() As Integer
        Get
            Return mDepartmentId
        End Get
        Set(ByVal Value As Integer)
            mDepartmentId = Value
        End Set
    End Property
    Public Property ShiftType() As String
        Get
            Return mShiftType
        End Get
        Set(ByVal Value As String)
            mShiftType = Value
        End Set
    End Property

    Public Property ShiftId() As Integer
        Get
            Return mShiftId
        End Get
        Set(ByVal Value As Integer)
            mShiftId = Value
        End Set
    End Property


    Public Property FromDate() As Date
        Get
            Return mFromDate
        End Get
        Set(ByVal Value As Date)
            mFromDate = Value
        End Set
    End Property
    Public Property ToDate() As Date
        Get
            Return mToDate
        End Get
        Set(ByVal Value As Date)
            mToDate = Value
        End Set
    End Property

    Public Property ModifiedDate() As Date
        Get
            Return mModifiedDate
        End Get
        Set(ByVal Value As Date)
            mModifiedDate = Value
        End Set
    End Property

End Class

End Namespace
