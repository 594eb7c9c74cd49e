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
            Dim objReader As OleDbDataReader = MyExecuteReader(New OleDbCommand("Select max(EmployeeId) From Employees"))
            If objReader.Read Then objEmployee.EmployeeId = objReader(0)
            objReader.Close()
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' Empty code or name, or a code or device code that another active employee holds, gives the
    ''' message to show; "" when the employee may be saved.
    ''' </summary>
    Private Shared Function ValidateEmployee(ByVal objEmployee As Data.Master.Employee) As String
        If Trim(objEmployee.EmployeeCode) = "" Then Return "Please Enter Employee Code."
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
