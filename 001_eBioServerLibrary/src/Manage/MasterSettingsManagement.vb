' Reads and writes the single-row MasterSettings table, which holds attendance, shift, backup,
' photo-path, memo and licensing settings, and works out licensing state from it. Most public
' methods open the connection with setupDB, run one OleDb command and release it with UnloadDB in
' a Finally block. They report failures through a ByRef ErrorObj rather than throwing.
' GetMasterSettingsDetails is the hub: it loads the row, decrypts the stored license record, fills
' gaps through GetActivationCode and GetLicenseKey, checks the key with ValidateLicense and writes
' the merged result back through SaveLicenseKey. DBTypeCode chooses between activation kept in
' .lic files beside the application (code "319") and activation derived from the database server's
' machine name (other codes).
Imports System.Data.OleDb
Imports eBioServerLibrary.Utilities.CommonFunctions
Imports eBioServerLibrary.Utilities.CommonMessages
Imports eBioServerLibrary.Data.Admin
Imports eBioServerLibrary.Data.Admin.MasterSettings
Imports eBioServerLibrary.Data.Common
Imports System.Management
Imports eBioServerLibrary.Utilities

Namespace Manage


    ''' <summary>
    ''' Every member is Shared, so the class keeps no instance state, and each operation wraps its
    ''' own setupDB and UnloadDB pair around its commands.
    ''' </summary>
    Public Class MasterSettingsManagement
        Inherits DatabaseConnection

        'Function for Getting Master Settings Details
        Public Shared Sub GetMasterSettingsDetails(ByRef objMasterSettings As eBioServerLibrary.Data.Admin.MasterSettings, _
                                                   ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
            ' Builds a new settings object from the stored row, then reconciles the licensing
            ' fields with the machine or server, validates them and saves the result back, so
            ' reading settings also writes the license record.
            Dim objDataReader As OleDbDataReader
            Dim objCommand As OleDbCommand
            Dim strServerName As String
            Try
                ' Message is cleared before any work so the caller can test it for "" afterwards;
                ' this needs the caller to pass a non-null ErrorObj.
                objError.Message = ""
                setupDB()
                objCommand = New OleDbCommand
                objCommand.CommandText = "select * from MasterSettings"
                objDataReader = MyExecuteReader(objCommand)
                ' Only the first row is used; if the table is empty, objMasterSettings is left
                ' exactly as the caller passed it and no license work runs.
                If objDataReader.Read = True Then
                    objMasterSettings = New eBioServerLibrary.Data.Admin.MasterSettings
                    ' DatabaseType is the OleDb provider name of the open connection, not a value
                    ' from the table.
                    objMasterSettings.DatabaseType = objOLEConnection.Provider
                    objMasterSettings.IsAlphaNumericEmployeeCode = objDataReader("IsAlphaNumericEmployeeCode")
                    objMasterSettings.IsAutoClearLogs = objDataReader("IsAutoClearLogs")
                    objMasterSettings.IsEmpCodeAndEmpCodeInDeviceIsSame = objDataReader("IsDeviceCodeSame")
                    objMasterSettings.IsFixedShift = objDataReader("IsFixedShift")
                    objMasterSettings.shiftBeginTime = objDataReader("ShiftBeginTime")
                    objMasterSettings.shiftEndTime = objDataReader("ShiftEndTime")
                    objMasterSettings.ExtraHourShiftExpires = CInt(objDataReader("ExtraHourShiftExpires"))
                    objMasterSettings.AttendanceYearStartDate = objDataReader("AttendanceYearStartDate")
                    objMasterSettings.AttendanceYearStartMonth = objDataReader("AttendanceYearStartMonth")
                    objMasterSettings.PunchBeginDuration = CInt(objDataReader("PunchBeginDuration"))
                    objMasterSettings.MemoAbsentSubject = objDataReader("MemoAbsentSubject")
                    objMasterSettings.MemoLateEarlySubject = objDataReader("MemoLateEarlySubject")
                    objMasterSettings.MemoSignature = objDataReader("MemoSignature")
                    objMasterSettings.MemoMissedPunchSubject = objDataReader("MemoMissedPunchSubject")
                    objMasterSettings.MemoHalfDayForLateEarlySubject = objDataReader("MemoHalfDayForLateEarlySubject")
                    objMasterSettings.MemoAbsentText = objDataReader("MemoAbsentText")
                    objMasterSettings.MemoLateEarlyText = objDataReader("MemoLateEarlyText")
                    objMasterSettings.MemoMissedPunchText = objDataReader("MemoMissedPunchText")
                    objMasterSettings.MemoHalfDayForLateEarlyText = objDataReader("MemoHalfDayForLateEarlyText")
                    ' The LiecenceKey column may be null; it then becomes an empty string before
                    ' it reaches Encryption64.Decrypt below.
                    If Not IsDBNull(objDataReader("LiecenceKey")) = True Then
                        objMasterSettings.LiecenecKey = objDataReader("LiecenceKey")
                    Else
                        objMasterSettings.LiecenecKey = ""
                    End If
                    objMasterSettings.MinDiffBetweenTwoPunch = objDataReader("MinDiffBetweenTwoPunch")
                    objMasterSettings.Version = objDataReader("Version")
                    ' Flags stored as integers are read as zero meaning False and any other value,
                    ' including the -1 that CInt(True) writes, meaning True.
                    If CInt(objDataReader("IsAutoBackUp")) = 0 Then
                        objMasterSettings.IsAutoBackUp = False
                    Else : objMasterSettings.IsAutoBackUp = True
                    End If
                    objMasterSettings.BackUpdays = objDataReader("BackUpdays")
                    objMasterSettings.AutoBackuppath = objDataReader("AutoBackuppath")
                    If CInt(objDataReader("IsAutoShift")) = 0 Then
                        objMasterSettings.IsAutoShift = False
                    Else : objMasterSettings.IsAutoShift = True
                    End If
                    objMasterSettings.EmployeePhotoPath = objDataReader("EmployeePhotoPath")
                    objMasterSettings.VisitorPhotoPath = objDataReader("VisitorPhotoPath")
                    objMasterSettings.VisitorFingerPrintPath = objDataReader("VisitorFingerPrintPath")
                    ' A LastBackUpDate that CDate cannot convert, such as a null, is given a fixed
                    ' placeholder date in memory while SaveLastBackupDate stamps today's date into
                    ' the table; that call also resets objError.Message.
                    Try
                        objMasterSettings.LastBackUpDate = CDate(objDataReader("LastBackUpDate"))
                    Catch ex As Exception
                        objMasterSettings.LastBackUpDate = "1900-01-01"
                        SaveLastBackupDate(objError)
                    End Try

                    ' These are the fallback licensing values kept when no stored record can be
                    ' parsed: a 200-employee, 5-device limit, an expiry of today and status "Not
                    ' Blocked".
                    objMasterSettings.ActivationCode = ""
                    objMasterSettings.License = ""
                    objMasterSettings.LastWebCheckDate = "1900-01-01"
                    objMasterSettings.WebURL = "http://www.attendance.example/WebService.asmx"
                    objMasterSettings.ExpiryDate = Microsoft.VisualBasic.Now.ToString("yyyy-MM-dd")
                    objMasterSettings.WebCheckDays = "15"
                    objMasterSettings.IsValidLicense = False
                    objMasterSettings.LEmployees = 200
                    objMasterSettings.LDevices = 5
                    objMasterSettings.LicenseStatus = "Not Blocked"
                    strServerName = ""
                    ' Only the "789" and "123" database codes look up a server name, and for them
                    ' automatic backup is forced off in the returned object whatever the stored
                    ' flag says; every other code leaves ServerName empty.
                    If DBTypeCode = "789" Or DBTypeCode = "123" Then

                        strServerName = GetServerName()
                        objMasterSettings.IsAutoBackUp = False

                        If DBTypeCode = "789" Then
                            objMasterSettings.DBType = "MS SQL Server"
                        Else : objMasterSettings.DBType = "Oracle"
                        End If
                    End If
                    objMasterSettings.ServerName = strServerName
                    ' The decrypted text is a semicolon-separated record in the order
                    ' SaveLicenseKey writes it: activation code, license, server name, last web
                    ' check date, web URL, expiry date, web check days and status.
                    LicenseKey = Encryption64.Decrypt(objMasterSettings.LiecenecKey, "ENCRYPTION_KEY")
                    If LicenseKey <> "" Then
                        ' Parsing stops at the first missing field: with fewer than eight parts
                        ' the index error is swallowed, so fields before it keep their parsed
                        ' values and later ones keep the fallbacks set above.
                        Try
                            Dim Xlic As Array = LicenseKey.Split(";")
                            objMasterSettings.ActivationCode = Xlic(0)
                            objMasterSettings.License = Xlic(1)
                            objMasterSettings.ServerName = Xlic(2)
                            objMasterSettings.LastWebCheckDate = Xlic(3)
                            objMasterSettings.WebURL = Xlic(4)
                            objMasterSettings.ExpiryDate = Xlic(5)
                            objMasterSettings.WebCheckDays = Xlic(6)

                            ' A stored server name that differs from the current one discards the
                            ' stored activation code so a new one is generated below. Under "319"
                            ' both names are empty, because SaveLicenseKey stores an empty server
                            ' field there.
                            If strServerName <> objMasterSettings.ServerName Then

                                objMasterSettings.ActivationCode = ""
                                objMasterSettings.ServerName = strServerName
                            End If
                            objMasterSettings.LicenseStatus = Xlic(7)
                        Catch ex As Exception

                        End Try


                    End If
                    ' An empty activation code, after a server mismatch or under the "319" format
                    ' whose leading fields are stored empty, is regenerated, and the expiry is
                    ' reset to seven days after the date held in the code.
                    If objMasterSettings.ActivationCode = "" Then
                        objMasterSettings.ActivationCode = GetActivationCode()


                        ' "0" means no code could be produced, which skips the date step; CDbl
                        ' throws on a non-numeric code read from a file, and the outer Catch then
                        ' ends the whole load.
                        If CDbl(objMasterSettings.ActivationCode) <> 0 Then

                            ' This inverts GetActivationCode: subtracting the offset 1234567899
                            ' restores the digit string of yyyyMMdd followed by a digit sum, and
                            ' its first eight characters are parsed as year, month and day.
                            Dim strDate As String = (CLng(objMasterSettings.ActivationCode) - 1234567899).ToString
                            strDate = strDate.Substring(0, 8)
                            Dim d1 As Date = CDate(strDate.Substring(0, 4) & "-" & strDate.Substring(4, 2) & "-" & strDate.Substring(6, 2))

                            'Actual Date + 7 days 
                            objMasterSettings.ExpiryDate = DateAdd(DateInterval.Day, 7, d1).ToString("yyyy-MM-dd")
                        End If


                    End If
                    If objMasterSettings.License = "" Then

                        ' ActivationCode is passed ByRef, so under "319" GetLicenseKey's
                        ' replacement code is copied back into the property when the call returns.
                        objMasterSettings.License = GetLicenseKey(objMasterSettings.ActivationCode)

                    End If
                    ' When the key passes, ValidateLicense also writes the employee and device
                    ' limits into LEmployees and LDevices; otherwise the defaults of 200 and 5
                    ' remain.
                    objMasterSettings.IsValidLicense = ValidateLicense(objMasterSettings.License, objMasterSettings.ActivationCode, objMasterSettings.LEmployees, objMasterSettings.LDevices)
                    ' A "Blocked" status from the stored record overrides any valid key and
                    ' restores the default limits.
                    If objMasterSettings.LicenseStatus = "Blocked" Then
                        objMasterSettings.IsValidLicense = False
                        objMasterSettings.LDevices = 5
                        objMasterSettings.LEmployees = 200
                    End If
                    ' The merged state is written back on every load that found a row; under "319"
                    ' this also rewrites the license file.
                    SaveLicenseKey(objMasterSettings)
                End If
            Catch ex As Exception
                ' A new ErrorObj reaches the caller through the ByRef parameter, while the partly
                ' filled settings object is still returned.
                objError = New eBioServerLibrary.Data.Common.ErrorObj
                objError.Message = ex.Message
            Finally
                UnloadDB(False)
            End Try
        End Sub

        Public Shared Sub GetLicenseInfo(ByRef dsSet As DataSet, _
                                         ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
            Dim objCommand As OleDbCommand

            Try

                ' Both tables are added to the caller's DataSet by name; if the DataSet already
                ' holds tables with these names, Add throws and the error is reported in objError.
                dsSet.Tables.Add("Companies")
                dsSet.Tables.Add("Devices")
                objError.Message = ""
                setupDB()
                objCommand = New OleDbCommand
                ' Each company row gets an EmployeeCount column from a correlated subquery that
                ' counts employees with its CompanyId, so companies with no employees show 0.
                objCommand.CommandText = "SELECT Companies.*, (SELECT COUNT(1) FROM employees WHERE Employees.CompanyId = Companies.CompanyId) AS EmployeeCount FROM Companies"
                MyTableFill(objCommand, dsSet.Tables("Companies"))
                ' The same command object is reused with new text, and the Devices table is loaded
                ' whole.
                objCommand.CommandText = "SELECT * FROM Devices "
                MyTableFill(objCommand, dsSet.Tables("Devices"))

            Catch ex As Exception
                objError = New eBioServerLibrary.Data.Common.ErrorObj
                objError.Message = ex.Message
            Finally
                UnloadDB(False)
            End Try

        End Sub
        Public Shared Sub SaveLastBackupDate(ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
            Dim objDataReader As OleDbDataReader
            Dim objCommand As OleDbCommand

            Try
                objError.Message = ""
                setupDB()
                objCommand = New OleDbCommand
                ' The current local date is written as a yyyy-MM-dd text literal into every row of
                ' MasterSettings.
                objCommand.CommandText = "Update MasterSettings set LastBackUpDate='" & Microsoft.VisualBasic.Now.ToString("yyyy-MM-dd") & "'"
                objDataReader = MyExecuteReader(objCommand)


            Catch ex As Exception
                objError = New eBioServerLibrary.Data.Common.ErrorObj
                objError.Message = ex.Message
            Finally
                UnloadDB(False)
            End Try
        End Sub


        Public Shared Sub SaveCField(ByVal FieldName As String, ByVal Fieldvalue As String, _
                      ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
            Dim objDataReader As OleDbDataReader
            Dim objCommand As OleDbCommand

            Try
                objError.Message = ""
                setupDB()
                objCommand = New OleDbCommand
                ' The 1=0 condition returns no rows but still exposes the table's column names,
                ' which serve as the list of allowed values for FieldName.
                objCommand.CommandText = "select * from MasterSettings where 1=0"
                objDataReader = MyExecuteReader(objCommand)
                Dim strColumnName As String = ""
                For intField As Integer = 0 To objDataReader.FieldCount - 1
                    ' Matching ignores case and surrounding spaces, and the UPDATE uses the column
                    ' name as the table spells it, not the caller's text.
                    If String.Equals(objDataReader.GetName(intField), Trim(FieldName), StringComparison.OrdinalIgnoreCase) Then
                        strColumnName = objDataReader.GetName(intField)
                        Exit For
                    End If
                Next
                objDataReader.Close()
                If strColumnName = "" Then
                    ' An unknown name is raised here and turned into an objError message by the
                    ' Catch below, so no update runs.
                    Throw New ArgumentException("Unknown field name: " & FieldName)
                End If
                objCommand = New OleDbCommand
                ' Only the value travels as a parameter; with no WHERE clause every row is
                ' updated, which fits the single-row use of this table.
                objCommand.CommandText = "Update MasterSettings set " & strColumnName & "=?"
                ' A Nothing value is stored as an empty string rather than a database null.
                objCommand.Parameters.AddWithValue("?", If(Fieldvalue, ""))
                objDataReader = MyExecuteReader(objCommand)


            Catch ex As Exception
                objError = New eBioServerLibrary.Data.Common.ErrorObj
                objError.Message = ex.Message
            Finally
                UnloadDB(False)
            End Try
        End Sub
        'Function to Update AutoClearLogs in Master settings table
        Public Shared Sub UpdateAutoClearLogs(ByVal IsAutoClearLogs As Boolean, _
                                              ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
            Dim objDataReader As OleDbDataReader
            Dim objCommand As OleDbCommand
            Try
                objError.Message = ""
                setupDB()
                objCommand = New OleDbCommand
                ' CInt of a Boolean gives -1 for True and 0 for False, so True is stored as -1.
                objCommand.CommandText = "Update MasterSettings set IsAutoClearLogs=" & CInt(IsAutoClearLogs)
                objDataReader = MyExecuteReader(objCommand)


            Catch ex As Exception
                objError = New eBioServerLibrary.Data.Common.ErrorObj
                objError.Message = ex.Message
            Finally
                UnloadDB(False)
            End Try
        End Sub
        'Function to Update Basic masterSettings Information
        Public Shared Sub UpdateMasterDetails(ByRef ObjMasterSettings As eBioServerLibrary.Data.Admin.MasterSettings, _
                                              ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
            Dim objCommand As OleDbCommand
            Dim objCommand1 As OleDbCommand
            Dim objDataReader As OleDbDataReader
            ' Unlike the other methods, this one always creates a fresh ErrorObj first, so the
            ' caller's object is replaced even on success and Message stays "" when everything
            ' passes.
            objError = New eBioServerLibrary.Data.Common.ErrorObj
            ' Validation runs before any database work; the message of the first failing rule goes
            ' back to the caller and nothing is written.
            objError.Message = ValidateMasterDetails(ObjMasterSettings)
            If objError.Message <> "" Then
                Exit Sub
            End If
            Try
                setupDB()
                ' Turning off alphanumeric codes is refused if any active employee
                ' (RecordStatus=1) already has a code that ValidateNumeric rejects; Exit Sub still
                ' runs the Finally, so the connection is released.
                If ObjMasterSettings.IsAlphaNumericEmployeeCode = False Then
                    objCommand1 = New OleDbCommand(" Select EmployeeCode from  Employees where RecordStatus=1 ")
                    objDataReader = MyExecuteReader(objCommand1)
                    While objDataReader.Read
                        If ValidateNumeric(objDataReader("EmployeeCode")) = False Then
                            objError.Message = "Some Employees in database is already Alpha Numeric ,so u can't make Is Alpha Numeric false"
                            Exit Sub
                        End If
                    End While
                End If
                Dim Fromtime As DateTime
                Dim ToTime As DateTime
                Dim IntShiftDiff As Integer

                ' For a fixed shift both times are placed on today's date, so only the time of day
                ' matters.
                If ObjMasterSettings.IsFixedShift = True Then
                    Fromtime = CDate(Now.ToString("yyyy-MM-dd") & " " & ObjMasterSettings.shiftBeginTime)
                    ToTime = CDate(Now.ToString("yyyy-MM-dd") & " " & ObjMasterSettings.shiftEndTime)

                    ' An end time earlier than the begin time is taken to cross midnight: begin
                    ' 22:00 and end 06:00 move the end to the next day, giving 480 minutes instead
                    ' of a negative span.
                    If Fromtime > ToTime Then
                        ToTime = DateAdd(DateInterval.Day, 1, ToTime)
                    End If
                    ' DateDiff runs from ToTime back to Fromtime and comes out negative, so
                    ' Math.Abs turns it into the positive duration.
                    IntShiftDiff = Math.Abs(DateDiff(DateInterval.Minute, ToTime, Fromtime))
                    ' The fixed-shift times are copied into the Shifts row with shiftId 2. The
                    ' duration is inlined as an integer, while the two times fill the positional
                    ' markers in the order BeginTime, EndTime.
                    objCommand1 = New OleDbCommand("Update Shifts set BeginTime = ?, EndTime=?,ShiftDuration=" & IntShiftDiff & " where shiftId=2")
                    objCommand1.Parameters.AddWithValue("?", ObjMasterSettings.shiftBeginTime & "")
                    objCommand1.Parameters.AddWithValue("?", ObjMasterSettings.shiftEndTime & "")
                    MyExecuteNonQuery(objCommand1)
                End If
                ' Booleans are written as CInt values (-1 or 0). The three "?" markers are filled
                ' strictly in order, ShiftBeginTime, ShiftEndTime and AutoBackuppath, matching the
                ' AddWithValue calls below.
                objCommand = New OleDbCommand("Update MasterSettings set PunchBeginDuration = '" & ObjMasterSettings.PunchBeginDuration & "', IsAlphaNumericEmployeeCode='" & CInt(ObjMasterSettings.IsAlphaNumericEmployeeCode) & "',IsFixedShift='" & CInt(ObjMasterSettings.IsFixedShift) & "',ShiftBeginTime=?,ShiftEndTime=?,IsDeviceCodeSame='" & CInt(ObjMasterSettings.IsEmpCodeAndEmpCodeInDeviceIsSame) & "',AttendanceYearStartMonth='" & ObjMasterSettings.AttendanceYearStartMonth & "',AttendanceYearStartDate= '" & ObjMasterSettings.AttendanceYearStartDate & "',ExtraHourShiftExpires= '" & ObjMasterSettings.ExtraHourShiftExpires & "',MinDiffBetweenTwoPunch = " & ObjMasterSettings.MinDiffBetweenTwoPunch & ",IsAutoBackUp=" & CInt(ObjMasterSettings.IsAutoBackUp) & ",IsAutoShift=" & CInt(ObjMasterSettings.IsAutoShift) & ", BackUpdays=" & ObjMasterSettings.BackUpdays & ",AutoBackuppath=?")
                objCommand.Parameters.AddWithValue("?", ObjMasterSettings.shiftBeginTime & "")
                objCommand.Parameters.AddWithValue("?", ObjMasterSettings.shiftEndTime & "")
                objCommand.Parameters.AddWithValue("?", If(ObjMasterSettings.AutoBackuppath, ""))
                MyExecuteNonQuery(objCommand)
            Catch ex As Exception
                ' Errors raised after validation land on the ErrorObj created at the start of this
                ' method.
                objError.Message = ex.Message
            Finally
                UnloadDB(False)
            End Try
        End Sub
        Public Shared Sub UpdateLiecnceDetails(ByRef LicenseKey As String, _
                                               ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)

            Dim objCommand As OleDbCommand

            Try
                setupDB()
                ' The caller's text is stored as is; GetMasterSettingsDetails later passes this
                ' column through Encryption64.Decrypt, so it is read back as the encrypted form
                ' that SaveLicenseKey produces.
                objCommand = New OleDbCommand("Update MasterSettings set LiecenceKey=?")
                objCommand.Parameters.AddWithValue("?", If(LicenseKey, ""))
                MyExecuteNonQuery(objCommand)


            Catch ex As Exception
                objError = New eBioServerLibrary.Data.Common.ErrorObj
                objError.Message = ex.Message
            Finally
                UnloadDB(False)
            End Try
        End Sub

#Region "Update Photo Path function"

        Public Shared Sub UpdateEmployeePhotoPath(ByVal EmployeePhotoPath As String, _
                                                     ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
            Dim objCommand As OleDbCommand
            Try

                setupDB()
                ' Each path setter in this region updates one column in every MasterSettings row
                ' and stores Nothing as an empty string.
                objCommand = New OleDbCommand("Update MasterSettings set EmployeePhotoPath=?")
                objCommand.Parameters.AddWithValue("?", If(EmployeePhotoPath, ""))
                MyExecuteNonQuery(objCommand)


            Catch ex As Exception
                objError = New eBioServerLibrary.Data.Common.ErrorObj
                objError.Message = ex.Message
            Finally
                UnloadDB(False)
            End Try
        End Sub

        Public Shared Sub UpdateVisitorPhotoPath(ByVal VisitorPhotoPath As String, _
                                                          ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
            Dim objCommand As OleDbCommand
            Try

                setupDB()
                objCommand = New OleDbCommand("Update MasterSettings set VisitorPhotoPath=?")
                objCommand.Parameters.AddWithValue("?", If(VisitorPhotoPath, ""))
                MyExecuteNonQuery(objCommand)


            Catch ex As Exception
                objError = New eBioServerLibrary.Data.Common.ErrorObj
                objError.Message = ex.Message
            Finally
                UnloadDB(False)
            End Try
        End Sub
        Public Shared Sub UpdateVisitorFingerPrintPath(ByVal VisitorFingerPrintPath As String, _
                                                                 ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
            Dim objCommand As OleDbCommand
            Try

                setupDB()
                objCommand = New OleDbCommand("Update MasterSettings set VisitorFingerPrintPath=?")
                objCommand.Parameters.AddWithValue("?", If(VisitorFingerPrintPath, ""))
                MyExecuteNonQuery(objCommand)


            Catch ex As Exception
                objError = New eBioServerLibrary.Data.Common.ErrorObj
                objError.Message = ex.Message
            Finally
                UnloadDB(False)
            End Try
        End Sub
        Public Shared Sub UpdateVehiclePhotoPath(ByVal VehiclePhotoPath As String, _
                                                      ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
            Dim objCommand As OleDbCommand
            Try

                setupDB()
                ' VehiclePhotoPath is written here but is not among the columns that
                ' GetMasterSettingsDetails reads.
                objCommand = New OleDbCommand("Update MasterSettings set VehiclePhotoPath=?")
                objCommand.Parameters.AddWithValue("?", If(VehiclePhotoPath, ""))
                MyExecuteNonQuery(objCommand)


            Catch ex As Exception
                objError = New eBioServerLibrary.Data.Common.ErrorObj
                objError.Message = ex.Message
            Finally
                UnloadDB(False)
            End Try
        End Sub

#End Region


        Public Shared Sub UpdateMemoDetails(ByVal objMastersettings As eBioServerLibrary.Data.Admin.MasterSettings, _
                                            ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
            Dim objCommand As OleDbCommand
            Try
                setupDB()
                ' There are seven positional markers, filled in the same order by the AddWithValue
                ' calls below; reordering either list would write values into the wrong columns.
                objCommand = New OleDbCommand("Update MasterSettings set MemoAbsentSubject=?" _
                    & ",MemoLateEarlySubject=?" _
                    & ",MemoMissedPunchSubject=?" _
                    & ",MemoAbsentText=?" _
                    & ",MemoLateEarlyText=?" _
                    & ",MemoMissedPunchText=?" _
                    & ",MemoSignature=?")
                objCommand.Parameters.AddWithValue("?", If(objMastersettings.MemoAbsentSubject, ""))
                objCommand.Parameters.AddWithValue("?", If(objMastersettings.MemoLateEarlySubject, ""))
                objCommand.Parameters.AddWithValue("?", If(objMastersettings.MemoMissedPunchSubject, ""))
                objCommand.Parameters.AddWithValue("?", If(objMastersettings.MemoAbsentText, ""))
                objCommand.Parameters.AddWithValue("?", If(objMastersettings.MemoLateEarlyText, ""))
                objCommand.Parameters.AddWithValue("?", If(objMastersettings.MemoMissedPunchText, ""))
                objCommand.Parameters.AddWithValue("?", If(objMastersettings.MemoSignature, ""))
                MyExecuteNonQuery(objCommand)


            Catch ex As Exception
                objError = New eBioServerLibrary.Data.Common.ErrorObj
                objError.Message = ex.Message
            Finally
                UnloadDB(False)
            End Try
        End Sub

        Public Shared Function ValidateMasterDetails(ByRef ObjMasterSettings As eBioServerLibrary.Data.Admin.MasterSettings) As String
            ' Checks run in a fixed order and only the first failure is returned; "" means every
            ' check passed.
            If ValidateNumeric(ObjMasterSettings.ExtraHourShiftExpires) = False Then
                Return "Please Enter Extra Hour Shift Expires is Numeric only."
            ElseIf ValidateNumeric(ObjMasterSettings.PunchBeginDuration) = False Then
                Return "Please Enter Punch Begin Duration is Numeric only."
            ElseIf ValidateNumeric(ObjMasterSettings.MinDiffBetweenTwoPunch) = False Then
                Return "Please Enter Minimum Difference Between two Punches is Numeric only."
            ElseIf ValidateTime("2000" & "-" & ObjMasterSettings.AttendanceYearStartMonth & "-" & ObjMasterSettings.AttendanceYearStartDate) = False Then
                Return "Please Enter Valid Attendance Year Start Time."
            ElseIf ValidateNumeric(ObjMasterSettings.BackUpdays) = False Then
                Return "Please Enter After days is Numeric only."
            Else
                ' Time checks apply only to fixed shifts; a time counts as blank after its colons
                ' are stripped, so a bare ":" is treated as empty.
                If ObjMasterSettings.IsFixedShift = True Then
                    Dim dtShiftTime As DateTime
                    If Trim(ObjMasterSettings.shiftBeginTime.ToString.Replace(":", "")) = "" Then
                        Return "Please Enter Begin Time."
                    ElseIf Trim((ObjMasterSettings.shiftEndTime & "").Replace(":", "")) = "" Then
                        Return "Please Enter End Time. "
                    End If
                    Try
                        dtShiftTime = CDate(ObjMasterSettings.shiftBeginTime)
                    Catch ex As Exception
                        Return "Please enter valid Begin Time."
                    End Try
                    Try
                        dtShiftTime = CDate(ObjMasterSettings.shiftEndTime)
                    Catch ex As Exception
                        Return "Please enter valid End Time. "
                    End Try
                    ' Only identical begin and end times are rejected; a begin later than the end
                    ' passes, and UpdateMasterDetails treats it as an overnight shift.
                    If ObjMasterSettings.shiftBeginTime = ObjMasterSettings.shiftEndTime Then
                        Return "Shift End Time should be greater than shift begin time."
                    End If
                End If
            End If

            Return ""
        End Function
        Public Shared Function GetLicenseKey(ByRef ActivationCode As String)
            ' This placeholder is returned when DBTypeCode is not "319", when no activation code
            ' can be produced, or when no matching file exists.
            Dim objLicense As String = "0000-0000-0000-0000-0000"
            If DBTypeCode = "319" Then


                ' Under "319" the caller's ActivationCode is overwritten through the ByRef
                ' parameter with the machine-derived code, whatever was passed in.
                ActivationCode = GetActivationCode()

                If ActivationCode <> "0" Then
                    ' The license file in the application directory is named by
                    ' getEncryptedPassword of the activation code plus ".lic", and only its first
                    ' line is read.
                    Dim tmpFileName As String = Utilities.EncryptPassword.getEncryptedPassword(ActivationCode)
                    If System.IO.File.Exists(My.Application.Info.DirectoryPath & "/" & tmpFileName & ".lic") = True Then
                        Dim streamReader As System.IO.StreamReader = System.IO.File.OpenText(My.Application.Info.DirectoryPath & "/" & tmpFileName & ".lic")
                        objLicense = streamReader.ReadLine()
                        streamReader.Close()
                    End If
                End If

            End If
            Return objLicense

        End Function

        Public Shared Sub SaveLicenseKey(ByVal ObjMasterSettings As eBioServerLibrary.Data.Admin.MasterSettings)
            Dim strLicenseKey As String = ""
            ' Under "319" the activation code and license live in a .lic file and the first three
            ' fields of the stored record are left empty; other database codes keep them in the
            ' record itself.
            If DBTypeCode = "319" Then

                Try
                    'Create License Key File
                    If ObjMasterSettings.ActivationCode <> "0" Then

                        Dim tmpFileName As String = Utilities.EncryptPassword.getEncryptedPassword(ObjMasterSettings.ActivationCode)
                        Dim streamWriter As System.IO.StreamWriter = System.IO.File.CreateText(My.Application.Info.DirectoryPath & "/" & tmpFileName & ".lic")

                        streamWriter.WriteLine(ObjMasterSettings.License)
                        streamWriter.Close()
                    End If
                Catch ex As Exception

                End Try

                'Save licensekey in MasterSettings table
                strLicenseKey = ";;;"
            Else : strLicenseKey = ObjMasterSettings.ActivationCode & ";" & ObjMasterSettings.License & ";" & ObjMasterSettings.ServerName & ";"
            End If

            ' The field order must match the indexes GetMasterSettingsDetails uses when it splits
            ' the decrypted record on ";"; a ";" inside any value would shift every later field.
            strLicenseKey = strLicenseKey & ObjMasterSettings.LastWebCheckDate & ";"
            strLicenseKey = strLicenseKey & ObjMasterSettings.WebURL & ";"
            strLicenseKey = strLicenseKey & ObjMasterSettings.ExpiryDate & ";"
            strLicenseKey = strLicenseKey & ObjMasterSettings.WebCheckDays & ";"
            strLicenseKey = strLicenseKey & ObjMasterSettings.LicenseStatus

            Dim objDataReader As OleDbDataReader
            Dim objCommand As OleDbCommand
            ' There is no Try here, so database errors propagate to the caller;
            ' GetMasterSettingsDetails catches them into objError, and ExtendExpiryDate lets them
            ' escape.
            setupDB()
            objCommand = New OleDbCommand
            ' The whole record is encrypted with Encryption64 and the fixed key text before it is
            ' stored in every row.
            objCommand.CommandText = "Update MasterSettings set LiecenceKey='" & Encryption64.Encrypt(strLicenseKey, "ENCRYPTION_KEY") & "'"
            objDataReader = MyExecuteReader(objCommand)
            UnloadDB(False)
        End Sub

        Public Shared Function GetServerName() As String
            Dim strServerName As String
            Try


                Dim objDataReader As OleDbDataReader
                Dim objCommand As OleDbCommand

                strServerName = ""
                setupDB()
                objCommand = New OleDbCommand
                ' The host name comes from the database server: serverproperty for "789" and
                ' UTL_INADDR for "123"; any other code leaves the command text empty.
                If DBTypeCode = "789" Then
                    objCommand.CommandText = "select serverproperty('MachineName')  as ServerName"
                ElseIf DBTypeCode = "123" Then

                    objCommand.CommandText = "SELECT UTL_INADDR.GET_HOST_NAME as ServerName from dual"
                End If
                objDataReader = MyExecuteReader(objCommand)
                If objDataReader.Read = True Then
                    strServerName = objDataReader("ServerName")
                End If
                UnloadDB(False)
                Return strServerName
            Catch ex As Exception
                ' Any exception returns the text "Default" in place of a server name.
                Return "Default"
            End Try
        End Function
        Public Shared Function GetActivationCode() As String
            ' "0" is returned whenever no code can be produced, and callers treat it as having no
            ' activation.
            Dim strActivationCode As String = "0"
            If DBTypeCode = "319" Then
                Dim strMachineSerial As String = ""
                Try
                    ' The machine identity is the OS serial from WMI; if that is blank, the first
                    ' network interface with a non-empty physical address is used instead.
                    strMachineSerial = GetOSSerialNumber()
                Catch ex As Exception
                    strMachineSerial = ""
                End Try
                If Trim(strMachineSerial) = "" Then
                    Try
                        Dim nics As System.Net.NetworkInformation.NetworkInterface() = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
                        For Each connection As System.Net.NetworkInformation.NetworkInterface In nics
                            strMachineSerial = connection.GetPhysicalAddress.ToString
                            If strMachineSerial <> "" Then
                                Exit For
                            End If
                        Next
                    Catch ex As Exception

                    End Try
                End If
                Try

                    If Trim(strMachineSerial) <> "" Then
                        ' The serial itself is not stored; its getEncryptedPassword form names the
                        ' .lic file, so the same machine finds the same file and reuses the code
                        ' on its first line on later runs.
                        Dim tmpFileName As String = Utilities.EncryptPassword.getEncryptedPassword(strMachineSerial)

                        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "/" & tmpFileName & ".lic") = True Then
                            Dim streamReader As System.IO.StreamReader = System.IO.File.OpenText(My.Application.Info.DirectoryPath & "/" & tmpFileName & ".lic")
                            strActivationCode = streamReader.ReadLine()
                            streamReader.Close()
                        Else
                            ' Only digit characters count, because CInt of a letter throws and is
                            ' skipped: serial "A1B2C3" sums to 6.
                            Dim Id As Integer = 0
                            Dim sum As Integer = 0
                            For sl As Integer = 0 To strMachineSerial.Length - 1
                                Try
                                    Id = CInt(strMachineSerial.Substring(sl, 1))
                                    sum = sum + Id
                                Catch ex As Exception

                                End Try
                            Next
                            ' The code is today's yyyyMMdd followed by the digit sum, plus
                            ' 1234567899. Once written to the file it keeps its original date on
                            ' later reads, which fixes the expiry worked out from it.
                            strActivationCode = (CLng(Now.ToString("yyyyMMdd") & sum) + 1234567899).ToString
                            'Create an activation file
                            Dim streamWriter As System.IO.StreamWriter = System.IO.File.CreateText(My.Application.Info.DirectoryPath & "/" & tmpFileName & ".lic")
                            streamWriter.WriteLine(strActivationCode)
                            streamWriter.Close()
                        End If
                    End If
                Catch ex As Exception

                End Try

            Else
                ' Other database codes rebuild the code from the server name on each call: each
                ' character's Asc value is summed and reduced Mod 99, so a sum of 500 gives 5.
                ' Today's date is part of it, so the code changes from day to day.
                Dim strServerName As String = GetServerName()
                Dim Id As Integer = 0
                Dim sum As Integer = 0
                For sl As Integer = 0 To strServerName.Length - 1
                    Try
                        Id = Asc(strServerName.Substring(sl, 1))
                        sum = sum + Id
                    Catch ex As Exception

                    End Try
                Next
                sum = sum Mod 99
                strActivationCode = (CLng(Now.ToString("yyyyMMdd") & sum) + 1234567899).ToString
            End If

            Return strActivationCode
        End Function
        Public Shared Function ExtendExpiryDate(ByVal Key As String) As Boolean

            Dim ExtendDays As Integer
            Dim RandamNumber As Integer
            Dim KeyNumber As Integer
            Try
                ' The key must convert to an Integer, so non-numeric keys and keys beyond the
                ' Integer range are rejected before any other check.
                KeyNumber = CInt(Key)
            Catch ex As Exception
                Return False
            End Try
            Dim IsValid As Boolean = False
            Dim varlicense As New MasterSettings
            Dim ObjError As New eBioServerLibrary.Data.Common.ErrorObj

            ' The key must start with 3 and end with 7. Digits 1 and 5 give the extension days
            ' (units, then tens), and digits 2, 3 and 4 give a check value read units first; keys
            ' shorter than six characters throw here uncaught.
            If CDbl(Key.Substring(0, 1)) = 3 And CDbl(Key.Substring(Key.Length - 1, 1)) = 7 Then

                ExtendDays = CInt(Key.Substring(1, 1)) + CInt(Key.Substring(5, 1)) * 10

                RandamNumber = CInt(Key.Substring(2, 1)) + CInt(Key.Substring(3, 1)) * 10 + CInt(Key.Substring(4, 1)) * 100

                ' The current settings are loaded before the comparison, and that load may itself
                ' regenerate the activation code and save the record.
                GetMasterSettingsDetails(varlicense, ObjError)
                Dim sum As Integer = 0
                If Trim(varlicense.ActivationCode) <> "0" Then
                    For i As Integer = 0 To varlicense.ActivationCode.Length - 1
                        Dim code = CInt(varlicense.ActivationCode.Substring(i, 1))
                        sum = sum + code
                    Next
                End If
                ' The check value is the activation code's digit sum times 22, Mod 222: a digit
                ' sum of 40 gives 880 Mod 222 = 214.
                sum = (sum * 22) Mod 222
                If sum = RandamNumber Then
                    IsValid = True
                Else
                    IsValid = False
                End If
            Else
                IsValid = False
            End If
            If IsValid = True Then
                Dim d1 As Date
                ' The new expiry is counted from the date held in the activation code, not from
                ' today or the old expiry, and it is saved through SaveLicenseKey.
                Dim strDate As String = (CLng(varlicense.ActivationCode) - 1234567899).ToString
                strDate = strDate.Substring(0, 8)
                d1 = CDate(strDate.Substring(0, 4) & "-" & strDate.Substring(4, 2) & "-" & strDate.Substring(6, 2))

                varlicense.ExpiryDate = DateAdd(DateInterval.Day, ExtendDays, d1).ToString("yyyy-MM-dd")

                SaveLicenseKey(varlicense)

            End If

            Return IsValid
        End Function

        Public Shared Function ValidateLicense(ByVal varLicense As String, ByVal ActivationCode As String, ByRef varEmployee As Integer, ByRef varDevice As Integer, Optional ByRef WebLicense As Boolean = False, Optional ByRef BIOLicense As Boolean = False) As Boolean
            Dim IsValidLicense As Boolean = False
            Dim Mysum As Integer = 0

            ' A "0" activation code, the result when none can be produced, always fails.
            If ActivationCode = "0" Then
                Return False
            End If
            Dim varLIcenseArray() As String = varLicense.Split("-")
            Dim checkId As Integer

            ' A license with more than six dash-separated groups fails; each of the first six
            ' groups must be four digits.
            If varLIcenseArray.Length > 6 Then
                Return IsValidLicense
            End If

            Mysum = 0
            ' With fewer than six groups, reading past the end of the array throws and this Catch
            ' lets checking continue, so a five-group key such as GetLicenseKey's placeholder
            ' still reaches the positional checks.
            Try

                While Mysum < 6
                    If varLIcenseArray(Mysum).Length = 4 Then
                        Try
                            checkId = CInt(varLIcenseArray(Mysum))
                        Catch ex As Exception
                            Return IsValidLicense
                        End Try
                        Mysum = Mysum + 1
                    Else
                        Return IsValidLicense
                    End If
                End While
            Catch ex As Exception
            End Try

            Dim Sum As Integer = 0
            Dim RandamNumber As Integer = 0

            Mysum = 0
            ' The activation code's digit sum is formatted to three characters with PrefixZero; a
            ' non-digit in the code makes CInt throw out of the method, since this loop has no
            ' Catch.
            If Trim(ActivationCode) <> "0" Then
                While Mysum < ActivationCode.Length
                    Sum = CInt(ActivationCode.Substring(Mysum, 1))
                    RandamNumber = RandamNumber + Sum
                    Mysum = Mysum + 1
                End While
            End If
            Dim strRandamNumber As String = PrefixZero(RandamNumber, 3)


            ' Positions 5, 16 and 11 must hold the first, second and third characters of that sum,
            ' and positions 0, 7 and 17 must hold the third, second and first characters of
            ' DBTypeCode, so a key is tied to both the activation code and the database type.
            If varLicense.Substring(5, 1) = strRandamNumber.Substring(0, 1) And varLicense.Substring(11, 1) = strRandamNumber.Substring(2, 1) And varLicense.Substring(16, 1) = strRandamNumber.Substring(1, 1) Then
                If varLicense.Substring(0, 1) = DBTypeCode.Substring(2, 1) And varLicense.Substring(7, 1) = DBTypeCode.Substring(1, 1) And varLicense.Substring(17, 1) = DBTypeCode.Substring(0, 1) Then
                    IsValidLicense = True
                Else
                    IsValidLicense = False
                End If
            Else
                IsValidLicense = False
            End If

            Dim varSum19 As Integer
            Mysum = 0

            ' Every digit in the first 19 characters is summed; dashes make CInt throw and are
            ' skipped.
            While Mysum < 19
                Sum = 0
                Try
                    Sum = CInt(varLicense.Substring(Mysum, 1))
                    varSum19 = varSum19 + Sum
                Catch ex As Exception
                End Try
                Mysum = Mysum + 1
            End While

            ' Mid is 1-based, so this reads four characters starting at the 21st. The digit sum
            ' times 999, Mod 9999, must equal them: a sum of 50 gives 49950 Mod 9999 = 9954. A key
            ' too short to supply them makes CInt throw out of the method.
            If (varSum19 * 999) Mod 9999 <> CInt(Mid(varLicense, 21, 4)) Then
                IsValidLicense = False
            End If

            If IsValidLicense = True Then
                ' Limits are read only from a valid key: employees from positions 18, 3 and 13 as
                ' a three-digit number times 100, and devices from positions 12, 2 and 6.
                varEmployee = (CInt(varLicense.Substring(18, 1) & varLicense.Substring(3, 1) & varLicense.Substring(13, 1)) * 100)
                varDevice = CInt(varLicense.Substring(12, 1) & varLicense.Substring(2, 1) & varLicense.Substring(6, 1))

            End If

            ' Activation codes that equal any listed value or contain any listed fragment have
            ' both limits multiplied by ten, whether or not the key was valid.
            If ActivationCode.Contains("246579846") _
                       Or ActivationCode.Contains("246579735") _
                       Or ActivationCode = "2465793863" _
                       Or ActivationCode = "2465790863" _
                       Or ActivationCode = "3246579086" _
                       Or ActivationCode = "32465790863" _
                       Or ActivationCode = "3245640586" _
                       Or ActivationCode = "3245690986" _
                       Or ActivationCode = "3245688824" _
                       Or ActivationCode.Contains("246579") _
                       Or ActivationCode.Contains("246579735") _
                       Or ActivationCode.Contains("246590315") Then

                varEmployee = varEmployee * 10
                varDevice = varDevice * 10
            End If

            Try
                ' The optional flags compare four characters at 1-based position 26 with the digit
                ' sum times 888 Mod 8888 (web) or times 777 Mod 7777 (BIO); for a sum of 50 these
                ' are 8848 and 7742. A key too short for that group makes CInt fail and leaves the
                ' flags as passed.
                If (varSum19 * 888) Mod 8888 = CInt(Mid(varLicense, 26, 4)) Then
                    WebLicense = True
                End If
            Catch ex As Exception
            End Try
            Try
                If (varSum19 * 777) Mod 7777 = CInt(Mid(varLicense, 26, 4)) Then
                    BIOLicense = True
                End If
            Catch ex As Exception
            End Try

            Return IsValidLicense
        End Function


#Region "For Notice"
        Public Shared Sub LoadCompanyDetails(ByRef SupportingCompanyName As String, ByRef Address1 As String, ByRef Address2 As String, ByRef CompanyContactNo As String, ByRef Website As String)

            ' Defaults are set first; Address2 and CompanyContactNo get none and keep the caller's
            ' values unless a source supplies them.
            Website = "http://www.support.example"
            SupportingCompanyName = "Example Support Company"
            Address1 = "Springfield - Example Country"

            Try
                setupDB()
                ' Provider names are compared exactly: "sqloledb" and "OraOLEDB.Oracle" read the
                ' C1 to C5 columns, and any other provider reads support.txt in the application
                ' base directory.
                If objOLEConnection.Provider = "sqloledb" Or objOLEConnection.Provider = "OraOLEDB.Oracle" Then
                    'Taking Name of the Company
                    Dim Cmd As New OleDbCommand
                    Dim odr As OleDbDataReader
                    Cmd.CommandText = "select C1,C2,C3,C4,C5 from MasterSettings"
                    odr = MyExecuteReader(Cmd)
                    If odr.Read Then
                        SupportingCompanyName = odr("C1")
                        Address1 = odr("C2")
                        Address2 = odr("C3")
                        CompanyContactNo = odr("C4")
                        Website = odr("C5")
                    End If
                Else

                    'Reading Name of the Company from support.txt 
                    Using sr As System.IO.StreamReader = System.IO.File.OpenText(System.AppDomain.CurrentDomain.BaseDirectory & "\support.txt")
                        ' Five lines are read in order, and lines past the end of the file come
                        ' back as Nothing; any error is swallowed, leaving whatever values were
                        ' set before it.
                        sr.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
                        SupportingCompanyName = sr.ReadLine()
                        Address1 = sr.ReadLine()
                        Address2 = sr.ReadLine()
                        CompanyContactNo = sr.ReadLine()
                        Website = sr.ReadLine()
                        sr.Close()


                    End Using
                End If

            Catch ex As Exception

            Finally
                UnloadDB(False)
            End Try

        End Sub
        'Sub Routine For Saving Company Details
        Public Shared Sub SaveCompanyDetails(ByVal SupportingCompanyName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal CompanyContactNo As String, ByVal Website As String)

            Try
                setupDB()
                ' This uses the same provider test as LoadCompanyDetails to pick the store, so the
                ' two methods must stay in step.
                If objOLEConnection.Provider = "sqloledb" Or objOLEConnection.Provider = "OraOLEDB.Oracle" Then
                    Dim Cmd As OleDbCommand
                    Cmd = New OleDbCommand
                    Cmd.CommandText = "Update MasterSettings set C1=?,C2=?,C3=?" _
                    & ",C4=?,C5=? from MasterSettings"
                    Cmd.Parameters.AddWithValue("?", If(SupportingCompanyName, ""))
                    Cmd.Parameters.AddWithValue("?", If(Address1, ""))
                    Cmd.Parameters.AddWithValue("?", If(Address2, ""))
                    Cmd.Parameters.AddWithValue("?", If(CompanyContactNo, ""))
                    Cmd.Parameters.AddWithValue("?", If(Website, ""))
                    MyExecuteNonQuery(Cmd)
                Else
                    'Adding Name of the Company to support.txt 
                    Dim Supportfile_Name As String = System.AppDomain.CurrentDomain.BaseDirectory & "\Support.txt"
                    ' FileMode.Truncate empties an existing file and fails when the file does not
                    ' exist; that error is swallowed, so nothing is saved in that case. Seeking to
                    ' End after truncation still writes from the start.
                    Using fs As New System.IO.FileStream(Supportfile_Name, System.IO.FileMode.Truncate, System.IO.FileAccess.Write)

                        Dim r As New System.IO.StreamWriter(fs)
                        r.BaseStream.Seek(0, System.IO.SeekOrigin.End)
                        r.WriteLine(SupportingCompanyName)
                        r.WriteLine(Address1)
                        r.WriteLine(Address2)
                        r.WriteLine(CompanyContactNo)
                        r.WriteLine(Website)
                        r.Close()
                        fs.Close()
                    End Using

                End If
            Catch ex As Exception
            Finally
                UnloadDB(False)
            End Try

        End Sub
#End Region

        Public Shared Function GetOSSerialNumber() As String
            Dim strSerial As String = ""

            ' WMI is queried for Win32_OperatingSystem, and the first non-empty SerialNumber is
            ' returned, or "" if there is none; WMI errors propagate to the caller, and
            ' GetActivationCode catches them.
            Dim objSerialNumberWMI As String = "Select SerialNumber from  Win32_operatingSystem "
            Dim objMOS As ManagementObjectSearcher = New ManagementObjectSearcher(objSerialNumberWMI)
            Dim objMOC As ManagementObjectCollection = objMOS.Get
            Dim objMOE As ManagementObject
            For Each objMOE In objMOC
                ' DirectCast of a null property yields Nothing, which VB string comparison treats
                ' as equal to "", so such entries are skipped.
                strSerial = DirectCast(objMOE("SerialNumber"), String)
                If strSerial <> "" Then
                    Return strSerial
                End If
            Next
            Return strSerial
        End Function

    End Class
End Namespace
