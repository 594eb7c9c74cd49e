Option Strict Off
Option Explicit On

Partial Public Class PayrollDetails
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PayslipDetailsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PLSanctionCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPLSanctionCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CLSanctionCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLSanctionCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SLSanctionCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSLSanctionCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OtherLeaveSanctionCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherLeaveSanctionCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PLConsumedCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPLConsumedCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CLConsumedCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLConsumedCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SLConsumedCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSLConsumedCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OtherLeaveConsumedCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherLeaveConsumedCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LoanBalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoanBalance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdvanceBalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvanceBalance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsEarningTaxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsEarningTaxable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsDeductionTaxableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsDeductionTaxable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyLogoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompanyLogo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As PayslipDetailsRow
            Get
                Return CType(Me.Rows(index),PayslipDetailsRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddPayslipDetailsRow(ByVal row As PayslipDetailsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddPayslipDetailsRow( _
                    ByVal EmployeeName As String,  _
                    ByVal EmployeeCode As String,  _
                    ByVal CompanyAddress As String,  _
                    ByVal Company As String,  _
                    ByVal Department As String,  _
                    ByVal Designation As String,  _
                    ByVal Location As String,  _
                    ByVal EmployementType As String,  _
                    ByVal BankName As String,  _
                    ByVal BankAccountNumber As String,  _
                    ByVal PANNumber As String,  _
                    ByVal ESICNumber As String,  _
                    ByVal PFNumber As String,  _
                    ByVal LOPDays As String,  _
                    ByVal PayslipMonthYear As String,  _
                    ByVal TotalEarnings As String,  _
                    ByVal TotalDeductions As String,  _
                    ByVal NetSalary As String,  _
                    ByVal NetSalaryInWords As String,  _
                    ByVal EarningType As String,  _
                    ByVal EarningAmount As String,  _
                    ByVal DeductionType As String,  _
                    ByVal DeductionAmount As String,  _
                    ByVal Basic As String,  _
                    ByVal HRA As String,  _
                    ByVal DA As String,  _
                    ByVal Conveyance As String,  _
                    ByVal PT As String,  _
                    ByVal TDS As String,  _
                    ByVal PF As String,  _
                    ByVal PFEmployerContribution As String,  _
                    ByVal ESIC As String,  _
                    ByVal ESICEmployerContribution As String,  _
                    ByVal OTHours As String,  _
                    ByVal OTPerHour As String,  _
                    ByVal TotalOT As String,  _
                    ByVal LOPPerDay As String,  _
                    ByVal AbsentDays As String,  _
                    ByVal LWOPDays As String,  _
                    ByVal TotalLOP As String,  _
                    ByVal WeeklyOff As String,  _
                    ByVal Holidays As String,  _
                    ByVal OtDays As String,  _
                    ByVal DaysWorked As String,  _
                    ByVal LeaveRecords As String,  _
                    ByVal PLSanctionCount As String,  _
                    ByVal CLSanctionCount As String,  _
                    ByVal SLSanctionCount As String,  _
                    ByVal OtherLeaveSanctionCount As String,  _
                    ByVal PLConsumedCount As String,  _
                    ByVal CLConsumedCount As String,  _
                    ByVal SLConsumedCount As String,  _
                    ByVal OtherLeaveConsumedCount As String,  _
                    ByVal LoanBalance As String,  _
                    ByVal AdvanceBalance As String,  _
                    ByVal IsEarningTaxable As String,  _
                    ByVal IsDeductionTaxable As String,  _
                    ByVal CompanyLogo As String) As PayslipDetailsRow
            Dim rowPayslipDetailsRow As PayslipDetailsRow = CType(Me.NewRow,PayslipDetailsRow)
            Dim columnValuesArray() As Object = New Object() {EmployeeName, EmployeeCode, CompanyAddress, Company, Department, Designation, Location, EmployementType, BankName, BankAccountNumber, PANNumber, ESICNumber, PFNumber, LOPDays, PayslipMonthYear, TotalEarnings, TotalDeductions, NetSalary, NetSalaryInWords, EarningType, EarningAmount, DeductionType, DeductionAmount, Basic, HRA, DA, Conveyance, PT, TDS, PF, PFEmployerContribution, ESIC, ESICEmployerContribution, OTHours, OTPerHour, TotalOT, LOPPerDay, AbsentDays, LWOPDays, TotalLOP, WeeklyOff, Holidays, OtDays, DaysWorked, LeaveRecords, PLSanctionCount, CLSanctionCount, SLSanctionCount, OtherLeaveSanctionCount, PLConsumedCount, CLConsumedCount, SLConsumedCount, OtherLeaveConsumedCount, LoanBalance, AdvanceBalance, IsEarningTaxable, IsDeductionTaxable, CompanyLogo}
            rowPayslipDetailsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPayslipDetailsRow)
            Return rowPayslipDetailsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PayslipDetailsDataTable = CType(MyBase.Clone,PayslipDetailsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PayslipDetailsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEmployeeName = MyBase.Columns("EmployeeName")
            Me.columnEmployeeCode = MyBase.Columns("EmployeeCode")
            Me.columnCompanyAddress = MyBase.Columns("CompanyAddress")
            Me.columnCompany = MyBase.Columns("Company")
            Me.columnDepartment = MyBase.Columns("Department")
            Me.columnDesignation = MyBase.Columns("Designation")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnEmployementType = MyBase.Columns("EmployementType")
            Me.columnBankName = MyBase.Columns("BankName")
            Me.columnBankAccountNumber = MyBase.Columns("BankAccountNumber")
            Me.columnPANNumber = MyBase.Columns("PANNumber")
            Me.columnESICNumber = MyBase.Columns("ESICNumber")
            Me.columnPFNumber = MyBase.Columns("PFNumber")
            Me.columnLOPDays = MyBase.Columns("LOPDays")
            Me.columnPayslipMonthYear = MyBase.Columns("PayslipMonthYear")
            Me.columnTotalEarnings = MyBase.Columns("TotalEarnings")
            Me.columnTotalDeductions = MyBase.Columns("TotalDeductions")
            Me.columnNetSalary = MyBase.Columns("NetSalary")
            Me.columnNetSalaryInWords = MyBase.Columns("NetSalaryInWords")
            Me.columnEarningType = MyBase.Columns("EarningType")
            Me.columnEarningAmount = MyBase.Columns("EarningAmount")
            Me.columnDeductionType = MyBase.Columns("DeductionType")
            Me.columnDeductionAmount = MyBase.Columns("DeductionAmount")
            Me.columnBasic = MyBase.Columns("Basic")
            Me.columnHRA = MyBase.Columns("HRA")
            Me.columnDA = MyBase.Columns("DA")
            Me.columnConveyance = MyBase.Columns("Conveyance")
            Me.columnPT = MyBase.Columns("PT")
            Me.columnTDS = MyBase.Columns("TDS")
            Me.columnPF = MyBase.Columns("PF")
            Me.columnPFEmployerContribution = MyBase.Columns("PFEmployerContribution")
            Me.columnESIC = MyBase.Columns("ESIC")
            Me.columnESICEmployerContribution = MyBase.Columns("ESICEmployerContribution")
            Me.columnOTHours = MyBase.Columns("OTHours")
            Me.columnOTPerHour = MyBase.Columns("OTPerHour")
            Me.columnTotalOT = MyBase.Columns("TotalOT")
            Me.columnLOPPerDay = MyBase.Columns("LOPPerDay")
            Me.columnAbsentDays = MyBase.Columns("AbsentDays")
            Me.columnLWOPDays = MyBase.Columns("LWOPDays")
            Me.columnTotalLOP = MyBase.Columns("TotalLOP")
            Me.columnWeeklyOff = MyBase.Columns("WeeklyOff")
            Me.columnHolidays = MyBase.Columns("Holidays")
            Me.columnOtDays = MyBase.Columns("OTDays")
            Me.columnDaysWorked = MyBase.Columns("DaysWorked")
            Me.columnLeaveRecords = MyBase.Columns("LeaveRecords")
            Me.columnPLSanctionCount = MyBase.Columns("PLSanctionCount")
            Me.columnCLSanctionCount = MyBase.Columns("CLSanctionCount")
            Me.columnSLSanctionCount = MyBase.Columns("SLSanctionCount")
            Me.columnOtherLeaveSanctionCount = MyBase.Columns("OtherLeaveSanctionCount")
            Me.columnPLConsumedCount = MyBase.Columns("PLConsumedCount")
            Me.columnCLConsumedCount = MyBase.Columns("CLConsumedCount")
            Me.columnSLConsumedCount = MyBase.Columns("SLConsumedCount")
            Me.columnOtherLeaveConsumedCount = MyBase.Columns("OtherLeaveConsumedCount")
            Me.columnLoanBalance = MyBase.Columns("LoanBalance")
            Me.columnAdvanceBalance = MyBase.Columns("AdvanceBalance")
            Me.columnIsEarningTaxable = MyBase.Columns("IsEarningTaxable")
            Me.columnIsDeductionTaxable = MyBase.Columns("IsDeductionTaxable")
            Me.columnCompanyLogo = MyBase.Columns("CompanyLogo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEmployeeName = New Global.System.Data.DataColumn("EmployeeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeName)
            Me.columnEmployeeCode = New Global.System.Data.DataColumn("EmployeeCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeCode)
            Me.columnCompanyAddress = New Global.System.Data.DataColumn("CompanyAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyAddress)
            Me.columnCompany = New Global.System.Data.DataColumn("Company", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany)
            Me.columnDepartment = New Global.System.Data.DataColumn("Department", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartment)
            Me.columnDesignation = New Global.System.Data.DataColumn("Designation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesignation)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnEmployementType = New Global.System.Data.DataColumn("EmployementType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployementType)
            Me.columnBankName = New Global.System.Data.DataColumn("BankName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankName)
            Me.columnBankAccountNumber = New Global.System.Data.DataColumn("BankAccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankAccountNumber)
            Me.columnPANNumber = New Global.System.Data.DataColumn("PANNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPANNumber)
            Me.columnESICNumber = New Global.System.Data.DataColumn("ESICNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnESICNumber)
            Me.columnPFNumber = New Global.System.Data.DataColumn("PFNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPFNumber)
            Me.columnLOPDays = New Global.System.Data.DataColumn("LOPDays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOPDays)
            Me.columnPayslipMonthYear = New Global.System.Data.DataColumn("PayslipMonthYear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayslipMonthYear)
            Me.columnTotalEarnings = New Global.System.Data.DataColumn("TotalEarnings", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalEarnings)
            Me.columnTotalDeductions = New Global.System.Data.DataColumn("TotalDeductions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalDeductions)
            Me.columnNetSalary = New Global.System.Data.DataColumn("NetSalary", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetSalary)
            Me.columnNetSalaryInWords = New Global.System.Data.DataColumn("NetSalaryInWords", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetSalaryInWords)
            Me.columnEarningType = New Global.System.Data.DataColumn("EarningType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarningType)
            Me.columnEarningAmount = New Global.System.Data.DataColumn("EarningAmount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarningAmount)
            Me.columnDeductionType = New Global.System.Data.DataColumn("DeductionType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeductionType)
            Me.columnDeductionAmount = New Global.System.Data.DataColumn("DeductionAmount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeductionAmount)
            Me.columnBasic = New Global.System.Data.DataColumn("Basic", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBasic)
            Me.columnHRA = New Global.System.Data.DataColumn("HRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHRA)
            Me.columnDA = New Global.System.Data.DataColumn("DA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDA)
            Me.columnConveyance = New Global.System.Data.DataColumn("Conveyance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConveyance)
            Me.columnPT = New Global.System.Data.DataColumn("PT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPT)
            Me.columnTDS = New Global.System.Data.DataColumn("TDS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTDS)
            Me.columnPF = New Global.System.Data.DataColumn("PF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPF)
            Me.columnPFEmployerContribution = New Global.System.Data.DataColumn("PFEmployerContribution", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPFEmployerContribution)
            Me.columnESIC = New Global.System.Data.DataColumn("ESIC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnESIC)
            Me.columnESICEmployerContribution = New Global.System.Data.DataColumn("ESICEmployerContribution", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnESICEmployerContribution)
            Me.columnOTHours = New Global.System.Data.DataColumn("OTHours", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOTHours)
            Me.columnOTPerHour = New Global.System.Data.DataColumn("OTPerHour", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOTPerHour)
            Me.columnTotalOT = New Global.System.Data.DataColumn("TotalOT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalOT)
            Me.columnLOPPerDay = New Global.System.Data.DataColumn("LOPPerDay", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOPPerDay)
            Me.columnAbsentDays = New Global.System.Data.DataColumn("AbsentDays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAbsentDays)
            Me.columnLWOPDays = New Global.System.Data.DataColumn("LWOPDays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLWOPDays)
            Me.columnTotalLOP = New Global.System.Data.DataColumn("TotalLOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalLOP)
            Me.columnWeeklyOff = New Global.System.Data.DataColumn("WeeklyOff", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWeeklyOff)
            Me.columnHolidays = New Global.System.Data.DataColumn("Holidays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHolidays)
            Me.columnOtDays = New Global.System.Data.DataColumn("OTDays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnOtDays.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "OtDays")
            Me.columnOtDays.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "OtDaysColumn")
            Me.columnOtDays.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnOtDays")
            Me.columnOtDays.ExtendedProperties.Add("Generator_UserColumnName", "OTDays")
            MyBase.Columns.Add(Me.columnOtDays)
            Me.columnDaysWorked = New Global.System.Data.DataColumn("DaysWorked", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDaysWorked)
            Me.columnLeaveRecords = New Global.System.Data.DataColumn("LeaveRecords", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeaveRecords)
            Me.columnPLSanctionCount = New Global.System.Data.DataColumn("PLSanctionCount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLSanctionCount)
            Me.columnCLSanctionCount = New Global.System.Data.DataColumn("CLSanctionCount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLSanctionCount)
            Me.columnSLSanctionCount = New Global.System.Data.DataColumn("SLSanctionCount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSLSanctionCount)
            Me.columnOtherLeaveSanctionCount = New Global.System.Data.DataColumn("OtherLeaveSanctionCount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherLeaveSanctionCount)
            Me.columnPLConsumedCount = New Global.System.Data.DataColumn("PLConsumedCount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLConsumedCount)
            Me.columnCLConsumedCount = New Global.System.Data.DataColumn("CLConsumedCount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLConsumedCount)
            Me.columnSLConsumedCount = New Global.System.Data.DataColumn("SLConsumedCount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSLConsumedCount)
            Me.columnOtherLeaveConsumedCount = New Global.System.Data.DataColumn("OtherLeaveConsumedCount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherLeaveConsumedCount)
            Me.columnLoanBalance = New Global.System.Data.DataColumn("LoanBalance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoanBalance)
            Me.columnAdvanceBalance = New Global.System.Data.DataColumn("AdvanceBalance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvanceBalance)
            Me.columnIsEarningTaxable = New Global.System.Data.DataColumn("IsEarningTaxable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsEarningTaxable)
            Me.columnIsDeductionTaxable = New Global.System.Data.DataColumn("IsDeductionTaxable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsDeductionTaxable)
            Me.columnCompanyLogo = New Global.System.Data.DataColumn("CompanyLogo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyLogo)
            Me.columnCompanyAddress.Caption = "EmployeeCode"
            Me.columnCompany.Caption = "EmployeeCode"
            Me.columnDepartment.Caption = "EmployeeCode"
            Me.columnDesignation.Caption = "EmployeeCode"
            Me.columnLocation.Caption = "EmployeeCode"
            Me.columnEmployementType.Caption = "EmployeeCode"
            Me.columnBankName.Caption = "EmployeeCode"
            Me.columnBankAccountNumber.Caption = "EmployeeCode"
            Me.columnPANNumber.Caption = "PFNo"
            Me.columnESICNumber.Caption = "PFNo"
            Me.columnTotalEarnings.Caption = "Column1"
            Me.columnTotalDeductions.Caption = "Column1"
            Me.columnPLSanctionCount.Caption = "Column1"
            Me.columnCLSanctionCount.Caption = "Column1"
            Me.columnSLSanctionCount.Caption = "Column1"
            Me.columnOtherLeaveSanctionCount.Caption = "Column1"
            Me.columnPLConsumedCount.Caption = "Column1"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewPayslipDetailsRow() As PayslipDetailsRow
            Return CType(Me.NewRow,PayslipDetailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PayslipDetailsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PayslipDetailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PayslipDetailsRowChangedEvent) Is Nothing) Then
                RaiseEvent PayslipDetailsRowChanged(Me, New PayslipDetailsRowChangeEvent(CType(e.Row,PayslipDetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PayslipDetailsRowChangingEvent) Is Nothing) Then
                RaiseEvent PayslipDetailsRowChanging(Me, New PayslipDetailsRowChangeEvent(CType(e.Row,PayslipDetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PayslipDetailsRowDeletedEvent) Is Nothing) Then
                RaiseEvent PayslipDetailsRowDeleted(Me, New PayslipDetailsRowChangeEvent(CType(e.Row,PayslipDetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PayslipDetailsRowDeletingEvent) Is Nothing) Then
                RaiseEvent PayslipDetailsRowDeleting(Me, New PayslipDetailsRowChangeEvent(CType(e.Row,PayslipDetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovePayslipDetailsRow(ByVal row As PayslipDetailsRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
