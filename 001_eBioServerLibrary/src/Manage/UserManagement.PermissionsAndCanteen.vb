' Seeds two sets of fixed reference rows into the database through OleDb: a numbered list of
' permission names, and a default canteen setup of food items and meal time windows. Both routines
' are Private Shared, so only other members of UserManagement can call them. Each routine builds
' one OleDbCommand, replaces its CommandText for every row, and passes it to MyExecuteNonQuery.
' Nothing here checks for rows that already exist, so each call inserts its full set again, and
' what a repeat run does depends on the tables' keys. The canteen items are written before the
' timings, whose DefaultItem values repeat the item codes.
Imports System.Data.OleDb
Namespace Manage
Partial Public Class UserManagement
    Inherits DatabaseConnection


    ''' <summary>
    ''' Writes permission rows with literal PermissionId values 1 through 84, one statement per row,
    ''' in ascending id order. Most ids come in runs of five: a module name followed by its View,
    ''' Add, Edit and Delete variants. For example, 1 Users is followed by 2 ViewUsers, 3 AddUsers,
    ''' 4 EditUsers and 5 DeleteUsers. Fourteen modules follow that pattern, covering ids 1–5 and
    ''' 8–72. Ids 6 and 7 and ids 73–84 are single entries.
    ''' </summary>
    Private Shared Sub AddPermission()
        ' One command object serves every insert below, and each assignment replaces CommandText
        ' before the next MyExecuteNonQuery call. Each set-then-execute pair must therefore stay
        ' together and in this order, or a statement would run twice or be skipped.
        Dim MyInsertCommand As New OleDbCommand
        ' Ids are written as literals rather than generated. If other code refers to a permission
        ' by number, it relies on these exact id/name pairings, and renumbering a row or inserting
        ' one in the middle would change what each number means.
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(1,'Users')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(2,'ViewUsers')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(3,'AddUsers')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(4,'EditUsers')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(5,'DeleteUsers')"
        MyExecuteNonQuery(MyInsertCommand)
        ' Ids 6 and 7 break the five-row pattern. MasterSettings and MailSettings stand alone
        ' between the Users group, which ends at 5, and the Companies group, which starts at 8.
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(6,'MasterSettings')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(7,'MailSettings')"
        MyExecuteNonQuery(MyInsertCommand)
        ' Companies (8–12) repeats the Users layout. Each later group up to LogRecords starts five
        ' ids after the previous group's start: Departments at 13, EmpCategories at 18, Shifts at
        ' 23, and so on.
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(8,'Companies')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(9,'ViewCompanies')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(10,'AddCompanies')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(11,'EditCompanies')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(12,'DeleteCompanies')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(13,'Departments')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(14,'ViewDepartments')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(15,'AddDepartments')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(16,'EditDepartments')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(17,'DeleteDepartments')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(18,'EmpCategories')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(19,'ViewEmpCategories')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(20,'AddEmpCategories')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(21,'EditEmpCategories')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(22,'DeleteEmpCategories')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(23,'Shifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(24,'ViewShifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(25,'AddShifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(26,'EditShifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(27,'DeleteShifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(28,'ShiftCalendars')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(29,'ViewShiftCalendars')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(30,'AddShiftCalendars')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(31,'EditShiftCalendars')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(32,'DeleteShiftCalendars')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(33,'Holidays')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(34,'ViewHolidays')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(35,'AddHolidays')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(36,'EditHolidays')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(37,'DeleteHolidays')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(38,'Employees')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(39,'ViewEmployees')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(40,'AddEmployees')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(41,'EditEmployees')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(42,'DeleteEmployees')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(43,'LeaveTypes')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(44,'ViewLeaveTypes')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(45,'AddLeaveTypes')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(46,'EditLeaveTypes')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(47,'DeleteLeaveTypes')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(48,'DepartmentShifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(49,'ViewDepartmentShifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(50,'AddDepartmentShifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(51,'EditDepartmentShifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(52,'DeleteDepartmentShifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(53,'EmployeeShifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(54,'ViewEmployeeShifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(55,'AddEmployeeShifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(56,'EditEmployeeShifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(57,'DeleteEmployeeShifts')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(58,'LeaveEntries')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(59,'ViewLeaveEntries')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(60,'AddLeaveEntries')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(61,'EditLeaveEntries')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(62,'DeleteLeaveEntries')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(63,'OutDoorEntries')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(64,'ViewOutDoorEntries')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(65,'AddOutDoorEntries')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(66,'EditOutDoorEntries')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(67,'DeleteOutDoorEntries')"
        MyExecuteNonQuery(MyInsertCommand)
        ' LogRecords (68–72) is the last five-row group. From 73 onward, each permission is a
        ' single row with no View, Add, Edit or Delete companions.
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(68,'LogRecords')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(69,'ViewLogRecords')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(70,'AddLogRecords')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(71,'EditLogRecords')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(72,'DeleteLogRecords')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(73,'OTRegister')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(74,'LeaveSummary')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(75,'AttendanceLogs')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(76,'DeviceManagement')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(77,'ImportEmployees')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(78,'ExportEmployees')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(79,'BackUpDatabase')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(80,'BackupRestoreOldLogs')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(81,'AttendanceRegister')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(82,'GenerateReports')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(83,'OnlineDownloader')"
        MyExecuteNonQuery(MyInsertCommand)
        ' VisitorManagement at 84 is the highest id written here. A permission appended after it
        ' would take 85 to keep the ids contiguous from 1.
        MyInsertCommand.CommandText = "insert into Permissions(PermissionId,Permission) values(84,'VisitorManagement')"
        MyExecuteNonQuery(MyInsertCommand)
    End Sub




    ''' <summary>
    ''' Seeds four canteen items with CanteenItemCode '1' to '4', then five meal timings. Each
    ''' timing's DefaultItem repeats one of those codes: Breakfast and Snacks2 use '1' (Tea/Coffee),
    ''' Lunch '2', Snacks1 '3' and Dinner '4'. Codes, contributions and times are all written as
    ''' quoted string literals, so any conversion to numbers or times happens on the database side.
    ''' </summary>
    Private Shared Sub AddCanteenDetails()
        ' Like AddPermission, this reuses a single command object and only swaps CommandText
        ' between executions. The item inserts run first, so their codes are in place before any
        ' timing row names them.
        Dim MyInsertCommand As New System.Data.OleDb.OleDbCommand
        ' Each item stores an employee share and an employer share. The two shares sum to 0.75 +
        ' 2.00 = 2.75 for Tea/Coffee, 4.25 + 5.75 = 10.00 for Lunch, 2.75 + 5.25 = 8.00 for Snacks
        ' and 5.00 + 6.00 = 11.00 for Dinner.
        MyInsertCommand.CommandText = "Insert into CanteenItems(CanteenItemName,CanteenItemCode,CanteenItemSName,EmployeeContribution,EmployerContribution) values('Tea/Coffee','1','T/C','0.75','2.00')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "Insert into CanteenItems(CanteenItemName,CanteenItemCode,CanteenItemSName,EmployeeContribution,EmployerContribution) values('Lunch','2','Lunch','4.25','5.75')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "Insert into CanteenItems(CanteenItemName,CanteenItemCode,CanteenItemSName,EmployeeContribution,EmployerContribution) values('Snacks','3','Snacks','2.75','5.25')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "Insert into CanteenItems(CanteenItemName,CanteenItemCode,CanteenItemSName,EmployeeContribution,EmployerContribution) values('Dinner','4','Dinner','5.00','6.00')"
        MyExecuteNonQuery(MyInsertCommand)
        ' The five windows are laid end to end, with each EndTime one minute before the next
        ' BeginTime: 11:29 then 11:30, 15:29 then 15:30, 18:29 then 18:30, 22:29 then 22:30, and
        ' 06:29 then 06:30. At minute resolution, every clock time therefore falls in exactly one
        ' window.
        MyInsertCommand.CommandText = "Insert into CanteenTimings(CanteenTimingName,CanteenTimingCode,BeginTime,EndTime,DefaultItem) values ('Breakfast','Breakfast','06:30','11:29','1')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "Insert into CanteenTimings(CanteenTimingName,CanteenTimingCode,BeginTime,EndTime,DefaultItem) values ('Lunch','Lunch','11:30','15:29','2')"
        MyExecuteNonQuery(MyInsertCommand)
        ' The timing names Snacks1 and Snacks2 differ from the item name Snacks. Snacks1 points at
        ' item '3' (Snacks), but Snacks2 points at item '1' (Tea/Coffee), so the links follow the
        ' DefaultItem code, not the names.
        MyInsertCommand.CommandText = "Insert into CanteenTimings(CanteenTimingName,CanteenTimingCode,BeginTime,EndTime,DefaultItem) values ('Snacks1','Snacks1','15:30','18:29','3')"
        MyExecuteNonQuery(MyInsertCommand)
        MyInsertCommand.CommandText = "Insert into CanteenTimings(CanteenTimingName,CanteenTimingCode,BeginTime,EndTime,DefaultItem) values ('Dinner','Dinner','18:30','22:29','4')"
        MyExecuteNonQuery(MyInsertCommand)
        ' Snacks2 crosses midnight, because its BeginTime of 22:30 is later than its EndTime of
        ' 06:29. A time such as 23:45 or 02:10 belongs to this row only if the window is read as
        ' wrapping past 00:00. A plain BeginTime <= t <= EndTime test would match no time at all
        ' here.
        MyInsertCommand.CommandText = "Insert into CanteenTimings(CanteenTimingName,CanteenTimingCode,BeginTime,EndTime,DefaultItem) values ('Snacks2','Snacks2','22:30','06:29','1')"
        MyExecuteNonQuery(MyInsertCommand)
    End Sub
End Class
End Namespace
