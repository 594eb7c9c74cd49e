' Carries one deduction line. It holds integer ids for the salary-structure deduction, the salary
' structure, the pay-slip deduction and the pay slip, with the deduction type, amount, taxable
' flag and remarks kept as text.
Namespace Data.Master
Public Class DeductableDetails
    ''' <summary>
    ''' Each id is 0 until set; the class does not check that any of them refers to an existing row.
    ''' </summary>
    Private mSalaryStructureDeductionId As Integer
    Private mSalaryStructureId As Integer
    Private mPaySlipDeductionId As Integer
    Private mPaySlipRecordId As Integer
    Private mDeductionType As String
    ''' <summary>
    ''' Amount is a String, so arithmetic on it needs conversion by the caller, and nothing here
    ''' rejects non-numeric text.
    ''' </summary>
    Private mAmount As String
    Private mRemarks As String
    ''' <summary>
    ''' Taxable flag kept as text rather than Boolean; the class does not normalise its values.
    ''' </summary>
    Private mIsTaxable As String


    Public Property SalaryStructureDeductionId() As Integer
        Get
            Return mSalaryStructureDeductionId
        End Get
        Set(ByVal Value As Integer)
            mSalaryStructureDeductionId = Value
        End Set
    End Property
    Public Property SalaryStructureId() As Integer
        Get
            Return mSalaryStructureId
        End Get
        Set(ByVal Value As Integer)
            mSalaryStructureId = Value
        End Set
    End Property
    Public Property PaySlipDeductionId() As Integer
        Get
            Return mPaySlipDeductionId
        End Get
        Set(ByVal Value As Integer)
            mPaySlipDeductionId = Value
        End Set
    End Property
    Public Property PaySlipRecordId() As Integer
        Get
            Return mPaySlipRecordId
        End Get
        Set(ByVal Value As Integer)
            mPaySlipRecordId = Value
        End Set
    End Property
    Public Property DeductionType() As String
        Get
            Return mDeductionType
        End Get
        Set(ByVal Value As String)
            mDeductionType = Value
        End Set
    End Property
    Public Property IsTaxable() As String
        Get
            Return mIsTaxable
        End Get
        Set(ByVal Value As String)
            mIsTaxable = Value
        End Set
    End Property
    Public Property Amount() As String
        Get
            Return mAmount
        End Get
        Set(ByVal Value As String)
            mAmount = Value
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
End Class
End Namespace
