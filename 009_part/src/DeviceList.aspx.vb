' Lists devices in a grid filtered by location, and lets a user with the DeviceManagement
' permission add, edit and delete device records and queue commands for the devices picked in the
' grid. Page_Load checks the session token against the cookie, then checks permission, fills the
' location combos and binds the grid on the first request. Grid callbacks (InsertRecord,
' DeleteRecord, AddDeviceCommand) return their outcome through the record's "Error" field, while
' the server-side buttons call the same command helpers and report through ShowMessage. Each
' command helper builds one DeviceCommand per selected row and hands it to
' DeviceManagement.AddDeviceCommand, with a single ErrorObj passed ByRef that carries the result
' back. The settings-change helpers all read their new value from the shared txt_ChangeIpAddress
' box.
Imports Obout.Grid
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports OboutInc
Imports eBioServerLibrary.Manage
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.Data.Admin

Partial Class Manage_DeviceList
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Order matters: the token check runs first, and Response.Redirect ends the response, so
    ''' nothing below it runs for a user who fails the check. LoadLocation runs on every request,
    ''' including postbacks. The filter list and the grid are filled only on the first request.
    ''' After that, the grid is refreshed through RebindGrid and the filter's change handler.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The session token and the cookie must both exist and hold the same string. If either one
        ' is missing or the two differ, the user is sent to the logout page.
        If ((Session("AuthToken") IsNot Nothing) AndAlso (Request.Cookies("AuthToken") IsNot Nothing)) Then
            If Not Session("AuthToken").ToString.Equals(Request.Cookies("AuthToken").Value) Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If


        ' The script sets the parent window's location, so the logout replaces the enclosing page
        ' and not just the frame that hosts this page.
        If Session("LoginUser") Is Nothing Then
            Response.Write("<script type='text/javascript'>window.parent.location.href='../LogOut.aspx'</script>")
        Else
            CheckPermission()
            LoadLocation()
            If Not IsPostBack Then
                LoadFilterLocation()
                PopulateDataGrid()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Users without the DeviceManagement permission are redirected to UserPermissions.aspx. For
    ''' everyone else, the grid's action columns are adjusted, and the columns are found by their
    ''' header captions.
    ''' </summary>
    Sub CheckPermission()
        If Not CType(Session("LoginUser"), User).PermissionNameList.Contains("DeviceManagement") Then
            Response.Redirect("~/UserPermissions.aspx")
        Else
            Dim count As Integer
            If Not CType(Session("LoginUser"), User).PermissionNameList.Contains("DeviceManagement") Then
                For count = 0 To grid_Devices.Columns.Count - 1
                    If grid_Devices.Columns(count).HeaderText = "Edit" Then
                        grid_Devices.Columns(count).HeaderText = ""
                        grid_Devices.Columns(count).Visible = False
                        Exit For
                    End If
                Next
            End If

            If Not CType(Session("LoginUser"), User).PermissionNameList.Contains("DeviceManagement") Then
                For count = 0 To grid_Devices.Columns.Count - 1
                    If grid_Devices.Columns(count).HeaderText = "Delete" Then
                        grid_Devices.Columns(count).HeaderText = ""
                        grid_Devices.Columns(count).Visible = False
                        Exit For
                    End If
                Next
            End If
            ' This loop blanks the "Edit" and "Delete" header captions but leaves the columns
            ' visible. The loops above locate these columns by those same captions, so they must
            ' run before this one.
            For count = 0 To grid_Devices.Columns.Count - 1
                If grid_Devices.Columns(count).HeaderText = "Delete" Or grid_Devices.Columns(count).HeaderText = "Edit" Then
                    grid_Devices.Columns(count).HeaderText = ""
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The options are cleared first because this runs on every load; without the clear, each
    ''' postback would add the whole location list again. If the lookup reports an error, the combo
    ''' is left empty.
    ''' </summary>
    Sub LoadLocation()
        drp_Location.Options.Clear()
        Dim objErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
        Dim nameCollection As New ArrayList

        ' GetLocationlist fills the ArrayList it is given and reports failure through
        ' objErrorObj.Message. An empty message means success, and the rest of the page follows
        ' the same convention.
        eBioServerLibrary.Manage.DeviceManagement.GetLocationlist(nameCollection, objErrorObj)

        If objErrorObj.Message = "" Then

            For Each name As String In nameCollection
                Dim opt As New OboutInc.Combobox.Option
                opt.Text = name
                drp_Location.Options.Add(opt)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Inserts "All" at index 0 and then appends each location. If the lookup fails, nothing is
    ''' added, not even "All". PopulateDataGrid treats the text "All" as "no filter".
    ''' </summary>
    Sub LoadFilterLocation()
        Dim objErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
        Dim nameCollection As New ArrayList
        eBioServerLibrary.Manage.DeviceManagement.GetLocationlist(nameCollection, objErrorObj)
        If objErrorObj.Message = "" Then
            drp_FilterLocation.Items.Insert(0, "All")
            For Each name As String In nameCollection
                drp_FilterLocation.Items.Add(name)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds an optional filter condition, fetches the matching devices into a DataView and binds
    ''' that view to the grid. If the library returns no table or reports an error, the grid keeps
    ''' whatever it held before.
    ''' </summary>
    Sub PopulateDataGrid()
        Dim conditionStr As String
        Dim dv As New Data.DataView
        Dim objErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
        conditionStr = ""
        ' A single quote in the location is doubled before it is placed inside the quoted
        ' condition. For example, O'Hara becomes " DeviceLocation='O''Hara'". "All" leaves the
        ' condition empty, so every device is returned.
        If drp_FilterLocation.Text <> "All" Then
            conditionStr = " DeviceLocation='" & drp_FilterLocation.Text.Replace("'", "''") & "'"
        End If
        eBioServerLibrary.Manage.DeviceManagement.GetDeviceDetails(dv, objErrorObj, conditionStr)
        ' The upper-case columns are renamed to the names the grid uses and the names read back
        ' from selected records, such as htRecord("DeviceId") in the button handlers.
        If dv.Table IsNot Nothing Then
            dv.Table.Columns("LASTPING").ColumnName = "LastPing"
            dv.Table.Columns("DEVICEID").ColumnName = "DeviceId"
            If objErrorObj.Message = "" Then
                ' An empty or non-numeric page size fails the conversion. That exception is
                ' swallowed, so the grid keeps its current PageSize and the bind still happens.
                Try
                    grid_Devices.PageSize = txtPageSize.Text
                Catch ex As Exception

                End Try
                grid_Devices.DataSource = dv
                grid_Devices.DataBind()
            End If
        End If
    End Sub

    ''' <summary>
    ''' One grid callback handles both insert and update. A non-zero Hdn_DeviceId means update, and
    ''' zero means add. Most fields come from the form controls; only Location and ShiftType are
    ''' read from the grid record.
    ''' </summary>
    Sub InsertRecord(ByVal sender As Object, ByVal e As Obout.Grid.GridRecordEventArgs)
        Dim objErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
        Dim intRecordId As Integer
        Dim objDevice As New eBioServerLibrary.Data.Master.Device
        Dim Operation As String = ""

        objDevice.ConnectionType = drp_ConnectionType.Value
        ' Maps the direction labels shown to the user onto the stored codes in, out, altinout and
        ' inout. A label that matches none of these leaves DeviceDirection at its default value.
        If drp_DeviceDiretion.Value = "In Device" Then
            objDevice.DeviceDirection = "in"
        ElseIf drp_DeviceDiretion.Value = "Out Device" Then
            objDevice.DeviceDirection = "out"
        ElseIf drp_DeviceDiretion.Value = "Alternate In/Out Device" Then
            objDevice.DeviceDirection = "altinout"
        ElseIf drp_DeviceDiretion.Value = "System Direction(In/Out) Device" Then
            objDevice.DeviceDirection = "inout"
        End If

        objDevice.DeviceFName = Trim(txt_DeviceFName.Text)
        objDevice.DeviceSName = Trim(txt_DeviceShortName.Text)
        objDevice.TimeZone = Trim(txt_TimeZone.Text)
        objDevice.TimeOut = Trim(txt_TimeOut.Text)
        objDevice.DeviceLocation = e.Record("Location")


        ' Only the "Tcp/IP" connection type keeps the entered IP address; every other type stores
        ' an empty IP. Baud rate and COM port are stored empty in both branches.
        If objDevice.ConnectionType = "Tcp/IP" Then
            objDevice.IpAddress = Trim(txt_IpAddress.Text)
            objDevice.BaudRate = ""
            objDevice.ComPort = ""
        Else
            objDevice.IpAddress = ""
            objDevice.BaudRate = ""
            objDevice.ComPort = ""
        End If

        objDevice.SerialNumber = Trim(txt_SerialNo.Text)
        objDevice.DeviceType = e.Record("ShiftType")
        objDevice.DeviceId = Hdn_DeviceId.Value
        ' CommKey is always stored as the fixed string "0", whatever the form holds.
        objDevice.CommKey = "0"

        ' The hidden field's string is converted to an Integer here. A value of 0 marks a device
        ' that does not exist yet.
        intRecordId = objDevice.DeviceId
        If intRecordId <> 0 Then
            eBioServerLibrary.Manage.DeviceManagement.UpdateDeviceById(objDevice, objErrorObj)
            Operation = "Updated"
        Else
            eBioServerLibrary.Manage.DeviceManagement.AddDevice(intRecordId, objDevice, objErrorObj)
            Operation = "Added"
        End If

        ' The "Error" field carries the success text as well as any failure message, so the client
        ' always reads its outcome from this field.
        If objErrorObj.Message = "" Then
            e.Record("Error") = "Device " & Operation & " Successfully"
        Else
            e.Record("Error") = objErrorObj.Message
        End If
    End Sub

    ''' <summary>
    ''' Dispatches a grid-side command on the exact text of e.Record("Action"), including spaces and
    ''' case; for example, "Ip Address" and "Card Key" must match exactly. It returns True when the
    ''' action is recognised, with the outcome in "Error". It returns False for any other action and
    ''' then writes nothing. The address, key and port actions take their value from
    ''' txt_ChangeIpAddress.
    ''' </summary>
    Public Function AddDeviceCommand(ByVal sender As Object, ByVal e As Obout.Grid.GridRecordEventArgs) As Boolean
        Dim objErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
        If e.Record("Action") = "ClearAdminPrivilege" Then
            ClearAdminPrivilege(objErrorObj)
            If objErrorObj.Message = "" Then
                e.Record("Error") = "Command Added Successfully "
            Else
                e.Record("Error") = objErrorObj.Message
            End If
            Return True
        ElseIf e.Record("Action") = "ClearLogs" Then
            ClearLogs(objErrorObj)
            If objErrorObj.Message = "" Then
                e.Record("Error") = "Command Added Successfully "
            Else
                e.Record("Error") = objErrorObj.Message
            End If
            Return True
        ElseIf e.Record("Action") = "ResetTransactionStamp" Then
            ResetTranSactionStamp(objErrorObj)
            If objErrorObj.Message = "" Then
                e.Record("Error") = "Command Added Successfully "
            Else
                e.Record("Error") = objErrorObj.Message
            End If
            Return True

        ElseIf e.Record("Action") = "ResetOpStamp" Then
            ResetOpStamp(objErrorObj)
            If objErrorObj.Message = "" Then
                e.Record("Error") = "Command Added Successfully "
            Else
                e.Record("Error") = objErrorObj.Message
            End If
            Return True
        ElseIf e.Record("Action") = "Ip Address" Then
            ChangeIpAddress(objErrorObj)
            If objErrorObj.Message = "" Then
                e.Record("Error") = "Command Added Successfully "
            Else
                e.Record("Error") = objErrorObj.Message
            End If
            Return True
        ElseIf e.Record("Action") = "WebServerPort" Then
            ChangeWebServerPort(objErrorObj)
            If objErrorObj.Message = "" Then
                e.Record("Error") = "Command Added Successfully "
            Else
                e.Record("Error") = objErrorObj.Message
            End If
            Return True
        ElseIf e.Record("Action") = "WebServerIP" Then
            ChangeWebServerIP(objErrorObj)
            If objErrorObj.Message = "" Then
                e.Record("Error") = "Command Added Successfully "
            Else
                e.Record("Error") = objErrorObj.Message
            End If
            Return True
        ElseIf e.Record("Action") = "Card Key" Then
            ChangeCardKey(objErrorObj)
            If objErrorObj.Message = "" Then
                e.Record("Error") = "Command Added Successfully "
            Else
                e.Record("Error") = objErrorObj.Message
            End If
            Return True
        ElseIf e.Record("Action") = "SubNetMask" Then
            ChangeSubNetMask(objErrorObj)
            If objErrorObj.Message = "" Then
                e.Record("Error") = "Command Added Successfully "
            Else
                e.Record("Error") = objErrorObj.Message
            End If
            Return True
        ElseIf e.Record("Action") = "GateWay" Then
            ChangeGateWay(objErrorObj)
            If objErrorObj.Message = "" Then
                e.Record("Error") = "Command Added Successfully "
            Else
                e.Record("Error") = objErrorObj.Message
            End If
            Return True
        ElseIf e.Record("Action") = "RestartDevice" Then
            RestartDevice(objErrorObj)
            If objErrorObj.Message = "" Then
                e.Record("Error") = "Command Added Successfully "
            Else
                e.Record("Error") = objErrorObj.Message
            End If
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Each button handler only checks that the selection collection exists. The helper it calls
    ''' fills objErrorObj, and ShowMessage turns that into a browser alert.
    ''' </summary>
    Sub btn_ClearAdminPrivilege_onserverclick(ByVal sender As Object, ByVal e As System.EventArgs)
        If grid_Devices.SelectedRecords IsNot Nothing Then
            Dim objErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
            ClearAdminPrivilege(objErrorObj)
            ShowMessage(objErrorObj)
        End If
    End Sub
    Sub btn_ClearLogsFromDevice_onserverclick(ByVal sender As Object, ByVal e As System.EventArgs)
        If grid_Devices.SelectedRecords IsNot Nothing Then
            Dim objErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
            ClearLogs(objErrorObj)
            ShowMessage(objErrorObj)
        End If
    End Sub

    Sub btn_ResetTransactionStamp_onserverclick(ByVal sender As Object, ByVal e As System.EventArgs)
        If grid_Devices.SelectedRecords IsNot Nothing Then
            Dim objErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
            ResetTranSactionStamp(objErrorObj)
            ShowMessage(objErrorObj)
        End If
    End Sub
    ''' <summary>
    ''' Joins the ids, serial numbers and short names of all selected devices, with a comma after
    ''' each value. For example, devices 3 and 7 give DeviceId=3,7, and the other two lists follow
    ''' the same pattern. The user is then redirected to UploadUsersToDevice.aspx with these lists
    ''' in the query string.
    ''' </summary>
    Sub btn_UploadUsersToDevice_onserverclick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim DeviceId As String = ""
        Dim SerialNo As String = ""
        Dim DeviceName As String = ""
        Dim Url As String
        Dim htRecord As Hashtable
        If grid_Devices.SelectedRecords IsNot Nothing Then
            For Each htRecord In grid_Devices.SelectedRecords
                DeviceId = DeviceId + htRecord("DeviceId") + ","
                SerialNo = SerialNo + htRecord("SerialNumber") + ","
                DeviceName = DeviceName + htRecord("DeviceSName") + ","

            Next
            Url = "UploadUsersToDevice.aspx?DeviceId=" + DeviceId + "&SerialNumber=" + SerialNo + "&DeviceName=" + DeviceName
            Response.Redirect(Url)
        End If
    End Sub
    Sub btn_RestartDevice_onserverclick(ByVal sender As Object, ByVal e As System.EventArgs)
        If grid_Devices.SelectedRecords IsNot Nothing Then
            Dim objErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
            RestartDevice(objErrorObj)
            ShowMessage(objErrorObj)
        End If
    End Sub

    Sub btn_ResetOpStamp_onserverclick(ByVal sender As Object, ByVal e As System.EventArgs)
        If grid_Devices.SelectedRecords IsNot Nothing Then
            Dim objErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
            ResetOpStamp(objErrorObj)
            ShowMessage(objErrorObj)
        End If
    End Sub


    ''' <summary>
    ''' An empty error message becomes a fixed success text; otherwise the library's message is
    ''' shown as it stands. The script is registered under the fixed key "regJSval". ASP.NET
    ''' registers only one startup script per key per request, so each postback shows at most one
    ''' alert.
    ''' </summary>
    Sub ShowMessage(ByVal objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)
        Dim strMsg, newJavaScriptCode As String
        If objErrorObj.Message = "" Then
            strMsg = "Command Added Succesfully."
        Else
            strMsg = objErrorObj.Message
        End If
        newJavaScriptCode = "<script language=JavaScript> alert('" & strMsg & "'); </script>"
        Page.RegisterStartupScript("regJSval", newJavaScriptCode)
    End Sub

    ''' <summary>
    ''' The id to delete comes from Hdn_DeviceId, not from e.Record. The client must therefore set
    ''' that hidden field before the delete callback runs.
    ''' </summary>
    Sub DeleteRecord(ByVal sender As Object, ByVal e As Obout.Grid.GridRecordEventArgs)
        Dim intRecordId As Integer
        Dim objErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
        intRecordId = Hdn_DeviceId.Value

        eBioServerLibrary.Manage.DeviceManagement.DeleteDeviceById(intRecordId, objErrorObj)
        If objErrorObj.Message <> "" Then
            e.Record("Error") = objErrorObj.Message
        Else
            e.Record("Error") = "Device deleted successfully."

        End If
    End Sub


    ''' <summary>
    ''' Re-queries the devices using the filter location that is currently selected, then rebinds
    ''' the grid.
    ''' </summary>
    Sub RebindGrid(ByVal sender As Object, ByVal e As EventArgs)
        PopulateDataGrid()
    End Sub

    ''' <summary>
    ''' Unlike the other helpers, this one queues a command only for the first selected record, and
    ''' its command text is empty. The command is identified by its title and type.
    ''' </summary>
    Sub ClearAdminPrivilege(ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)
        Dim strCurrentDate As String
        Dim strLastUpdateDate As String
        Dim objDeviceCommand As New eBioServerLibrary.Data.Master.DeviceCommand
        ' The timestamp has minute precision and a 24-hour clock. The fixed "1900-01-01" string is
        ' passed as the last-update value, and every command helper does the same.
        strCurrentDate = Now.ToString(format:="yyyy-MM-dd HH:mm")
        strLastUpdateDate = "1900-01-01"
        Dim strSerialNumber As String = CType(grid_Devices.SelectedRecords(0), Hashtable)("SerialNumber")
        objDeviceCommand.Title = "Clear Admin Privilege"
        objDeviceCommand.DeviceCommand = ""
        objDeviceCommand.Type = "Clear Admin Privilege"
        eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(strSerialNumber, objDeviceCommand, strCurrentDate, strLastUpdateDate, objErrorObj)
    End Sub

    ''' <summary>
    ''' Queues one command for each selected row. Each command text ends with a line feed, which is
    ''' why the value-taking helpers reject input that contains line breaks. The same ErrorObj is
    ''' passed to every call, so the message reported afterwards is what the calls left in it, not a
    ''' per-device result.
    ''' </summary>
    Sub ClearLogs(ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)
        Dim strCurrentDate As String
        Dim strLastUpdateDate As String
        Dim objDeviceCommand As eBioServerLibrary.Data.Master.DeviceCommand
        Dim htRecord As Hashtable
        Dim strSerialNumber As String
        For Each htRecord In grid_Devices.SelectedRecords
            objDeviceCommand = New eBioServerLibrary.Data.Master.DeviceCommand
            strCurrentDate = Now.ToString(format:="yyyy-MM-dd HH:mm")
            strLastUpdateDate = "1900-01-01"
            strSerialNumber = htRecord("SerialNumber")
            objDeviceCommand.Title = "Clear Logs"
            objDeviceCommand.DeviceCommand = "C:UniqueId:CLEAR LOG" & vbLf
            objDeviceCommand.Type = "Clear Logs"
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(strSerialNumber, objDeviceCommand, strCurrentDate, strLastUpdateDate, objErrorObj)
        Next


    End Sub
    ''' <summary>
    ''' Follows the same per-row pattern as ClearLogs, with the REBOOT command text.
    ''' </summary>
    Sub RestartDevice(ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)
        Dim strCurrentDate As String
        Dim strLastUpdateDate As String
        Dim objDeviceCommand As eBioServerLibrary.Data.Master.DeviceCommand
        Dim htRecord As Hashtable
        Dim strSerialNumber As String
        For Each htRecord In grid_Devices.SelectedRecords
            objDeviceCommand = New eBioServerLibrary.Data.Master.DeviceCommand
            strCurrentDate = Now.ToString(format:="yyyy-MM-dd HH:mm")
            strLastUpdateDate = "1900-01-01"
            strSerialNumber = htRecord("SerialNumber")
            objDeviceCommand.Title = "REBOOT"
            objDeviceCommand.DeviceCommand = "C:UniqueId:REBOOT" & vbLf
            objDeviceCommand.Type = "REBOOT"
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(strSerialNumber, objDeviceCommand, strCurrentDate, strLastUpdateDate, objErrorObj)
        Next

    End Sub

    ''' <summary>
    ''' For each device, this queues a CHECK command and, if that succeeds, sets the stored op stamp
    ''' for that serial number to "0".
    ''' </summary>
    Sub ResetOpStamp(ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)
        Dim strCurrentDate As String
        Dim strLastUpdateDate As String
        Dim objDeviceCommand As eBioServerLibrary.Data.Master.DeviceCommand
        Dim htRecord As Hashtable
        Dim strSerialNumber As String
        Dim strOPStampValue As String
        For Each htRecord In grid_Devices.SelectedRecords
            objDeviceCommand = New eBioServerLibrary.Data.Master.DeviceCommand
            strCurrentDate = Now.ToString(format:="yyyy-MM-dd HH:mm")
            strLastUpdateDate = "1900-01-01"
            strSerialNumber = htRecord("SerialNumber")
            objDeviceCommand.Title = "Reset OpStamp"
            objDeviceCommand.DeviceCommand = "C:UniqueId:CHECK" & vbLf
            objDeviceCommand.Type = "Reset OpStamp"
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(strSerialNumber, objDeviceCommand, strCurrentDate, strLastUpdateDate, objErrorObj)
            If objErrorObj.Message = "" Then
                strOPStampValue = "0"
                ' Because objErrorObj is ByRef, assigning a new object here also replaces the
                ' caller's object. The stamp update starts with an empty message, and the caller
                ' reports the result of the last step that ran.
                objErrorObj = New eBioServerLibrary.Data.Common.ErrorObj
                eBioServerLibrary.Manage.DeviceManagement.UpdateDeviceOpStampBySerialNumber(strSerialNumber, strOPStampValue, objErrorObj)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Works the same way as ResetOpStamp, but the stamp that is reset to "0" is the transaction
    ''' stamp.
    ''' </summary>
    Sub ResetTranSactionStamp(ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)
        Dim strCurrentDate As String
        Dim strLastUpdateDate As String
        Dim objDeviceCommand As eBioServerLibrary.Data.Master.DeviceCommand
        Dim htRecord As Hashtable
        Dim strSerialNumber As String
        Dim strTransactionStampValue As String
        For Each htRecord In grid_Devices.SelectedRecords
            objDeviceCommand = New eBioServerLibrary.Data.Master.DeviceCommand
            strCurrentDate = Now.ToString(format:="yyyy-MM-dd HH:mm")
            strLastUpdateDate = "1900-01-01"
            strSerialNumber = htRecord("SerialNumber")
            objDeviceCommand.Title = "Reset Transaction Stamp"
            objDeviceCommand.DeviceCommand = "C:UniqueId:CHECK" & vbLf
            objDeviceCommand.Type = "Reset Transaction Stamp"
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(strSerialNumber, objDeviceCommand, strCurrentDate, strLastUpdateDate, objErrorObj)
            If objErrorObj.Message = "" Then
                strTransactionStampValue = "0"
                objErrorObj = New eBioServerLibrary.Data.Common.ErrorObj
                eBioServerLibrary.Manage.DeviceManagement.UpdateDeviceTransactionStampBySerialNumber(strSerialNumber, strTransactionStampValue, objErrorObj)
            End If
        Next

    End Sub

    ''' <summary>
    ''' The input is validated before any command is built, so an empty or multi-line value exits
    ''' with a message and queues nothing. The card key is trimmed. The address and port helpers
    ''' below pass the raw text instead.
    ''' </summary>
    Sub ChangeCardKey(ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)
        Dim strCardKey As String
        Dim strCurrentDate As String
        Dim strLastUpdateDate As String
        Dim objDeviceCommand As eBioServerLibrary.Data.Master.DeviceCommand
        Dim htRecord As Hashtable
        Dim strSerialNumber As String
        For Each htRecord In grid_Devices.SelectedRecords
            If Trim(txt_ChangeIpAddress.Text) = "" Then
                objErrorObj.Message = "Please Enter The Card Key. "
                Exit Sub
            ElseIf HasLineBreak(txt_ChangeIpAddress.Text) Then
                objErrorObj.Message = "Please Enter The Card Key On A Single Line. "
                Exit Sub
            Else
                strCardKey = Trim(txt_ChangeIpAddress.Text)
            End If
            objDeviceCommand = New eBioServerLibrary.Data.Master.DeviceCommand
            strCurrentDate = Now.ToString(format:="yyyy-MM-dd HH:mm")
            strLastUpdateDate = "1900-01-01"
            strSerialNumber = htRecord("SerialNumber")
            objDeviceCommand.Title = "Change CardKey"
            objDeviceCommand.DeviceCommand = "C:UniqueId:SET OPTION CardKey=" & strCardKey & vbLf
            objDeviceCommand.Type = "Change CardKey"
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(strSerialNumber, objDeviceCommand, strCurrentDate, strLastUpdateDate, objErrorObj)
        Next
    End Sub

    Sub ChangeIpAddress(ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)
        Dim strIpAddress As String
        Dim intDeviceId As Integer
        Dim strCurrentDate As String
        Dim strLastUpdateDate As String
        Dim objDeviceCommand As eBioServerLibrary.Data.Master.DeviceCommand
        Dim htRecord As Hashtable
        Dim strSerialNumber As String
        For Each htRecord In grid_Devices.SelectedRecords
            If Trim(txt_ChangeIpAddress.Text) = "" Then
                objErrorObj.Message = "Please Enter New IpAddress. "
                Exit Sub
            ElseIf HasLineBreak(txt_ChangeIpAddress.Text) Then
                objErrorObj.Message = "Please Enter New IpAddress On A Single Line. "
                Exit Sub
            Else
                strIpAddress = txt_ChangeIpAddress.Text
            End If
            objDeviceCommand = New eBioServerLibrary.Data.Master.DeviceCommand
            strCurrentDate = Now.ToString(format:="yyyy-MM-dd HH:mm")
            strLastUpdateDate = "1900-01-01"
            strSerialNumber = htRecord("SerialNumber")
            ' The record's DeviceId is converted to an Integer for the stored-IP update further
            ' down.
            intDeviceId = htRecord("DeviceId")
            objDeviceCommand.Title = "Change IpAddress"
            objDeviceCommand.DeviceCommand = "C:UniqueId:SET OPTION IPAddress=" & strIpAddress & vbLf
            objDeviceCommand.Type = "Change IpAddress"
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(strSerialNumber, objDeviceCommand, strCurrentDate, strLastUpdateDate, objErrorObj)
            If objErrorObj.Message = "" Then
                ' A fresh ErrorObj keeps the update's result apart from the queue call. Because
                ' the parameter is ByRef, the caller sees the update's outcome.
                objErrorObj = New eBioServerLibrary.Data.Common.ErrorObj
                eBioServerLibrary.Manage.DeviceManagement.UpdateDeviceIpAddressById(strIpAddress, intDeviceId, objErrorObj)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Unlike ChangeIpAddress, this only queues the WebServerIP command; no stored device field is
    ''' changed here.
    ''' </summary>
    Sub ChangeWebServerIP(ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)

        Dim strIpAddress As String
        Dim intDeviceId As Integer
        Dim strCurrentDate As String
        Dim strLastUpdateDate As String
        Dim objDeviceCommand As eBioServerLibrary.Data.Master.DeviceCommand
        Dim htRecord As Hashtable
        Dim strSerialNumber As String
        For Each htRecord In grid_Devices.SelectedRecords
            If Trim(txt_ChangeIpAddress.Text) = "" Then
                objErrorObj.Message = "Please Enter New WebServerIP. "
                Exit Sub
            ElseIf HasLineBreak(txt_ChangeIpAddress.Text) Then
                objErrorObj.Message = "Please Enter New WebServerIP On A Single Line. "
                Exit Sub
            Else
                strIpAddress = txt_ChangeIpAddress.Text
            End If
            objDeviceCommand = New eBioServerLibrary.Data.Master.DeviceCommand
            strCurrentDate = Now.ToString(format:="yyyy-MM-dd HH:mm")
            strLastUpdateDate = "1900-01-01"
            strSerialNumber = htRecord("SerialNumber")
            intDeviceId = htRecord("DeviceId")
            objDeviceCommand.Title = "Change WebServerIP"
            objDeviceCommand.DeviceCommand = "C:UniqueId:SET OPTION WebServerIP=" & strIpAddress & vbLf
            objDeviceCommand.Type = "Change WebServerIP"
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(strSerialNumber, objDeviceCommand, strCurrentDate, strLastUpdateDate, objErrorObj)
        Next
    End Sub
    ''' <summary>
    ''' Queues a WebServerPort command for each device with the untrimmed text. For example, 8080
    ''' gives "C:UniqueId:SET OPTION WebServerPort=8080" followed by a line feed.
    ''' </summary>
    Sub ChangeWebServerPort(ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)

        Dim strWebServerPort As String
        Dim intDeviceId As Integer
        Dim strCurrentDate As String
        Dim strLastUpdateDate As String
        Dim objDeviceCommand As eBioServerLibrary.Data.Master.DeviceCommand
        Dim htRecord As Hashtable
        Dim strSerialNumber As String
        For Each htRecord In grid_Devices.SelectedRecords
            If Trim(txt_ChangeIpAddress.Text) = "" Then
                objErrorObj.Message = "Please Enter New WebServerPort. "
                Exit Sub
            ElseIf HasLineBreak(txt_ChangeIpAddress.Text) Then
                objErrorObj.Message = "Please Enter New WebServerPort On A Single Line. "
                Exit Sub
            Else
                strWebServerPort = txt_ChangeIpAddress.Text
            End If
            objDeviceCommand = New eBioServerLibrary.Data.Master.DeviceCommand
            strCurrentDate = Now.ToString(format:="yyyy-MM-dd HH:mm")
            strLastUpdateDate = "1900-01-01"
            strSerialNumber = htRecord("SerialNumber")
            intDeviceId = htRecord("DeviceId")
            objDeviceCommand.Title = "Change WebServerPort"
            objDeviceCommand.DeviceCommand = "C:UniqueId:SET OPTION WebServerPort=" & strWebServerPort & vbLf
            objDeviceCommand.Type = "Change WebServerPort"
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(strSerialNumber, objDeviceCommand, strCurrentDate, strLastUpdateDate, objErrorObj)
        Next
    End Sub

    ''' <summary>
    ''' The gateway value is sent under the GATEIPAddress option name, not under a name that matches
    ''' the title.
    ''' </summary>
    Sub ChangeGateWay(ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)
        Dim strGateWay As String
        Dim strCurrentDate As String
        Dim strLastUpdateDate As String
        Dim objDeviceCommand As eBioServerLibrary.Data.Master.DeviceCommand
        Dim htRecord As Hashtable
        Dim strSerialNumber As String
        For Each htRecord In grid_Devices.SelectedRecords
            If Trim(txt_ChangeIpAddress.Text) = "" Then
                objErrorObj.Message = "Please Enter GateWay. "
                Exit Sub
            ElseIf HasLineBreak(txt_ChangeIpAddress.Text) Then
                objErrorObj.Message = "Please Enter GateWay On A Single Line. "
                Exit Sub
            Else
                strGateWay = txt_ChangeIpAddress.Text
            End If
            objDeviceCommand = New eBioServerLibrary.Data.Master.DeviceCommand
            strCurrentDate = Now.ToString(format:="yyyy-MM-dd HH:mm")
            strLastUpdateDate = "1900-01-01"
            strSerialNumber = htRecord("SerialNumber")
            objDeviceCommand.Title = "Change GateWay"
            objDeviceCommand.DeviceCommand = "C:UniqueId:SET OPTION GATEIPAddress=" & strGateWay & vbLf
            objDeviceCommand.Type = "Change GateWay"
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(strSerialNumber, objDeviceCommand, strCurrentDate, strLastUpdateDate, objErrorObj)
        Next
    End Sub

    ''' <summary>
    ''' The value is sent under the NetMask option name. This button path selects it with
    ''' "SubnetMask", while the grid path uses "SubNetMask"; each path matches only its own
    ''' spelling.
    ''' </summary>
    Sub ChangeSubNetMask(ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)
        Dim strSubNetMask As String
        Dim strCurrentDate As String
        Dim strLastUpdateDate As String
        Dim objDeviceCommand As eBioServerLibrary.Data.Master.DeviceCommand
        Dim htRecord As Hashtable
        Dim strSerialNumber As String
        For Each htRecord In grid_Devices.SelectedRecords
            If Trim(txt_ChangeIpAddress.Text) = "" Then
                objErrorObj.Message = "Please Enter SubNetMask. "
                Exit Sub
            ElseIf HasLineBreak(txt_ChangeIpAddress.Text) Then
                objErrorObj.Message = "Please Enter SubNetMask On A Single Line. "
                Exit Sub
            Else
                strSubNetMask = txt_ChangeIpAddress.Text
            End If
            objDeviceCommand = New eBioServerLibrary.Data.Master.DeviceCommand
            strCurrentDate = Now.ToString(format:="yyyy-MM-dd HH:mm")
            strLastUpdateDate = "1900-01-01"
            strSerialNumber = htRecord("SerialNumber")
            objDeviceCommand.Title = "Change SubNetMask"
            objDeviceCommand.DeviceCommand = "C:UniqueId:SET OPTION NetMask=" & strSubNetMask & vbLf
            objDeviceCommand.Type = "Change SubNetMask"
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(strSerialNumber, objDeviceCommand, strCurrentDate, strLastUpdateDate, objErrorObj)
        Next
    End Sub

    ''' <summary>
    ''' hdn_DeviceComm selects which setting the shared text box applies to. The label text is set
    ''' to match that setting before the helper runs, and the helper's result is then shown as an
    ''' alert.
    ''' </summary>
    Protected Sub btn_SaveChange_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_SaveChange.Click
        If grid_Devices.SelectedRecords IsNot Nothing Then
            Dim objErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
            If (hdn_DeviceComm.Value = "Ip Address") Then
                lbl_ChangeName.Text = "Ip Address"
                ChangeIpAddress(objErrorObj)
            ElseIf (hdn_DeviceComm.Value = "SubnetMask") Then
                lbl_ChangeName.Text = "SubnetMask"
                ChangeSubNetMask(objErrorObj)
            ElseIf (hdn_DeviceComm.Value = "Card Key") Then
                lbl_ChangeName.Text = "Card Key"
                ChangeCardKey(objErrorObj)
            ElseIf (hdn_DeviceComm.Value = "GateWay") Then
                lbl_ChangeName.Text = "GateWay"
                ChangeGateWay(objErrorObj)
            ElseIf (hdn_DeviceComm.Value = "WebServerIP") Then
                lbl_ChangeName.Text = "WebServerIP"
                ChangeWebServerIP(objErrorObj)
            ElseIf (hdn_DeviceComm.Value = "WebServerPort") Then
                lbl_ChangeName.Text = "WebServerPort"
                ChangeWebServerPort(objErrorObj)
            End If
            ShowMessage(objErrorObj)
        End If
    End Sub
    ''' <summary>
    ''' Changing the filter re-queries the devices with the newly selected location and rebinds the
    ''' grid.
    ''' </summary>
    Protected Sub drp_FilterLocation_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles drp_FilterLocation.SelectedIndexChanged
        PopulateDataGrid()
    End Sub

    ''' <summary>
    ''' Returns True when a CR or LF appears anywhere in the value, and False for Nothing or
    ''' single-line text. For example, "a" &amp; vbLf &amp; "b" gives True.
    ''' </summary>
    Private Function HasLineBreak(ByVal value As String) As Boolean
        Return value IsNot Nothing AndAlso value.IndexOfAny(New Char() {ControlChars.Cr, ControlChars.Lf}) >= 0
    End Function

End Class
