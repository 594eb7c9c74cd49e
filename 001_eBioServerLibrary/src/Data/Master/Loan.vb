' Carries one loan record as plain read/write properties with no calculation. Amounts and the
' interest rate are Strings, so TotalAmount is not computed here from LoanAmount and InterestRate.
' Whatever a caller assigns is returned as is, even if it does not match the other two. Integers
' start at 0, IsSalaryAdvance at False and Strings at Nothing.
Imports System.Data.SqlClient
Imports eBioServerLibrary.DataBaseLayer.DataBaseSetting
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.DataBaseLayer.DataBaseAccess


Namespace Data.Master
Public Class Loan

    Private mLoanId As Integer
    Private mEmployeeId As Integer
    ''' <summary>
    ''' LoanDate is text, not a DateTime, so no date checks or ordering happen in this class.
    ''' </summary>
    Private mLoanDate As String
    Private mLoanAmount As String
    Private mLoanType As String
    Private mInterestRate As String
    Private mTotalAmount As String
    ''' <summary>
    ''' Employee is separate from EmployeeId; changing one does not update the other.
    ''' </summary>
    Private mEmployee As String
    ''' <summary>
    ''' A plain Boolean with no link to LoanType, so the two can be set to disagree.
    ''' </summary>
    Private mIsSalaryAdvance As Boolean
    Private mRemarks As String

    Public Property LoanId() As Integer
        Get
            Return mLoanId
        End Get
        Set(ByVal value As Integer)
            mLoanId = value
        End Set
    End Property

    Public Property EmployeeId() As Integer
        Get
            Return mEmployeeId
        End Get
        Set(ByVal value As Integer)
            mEmployeeId = value
        End Set
    End Property
    Public Property Employee() As String
        Get
            Return mEmployee
        End Get
        Set(ByVal value As String)
            mEmployee = value
        End Set
    End Property
    Public Property IsSalaryAdvance() As Boolean
        Get
            Return mIsSalaryAdvance
        End Get
        Set(ByVal value As Boolean)
            mIsSalaryAdvance = value
        End Set
    End Property
    Public Property LoanDate() As String
        Get
            Return mLoanDate
        End Get
        Set(ByVal value As String)
            mLoanDate = value
        End Set
    End Property
    Public Property LoanAmount() As String
        Get
            Return mLoanAmount
        End Get
        Set(ByVal value As String)
            mLoanAmount = value
        End Set
    End Property
    Public Property LoanType() As String
        Get
            Return mLoanType
        End Get
        Set(ByVal value As String)
            mLoanType = value
        End Set
    End Property
    Public Property InterestRate() As String
        Get
            Return mInterestRate
        End Get
        Set(ByVal value As String)
            mInterestRate = value
        End Set
    End Property
    Public Property TotalAmount() As String
        Get
            Return mTotalAmount
        End Get
        Set(ByVal value As String)
            mTotalAmount = value
        End Set
    End Property
    Public Property Remarks() As String
        Get
            Return mRemarks
        End Get
        Set(ByVal value As String)
            mRemarks = value
        End Set
    End Property

End Class
End Namespace
