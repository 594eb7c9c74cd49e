' Exercises the employee pages through a logged-in Browser and checks the results in the database
' with Saved. Adding and editing both go through the grid's insert event carrying the detail
' fields: EmployeeId 0 adds, and an existing id updates. Import uploads CSV text as a file whose
' first row must equal Header. The export and the file-format link start with that same row, and
' import rows are numbered counting the header as row 1.
Imports eBioServerLibrary.Data.Master

''' <summary>
''' The employee pages of the started site, logged in as the administrator: the Employees grid (list, add, edit,
''' delete), importing employees from a CSV file and exporting them to one.
''' </summary>
<Collection("Site")>
Public Class EmployeePageTests

    ''' <summary>
    ''' The column order every imported or exported file starts with.
    ''' </summary>
    Private Const Header As String = "EmployeeCode,EmployeeName,DeviceCode,CardNumber"
    Private ReadOnly Site As SiteFixture
    Private ReadOnly User As Browser

    Public Sub New(ByVal Fixture As SiteFixture)
        Site = Fixture
        Site.Db.Use()
        User = New Browser(Site.Url)
        User.LogIn("admin", "admin")
    End Sub

    Private Shared Function AddEmployee(ByVal Code As String, ByVal Name As String, ByVal DeviceCode As String, ByVal Card As String) As Employee
        Dim objEmployee As New Employee With {.EmployeeCode = Code, .EmployeeName = Name, .DeviceCode = DeviceCode, .EmployeeRFIDNumber = Card,
            .CompanyId = 1, .DepartmentId = 1, .CategoryId = 1, .Status = "Working", .DOJ = Today, .DOC = Today}
        Dim objError As New ErrorObj
        EmployeeManagement.AddEmployee(objEmployee, objError)
        Assert.Equal("", objError.Message)
        Return objEmployee
    End Function

    ''' <summary>The active employee with this code: "name|device code|card", or Nothing.</summary>
    Private Function Saved(ByVal Code As String) As Object
        ' Only rows with RecordStatus 1 count, so an employee removed by the page reads as
        ' Nothing.
        Return Site.Db.Execute("select EmployeeName||'|'||EmployeeCodeInDevice||'|'||EmployeeRFIDNumber from Employees where EmployeeCode=? and RecordStatus=1", Code)
    End Function

    ''' <summary>Save in the employee's details: the grid's insert, with the details' fields.</summary>
    Private Function SaveDetails(ByVal EmployeeId As Integer, ByVal Code As String, ByVal Name As String, ByVal DeviceCode As String, ByVal Card As String) As String
        ' Returns the page after the postback; the tests check User.Page instead.
        Return User.PostBack("__EVENTTARGET", "Dg_Employee", "__EVENTARGUMENT", "insert:", "Hdn_EmployeeId", EmployeeId,
                             "txt_Employeecode", Code, "txt_employeeName", Name, "txt_DeviceCode", DeviceCode, "txt_CardNumber", Card)
    End Function

    Private Function Import(ByVal Content As String) As String
        User.Get(Site.Url & "Utilities/ImportEmployeesOtherDetails.aspx")
        ' The client-side path only names the uploaded file; Content is the file's text.
        Return User.PostFile("fleup_Employee", "C:\Users\clerk\employees.csv", Content, "btn_OK", "OK")
    End Function

    <Fact>
    Public Sub TheEmployeesListShows()
        AddEmployee("EPL1", "Listed One", "581001", "5001")
        User.Get(Site.Url & "Manage/Employees.aspx")
        ' The grid lists code, name, device code and card as adjacent cells, in that order.
        Assert.Matches("<td[^>]*>EPL1</td><td[^>]*>Listed One</td><td[^>]*>581001</td><td[^>]*>5001</td>", User.Page)
    End Sub

    <Fact>
    Public Sub AnEmployeeIsAddedWithCodeNameDeviceCodeAndCard()
        User.Get(Site.Url & "Manage/Employees.aspx")
        SaveDetails(0, "EPA1", "Added One", "581101", "5101")
        Assert.Contains(">Employee Added Successfully.<", User.Page)
        Assert.Equal("Added One|581101|5101", Saved("EPA1"))
        Assert.Contains(">EPA1</td>", User.Page)
    End Sub

    <Fact>
    Public Sub AnEmployeeIsEdited()
        Dim objEmployee As Employee = AddEmployee("EPE1", "Edit One", "581201", "5201")
        User.Get(Site.Url & "Manage/Employees.aspx")
        SaveDetails(objEmployee.EmployeeId, "EPE1", "Edited One", "581202", "5202")
        Assert.Contains(">Employee Updated Successfully.<", User.Page)
        Assert.Equal("Edited One|581202|5202", Saved("EPE1"))
        Assert.Contains(">Edited One</td>", User.Page)
    End Sub

    <Fact>
    Public Sub AnEmployeeIsDeleted()
        Dim objEmployee As Employee = AddEmployee("EPD1", "Delete One", "581301", "")
        User.Get(Site.Url & "Manage/Employees.aspx")
        ' The delete argument carries both the employee id and the device code.
        User.PostBack("__EVENTTARGET", "Dg_Employee", "__EVENTARGUMENT", "delete:EmployeeId=" & objEmployee.EmployeeId & "&EmployeeCodeInDevice=581301",
                      "Hdn_EmployeeId", objEmployee.EmployeeId)
        Assert.Contains(">Employee Deleted Successfully. <", User.Page)
        Assert.Null(Saved("EPD1"))
        Assert.DoesNotContain(">EPD1</td>", User.Page)
    End Sub

    <Fact>
    Public Sub AnEmptyCodeOrNameIsRefusedWithItsMessage()
        User.Get(Site.Url & "Manage/Employees.aspx")
        SaveDetails(0, "", "No Code", "581401", "")
        Assert.Contains(">Please Enter Employee Code.<", User.Page)
        ' A name that is a single space is refused just like an empty one.
        SaveDetails(0, "EPN1", " ", "581402", "")
        Assert.Contains(">Please Enter Employee Name.<", User.Page)
        Assert.Equal(0L, Site.Db.Execute("select count(*) from Employees where EmployeeCodeInDevice in ('581401','581402')"))
    End Sub

    <Fact>
    Public Sub ImportAddsNewCodesUpdatesExistingOnesAndReportsBadRowsByTheirNumbers()
        AddEmployee("EPI1", "Old Name", "582001", "")
        ' Row 1 is the header, so EPI1 is row 2, the unnamed EPI2 row 3 and the one-column EPI4
        ' row 4. EPI1 is updated and EPI3 added, which gives the total of 2.
        Import(Header & vbCrLf & "EPI1,New Name,582001,8001" & vbCrLf & "EPI2,,582002," & vbCrLf & "EPI4" & vbCrLf & "EPI3,Imported Three,," & vbCrLf)
        Assert.Contains(">Total 2 Employee Imported Successfully.Some error occured while importing.", User.Page)
        Assert.Contains("Error occured at Rownumber 3  Please Enter Employee Name.", User.Page)
        Assert.Contains("Error occured at Rownumber 4  Row has fewer than 3 columns.", User.Page)
        Assert.Equal("New Name|582001|8001", Saved("EPI1"))
        Assert.Equal(1L, Site.Db.Execute("select count(*) from Employees where EmployeeCode='EPI1'"))
        Assert.Null(Saved("EPI2"))
        ' An empty device code in the file is filled with the employee code, so EPI3 gets EPI3.
        Assert.Equal("Imported Three|EPI3|", Saved("EPI3"))
    End Sub

    <Fact>
    Public Sub AFileWithAnotherHeaderIsRefusedAndTheFileFormatLinkGivesTheHeader()
        Import("Code,Name,DeviceCode,CardNumber" & vbCrLf & "EPH1,Header One,582101," & vbCrLf)
        Assert.Contains(">File Header does not match.Please check the File Format.<", User.Page)
        Assert.Null(Saved("EPH1"))
        ' The file-format link answers with a file that starts with Header.
        Assert.StartsWith(Header & vbCrLf, User.PostBack("__EVENTTARGET", "lnk_FileFormat"))
    End Sub

    <Fact>
    Public Sub TheExportListsTheEmployeesAndImportingItBackChangesNothing()
        Dim objEmployee As Employee = AddEmployee("EPX1", "Export One", "583001", "9001")
        ' These fields are not in the CSV; they are changed so the round trip can show that import
        ' leaves them alone.
        objEmployee.Status = "Resigned"
        objEmployee.Gender = "Female"
        objEmployee.DOJ = #6/1/2019#
        objEmployee.DOR = #3/31/2024#
        Dim objError As New ErrorObj
        EmployeeManagement.UpdateEmployeeById(objEmployee, objError)
        Assert.Equal("", objError.Message)
        Dim strEmployees As String = "select group_concat(EmployeeId||'|'||EmployeeCode||'|'||ifnull(EmployeeName,'')||'|'||ifnull(EmployeeCodeInDevice,'')||'|'||ifnull(EmployeeRFIDNumber,'')||'|'||CompanyId||'|'||DepartmentId||'|'||CategoryId||'|'||Status||'|'||Gender||'|'||DOJ||'|'||DOR||'|'||RecordStatus, ';') from Employees"
        Dim strBefore As String = Site.Db.Execute(strEmployees)

        Dim strFile As String = User.Get(Site.Url & "Utilities/ExportEmployeesDetails.aspx?1")
        Assert.StartsWith(Header & vbCrLf, strFile)
        ' The row starts after the previous line's CRLF and ends with one itself.
        Assert.Contains(vbLf & "EPX1,Export One,583001,9001" & vbCrLf, strFile)

        Import(strFile)
        Assert.Contains(" Employee Imported Successfully.", User.Page)
        ' Every column of every employee, including ids and record status, must still match the
        ' snapshot.
        Assert.Equal(strBefore, Site.Db.Execute(strEmployees))
    End Sub

End Class
