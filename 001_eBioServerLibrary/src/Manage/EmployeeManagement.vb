Imports System.Data.OleDb
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Utilities

Namespace Manage
''' <summary>
''' Employees: add, read, update and delete. Shared methods over the shared connection; errors come
''' back in objError.Message, "" meaning success.
''' </summary>
Public Class EmployeeManagement
    Inherits DatabaseConnection

    ''' <summary>
    ''' Inserts the employee as the importers do (company, department and category as given, active
    ''' with RecordStatus 1) and sets its EmployeeId. Refused when another active employee holds the
    ''' code or the device code.
    ''' </summary>
    Public Shared Sub AddEmployee(ByVal objEmployee As Data.Master.Employee, ByRef objError As ErrorObj)
        objError.Message = ValidateEmployee(objEmployee)
        If objError.Message <> "" Then Exit Sub
        Try
            setupDB()
            CommonFunctions.BreakStringIntoStringandNumber(objEmployee.EmployeeCode, objEmployee.StringCode, objEmployee.NumericCode)
            Dim objCommand As New OleDbCommand("Insert into Employees(EmployeeName,EmployeeCode,Gender,CompanyId,DepartmentId,Designation,CategoryId,EmployementType,Status,DOJ,DOR,DOC,EmployeeCodeInDevice,StringCode,NumericCode,Location,Grade,Team,HolidayGroup,ShiftGroupId,ShiftRosterId,EmployeeRFIDNumber,BloodGroup,LastModifiedBy,RecordStatus) values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,1)")
            AddEmployeeParameters(objCommand, objEmployee)
            MyExecuteNonQuery(objCommand)
            objCommand = New OleDbCommand("Select max(EmployeeId) From Employees where EmployeeCode=? and RecordStatus=1")
            objCommand.Parameters.AddWithValue("?", Trim(objEmployee.EmployeeCode))
            Dim objReader As OleDbDataReader = MyExecuteReader(objCommand)
            If objReader.Read Then objEmployee.EmployeeId = objReader(0)
            objReader.Close()
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the employee's fields as AddEmployee inserts them, under the same checks.
    ''' </summary>
    Public Shared Sub UpdateEmployeeById(ByVal objEmployee As Data.Master.Employee, ByRef objError As ErrorObj)
        objError.Message = ValidateEmployee(objEmployee)
        If objError.Message <> "" Then Exit Sub
        Try
            setupDB()
            CommonFunctions.BreakStringIntoStringandNumber(objEmployee.EmployeeCode, objEmployee.StringCode, objEmployee.NumericCode)
            Dim objCommand As New OleDbCommand("Update Employees set EmployeeName=?,EmployeeCode=?,Gender=?,CompanyId=?,DepartmentId=?,Designation=?,CategoryId=?,EmployementType=?,Status=?,DOJ=?,DOR=?,DOC=?,EmployeeCodeInDevice=?,StringCode=?,NumericCode=?,Location=?,Grade=?,Team=?,HolidayGroup=?,ShiftGroupId=?,ShiftRosterId=?,EmployeeRFIDNumber=?,BloodGroup=?,LastModifiedBy=? where EmployeeId=? and RecordStatus=1")
            AddEmployeeParameters(objCommand, objEmployee)
            objCommand.Parameters.AddWithValue("?", objEmployee.EmployeeId)
            MyExecuteNonQuery(objCommand)
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes as users and companies are deleted: the employee's templates and greetings go, the
    ''' row stays with RecordStatus=0 and both codes prefixed ("E01" becomes "del_E01"), so the
    ''' codes are free again.
    ''' </summary>
    Public Shared Sub DeleteEmployeeById(ByVal EmployeeId As Integer, ByVal LoginName As String, ByRef objError As ErrorObj, ByVal DeviceCode As String)
        Try
            setupDB()
            Dim objCommand As New OleDbCommand("Delete From EmployeesBio where EmployeeId=?")
            objCommand.Parameters.AddWithValue("?", EmployeeId)
            MyExecuteNonQuery(objCommand)
            objCommand = New OleDbCommand("Delete From EmployeesGreetings where EmployeeCodeInDevice=?")
            objCommand.Parameters.AddWithValue("?", Trim(If(DeviceCode, "")))
            MyExecuteNonQuery(objCommand)
            objCommand = New OleDbCommand("Update Employees set RecordStatus=0, EmployeeCode= 'del_'+ EmployeeCode, EmployeeCodeInDevice= 'del_'+ EmployeeCodeInDevice, LastModifiedBy=? where EmployeeId=? and RecordStatus=1")
            objCommand.Parameters.AddWithValue("?", If(LoginName, ""))
            objCommand.Parameters.AddWithValue("?", EmployeeId)
            MyExecuteNonQuery(objCommand)
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' Saves one imported employee: a new code is added; the active employee holding the code gets
    ''' the file's name, device code and card number, its other fields stay. The user's login goes in
    ''' LastModifiedBy. Returns the error text, "" when saved.
    ''' </summary>
    Public Shared Function ImportEmployee(ByVal objEmployee As Data.Master.Employee, ByVal UserId As Integer) As String
        Dim objError As New ErrorObj
        Try
            setupDB()
            Dim objCommand As New OleDbCommand("Select LoginName From Users Where UserId=?")
            objCommand.Parameters.AddWithValue("?", UserId)
            Dim objReader As OleDbDataReader = MyExecuteReader(objCommand)
            If objReader.Read Then objEmployee.LastModifiedBy = objReader("LoginName")
            objReader.Close()
            objCommand = New OleDbCommand("Select EmployeeId From Employees Where EmployeeCode=? and RecordStatus=1")
            objCommand.Parameters.AddWithValue("?", Trim(If(objEmployee.EmployeeCode, "")))
            objReader = MyExecuteReader(objCommand)
            If objReader.Read Then objEmployee.EmployeeId = objReader("EmployeeId")
            objReader.Close()
        Catch ex As Exception
            Return ex.Message
        Finally
            UnloadDB(True)
        End Try
        If objEmployee.EmployeeId = 0 Then
            AddEmployee(objEmployee, objError)
            Return objError.Message
        End If
        objError.Message = ValidateEmployee(objEmployee)
        If objError.Message <> "" Then Return objError.Message
        Try
            setupDB()
            Dim objCommand As New OleDbCommand("Update Employees set EmployeeName=?,EmployeeCodeInDevice=?,EmployeeRFIDNumber=?,LastModifiedBy=? where EmployeeId=?")
            objCommand.Parameters.AddWithValue("?", Trim(objEmployee.EmployeeName))
            objCommand.Parameters.AddWithValue("?", Trim(objEmployee.DeviceCode))
            objCommand.Parameters.AddWithValue("?", Trim(If(objEmployee.EmployeeRFIDNumber, "")))
            objCommand.Parameters.AddWithValue("?", If(objEmployee.LastModifiedBy, ""))
            objCommand.Parameters.AddWithValue("?", objEmployee.EmployeeId)
            MyExecuteNonQuery(objCommand)
        Catch ex As Exception
            Return ex.Message
        Finally
            UnloadDB(True)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Active employees and the devices other than the manual-entry devices 1 and 2.
    ''' </summary>
    Public Shared Sub getEmployeeAndDeviceCount(ByRef EmployeeCount As Integer, ByRef DeviceCount As Integer, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objReader As OleDbDataReader = MyExecuteReader(New OleDbCommand("Select count(*) From Employees where RecordStatus=1"))
            If objReader.Read Then EmployeeCount = objReader(0)
            objReader.Close()
            objReader = MyExecuteReader(New OleDbCommand("Select count(*) From Devices where DeviceId not in (1,2)"))
            If objReader.Read Then DeviceCount = objReader(0)
            objReader.Close()
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' The active employees as the export file lists them, its columns in the order of the header
    ''' EmployeeCode,EmployeeName,DeviceCode,CardNumber.
    ''' </summary>
    Public Shared Sub GetEmployeeDetailsForExport(ByRef objDataSet As DataSet, ByVal CompanyIdList As String, ByVal AccessI As Boolean, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objCommand As New OleDbCommand
            objCommand.CommandText = "Select EmployeeCode,EmployeeName,EmployeeCodeInDevice,EmployeeRFIDNumber From Employees where RecordStatus=1" & CompanyCondition(objCommand, CompanyIdList, AccessI) & " order by StringCode,NumericCode"
            MyFill(objCommand, objDataSet)
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' Active employees (vw_EmployeeDetails) matching FilterExpression, a condition in SQL, sorted
    ''' by code in the order AscDesc gives (" asc" or " desc").
    ''' </summary>
    Public Shared Sub GetEmployeeDetailsWithFilterExperession(ByRef objDataView As DataView, ByVal CompanyIdList As String, ByVal AccessI As Boolean, ByVal FilterExpression As String, ByRef objError As ErrorObj, ByVal AscDesc As String)
        Try
            setupDB()
            Dim objCommand As New OleDbCommand
            objCommand.CommandText = "select * from ( " & vw_EmployeeDetails & " ) a where RecordStatus=1 and " & FilterExpression & CompanyCondition(objCommand, CompanyIdList, AccessI) & " order by StringCode" & AscDesc & ",NumericCode" & AscDesc
            Dim objDataSet As New DataSet
            MyFill(objCommand, objDataSet)
            objDataView = objDataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' Working employees to upload to devices, with their device password (as DevicePassword),
    ''' group and card; with WithBio only those who have a template in EmployeesBio.
    ''' </summary>
    Public Shared Sub GetEmployeeBioDetailsWithFilterExperession(ByRef objDataView As DataView, ByVal CompanyIdList As String, ByVal AccessI As Boolean, ByVal FilterExpression As String, ByRef objError As ErrorObj, ByVal WithBio As Boolean, ByVal AscDesc As String)
        Try
            setupDB()
            Dim strEmployees As String = "SELECT Employees.EmployeeId, Employees.EmployeeCodeInDevice, Employees.EmployeeName, Employees.EmployeeCode, Employees.EmployeeRFIDNumber, Employees.EmployeeDevicePassword as DevicePassword, Employees.EmployeeDeviceGroup, Employees.CompanyId, Employees.StringCode, Employees.NumericCode, Companies.CompanySName, Departments.DepartmentSName FROM (Employees INNER JOIN Companies ON Employees.CompanyId = Companies.CompanyId) INNER JOIN Departments ON Employees.DepartmentId = Departments.DepartmentId where Employees.Status='Working' and Employees.RecordStatus=1"
            If WithBio Then strEmployees &= " and Employees.EmployeeId in (select EmployeeId from EmployeesBio)"
            Dim objCommand As New OleDbCommand
            objCommand.CommandText = "select * from ( " & strEmployees & " ) a where " & FilterExpression & CompanyCondition(objCommand, CompanyIdList, AccessI) & " order by StringCode" & AscDesc & ",NumericCode" & AscDesc
            Dim objDataSet As New DataSet
            MyFill(objCommand, objDataSet)
            objDataView = objDataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' The templates of active employees, one row each, with the employee's device code, name,
    ''' password (DevicePassword), group and card; FilterExpression ("" for all) is a condition in
    ''' SQL on these columns, e.g. "EmployeeId in (1,2) and BioType = 'Fingerprint'".
    ''' </summary>
    Public Shared Sub GetEmployeeBioWithFilterExperession(ByRef objDataView As DataView, ByVal FilterExpression As String, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objCommand As New OleDbCommand
            objCommand.CommandText = "select * from ( SELECT Employees.EmployeeId, Employees.EmployeeCodeInDevice, Employees.EmployeeName, Employees.EmployeeRFIDNumber, Employees.EmployeeDevicePassword as DevicePassword, Employees.EmployeeDeviceGroup, EmployeesBio.BioType, EmployeesBio.BioVersion, EmployeesBio.BioId, EmployeesBio.Bio FROM EmployeesBio INNER JOIN Employees ON EmployeesBio.EmployeeId = Employees.EmployeeId where Employees.RecordStatus=1 ) a"
            If FilterExpression <> "" Then objCommand.CommandText &= " where " & FilterExpression
            Dim objDataSet As New DataSet
            MyFill(objCommand, objDataSet)
            objDataView = objDataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' Name, card number and device password of the active employee with this device code; left
    ''' as they are when there is none, and "" for an empty column.
    ''' </summary>
    Public Shared Sub GetEmployeeBioInfoByEmployeeDeviceCode(ByVal EmployeeDeviceCode As String, ByRef EmployeeName As String, ByRef CardNumber As String, ByRef Password As String, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objCommand As New OleDbCommand("Select EmployeeName,EmployeeRFIDNumber,EmployeeDevicePassword From Employees where EmployeeCodeInDevice=? and RecordStatus=1")
            objCommand.Parameters.AddWithValue("?", Trim(If(EmployeeDeviceCode, "")))
            Dim objReader As OleDbDataReader = MyExecuteReader(objCommand)
            If objReader.Read Then
                EmployeeName = If(IsDBNull(objReader("EmployeeName")), "", objReader("EmployeeName"))
                CardNumber = If(IsDBNull(objReader("EmployeeRFIDNumber")), "", objReader("EmployeeRFIDNumber"))
                Password = If(IsDBNull(objReader("EmployeeDevicePassword")), "", objReader("EmployeeDevicePassword"))
            End If
            objReader.Close()
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' The company part of the employee lists' SQL: only the companies in CompanyIdList ("" for
    ''' all, e.g. "1,3"), and without AccessI only visible companies. Each id is added to
    ''' objCommand as a parameter, so nothing with a "?" may follow in the SQL.
    ''' </summary>
    Friend Shared Function CompanyCondition(ByVal objCommand As OleDbCommand, ByVal CompanyIdList As String, ByVal AccessI As Boolean) As String
        Dim strCondition As String = ""
        For Each strId As String In Split(If(CompanyIdList, ""), ",")
            If Trim(strId) <> "" Then
                strCondition &= If(strCondition = "", "?", ",?")
                objCommand.Parameters.AddWithValue("?", CInt(Trim(strId)))
            End If
        Next
        If strCondition <> "" Then strCondition = " and CompanyId In (" & strCondition & ")"
        If Not AccessI Then strCondition &= " and CompanyId In (select CompanyId from Companies where CompanyIsVisible<>0)"
        Return strCondition
    End Function

    ''' <summary>
    ''' Empty code or name, or a code or device code that another active employee holds, gives the
    ''' message to show; "" when the employee may be saved.
    ''' </summary>
    Private Shared Function ValidateEmployee(ByVal objEmployee As Data.Master.Employee) As String
        If DeviceManagement.ValidateEmpCode(objEmployee.EmployeeCode) <> "" Then Return DeviceManagement.ValidateEmpCode(objEmployee.EmployeeCode)
        If Trim(objEmployee.EmployeeName) = "" Then Return "Please Enter Employee Name."
        If Trim(objEmployee.DeviceCode) = "" Then objEmployee.DeviceCode = Trim(objEmployee.EmployeeCode)
        Try
            setupDB()
            Dim objCommand As New OleDbCommand("Select EmployeeCode From Employees Where (EmployeeCode=? or EmployeeCodeInDevice=?) and EmployeeId<>? and RecordStatus=1")
            objCommand.Parameters.AddWithValue("?", Trim(objEmployee.EmployeeCode))
            objCommand.Parameters.AddWithValue("?", Trim(objEmployee.DeviceCode))
            objCommand.Parameters.AddWithValue("?", objEmployee.EmployeeId)
            Dim objReader As OleDbDataReader = MyExecuteReader(objCommand)
            Dim blnExists As Boolean = objReader.Read
            objReader.Close()
            If blnExists Then Return "Employee Code or Device Code already exists."
        Catch ex As Exception
            Return ex.Message
        Finally
            UnloadDB(True)
        End Try
        Return ""
    End Function

    Private Shared Sub AddEmployeeParameters(ByVal objCommand As OleDbCommand, ByVal objEmployee As Data.Master.Employee)
        With objEmployee
            For Each objValue As Object In New Object() {Trim(.EmployeeName), Trim(.EmployeeCode), If(.Gender, ""), .CompanyId, .DepartmentId, If(.Designation, ""), .CategoryId, If(.EmployementType, ""), If(.Status, ""), .DOJ.ToString("yyyy-MM-dd"), .DOR.ToString("yyyy-MM-dd"), .DOC.ToString("yyyy-MM-dd"), Trim(.DeviceCode), If(.StringCode, ""), If(.NumericCode, "0"), If(.Location, ""), If(.Grade, ""), If(.Team, ""), .HolidayGroup, .ShiftGroupId, .ShiftRosterId, Trim(If(.EmployeeRFIDNumber, "")), If(.BloodGroup, ""), If(.LastModifiedBy, "")}
                objCommand.Parameters.AddWithValue("?", objValue)
            Next
        End With
    End Sub

End Class
End Namespace
