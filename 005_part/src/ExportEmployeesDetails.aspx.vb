' Sends the employee list to the browser as a CSV download as soon as an authenticated user with
' the Utilities permission opens the page. Page_Load first checks that the session AuthToken
' matches the AuthToken cookie, then checks the logged-in user and permission. On the first
' request only, it calls ExportEmployeeDetails, which fetches rows through EmployeeManagement,
' formats each one with ExportImport.FormatEmployeeRecord and ends the response. The header line
' written here is the same string the import page's CheckHeader expects.
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Admin
Imports eBioServerLibrary.Data.Attendance
Imports eBioServerLibrary.Data.Master
Imports eBioServerLibrary.Manage
Imports eBioServerLibrary.Utilities

Partial Class Utilities_ExportEmployeesDetails
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' A missing token on either side, or a mismatch between them, sends the user to LogOut.aspx
    ''' before any export work starts.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ''''' Check Authentication [Start] ''''
        If Session("AuthToken") IsNot Nothing AndAlso Request.Cookies("AuthToken") IsNot Nothing Then
            If Session("AuthToken").ToString().Equals(Request.Cookies("AuthToken").Value) = False Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If
        ''''' Check Authentication [End]'''''
        If Session("LoginUser") Is Nothing Then
            ' This navigates the parent window rather than this page, so the whole frameset leaves
            ' the session.
            Response.Write("<script type='text/javascript'>window.parent.location.href='../Default.aspx'</script>")
        Else
            If Not IsPostBack Then
                If CType(Session("LoginUser"), User).PermissionNameList.Contains("Utilities") = False Then
                    Response.Redirect("~/UserPermissions.aspx")
                Else
                    ExportEmployeeDetails()
                End If
            End If
        End If
    End Sub

    Public Sub CheckLicenseKeyLimit()
        Dim objError As ErrorObj
        Dim DeviceCount As Integer
        Dim EmployeeCount As Integer = 0
        DeviceCount = 0
        objError = New ErrorObj
        EmployeeManagement.getEmployeeAndDeviceCount(EmployeeCount, DeviceCount, objError)
        If CType(Session("MasterSettings"), MasterSettings).IsValidLicense = False Then
            Dim dt As DateTime = CDate(CType(Session("MasterSettings"), MasterSettings).ExpiryDate)
            ' Zero-padded year-month-day strings compare character by character in calendar order,
            ' so this string test acts as an expiry check.
            If dt.ToString("yyyy-MM-dd") < Now.ToString("yyyy-MM-dd") Or DeviceCount > 5 Or EmployeeCount > 200 Then
                Response.Redirect("~/LicenseKeyViolation.aspx")
            End If
        Else
            If DeviceCount > CType(Session("MasterSettings"), MasterSettings).LDevices Or EmployeeCount > CType(Session("MasterSettings"), MasterSettings).LEmployees Then
                Response.Redirect("~/LicenseKeyViolation.aspx")
            End If
        End If
    End Sub

    Public Sub ExportEmployeeDetails()
        Dim strCSVData As String
        Dim RowCount As Integer
        Dim ds As DataSet
        Dim objerror As New ErrorObj
        ds = New DataSet
        strCSVData = ""
        Dim dateFormat As String = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
        ' The dataset is scoped by the user's CompanyIdList and AccessInvisible flag.
        EmployeeManagement.GetEmployeeDetailsForExport(ds, CType(Session("LoginUser"), User).CompanyIdList, CType(Session("LoginUser"), User).AccessInvisible, objerror)
        strCSVData = "EmployeeCode,EmployeeName,DeviceCode,CardNumber" + vbCrLf
        If ds.Tables.Count > 0 Then
            ' RowCount starts at zero by default, and each row of the first table becomes one CSV
            ' line. With no tables, only the header line is sent.
            Do While RowCount < ds.Tables(0).Rows.Count
                strCSVData = strCSVData + ExportImport.FormatEmployeeRecord(ds.Tables(0), RowCount, dateFormat) + vbCrLf
                RowCount = RowCount + 1
            Loop
        End If
        ' A first query-string value of 2 selects the alternate file name, and any other numeric
        ' value gives Employeelist.csv.
        If CDbl(Request.QueryString(0)) = 2 Then
            Response.AddHeader("Content-Disposition", "attachment; filename=Employeelistotherdetails.csv")
        Else
            Response.AddHeader("Content-Disposition", "attachment; filename=Employeelist.csv")
        End If
        Response.ContentType = "application/vnd.ms-excel"
        Response.Write(strCSVData)
        ' Ending the response after the flush keeps the page markup out of the downloaded file.
        Response.Flush()
        Response.End()
    End Sub

End Class
