' Lets a user with the Utilities permission upload a comma-separated employee list and import it
' row by row through EmployeeManagement.ImportEmployee. Page_Load checks the session token against
' the AuthToken cookie and the permission before any handler runs. On OK, ImportEmployeesDetails
' saves the upload under App_Docs, validates the first line with CheckHeader, maps each later row
' with GetEmployeevalueFromCSVFile, and gathers per-row failures for the Display Error link.
' Separate helpers validate and map a wider personal-details layout, using AdjustValue for the
' birth date.
Imports System.IO
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Admin
Imports eBioServerLibrary.Data.Master
Imports eBioServerLibrary.Manage
Imports eBioServerLibrary.Utilities

Partial Class Utilities_ImportEmployeesOtherDetails
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request, including the OK postback, so these checks also guard the import.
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
            ' Writes a script instead of redirecting so the parent window, not just the hosting
            ' frame, goes to logout.
            Response.Write("<script type='text/javascript'>window.parent.location.href='../LogOut.aspx'</script>")
        Else

            If CType(Session("LoginUser"), User).PermissionNameList.Contains("Utilities") = False Then
                Response.Redirect("~/UserPermissions.aspx")
            ElseIf Page.IsPostBack = False Then
                wnd_AddUpdate.Title = "Import Employee Details"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Compares current employee and device counts with the license in session. Without a valid
    ''' license, the limits are fixed: a passed expiry, more than 5 devices or more than 200
    ''' employees redirects, so 6 devices redirect even with no employees. With a valid license, the
    ''' limits are LDevices and LEmployees.
    ''' </summary>
    Public Sub CheckLicenseKeyLimit()
        Dim objError As ErrorObj
        Dim DeviceCount As Integer
        Dim EmployeeCount As Integer = 0
        DeviceCount = 0
        objError = New ErrorObj
        EmployeeManagement.getEmployeeAndDeviceCount(EmployeeCount, DeviceCount, objError)
        If CType(Session("MasterSettings"), MasterSettings).IsValidLicense = False Then
            Dim dt As DateTime = CDate(CType(Session("MasterSettings"), MasterSettings).ExpiryDate)
            ' Both dates use yyyy-MM-dd, so comparing the strings orders them the same way as the
            ' dates.
            If dt.ToString("yyyy-MM-dd") < Now.ToString("yyyy-MM-dd") Or DeviceCount > 5 Or EmployeeCount > 200 Then
                Response.Redirect("~/LicenseKeyViolation.aspx")
            End If
        Else
            If DeviceCount > CType(Session("MasterSettings"), MasterSettings).LDevices Or EmployeeCount > CType(Session("MasterSettings"), MasterSettings).LEmployees Then
                Response.Redirect("~/LicenseKeyViolation.aspx")
            End If
        End If
    End Sub

    Protected Sub lnk_FileFormat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnk_FileFormat.Click
        Dim downloadfile As System.IO.FileInfo
        Dim strfilepath As String = ""
        strfilepath = AppDomain.CurrentDomain.BaseDirectory + "\Employeelist.csv"
        downloadfile = New System.IO.FileInfo(strfilepath)
        If downloadfile.Exists Then
            Response.Clear()
            Response.AddHeader("Content-Disposition", "attachment; filename=" + downloadfile.Name)
            Response.AddHeader("Content-Length", downloadfile.Length.ToString())
            Response.ContentType = "application/octet-stream"
            Response.WriteFile(downloadfile.FullName)
            ' Ends the response so no page markup follows the file bytes.
            Response.End()
        Else
            Response.Write("This file does not exist.")
        End If
    End Sub

    Protected Sub btn_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        ImportEmployeesDetails()
    End Sub

    Public Sub ImportEmployeesDetails()
        Dim TotalRows As Integer
        Dim saveLoc As String
        Dim fileName As String
        Dim saveFile As String
        Dim Rownumber As Integer
        Dim Str() As String
        Dim lines As String()
        Dim fi As FileInfo
        Dim strFailedRecord As String = ""
        Dim ds As New DataSet
        Dim objemployee As New Employee
        Rownumber = 0
        Dim ObjError As ErrorObj
        Dim Str1() As String
        Dim dateformat As String
        Dim TotalRecord As Integer = 0
        saveFile = ""
        saveLoc = Server.MapPath("App_Docs")
        If Not Directory.Exists(saveLoc) Then
            Directory.CreateDirectory(saveLoc)
        End If
        fileName = ""
        If fleup_Employee.HasFile = False Then
            lbl_Error.Text = "Please select a file to import."
            Exit Sub
        End If
        ' Keeps only the part after the last backslash, since a browser may send a full client
        ' path. The extension is then forced to .csv, so "C:\data\staff.txt" is saved as
        ' staff.csv, replacing any earlier file of that name.
        Str1 = fleup_Employee.PostedFile.FileName.Split("\"c)

        fileName = Path.ChangeExtension(Path.GetFileName(Str1(Str1.Length - 1)), ".csv")
        saveFile = Path.Combine(saveLoc, fileName)
        fi = New FileInfo(saveFile)
        If fi.Exists = True Then
            fi.Delete()
        End If
        fleup_Employee.PostedFile.SaveAs(saveFile)
        dateformat = ""

        dateformat = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern

        ' The whole file is read at once, and each line is split on every comma.
        lines = File.ReadAllLines(saveFile)

        TotalRows = lines.Length - 1
        For Each line As String In lines
            ' A fresh Employee and ErrorObj per line stop one row's values or error from carrying
            ' into the next.
            objemployee = New Employee
            Str = line.Split(","c)
            ObjError = New ErrorObj
            If Rownumber = 0 Then
                CheckHeader(Str, ObjError)
                If ObjError.Message <> "" Then
                    lbl_Error.Text = ObjError.Message
                    Exit Sub
                End If
            Else
                ' Blank lines and lines with an empty first field are skipped, counting as neither
                ' success nor failure.
                If Trim(line) <> "" Then
                    If Str(0) <> "" Then
                        GetEmployeevalueFromCSVFile(Str, objemployee, ObjError)
                        If ObjError.Message = "" Then
                            ' ImportEmployee returns a message, and an empty string means the row
                            ' was stored; rows that failed mapping skip this call.
                            ObjError.Message = EmployeeManagement.ImportEmployee(objemployee, CType(Session("LoginUser"), User).UserId)
                        End If
                        If ObjError.Message <> "" Then
                            ' Rownumber is zero-based with the header at 0, so the third line of
                            ' the file is reported as Rownumber 3.
                            strFailedRecord = strFailedRecord + "Error occured at Rownumber " + CStr(Rownumber + 1) + "  " + ObjError.Message.ToString() + vbCrLf
                        Else
                            TotalRecord = TotalRecord + 1
                        End If

                    End If

                End If

            End If
            Rownumber = Rownumber + 1
        Next
        If strFailedRecord = "" Then
            lbl_Error.Text = "Total " + TotalRecord.ToString() + " Employee Imported Successfully."
            lbl_DisplayError.Text = ""
            lnk_DisplayError.Enabled = False
        Else
            lbl_Error.Text = "Total " + TotalRecord.ToString() + " Employee Imported Successfully." + "Some error occured while importing.You can see the error by clicking Display Error link."
            lbl_DisplayError.Text = strFailedRecord
            lnk_DisplayError.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Rejoins the fields with commas and compares the result exactly with the expected text, so
    ''' case, spaces, order and extra columns all matter: "EmployeeCode, EmployeeName,..." fails
    ''' because of the space. ObjError is only touched on a mismatch.
    ''' </summary>
    Public Sub CheckHeader(ByVal Str() As String, ByRef ObjError As ErrorObj)
        Dim StrTemp As String
        Dim CorrectHeader As String = "EmployeeCode,EmployeeName,DeviceCode,CardNumber"
        Dim ColCount As Integer = 0
        Dim StrColHeader As String = ""
        Do While ColCount < Str.Length
            StrColHeader = StrColHeader & Str(ColCount).ToString() & ","
            ColCount = ColCount + 1
        Loop
        ' Split always returns at least one element, so the trailing comma being removed always
        ' exists.
        StrTemp = StrColHeader.Remove(StrColHeader.LastIndexOf(","))
        If CorrectHeader <> StrTemp Then
            ObjError.Message = "File Header does not match.Please check the File Format."
        End If

    End Sub

    ''' <summary>
    ''' Uses the same exact comparison as CheckHeader, against the fifteen-column personal-details
    ''' layout.
    ''' </summary>
    Public Sub CheckHeaderOther(ByVal Str() As String, ByRef ObjError As ErrorObj)
        Dim StrTemp As String
        Dim CorrectHeader As String = "EmployeeCode,FatherName,MotherName,ContactNo,eMail,DOB,BirthPlace,Nominee1,Nominee2,ResedenceAddress,PermanentAddress,BloodGroup,Remarks,LoginName,LoginPassword"
        Dim ColCount As Integer = 0
        Dim StrColHeader As String = ""
        Do While ColCount < Str.Length
            StrColHeader = StrColHeader & Str(ColCount).ToString() & ","
            ColCount = ColCount + 1
        Loop
        StrTemp = StrColHeader.Remove(StrColHeader.LastIndexOf(","))
        If CorrectHeader <> StrTemp Then
            ObjError.Message = "File Header does not match.Please check the File Format."
        End If
    End Sub

    ''' <summary>
    ''' Only code, name, device code and card number come from the file, and everything else gets
    ''' the fixed defaults below. A row with fewer than three fields is reported in ObjError.
    ''' </summary>
    Public Sub GetEmployeevalueFromCSVFile(ByVal Str() As String, ByRef objemployee As Employee, ByRef ObjError As ErrorObj)
        ' Columns 0 to 2 are read by index without a guard, so this check must come first.
        If Str.Length < 3 Then
            ObjError.Message = "Row has fewer than 3 columns."
            Exit Sub
        End If

        objemployee.EmployeeCode = Trim(CStr(Str.GetValue(0)))
        objemployee.EmployeeName = Trim(CStr(Str.GetValue(1)))
        objemployee.DeviceCode = Trim(CStr(Str.GetValue(2)))
        objemployee.CompanyId = 1
        objemployee.DepartmentId = 1
        objemployee.CategoryId = 1
        objemployee.ShiftGroupId = 0
        objemployee.Status = "Working"
        ' Formatting to yyyy-MM-dd and parsing back drops the time, giving today at midnight.
        objemployee.DOJ = CDate(DateTime.Now.ToString("yyyy-MM-dd"))
        objemployee.DOC = CDate(DateTime.Now.ToString("yyyy-MM-dd"))
        objemployee.Designation = ""
        objemployee.EmployementType = "Permanent"
        objemployee.Location = ""
        objemployee.Gender = "Male"
        objemployee.Grade = ""
        objemployee.Team = ""
        objemployee.HolidayGroup = -1
        objemployee.ShiftRosterId = 0
        objemployee.BloodGroup = ""
        objemployee.DOR = Nothing
        ' A three-column row has no index 3, so GetValue throws and the card number becomes empty.
        Try
            objemployee.EmployeeRFIDNumber = Trim(CStr(Str.GetValue(3)))
        Catch ex As Exception
            objemployee.EmployeeRFIDNumber = ""
        End Try
        ' A blank device code falls back to the employee code, so the row "E100,Name,," stores
        ' DeviceCode E100.
        If objemployee.DeviceCode = "" Then
            objemployee.DeviceCode = objemployee.EmployeeCode
        End If
    End Sub

    ''' <summary>
    ''' Maps columns by position. Columns 0 to 10, 12 and 13 have no guard, so a short row throws
    ''' from here. Only DOB, password and blood group fall back when they fail.
    ''' </summary>
    Public Sub GetEmployeevalueFromCSVFileOther(ByVal Str() As String, ByRef objemployee As Employee, ByRef ObjError As ErrorObj)


        objemployee.EmployeeCode = CStr(Str.GetValue(0))
        objemployee.FatherName = CStr(Str.GetValue(1))
        objemployee.MotherName = CStr(Str.GetValue(2))
        objemployee.ContactNo = CStr(Str.GetValue(3))
        objemployee.Email = CStr(Str.GetValue(4))
        Try
            objemployee.DOB = CDate(AdjustValue(Str.GetValue(5), "1900-01-01", "Date"))
        Catch ex As Exception
            objemployee.DOB = CDate("1900-01-01")
        End Try
        objemployee.PlaceOfBirth = CStr(Str.GetValue(6))
        objemployee.Nomenee1 = CStr(Str.GetValue(7))
        objemployee.Nomenee2 = CStr(Str.GetValue(8))
        objemployee.ResidentialAddress = CStr(Str.GetValue(9))
        objemployee.PermanentAddress = CStr(Str.GetValue(10))
        objemployee.Remarks = CStr(Str.GetValue(12))
        objemployee.LoginName = CStr(Str.GetValue(13))
        Try
            Dim Password As String = ""
            Password = CStr(Str.GetValue(14))
            ' The plain password from column 14 is stored only in encrypted form; a missing column
            ' or an encryption failure leaves it empty.
            objemployee.LoginPassword = EncryptPassword.getEncryptedPassword(Password)
        Catch ex As Exception
            objemployee.LoginPassword = ""
        End Try
        Try
            objemployee.BloodGroup = CStr(Str.GetValue(11))
        Catch ex As Exception
            objemployee.BloodGroup = ""
        End Try
    End Sub

    ''' <summary>
    ''' Only "Date" is handled. A value that is not DBNull and parses as a date is returned as its
    ''' original text. DBNull, a parse failure or a blank result gives DefaultValue, and any other
    ''' DataType always does. For example, "abc" fails CDate and returns the default.
    ''' </summary>
    Public Function AdjustValue(ByVal InValue As Object, ByVal DefaultValue As String, ByVal DataType As String) As String
        Dim OutValue As String = ""
        Dim dtDate As DateTime
        Select Case DataType
            Case "Date"
                Try
                    If IsDBNull(InValue) Then
                        OutValue = DefaultValue
                    Else
                        ' dtDate only makes CDate throw for text that will not parse; it is never
                        ' returned.
                        dtDate = CDate(InValue)
                        OutValue = CStr(InValue)
                    End If
                Catch ex As Exception
                    OutValue = DefaultValue
                End Try
        End Select
        If Trim(OutValue) = "" Then
            OutValue = DefaultValue
        End If
        Return OutValue
    End Function
End Class
