' Carries one repayment against a loan as plain read/write properties with no calculation. LoanId
' ties it to a Loan record only by number; the class holds no reference to a Loan object. Amounts
' are Strings, so ToInterest plus ToPrincipal is never checked against TotalAmount. For example,
' 100, 20 and 70 would be stored side by side without complaint.
Imports System.Data.SqlClient
Imports eBioServerLibrary.DataBaseLayer.DataBaseSetting
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.DataBaseLayer.DataBaseAccess


Namespace Data.Master
Public Class LoanRepayment

    Private mLoanRepaymentId As Integer
    Private mLoanId As Integer
    ''' <summary>
    ''' Month and year are separate Strings, so a month value such as 13 is accepted. No combined
    ''' period is built from them here.
    ''' </summary>
    Private mRepaymentMonth As String
    Private mRepaymentYear As String
    Private mTotalAmount As String
    Private mToInterest As String
    Private mToPrincipal As String
    ''' <summary>
    ''' IsAutoDeduct reads False until set, like any Boolean field.
    ''' </summary>
    Private mIsAutoDeduct As Boolean
    Private mRemarks As String

    Public Property LoanRepaymentId() As Integer
        Get
            Return mLoanRepaymentId
        End Get
        Set(ByVal value As Integer)
            mLoanRepaymentId = value
        End Set
    End Property
    Public Property LoanId() As Integer
        Get
            Return mLoanId
        End Get
        Set(ByVal value As Integer)
            mLoanId = value
        End Set
    End Property
    Public Property RepaymentMonth() As String
        Get
            Return mRepaymentMonth
        End Get
        Set(ByVal value As String)
            mRepaymentMonth = value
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
    Public Property ToInterest() As String
        Get
            Return mToInterest
        End Get
        Set(ByVal value As String)
            mToInterest = value
        End Set
    End Property
    Public Property RepaymentYear() As String
        Get
            Return mRepaymentYear
        End Get
        Set(ByVal value As String)
            mRepaymentYear = value
        End Set
    End Property
    Public Property ToPrincipal() As String
        Get
            Return mToPrincipal
        End Get
        Set(ByVal value As String)
            mToPrincipal = value
        End Set
    End Property
    Public Property IsAutoDeduct() As Boolean
        Get
            Return mIsAutoDeduct
        End Get
        Set(ByVal value As Boolean)
            mIsAutoDeduct = value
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
