' Manages employee records through a grid, adding, updating and deleting them through
' EmployeeManagement. Page_Load checks the session token and the DeviceManagement permission, then
' rebinds the grid on every request, including postbacks. Insert and delete handlers receive the
' grid record, read the employee id from the hidden field Hdn_EmployeeId, and write the outcome
' into the record's "Error" field. An id of 0 in that field means add, and any other value means
' update.
Imports System.Web.UI

Partial Class Manage_Employees
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A missing or mismatched AuthToken sends the user to the logout page, and
        ' Response.Redirect ends the request there.
        If Not Session("AuthToken") Is Nothing AndAlso Not Request.Cookies("AuthToken") Is Nothing Then
            If Not Session("AuthToken").ToString.Equals(Request.Cookies("AuthToken").Value) Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If
        CheckPermission()
        If Not IsPostBack Then
            ' DataLimit is set to "50" on the first load only, so postbacks keep whatever value
            ' the session holds.
            Session("DataLimit") = "50"
        End If
        PopulateDatagrid()
    End Sub
    Public Sub CheckPermission()
        Dim LoginUser As eBioServerLibrary.Data.Admin.User = Session("LoginUser")
        ' Users without "DeviceManagement" in their permission list are redirected away before the
        ' grid is filled.
        If Not LoginUser.PermissionNameList.Contains("DeviceManagement") Then
            Response.Redirect("~/UserPermissions.aspx")
        End If
    End Sub
    Private Sub PopulateDatagrid()
        Dim ErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
        Dim DefaultEmployeeView As New DataView
        ' Loads employees with ids above zero in ascending order into the view passed ByRef.
        eBioServerLibrary.Manage.EmployeeManagement.GetEmployeeDetailsWithFilterExperession(DefaultEmployeeView, "", True, " EmployeeId>0 ", ErrorObj, " asc")

        If Not DefaultEmployeeView.Table Is Nothing Then
            ' The columns are renamed to the mixed-case names used elsewhere, such as EmployeeId.
            DefaultEmployeeView.Table.Columns("EMPLOYEEID").ColumnName = "EmployeeId"
            DefaultEmployeeView.Table.Columns("EMPLOYEENAME").ColumnName = "EmployeeName"
            DefaultEmployeeView.Table.Columns("EMPLOYEECODE").ColumnName = "EmployeeCode"

            ' On an error the grid is not rebound, so it keeps its previous data source.
            If Not ErrorObj.Message = "" Then
                Exit Sub
            End If
            Dg_Employee.DataSource = DefaultEmployeeView
            Dg_Employee.DataBind()
        End If
    End Sub
    Sub RebindGrid(ByVal sender As Object, ByVal e As EventArgs)
        PopulateDatagrid()
    End Sub
    Sub InsertRecord(ByVal sender As Object, ByVal e As Obout.Grid.GridRecordEventArgs)
        AddOrUpdateEmployeeDetails(e)
    End Sub
    Sub AddOrUpdateEmployeeDetails(ByVal e As Obout.Grid.GridRecordEventArgs)
        Dim NewEmp As New eBioServerLibrary.Data.Master.Employee
        Dim ErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
        ' An empty hidden field does not convert to an integer, so the hidden field must hold a
        ' number, for example 0 for a new employee.
        NewEmp.EmployeeId = Hdn_EmployeeId.Value
        NewEmp.EmployeeName = Trim(txt_employeeName.Text)
        NewEmp.EmployeeCode = Trim(txt_Employeecode.Text)
        'Assign Default values
        NewEmp.CompanyId = 1
        NewEmp.DepartmentId = 1
        NewEmp.CategoryId = 1
        NewEmp.ShiftGroupId = 0
        NewEmp.Status = "Working"
        NewEmp.EmployeeRFIDNumber = txt_CardNumber.Text
        'Assign Default values
        NewEmp.DOJ = Date.Now.ToString("yyyy-MM-dd")
        NewEmp.DOC = Date.Now.ToString("yyyy-MM-dd")
        NewEmp.Designation = ""
        NewEmp.EmployementType = "Permanent"
        NewEmp.Location = ""
        NewEmp.Gender = "Male"
        NewEmp.Grade = ""
        NewEmp.Team = ""
        NewEmp.HolidayGroup = -1
        NewEmp.ShiftRosterId = 0
        NewEmp.BloodGroup = ""
        NewEmp.DOR = Nothing
        NewEmp.DeviceCode = txt_DeviceCode.Text
        ' The login name of the session user is recorded as the last modifier.
        NewEmp.LastModifiedBy = CType(Session("LoginUser"), eBioServerLibrary.Data.Admin.User).Login

        If NewEmp.EmployeeId = 0 Then
            eBioServerLibrary.Manage.EmployeeManagement.AddEmployee(NewEmp, ErrorObj)
            If Not ErrorObj.Message = "" Then
                ' The grid record's "Error" field carries success text as well as failure text
                ' back to the grid.
                e.Record("Error") = ErrorObj.Message
            Else
                e.Record("Error") = "Employee Added Successfully."
            End If
        Else
            eBioServerLibrary.Manage.EmployeeManagement.UpdateEmployeeById(NewEmp, ErrorObj)
            If Not ErrorObj.Message = "" Then
                e.Record("Error") = ErrorObj.Message
            Else
                e.Record("Error") = "Employee Updated Successfully."
            End If
        End If
    End Sub

    Sub DeleteRecord(ByVal sender As Object, ByVal e As Obout.Grid.GridRecordEventArgs)
        Dim Id As Integer
        Dim ErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
        ' The id comes from the hidden field, not from the grid record, while the device code
        ' comes from the record.
        Id = CInt(Me.Hdn_EmployeeId.Value)
        Dim LoginUserId As String = CType(Session("LoginUser"), eBioServerLibrary.Data.Admin.User).Login
        Dim DeviceCode As String = e.Record("EmployeeCodeInDevice")
        ' The device code is passed along with the id, so the delete call receives the PIN used on
        ' the device.
        eBioServerLibrary.Manage.EmployeeManagement.DeleteEmployeeById(Id, LoginUserId, ErrorObj, DeviceCode)
        If ErrorObj.Message <> "" Then
            e.Record("Error") = ErrorObj.Message
            Exit Sub
        End If
        e.Record("Error") = "Employee Deleted Successfully. "
    End Sub
End Class
