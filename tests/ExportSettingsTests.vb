' Tests how punch-export settings are stored through DeviceManagement: the text-file format, the
' settings for copying punches to a parallel database, and the settings for exporting attendance
' logs. Each test gets its own FreshDatabase, so the defaults read first are those of a new
' database. Every setting is saved, read back through its getter, and refused saves are checked
' for their message and for leaving the stored values unchanged.
Imports eBioServerLibrary.Data.Master

''' <summary>
''' Where punches go besides the month tables: the text-file format and the copies to another database,
''' each kept as one row through DeviceManagement.
''' </summary>
Public Class ExportSettingsTests
    Implements IDisposable

    ''' <summary>
    ''' Created with each test's instance and deleted again in Dispose.
    ''' </summary>
    Private ReadOnly Db As New FreshDatabase

    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub

    ''' <summary>File name, prefix, extension, separator, data fields 1-9, formats 1-9, two labels, in, out, break in, break out.</summary>
    Private Shared Function ReadFormat(ByRef SqlStatus As Boolean) As String()
        ' s(27) declares 28 strings, filled by reference in this order: 0 file name, 1 prefix, 2
        ' extension, 3 separator, 4-12 fields 1-9, 13-21 formats 1-9, 22-23 labels, 24 in, 25 out,
        ' 26 break in, 27 break out. For example, Field_2_Format comes back in s(13 + 1) = s(14).
        ' Of the other flags, only SqlStatus is handed back to the caller.
        Dim objError As New ErrorObj
        Dim s(27) As String
        Dim blnStatus, blnAccess, blnOracle As Boolean
        DeviceManagement.GetLogRecordsFormatSettings(blnStatus, s(0), s(1), s(2), s(3), s(4), s(5), s(6), s(7), s(8), s(9), s(10), s(11), s(12), s(13), s(14), s(15), s(16), s(17), s(18), s(19), s(20), s(21), s(22), s(23), s(24), s(25), s(26), s(27), SqlStatus, blnAccess, blnOracle, objError)
        Assert.Equal("", objError.Message)
        Return s
    End Function

    <Fact>
    Public Sub TheLogFileFormatIsSavedAndReadBackAndARepeatedFieldIsRefused()
        Dim objError As New ErrorObj
        ' Three distinct data fields, a format for the second field, and the in and out markers.
        Dim objFormat As New FormatSettings With {.UploadlogToTxtFile = True, .FileName = "yyyyMMdd", .PrefixFileName = "log", .FileExtenstion = "csv", .FieldSeperator = "Comma",
            .Field_1_Name = "Employee code", .Field_2_Name = "Punch DateTime", .Field_3_Name = "Direction", .Field_2_Format = "yyyy-MM-dd HH:mm", .In_Dir_txtbox_Value = "I", .Out_Dir_txtbox_Value = "O", .SqlStatus = True}
        DeviceManagement.SaveFormatSettings(objFormat, objError)
        Assert.Equal("", objError.Message)
        Dim blnSql As Boolean
        Dim arrFormat As String() = ReadFormat(blnSql)
        Assert.Equal({"log", "csv", "Comma", "Employee code", "Punch DateTime", "Direction", "yyyy-MM-dd HH:mm", "I", "O"},
                     {arrFormat(1), arrFormat(2), arrFormat(3), arrFormat(4), arrFormat(5), arrFormat(6), arrFormat(14), arrFormat(24), arrFormat(25)})
        Assert.True(blnSql)

        ' Field 4 repeats field 3's Direction. The extension is changed as well, so that reading
        ' back "csv" shows the refused save stored nothing.
        objFormat.Field_4_Name = "Direction"
        objFormat.FileExtenstion = "txt"
        DeviceManagement.SaveFormatSettings(objFormat, objError)
        Assert.Equal("Please Select  distinct DIRECTION Data field.", objError.Message)
        Assert.Equal("csv", ReadFormat(blnSql)(2))
    End Sub

    <Fact>
    Public Sub ParallelDatabaseSettingsAreReadSavedAndValidated()
        Dim objError As New ErrorObj
        Dim objDetails As New ParallelDatabaseDetails
        DeviceManagement.GetParallelDatabaseDetails(objDetails, objError)
        ' The defaults of a fresh database.
        Assert.Equal({"MS SQL Server", "AttendanceLogs", "False"}, {objDetails.DatabaseType, objDetails.TableName, CStr(objDetails.IsParallelDatabaseDowload)})

        objDetails.IsParallelDatabaseDowload = True
        objDetails.DatabaseType = "My Sql"
        objDetails.TableName = ""
        ' The validator returns the refusal text directly, and the update reports the same text
        ' through objError.
        Assert.Equal("Please Enter Table Name.", DeviceManagement.ValidateParallelDatabaseDetails(objDetails))
        DeviceManagement.UpdateParallelDatabaseDetails(objDetails, objError)
        Assert.Equal("Please Enter Table Name.", objError.Message)

        objDetails.TableName = "punches"
        objDetails.SerialNumb = "SerialNo"
        ' A fresh ErrorObj makes sure the empty-message assertion is about this save and not the
        ' earlier refusal.
        objError = New ErrorObj
        DeviceManagement.UpdateParallelDatabaseDetails(objDetails, objError)
        Assert.Equal("", objError.Message)
        Dim objRead As New ParallelDatabaseDetails
        DeviceManagement.GetParallelDatabaseDetails(objRead, objError)
        Assert.Equal({"My Sql", "punches", "SerialNo", "True"}, {objRead.DatabaseType, objRead.TableName, objRead.SerialNumb, CStr(objRead.IsParallelDatabaseDowload)})
        ' The settings stay a single row: saving updates that row instead of adding another.
        Assert.Equal(1L, Db.Execute("select count(*) from ParallelDatabaseDetails"))
    End Sub

    <Fact>
    Public Sub AttendanceLogExportSettingsAreReadAndSaved()
        Dim objError As New ErrorObj
        Dim objDetails As New ParallelAttLogExportDetails
        DeviceManagement.GetAttendanceLogsParallelDatabaseDetails(objDetails, objError)
        Assert.Equal({"Oracle", "1521"}, {objDetails.DatabaseType, objDetails.Port})
        objDetails.ServerName = "dbhost"
        ' Here the flag is numeric, and it reads back as "1".
        objDetails.IsParallelDatabaseDowload = 1
        DeviceManagement.UpdateParallelAttendanceLogsDatabaseDetails(objDetails, objError)
        Assert.Equal("", objError.Message)
        Dim objRead As New ParallelAttLogExportDetails
        DeviceManagement.GetAttendanceLogsParallelDatabaseDetails(objRead, objError)
        Assert.Equal({"dbhost", "1"}, {objRead.ServerName, CStr(objRead.IsParallelDatabaseDowload)})
    End Sub

End Class
