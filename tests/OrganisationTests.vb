' Drives the Manage classes for companies, departments, leave types and loan repayments through
' add, update, list and delete. Each test runs against a fresh database, and outcomes are checked
' both by ErrorObj messages and by direct SQL through Db. Each delete test first inserts a
' dependent row to get the refusal, then removes or deactivates that row and deletes again. Column
' turns one column of a DataView into strings, so that listings can be compared in order. The
' fresh data already holds a company and a department called Default, and these show up in the
' expected lists.
Imports eBioServerLibrary.Data.Master

''' <summary>
''' Companies, departments, leave types and loan repayments, kept through their Manage classes.
''' </summary>
Public Class OrganisationTests
    Implements IDisposable

    Private ReadOnly Db As New FreshDatabase

    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub

    Private Shared Function Column(ByVal dvRows As DataView, ByVal Name As String) As String()
        ' CStr is applied to every row value, so a DBNull in the named column would throw instead
        ' of giving a string.
        Return (From objRow As DataRowView In dvRows Select CStr(objRow(Name))).ToArray()
    End Function

    <Fact>
    Public Sub CompaniesAreAddedEditedListedAndDeletedOnceNoActiveEmployeeBelongs()
        Dim objError As New ErrorObj
        Dim objCompany As New Company With {.CompanyFName = "Acme Ltd", .CompanySName = "ACME", .Address = "Road 1", .IsVisible = True, .CompanyeMail = "hr@acme.example"}
        ' AddCompany sets CompanyId on the object, and that id is read straight after.
        CompanyManagement.AddCompany(objCompany, 1, objError)
        Assert.Equal("", objError.Message)
        Dim intId As Integer = objCompany.CompanyId
        objCompany.CompanyFName = "Acme Limited"
        CompanyManagement.UpdateCompany(objCompany, objError)

        Dim arrNames As New ArrayList
        ' "1," & intId is a comma list of company ids; with a new id of 2 it gives "1,2", which
        ' limits the result to Default and the new company. The names list carries short names, so
        ' ACME is listed, not Acme Limited.
        CompanyManagement.GetCompanyNamesList(arrNames, False, "1," & intId, objError)
        Assert.Equal({"ACME", "Default"}, arrNames.Cast(Of RecordList).Select(Function(objItem) objItem.Name))
        Dim dvCompanies As DataView = Nothing
        CompanyManagement.GetCompanyDetails(dvCompanies, False, "1," & intId, objError)
        ' The details view gives full names, and these already show the update.
        Assert.Equal({"Acme Limited", "Default"}, Column(dvCompanies, "CompanyFName"))
        Dim objRead As New Company With {.CompanyId = intId}
        CompanyManagement.GetCompanyDetailsById(objRead, objError)
        Assert.Equal("", objError.Message)
        Assert.Equal({"Acme Limited", "Road 1"}, {objRead.CompanyFName, objRead.Address})

        ' An active employee (RecordStatus 1) in the company is what blocks the first delete.
        Db.Execute("insert into Employees (EmployeeCode, CompanyId, RecordStatus) values ('7', ?, 1)", intId)
        CompanyManagement.DeleteCompany(intId, objError)
        Assert.Equal("Can't delete Company as Employee exists in selected Company.", objError.Message)
        Db.Execute("update Employees set RecordStatus=0")
        ' A new ErrorObj is used so that the earlier refusal cannot decide the next check.
        objError = New ErrorObj
        CompanyManagement.DeleteCompany(intId, objError)
        Assert.Equal("", objError.Message)
        ' Deletion is soft: the row stays with RecordStatus 0, and its short name is given a
        ' "del_" prefix.
        Assert.Equal("del_ACME", Db.Execute("select CompanySName from Companies where CompanyId=? and RecordStatus=0", intId))
    End Sub

    <Fact>
    Public Sub ACompanyWithoutNameOrWithSpecialCharactersIsRefused()
        Dim objError As New ErrorObj
        ' A name of one space is treated as no name.
        CompanyManagement.AddCompany(New Company With {.CompanyFName = " ", .CompanySName = "X", .CompanyeMail = "a@b.example"}, 1, objError)
        Assert.Equal("Please enter Company Name.", objError.Message)
        CompanyManagement.AddCompany(New Company With {.CompanyFName = "R&D @ Home", .CompanySName = "RD", .CompanyeMail = "a@b.example"}, 1, objError)
        ' The '@' in the name is one of the characters listed in the message.
        Assert.Equal("Special characters are not allowed. [  ] ' ! @ % #", objError.Message)
        ' Neither refused add stored a row; the single row counted is the Default company.
        Assert.Equal(1L, Db.Execute("select count(*) from Companies"))
    End Sub

    <Fact>
    Public Sub DepartmentsAreAddedEditedListedAndDeleted()
        Dim objError As New ErrorObj
        Dim objDepartment As New Department With {.DepartmentFullName = "Sales", .DepartmentShortName = "SAL", .Description = ""}
        DepartmentManagement.AddDepartment(objDepartment, objError)
        Assert.Equal("", objError.Message)
        objDepartment.DepartmentFullName = "Sales and Marketing"
        DepartmentManagement.UpdateDepartment(objDepartment, objError)
        Dim dvDepartments As DataView = Nothing
        DepartmentManagement.GetDepartmentList(dvDepartments, objError)
        Assert.Equal({"Default", "Sales and Marketing"}, Column(dvDepartments, "DepartmentFName"))

        ' Here the delete has no dependent row to refuse it, and the names list after it holds
        ' only Default.
        DepartmentManagement.DeleteDepartment(objDepartment.DepartmentId, objError)
        Assert.Equal("", objError.Message)
        Dim arrNames As New ArrayList
        DepartmentManagement.GetDepartmentNamesList(arrNames, objError)
        Assert.Equal({"Default"}, arrNames.Cast(Of RecordList).Select(Function(objItem) objItem.Name))
    End Sub

    <Fact>
    Public Sub LeaveTypesAreAddedEditedListedAndDeletedOnceNoLeaveEntryUsesThem()
        Dim objError As New ErrorObj
        Dim objLeaveType As New LeaveType With {.LeaveTypeFName = "Casual Leave", .LeaveTypeSName = "CL", .Gender = "All", .YearlyLimit = "12", .CarryforwardLimit = "0", .MarkedAs = "Leave"}
        LeaveTypeManagement.AddLeaveType(objLeaveType, objError)
        Assert.Equal("", objError.Message)
        objLeaveType.YearlyLimit = "15"
        LeaveTypeManagement.UpdateLeaveType(objLeaveType, objError)
        Dim dvLeaveTypes As DataView = Nothing
        LeaveTypeManagement.GetLeaveTypeDetails(dvLeaveTypes, objError)
        ' The update replaced 12 with 15, and this type is the only one listed, so the fresh data
        ' has no leave types of its own; that is why the list is empty after the delete.
        Assert.Equal({"15"}, Column(dvLeaveTypes, "YearlyLimit"))

        ' A leave entry that points at the type blocks deletion until it is removed.
        Db.Execute("insert into LeaveEntries (EmployeeId, LeaveTypeId) values (1, ?)", objLeaveType.LeaveTypeId)
        LeaveTypeManagement.DeleteLeaveType(objLeaveType.LeaveTypeId, objError)
        Assert.Equal("You Can't delete.LeaveEntries exists for  selected LeaveType.", objError.Message)
        Db.Execute("delete from LeaveEntries")
        objError = New ErrorObj
        LeaveTypeManagement.DeleteLeaveType(objLeaveType.LeaveTypeId, objError)
        Assert.Equal("", objError.Message)
        Dim arrNames As New ArrayList
        LeaveTypeManagement.GetLeaveTypeNamesList(arrNames, objError)
        Assert.Empty(arrNames)
    End Sub

    <Fact>
    Public Sub LoanRepaymentsAreAddedEditedListedByLoanAndFilterAndDeleted()
        Dim objError As New ErrorObj
        Db.Execute("insert into Employees (EmployeeId, EmployeeCode, EmployeeName, RecordStatus) values (5, '5', 'Asha', 1)")
        ' The employee and the loan are inserted directly with ids 5 and 3, because the repayment
        ' refers to LoanId 3.
        Db.Execute("insert into LoanDetails (LoanId, EmployeeId, LoanDate, LoanAmount, LoanType) values (3, 5, '2024-01-01', '1000', 'Loan')")
        Dim objRepayment As New LoanRepayment With {.LoanId = 3, .RepaymentMonth = "2", .RepaymentYear = "2024", .TotalAmount = "100", .Remarks = "first"}
        LoanRepaymentManagement.AddLoanRepayment(objRepayment, objError)
        Assert.Equal("", objError.Message)
        objRepayment.TotalAmount = "250.5"
        LoanRepaymentManagement.UpdateLoanRepayment(objRepayment, objError)

        Dim dvRepayments As DataView = Nothing
        LoanRepaymentManagement.GetLoanRepaymentsByLoanId(3, dvRepayments, objError)
        Assert.Equal({"250.5"}, Column(dvRepayments, "TotalAmount"))
        ' The filter names EmployeeCode, and the rows carry EmployeeName. This shows that the
        ' filtered listing joins each repayment to its loan and that loan's employee.
        LoanRepaymentManagement.GetLoanRepaymentsWithFilterExpression(dvRepayments, "EmployeeCode='5'", objError)
        Assert.Equal("", objError.Message)
        Assert.Equal({"Asha"}, Column(dvRepayments, "EmployeeName"))

        LoanRepaymentManagement.DeleteLoanRepayment(objRepayment.LoanRepaymentId, objError)
        Assert.Equal("", objError.Message)
        ' The repayment row is removed outright, leaving no rows.
        Assert.Equal(0L, Db.Execute("select count(*) from LoanRepayments"))
    End Sub

End Class
