Option Strict Off
Option Explicit On

Partial Public Class PayrollDetails
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PayslipDetailsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OtherLeaveSanctionCount() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipDetails.OtherLeaveSanctionCountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherLeaveSanctionCount' in table 'PayslipDetails' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipDetails.OtherLeaveSanctionCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PLConsumedCount() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipDetails.PLConsumedCountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PLConsumedCount' in table 'PayslipDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipDetails.PLConsumedCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CLConsumedCount() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipDetails.CLConsumedCountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CLConsumedCount' in table 'PayslipDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipDetails.CLConsumedCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SLConsumedCount() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipDetails.SLConsumedCountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SLConsumedCount' in table 'PayslipDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipDetails.SLConsumedCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OtherLeaveConsumedCount() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipDetails.OtherLeaveConsumedCountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherLeaveConsumedCount' in table 'PayslipDetails' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipDetails.OtherLeaveConsumedCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LoanBalance() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipDetails.LoanBalanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LoanBalance' in table 'PayslipDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipDetails.LoanBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdvanceBalance() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipDetails.AdvanceBalanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AdvanceBalance' in table 'PayslipDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipDetails.AdvanceBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsEarningTaxable() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipDetails.IsEarningTaxableColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsEarningTaxable' in table 'PayslipDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipDetails.IsEarningTaxableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsDeductionTaxable() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipDetails.IsDeductionTaxableColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsDeductionTaxable' in table 'PayslipDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipDetails.IsDeductionTaxableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompanyLogo() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayslipDetails.CompanyLogoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyLogo' in table 'PayslipDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayslipDetails.CompanyLogoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployeeNameNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.EmployeeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployeeNameNull()
            Me(Me.tablePayslipDetails.EmployeeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployeeCodeNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.EmployeeCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployeeCodeNull()
            Me(Me.tablePayslipDetails.EmployeeCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyAddressNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.CompanyAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyAddressNull()
            Me(Me.tablePayslipDetails.CompanyAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.CompanyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyNull()
            Me(Me.tablePayslipDetails.CompanyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDepartmentNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.DepartmentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDepartmentNull()
            Me(Me.tablePayslipDetails.DepartmentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDesignationNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.DesignationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDesignationNull()
            Me(Me.tablePayslipDetails.DesignationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.LocationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocationNull()
            Me(Me.tablePayslipDetails.LocationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployementTypeNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.EmployementTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployementTypeNull()
            Me(Me.tablePayslipDetails.EmployementTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBankNameNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.BankNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBankNameNull()
            Me(Me.tablePayslipDetails.BankNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBankAccountNumberNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.BankAccountNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBankAccountNumberNull()
            Me(Me.tablePayslipDetails.BankAccountNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPANNumberNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.PANNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPANNumberNull()
            Me(Me.tablePayslipDetails.PANNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsESICNumberNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.ESICNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetESICNumberNull()
            Me(Me.tablePayslipDetails.ESICNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPFNumberNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.PFNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPFNumberNull()
            Me(Me.tablePayslipDetails.PFNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLOPDaysNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.LOPDaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLOPDaysNull()
            Me(Me.tablePayslipDetails.LOPDaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPayslipMonthYearNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.PayslipMonthYearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPayslipMonthYearNull()
            Me(Me.tablePayslipDetails.PayslipMonthYearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalEarningsNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.TotalEarningsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalEarningsNull()
            Me(Me.tablePayslipDetails.TotalEarningsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalDeductionsNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.TotalDeductionsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalDeductionsNull()
            Me(Me.tablePayslipDetails.TotalDeductionsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNetSalaryNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.NetSalaryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNetSalaryNull()
            Me(Me.tablePayslipDetails.NetSalaryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNetSalaryInWordsNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.NetSalaryInWordsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNetSalaryInWordsNull()
            Me(Me.tablePayslipDetails.NetSalaryInWordsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEarningTypeNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.EarningTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEarningTypeNull()
            Me(Me.tablePayslipDetails.EarningTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEarningAmountNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.EarningAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEarningAmountNull()
            Me(Me.tablePayslipDetails.EarningAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDeductionTypeNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.DeductionTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDeductionTypeNull()
            Me(Me.tablePayslipDetails.DeductionTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDeductionAmountNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.DeductionAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDeductionAmountNull()
            Me(Me.tablePayslipDetails.DeductionAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBasicNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.BasicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBasicNull()
            Me(Me.tablePayslipDetails.BasicColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHRANull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.HRAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHRANull()
            Me(Me.tablePayslipDetails.HRAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDANull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.DAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDANull()
            Me(Me.tablePayslipDetails.DAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConveyanceNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.ConveyanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConveyanceNull()
            Me(Me.tablePayslipDetails.ConveyanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPTNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.PTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPTNull()
            Me(Me.tablePayslipDetails.PTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDSNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.TDSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDSNull()
            Me(Me.tablePayslipDetails.TDSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPFNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.PFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPFNull()
            Me(Me.tablePayslipDetails.PFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPFEmployerContributionNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.PFEmployerContributionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPFEmployerContributionNull()
            Me(Me.tablePayslipDetails.PFEmployerContributionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsESICNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.ESICColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetESICNull()
            Me(Me.tablePayslipDetails.ESICColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsESICEmployerContributionNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.ESICEmployerContributionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetESICEmployerContributionNull()
            Me(Me.tablePayslipDetails.ESICEmployerContributionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOTHoursNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.OTHoursColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOTHoursNull()
            Me(Me.tablePayslipDetails.OTHoursColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOTPerHourNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.OTPerHourColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOTPerHourNull()
            Me(Me.tablePayslipDetails.OTPerHourColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalOTNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.TotalOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalOTNull()
            Me(Me.tablePayslipDetails.TotalOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLOPPerDayNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.LOPPerDayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLOPPerDayNull()
            Me(Me.tablePayslipDetails.LOPPerDayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAbsentDaysNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.AbsentDaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAbsentDaysNull()
            Me(Me.tablePayslipDetails.AbsentDaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLWOPDaysNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.LWOPDaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLWOPDaysNull()
            Me(Me.tablePayslipDetails.LWOPDaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalLOPNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.TotalLOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalLOPNull()
            Me(Me.tablePayslipDetails.TotalLOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWeeklyOffNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.WeeklyOffColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWeeklyOffNull()
            Me(Me.tablePayslipDetails.WeeklyOffColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHolidaysNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.HolidaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHolidaysNull()
            Me(Me.tablePayslipDetails.HolidaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOtDaysNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.OtDaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOtDaysNull()
            Me(Me.tablePayslipDetails.OtDaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDaysWorkedNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.DaysWorkedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDaysWorkedNull()
            Me(Me.tablePayslipDetails.DaysWorkedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeaveRecordsNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.LeaveRecordsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeaveRecordsNull()
            Me(Me.tablePayslipDetails.LeaveRecordsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPLSanctionCountNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.PLSanctionCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPLSanctionCountNull()
            Me(Me.tablePayslipDetails.PLSanctionCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCLSanctionCountNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.CLSanctionCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCLSanctionCountNull()
            Me(Me.tablePayslipDetails.CLSanctionCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSLSanctionCountNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.SLSanctionCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSLSanctionCountNull()
            Me(Me.tablePayslipDetails.SLSanctionCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOtherLeaveSanctionCountNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.OtherLeaveSanctionCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOtherLeaveSanctionCountNull()
            Me(Me.tablePayslipDetails.OtherLeaveSanctionCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPLConsumedCountNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.PLConsumedCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPLConsumedCountNull()
            Me(Me.tablePayslipDetails.PLConsumedCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCLConsumedCountNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.CLConsumedCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCLConsumedCountNull()
            Me(Me.tablePayslipDetails.CLConsumedCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSLConsumedCountNull() As Boolean
            Return Me.IsNull(Me.tablePayslipDetails.SLConsumedCountColumn)
        End Function
        
    End Class
    
End Class
