' An ASP.NET page that lets a signed-in user holding the "Utilities" permission upload a
' tab-separated punch log file and import it against a device picked from a dropdown. Page_Load
' checks that the session and cookie auth tokens match and fills the device list on the first
' request. The OK button runs ImportLogs, which turns each line into a DeviceLogs object, saves
' it, then looks up the employee by device code. Each row's errors are gathered into one text
' shown through the display-error link, alongside a count of imported rows.
Imports System
Imports System.Collections
Imports System.IO
Imports System.Web
Imports System.Web.Util

Imports eBioServerLibrary
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Master
Imports eBioServerLibrary.Data.Admin
Imports eBioServerLibrary.Data

Partial Class Utilities_ImportLogs
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState


    ''' <summary>
    ''' Shared by every request in the process, so only one row at a time, from any user, runs the
    ''' save-and-lookup steps in the SyncLock below.
    ''' </summary>
    Private Shared [Lock] As New [Object]()
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The token must exist in both the session and the cookie and be equal; otherwise the user
        ' is sent to the logout page.
        If (Not Session("AuthToken") Is Nothing) AndAlso (Not Request.Cookies("AuthToken") Is Nothing) Then
            'check if token name stored in cookie and session is same or not
            If Not (Session("AuthToken").ToString().Equals(Request.Cookies("AuthToken").Value)) Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If



        If Session("LoginUser") Is Nothing Then
            ' Sets the parent window's location rather than this page's, so the logout page
            ' replaces the whole frame set.
            Response.Write("<script type='text/javascript'>window.parent.location.href='../LogOut.aspx'</script>")
        Else

            ' Devices are bound only on the first request; postbacks rely on view state to keep
            ' the list and its selection.
            If Not Page.IsPostBack Then

                Dim objuser As User = DirectCast(Session("LoginUser"), User)
                If Not objuser.PermissionNameList.Contains("Utilities") Then
                    Response.Redirect("~/UserPermissions.aspx")
                Else
                    LoadDevice()
                End If


            End If
        End If
    End Sub


    Protected Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        ImportLogs()
    End Sub
    Sub ImportLogs()
        Dim str_Error = ""
        Dim int_Imported As Integer = 0
        ' With no file, nothing is imported, and the message reports 0 logs with no errors.
        If fleup_Employee.HasFile Then

            Dim lines As New System.Collections.Generic.List(Of String)
            Using reader As New StreamReader(fleup_Employee.PostedFile.InputStream)
                Dim line As String = reader.ReadLine()
                While line IsNot Nothing
                    lines.Add(line)
                    line = reader.ReadLine()
                End While
            End Using

            Dim readText() As String = lines.ToArray()
            Dim row As Integer = 0

            ' Column 0 is the employee's device code, 1 the date-time, 2 the direction, 3 the
            ' verify mode and 5 the work code. A line with only three columns leaves VerifyMode at
            ' its default and sets WorkCode to "0".
            For Each s As String In readText

                Try
                    Dim objdevicelogs As New DeviceLogs
                    ' If the dropdown has no value, CInt throws here, and every row lands in the
                    ' outer Catch.
                    objdevicelogs.DeviceId = CInt(drp_DeviceName.SelectedValue)
                    objdevicelogs.DeviceEmpCode = Trim(s.Split(vbTab)(0))
                    ' CDate parses with the current culture; the result is stored in a fixed
                    ' yyyy-MM-dd HH:mm:ss form.
                    objdevicelogs.LogDateInString = CDate(s.Split(vbTab)(1)).ToString("yyyy-MM-dd HH:mm:ss")
                    Dim strLogDirectionId As String = ""
                    strLogDirectionId = s.Split(vbTab)(2)
                    objdevicelogs.PunchDirectionId = CInt(strLogDirectionId)
                    ' Only the exact text "0" means "in"; any other value that CInt accepts means
                    ' "out".
                    If strLogDirectionId = "0" Then
                        objdevicelogs.DeviceDirection = "in"
                    Else
                        objdevicelogs.DeviceDirection = "out"
                    End If

                    ' A missing or non-numeric fourth column is ignored instead of failing the
                    ' row.
                    Try
                        objdevicelogs.VerifyMode = CInt(s.Split(vbTab)(3))
                    Catch ex As Exception

                    End Try

                    objdevicelogs.DownloadDate = Now.ToString("yyyy-MM-dd HH:mm:ss")

                    Try
                        objdevicelogs.WorkCode = s.Split(vbTab)(5)
                    Catch ex As Exception
                        objdevicelogs.WorkCode = "0"
                    End Try


                    SyncLock [Lock]

                        Dim objErr As New ErrorObj
                        ''First Add Punch logs in Device Log table
                        Manage.DeviceManagement.AddDeviceLogsForWeb(objdevicelogs, objErr)
                        ' A save error is recorded, but the employee lookup still runs for the
                        ' same row.
                        If objErr.Message <> "" Then
                            str_Error += "Error occured at Rownumber " & (row + 1) & "  " & objErr.Message.ToString & vbCrLf
                        End If

                        ''Next Create Logs in Tran.Punch Log after Getting Employee Id
                        Dim lngEmployeeId As Integer
                        Dim int_LogAdded As Integer = 0
                        objErr = New ErrorObj
                        Manage.DeviceManagement.getEmployeeIdbyDeviceCodeForWeb(objdevicelogs.DeviceEmpCode, DirectCast(Session("LoginUser"), User).UserId, lngEmployeeId, objErr, "", int_LogAdded)
                        If objErr.Message <> "" Then
                            str_Error += "Error occured at Rownumber " & (row + 1) & "  " & objErr.Message.ToString & vbCrLf
                        Else
                            ' A row counts as imported when the lookup reports no error, even if
                            ' the save above reported one.
                            int_Imported = int_Imported + 1
                        End If

                        ' Row is advanced here or in the Catch, so reported row numbers stay
                        ' 1-based and match the file's line order.
                        row = row + 1

                    End SyncLock
                Catch ex As Exception
                    str_Error += "Error occured at Rownumber " & (row + 1) & "  " & ex.Message & vbCrLf
                    row = row + 1
                End Try
            Next

        End If

        If str_Error = "" Then
            lbl_Error.Text = "Total " & int_Imported.ToString() & " Logs Imported Successfully."
        Else

            ' The detailed per-row text stays in lbl_DisplayError until the link is enabled and
            ' clicked.
            lbl_Error.Text = "Total " & int_Imported.ToString() & " Logs Imported Successfully." & "Some error occured while importing." & "You can see the error by clicking Display Error link."
            lbl_DisplayError.Text = str_Error
            lnk_DisplayError.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Appends one line to Logs\FileName under the application's base folder, creating the folder
    ''' first if it is absent.
    ''' </summary>
    Sub ExportToFile(ByVal LogFormat As String, ByVal FileName As String)

        If Not System.IO.Directory.Exists(AppDomain.CurrentDomain.BaseDirectory & "Logs") Then
            System.IO.Directory.CreateDirectory(AppDomain.CurrentDomain.BaseDirectory & "Logs")
        End If

        Dim fs As New FileStream(AppDomain.CurrentDomain.BaseDirectory & "Logs\" & FileName, FileMode.Append, FileAccess.Write)
        Dim sw As New StreamWriter(fs)
        sw.BaseStream.Seek(0, SeekOrigin.End)
        sw.WriteLine(LogFormat)
        sw.Close()
        fs.Close()
    End Sub


    Private Sub LoadDevice()
        Dim err As New ErrorObj
        Dim lstDevice As New ArrayList
        Manage.DeviceManagement.GetDeviceNamesList(lstDevice, err)
        ' On a lookup error or an empty list, the dropdown stays unbound and ImportLogs will fail
        ' on every row.
        If err.Message <> "" Then
            ''do nothing return
            Return
        End If
        If lstDevice.Count > 0 Then
            drp_DeviceName.DataSource = lstDevice
            drp_DeviceName.DataValueField = "Id"
            drp_DeviceName.DataTextField = "Name"
            drp_DeviceName.DataBind()
        End If
    End Sub

End Class
