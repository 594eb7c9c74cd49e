Option Strict Off
Option Explicit On

Partial Public Class PayrollDetails
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PayslipDetailsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSLConsumedCountNull()
            Me(Me.tablePayslipDetails.SLConsumedCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOtherLeaveConsumedCountNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.OtherLeaveConsumedCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOtherLeaveConsumedCountNull()
            Me(Me.tablePayslipDetails.OtherLeaveConsumedCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLoanBalanceNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.LoanBalanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLoanBalanceNull()
            Me(Me.tablePayslipDetails.LoanBalanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvanceBalanceNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.AdvanceBalanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvanceBalanceNull()
            Me(Me.tablePayslipDetails.AdvanceBalanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsEarningTaxableNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.IsEarningTaxableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsEarningTaxableNull()
            Me(Me.tablePayslipDetails.IsEarningTaxableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsDeductionTaxableNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.IsDeductionTaxableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsDeductionTaxableNull()
            Me(Me.tablePayslipDetails.IsDeductionTaxableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyLogoNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.CompanyLogoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyLogoNull()
            Me(Me.tablePayslipDetails.CompanyLogoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PayslipEarningsRow
        Inherits Global.System.Data.DataRow
        
        Private tablePayslipEarnings As PayslipEarningsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePayslipEarnings = CType(Me.Table,PayslipEarningsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EarningType() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipEarnings.EarningTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarningType' in table 'PayslipEarnings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipEarnings.EarningTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EarningAmount() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipEarnings.EarningAmountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarningAmount' in table 'PayslipEarnings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipEarnings.EarningAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployeeCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipEarnings.EmployeeCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeCode' in table 'PayslipEarnings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipEarnings.EmployeeCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEarningTypeNull() As Boolean
            Return Me.IsNull(Me.tablePayslipEarnings.EarningTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEarningTypeNull()
            Me(Me.tablePayslipEarnings.EarningTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEarningAmountNull() As Boolean
            Return Me.IsNull(Me.tablePayslipEarnings.EarningAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEarningAmountNull()
            Me(Me.tablePayslipEarnings.EarningAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployeeCodeNull() As Boolean
            Return Me.IsNull(Me.tablePayslipEarnings.EmployeeCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployeeCodeNull()
            Me(Me.tablePayslipEarnings.EmployeeCodeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PayslipDeductionsRow
        Inherits Global.System.Data.DataRow
        
        Private tablePayslipDeductions As PayslipDeductionsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePayslipDeductions = CType(Me.Table,PayslipDeductionsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DeductionType() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipDeductions.DeductionTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DeductionType' in table 'PayslipDeductions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipDeductions.DeductionTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DeductionAmount() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipDeductions.DeductionAmountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DeductionAmount' in table 'PayslipDeductions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipDeductions.DeductionAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployeeCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipDeductions.EmployeeCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeCode' in table 'PayslipDeductions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipDeductions.EmployeeCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDeductionTypeNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDeductions.DeductionTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDeductionTypeNull()
            Me(Me.tablePayslipDeductions.DeductionTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDeductionAmountNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDeductions.DeductionAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDeductionAmountNull()
            Me(Me.tablePayslipDeductions.DeductionAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployeeCodeNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDeductions.EmployeeCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployeeCodeNull()
            Me(Me.tablePayslipDeductions.EmployeeCodeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ReportDetailsRow
        Inherits Global.System.Data.DataRow
        
        Private tableReportDetails As ReportDetailsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReportDetails = CType(Me.Table,ReportDetailsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReportName() As String
            Get
                Try 
                    Return CType(Me(Me.tableReportDetails.ReportNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReportName' in table 'ReportDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReportDetails.ReportNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FromDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableReportDetails.FromDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FromDate' in table 'ReportDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReportDetails.FromDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ToDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableReportDetails.ToDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ToDate' in table 'ReportDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReportDetails.ToDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrintDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableReportDetails.PrintDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrintDate' in table 'ReportDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReportDetails.PrintDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserName() As String
            Get
                Try 
                    Return CType(Me(Me.tableReportDetails.UserNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserName' in table 'ReportDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReportDetails.UserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserRole() As String
            Get
                Try 
                    Return CType(Me(Me.tableReportDetails.UserRoleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserRole' in table 'ReportDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReportDetails.UserRoleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Month() As String
            Get
                Try 
                    Return CType(Me(Me.tableReportDetails.MonthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Month' in table 'ReportDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReportDetails.MonthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableReportDetails.ReportNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReportNameNull()
            Me(Me.tableReportDetails.ReportNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFromDateNull() As Boolean
            Return Me.IsNull(Me.tableReportDetails.FromDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFromDateNull()
            Me(Me.tableReportDetails.FromDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsToDateNull() As Boolean
            Return Me.IsNull(Me.tableReportDetails.ToDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetToDateNull()
            Me(Me.tableReportDetails.ToDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrintDateNull() As Boolean
            Return Me.IsNull(Me.tableReportDetails.PrintDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrintDateNull()
            Me(Me.tableReportDetails.PrintDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tableReportDetails.UserNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserNameNull()
            Me(Me.tableReportDetails.UserNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserRoleNull() As Boolean
            Return Me.IsNull(Me.tableReportDetails.UserRoleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserRoleNull()
            Me(Me.tableReportDetails.UserRoleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthNull() As Boolean
            Return Me.IsNull(Me.tableReportDetails.MonthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthNull()
            Me(Me.tableReportDetails.MonthColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class LoanDetailsRow
        Inherits Global.System.Data.DataRow
        
        Private tableLoanDetails As LoanDetailsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLoanDetails = CType(Me.Table,LoanDetailsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployeeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableLoanDetails.EmployeeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeName' in table 'LoanDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLoanDetails.EmployeeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployeeCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableLoanDetails.EmployeeCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeCode' in table 'LoanDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLoanDetails.EmployeeCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompanyAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableLoanDetails.CompanyAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyAddress' in table 'LoanDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLoanDetails.CompanyAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Company() As String
            Get
                Try 
                    Return CType(Me(Me.tableLoanDetails.CompanyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Company' in table 'LoanDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLoanDetails.CompanyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Department() As String
            Get
                Try 
                    Return CType(Me(Me.tableLoanDetails.DepartmentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Department' in table 'LoanDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLoanDetails.DepartmentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LoanType() As String
            Get
                Try 
                    Return CType(Me(Me.tableLoanDetails.LoanTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LoanType' in table 'LoanDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLoanDetails.LoanTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LoanDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableLoanDetails.LoanDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LoanDate' in table 'LoanDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLoanDetails.LoanDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LoanAmount() As String
            Get
                Try 
                    Return CType(Me(Me.tableLoanDetails.LoanAmountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LoanAmount' in table 'LoanDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLoanDetails.LoanAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InterestRate() As String
            Get
                Try 
                    Return CType(Me(Me.tableLoanDetails.InterestRateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InterestRate' in table 'LoanDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLoanDetails.InterestRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrincipalAmount() As String
            Get
                Try 
                    Return CType(Me(Me.tableLoanDetails.PrincipalAmountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrincipalAmount' in table 'LoanDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLoanDetails.PrincipalAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AmountPaid() As String
            Get
                Try 
                    Return CType(Me(Me.tableLoanDetails.AmountPaidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AmountPaid' in table 'LoanDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLoanDetails.AmountPaidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BalanceAmount() As String
            Get
                Try 
                    Return CType(Me(Me.tableLoanDetails.BalanceAmountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BalanceAmount' in table 'LoanDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLoanDetails.BalanceAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployeeNameNull() As Boolean
            Return Me.IsNull(Me.tableLoanDetails.EmployeeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployeeNameNull()
            Me(Me.tableLoanDetails.EmployeeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployeeCodeNull() As Boolean
            Return Me.IsNull(Me.tableLoanDetails.EmployeeCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployeeCodeNull()
            Me(Me.tableLoanDetails.EmployeeCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyAddressNull() As Boolean
            Return Me.IsNull(Me.tableLoanDetails.CompanyAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyAddressNull()
            Me(Me.tableLoanDetails.CompanyAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyNull() As Boolean
            Return Me.IsNull(Me.tableLoanDetails.CompanyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyNull()
            Me(Me.tableLoanDetails.CompanyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDepartmentNull() As Boolean
            Return Me.IsNull(Me.tableLoanDetails.DepartmentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDepartmentNull()
            Me(Me.tableLoanDetails.DepartmentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLoanTypeNull() As Boolean
            Return Me.IsNull(Me.tableLoanDetails.LoanTypeColumn)
        End Function
        
    End Class
    
End Class
