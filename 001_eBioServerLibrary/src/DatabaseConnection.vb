' Keeps one shared OLE DB connection for the whole process, the fixed SELECT texts the rest of the
' library uses as views, and helpers that run commands on that connection. setupDB reads the
' provider and credentials through GetDBSettings, builds a connection string for Access, SQL
' Server or Oracle, opens the shared connection if it is not open, then fills the view strings
' through setupviews. The Save methods write settings files line by line, and the Get methods read
' them back in the same order, so the two sides must change together. The MyExecute and MyFill
' helpers rewrite each command text for the current provider through RefineQuery, bind it to the
' shared connection and run it under one shared lock. The Test functions try a connection string
' and return an empty string on success or the error message on failure.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Management
Imports eBioServerLibrary.Utilities
Imports System.Data.Common
Imports System.Data.Odbc

''' <summary>
''' Every member is Shared, so all callers in the process share one connection, one command object,
''' one database type code and one set of view texts; there is no per-instance state.
''' </summary>
Public Class DatabaseConnection

    ''' <summary>
    ''' DBTypeCode is set while a connection string is built: "319" for Access, "789" for SQL Server
    ''' and "123" for Oracle. Any other provider text leaves it at its previous value.
    ''' </summary>
    Public Shared DBTypeCode, LicenseKey As String
    ''' <summary>
    ''' The vw_ strings stay Nothing until setupviews runs, which setupDB and setupDB1 both do. Some
    ''' texts already end in a WHERE clause and others have none, so code that appends a filter must
    ''' know which form it is extending.
    ''' </summary>
    Public Shared vw_AttendanceLogs, vw_DeviceLogList, vw_DeviceLogList1, vw_LogRecords As String
    Public Shared vw_CompanyDepartmentShifts As String
    Public Shared vw_EmployeeAndCategoryDetails As String
    Public Shared vw_EmployeeDetails, vw_DepartmentHeadDetails, vw_EmployeeShiftDetails As String
    Public Shared vw_LeaveEntries, vw_MultiShiftDetails, vw_ShiftCalendarShifts As String
    Public Shared vw_VisitorLogs As String
    Public Shared vw_VehicleLogs As String
    Public Shared vw_SalaryStructure, vw_Reimbursement, vw_EmployeePayDetails, vw_SpecialEntries As String
    Public Shared vw_LoanDetails, vw_Payslip, vw_LoanRepayment As String
    Public Shared vw_DevicelogsWorkcodeWise As String
    Public Shared vw_DeviceCommands As String
    Public Shared vw_DeviceOperationLogs, vw_DeviceErrorMessages As String

    Public Shared vw_DevicelogsCanteenItemcodeWise As String
    Public Shared vw_ControllerLogs, vw_DeviceGreetings, vw_EmployeeDeviceGreetings As String

    Public Shared vw_AccessCardDevices As String
    ''' <summary>
    ''' objLock serializes calls to setupDB1 only. The command helpers below use the separate lock
    ''' field, so the two locks do not exclude each other.
    ''' </summary>
    Public Shared objLock As New Object

    ''' <summary>
    ''' This connection is the one that RefineQuery inspects and every My helper binds to. The Test
    ''' functions replace this object, and UnloadDB(True) disposes it.
    ''' </summary>
    Public Shared objOLEConnection As New OleDbConnection
    ''' <summary>
    ''' KillOracleSessions uses this shared command and replaces it, and UnloadDB(True) disposes it.
    ''' </summary>
    Public Shared objOleDBCommand As New OleDbCommand
    ''' <summary>
    ''' Guards every My helper, so only one thread at a time rewrites, binds and starts a command on
    ''' the shared connection.
    ''' </summary>
    Public Shared lock As New Object


#Region "Connection setup and view texts"
    ''' <summary>
    ''' Sets up the shared connection once and refreshes the view texts on every call. When the
    ''' connection is already open, the settings file is not read again and DBTypeCode is left
    ''' unchanged.
    ''' </summary>
    Public Shared Sub setupDB()
        Dim isAlreadyOpen As Boolean
        Try

            ' Reading State is inside Try so that a connection object in an unusable state is
            ' treated as not open.
            If objOLEConnection.State = ConnectionState.Open Then
                isAlreadyOpen = True
            End If

        Catch ex As Exception

        End Try

        ' isAlreadyOpen stays False if reading State throws, so a failed check leads to building
        ' and opening a new connection.
        If Not isAlreadyOpen Then
            Dim Provider, DataSource As String
            Dim Server, Database, Authentication, User, password As String
            Dim IsPasswordProtected As Boolean
            Dim ConnString As String
            Dim Port, Service As String
            ' The values come back by reference from Settings.txt. DataSource receives the second
            ' line, which is the database name for SQL Server and the file path for Access. Any
            ' field the provider's branch does not read stays Nothing.
            GetDBSettings(Provider, Server, DataSource, Authentication, IsPasswordProtected, User, password, Port, Service)
            ' The case labels must match the first line of the settings file exactly, including
            ' case and spacing.
            Select Case Provider
                Case "MS Access"
                    DBTypeCode = "319"
                    ' PROCESSOR_ARCHITECTURE describes the running process, so the OLE DB provider
                    ' chosen matches the process bitness rather than the operating system.
                    Dim processor_architecture = System.Environment.GetEnvironmentVariable("PROCESSOR_ARCHITECTURE")
                    ' IndexOf must be greater than zero, so "64" has to appear after the first
                    ' character. "AMD64" gives 3 and selects ACE, "IA64" gives 2 and selects ACE,
                    ' and "x86" gives -1 and selects Jet.
                    If (processor_architecture.IndexOf("64") > 0) Then
                        Provider = "Microsoft.ACE.OLEDB.12.0"
                    Else
                        Provider = "Microsoft.Jet.OLEDB.4.0"
                    End If
                    ' An empty path falls back to a fixed .mdb file name in the application's
                    ' directory.
                    If DataSource = "" Then
                        DataSource = My.Application.Info.DirectoryPath & "\" & "eTimeTrackLite1.mdb"
                    End If

                    If IsPasswordProtected Then
                        ' The decrypted password goes into the Jet database-password key, which
                        ' only applies to a password-protected Access file.
                        ConnString = "Provider=" & Provider & ";Data Source=" & DataSource & ";Jet OLEDB:Database password=" & password
                    Else
                        ConnString = "Provider=" & Provider & ";Data Source=" & DataSource
                    End If
                Case "MS SQL Server"
                    DBTypeCode = "789"
                    Provider = "sqloledb"
                    ' Windows authentication is used only when this text equals "Windows
                    ' Authentication" exactly. Any other value, including an empty one, sends uid
                    ' and password.
                    If Authentication <> "Windows Authentication" Then
                        ConnString = "Provider=" & Provider & ";Server=" & Server & ";database=" & DataSource & ";uid=" & User & ";password=" & password
                    Else
                        ConnString = "Provider=" & Provider & ";Server=" & Server & ";database=" & DataSource & ";Integrated Security  = true;Integrated Security  = sspi "
                    End If
                    ' The pool settings are appended to both SQL Server forms, so this string
                    ' always differs from the one TestSqlDB builds.
                    ConnString = ConnString + ";Min Pool Size=20; Max Pool Size=1000;Incr Pool Size=10; Decr Pool Size=5;"
                Case "Oracle"
                    DBTypeCode = "123"
                    Provider = "OraOLEDB.Oracle"
                    ' Builds an inline TNS descriptor, so no alias file is needed. For example,
                    ' Server "dbhost", Port "1521" and Service "SVC" give HOST=dbhost, PORT=1521
                    ' and SERVICE_NAME=SVC inside the ADDRESS and CONNECT_DATA parts.
                    Dim connstr As String = "(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" & Server & ")(PORT=" & Port & ")))(CONNECT_DATA=(SERVICE_NAME=" & Service & ")))"
                    ConnString = "Provider=" & Provider & ";User ID= " & User & ";password= " & password & ";Data Source= " & connstr
            End Select
            ' The connection string is assigned only while the connection is Closed, because
            ' ADO.NET rejects a new connection string on an open connection.
            If objOLEConnection.State = ConnectionState.Closed Then
                objOLEConnection.ConnectionString = ConnString
                objOLEConnection.Open()
            End If
        End If
        ' Runs on both paths, so the view texts are set even when the connection was already open.
        setupviews()
    End Sub
   
    ''' <summary>
    ''' Builds a separate connection from the same settings and returns it by reference, leaving the
    ''' shared connection untouched. The new connection is not opened here, so the caller must open
    ''' it. The method still overwrites the shared DBTypeCode and view texts.
    ''' </summary>
    Protected Shared Sub setupDB1(ByRef objOleDbConnection As OleDbConnection)
        ' Holding objLock keeps two callers from reading the settings and rewriting DBTypeCode and
        ' the view texts at the same time.
        SyncLock objLock
            Dim Provider, DataSource As String
            Dim Server, Database, Authentication, User, password As String
            Dim IsPasswordProtected As Boolean
            Dim ConnString As String
            Dim Port, Service As String
            GetDBSettings(Provider, Server, DataSource, Authentication, IsPasswordProtected, User, password, Port, Service)
            Select Case Provider
                Case "MS Access"
                    DBTypeCode = "319"
                    Dim processor_architecture = System.Environment.GetEnvironmentVariable("PROCESSOR_ARCHITECTURE")
                    If (processor_architecture.IndexOf("64") > 0) Then
                        Provider = "Microsoft.ACE.OLEDB.12.0"
                    Else
                        Provider = "Microsoft.Jet.OLEDB.4.0"
                    End If
                    If DataSource = "" Then
                        DataSource = My.Application.Info.DirectoryPath & "\" & "eTimeTrackLite1.mdb"
                    End If

                    If IsPasswordProtected Then
                        ConnString = "Provider=" & Provider & ";Data Source=" & DataSource & ";Jet OLEDB:Database password=" & password
                    Else
                        ConnString = "Provider=" & Provider & ";Data Source=" & DataSource
                    End If
                Case "MS SQL Server"
                    DBTypeCode = "789"
                    Provider = "sqloledb"
                    If Authentication <> "Windows Authentication" Then
                        ConnString = "Provider=" & Provider & ";Server=" & Server & ";database=" & DataSource & ";uid=" & User & ";password=" & password
                    Else
                        ConnString = "Provider=" & Provider & ";Server=" & Server & ";database=" & DataSource & ";Integrated Security  = true;Integrated Security  = sspi "
                    End If
                    ConnString = ConnString + ";Min Pool Size=20; Max Pool Size=1000;Incr Pool Size=10; Decr Pool Size=5;"
                Case "Oracle"
                    DBTypeCode = "123"
                    Provider = "OraOLEDB.Oracle"
                    Dim connstr As String = "(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" & Server & ")(PORT=" & Port & ")))(CONNECT_DATA=(SERVICE_NAME=" & Service & ")))"
                    ConnString = "Provider=" & Provider & ";User ID= " & User & ";password= " & password & ";Data Source= " & connstr
            End Select
            ' The ByRef argument is replaced with a new object. Whatever connection the caller
            ' passed in is not closed or disposed here.
            objOleDbConnection = New OleDbConnection(ConnString)
            setupviews()
        End SyncLock
    End Sub
    ''' <summary>
    ''' Assigns constant SQL texts only, with no database access and no input. Calling it again
    ''' simply resets the same values. The nested, parenthesized joins follow the form Access
    ''' requires when a query has several joins.
    ''' </summary>
    Public Shared Sub setupviews()
        ' Every join is INNER, so an attendance row appears only when its employee has a matching
        ' category, department and company and the row's shift exists. There is no WHERE clause,
        ' so callers add their own.
        vw_AttendanceLogs = "SELECT AttendanceLogs.*, Employees.EmployeeName, Employees.EmployeeCode,Companies.CompanyAddress, Companies.CompanyId, Companies.CompanySName, Categories.CategoryId, Categories.CategorySName, Departments.DepartmentId, Departments.DepartmentSName, Employees.Designation, Employees.Location,Employees.EmployementType,Employees.ContactNo , Companies.CompanyIsVisible, Shifts.ShiftFName, Shifts.ShiftSName, Shifts.BeginTime, Shifts.EndTime, Employees.StringCode, Employees.NumericCode, Shifts.ShiftDuration, Employees.PermanentAddress, Employees.RecordStatus, Shifts.Break1Duration, Shifts.Break2Duration,Shifts.IsPartialDayApplicable,Shifts.PartialDay,Shifts.PartialDayBeginTime,Shifts.PartialDayEndTime,Employees.Status as EmployeesStatus,Employees.Gender,Employees.DOB ,Shifts.Break1BeginTime,Shifts.Break1EndTime FROM (Categories INNER JOIN (Departments INNER JOIN (Companies INNER JOIN (AttendanceLogs INNER JOIN Employees ON AttendanceLogs.EmployeeId = Employees.EmployeeId) ON Companies.CompanyId = Employees.CompanyId) ON Departments.DepartmentId = Employees.DepartmentId) ON Categories.CategoryId = Employees.CategoryId) INNER JOIN Shifts ON AttendanceLogs.ShiftId = Shifts.ShiftId"
        ' Device logs match employees on UserId = EmployeeCodeInDevice, so a log whose user code
        ' has no employee is dropped. A code shared by two employees yields one row per employee.
        vw_DeviceLogList = "SELECT DeviceLogs.LogDate , DeviceLogs.WorkCode, DeviceLogs.DeviceLogId, Employees.EmployeeId, DeviceLogs.Direction, Devices.DeviceSName, Employees.EmployeeCode, Employees.EmployeeCodeInDevice, Employees.EmployeeName, Companies.CompanySName, Departments.DepartmentSName, Categories.CategorySName, Devices.DeviceId, Devices.DeviceType, Employees.StringCode, Employees.NumericCode, Companies.CompanyIsVisible, Employees.Status as EmployeesStatus, Employees.Designation, Employees.Location,Employees.EmployementType, Departments.DepartmentId, Companies.CompanyId, Categories.CategoryId, DeviceLogs.UserId, Employees.RecordStatus, DeviceLogs.AttDirection , Devices.DeviceFName,DeviceLogs.Downloaddate,DeviceLogs.C2,DeviceLogs.C3,DeviceLogs.C4,DeviceLogs.C5,Devices.SerialNumber,Devices.DeviceLocation FROM (DeviceLogs INNER JOIN Devices ON DeviceLogs.DeviceId = Devices.DeviceId) INNER JOIN (((Employees INNER JOIN Categories ON Employees.CategoryId = Categories.CategoryId) INNER JOIN Companies ON Employees.CompanyId = Companies.CompanyId) INNER JOIN Departments ON Employees.DepartmentId = Departments.DepartmentId) ON DeviceLogs.UserId = Employees.EmployeeCodeInDevice "

        ' Uses the comma-join form, and the text already ends in a WHERE with two conditions, so
        ' extra filters must start with AND. Unlike vw_DeviceLogList, it has no company,
        ' department or category joins and returns only their ids.
        vw_DeviceLogList1 = "SELECT DeviceLogs.LogDate , DeviceLogs.WorkCode, DeviceLogs.DeviceLogId, Employees.EmployeeId, DeviceLogs.Direction, Devices.DeviceSName, Employees.EmployeeCode, Employees.EmployeeCodeInDevice, Employees.EmployeeName,Devices.DeviceId, Devices.DeviceType, Employees.StringCode, Employees.NumericCode,Employees.Status as EmployeesStatus, Employees.Designation, Employees.Location,Employees.EmployementType,DeviceLogs.UserId, Employees.RecordStatus, DeviceLogs.AttDirection , Devices.DeviceFName,DeviceLogs.Downloaddate,DeviceLogs.C2,DeviceLogs.C3,Employees.CompanyId,Employees.CategoryId,Employees.DepartmentId,DeviceLogs.C4,DeviceLogs.C5,Devices.SerialNumber,Devices.DeviceLocation,Employees.EmployeeRFIDNumber FROM DeviceLogs,Employees,Devices where DeviceLogs.UserId = Employees.EmployeeCodeInDevice and DeviceLogs.DeviceId = Devices.DeviceId "

        ' Keeps only shift assignments whose department and company both have RecordStatus 1.
        vw_CompanyDepartmentShifts = "SELECT Departments.DepartmentSName, Shifts.ShiftSName, Shifts.ShiftType, Companies.CompanySName, CompanyDepartmentShifts.FromDate, CompanyDepartmentShifts.ToDate, CompanyDepartmentShifts.CompanyDepartmentShiftId, CompanyDepartmentShifts.LastModifiedDate, Companies.CompanyId, Departments.DepartmentId, Shifts.ShiftId FROM Departments INNER JOIN (Shifts INNER JOIN (Companies INNER JOIN CompanyDepartmentShifts ON Companies.CompanyId=CompanyDepartmentShifts.CompanyId) ON Shifts.ShiftId=CompanyDepartmentShifts.ShiftId) ON Departments.DepartmentId=CompanyDepartmentShifts.DepartmentId WHERE (((Departments.RecordStatus)=1)) and Companies.RecordStatus=1"


        ' Joins only categories and companies, not departments, and applies no RecordStatus
        ' filter. It carries the category rule columns (OT, grace, half-day and absent settings)
        ' that callers read per employee.
        vw_EmployeeAndCategoryDetails = "SELECT Employees.EmployeeId, Employees.EmployeeCode, Employees.Location, Employees.EmployeeCodeInDevice,Employees.CategoryId, Categories.CategoryFName, Categories.CategorySName, Categories.OTFormula, Categories.MinOT, Categories.MarkWOandHAsAbsent, Categories.ConsiderFirstLastPunch, Categories.GraceTime, Categories.ConsiderEarlyPunch, Categories.ConsiderLatePunch, Categories.SundayWeeklyOff, Categories.SaturdayWeeklyOff, Categories.WhichSaturday, Categories.WeeklyOff1, Categories.WeeklyOff2,Categories.CalculateHalfDay, Categories.HalfDayMins, Categories.CalculateAbsentDay, Categories.AbsentDayMins, Categories.DeductBreakHours,  Categories.C1, Categories.C2, Categories.C3, Categories.C4, Categories.C5, Categories.C6, Categories.C7, Employees.DepartmentId, Categories.MarkWOandHAsBothDayAbsent, Categories.TransferHPintoCompOff, Categories.TransferWOPintoCompOff, Categories.ForMissedPunch, Employees.StringCode, Employees.NumericCode, Employees.DOJ, Employees.DOC, Employees.DOR, Companies.CompanyId, Employees.Status  as EmployeesStatus , Employees.EmployeeName, Employees.Designation,  Employees.EmployementType,Employees.RecordStatus, Categories.AbsentDayType, Categories.ContiousLateDay, Categories.MarkAsAbsentForLate , Categories.MarkWOandHAsPreDayAbsent,Employees.HolidayGroup, Categories.MaxOT, Categories.EarlyGoingGraceTime, Categories.PAbsentDayMins, Categories.PCalculateAbsentDay, Categories.PHalfDayMins, Categories.PCalculateHalfDay,Employees.ShiftGroupId,Categories.MarkHalfDayForLate,Categories.MarkHalfDayForEarlyGoing,Categories.HalfDayLateByMins,Categories.HalfDayEarlyGoingMins FROM (Employees INNER JOIN Categories ON Employees.CategoryId = Categories.CategoryId) INNER JOIN Companies ON Employees.CompanyId = Companies.CompanyId "

        ' Reads the Employees table alone with no WHERE clause, so inactive records are included
        ' unless the caller filters on RecordStatus.
        vw_EmployeeDetails = "SELECT Employees.EmployeeCode,Employees.ShiftRosterId, Employees.EmployeeName,Employees.LastModifiedBy, Employees.EmployeeCodeInDevice,Employees.Location, Employees.Designation, Employees.Grade, Employees.Team,Employees.Status AS EmployeesStatus, Employees.EmployementType, Employees.Gender, Employees.DOJ, Employees.DOC, Employees.DOR, Employees.EmployeeId, Employees.RecordStatus, Employees.CompanyId, Employees.DepartmentId, Employees.CategoryId, Employees.EmployeeRFIDNumber, Employees.StringCode, Employees.NumericCode, Employees.DOB, Employees.FatherName, Employees.MotherName, Employees.ResidentialAddress, Employees.ContactNo, Employees.Email, Employees.PlaceOfBirth, Employees.Nomenee1, Employees.Nomenee2, Employees.PermanentAddress, Employees.ExtensionNo, Employees.WorkPlace, Employees.BloodGroup, Employees.Remarks, Employees.HolidayGroup, Employees.ShiftGroupId  FROM Employees"

        ' Ends with a WHERE clause, so any further filter must begin with AND.
        vw_DepartmentHeadDetails = "SELECT Employees.EmployeeId,Employees.CompanyId, Employees.EmployeeCode, Employees.EmployeeName, EmployeeDepartments.DepartmentId From EmployeeDepartments,Employees where EmployeeDepartments.EmployeeId=Employees.EmployeeId and RecordStatus=1"

        ' Ends with WHERE Employees.RecordStatus=1 followed by a space, so appended conditions
        ' start with AND.
        vw_EmployeeShiftDetails = "SELECT EmployeeShift.EmployeeShiftId, EmployeeShift.Fromdate, EmployeeShift.Todate,EmployeeShift.LastModifiedBy, Employees.EmployeeName, Shifts.ShiftSName, Departments.DepartmentSName, Companies.CompanySName, Categories.CategorySName, Employees.Designation,Employees.Location, Employees.CategoryId, Employees.Status as EmployeesStatus , Employees.EmployeeCode, Employees.NumericCode, Employees.StringCode, Employees.EmployementType, Companies.CompanyIsVisible, Shifts.ShiftType, Companies.CompanyId, Shifts.ShiftId, EmployeeShift.EmployeeId, Departments.DepartmentId  FROM ((((Employees INNER JOIN EmployeeShift ON Employees.EmployeeId=EmployeeShift.EmployeeId) INNER JOIN Shifts ON EmployeeShift.ShiftId=Shifts.ShiftId) INNER JOIN Categories ON Employees.CategoryId=Categories.CategoryId) INNER JOIN Companies ON Employees.CompanyId=Companies.CompanyId) INNER JOIN Departments ON Employees.DepartmentId=Departments.DepartmentId WHERE Employees.RecordStatus=1 "

        ' Has no WHERE clause. RecordStatus is selected so that callers can filter on it.
        vw_LeaveEntries = "SELECT LeaveEntries.LeaveEntryId, LeaveEntries.LeaveTypeId ,LeaveEntries.LastModifiedBy, LeaveTypes.LeaveTypeSName, LeaveEntries.LeaveStatus, LeaveEntries.FromDate, LeaveEntries.ToDate, Employees.EmployeeName,Employees.Gender, Companies.CompanySName, Categories.CategorySName, Departments.DepartmentSName, Employees.Status as EmployeesStatus , Employees.EmployeeCode, Employees.Designation,Employees.Location, Employees.EmployementType, Companies.CompanyIsVisible, Companies.CompanyId, Employees.EmployeeId, Employees.RecordStatus,  Departments.DepartmentId, LeaveEntries.Remarks, LeaveEntries.IsApproved,LeaveEntries.ApprovedBy, Employees.StringCode, Employees.NumericCode, Employees.CategoryId FROM ((((Employees INNER JOIN LeaveEntries ON Employees.EmployeeId = LeaveEntries.EmployeeId) INNER JOIN LeaveTypes ON LeaveEntries.LeaveTypeId = LeaveTypes.LeaveTypeId) INNER JOIN Categories ON Employees.CategoryId = Categories.CategoryId) INNER JOIN Companies ON Employees.CompanyId = Companies.CompanyId) INNER JOIN Departments ON Employees.DepartmentId = Departments.DepartmentId "

        ' Joins Employees twice, once as Employees_1 for the employee the shift was worked on
        ' behalf of, and both must have RecordStatus 1. The text ends in WHERE, so extra filters
        ' begin with AND.
        vw_MultiShiftDetails = "SELECT ExtraHourshift.*, Employees.EmployeeName AS EmployeeName, Employees.EmployeeCode AS EmployeeCode, Employees_1.EmployeeName AS OnBehalfEmployeeName, Employees.NumericCode, Employees.StringCode, Employees_1.EmployeeCode AS OnBehalfEmployeeCode, Companies.CompanyId, Companies_1.CompanyId, Companies.CompanyIsVisible, Companies_1.CompanyIsVisible FROM (((Employees INNER JOIN ExtraHourshift ON Employees.EmployeeId=ExtraHourshift.EmployeeId) INNER JOIN Employees AS Employees_1 ON ExtraHourshift.OnBehalfEmployeeId=Employees_1.EmployeeId) INNER JOIN Companies ON Employees.CompanyId=Companies.CompanyId) INNER JOIN Companies AS Companies_1 ON Employees_1.CompanyId=Companies_1.CompanyId WHERE (((Employees.RecordStatus)=1) AND ((Employees_1.RecordStatus)=1))"

        ' Joins only shift names to the calendar entries, with no filter.
        vw_ShiftCalendarShifts = "SELECT Shifts.ShiftSName, ShiftCalendarShifts.ShiftCalendarShiftId, ShiftCalendarShifts.ShiftCalendarId, ShiftCalendarShifts.ShiftId, ShiftCalendarShifts.ShiftDate FROM Shifts INNER JOIN ShiftCalendarShifts ON Shifts.ShiftId = ShiftCalendarShifts.ShiftId "

        ' Follows Employees to LoanDetails to LoanRepayments, so only repayments of loans that
        ' belong to an existing employee appear.
        vw_LoanRepayment = "SELECT Employees.EmployeeId, Employees.EmployeeName, Employees.EmployeeCode, Employees.StringCode, Employees.NumericCode, LoanDetails.LoanDate, LoanRepayments.LoanId, LoanDetails.LoanType,LoanRepayments.LoanRepaymentId,  LoanRepayments.RepaymentYear , LoanRepayments.RepaymentMonth, LoanRepayments.TotalAmount, LoanRepayments.IsAutoDeduct, LoanRepayments.Remarks FROM (Employees INNER JOIN LoanDetails ON Employees.EmployeeId = LoanDetails.EmployeeId) INNER JOIN LoanRepayments ON LoanDetails.LoanId = LoanRepayments.LoanId"

        ' Already filtered to active employees through a WHERE clause, so appended conditions
        ' start with AND.
        vw_SpecialEntries = "SELECT SpecialEntries.FromDate, SpecialEntries.ToDate, SpecialEntries.SpecialType,SpecialEntries.LastModifiedBy, SpecialEntries.SpecialEntryStatus, Employees.EmployeeName, Employees.Location,SpecialEntries.SpecialEntryId, Employees.Designation, Categories.CategorySName, Companies.CompanySName, Departments.DepartmentSName, Employees.Status as EmployeesStatus , Employees.NumericCode, Employees.StringCode, Employees.EmployeeCode, Employees.EmployementType, Companies.CompanyIsVisible, SpecialEntries.Duration, Companies.CompanyId, Departments.DepartmentId, Employees.EmployeeId, Employees.CategoryId,SpecialEntries.Remarks, SpecialEntries.IsApproved,SpecialEntries.ApprovedBy, SpecialEntries.BeginTime, SpecialEntries.EndTime , SpecialEntries.BeginTime2, SpecialEntries.EndTime2 FROM (((SpecialEntries INNER JOIN Employees ON SpecialEntries.EmployeeId=Employees.EmployeeId) INNER JOIN Categories ON Employees.CategoryId=Categories.CategoryId) INNER JOIN Companies ON Employees.CompanyId=Companies.CompanyId) INNER JOIN Departments ON Employees.DepartmentId=Departments.DepartmentId WHERE Employees.RecordStatus=1 "

        ' Joins the company and department names but not categories. Every salary structure row of
        ' an employee appears, so choosing one by EffectiveDate is left to the caller.
        vw_SalaryStructure = "SELECT SalaryStructures.SalaryStructureId, SalaryStructures.EmployeeId,Employees.RecordStatus, Employees.EmployeeCode, SalaryStructures.EffectiveDate, SalaryStructures.Basic, SalaryStructures.HRA, SalaryStructures.DA, SalaryStructures.Conveyance,   SalaryStructures.TDSApplicable, SalaryStructures.TDS, SalaryStructures.PFApplicable,SalaryStructures.PF, SalaryStructures.PFEmployerContribution, SalaryStructures.ESICApplicable , SalaryStructures.ESIC , SalaryStructures.ESICEmployerContribution, SalaryStructures.PTApplicable, SalaryStructures.PT,SalaryStructures.OTApplicable, SalaryStructures.OTPerHour, SalaryStructures.LOPApplicable, SalaryStructures.LOP,  SalaryStructures.IsLOPFixed,SalaryStructures.IsPFFloating, SalaryStructures.IsESICFloating, SalaryStructures.IsPTFloating, Employees.EmployeeName,  Employees.StringCode, Employees.NumericCode, Employees.Location, Employees.Designation, Employees.CategoryId, Employees.Status as EmployeesStatus, Employees.EmployementType,  Employees.DOJ, Employees.DOC, Employees.DOR,  Departments.DepartmentSName, Companies.CompanySName, Companies.CompanyId, Departments.DepartmentId FROM (Departments INNER JOIN (Companies INNER JOIN Employees ON Companies.CompanyId = Employees.CompanyId) ON Departments.DepartmentId = Employees.DepartmentId) INNER JOIN SalaryStructures ON Employees.EmployeeId = SalaryStructures.EmployeeId"

        vw_Reimbursement = "SELECT Companies.CompanySName, Departments.DepartmentSName,Employees.RecordStatus, Employees.CompanyId,Employees.DepartmentId, Employees.EmployeeName, Employees.EmployeeCode, Employees.StringCode, Employees.NumericCode,Employees.Location, Employees.Designation, Employees.CategoryId, Employees.Status as EmployeesStatus, Employees.EmployementType, Reimbursements.ReimbursementId, Reimbursements.EmployeeId, Reimbursements.IsApproved , Reimbursements.ReimbursementDate, Reimbursements.ReimbursementReason, Reimbursements.ReimbursementAmount, Reimbursements.Remarks FROM (Departments INNER JOIN (Companies INNER JOIN Employees ON Companies.CompanyId = Employees.CompanyId) ON Departments.DepartmentId = Employees.DepartmentId) INNER JOIN Reimbursements ON Employees.EmployeeId = Reimbursements.EmployeeId"

        ' Returns company and department short names through inner joins, so loans of employees
        ' lacking either are dropped.
        vw_LoanDetails = "SELECT Employees.RecordStatus, Employees.EmployeeName, Employees.EmployeeCode, Employees.NumericCode, Employees.Location, Employees.Designation, Employees.CategoryId, Employees.Status as EmployeesStatus, Employees.EmployementType, LoanDetails.LoanDate,LoanDetails.IsSalaryAdvance, LoanDetails.LoanAmount, LoanDetails.LoanId, LoanDetails.EmployeeId, LoanDetails.LoanType, LoanDetails.InterestRate, LoanDetails.TotalAmount,  LoanDetails.Remarks, Employees.CompanyId, Employees.StringCode, Employees.DepartmentId, Companies.CompanySName, Departments.DepartmentSName FROM ((Employees INNER JOIN LoanDetails ON Employees.EmployeeId = LoanDetails.EmployeeId) INNER JOIN Companies ON Employees.CompanyId = Companies.CompanyId) INNER JOIN Departments ON Employees.DepartmentId = Departments.DepartmentId"

        ' Joins only Employees, so company, department and category come back as ids, not names.
        vw_Payslip = "SELECT   PayslipRecords.PayslipDate, PayslipRecords.PayslipRecordId, Employees.EmployeeId,Employees.RecordStatus, Employees.EmployeeName, Employees.EmployeeCode, Employees.StringCode, Employees.NumericCode, Employees.CompanyId, Employees.DepartmentId, Employees.Location, Employees.Designation, Employees.CategoryId, Employees.DOJ, Employees.DOR, Employees.EmployementType, Employees.Status as EmployeesStatus, PayslipRecords.Basic, PayslipRecords.HRA, PayslipRecords.Conveyance, PayslipRecords.DA, PayslipRecords.TDS, PayslipRecords.ESIC, PayslipRecords.PT, PayslipRecords.PF, PayslipRecords.OTHours, PayslipRecords.OTPerHour, PayslipRecords.TotalOT, PayslipRecords.LOPPerDay, PayslipRecords.AbsentDays, PayslipRecords.LWOPDays, PayslipRecords.TotalLOP , PayslipRecords.IsFreezed,PayslipRecords.ESICEmployerContribution,PayslipRecords.PFEmployerContribution FROM  PayslipRecords  INNER JOIN Employees ON Employees.EmployeeId = PayslipRecords.EmployeeId"

        ' The RIGHT JOIN keeps every employee even without a pay-details row. In that case the pay
        ' columns come back null.
        vw_EmployeePayDetails = "SELECT Employees.EmployeeId, EmployeePayDetails.PaymentType, EmployeePayDetails.PANCardNumber, EmployeePayDetails.EmployeePayDetailId, EmployeePayDetails.BankName, EmployeePayDetails.BankAccountNumber, EmployeePayDetails.ISCECode, EmployeePayDetails.PFNumber, EmployeePayDetails.ESICNumber, EmployeePayDetails.PFScheme, Employees.EmployeeName, Employees.EmployeeCode, Employees.StringCode, Employees.NumericCode, Employees.CompanyId, Employees.DepartmentId, Employees.EmployementType, Employees.Status, Employees.Location, Employees.CategoryId, Employees.Designation, Employees.RecordStatus FROM EmployeePayDetails RIGHT JOIN Employees ON EmployeePayDetails.EmployeeId = Employees.EmployeeId"

        ' Commands are matched to devices by SerialNumber, not DeviceId, so a command for an
        ' unregistered serial is dropped.
        vw_DeviceCommands = "SELECT  DeviceCommands.DeviceCommandId, DeviceCommands.Title, DeviceCommands.DeviceCommand, DeviceCommands.SerialNumber, Devices.DeviceSName,Devices.DeviceId, DeviceCommands.Status, DeviceCommands.Type, DeviceCommands.CreationDate,  DeviceCommands.ExecutionDate FROM DeviceCommands INNER JOIN Devices ON DeviceCommands.SerialNumber = Devices.SerialNumber"

        ' Each log is joined to its type by code and to its device by serial number. Both joins
        ' are inner, so unknown codes or serials drop the row.
        vw_DeviceOperationLogs = "SELECT DeviceOperationLogs.DeviceOperationLogId, DeviceOperationLogs.DeviceOperationLogCode, DeviceOperationLogs.DeviceOperationLogExecutedOn, DeviceOperationLogs.SerialNumber, DeviceOperationLogTypes.OperationLogTypeName,  Devices.DeviceId, Devices.DeviceSName FROM (DeviceOperationLogs INNER JOIN DeviceOperationLogTypes ON DeviceOperationLogs.DeviceOperationLogCode = DeviceOperationLogTypes.OperationLogTypeCode) INNER JOIN Devices ON DeviceOperationLogs.SerialNumber = Devices.SerialNumber"

        vw_DeviceErrorMessages = "SELECT DeviceErrorMessages.DeviceErrorMessageId, DeviceErrorMessages.SerialNumber, DeviceErrorMessages.ErrorMessage, DeviceErrorMessages.LogStream, DeviceErrorMessages.CreatedDate,  Devices.DeviceId, Devices.DeviceSName FROM DeviceErrorMessages INNER JOIN Devices ON DeviceErrorMessages.SerialNumber = Devices.SerialNumber"
        ' Has no employee join, so logs whose user code matches no employee are still returned.
        vw_LogRecords = "SELECT DeviceLogs.DownloadDate, DeviceLogs.DeviceLogId, DeviceLogs.DeviceId, DeviceLogs.UserId, DeviceLogs.Logdate,DeviceLogs.Direction, DeviceLogs.AttDirection, Devices.DeviceSName , Devices.DeviceType FROM DeviceLogs INNER JOIN Devices ON DeviceLogs.DeviceId = Devices.DeviceId"

        ' The LEFT JOIN keeps greetings with no matching device. DeviceSName is null for those
        ' rows.
        vw_DeviceGreetings = "SELECT DeviceGreetings.DeviceGreetingId,DeviceGreetings.GreetingType, DeviceGreetings.StartTime, DeviceGreetings.ValidMinutes, DeviceGreetings.Content,DeviceGreetings.DeviceId, Devices.DeviceSName FROM DeviceGreetings LEFT JOIN Devices ON DeviceGreetings.DeviceId = Devices.DeviceId"

        ' All joins are inner, so a visit is listed only when its host employee, that employee's
        ' company and department, and the visitor record all exist.
        vw_VisitorLogs = "SELECT VisitorLogs.VisitorLogId,VisitorLogs.AccessCardId,VisitorLogs.BadgeValidity, VisitorLogs.VisitorId, VisitorLogs.MaterialCarried,VisitorLogs.EmployeeId, VisitorLogs.Purpose, VisitorLogs.VisitorIntime, VisitorLogs.VisitorOutTime, VisitorLogs.GateNo, VisitorLogs.IsAlone, VisitorLogs.VehicleType, VisitorLogs.VechileRegNo, VisitorLogs.VisitorLogRemarks, VisitorLogs.VisitorStatus, VisitorLogs.IdCard, VisitorLogs.NoofPeople, Visitors.VisitorName, Visitors.VisitorCompany ,Visitors.VisitorType, Visitors.RecordStatus , Employees.EmployeeName, Employees.CompanyId, Employees.DepartmentId, Employees.EmployeeCode,Employees.Designation, Departments.DepartmentSName, Companies.CompanySName FROM ((Departments INNER JOIN (Companies INNER JOIN Employees ON Companies.CompanyId = Employees.CompanyId) ON Departments.DepartmentId = Employees.DepartmentId) INNER JOIN VisitorLogs ON Employees.EmployeeId = VisitorLogs.EmployeeId) INNER JOIN Visitors ON VisitorLogs.VisitorId = Visitors.VisitorId"


        ' The concerned person is joined as an employee id. VehicleLogId is renamed Id, so readers
        ' must use that column name.
        vw_VehicleLogs = "SELECT Departments.DepartmentId, Departments.DepartmentSName, Vehicles.VehicleId, Vehicles.VehicleNumber, Vehicles.VehicleBrand, Vehicles.VehicleModel, Vehicles.VehicleEdition, Vehicles.VehicleOwnerName, Vehicles.VehicleOwnerPhoneNumber, Vehicles.VehicleType, VehicleLogs.VehicleInTime, VehicleLogs.VehicleOutTime, VehicleLogs.PurposeOfEntry, VehicleLogs.GateNumber, VehicleLogs.Status, VehicleLogs.MaterialCarriedInside, VehicleLogs.ConcernPerson, VehicleLogs.VehicleLogId AS Id, VehicleLogs.BadgeValidity, VehicleLogs.BadgeRemarks, Employees.EmployeeCode, Employees.EmployeeName, Employees.EmployeeId, Companies.CompanyId, Companies.CompanySName FROM ((Departments INNER JOIN Employees ON Departments.DepartmentId = Employees.DepartmentId) INNER JOIN (VehicleLogs INNER JOIN Vehicles ON  VehicleLogs.VehicleId = Vehicles.VehicleId) ON Employees.EmployeeId = VehicleLogs.ConcernPerson) INNER JOIN Companies ON Employees.CompanyId =  Companies.CompanyId"

        ' The LEFT JOIN keeps logs whose work code has no WorkCodes row. WorKCodeName is null for
        ' those rows.
        vw_DevicelogsWorkcodeWise = "SELECT Companies.CompanySName, Departments.DepartmentSName, Employees.EmployeeCode, Employees.EmployeeName, Employees.EmployeeId, Companies.CompanyId, Departments.DepartmentId, DeviceLogs.WorkCode, WorkCodes.WorKCodeName, DeviceLogs.DeviceId, DeviceLogs.LogDate, Employees.NumericCode, Employees.StringCode, Devices.DeviceDirection, Devices.DeviceType ,Employees.Location, Employees.Designation, Employees.EmployementType, Employees.CategoryId FROM ((DeviceLogs LEFT JOIN WorkCodes ON DeviceLogs.WorkCode = WorkCodes.WorkCode) INNER JOIN (Departments INNER JOIN (Companies INNER JOIN Employees ON Companies.CompanyId = Employees.CompanyId) ON Departments.DepartmentId = Employees.DepartmentId) ON DeviceLogs.UserId = Employees.EmployeeCodeInDevice) INNER JOIN Devices ON DeviceLogs.DeviceId = Devices.DeviceId"

        ' The work code is matched against CanteenItemCode through a LEFT JOIN, so a log whose
        ' code is not a canteen item keeps null item and contribution columns.
        vw_DevicelogsCanteenItemcodeWise = "SELECT Companies.CompanySName, Departments.DepartmentSName, Employees.Location, Employees.Designation, Employees.EmployementType, Employees.CategoryId,  Employees.EmployeeCode, Employees.EmployeeName, Employees.EmployeeId, Companies.CompanyId, Departments.DepartmentId, DeviceLogs.WorkCode, DeviceLogs.DeviceId, DeviceLogs.LogDate, Employees.NumericCode, Employees.StringCode, Devices.DeviceType, CanteenItems.CanteenItemSName, CanteenItems.CanteenItemName, CanteenItems.EmployeeContribution, CanteenItems.EmployerContribution FROM ((DeviceLogs INNER JOIN (Departments INNER JOIN (Companies INNER JOIN Employees ON Companies.CompanyId = Employees.CompanyId) ON Departments.DepartmentId = Employees.DepartmentId) ON DeviceLogs.UserId = Employees.EmployeeCodeInDevice) LEFT JOIN CanteenItems ON DeviceLogs.WorkCode = CanteenItems.CanteenItemCode) INNER JOIN Devices ON DeviceLogs.DeviceId = Devices.DeviceId "

        ' Links greetings to employees through EmployeeCodeInDevice, not EmployeeId, and keeps
        ' active employees only through the trailing WHERE.
        vw_EmployeeDeviceGreetings = "SELECT DeviceGreetings.StartTime, DeviceGreetings.ValidMinutes, DeviceGreetings.Content, Devices.DeviceSName, DeviceGreetings.DeviceId, Employees.EmployeeName, Employees.EmployeeCode, Employees.CompanyId, Companies.CompanySName, Employees.DepartmentId, Departments.DepartmentSName, Employees.Designation, Employees.CategoryId, Categories.CategorySName, Employees.EmployeeCodeInDevice,Employees.NumericCode, Employees.EmployementType, Employees.Status, EmployeesGreetings.EmployeesGreetingId FROM ((EmployeesGreetings INNER JOIN DeviceGreetings ON EmployeesGreetings.DeviceGreetingId = DeviceGreetings.DeviceGreetingId) INNER JOIN Devices ON DeviceGreetings.DeviceId = Devices.DeviceId) INNER JOIN ((Categories INNER JOIN (Companies INNER JOIN Employees ON Companies.CompanyId = Employees.CompanyId) ON Categories.CategoryId = Employees.CategoryId) INNER JOIN Departments ON Employees.DepartmentId = Departments.DepartmentId) ON EmployeesGreetings.EmployeeCodeInDevice = Employees.EmployeeCodeInDevice WHERE Employees.RecordStatus=1 "

        vw_AccessCardDevices = "SELECT AccessCards.AccessCardId,AccessCards.AccessCardNumber, AccessCards.AccessCardName, Devices.DeviceSName, Devices.DeviceId,Devices.ConnectionType,Devices.IpAddress,Devices.CommKey,AccessCardDevices.AccessCardDeviceId,AccessCardDevices.TimeZoneIndex, AccessCardDevices.FromDate, AccessCardDevices.Todate, AccessCardDevices.BeginTime, AccessCardDevices.EndTime FROM (AccessCardDevices INNER JOIN AccessCards ON AccessCardDevices.AccessCardId = AccessCards.AccessCardId) INNER JOIN Devices ON AccessCardDevices.DeviceId = Devices.DeviceId"

        ' Both tables have RecordStatus, so each copy gets its own alias to keep the two columns
        ' apart.
        vw_ControllerLogs = "SELECT Controllers.ControllerName, Controllers.ControllerId, ControllerLogs.ControllerLogId, ControllerLogs.LogDate, ControllerLogs.VerifyType, ControllerLogs.InOutState, ControllerLogs.DownloadDate, ControllerLogs.UserId, ControllerLogs.EventType, Controllers.RecordStatus as ControllersRecordStatus, ControllerLogs.RecordStatus as ControllerLogsRecordStatus  FROM (Controllers INNER JOIN ControllerLogs ON Controllers.ControllerId = ControllerLogs.ControllerId)"
    End Sub
#End Region

#Region "Settings files, connection tests and command helpers"
    ''' <summary>
    ''' Does nothing unless ForceClose is True. With True, it disposes the shared command and closes
    ''' and disposes the shared connection, so setupDB must run again before the My helpers are
    ''' used.
    ''' </summary>
    Public Shared Sub UnloadDB(Optional ByVal ForceClose As Boolean = False)
        If ForceClose Then
            If objOLEConnection.Provider = "OraOLEDB.Oracle" Then
            End If
            objOleDBCommand.Dispose()
            ' Close is called only when the connection is not already Closed.
            If objOLEConnection.State <> ConnectionState.Closed Then
                objOLEConnection.Close()
            End If
            objOLEConnection.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Lists the sessions whose PROGRAM contains ApplicationName and whose status is INACTIVE or
    ''' DEAD, then issues an ALTER SYSTEM KILL SESSION for each one using its SID and serial number.
    ''' Single quotes in the name are doubled to keep it one literal. Percent signs and underscores
    ''' in the name still act as LIKE wildcards.
    ''' </summary>
    Public Shared Sub KillOracleSessions(ByVal ApplicationName As String)
        Dim str As String = " Select SID,SERIAL# as SERIALNUMBER FROM V$SESSION WHERE PROGRAM LIKE '%" & Replace(ApplicationName, "'", "''") & "%'   and (STATUS='INACTIVE' or STATUS='DEAD')"
        Dim SQLString As String
        Dim SID As String
        Dim SERIAL_NUMBER As String
        SQLString = " ALTER SYSTEM KILL SESSION '" & SID & "," & SERIAL_NUMBER & "' IMMEDIATE; "
        objOleDBCommand.Connection = objOLEConnection
        objOleDBCommand.CommandText = str
        objOleDBCommand.CommandType = CommandType.Text
        Dim objDataReader As OleDbDataReader
        ' Opens the shared connection if needed. Nothing here closes it afterwards.
        If objOLEConnection.State = ConnectionState.Closed Then
            objOLEConnection.Open()
        End If
        ' ExecuteReader is outside the Try, so a failing query raises to the caller before any
        ' session is touched.
        objDataReader = objOleDBCommand.ExecuteReader()
        Try
            While objDataReader.Read
                SID = objDataReader("SID")
                SERIAL_NUMBER = objDataReader("SERIALNUMBER")
                SQLString = "ALTER SYSTEM KILL SESSION '" & SID & "," & SERIAL_NUMBER & "' IMMEDIATE"
                ' A fresh command runs each kill, because the command that produced the open
                ' reader cannot be reused while reading. The shared field ends up holding the last
                ' kill command instead of the query.
                objOleDBCommand = New OleDbCommand
                objOleDBCommand.Connection = objOLEConnection
                objOleDBCommand.CommandText = SQLString
                objOleDBCommand.CommandType = CommandType.Text
                objOleDBCommand.ExecuteNonQuery()
            End While
        Catch ex As Exception
        Finally
            ' Any error while reading or killing ends the loop silently, so sessions after the
            ' failing one are not attempted. The reader is closed in every case.
            objDataReader.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Reads Settings.txt from the application base directory. The first line names the provider
    ''' and decides how many lines follow. For Access these are the file path, a True/False flag
    ''' and, only when the flag is True, an encrypted password. For SQL Server they are server,
    ''' database, authentication mode, user and encrypted password. A missing file raises from
    ''' File.OpenText. Unknown provider text reads no further, and the other ByRef values stay as
    ''' they were.
    ''' </summary>
    Protected Shared Sub GetDBSettings(ByRef Provider As String, ByRef Server As String, ByRef Database As String, ByRef Authentication As String, ByRef IsPasswordProtected As Boolean, ByRef User As String, ByRef password As String, ByRef Port As String, ByRef Service As String)
        Using objStreamReader As StreamReader = File.OpenText(AppDomain.CurrentDomain.BaseDirectory & "\Settings.txt")
            With objStreamReader
                .BaseStream.Seek(0, SeekOrigin.Begin)
                Provider = .ReadLine
                If Provider = "MS Access" Then
                    Database = .ReadLine
                    ' CBool accepts the "True" or "False" text that StreamWriter.WriteLine writes
                    ' for a Boolean. Other text raises an exception.
                    IsPasswordProtected = CBool(.ReadLine)
                    If IsPasswordProtected Then
                        Dim objEncrypt As New Encryption64
                        ' The stored password is the output of Encryption64.Encrypt with the same
                        ' key string that the Save methods use, so the two must stay identical.
                        password = Encryption64.Decrypt(.ReadLine, "ENCRYPTION_KEY_PLACEHOLDER")
                        objEncrypt = Nothing
                    End If
                ElseIf Provider = "MS SQL Server" Then
                    Server = .ReadLine
                    Database = .ReadLine
                    Authentication = .ReadLine
                    User = .ReadLine
                    Dim objEncrypt As New Encryption64
                    password = Encryption64.Decrypt(.ReadLine, "ENCRYPTION_KEY_PLACEHOLDER")
                    objEncrypt = Nothing
                ElseIf Provider = "Oracle" Then
                    .BaseStream.Seek(0, SeekOrigin.Begin)
                    Server = .ReadLine
                    ' The reads after Server follow the order SaveOracleDBSettings writes: port,
                    ' service, user name, then encrypted password.
                    Port = .ReadLine
                    Service = .ReadLine
                    User = .ReadLine
                    Dim objEncrypt As New Encryption64
                    password = Encryption64.Decrypt(.ReadLine, "ENCRYPTION_KEY_PLACEHOLDER")
                    objEncrypt = Nothing
                    .Close()
                End If
                .Close()
            End With
        End Using
    End Sub
    ''' <summary>
    ''' Writes the Access layout that GetDBSettings reads: provider, path, flag, and the encrypted
    ''' password only when the flag is True. FileMode.Truncate requires the file to exist already
    ''' and raises if it does not.
    ''' </summary>
    Protected Shared Sub SaveDBSettings(ByVal Provider As String, ByVal DataSource As String, ByVal IsPasswordProtected As Boolean, ByVal password As String)
        Dim sFile As String = AppDomain.CurrentDomain.BaseDirectory & "\Settings.txt"
        Dim objFleStream As New FileStream(sFile, FileMode.Truncate, FileAccess.Write)
        Dim objStreamWriter As New StreamWriter(objFleStream)
        With objStreamWriter
            ' After truncation the file is empty, so seeking to the end leaves the position at
            ' zero and writing starts at the beginning.
            .BaseStream.Seek(0, SeekOrigin.End)
            .WriteLine(Provider)
            .WriteLine(DataSource)
            .WriteLine(IsPasswordProtected)
            If IsPasswordProtected Then
                Dim objEncrypt As New Encryption64
                password = Encryption64.Encrypt(password, "ENCRYPTION_KEY_PLACEHOLDER")
                objEncrypt = Nothing
                .WriteLine(password)
            End If
            ' Closing the writer flushes its buffer and also closes the file stream beneath it.
            ' The later stream Close has nothing left to do.
            .Close()
        End With
        objFleStream.Close()

    End Sub
    ''' <summary>
    ''' Writes the downloader layout: interval, text-file flag, path, auto-login flag, user name and
    ''' encrypted password. The last two are always written, even when auto-login is False. The
    ''' existing file is required and is overwritten.
    ''' </summary>
    Public Shared Sub SaveDownloaderSettings(ByVal DownloadInterval As Integer, ByVal IsDownloadToTextFile As Boolean, ByVal FilePath As String, ByVal IsAutoLoginAndDownload As Boolean, ByVal UserName As String, ByVal password As String)
        Dim sFile As String = AppDomain.CurrentDomain.BaseDirectory & "\DownloaderSettings.txt"
        Dim objFleStream As New FileStream(sFile, FileMode.Truncate, FileAccess.Write)
        Dim objStreamWriter As New StreamWriter(objFleStream)
        With objStreamWriter
            .BaseStream.Seek(0, SeekOrigin.End)
            .WriteLine(DownloadInterval)
            .WriteLine(IsDownloadToTextFile)
            .WriteLine(FilePath)
            .WriteLine(IsAutoLoginAndDownload)
            .WriteLine(UserName)
            Dim objEncrypt As New Encryption64
            password = Encryption64.Encrypt(password, "ENCRYPTION_KEY_PLACEHOLDER")
            objEncrypt = Nothing
            .WriteLine(password)
            .Close()
        End With
        objFleStream.Close()

    End Sub
    ''' <summary>
    ''' Reads DownloaderSettings.txt in the order SaveDownloaderSettings writes it. CInt and CBool
    ''' raise on text that is not a number or a Boolean.
    ''' </summary>
    Public Shared Sub GetDownloaderSettings(ByRef DownloadInterval As Integer, ByRef IsDownloadToTextFile As Boolean, ByRef FilePath As String, ByRef IsAutoLoginAndDownload As Boolean, ByRef UserName As String, ByRef password As String)
        Using objStreamReader As StreamReader = File.OpenText(AppDomain.CurrentDomain.BaseDirectory & "\DownloaderSettings.txt")
            With objStreamReader
                .BaseStream.Seek(0, SeekOrigin.Begin)
                DownloadInterval = CInt(.ReadLine)
                IsDownloadToTextFile = CBool(.ReadLine)
                FilePath = .ReadLine
                ' An empty path line defaults to a DeviceLogs folder under the application
                ' directory.
                If FilePath = "" Then
                    FilePath = My.Application.Info.DirectoryPath & "\DeviceLogs"
                End If
                IsAutoLoginAndDownload = CBool(.ReadLine)
                ' The user name and password lines are read only when auto-login is True.
                ' Otherwise both are returned empty even if the file holds values.
                If IsAutoLoginAndDownload = True Then
                    UserName = .ReadLine
                    Dim objEncrypt As New Encryption64
                    password = Encryption64.Decrypt(.ReadLine, "ENCRYPTION_KEY_PLACEHOLDER")
                    objEncrypt = Nothing
                Else
                    UserName = ""
                    password = ""
                End If
                .Close()
            End With
        End Using

    End Sub

    ''' <summary>
    ''' Only "MS Access" is translated into an ACE or Jet provider name. Any other Provider text is
    ''' placed into the Provider key as given. The shared connection is replaced by a new object. On
    ''' success, UnloadDB(True) closes and disposes it. On failure, the unopened new object stays in
    ''' the shared field and the error text is returned.
    ''' </summary>
    Public Shared Function TestDB(ByVal Provider As String, ByVal DataSource As String, ByVal IsPasswordProtected As Boolean, ByVal password As String) As String
        Dim ConnString As String
        Select Case Provider
            Case "MS Access"
                Dim processor_architecture = System.Environment.GetEnvironmentVariable("PROCESSOR_ARCHITECTURE")
                If (processor_architecture.IndexOf("64") > 0) Then
                    Provider = "Microsoft.ACE.OLEDB.12.0"
                Else
                    Provider = "Microsoft.Jet.OLEDB.4.0"
                End If
        End Select
        ' The Jet database-password key is added only when IsPasswordProtected is True.
        If IsPasswordProtected Then
            ConnString = "Provider=" & Provider & ";Data Source=" & DataSource & ";Jet OLEDB:Database password=" & password
        Else
            ConnString = "Provider=" & Provider & ";Data Source=" & DataSource
        End If
        If objOLEConnection.State <> ConnectionState.Closed Then objOLEConnection.Close()
        objOLEConnection = New OleDbConnection(ConnString)
        Try
            objOLEConnection.Open()
            UnloadDB(True)
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Writes the SQL Server layout in the order GetDBSettings reads it back: provider, server,
    ''' database, authentication mode, user, then the encrypted password.
    ''' </summary>
    Protected Shared Sub SaveSqlDBSettings(ByVal Provider As String, ByVal Server As String, ByVal Database As String, ByVal Authentication As String, ByVal User As String, ByVal password As String)
        Dim sFile As String = AppDomain.CurrentDomain.BaseDirectory & "\Settings.txt"
        Dim objFleStream As New FileStream(sFile, FileMode.Truncate, FileAccess.Write)
        Dim objStreamWriter As New StreamWriter(objFleStream)
        With objStreamWriter
            .BaseStream.Seek(0, SeekOrigin.End)
            .WriteLine(Provider)
            .WriteLine(Server)
            .WriteLine(Database)
            .WriteLine(Authentication)
            .WriteLine(User)
            Dim objEncrypt As New Encryption64
            password = Encryption64.Encrypt(password, "ENCRYPTION_KEY_PLACEHOLDER")
            objEncrypt = Nothing
            .WriteLine(password)
            .Close()
        End With
        objFleStream.Close()

    End Sub

    ''' <summary>
    ''' Port and Service are written right after Server, which is not the order of the parameters,
    ''' to match the reading order in GetDBSettings.
    ''' </summary>
    Protected Shared Sub SaveOracleDBSettings(ByVal Provider As String, ByVal Server As String, ByVal UserName As String, ByVal Password As String, ByVal Port As String, ByVal Service As String)
        Dim sFile As String = AppDomain.CurrentDomain.BaseDirectory & "\Settings.txt"
        Dim objFleStream As New FileStream(sFile, FileMode.Truncate, FileAccess.Write)
        Dim objStreamWriter As New StreamWriter(objFleStream)
        With objStreamWriter
            .BaseStream.Seek(0, SeekOrigin.End)
            .WriteLine(Provider)
            .WriteLine(Server)
            .WriteLine(Port)
            .WriteLine(Service)
            .WriteLine(UserName)
            Dim objEncrypt As New Encryption64
            Password = Encryption64.Encrypt(Password, "ENCRYPTION_KEY_PLACEHOLDER")
            objEncrypt = Nothing
            .WriteLine(Password)
            .Close()
        End With
        objFleStream.Close()

    End Sub
    ''' <summary>
    ''' The Provider argument is always replaced with sqloledb. The string carries no pool settings,
    ''' unlike setupDB. As in TestDB, success leaves the shared connection disposed, and failure
    ''' leaves the new unopened object in the shared field.
    ''' </summary>
    Public Shared Function TestSqlDB(ByVal Provider As String, ByVal Server As String, ByVal Database As String, ByVal Authentication As String, ByVal User As String, ByVal password As String) As String
        Provider = "sqloledb"
        Dim ConnString As String
        If Authentication <> "Windows Authentication" Then
            ConnString = "Provider=" & Provider & "; Server=" & Server & ";database=" & Database & ";uid=" & User & ";password=" & password
        Else
            ConnString = "Provider=" & Provider & "; Server=" & Server & ";database=" & Database & ";Integrated Security  = true;Integrated Security  = sspi"
        End If
        If objOLEConnection.State <> ConnectionState.Closed Then objOLEConnection.Close()
        objOLEConnection = New OleDbConnection(ConnString)
        Try
            objOLEConnection.Open()
            UnloadDB(True)
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Builds the same inline descriptor as setupDB, so a test that passes here uses the same host,
    ''' port and service form at startup.
    ''' </summary>
    Public Shared Function TestOracleDB(ByVal Server As String, ByVal UserName As String, ByVal Password As String, ByVal Port As String, ByVal Service As String) As String
        Dim Provider As String = "OraOLEDB.Oracle"
        Dim connstr As String = "(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" & Server & ")(PORT=" & Port & ")))(CONNECT_DATA=(SERVICE_NAME=" & Service & ")))"
        Dim ConnString As String
        ConnString = "Provider=" & Provider & ";User ID= " & UserName & ";password= " & Password & ";Data Source= " & connstr
        If objOLEConnection.State <> ConnectionState.Closed Then objOLEConnection.Close()
        objOLEConnection = New OleDbConnection(ConnString)
        Try
            objOLEConnection.Open()
            UnloadDB(True)
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Uses its own ODBC connection, so the shared connection is not touched. Open fails, and its
    ''' message is returned, when the ODBC driver named in the string is not installed.
    ''' </summary>
    Public Shared Function TestMySqlDB(ByVal Server As String, ByVal Port As String, ByVal Database As String, ByVal User As String, ByVal password As String) As String
        Dim strMySqlConnString As String = ""
        Dim MySqlConnection As New OdbcConnection
        strMySqlConnString = "DRIVER={MySQL ODBC 5.1 Driver};SERVER=" & Server & ";Port=" & Port & ";DATABASE=" & Database & ";UID=" & User & ";PASSWORD=" & password & ";"
        MySqlConnection.ConnectionString = strMySqlConnString
        Try
            MySqlConnection.Open()
            MySqlConnection.Close()
            MySqlConnection.Dispose()
            Return ""
        Catch objException As Exception
            Return objException.Message
        End Try

    End Function
    ''' <summary>
    ''' Uses a local connection that never touches the shared one. No password key is added, so a
    ''' password-protected file fails this test and returns the error message.
    ''' </summary>
    Public Shared Function TestMSAccessDB(ByVal DataSource As String) As String
        Dim strConnection As String = ""
        Dim objOleDbConnection As New OleDbConnection
        Dim Provider As String
        Dim processor_architecture = System.Environment.GetEnvironmentVariable("PROCESSOR_ARCHITECTURE")
        If (processor_architecture.IndexOf("64") > 0) Then
            Provider = "Microsoft.ACE.OLEDB.12.0"
        Else
            Provider = "Microsoft.Jet.OLEDB.4.0"
        End If

        strConnection = "Provider=" & Provider & ";Data Source=" & DataSource
        objOleDbConnection.ConnectionString = strConnection
        Try
            objOleDbConnection.Open()
            objOleDbConnection.Close()
            objOleDbConnection.Dispose()
            Return ""
        Catch objException As Exception
            Return objException.Message
        End Try
    End Function

    ''' <summary>
    ''' The rewrite depends on the Provider of the shared connection at call time. Access texts pass
    ''' through unchanged, keeping the # date delimiters Access uses. For SQL Server and Oracle,
    ''' WHERE D &gt;= #X# becomes WHERE D &gt;= 'X'. Oracle also gets empty literals turned into a
    ''' single space and the 'del_'+ concatenation turned into ||.
    ''' </summary>
    Private Shared Function RefineQuery(ByVal SQLString As String) As String
        If objOLEConnection.Provider = "sqloledb" Or objOLEConnection.Provider = "OraOLEDB.Oracle" Then
            SQLString = ReplaceHashAfterWhere(SQLString)
        End If
        If objOLEConnection.Provider = "OraOLEDB.Oracle" Then
            ' Oracle treats an empty string literal as NULL, so every empty literal becomes
            ' quote-space-quote and an empty value is stored as one space.
            SQLString = SpaceEmptyLiterals(SQLString)
            ' Only the exact text 'del_'+, with no space before the plus, is rewritten to Oracle's
            ' || operator.
            SQLString = SQLString.Replace("'del_'+", "'del_' ||")
        End If
        Return SQLString

    End Function
    ''' <summary>
    ''' Walks the text once while tracking whether it is inside a quoted literal. Outside a literal,
    ''' two quotes not followed by a third become quote-space-quote. Inside a literal, a doubled
    ''' quote is an escape and is copied unchanged. For example, Name='' AND C='O''N' becomes Name='
    ''' ' AND C='O''N'. Three quotes outside a literal open a literal that starts with an escaped
    ''' quote.
    ''' </summary>
    Friend Shared Function SpaceEmptyLiterals(ByVal text As String) As String
        Dim sb As New System.Text.StringBuilder(text.Length)
        Dim inLiteral As Boolean = False
        Dim i As Integer = 0
        While i < text.Length
            If text(i) = "'"c AndAlso i + 1 < text.Length AndAlso text(i + 1) = "'"c Then
                If inLiteral Then
                    sb.Append("''")
                    i += 2
                    Continue While
                ElseIf i + 2 >= text.Length OrElse text(i + 2) <> "'"c Then
                    sb.Append("' '")
                    i += 2
                    Continue While
                End If
            End If
            If text(i) = "'"c Then inLiteral = Not inLiteral
            sb.Append(text(i))
            i += 1
        End While
        Return sb.ToString()
    End Function
    ''' <summary>
    ''' inLiteral comes from the caller, so the scan can resume in the middle of a string value. A
    ''' doubled quote toggles twice and leaves the state unchanged. For example, =#X# AND N='a#b'
    ''' becomes ='X' AND N='a#b'.
    ''' </summary>
    Private Shared Function HashToQuoteOutsideLiterals(ByVal text As String, ByVal inLiteral As Boolean) As String
        Dim sb As New System.Text.StringBuilder(text.Length)
        For Each c As Char In text
            If c = "'"c Then
                inLiteral = Not inLiteral
                sb.Append(c)
            ElseIf c = "#"c AndAlso Not inLiteral Then
                sb.Append("'"c)
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString()
    End Function
    Public Shared Function ReplaceHashAfterWhere(ByVal str As String) As String
        Dim instringconversion As String
        Dim stringuptowhere As String = ""
        Dim stringafterwhere As String = ""
        Dim Startpos As Int32
        instringconversion = ""
        Startpos = 0
        ' This finds the first "where" anywhere in the text, ignoring case, even inside a longer
        ' name. Every # from that point on outside a string value becomes a single quote. A #
        ' before it is kept.
        Startpos = str.ToLower.IndexOf("where")
        If Startpos > -1 Then
            stringuptowhere = str.Substring(0, Startpos)
            stringafterwhere = str.Substring(Startpos, str.Length - stringuptowhere.Length)
            ' Split on quotes yields one more piece than there are quotes. An even piece count
            ' means an odd number of quotes before the split, so the split falls inside a string
            ' value. For example, one quote gives two pieces, which is even, so the tail starts
            ' inside a literal.
            instringconversion = stringuptowhere + HashToQuoteOutsideLiterals(stringafterwhere, stringuptowhere.Split("'"c).Length Mod 2 = 0)
        Else
            instringconversion = str
        End If
        Return instringconversion
    End Function
    ''' <summary>
    ''' The shared connection must already be open, because this helper never opens it. The command
    ''' text is rewritten for the provider, the type is forced to Text, and CommandTimeout 0 removes
    ''' the time limit. The caller's command is disposed after it runs, so it must not be reused. An
    ''' exception skips the Dispose and still releases the lock.
    ''' </summary>
    Public Shared Sub MyExecuteNonQuery(ByVal objOleDbCommand As OleDbCommand)
        SyncLock lock
            objOleDbCommand.CommandText = RefineQuery(objOleDbCommand.CommandText)
            objOleDbCommand.CommandType = CommandType.Text
            objOleDbCommand.CommandTimeout = 0
            objOleDbCommand.Connection = objOLEConnection
            objOleDbCommand.ExecuteNonQuery()
            objOleDbCommand.Dispose()
        End SyncLock
    End Sub
    ''' <summary>
    ''' The lock covers only starting the query. The caller reads the returned reader outside the
    ''' lock and must close it. The command is disposed before the reader is handed back.
    ''' </summary>
    Public Shared Function MyExecuteReader(ByVal objOleDbCommand As OleDbCommand) As OleDbDataReader
        SyncLock lock
            objOleDbCommand.CommandText = RefineQuery(objOleDbCommand.CommandText)
            objOleDbCommand.CommandType = CommandType.Text
            objOleDbCommand.CommandTimeout = 0
            objOleDbCommand.Connection = objOLEConnection
            Dim objReader As OleDbDataReader
            objReader = objOleDbCommand.ExecuteReader()
            objOleDbCommand.Dispose()
            Return objReader
        End SyncLock
    End Function
    ''' <summary>
    ''' Fill opens the connection when it is closed and closes it again afterwards, which is how a
    ''' DataAdapter behaves. DSSet must already exist. It is filled, not replaced.
    ''' </summary>
    Public Shared Sub MyFill(ByVal objOleDbCommand As OleDbCommand, ByRef DSSet As DataSet)
        SyncLock lock
            objOleDbCommand.CommandText = RefineQuery(objOleDbCommand.CommandText)
            objOleDbCommand.Connection = objOLEConnection
            objOleDbCommand.CommandType = CommandType.Text
            objOleDbCommand.CommandTimeout = 0
            Dim objDataAdapter As New OleDbDataAdapter
            objDataAdapter.SelectCommand = objOleDbCommand
            objDataAdapter.Fill(DSSet)
            objOleDbCommand.Dispose()
        End SyncLock
    End Sub
    ''' <summary>
    ''' Unlike the other helpers, this one keeps the command's CommandType as the caller set it and
    ''' leaves the command undisposed. The DataTable must already exist.
    ''' </summary>
    Public Shared Sub MyTableFill(ByVal objOleDbCommand As OleDbCommand, ByRef objDataTable As DataTable)

        SyncLock lock

            objOleDbCommand.CommandText = RefineQuery(objOleDbCommand.CommandText)
            objOleDbCommand.Connection = objOLEConnection
            objOleDbCommand.CommandTimeout = 0
            Dim objDataAdapter As New OleDbDataAdapter
            objDataAdapter.SelectCommand = objOleDbCommand
            objDataAdapter.Fill(objDataTable)
        End SyncLock
    End Sub
    ''' <summary>
    ''' Result is reset to False before anything runs, so it stays False if the query throws. It
    ''' becomes True only when the first column of the first row is greater than zero, so a COUNT of
    ''' 3 gives True and a COUNT of 0 gives False.
    ''' </summary>
    Public Shared Sub MyExecuteScalar(ByVal objOleDbCommand As OleDbCommand, ByRef Result As Boolean)
        SyncLock lock
            Result = False
            objOleDbCommand.CommandText = RefineQuery(objOleDbCommand.CommandText)
            objOleDbCommand.Connection = objOLEConnection
            objOleDbCommand.CommandType = CommandType.Text
            objOleDbCommand.CommandTimeout = 0
            Result = IIf(objOleDbCommand.ExecuteScalar > 0, True, False)
        End SyncLock
    End Sub
#End Region
End Class
