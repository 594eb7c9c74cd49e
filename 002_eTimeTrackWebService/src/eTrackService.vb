' Runs as a Windows service that imports device files dropped into web folders into a database
' through ServiceManagement. Each pass reads WebFolderPathName.txt beside the service executable.
' For each listed folder in turn, it finds Settings.txt and the DeviceInfo subfolder, loads the
' parallel-database details into a shared field, then handles every .txt file in DeviceInfo. Files
' whose name contains "opstamp" carry operation rows that are recorded and then applied as user,
' fingerprint or deletion changes; other files carry transaction logs stored month-wise. A
' processed file is deleted only after its data is stored, so a failed file is retried on a later
' pass, and errors go to daily files in each folder's ErrorFiles subfolder. A one-second timer
' repeats the pass; it is stopped while a pass runs and restarted after it.
Imports System.Text

Imports eBioServerLibrary.Data
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Master
Imports eTimeTrackLiteLibrary.Libraries
Imports eBioServerLibrary.Manage
Imports eTimeTrackLiteLibrary.Trace
Imports System.IO
Imports System.Threading
Imports System.ServiceProcess
Imports System.ComponentModel
Imports System.Timers
Imports System.Configuration.Install
Imports System.Management
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class eTrackService
    Inherits System.ServiceProcess.ServiceBase
    ''' <summary>
    ''' Holds the message from the most recent parallel-database details read and is overwritten on
    ''' each folder's read.
    ''' </summary>
    Private Shared ErrorMessage As String = ""
    ''' <summary>
    ''' Created in OnStart with a 1000 ms interval; because it is shared, OnStart, OnStop and
    ''' OnElapsedTime all act on the same instance.
    ''' </summary>
    Private Shared timer As System.Timers.Timer
    Private Shared timer1 As System.Timers.Timer
    ''' <summary>
    ''' Holds the details for the folder being processed. GetParallelDatabaseExportDetails replaces
    ''' it before that folder's files are read, and AddMonthwiseDeviceLogs passes it to the
    ''' month-wise insert. It relies on folders being handled one at a time, which ProcessThreads
    ''' ensures by joining each thread.
    ''' </summary>
    Private Shared oParallelDatabaseDetails As ParallelDatabaseDetails
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not (Me.components) Is Nothing) Then
                Me.components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> _
    <MTAThread()> _
    Public Shared Sub Main()
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase
        ' More than one user Service may run within the same process. To add
        ' another service to this process, change the following line to
        ' create a second service object.
        ServicesToRun = New System.ServiceProcess.ServiceBase() {New eTrackService()}
        ' Run blocks until the service stops; meanwhile the service control manager calls OnStart
        ' and OnStop on this instance.
        System.ServiceProcess.ServiceBase.Run(ServicesToRun)
    End Sub

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  Do not modify it
    ' using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        ' 
        ' eTrackService
        ' 
        Me.ServiceName = "eTimeTrackWebService"

    End Sub
    ''' <summary>
    ''' The first pass runs synchronously here, so start-up returns only after every listed folder
    ''' has been processed once; the timer then takes over.
    ''' </summary>
    Protected Overrides Sub OnStart(ByVal args As String())
        Me.ProcessThreads()
        timer = New System.Timers.Timer(1000)
        Me.timer.Enabled = True

        ' Hook up the Elapsed event for the timer. 
        AddHandler timer.Elapsed, AddressOf Me.OnElapsedTime
    End Sub
    Protected Overrides Sub OnStop()

        ' Disabling before Dispose stops further Elapsed events from being raised.
        Me.timer.Enabled = False
        Me.timer.Dispose()

    End Sub
    Public Sub OnElapsedTime(ByVal source As Object, ByVal e As ElapsedEventArgs)
        ' Stopping first keeps later ticks from starting another pass while this one runs. Start
        ' afterwards means the next pass begins about one second after this one ends, not one
        ' second after it began.
        Me.timer.Stop()
        Me.ProcessThreads()
        Me.timer.Start()
    End Sub
    Public Sub OnElapsedTime1(ByVal source As Object, ByVal e As ElapsedEventArgs)
    End Sub
    ''' <summary>
    ''' Reads one web folder path per line and processes each on a background thread that is joined
    ''' at once, so folders run strictly in sequence. The forced collection after each folder
    ''' releases that folder's objects before the next starts. Any exception, such as a missing list
    ''' file or an unresolved service path, ends the whole pass silently, and the next tick tries
    ''' again.
    ''' </summary>
    Private Sub ProcessThreads()
        Dim WebFolderPathName As String = ""

        Try

            ' The name matches the ServiceName set in InitializeComponent. If WMI finds no such
            ' service, Nothing comes back and the Substring below throws into the catch.
            Dim strServiceName = GetPathOfService("eTimeTrackWebService")
            ' Drops the first character and keeps everything up to and including the last
            ' separator. For a quoted PathName "C:\svc\app.exe" (quotes included), LastIndexOf
            ' gives 7 and Substring(1, 7) yields C:\svc\ .
            strServiceName = strServiceName.Substring(1, strServiceName.LastIndexOf(Path.DirectorySeparatorChar))

            Dim filePath As String = strServiceName + "\" + "WebFolderPathName.txt"
            Using objReader As StreamReader = File.OpenText(filePath)
                Do While objReader.Peek <> -1

                    WebFolderPathName = objReader.ReadLine()
                    Dim th As New Thread(AddressOf ProcessDeviceLogs)
                    th.IsBackground = True
                    th.Start(WebFolderPathName)
                    th.Join()
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                Loop
                objReader.Close()
                objReader.Dispose()
            End Using

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs on the thread started by ProcessThreads, with one line of the list file as the folder
    ''' path.
    ''' </summary>
    Public Sub ProcessDeviceLogs(ByVal strWebFolderPath)

        '|---- Folder Path for error files ----|
        Dim ErrorFilePath = strWebFolderPath.ToString + "\ErrorFiles"

        If Not Directory.Exists(ErrorFilePath) Then
            Directory.CreateDirectory(ErrorFilePath)
        End If

        ' Old error files are pruned before this pass adds new ones, so a file created today is
        ' never the one removed.
        DeleteOldErrorText(ErrorFilePath)

        Dim objErrorObj As New ErrorObj
        Dim info As System.IO.FileInfo() ' file
        Dim infodir As System.IO.DirectoryInfo()
        Dim dinfo As System.IO.DirectoryInfo
        Dim sPath = ""

        Dim di As DirectoryInfo = New DirectoryInfo(strWebFolderPath)

        ' Settings.txt is found by exact name; its full path becomes the source passed to every
        ' ServiceManagement call for this folder.
        Dim diar As FileInfo() = di.GetFiles("*.txt")
        Dim settigsfile = ""
        For Each dra As FileInfo In diar
            If (dra.Name = "Settings.txt") Then
                settigsfile = dra.FullName
            End If

        Next

        If (di.Exists) Then
            infodir = di.GetDirectories()
            For Each dir As DirectoryInfo In infodir
                If (dir.Name = "DeviceInfo") Then
                    sPath = dir.FullName
                End If
            Next

        End If

        ' Loaded before any DeviceInfo file is read, so this folder's month-wise inserts see this
        ' folder's details.
        GetParallelDatabaseExportDetails(settigsfile)

        ' A folder without DeviceInfo has nothing to import.
        If sPath = "" Then
            Exit Sub
        End If
        dinfo = New DirectoryInfo(sPath)
        info = dinfo.GetFiles("*.txt")
        Dim partialData As Boolean
        Dim StrLogData As String

        ' Each file is handled in its own Try, so a failure leaves that file in place for the next
        ' pass and processing moves on to the next file.
        For Each file As FileInfo In info
            Try
                ' Operation-log files: every OPLOG row is recorded first, then user, fingerprint
                ' and deletion rows are applied. The file is deleted only if every row is recorded
                ' and every operation succeeds, but the op stamp is updated whenever the device
                ' exists.
                If file.Name.Contains("opstamp") Then
                    Dim filepath1 = sPath & "\" & file.Name
                    StrLogData = System.IO.File.ReadAllText(filepath1)
                    ' The second and third underscore-separated parts of the name are the op stamp
                    ' and the device serial number. A name with fewer than three parts throws, and
                    ' the file is skipped.
                    Dim array() As String = file.Name.Split("_")
                    Dim OpLogStamp = array(1).ToString
                    Dim DeviceId As Integer = 0
                    If CheckDeviceExists(array(2).ToString, DeviceId, settigsfile, ErrorFilePath) Then
                        Dim IsAdded As Boolean = AddDeviceOperationLogs(StrLogData, array(2).ToString, settigsfile, ErrorFilePath)
                        ' Recording has already run, and ExecuteOperation runs even if recording
                        ' failed; the file is deleted only when both return True.
                        If ExecuteOperation(array(2).ToString, StrLogData, settigsfile, ErrorFilePath) AndAlso IsAdded Then
                            System.IO.File.Delete(filepath1)
                        End If
                        objErrorObj = New ErrorObj()
                        If UpdateDeviceOpStamp(array(2).ToString, OpLogStamp, settigsfile) Then

                        End If
                    End If


                Else


                    Dim filepath1 = sPath & "\" & file.Name
                    StrLogData = System.IO.File.ReadAllText(filepath1)
                    ' Uses the same name layout as the op-stamp branch, with the second part taken
                    ' as the transaction stamp.
                    Dim array() As String = file.Name.Split("_")
                    Dim TransactionStamp = array(1).ToString
                    partialData = False
                    objErrorObj = New ErrorObj()
                    Dim DeviceId As Integer = 0
                    Dim isDirty As Boolean
                    If CheckDeviceExists(array(2).ToString, DeviceId, settigsfile, ErrorFilePath) Then
                        ' Returns True on success or on a duplicate-key error, in both cases with
                        ' isDirty True, so the stamp is updated and the file deleted. Any other
                        ' error returns False and the file stays for a retry; a device that is not
                        ' found also leaves the file untouched.
                        If AddMonthwiseDeviceLogs(DeviceId, StrLogData, isDirty:=isDirty, IsErrorOccured:=partialData, SerialNo:=array(2).ToString, sSource:=settigsfile, DirPath:=ErrorFilePath) Then
                            If (isDirty) Then
                                UpdateDeviceTransactionStamp(array(2).ToString, TransactionStamp, settigsfile)
                            End If
                            System.IO.File.Delete(filepath1)
                        End If
                    End If
                    StrLogData = Nothing
                End If

            Catch ex As Exception

            End Try
        Next

        dinfo = Nothing
        info = Nothing
        di = Nothing
        diar = Nothing

    End Sub

    ''' <summary>
    ''' Queries WMI Win32_Service by name and returns the PathName of the first match, which is the
    ''' executable command line, or Nothing when no service has that name. The name is placed into
    ''' the WQL text unescaped, so it must not contain a single quote.
    ''' </summary>
    Shared Function GetPathOfService(ByVal serviceName As String) As String
        Dim filter As New WqlObjectQuery(String.Format("SELECT * FROM Win32_Service WHERE Name = '{0}'", serviceName))
        Dim search As New ManagementObjectSearcher(filter)
        Dim results As ManagementObjectCollection = search.Get()

        For Each result As ManagementObject In results
            Return result.GetPropertyValue("PathName").ToString()
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Converts the bytes from code page 936 to UTF-8 bytes and decodes those, giving the same text
    ''' as decoding with code page 936 directly.
    ''' </summary>
    Function GB2312ToUTF8(toConv As Byte()) As String
        Dim utf8 As Encoding = Encoding.UTF8
        Dim gb2312 As Encoding = Encoding.GetEncoding(936)

        Dim tobin As Byte() = System.Text.Encoding.Convert(gb2312, utf8, toConv)

        Return Encoding.UTF8.GetString(tobin)

    End Function

    ''' <summary>
    ''' Records every row whose first tab field contains OPLOG, in order. It stops at the first row
    ''' whose save fails with anything other than a duplicate key and returns False; rows saved
    ''' before that stay saved. Empty text gives no rows and returns True.
    ''' </summary>
    Public Function AddDeviceOperationLogs(ByVal strdata As String, SerialNo As String, sSource As String, DirPath As String) As Boolean
        Dim objErrorObj As New ErrorObj()
        Dim OpLogsKey As Integer = 0
        Dim Details As String = ""
        Dim DateTimeRecord = ""
        strdata = strdata.Replace(vbLf, vbCrLf)
        Dim PunchRecords As String() = strdata.Split(vbCrLf)
        ' Length - 2 skips the last piece of the split, which is empty when the text ends with a
        ' line break; a final row without one is therefore not read.
        For i As Integer = 0 To PunchRecords.Length - 2
            Dim PunchRecord As String = PunchRecords(i)
            Dim Fields As String() = PunchRecord.Split(vbTab)
            If Fields(0).Contains("OPLOG") Then
                ' For a first field of "OPLOG 9" the key is 9. A remainder that is not a number
                ' throws out to the caller's per-file catch, and the third tab field must parse as
                ' a date for CDate.
                OpLogsKey = Fields(0).Replace("OPLOG ", "")
                DateTimeRecord = CDate(Fields(2)).ToString("yyyy-MM-dd HH:mm:ss")

                ServiceManagement.AddDeviceOperationLogs(OpLogsKey, DateTimeRecord, SerialNo, objErrorObj, sSource)
                If (ErrorOccured(objErrorObj, PunchRecord & "/" & strdata, SerialNo, sSource, "AddDeviceOperationLogs", DirPath)) Then
                    Return False
                End If
            End If
        Next

        Return True

    End Function

  

    ''' <summary>
    ''' Uses local time in yyyy-MM-dd HH:mm:ss form; success means the library left the ErrorObj
    ''' message empty.
    ''' </summary>
    Public Function UpdateDeviceLastPing(SerialNumber As String) As Boolean
        Dim objErrorObj As New ErrorObj()

        Dim LastPing As String = Now.ToString("yyyy-MM-dd HH:mm:ss")
        DeviceManagement.UpdateDeviceLastPingBySerialNumber(SerialNumber, LastPing, objErrorObj)
        If (objErrorObj.Message <> "") Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Follows the same empty-message test; the stamp is written by serial number against the
    ''' folder's settings source.
    ''' </summary>
    Public Function UpdateDeviceTransactionStamp(SerialNumber As String, TransactionStamp As String, sSource As String) As Boolean
        Dim objErrorObj As New ErrorObj()
        ServiceManagement.UpdateDeviceTransactionStampBySerialNumber(SerialNumber, TransactionStamp, objErrorObj, sSource)
        If (objErrorObj.Message <> "") Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Called for every op-stamp file whose device exists, whatever the row results were.
    ''' </summary>
    Public Function UpdateDeviceOpStamp(SerialNumber As String, OpStamp As String, sSource As String) As Boolean
        Dim objErrorObj As New ErrorObj()
        ServiceManagement.UpdateDeviceOpStampBySerialNumber(SerialNumber, OpStamp, objErrorObj, sSource)
        If (objErrorObj.Message <> "") Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Uses DeviceManagement without a settings source, unlike CheckDeviceExists.
    ''' </summary>
    Public Function GetDeviceIdBySerialNumber(SerialNumber As String, ByRef DeviceId As Integer) As Boolean
        Dim objErrorObj As New ErrorObj()
        DeviceManagement.GetDeviceIdBySerialNumber(SerialNumber, DeviceId, objErrorObj)
        If (objErrorObj.Message <> "") Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Performs two lookups: existence, then id. False covers three cases: a failed existence check
    ''' and a failed id lookup, both logged under DirPath, and a missing device, which is not
    ''' logged. DeviceId is set only on the way to True.
    ''' </summary>
    Public Function CheckDeviceExists(SerialNumber As String, ByRef DeviceId As Integer, sSource As String, DirPath As String) As Boolean
        Dim objErrorObj As New ErrorObj()
        Dim Result As Boolean = False
        ServiceManagement.CheckExistenceOfDevice(SerialNumber, Result, objErrorObj, sSource)
        If (objErrorObj.Message <> "") Then
            WriteErrorText(SerialNumber & "_CheckDeviceExists:" & objErrorObj.Message, DirPath)
            Return False
        Else
            If (Result) Then
                objErrorObj = New ErrorObj()
                ServiceManagement.GetDeviceIdBySerialNumber(SerialNumber, DeviceId, objErrorObj, sSource)
                If (objErrorObj.Message <> "") Then
                    WriteErrorText(SerialNumber & "_GetDeviceId:" & objErrorObj.Message, DirPath)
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
    ''' Hands the whole file text to the month-wise insert along with the shared parallel-database
    ''' details. isDirty is forced True after the call and reset only on a non-duplicate error, so
    ''' any value the library set is overwritten.
    ''' </summary>
    Public Function AddMonthwiseDeviceLogs(DeviceId As Integer, strData As String, ByRef isDirty As Boolean, ByRef IsErrorOccured As Boolean, SerialNo As String, sSource As String, DirPath As String) As Boolean
        Dim objErrorObj As New ErrorObj()
        Dim rowsAffected As Integer = 0
        ServiceManagement.AddDeviceLogsForWebMonthwise(DeviceId, strData, isDirty, objErrorObj, oParallelDatabaseDetails, sSource, SerialNo)
        isDirty = True
        If (objErrorObj.Message <> "") Then
            ErrorOccured(objErrorObj, strData, SerialNo, sSource, "AddMonthwiseDeviceLogs", DirPath)
            ' A duplicate-key error counts as success, so the caller deletes the file and updates
            ' the transaction stamp.
            If (objErrorObj.Message.Contains("PRIMARY KEY")) Then
                Return True
            Else
                isDirty = False

                Return False
            End If
        Else
            Return True
        End If
    End Function
    Public Sub GetParallelDatabaseExportDetails(sSource As String)
        Dim oParalleDatabaseDetails As New ParallelDatabaseDetails
        Dim objErrorObj As New ErrorObj()
        Try
            ' Set before the read, so a read that throws leaves empty details, not the previous
            ' folder's.
            oParallelDatabaseDetails = oParalleDatabaseDetails
            ServiceManagement.GetParallelDatabaseDetailsForWeb(oParalleDatabaseDetails, objErrorObj, sSource)
            ErrorMessage = objErrorObj.Message
        Catch ex As Exception

        End Try


    End Sub


    Public Sub UploadLogsToParallelDatabase(ByVal objDeviceLogs As DeviceLogs)
    End Sub

    ''' <summary>
    ''' Duplicate-key messages are checked first and never reported, even though they are non-empty.
    ''' Any other non-empty message is appended to today's error file as serial_Function:message and
    ''' returns True; for example, serial SN1 failing in AddUsers writes SN1_AddUsers: followed by
    ''' the message.
    ''' </summary>
    Public Function ErrorOccured(objErrorObj As ErrorObj, StrData As String, SerialNo As String, sSource As String, FunName As String, DirPath As String) As Boolean
        If (objErrorObj.Message.Contains("PRIMARY KEY")) Then
            Return False
        End If

        If (objErrorObj.Message <> "") Then
            WriteErrorText(SerialNo & "_" & FunName & ":" & objErrorObj.Message, DirPath)
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Applies one row at a time in file order, choosing by the first tab field: USER PIN, FP PIN,
    ''' OPLOG 9 and OPLOG 13 rows each go to their own method, and other rows are ignored. The first
    ''' failure returns False and leaves later rows unapplied, so the file is kept and all its rows
    ''' are applied again on the next pass.
    ''' </summary>
    Public Function ExecuteOperation(SerialNumber As String, strData As String, sSource As String, DirPath As String) As Boolean
        strData = strData.Replace(vbLf, vbCrLf)
        Dim PunchRecords As String() = strData.Split(vbCrLf)
        For i As Integer = 0 To PunchRecords.Length - 2
            Dim PunchRecord As String = PunchRecords(i)
            Dim Fields As String() = PunchRecord.Split(vbTab)
            ' Contains matches anywhere in the field, so the checks run in this order and the
            ' first match wins.
            If Fields(0).Contains("USER PIN") Then
                If Not AddUsers(SerialNumber, PunchRecord, sSource, DirPath) Then
                    Return False
                End If
            ElseIf Fields(0).Contains("FP PIN") Then
                If Not AddUserFPs(SerialNumber, PunchRecord, sSource, DirPath) Then
                    Return False
                End If
            ElseIf Fields(0).Contains("OPLOG 9") Then
                If Not DeleteUsersByUserpin(SerialNumber, PunchRecord, sSource, DirPath) Then
                    Return False
                End If
            ElseIf Fields(0).Contains("OPLOG 13") Then
                If Not DeleteAllUsers() Then
                    Return False
                End If
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Returns True without any database call, so OPLOG 13 rows never stop a file.
    ''' </summary>
    Public Function DeleteAllUsers() As Boolean
        Dim objErrorObj As New ErrorObj
        Return True
    End Function
    ''' <summary>
    ''' Called with a single row. A save error other than a duplicate key, or an exception (for
    ''' example a row without a second tab field), makes this return False.
    ''' </summary>
    Public Function AddUsers(SerialNo As String, strData As String, sSource As String, DirPath As String) As Boolean
        Dim Passwd As String = ""
        Dim Card As String = ""
        Dim Grp As String = ""
        Dim Pri As String = ""
        Dim BioVer As String = "9"
        Dim Face As String = ""
        Dim arrFP As New ArrayList()
        strData = strData.Replace(vbLf, vbCrLf)
        Dim UserRow As String() = strData.Split(vbCrLf)
        Dim i As Integer = 0

        Try

            Do While i < UserRow.Length
                Dim UserRowCount As String() = UserRow(i).Split("=")
                If UserRowCount(0).Contains("USER PIN") Then
                    UserRow(i) = UserRow(i).Replace("	", vbTab)
                    Dim UserField As String() = UserRow(i).Split(vbTab)
                    Dim Employee As New Employee()
                    Dim objErrorObj As New ErrorObj()
                    Employee.DeviceCode = UserField(0).Replace("USER PIN=", "")
                    Employee.DeviceCode = Trim(Employee.DeviceCode.Replace(vbLf, ""))
                    Employee.EmployeeName = Trim(UserField(1).Replace("Name=", ""))
                    Card = ""
                    ' Grp is a String here, so the default 0 is stored as "0". Card is reset per
                    ' row, while Passwd and Pri keep any earlier row's value.
                    Grp = 0
                    ' Fields are matched by key anywhere in the tab list, so their order does not
                    ' matter; a failure here is swallowed and the save goes ahead with what was
                    ' parsed.
                    Try
                        Dim fieldCtr As Integer = 0
                        Do While fieldCtr < UserField.Length
                            If UserField(fieldCtr).Contains("Passwd=") Then
                                Passwd = UserField(fieldCtr).Replace("Passwd=", "")
                            ElseIf UserField(fieldCtr).Contains("Card=") Then
                                Card = UserField(fieldCtr).Replace("Card=", "")
                            ElseIf UserField(fieldCtr).Contains("Grp=") Then
                                Grp = UserField(fieldCtr).Replace("Grp=", "")
                            ElseIf UserField(fieldCtr).Contains("Pri=") Then
                                Pri = UserField(fieldCtr).Replace("Pri=", "")
                            End If
                            fieldCtr += 1
                        Loop
                    Catch ex As Exception
                    End Try
                    Dim EmployeeId As Integer = 0
                    ' The employee id is found by device code. The ErrorObj is then replaced, so
                    ' only the save's result decides the return value.
                    eBioServerLibrary.Manage.ServiceManagement.getEmployeeIdbyDeviceCodeForWeb(sSource, Employee.DeviceCode, 1, EmployeeId, objErrorObj)
                    objErrorObj = New ErrorObj()
                    ' An empty fingerprint list and an empty face are sent with BioVer 9, so a
                    ' USER row carries only name, password, card and group.
                    eBioServerLibrary.Manage.ServiceManagement.SaveEmployeeBioForWeb(sSource, EmployeeId, Employee.EmployeeName, Passwd, Card, Grp, arrFP, Face, BioVer, objErrorObj)
                    If ErrorOccured(objErrorObj, UserRow(i) & "/" & strData, SerialNo, sSource, "AddUsers", DirPath) Then
                        Return False
                    End If
                End If
                i += 1
            Loop

        Catch ex As Exception
            ' i still indexes the row being handled, so the logged text names that row.
            Dim objErrorObj = New ErrorObj()
            objErrorObj.Message = "AddUser: " & ex.Message
            ErrorOccured(objErrorObj, UserRow(i) & "/" & strData, SerialNo, sSource, "AddUsers", DirPath)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Reads fields by position, not key: PIN first, then FID, Size, and TMP as the fifth field; a
    ''' row with fewer fields throws and returns False after logging. The employee name, password
    ''' and card are sent empty with group 0, alongside the FID.
    ''' </summary>
    Public Function AddUserFPs(SerialNo As String, strData As String, sSource As String, DirPath As String) As Boolean
        Dim objErrorObj As New ErrorObj()
        Dim Passwd As String = ""
        Dim Card As String = ""
        Dim Grp As Integer = 0
        Dim Pri As String = ""
        Dim BioVer As String = "9"
        Dim Face As String = ""


        Dim FID As String = ""
        Dim Size_1 As Integer = 0
        Dim TMP_1 As String = ""

        strData = strData.Replace(vbLf, vbCrLf)
        Dim UserRow As String() = strData.Split(vbCrLf)
        Dim i As Integer
        Try
            For i = 0 To UserRow.Length - 1
                Dim UserRowCount As String() = UserRow(i).Split("=")
                If UserRowCount(0).Contains("FP PIN") Then
                    Dim arrFP As New ArrayList()
                    Dim Employee As New Employee()
                    objErrorObj = New ErrorObj()
                    UserRow(i) = UserRow(i).Replace("	", vbTab)
                    Dim UserField As String() = UserRow(i).Split(vbTab)
                    Employee.DeviceCode = UserField(0).Replace("FP PIN=", "")
                    Employee.DeviceCode = Trim(Employee.DeviceCode.Replace(vbLf, ""))
                    FID = UserField(1).Replace("FID=", "")
                    Size_1 = UserField(2).Replace("Size=", "")
                    ' A Size below 700 sends BioVer "9", otherwise "10"; for example, Size=512
                    ' gives "9". A non-numeric Size throws and the catch returns False.
                    If (Size_1 < 700) Then
                        BioVer = "9"
                    Else
                        BioVer = "10"

                    End If
                    TMP_1 = UserField(4).Replace("TMP=", "")
                    arrFP.Add(TMP_1)
                    Dim EmployeeId As Integer = 0
                    eBioServerLibrary.Manage.ServiceManagement.getEmployeeIdbyDeviceCodeForWeb(sSource, Employee.DeviceCode, 1, EmployeeId, objErrorObj)
                    objErrorObj = New ErrorObj()


                    Dim EmployeeName As String = ""
                    eBioServerLibrary.Manage.ServiceManagement.SaveEmployeeBioForWeb(sSource, EmployeeId, EmployeeName, Passwd, Card, Grp, arrFP, Face, BioVer, objErrorObj, FID)
                    If (ErrorOccured(objErrorObj, UserRow(i) & "/" & strData, SerialNo, sSource, "AddUserFPs", DirPath)) Then
                        Return False
                    End If
                End If
            Next

        Catch ex As Exception
            objErrorObj = New ErrorObj()
            objErrorObj.Message = "AddUserFPs: " & ex.Message
            ErrorOccured(objErrorObj, UserRow(i) & "/" & strData, SerialNo, sSource, "AddUserFPs", DirPath)
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Each split piece with a non-empty first field takes its device code from the fourth tab
    ''' field. A piece with fewer fields throws here uncaught, and the caller's per-file catch skips
    ''' the rest of the file, leaving it undeleted and its op stamp unchanged.
    ''' </summary>
    Public Function DeleteUsersByUserpin(SerialNo As String, strData As String, sSource As String, DirPath As String) As Boolean
        '' delete users.
        strData = strData.Replace(vbLf, vbCrLf)
        For Each strUsers In strData.Split(vbCrLf)
            Dim UserArr As String() = strUsers.Split(vbTab)
            If UserArr(0) <> "" Then
                Dim objErrorObj As New ErrorObj()
                Dim DeviceCode As String = Trim(UserArr(3))
                Dim EmployeeId As Integer = 0
                eBioServerLibrary.Manage.ServiceManagement.getEmployeeIdbyDeviceCodeForWeb(sSource, DeviceCode, 1, EmployeeId, objErrorObj)
                objErrorObj = New ErrorObj()
                If (ErrorOccured(objErrorObj, strUsers & "/" & strData, SerialNo, sSource, "DeleteUsersByUserpin", DirPath)) Then
                    Return False
                End If
            End If

        Next

        Return True
    End Function

    ''' <summary>
    ''' Appends one line to error_yyyy_MM_dd.txt under DirPath, so each day has its own file; any
    ''' I/O failure is swallowed so logging never stops an import.
    ''' </summary>
    Public Sub WriteErrorText(strError As String, DirPath As String)
        Try
            Dim ErrorFilePath As String = ""
            ErrorFilePath = DirPath & "\" & "error_" & Now.ToString("yyyy_MM_dd") & ".txt"
            File.AppendAllText(ErrorFilePath, String.Format(strError & "{0}", Environment.NewLine))
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Deletes .txt files, compared case-sensitively, whose age in whole days is at least two. A
    ''' file created 47 hours ago gives Days 1 and is kept; one created 49 hours ago gives 2 and is
    ''' removed. The first failure ends the sweep quietly.
    ''' </summary>
    Public Sub DeleteOldErrorText(DirPath As String)
        Try
            Dim di As DirectoryInfo

            di = New DirectoryInfo(DirPath)

            For Each fi As FileInfo In di.GetFiles()
                If fi.Extension.Equals(".txt") Then
                    Dim numberOfDays As Integer = (Now - fi.CreationTime).Days
                    If numberOfDays >= 2 Then
                        fi.Delete()
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
