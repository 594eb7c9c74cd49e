' Starts, ten seconds after the application starts, an endless background loop that imports device
' text files from the DeviceInfo folder under the application's base directory. Each pass first
' finds Settings.txt, whose full path is passed as the source argument to every
' Manage.ServiceManagement call. It then refreshes the shared parallel-database details and
' handles each .txt file by its name: files whose name contains opstamp go through operation-log
' storage and row execution, and the rest go to the monthwise device-log import. Library calls
' report through ErrorObj, where an empty message means success and a message containing PRIMARY
' KEY is treated as duplicate data rather than failure. A file is deleted only after its data is
' stored, so a failing file is read again on each later pass.
Imports System.Web
Imports System.Web.SessionState
Imports System.Web.Caching
Imports eBioServerLibrary.Data.Common
Imports System.Timers
Imports System.IO

Imports eBioServerLibrary

Namespace ASP
Public Class global_asax
    Inherits System.Web.HttpApplication
    ''' <summary>
    ''' Key of the placeholder cache entry; RegisterCacheEntry treats its presence as a sign that
    ''' the loop was already scheduled and returns False without starting a second timer.
    ''' </summary>
    Private Const eBioCacheItemKey As String = "eBioCacheItem"
    ''' <summary>
    ''' Holds the message from the most recent parallel-database details lookup; an empty value
    ''' means that lookup reported no error.
    ''' </summary>
    Shared ErrorMessage As String = ""
    ''' <summary>
    ''' Replaced on every pass by GetParallelDatabaseExportDetails before any file is read, and
    ''' handed to AddDeviceLogsForWebMonthwise; if that refresh throws, the previous pass's value
    ''' stays.
    ''' </summary>
    Shared oParallelDatabaseDetails As Data.Master.ParallelDatabaseDetails
    ''' <summary>
    ''' Kept in a shared field, which keeps the one-shot timer referenced until it fires.
    ''' </summary>
    Shared timer As Timers.Timer
    Shared timer1 As Timers.Timer
    Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when the application is started
        RegisterCacheEntry()
    End Sub

    ''' <summary>
    ''' Returns True when it added the entry and scheduled the loop, False when the entry already
    ''' exists.
    ''' </summary>
    Private Function RegisterCacheEntry() As Boolean
       If HttpContext.Current.Cache(eBioCacheItemKey) IsNot Nothing Then Return False

        ' Nothing reads this entry; it expires 10 seconds after start-up and is never added again.
        ' A one-shot timer, not the entry's removal, starts the import loop at that time on a pool
        ' thread: Mono's cache does not reliably raise expiry callbacks and raises them inside its lock.
        HttpContext.Current.Cache.Add(eBioCacheItemKey, "eBioService", Nothing, DateTime.MaxValue, TimeSpan.FromSeconds(10), System.Web.Caching.CacheItemPriority.Normal, Nothing)
        timer = New Timers.Timer(10000) With {.AutoReset = False}
        ' The handler ignores the Elapsed arguments and passes a fixed key, value and reason, so
        ' CacheItemRemovedCallback runs once and never returns from there.
        AddHandler timer.Elapsed, Sub() CacheItemRemovedCallback(eBioCacheItemKey, "eBioService", CacheItemRemovedReason.Expired)
        timer.Start()

        Return True
    End Function


    ''' <summary>
    ''' Keeps processing the device log files in the application folder
    ''' </summary>
    Public Sub CacheItemRemovedCallback(ByVal key As String, ByVal value As Object, ByVal reason As CacheItemRemovedReason)

        ' Passes run back to back with no delay between them, and any exception from a pass is
        ' swallowed so the loop goes on.
        Do
            Dim strUserImagesFolder As String = ""
            Try
                Dim strWebFolderPath As String = AppDomain.CurrentDomain.BaseDirectory
                strWebFolderPath = strWebFolderPath.Substring(1, strWebFolderPath.LastIndexOf(Path.DirectorySeparatorChar))
                ' The folder handed to ProcessDeviceLogs is the application's base directory
                ' unchanged.
                strUserImagesFolder = AppDomain.CurrentDomain.BaseDirectory & ""
                ProcessDeviceLogs(strUserImagesFolder)
            Catch ex As Exception

            Finally


            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Runs one pass: locate Settings.txt and DeviceInfo, refresh the database details, then
    ''' process every .txt file in DeviceInfo on its own. The order matters, since every storing
    ''' helper needs the settings path and the monthwise import reads the refreshed details.
    ''' </summary>
    Public Sub ProcessDeviceLogs(ByVal strWebFolderPath)
        ' ErrorFiles is created under the scanned folder if absent and passed on as DirPath to the
        ' storing helpers.
        Dim strDataFile As String = strWebFolderPath.ToString & "\ErrorFiles"
        If Not Directory.Exists(strDataFile) Then
            Directory.CreateDirectory(strDataFile)
        End If
        Dim objErrorObj As ErrorObj = New ErrorObj
        Dim DevicePath As String = ""
        Dim SettingsFilePath As String = ""

        Dim dirInfo As DirectoryInfo

        Dim dirInfo1 As DirectoryInfo

        dirInfo1 = New DirectoryInfo(strWebFolderPath)
        Dim Files1 As FileInfo() = dirInfo1.GetFiles("*.txt")
        ' get all the files in the directory 
        Dim file1 As FileInfo

        For Each file1 In Files1
            ' If Settings.txt is absent, SettingsFilePath stays empty and every later library call
            ' receives an empty source.
            If file1.Name = "Settings.txt" Then
                SettingsFilePath = file1.FullName
            End If
        Next

        If dirInfo1.Exists Then
            ' loop through all the directories in the present dir 
            For Each dirInfo In dirInfo1.GetDirectories
                ' Only a subfolder named exactly DeviceInfo is used; without one, DevicePath stays
                ' empty.
                If dirInfo.Name = "DeviceInfo" Then
                    DevicePath = dirInfo.FullName
                End If
            Next
        End If
        GetParallelDatabaseExportDetails(SettingsFilePath)
        ' With DevicePath empty, the DirectoryInfo constructor throws on the empty path and the
        ' pass ends in the caller's catch.
        dirInfo = New DirectoryInfo(DevicePath)
        Dim deviceFile As FileInfo
        Dim files As FileInfo() = dirInfo.GetFiles("*.txt")
        Dim strdata As String

        For Each deviceFile In files
            ' An exception for one file is swallowed so the remaining files still run; that file
            ' is left in place.
            Try
                ' Contains is case-sensitive, so a name with OpStamp in another case takes the
                ' monthwise log branch.
                If (deviceFile.Name.Contains("opstamp")) Then

                    Dim strFilePath1 As String = DevicePath & "\" & deviceFile.Name
                    strdata = File.ReadAllText(strFilePath1)
                    ' Names are split on underscores: for opstamp_500_DEV01_x.txt, sname(1) is
                    ' 500, used as the stamp, and sname(2) is DEV01, used as the serial number.
                    ' With only two underscores the extension stays on the serial, as in
                    ' DEV01.txt. A name with fewer than three parts throws here and the file is
                    ' skipped.
                    Dim sname As String() = deviceFile.Name.Split(New Char() {"_"c})
                    Dim OpStamp As String = sname(1).ToString
                    Dim DeviceID As Integer = 0
                    If (CheckDeviceExists(sname(2).ToString, DeviceID, SettingsFilePath, strDataFile) = True) Then

                        ' Operation logs are stored before the file is executed. If storing or
                        ' execution fails, the file stays and the same logs are sent again on the next pass,
                        ' where primary key violations are not treated as errors.
                        Dim Isadded = AddDeviceOperationLogs(strdata, sname(2).ToString, SettingsFilePath, strDataFile)

                        ' Runs even when storing the operation logs failed; both results are
                        ' needed before the file is deleted.
                        Dim IsExecuted = ExecuteOperation(sname(2).ToString, strdata, SettingsFilePath, strDataFile)

                        If IsExecuted = True AndAlso Isadded = True Then
                            File.Delete(strFilePath1)
                        End If

                        objErrorObj = New ErrorObj
                        ' The op stamp is updated whenever the device exists, whether or not the
                        ' file was deleted, and the result is not checked.
                        Dim IsOpStampUpdated = UpdateDeviceOpStamp(sname(2).ToString, OpStamp, SettingsFilePath)

                    End If
                Else
                    Dim strFilePath1 As String = DevicePath & "\" & deviceFile.Name
                    strdata = File.ReadAllText(strFilePath1)
                    Dim sname As String() = deviceFile.Name.Split(New Char() {"_"c})

                    Dim TransactionStamp As String = sname(1).ToString

                    Dim IsServerLogsAdded As Boolean = False
                    objErrorObj = New ErrorObj
                    Dim DeviceID As Integer = 0
                    Dim IsDirty As Boolean

                    If (CheckDeviceExists(sname(2).ToString, DeviceID, SettingsFilePath, strDataFile) = True) Then

                        ' IsDirty is always True when this returns True, so a successful store
                        ' always updates the transaction stamp and deletes the file; a PRIMARY KEY
                        ' failure counts as success here too.
                        If AddMonthwiseDeviceLogs(DeviceID, strdata, IsDirty, IsServerLogsAdded, sname(2).ToString, SettingsFilePath, strDataFile) = True Then

                            If IsDirty = True Then
                                Dim isTransactionUpdated = UpdateDeviceTransactionStamp(sname(2).ToString, TransactionStamp, SettingsFilePath)

                            End If
                            File.Delete(strFilePath1)
                        End If

                    End If
                    strdata = Nothing
                End If
            Catch ex As Exception

            End Try


        Next
        dirInfo = Nothing
        files = Nothing
        dirInfo1 = Nothing
        Files1 = Nothing
    End Sub

    ''' <summary>
    ''' Success means the library left the error message empty; with VB string comparison a Nothing
    ''' message also counts as empty.
    ''' </summary>
    Public Function UpdateDeviceTransactionStamp(ByVal SerialNumber As String, ByVal TransactionStamp As String, ByVal sSource As String) As Boolean
        Dim objErrorObj As New ErrorObj
        Manage.ServiceManagement.UpdateDeviceTransactionStampBySerialNumber(SerialNumber, TransactionStamp, objErrorObj, sSource)
        If objErrorObj.Message <> "" Then
            Return False
        Else

            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns True only when the existence check and the id lookup both report no error and the
    ''' device exists; DeviceId is filled only on that path and otherwise keeps the caller's 0.
    ''' </summary>
    Public Function CheckDeviceExists(ByVal SerialNumber As String, ByRef DeviceId As Integer, ByVal sSource As String, ByVal DirPath As String) As Boolean
        Dim objErrorObj As ErrorObj = New ErrorObj
        Dim IsDeviceExists As Boolean = False


        Manage.ServiceManagement.CheckExistenceOfDevice(SerialNumber, IsDeviceExists, objErrorObj, sSource)


        If objErrorObj.Message <> "" Then

            Return False
        Else
            If IsDeviceExists = True Then
                objErrorObj = New ErrorObj

                Manage.ServiceManagement.GetDeviceIdBySerialNumber(SerialNumber, DeviceId, objErrorObj, sSource)

                If objErrorObj.Message <> "" Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Hands the whole file text to the library in one call. Whatever the library writes to isDirty
    ''' is overwritten with True, then reset to False only when a non-PRIMARY KEY error makes the
    ''' call return False. The result of ErrorOccured is ignored here; the PRIMARY KEY test alone
    ''' decides.
    ''' </summary>
    Public Function AddMonthwiseDeviceLogs(ByVal DeviceId As Integer, ByVal strData As String, ByRef isDirty As Boolean, ByRef IsErrorOccured As Boolean, ByVal SerialNo As String, ByVal sSource As String, ByVal DirPath As String) As Boolean

        Dim objErrorObj As ErrorObj = New ErrorObj

        Dim intRowsAffected As Integer = 0
        Manage.ServiceManagement.AddDeviceLogsForWebMonthwise(DeviceId, strData, isDirty, objErrorObj, oParallelDatabaseDetails, sSource, SerialNo)
        isDirty = True
        If objErrorObj.Message <> "" Then
            ErrorOccured(objErrorObj, strData, SerialNo, sSource, "AddMonthwiseDeviceLogs", DirPath)
            If objErrorObj.Message.Contains("PRIMARY KEY") Then
                Return True
            Else
                isDirty = False
                Return False
            End If
        Else
            Return True
        End If


    End Function
    ''' <summary>
    ''' Classifies an ErrorObj by its message alone: True for a real error, False for an empty
    ''' message or one containing PRIMARY KEY, which callers treat as duplicates.
    ''' </summary>
    Public Function ErrorOccured(ByVal objErrorObj As ErrorObj, ByVal StrData As String, ByVal SerialNo As String, ByVal sSource As String, ByVal FunName As String, ByVal DirPath As String) As Boolean
        If objErrorObj.Message.Contains("PRIMARY KEY") Then

            Return False

        ElseIf objErrorObj.Message <> "" Then

            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same success rule as UpdateDeviceTransactionStamp: an empty error message returns True.
    ''' </summary>
    Public Function UpdateDeviceOpStamp(ByVal SerialNumber As String, ByVal OpStamp As String, ByVal sSource As String) As Boolean
        Dim objErrorObj As New ErrorObj
        Manage.ServiceManagement.UpdateDeviceOpStampBySerialNumber(SerialNumber, OpStamp, objErrorObj, sSource)
        If objErrorObj.Message <> "" Then
            Return False
        Else

            Return True
        End If
    End Function

    ''' <summary>
    ''' Each LF becomes CRLF before splitting on CR, so every piece after the first starts with LF:
    ''' "A" LF "B" LF gives "A", LF "B" and a lone LF. Each row is handed to its helper still
    ''' carrying that leading LF.
    ''' </summary>
    Public Function ExecuteOperation(ByVal SerialNumber As String, ByVal strData As String, ByVal sSource As String, ByVal DirPath As String) As Boolean
        strData = strData.Replace(Constants.vbLf, Constants.vbCrLf)

        Dim strArrRows() As String
        Dim i As Integer

        strArrRows = strData.Split(Constants.vbCr)

        ' Stops at Length - 2, so the piece after the final break is skipped and a last row
        ' without a trailing break is not run. Rows run in order, and the first helper that fails
        ' ends the call with False, leaving later rows unrun.
        For i = 0 To strArrRows.Length - 2
            Dim strArrUsers() As String = strArrRows(i).Split(Constants.vbTab)
            ' A row is routed by a substring test on its first tab field; rows matching none of
            ' the four markers are passed over.
            If strArrUsers(0).Contains("USER PIN") Then
                If AddUsers(SerialNumber, strArrRows(i), sSource, DirPath) = False Then
                    Return False
                End If
            ElseIf (strArrUsers(0).Contains("FP PIN")) Then
                If AddUserFPs(SerialNumber, strArrRows(i), sSource, DirPath) = False Then
                    Return False
                End If
            ElseIf (strArrUsers(0).Contains("OPLOG 9")) Then
                If DeleteUsersByUserpin(SerialNumber, strArrRows(i), sSource, DirPath) = False Then
                    Return False
                End If
            ElseIf (strArrUsers(0).Contains("OPLOG 13")) Then
                If DeleteAllUsers() = False Then
                    Return False
                End If
            End If
        Next
        Return True

    End Function

    Public Function DeleteAllUsers() As Boolean
        Dim objErrorObj As New ErrorObj

        Return True
    End Function
    ''' <summary>
    ''' Receives one row from ExecuteOperation and saves the user it describes through
    ''' SaveEmployeeBioForWeb; returns False on a real library error or any exception.
    ''' </summary>
    Public Function AddUsers(ByVal SerialNo As String, ByVal strData As String, ByVal sSource As String, ByVal DirPath As String) As Boolean

        Dim EmployeeName As String = ""
        Dim Password As String = ""
        Dim CardNumber As String = ""
        Dim Privilege As String = ""
        Dim Fngr As String = ""

        Dim Face As String = ""
        Dim BioVer As String = "9"
        Dim arrFP As New ArrayList
        strData = strData.Replace(Constants.vbLf, Constants.vbCrLf)
        Dim strArrRows() As String = strData.Split(Constants.vbCr)
        Dim i As Integer
        Try
            For i = 0 To strArrRows.Length - 1
                ' Splitting on = serves only to test the first segment for USER PIN; the fields
                ' themselves come from the tab split.
                Dim RowFields() As String = strArrRows(i).Split("=")

                If RowFields(0).Contains("USER PIN") Then
                    strArrRows(i) = strArrRows(i).Replace(Constants.vbTab, Constants.vbTab)

                    Dim Fields() As String = strArrRows(i).Split(Constants.vbTab)

                    Dim objEmployee As New Data.Master.Employee
                    Dim objErrorObj As New ErrorObj

                    objEmployee.DeviceCode = Fields(0).Replace("USER PIN=", "")
                    ' A row arriving as LF "USER PIN=7" splits into an empty piece, which fails
                    ' the test, and LF "USER PIN=7", whose code becomes LF "7" here; removing LF
                    ' and trimming leaves "7".
                    objEmployee.DeviceCode = Trim(objEmployee.DeviceCode.Replace(Constants.vbLf, ""))

                    Dim UserName As String = Trim(Fields(1).Replace("Name=", ""))
                    objEmployee.EmployeeName = UserName
                    CardNumber = ""
                    Dim grp As String = 0
                    Dim j As Integer = 0

                    Try
                        ' Every tab field is scanned: for Passwd=12, Card=99 and Grp=1 the values
                        ' become "12", "99" and "1", and grp keeps "0" when no Grp= field exists.
                        While j < Fields.Length

                            If Fields(j).Contains("Passwd=") Then
                                Password = Fields(j).Replace("Passwd=", "")
                            ElseIf Fields(j).Contains("Card=") Then
                                CardNumber = Fields(j).Replace("Card=", "")
                            ElseIf Fields(j).Contains("Grp=") Then
                                grp = Fields(j).Replace("Grp=", "")
                            ElseIf Fields(j).Contains("Pri=") Then
                                Privilege = Fields(j).Replace("Pri=", "")
                            End If
                            j = j + 1
                        End While
                    Catch ex As Exception

                    End Try

                    Dim EmployeeId As Integer = 0
                    Dim EmployeeSourceType As Integer = 1 ''integer as data type, hence 1
                    ' The lookup's error is not checked: objErrorObj is replaced next, so only the
                    ' save's error counts, and EmployeeId stays 0 if the lookup set nothing.
                    Manage.ServiceManagement.getEmployeeIdbyDeviceCodeForWeb(sSource, objEmployee.DeviceCode, EmployeeSourceType, EmployeeId, objErrorObj)

                    objErrorObj = New ErrorObj

                    Manage.ServiceManagement.SaveEmployeeBioForWeb(sSource, EmployeeId, objEmployee.EmployeeName, Password, CardNumber, grp, arrFP, Face, BioVer, objErrorObj)
                    If ErrorOccured(objErrorObj, strArrRows(i) & "/" & strData, SerialNo, sSource, "AddUsers", DirPath) = True Then
                        Return False
                    End If
                End If
            Next
        Catch ex As Exception
            ' A row with no second tab field, or any other exception, is turned into a message
            ' prefixed with the function name and the call fails.
            Dim objErrorObjcatch As New ErrorObj
            objErrorObjcatch.Message = "AddUser: " & ex.Message
            ErrorOccured(objErrorObjcatch, strArrRows(i) & "/" & strData, SerialNo, sSource, "AddUsers", DirPath)
            Return False

        Finally
            strArrRows = Nothing
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Saves one fingerprint template per FP PIN row, reading fields by fixed position: code, FID,
    ''' Size and TMP in the fifth field; the fourth field is not read.
    ''' </summary>
    Public Function AddUserFPs(ByVal SerialNo As String, ByVal strData As String, ByVal sSource As String, ByVal DirPath As String) As Boolean
        Dim objErrorObj As New ErrorObj
        Dim EmployeeName As String = ""
        Dim Password As String = ""
        Dim CardNumber As String = ""
        Dim Privilege As String = ""
        Dim fingerID As String = ""
        Dim tmpSize As Integer = 0
        Dim FPData As String
        Dim arrFP As ArrayList
        Dim BioVer As String = "9"
        Dim grp As Integer = 0
        Dim Face As String = ""

        strData = strData.Replace(Constants.vbLf, Constants.vbCrLf)
        Dim strArrRows() As String = strData.Split(Constants.vbCr)


        Dim i As Integer
        Try
            For i = 0 To strArrRows.Length - 1
                Dim RowFields() As String = strArrRows(i).Split("=")

                If RowFields(0).Contains("FP PIN") Then
                    arrFP = New ArrayList
                    Dim objEmployee As New Data.Master.Employee
                    objErrorObj = New ErrorObj
                    strArrRows(i) = strArrRows(i).Replace(Constants.vbTab, Constants.vbTab)

                    Dim Fields() As String = strArrRows(i).Split(Constants.vbTab)
                    objEmployee.DeviceCode = Fields(0).Replace("FP PIN=", "")
                    objEmployee.DeviceCode = Trim(objEmployee.DeviceCode.Replace(Constants.vbLf, ""))

                    fingerID = Fields(1).Replace("FID=", "")
                    ' A Size that is not numeric makes CInt throw, which the catch below turns
                    ' into False.
                    tmpSize = CInt(Fields(2).Replace("Size=", ""))

                    ' Size 512 gives BioVer "9"; size 700 or more, such as 1024, gives "10".
                    If (tmpSize < 700) Then
                        BioVer = "9"
                    Else

                        BioVer = "10"
                    End If

                    FPData = Fields(4).Replace("TMP=", "")
                    arrFP.Add(FPData)
                    Dim EmployeeId As Integer = 0
                    Dim EmployeeSourceType As Integer = 1 ''integer as data type, hence 1
                    Manage.ServiceManagement.getEmployeeIdbyDeviceCodeForWeb(sSource, objEmployee.DeviceCode, EmployeeSourceType, EmployeeId, objErrorObj)

                    objErrorObj = New ErrorObj
                    Dim UserName As String = ""
                    ' Name, password and card are sent empty and grp as 0, with the template list
                    ' and finger id.
                    Manage.ServiceManagement.SaveEmployeeBioForWeb(sSource, EmployeeId, UserName, Password, CardNumber, grp, arrFP, Face, BioVer, objErrorObj, fingerID)

                    If ErrorOccured(objErrorObj, strArrRows(i) & "/" & strData, SerialNo, sSource, "AddUserFPs", DirPath) = True Then
                        Return False
                    End If
                End If
            Next

        Catch ex As Exception
            Dim objErrorObjcatch As New ErrorObj
            objErrorObjcatch.Message = "AddUserFPs: " & ex.Message
            ErrorOccured(objErrorObjcatch, strArrRows(i) & "/" & strData, SerialNo, sSource, "AddUserFPs", DirPath)
            Return False
        Finally
            strArrRows = Nothing
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Looks up the employee id for the code in the fourth tab field of each non-empty piece of the
    ''' row.
    ''' </summary>
    Public Function DeleteUsersByUserpin(ByVal SerialNo As String, ByVal strData As String, ByVal sSource As String, ByVal DirPath As String) As Boolean
        strData = strData.Replace(Constants.vbLf, Constants.vbCrLf)
        Dim strArrRows() As String = strData.Split(Constants.vbCr)
        Dim i As Integer

        For i = 0 To strArrRows.Length - 1
            Dim strArrUsers() As String = strArrRows(i).Split(Constants.vbTab)

            ' The leading LF of a row from ExecuteOperation yields an empty first piece after the
            ' split on CR; this test skips it.
            If strArrUsers(0) <> "" Then
                Dim objErrorObj As New ErrorObj
                Dim DeviceCode As String
                DeviceCode = Trim(strArrUsers(3))
                Dim EmployeeId As Integer = 0
                Dim EmployeeSourceType As Integer = 1 ''integer as data type, hence 1
                Manage.ServiceManagement.getEmployeeIdbyDeviceCodeForWeb(sSource, DeviceCode, EmployeeSourceType, EmployeeId, objErrorObj)

                objErrorObj = New ErrorObj
                If ErrorOccured(objErrorObj, strArrRows(i) & "/" & strData, SerialNo, sSource, "DeleteUsersByUserpin", DirPath) = True Then
                    Return False
                End If

            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Exceptions are swallowed, leaving both shared fields as the last successful call set them.
    ''' </summary>
    Public Sub GetParallelDatabaseExportDetails(ByVal sSource As String)
        Dim objParallelDatabaseDetails As New Data.Master.ParallelDatabaseDetails
        Dim objError As New ErrorObj
        Try
            Manage.ServiceManagement.GetParallelDatabaseDetailsForWeb(objParallelDatabaseDetails, objError, sSource)

            oParallelDatabaseDetails = objParallelDatabaseDetails
            ErrorMessage = objError.Message

        Catch ex As Exception
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Stores one operation-log entry per OPLOG row and stops with False at the first real error.
    ''' </summary>
    Public Function AddDeviceOperationLogs(ByVal strdata As String, ByVal SerialNo As String, ByVal sSource As String, ByVal DirPath As String) As Boolean
        Dim objErrorObj As New ErrorObj
        Dim OPLogCode As Integer = 0
        Dim OperationTime As String = ""
        Dim OPLogString As String = ""

        strdata = strdata.Replace(Constants.vbLf, Constants.vbCrLf)
        Dim strArrRows() As String = strdata.Split(Constants.vbCr)
        Dim i As Integer
        For i = 0 To strArrRows.Length - 2
            Dim strArrUsers() As String = strArrRows(i).Split(Constants.vbTab)
            If strArrUsers(0).Contains("OPLOG") Then

                ' The text after "OPLOG " is converted implicitly to Integer, so "OPLOG 13" gives
                ' 13.
                OPLogCode = strArrUsers(0).Replace("OPLOG ", "")

                ' The third tab field is parsed by CDate in the current culture and rewritten as
                ' yyyy-MM-dd HH:mm:ss. A field that does not parse throws out of this function, so
                ' the file-level catch skips the file before ExecuteOperation runs.
                OperationTime = CDate(strArrUsers(2)).ToString("yyyy-MM-dd HH:mm:ss")
                Manage.ServiceManagement.AddDeviceOperationLogs(OPLogCode, OperationTime, SerialNo, objErrorObj, sSource)

                If ErrorOccured(objErrorObj, strArrRows(i) & "/" & strdata, SerialNo, sSource, "AddDeviceOperationLogs", DirPath) = True Then
                    Return False

                End If
            End If

        Next
        Return True
    End Function

    Sub Application_End(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when the application ends
    End Sub


    Sub Application_Error(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when an error occurs
    End Sub

    Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when the session is started
    End Sub

    Sub Session_End(ByVal sender As Object, ByVal e As EventArgs)
        ' Fires when the session ends
    End Sub
End Class
End Namespace
